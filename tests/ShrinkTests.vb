Imports System.IO

''' <summary>Jobs 6 and 7: shrinking checked images, and every dropped image in auto mode.</summary>
Public Class ShrinkTests

    <Fact>
    Public Sub Checked_images_are_shrunk_into_the_TelreNix_subfolder()
        Dim dir As String = cls_UI.fnc_Folder()
        Dim out As String = Path.Combine(dir, "TelreNix")
        ' exif6.jpg and exif3.jpg are copied 800x600 files; the others are drawn at the sizes
        ' given here.
        Dim files = {cls_UI.fnc_Image(dir, "wide.png", 1000, 500), cls_UI.fnc_Image(dir, "tall.gif", 300, 900),
                     cls_UI.fnc_Image(dir, "exif6.jpg"), cls_UI.fnc_Image(dir, "exif3.jpg"), cls_UI.fnc_Image(dir, "small.bmp", 400, 300),
                     cls_UI.fnc_Image(dir, "left.tif", 800, 800)}
        cls_UI.prc_Run(Sub(ui)
                           Dim frm = cls_UI.fnc_Main()
                           frm.rbt_Shrink_Manual.Checked = True
                           ' The size applies to the long side of each image.
                           frm.cmb_Size.Text = "400"
                           cls_UI.prc_Drop(frm, files)
                           ' Only rows 0 to 4 are ticked, so left.tif in row 5 is left alone.
                           For i = 0 To 4
                               frm.dgv_File(0, i).Value = True
                           Next
                           frm.btn_Shrink.PerformClick()

                           ' The count is 4, not 5: small.bmp's long side is already 400, so it is
                           ' not shrunk.
                           Assert.Equal({"4 個の画像を縮小・保存しました。" & vbCr & "保存フォルダーを開きますか？"}, ui.Messages)
                           Assert.Equal("4 個の画像を縮小・保存しました。", frm.txt_Msg_Top.Text)
                           ' Answer defaults to Yes, so the question box opens the output folder;
                           ' fnc_Opened waits up to 5 seconds for that to show up.
                           Assert.True(cls_UI.fnc_Opened("EXPLORER.EXE " & out))
                           ' Worked sizes: 1000x500 becomes 400x200; 300x900 becomes 133.3,
                           ' written 133, by 400; exif6 turned upright is 600x800, so it becomes
                           ' 300x400; exif3's half turn keeps 800x600, so it becomes 400x300.
                           ' Shrunk rows take the new name with its _WxH suffix and the new size.
                           Assert.Equal({"wide_400x200.png|400|200", "tall_133x400.gif|133|400", "exif6_300x400.jpg|300|400",
                                         "exif3_400x300.jpg|400|300", "small.bmp|400|300", "left.tif|800|800"}, MainTests.fnc_Rows(frm))
                           ' The first shrunk row's name is drawn in red.
                           Assert.Equal(Color.Red, frm.dgv_File(1, 0).Style.ForeColor)
                           ' Only the four shrunk images are written to the output folder.
                           Assert.Equal({"exif3_400x300.jpg", "exif6_300x400.jpg", "tall_133x400.gif", "wide_400x200.png"},
                                        Directory.GetFiles(out).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
                           Using img = Image.FromFile(Path.Combine(out, "exif6_300x400.jpg"))
                               Assert.Equal(New Size(300, 400), img.Size)
                               ' The output keeps the JPEG format of its source.
                               Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, img.RawFormat.Guid)
                           End Using
                           ' Orientation 3 is turned half round: the blue right half comes to the left.
                           Using img As New Bitmap(Path.Combine(out, "exif3_400x300.jpg"))
                               Assert.True(img.GetPixel(20, 150).B > 200 AndAlso img.GetPixel(380, 150).R > 200)
                           End Using
                           Using img = Image.FromFile(Path.Combine(out, "tall_133x400.gif"))
                               Assert.Equal(Imaging.ImageFormat.Gif.Guid, img.RawFormat.Guid)
                           End Using
                           ' The preview still holds a live image after the shrink.
                           Graphics.FromImage(New Bitmap(10, 10)).DrawImage(frm.pct_Picture.Image, 0, 0)

                           ' Already saved: the same images again are skipped.
                           cls_UI.prc_Drop(frm, files.Take(4).ToArray)
                           frm.rbt_Select_All.Checked = True
                           frm.btn_Shrink.PerformClick()
                           ' Every output file already exists, so nothing is shrunk, and the
                           ' bottom message also turns red.
                           Assert.Equal("縮小した画像はありません", frm.txt_Msg_Top.Text)
                           Assert.Equal(Color.Red, frm.txt_Msg_Bottom.ForeColor)
                           ' Still four files: nothing was written a second time.
                           Assert.Equal(4, Directory.GetFiles(out).Length)
                       End Sub)
    End Sub

    <Fact>
    Public Sub A_size_out_of_range_or_nothing_checked_gives_its_message()
        Dim dir As String = cls_UI.fnc_Folder()
        Dim files = {cls_UI.fnc_Image(dir, "a.png", 900, 600), cls_UI.fnc_Image(dir, "b.png", 500, 300)}
        cls_UI.prc_Run(Sub(ui)
                           Dim frm = cls_UI.fnc_Main()
                           frm.rbt_Shrink_Manual.Checked = True
                           cls_UI.prc_Drop(frm, files)
                           ' Row 1 is previewed before any error message appears.
                           frm.dgv_File.CurrentCell = frm.dgv_File(1, 1)
                           ' Nothing is ticked yet, which gives the select-a-target message.
                           frm.btn_Shrink.PerformClick()
                           frm.dgv_File(0, 0).Value = True
                           ' An empty box, 399 and 2049 all fall outside 400 to 2048, giving three
                           ' range messages.
                           For Each size In {"", "399", "2049"}
                               frm.cmb_Size.Text = size
                               frm.btn_Shrink.PerformClick()
                           Next
                           ' The preview still follows the selection after the messages.
                           frm.dgv_File.CurrentCell = frm.dgv_File(1, 0)
                           ' a.png is 900x600, so this size shows the preview moved to row 0.
                           Assert.Equal(New Size(900, 600), frm.pct_Picture.Image.Size)
                           ' In auto mode the size is checked on the drop.
                           frm.rbt_Shrink_Auto.Checked = True
                           frm.cmb_Size.Text = ""
                           cls_UI.prc_Drop(frm, files)
                           ' One select message plus four range messages: three from the button
                           ' and one from the drop in auto mode.
                           Assert.Equal({"縮小対象を選択してください。"}.Concat(Enumerable.Repeat("縮小サイズは 400 ～ 2048 の範囲にしてください。", 4)), ui.Messages)
                           ' None of the failing paths creates the output folder.
                           Assert.False(Directory.Exists(Path.Combine(dir, "TelreNix")))
                       End Sub)
    End Sub

    <Fact>
    Public Sub Auto_mode_shrinks_every_dropped_image_and_names_the_dropped_folder()
        Dim dir As String = cls_UI.fnc_Folder()
        cls_UI.fnc_Image(dir, "a.png", 800, 600)
        Dim b = cls_UI.fnc_Image(dir, "b.jpg", 600, 900)
        cls_UI.prc_Run(Sub(ui)
                           Dim frm = cls_UI.fnc_Main()
                           frm.rbt_Shrink_Auto.Checked = True
                           frm.cmb_Size.Text = "480"
                           ' Answer makes every Yes/No box in this run get No.
                           ui.Answer = DialogResult.No
                           cls_UI.prc_Drop(frm, dir)
                           ' The message names the dropped folder's path; the assert expects no
                           ' space before the count.
                           Assert.Equal(dir & " フォルダーの2 個の画像を縮小しました。", frm.txt_Msg_Top.Text)
                           ' 800x600 becomes 480x360, and 600x900 becomes 600·480/900 = 320 by
                           ' 480.
                           Assert.True(File.Exists(Path.Combine(dir, "TelreNix", "a_480x360.png")))
                           Assert.True(File.Exists(Path.Combine(dir, "TelreNix", "b_320x480.jpg")))
                           ' The preview dropped onto still holds a live image.
                           Graphics.FromImage(New Bitmap(10, 10)).DrawImage(frm.pct_Picture.Image, 0, 0)

                           frm.cmb_Size.Text = "400"
                           ' At 400, b.jpg's width is 600·400/900 = 266.7, and the file name shows
                           ' it was rounded up to 267.
                           cls_UI.prc_Drop(frm, b)
                           Assert.Equal("1 個の画像を縮小しました。", frm.txt_Msg_Top.Text)
                           Assert.True(File.Exists(Path.Combine(dir, "TelreNix", "b_267x400.jpg")))
                       End Sub)
    End Sub

End Class
