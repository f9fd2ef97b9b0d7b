''' <summary>
''' Configures the main form's file grid (dgv_File), fills it with images and updates rows after a
''' shrink. prc_Prepare_DGV styles the grid and indexes columns 0 to 5, so the grid must already
''' have at least six columns. prc_Store_DGV turns each path in Ary_DD_FileName into a row and shows
''' each image in pct_Picture while loading. IgnoreEvent stays True for the whole load.
''' prc_DGV_ModifyRow overwrites a row from cls_Shrink's values, and fnc_CheckedCount counts rows
''' whose column 0 is True.
''' </summary>
Public Class cls_DGV
    Inherits frm_Main
    Public Sub New()
    End Sub
#Region "[DataGridViewの初期化]"
    Public Sub prc_Prepare_DGV()
        With frm_Main.dgv_File
            .ColumnHeadersHeight = 26
            .RowTemplate.Height = 26
            .RowHeadersVisible = False
            .MultiSelect = False
            .AllowUserToAddRows = False
            .AllowUserToResizeColumns = True
            .BackgroundColor = Color.WhiteSmoke
            .AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke
            .SelectionMode = DataGridViewSelectionMode.CellSelect
            .EnableHeadersVisualStyles = False
            .ColumnHeadersDefaultCellStyle.BackColor = Color.Gainsboro
            .RowHeadersDefaultCellStyle.BackColor = Color.Gainsboro

            For i As Integer = 0 To .Columns.Count - 1
                .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Next

            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            ' In Fill mode the widths split by weight across the visible columns 0 to 3, which sum
            ' to 100. A 500 px grid gives the name column about 350 px and the others about 50 px
            ' each. Hidden columns 4 and 5 hold the full path and the orientation.
            .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill

            .Columns(0).FillWeight = 10
            .Columns(1).FillWeight = 70
            .Columns(2).FillWeight = 10
            .Columns(3).FillWeight = 10
            .Columns(4).Visible = False
            .Columns(5).Visible = False
        End With
    End Sub
#End Region
#Region "[DataGridViewへの登録]"
    Public Sub prc_Store_DGV()
        Dim myFileName As String
        ' With no images counted, the grid is left untouched.
        If frm_Main.ImageCnt = 0 Then Return
        Dim myRowCnt As Integer = 0
        With frm_Main
            .IgnoreEvent = True
            For i As Integer = 0 To .Ary_DD_FileName.Length - 1
                myFileName = .Ary_DD_FileName(i)
                ' Empty entries add no row, so myRowCnt counts grid rows, not array positions.
                If myFileName = "" Then Continue For

                Using bmp As Bitmap = Image.FromFile(myFileName)
                    ' The copy lets the picture box keep an image after Using disposes bmp and
                    ' releases the file.
                    .pct_Picture.Image = New Bitmap(bmp)
                    .pct_Picture.Refresh()

                    .dgv_File.Rows.Add()
                    .dgv_File(0, myRowCnt).Value = False
                    .dgv_File(1, myRowCnt).Value = IO.Path.GetFileName(myFileName)
                    .dgv_File(2, myRowCnt).Value = bmp.Width
                    .dgv_File(3, myRowCnt).Value = bmp.Height
                    .dgv_File(4, myRowCnt).Value = myFileName
                    .dgv_File.EndEdit()

                    myRowCnt += 1
                End Using

                frm_Main.txt_Msg_Top.Text = "読み込み中... " & (myRowCnt + 1).ToString
                ' Lets the form repaint the picture and message between files.
                Application.DoEvents()
            Next
            .IgnoreEvent = False

            ' Needs at least one row to have been added, or the index is out of range.
            .dgv_File(1, 0).Selected = True
        End With
    End Sub
#End Region
#Region "[DataGridViewの登録の変更]"
    ''' <summary>
    ''' myRow must be an existing row. The saved path, shrunk size and orientation replace the old
    ''' values, and columns 1 to 3 turn red.
    ''' </summary>
    Public Sub prc_DGV_ModifyRow(myRow As Integer)
        With frm_Main
            .dgv_File(0, myRow).Value = False
            .dgv_File(1, myRow).Value = IO.Path.GetFileName(cls_Shrink.SaveFilePath)
            .dgv_File(2, myRow).Value = cls_Shrink.Shrink_W
            .dgv_File(3, myRow).Value = cls_Shrink.Shrink_H
            .dgv_File(4, myRow).Value = cls_Shrink.SaveFilePath
            .dgv_File(5, myRow).Value = frm_Main.Exif_Orientation

            For clms As Integer = 1 To 3
                .dgv_File(clms, myRow).Style.ForeColor = Color.Red
            Next
            .dgv_File.EndEdit()
        End With
    End Sub
#End Region
#Region "[ファイル選択]"
    Public Function fnc_CheckedCount() As Integer
        fnc_CheckedCount = 0
        With frm_Main
            For myRow As Integer = 0 To .dgv_File.Rows.Count - 1
                ' Rows hold False here until checked, since both rows added in prc_Store_DGV and
                ' rows rewritten by prc_DGV_ModifyRow get False.
                If .dgv_File(0, myRow).Value = True Then
                    fnc_CheckedCount += 1
                End If
            Next
        End With
    End Function
#End Region
End Class
