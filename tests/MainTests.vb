Imports System.IO

''' <summary>Jobs 1 to 5 and 8: start, settings, dropped images, preview, size and rows, web pages.</summary>
Public Class MainTests

    <Fact>
    Public Sub Start_shows_title_guide_and_size_range()
        cls_UI.prc_Run(Sub(ui)
                           Dim frm = cls_UI.fnc_Main()
                           ' The expected title is built from the assembly file's ProductVersion,
                           ' so the check follows whatever version the build stamps.
                           Dim ver As String = FileVersionInfo.GetVersionInfo(GetType(frm_Main).Assembly.Location).ProductVersion
                           Assert.Equal("Alnovex ShrinkBox  (ver. " & ver & ")", frm.Text)
                           Assert.StartsWith("① 縮小サイズ（長辺）を指定します。", frm.txt_Msg_Bottom.Text)
                           ' The 400 to 2048 range shown here is the same range the shrink checks
                           ' enforce.
                           Assert.Equal("ピクセル (400～2048)", frm.lbl_Size_Range.Text)
                       End Sub)
    End Sub

    <Fact>
    Public Sub Settings_are_saved_on_closing_and_restored_at_the_next_start()
        cls_UI.prc_Run(Sub(ui)
                           Dim frm = cls_UI.fnc_Main()
                           frm.cmb_Size.Text = "960"
                           frm.rbt_Shrink_Auto.Checked = True
                           frm.Location = New Point(123, 45)
                           ' Closing the form is what stores the settings; nothing is saved before
                           ' it.
                           frm.Close()
                       End Sub)
        ' Reload drops the values held in memory, so the second run reads what the first run
        ' actually saved.
        MySettings.Default.Reload()
        cls_UI.prc_Run(Sub(ui)
                           Dim frm = cls_UI.fnc_Main()
                           Assert.Equal("960", frm.cmb_Size.Text)
                           Assert.True(frm.rbt_Shrink_Auto.Checked)
                           Assert.Equal(New Point(123, 45), frm.Location)
                           frm.rbt_Shrink_Manual.Checked = True
                           ' An empty size box is kept as 0, which the next start reads as 400.
                           frm.cmb_Size.Text = ""
                           frm.Close()
                       End Sub)
        MySettings.Default.Reload()
        ' The shrink method is stored as the string "Manual", not as the radio button's state.
        Assert.Equal("Manual", MySettings.Default.Shrink_Method)
        Assert.Equal(0, MySettings.Default.Shrink_Size)
    End Sub

    <Fact>
    Public Sub Dropped_files_and_folder_images_are_listed_and_non_images_skipped()
        Dim dir As String = cls_UI.fnc_Folder()
        Dim a = cls_UI.fnc_Image(dir, "a.png", 500, 300)
        ' The upper-case ".BMP" extension is still recognised, and the file is listed.
        Dim b = cls_UI.fnc_Image(dir, "b.BMP", 40, 30)
        Dim note As String = Path.Combine(dir, "note.txt")
        File.WriteAllText(note, "not an image")
        ' c.gif lies in a subfolder; the later folder drop lists only two files, so subfolders are
        ' not searched.
        cls_UI.fnc_Image(Directory.CreateDirectory(Path.Combine(dir, "sub")).FullName, "c.gif", 10, 10)
        cls_UI.prc_Run(Sub(ui)
                           Dim frm = cls_UI.fnc_Main()
                           ' In manual mode a drop only lists the files; in auto mode, as
                           ' ShrinkTests shows, a drop also shrinks them.
                           frm.rbt_Shrink_Manual.Checked = True
                           ' The text file between the two images is skipped without stopping the
                           ' drop, and the count says 2.
                           cls_UI.prc_Drop(frm, a, note, b)
                           Assert.Equal({"a.png|500|300", "b.BMP|40|30"}, fnc_Rows(frm))
                           Assert.Equal("2 個のファイルを読み込みました。", frm.txt_Msg_Top.Text)
                           ' A non-image first, and fewer files than before: only the image is listed.
                           cls_UI.prc_Drop(frm, note, b)
                           Assert.Equal({"b.BMP|40|30"}, fnc_Rows(frm))

                           ' Dropping the folder lists the images that lie directly inside it.
                           cls_UI.prc_Drop(frm, dir)
                           ' The rows are sorted before comparing because the order in which the
                           ' folder is enumerated is not fixed.
                           Assert.Equal({"a.png|500|300", "b.BMP|40|30"}, fnc_Rows(frm).OrderBy(Function(r) r))
                           Assert.Equal("フォルダーから 2 個のファイルを読み込みました。", frm.txt_Msg_Top.Text)

                           ' A freshly made folder is empty, which gives the red no-images
                           ' message.
                           cls_UI.prc_Drop(frm, cls_UI.fnc_Folder())
                           Assert.Equal("ドロップされたフォルダーには画像ファイルが含まれていません。", frm.txt_Msg_Top.Text)
                           Assert.Equal(Color.Red, frm.txt_Msg_Top.ForeColor)
                       End Sub)
    End Sub

    <Fact>
    Public Sub Drag_icon_follows_the_pointer_and_leaving_or_escape_resets_it()
        Dim a = cls_UI.fnc_Image(cls_UI.fnc_Folder(), "a.png", 50, 50)
        cls_UI.prc_Run(Sub(ui)
                           Dim frm = cls_UI.fnc_Main()
                           ' The same event args pass through enter and over, so the Effect set by
                           ' the form on enter is still visible to the test.
                           Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, {a}), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
                           cls_UI.prc_Raise(frm, "OnDragEnter", e)
                           Assert.True(frm.pct_DD.Visible)
                           Assert.Equal(DragDropEffects.Copy, e.Effect)
                           ' The event's X and Y are 0, so a location of (70, 90) shows that the
                           ' icon follows the pointer's client position.
                           Cursor.Position = frm.PointToScreen(New Point(70, 90))
                           cls_UI.prc_Raise(frm, "OnDragOver", e)
                           Assert.Equal(New Point(70, 90), frm.pct_DD.Location)
                           cls_UI.prc_Raise(frm, "OnDragLeave", EventArgs.Empty)
                           Assert.False(frm.pct_DD.Visible)

                           cls_UI.prc_Raise(frm, "OnDragEnter", e)
                           ' Escape during a drag hides the icon and puts the step ① guide back in
                           ' the bottom message.
                           cls_UI.prc_Raise(frm, "OnPreviewKeyDown", New PreviewKeyDownEventArgs(Keys.Escape))
                           Assert.False(frm.pct_DD.Visible)
                           Assert.StartsWith("① 縮小サイズ", frm.txt_Msg_Bottom.Text)

                           ' Dragged text is no file: no icon and no drop.
                           e = New DragEventArgs(New DataObject(DataFormats.Text, "text"), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
                           cls_UI.prc_Raise(frm, "OnDragEnter", e)
                           Assert.False(frm.pct_DD.Visible)
                           Assert.Equal(DragDropEffects.None, e.Effect)
                       End Sub)
    End Sub

    <Fact>
    Public Sub Preview_shows_the_selected_row_turned_by_its_EXIF_orientation()
        Dim dir As String = cls_UI.fnc_Folder()
        ' exif6.jpg is 800x600 with EXIF orientation 6, so its preview turned upright must be
        ' 600x800.
        Dim jpg = cls_UI.fnc_Image(dir, "exif6.jpg")
        Dim png = cls_UI.fnc_Image(dir, "a.png", 500, 300)
        cls_UI.prc_Run(Sub(ui)
                           Dim frm = cls_UI.fnc_Main()
                           ' Rows follow the drop order: the PNG is row 0 and the JPEG is row 1.
                           cls_UI.prc_Drop(frm, png, jpg)
                           ' Moving the current cell changes the selected row, and the preview
                           ' follows that selection.
                           frm.dgv_File.CurrentCell = frm.dgv_File(1, 1)
                           Assert.Equal(New Size(600, 800), frm.pct_Picture.Image.Size)
                           frm.dgv_File.CurrentCell = frm.dgv_File(1, 0)
                           Assert.Equal(New Size(500, 300), frm.pct_Picture.Image.Size)
                       End Sub)
    End Sub

    <Fact>
    Public Sub Size_box_takes_digits_and_mode_and_selection_set_the_rows()
        Dim dir As String = cls_UI.fnc_Folder()
        Dim files = {cls_UI.fnc_Image(dir, "a.png", 50, 50), cls_UI.fnc_Image(dir, "b.png", 50, 50)}
        cls_UI.prc_Run(Sub(ui)
                           Dim frm = cls_UI.fnc_Main()
                           frm.rbt_Shrink_Manual.Checked = True
                           cls_UI.prc_Drop(frm, files)
                           ' Select is lazy, so the three key presses are raised only when
                           ' Assert.Equal enumerates `handled`. A digit and backspace (ChrW(8))
                           ' pass through, while the letter is swallowed.
                           Dim handled = {"7"c, ChrW(8), "x"c}.Select(Function(c)
                                                                        Dim e As New KeyPressEventArgs(c)
                                                                        cls_UI.prc_Raise(frm.cmb_Size, "OnKeyPress", e)
                                                                        Return e.Handled
                                                                    End Function)
                           Assert.Equal({False, False, True}, handled)
                           ' Each row yields its tick value and whether the tick cell is
                           ' read-only; because this is a lambda, the rows are read afresh at
                           ' every call.
                           Dim ticks = Function() frm.dgv_File.Rows.Cast(Of DataGridViewRow).Select(Function(r) CBool(r.Cells(0).Value) & "," & r.Cells(0).ReadOnly).ToArray
                           frm.rbt_Select_All.Checked = True
                           Assert.Equal({"True,False", "True,False"}, ticks())
                           frm.rbt_Deselect_All.Checked = True
                           Assert.Equal({"False,False", "False,False"}, ticks())
                           ' Auto mode ticks and locks every row, and disables the shrink button
                           ' and the selection panel.
                           frm.rbt_Shrink_Auto.Checked = True
                           Assert.Equal({"True,True", "True,True"}, ticks())
                           Assert.False(frm.btn_Shrink.Enabled Or frm.pnl_Select.Enabled)
                           ' Going back to manual clears the ticks, unlocks the rows and enables
                           ' the controls again.
                           frm.rbt_Shrink_Manual.Checked = True
                           Assert.Equal({"False,False", "False,False"}, ticks())
                           Assert.True(frm.btn_Shrink.Enabled And frm.pnl_Select.Enabled)
                       End Sub)
    End Sub

    <Fact>
    Public Sub Help_and_home_page_buttons_hand_their_pages_to_Process_Start()
        ' Mono's Process.Start cannot open a URL here, so each click is followed to it.
        cls_UI.prc_Run(Sub(ui)
                           Dim frm = cls_UI.fnc_Main()
                           ' For each button, the trace must show both the string overload of
                           ' Process.Start and the handler named after the button.
                           For Each btn In {frm.btn_Help, frm.btn_Bravelor}
                               Dim ex = Assert.Throws(Of ComponentModel.Win32Exception)(Sub() btn.PerformClick())
                               Assert.Contains("Process.Start (System.String fileName)", ex.StackTrace)
                               Assert.Contains("frm_Main." & btn.Name & "_Click", ex.StackTrace)
                           Next
                       End Sub)
    End Sub

    ''' <summary>
    ''' Column 0 holds the tick box, and columns 1 to 3 hold the name, width and height, joined as
    ''' "name|w|h". A cell holding Nothing becomes an empty string under &amp;.
    ''' </summary>
    Friend Shared Function fnc_Rows(ByVal frm As frm_Main) As String()
        Return frm.dgv_File.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(1).Value & "|" & r.Cells(2).Value & "|" & r.Cells(3).Value)).ToArray
    End Function

End Class
