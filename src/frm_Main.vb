' Shrinks images picked by drag and drop, shown in a grid with a preview. DragEnter sorts the
' dropped data into DD_fsType, filters the image paths into Ary_DD_FileName and sets ImageCnt.
' DragOver and DragDrop then read those fields, so they rely on DragEnter having run for the same
' drag. On drop the grid is cleared and cls_DGV.prc_Store_DGV is called. Rows are then passed to
' cls_Shrink.prc_Shrink_Each at once in auto mode, or later for checked rows when the shrink
' button is pressed. Window position, size and mode are read from My.Settings at load and saved
' back at close.
Imports cls_Exif_Lib
Imports System.IO

Public Class frm_Main
    '-- プロパティ
    Public Exif_Rdr As ExifReader
    ''' <summary>
    ''' Orientation tag value as text, handed to cls_Shrink.fnc_RotateFlip to turn the preview
    ''' upright.
    ''' </summary>
    Public Exif_Orientation As String

    Public App_Version As String
    Public App_Name As String = "Alnovex ShrinkBox"
    ''' <summary>
    ''' Image paths from the latest drag; only the first ImageCnt entries belong to it. When a drag
    ''' holds no images, the old contents stay, but ImageCnt of 0 stops DragDrop before they are
    ''' used.
    ''' </summary>
    Public Ary_DD_FileName As String()
    ''' <summary>
    ''' "File", "Folder" or "None", decided in DragEnter from the first dragged item.
    ''' </summary>
    Public DD_fsType As String

    Private DD_FolderPath As String

    ''' <summary>
    ''' True while a manual batch runs, so row selection changes during the loop do not load
    ''' previews.
    ''' </summary>
    Public IgnoreEvent As Boolean

    Public ImageCnt As Integer

    ''' <summary>
    ''' Both shrink paths reject sizes outside 400 to 2048 before any row is processed.
    ''' </summary>
    Private Const cnst_PixelMin As Integer = 400
    Private Const cnst_PixelMax As Integer = 2048
    Private Const cnst_Msg As String = "① 縮小サイズ（長辺）を指定します。" & vbCrLf &
                                   "② フォルダーまたはファイル（複数可）をドラッグ＆ドロップして" & vbCrLf &
                                   "　 画像を指定されたサイズに縮小（保存）します。" & vbCrLf &
                                   "[自動 縮小]をオンにしておくと、ドロップ時に自動的に縮小されます。"

    '------------------------------
    ' フォームイベント
    '------------------------------

    Private Sub frm_Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call prc_DispVersion()
        Call cls_DGV.prc_Prepare_DGV()

        pct_DD.Visible = False
        cmb_Size.SelectedIndex = 0
        cmb_Size.Select()
        lbl_Size_Range.Text = "ピクセル (" & cnst_PixelMin.ToString & "～" & cnst_PixelMax.ToString & ")"
        'txt_Msg_Bottomの設定
        With txt_Msg_Bottom
            .Text = cnst_Msg
            .ForeColor = Color.Blue
        End With

        '-- プロパティ設定、ユーザー設定
        If My.Settings.frm_Main_Location.X <> 0 Then
            Me.Location = My.Settings.frm_Main_Location
        End If
        If My.Settings.Shrink_Method = "Auto" Then
            rbt_Shrink_Auto.Checked = True
        Else
            rbt_Shrink_Manual.Checked = True
        End If
        ' Comparing with Nothing matches the setting's default value, such as 0 for a number, so a
        ' stored 0 falls back to 400.
        If My.Settings.Shrink_Size = Nothing Then
            cmb_Size.Text = cnst_PixelMin.ToString
        Else
            cmb_Size.Text = My.Settings.Shrink_Size.ToString
        End If
    End Sub

    Private Sub frm_Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        My.Settings.frm_Main_Location = Me.Location
        ' An empty box is kept as 0, which the next start reads as unset.
        My.Settings.Shrink_Size = Val(cmb_Size.Text)
        If rbt_Shrink_Auto.Checked Then
            My.Settings.Shrink_Method = "Auto"
        Else
            My.Settings.Shrink_Method = "Manual"
        End If
        My.Settings.Save()
    End Sub

    Private Sub prc_DispVersion()
        ' The title shows the product version read from the running assembly's file.
        Dim Ver As FileVersionInfo = FileVersionInfo.GetVersionInfo(System.Reflection.Assembly.GetExecutingAssembly().Location)
        App_Version = Ver.ProductVersion
        Me.Text = App_Name & "  (ver. " & App_Version & ")"
    End Sub

    '------------------------------
    ' ボタンイベント
    '------------------------------

    '-- すべてを縮小ボタン
    Private Sub btn_Shrink_Click(sender As Object, e As EventArgs) Handles btn_Shrink.Click
        ' Keystrokes are limited to digits and MaxLength is 4, so the text can still be anything
        ' from 0 to 9999, or empty (0); this check enforces 400 to 2048.
        If Val(cmb_Size.Text) < cnst_PixelMin OrElse Val(cmb_Size.Text) > cnst_PixelMax Then
            MsgBox("縮小サイズは " & cnst_PixelMin & " ～ " & cnst_PixelMax & " の範囲にしてください。")
            Exit Sub
        End If
        If cls_DGV.fnc_CheckedCount = 0 Then
            MsgBox("縮小対象を選択してください。")
            Exit Sub
        End If

        IgnoreEvent = True
        ' The counter is reset so the result message counts only this batch.
        cls_Shrink.ShrinkedCnt = 0
        For i = 0 To dgv_File.Rows.Count - 1
            ' Column 0 is the checkbox; only ticked rows are shrunk.
            If dgv_File(0, i).Value = True Then
                cls_Shrink.prc_Shrink_Each(i)
                txt_Msg_Top.Text = "縮小中... " & cls_Shrink.ShrinkedCnt.ToString
            End If
        Next
        prc_Show_Message()
        IgnoreEvent = False
        ' Selecting a cell after IgnoreEvent is cleared raises SelectionChanged, which previews
        ' the first row; the checked-count test above ensures row 0 exists.
        dgv_File(1, 0).Selected = True
    End Sub

    ''' <summary>
    ''' Reports the ShrinkedCnt and SaveFolder values left by the shrink calls. A zero count gives a
    ''' red explanation; otherwise it offers to open the save folder in Explorer.
    ''' </summary>
    Private Sub prc_Show_Message()
        '正常に縮小した個数を表示する
        If cls_Shrink.ShrinkedCnt = 0 Then
            txt_Msg_Top.Text = "縮小した画像はありません"
            txt_Msg_Bottom.Text = "画像サイズが指定サイズより小さい場合、あるいは" & vbCrLf &
                                  "既に縮小・保存されている場合は、" & vbCrLf &
                                  "縮小されません。"
            txt_Msg_Top.ForeColor = Color.Red
            txt_Msg_Bottom.ForeColor = Color.Red
        Else
            txt_Msg_Top.Text = cls_Shrink.ShrinkedCnt.ToString & " 個の画像を縮小・保存しました。"
            txt_Msg_Bottom.Text = cls_Shrink.SaveFolder & vbCrLf &
                                  "上記フォルダーに " & cls_Shrink.ShrinkedCnt.ToString & " 個の画像を縮小・保存しました。"
            txt_Msg_Top.ForeColor = Color.Blue
            txt_Msg_Bottom.ForeColor = Color.Blue

            '「はいNo」ダイアログでまとめて確認する
            If MessageBox.Show(cls_Shrink.ShrinkedCnt.ToString & " 個の画像を縮小・保存しました。" & vbCr &
                               "保存フォルダーを開きますか？", "確認", MessageBoxButtons.YesNo) _
                               = DialogResult.Yes Then
                Call Process.Start("EXPLORER.EXE", cls_Shrink.SaveFolder)
            End If
        End If
    End Sub

    '-- ヘルプボタン
    Private Sub btn_Help_Click(sender As Object, e As EventArgs) Handles btn_Help.Click
        Call Process.Start("http://exampleworks.example/software/manual/TelreNix/00_manual_TelreNix.html")
    End Sub

    '-- メールボタン
    Private Sub btn_SendMail_Click(sender As Object, e As EventArgs) Handles btn_SendMail.Click
        frm_SendMail.ShowDialog()
    End Sub

    '-- ホームページボタン
    Private Sub btn_Bravelor_Click(sender As Object, e As EventArgs) Handles btn_Bravelor.Click
        '-- ホームページ表示
        Call Process.Start("http://exampleworks.example")
    End Sub

    Private Sub btn_CoffeeWare_Click(sender As Object, e As EventArgs) Handles btn_CoffeeWare.Click
        frm_CoffeeWare.ShowDialog()
    End Sub

    '------------------------------
    ' フォーム ドラッグ＆ドロップ
    '------------------------------

    Private Sub MyBase_DragEnter(sender As Object, e As DragEventArgs) Handles MyBase.DragEnter
        txt_Msg_Top.Text = ""
        txt_Msg_Bottom.Text = ""
        ' The grid is emptied as soon as a drag enters, before any drop happens.
        dgv_File.Rows.Clear()

        Dim strDrags As String()
        Dim strExt As String
        Dim cntr As Integer
        ' GetData gives Nothing when the drag carries no file list; fnc_FileSystemType turns that
        ' into "None".
        strDrags = e.Data.GetData(DataFormats.FileDrop)
        DD_fsType = fnc_FileSystemType(strDrags)
        Select Case DD_fsType
            Case "Folder"
                ' Only the first dropped folder is used, and only its top level is listed.
                DD_FolderPath = strDrags(0)
                Dim Files As String() = Directory.GetFiles(strDrags(0), "*", SearchOption.TopDirectoryOnly)
                ImageCnt = 0
                For x = 0 To Files.Length - 1
                    strExt = Path.GetExtension(Files(x))
                    If fnc_Acceptable_Image(strExt) Then
                        ' The array grows by one slot for each accepted file. Example: three files
                        ' with two images give indices 0 and 1, and ImageCnt ends at 2.
                        ReDim Preserve Ary_DD_FileName(ImageCnt)
                        Ary_DD_FileName(ImageCnt) = Files(x)
                        ImageCnt += 1
                    End If
                Next
                pct_DD.Visible = True
                pct_DD.Image = My.Resources.pct_FolderOpen
                pct_DD.BringToFront()
            Case "File"
                '複数ファイル（ImageCnt）があるか、いないかチェック（0か1以上）
                ImageCnt = 0
                ' Every dragged path is filtered, but the case was chosen from the first path
                ' alone, so a folder later in the list is skipped by the extension test.
                For cntr = 0 To strDrags.Count - 1
                    strExt = Path.GetExtension(strDrags(cntr))
                    If fnc_Acceptable_Image(strExt) Then
                        ReDim Preserve Ary_DD_FileName(ImageCnt)
                        Ary_DD_FileName(ImageCnt) = strDrags(cntr)
                        ImageCnt += 1
                    End If
                Next
                pct_DD.Visible = True
                ' The first image is shown as a copy, so that its file is not kept locked.
                If ImageCnt > 0 Then
                    Using img As Image = Image.FromFile(Ary_DD_FileName(0))
                        pct_DD.Image = New Bitmap(img)
                    End Using
                End If
                pct_DD.BringToFront()
            Case Else
                pct_DD.Visible = False
                ' Leaving here skips setting the Copy effect.
                Exit Sub
        End Select
        e.Effect = DragDropEffects.Copy
    End Sub

    Private Sub MyBase_DragOver(sender As Object, e As DragEventArgs) Handles MyBase.DragOver
        ' The cursor is over the form but the drag has nothing usable, so the preview picture is
        ' hidden and the default message is restored.
        If DD_fsType = "None" Then
            Call prc_Reset_DD()
            Exit Sub
        End If

        e.Effect = DragDropEffects.Copy
        ' The floating preview follows the cursor in client coordinates.
        pct_DD.Location = Me.PointToClient(Cursor.Position)
    End Sub

    Private Sub frm_Main_DragDrop(sender As Object, e As DragEventArgs) Handles MyBase.DragDrop
        'forefront
        Me.TopMost = True

        pct_DD.Visible = False
        ' Nothing usable was dropped, so the grid keeps the cleared state left by DragEnter.
        If DD_fsType = "None" Then
            Exit Sub
        ElseIf ImageCnt = 0 Then
            txt_Msg_Top.Text = "ドロップされたフォルダーには画像ファイルが含まれていません。"
            txt_Msg_Top.ForeColor = Color.Red
            pct_Picture.Image = Nothing
            Exit Sub
        End If

        dgv_File.Rows.Clear()
        ' The grid is filled here, and its row count is what both modes below work from.
        cls_DGV.prc_Store_DGV()

        If rbt_Shrink_Auto.Checked Then  '自動 縮小
            ' The size is checked here as the shrink button checks it.
            If Val(cmb_Size.Text) < cnst_PixelMin OrElse Val(cmb_Size.Text) > cnst_PixelMax Then
                MsgBox("縮小サイズは " & cnst_PixelMin & " ～ " & cnst_PixelMax & " の範囲にしてください。")
                Exit Sub
            End If
            cls_Shrink.ShrinkedCnt = 0
            Dim k As Integer
            ' Auto mode shrinks every row without reading the checkboxes.
            For k = 0 To dgv_File.Rows.Count - 1
                cls_Shrink.prc_Shrink_Each(k)
                txt_Msg_Top.Text = "縮小中... " & cls_Shrink.ShrinkedCnt.ToString
                ' DoEvents lets the progress text repaint between images.
                Application.DoEvents()    'フォームの再描画のため
            Next
            prc_Show_Message()
            dgv_File(1, 0).Selected = True
            ' The prc_Show_Message top text is replaced with a shorter line that names the source
            ' folder when one was dropped.
            Select Case DD_fsType
                Case "Folder"
                    txt_Msg_Top.Text = DD_FolderPath & " フォルダーの" & cls_Shrink.ShrinkedCnt & " 個の画像を縮小しました。"
                Case "File"
                    txt_Msg_Top.Text = cls_Shrink.ShrinkedCnt & " 個の画像を縮小しました。"
            End Select
        Else  '手動
            Dim intRowCnt As Integer = dgv_File.Rows.Count
            Select Case DD_fsType
                Case "Folder"
                    txt_Msg_Top.Text = "フォルダーから " & intRowCnt & " 個のファイルを読み込みました。"
                Case "File"
                    txt_Msg_Top.Text = intRowCnt & " 個のファイルを読み込みました。"
            End Select
        End If
        txt_Msg_Top.ForeColor = Color.Blue
        ' Each new drop starts with no rows ticked through the deselect option.
        rbt_Deselect_All.Checked = True
    End Sub

    Private Sub frm_Main_DragLeave(sender As Object, e As EventArgs) Handles MyBase.DragLeave
        Call prc_Reset_DD()
    End Sub

    Private Sub frm_Main_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
        If e.KeyCode = Keys.Escape Then
            Call prc_Reset_DD()
        End If
    End Sub

    Private Sub prc_Reset_DD()
        pct_DD.Visible = False
        txt_Msg_Top.Text = ""
        txt_Msg_Bottom.Text = cnst_Msg
    End Sub

    ''' <summary>
    ''' Classifies a drag by its first item only. Example: a folder followed by files counts as
    ''' "Folder"; a path that is neither file nor folder gives "None".
    ''' </summary>
    Private Function fnc_FileSystemType(ByVal drags As String()) As String
        ' Text or another item that is no file gives no file list.
        If drags Is Nothing Then Return "None"
        If File.Exists(drags(0)) Then
            Return "File"
        ElseIf Directory.Exists(drags(0)) Then
            Return "Folder"
        Else
            Return "None"
        End If
    End Function

    Private Function fnc_Acceptable_Image(ByVal ext As String) As Boolean
        ' Lower-casing makes the match case-insensitive, so ".JPG" is accepted. A path with no
        ' extension yields an empty string, which is rejected.
        ext = ext.ToLower
        If ext <> ".jpg" AndAlso
           ext <> ".jpeg" AndAlso
           ext <> ".png" AndAlso
           ext <> ".gif" AndAlso
           ext <> ".bmp" AndAlso
           ext <> ".tif" AndAlso
           ext <> ".tiff" Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub dgv_File_SelectionChanged(sender As Object, e As EventArgs) Handles dgv_File.SelectionChanged
        If IgnoreEvent Then Exit Sub
        ' CurrentCell is Nothing when the grid has been cleared or has no selection.
        If dgv_File.CurrentCell Is Nothing Then Exit Sub

        Dim RowIndex As Integer = dgv_File.CurrentCell.RowIndex
        ' Column 4 holds the full path of the row's file.
        Dim strFullPath As String = dgv_File(4, RowIndex).Value
        Dim strExt As String = Path.GetExtension(strFullPath).ToLower
        ' Bitmap.FromFile keeps the file open for as long as this image lives, which is why the
        ' previous preview is disposed next.
        Dim myImage As Bitmap = Bitmap.FromFile(strFullPath)
        ' The previous preview is released, with the file it keeps open.
        If pct_Picture.Image IsNot Nothing Then pct_Picture.Image.Dispose()

        ' Only JPEG previews are checked for the Exif orientation; other formats are shown as
        ' loaded.
        If strExt = ".jpg" OrElse strExt = ".jpeg" Then
            Exif_Rdr = New ExifReader(myImage)
            If IsNothing(Exif_Rdr(PropertyTagId.Orientation)) Then
                '-- Exifがない
                pct_Picture.Image = myImage
            Else
                Exif_Orientation = Exif_Rdr(PropertyTagId.Orientation).ToString
                pct_Picture.Image = cls_Shrink.fnc_RotateFlip(myImage, Exif_Orientation)
            End If
        Else
            pct_Picture.Image = myImage
        End If
    End Sub

    '------------------------------
    ' cmb_Size_KeyPress
    '------------------------------
    Private Sub cmb_Size_KeyPress(sender As Object, e As KeyPressEventArgs) Handles cmb_Size.KeyPress
        '0-9、バックスペースキーだけを許可する
        If (e.KeyChar >= "0"c And e.KeyChar <= "9"c) OrElse e.KeyChar = vbBack Then
            'キー入力を許可する
            e.Handled = False
        Else
            'キー入力を許可しない
            e.Handled = True
        End If
    End Sub

    '------------------------------
    ' rbt_Shrink_CheckedChanged
    '------------------------------
    Private Sub rbt_Shrink_CheckedChanged(sender As Object, e As EventArgs) Handles rbt_Shrink_Manual.CheckedChanged, rbt_Shrink_Auto.CheckedChanged
        ' Switching mode raises this handler for both radio buttons, so it runs twice. Each run
        ' reads rbt_Shrink_Auto.Checked, and the last run leaves the final state. Auto ticks and
        ' locks every row because the drop shrinks them all; manual clears and unlocks them.
        If rbt_Shrink_Auto.Checked Then '自動 に切り替えたとき
            btn_Shrink.Enabled = False
            pnl_Select.Enabled = False
            For k = 0 To dgv_File.Rows.Count - 1
                dgv_File(0, k).Value = True
                dgv_File(0, k).ReadOnly = True
            Next
        Else
            btn_Shrink.Enabled = True
            pnl_Select.Enabled = True
            For k = 0 To dgv_File.Rows.Count - 1
                dgv_File(0, k).Value = False
                dgv_File(0, k).ReadOnly = False
            Next
        End If
    End Sub

    Private Sub rbt_Select_All_CheckedChanged(sender As Object, e As EventArgs) Handles rbt_Select_All.CheckedChanged
        ' Keeps the two selection options opposite and applies the choice to every row's checkbox.
        If rbt_Select_All.Checked Then
            rbt_Deselect_All.Checked = False
            For k = 0 To dgv_File.Rows.Count - 1
                dgv_File(0, k).Value = True
            Next
        Else
            rbt_Deselect_All.Checked = True
            For k = 0 To dgv_File.Rows.Count - 1
                dgv_File(0, k).Value = False
            Next
        End If
    End Sub

End Class
