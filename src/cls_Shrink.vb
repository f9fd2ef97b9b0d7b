''' <summary>
''' Shrinks one grid row's image so its longer side equals the size in cmb_Size, then saves the copy
''' in an TelreNix subfolder beside the source.
''' </summary>
Public Class cls_Shrink
    Inherits frm_Main


    ''' <summary>
    ''' Target size of the copy, set by prc_Compute_Shrink_WH and possibly swapped in
    ''' prc_Shrink_Each. fnc_DoSave writes these values into the file name and prc_Shrink_Each_Image
    ''' sizes the canvas from them, so both must run after the values are final.
    ''' </summary>
    Public Shrink_W As Integer
    Public Shrink_H As Integer

    ''' <summary>
    ''' Set by fnc_DoSave; prc_Save_File writes to SaveFilePath, so the last fnc_DoSave call decides
    ''' where a copy lands.
    ''' </summary>
    Public SaveFolder As String
    Public SaveFilePath As String
    ''' <summary>
    ''' Counts each drawn copy; nothing here resets it, so it keeps growing across calls on the same
    ''' object.
    ''' </summary>
    Public ShrinkedCnt As Integer

    ''' <summary>
    ''' Pixel size read from the grid row; only fnc_DoShrink and prc_Compute_Shrink_WH use it.
    ''' </summary>
    Private Original_W As Integer
    Private Original_H As Integer


    ' 画像１個縮小処理
    Public Sub prc_Shrink_Each(myRow As Integer)
        ' Column 2 holds the width, column 3 the height and column 4 the full path; the cell
        ' values are converted to Integer and String implicitly.
        Original_W = frm_Main.dgv_File(2, myRow).Value
        Original_H = frm_Main.dgv_File(3, myRow).Value

        ' 縮小の要否をチェック
        If fnc_DoShrink() = False Then Exit Sub

        ' 縮小サイズを取得
        prc_Compute_Shrink_WH()

        ' The path is read only after the size is known, since fnc_DoSave puts that size in the
        ' copy's name; returning here leaves no image loaded.
        Dim myFilePath As String = frm_Main.dgv_File(4, myRow).Value

        If fnc_DoSave(myFilePath) = False Then Exit Sub


        '  回転処理対象とするか？
        'Orientationのタグを持っているJpegファイルのみを回転処理対象とした。
        '<2019/08/30>
        Dim myExt As String = System.IO.Path.GetExtension(myFilePath).ToLower

        ' GDI+ keeps the source file open until this bitmap is disposed; both the early exit below
        ' and the normal end dispose it.
        Dim Original_IMG As Bitmap = Image.FromFile(myFilePath)
        Dim Rotated_IMG As Bitmap = Nothing

        Dim RotateRequired As Boolean
        ' An image with no Orientation tag leaves none in its row, whatever the image before had.
        frm_Main.Exif_Orientation = Nothing

        ' Jpeg形式の画像のみ、Exif Orientation チェックを行う
        Select Case myExt
            Case ".jpg", ".jpeg"
                With frm_Main
                    .Exif_Rdr = New cls_Exif_Lib.ExifReader(Original_IMG)

                    If IsNothing(.Exif_Rdr(cls_Exif_Lib.PropertyTagId.Orientation)) Then
                        ' Exif Orientation  に情報がなければ回転チェック、回転処理をしない
                    Else
                        .Exif_Orientation = .Exif_Rdr(cls_Exif_Lib.PropertyTagId.Orientation).ToString

                        ' Value 1 is left as it is; 2 to 8 are flipped or turned, and 5 to 8, which
                        ' all involve a quarter turn, also swap the sides.
                        If CInt(.Exif_Orientation) < 2 Then
                            '  画像は回転する必要なし
                            RotateRequired = False
                        Else
                            ' 画像は回転が必要
                            RotateRequired = True
                            ' fnc_RotateFlip turns the bitmap in place and returns the same
                            ' object, so Rotated_IMG and Original_IMG refer to one bitmap and
                            ' disposing either frees it.
                            Rotated_IMG = fnc_RotateFlip(Original_IMG, .Exif_Orientation)
                            ' A quarter turn swaps the axes. 4000x3000 tagged 6 at size 1000 gives
                            ' 1000x750, drawn as 750x1000. SaveFilePath was built before this
                            ' swap, so it is built again with 750x1000, and an existing copy skipped.
                            If CInt(.Exif_Orientation) > 4 Then
                                Dim tmp As Integer = Shrink_W
                                Shrink_W = Shrink_H
                                Shrink_H = tmp
                                If fnc_DoSave(myFilePath) = False Then
                                    Original_IMG.Dispose()
                                    Exit Sub
                                End If
                            End If

                        End If
                    End If

                End With

            Case Else
                ' Jpeg形式でない場合は何もしない
        End Select

        ' RotateRequired stays False for non-JPEG files and for JPEGs without the tag or with a
        ' value below 2.
        If RotateRequired = True Then
            prc_Shrink_Each_Image(Rotated_IMG)
            Rotated_IMG.Dispose()
        Else
            prc_Shrink_Each_Image(Original_IMG)
            Original_IMG.Dispose()
        End If

        cls_DGV.prc_DGV_ModifyRow(myRow)

    End Sub

    ' 縮小の要否をチェック
    Private Function fnc_DoShrink() As Boolean
        ' The combo text is converted implicitly, so it must hold a whole number. With size 1000,
        ' an 800x1000 image returns False and nothing is written, while 1001x500 returns True.
        Dim myShrink_Base_Size As Integer = frm_Main.cmb_Size.Text

        If Original_W <= myShrink_Base_Size _
           AndAlso
           Original_H <= myShrink_Base_Size Then
            Return False
        Else
            Return True
        End If

    End Function

    ' 縮小サイズを計算
    Private Sub prc_Compute_Shrink_WH()
        ' The division is done in Double and narrowed to Single. 4000x3000 gives 0.75, so a
        ' landscape image becomes 1000x750; 3000x4000 gives about 1.333, so a portrait image
        ' becomes 750x1000. Assigning the result to Integer rounds it to the nearest whole pixel.
        Dim myHW_Ratio As Single = Original_H / Original_W
        Dim myShrink_Base_Size As Integer = frm_Main.cmb_Size.Text

        Select Case myHW_Ratio
            Case Is < 1  ' 横長の画像
                Shrink_W = myShrink_Base_Size
                Shrink_H = myShrink_Base_Size * myHW_Ratio

            Case Is > 1 ' 縦長の画像
                Shrink_H = myShrink_Base_Size
                Shrink_W = myShrink_Base_Size / myHW_Ratio

            ' Reached only when the ratio is exactly 1.
            Case Else ' 同じ横縦サイズ・・・（変則的なサイズ比率への対応）
                Shrink_W = myShrink_Base_Size
                Shrink_H = myShrink_Base_Size
        End Select

    End Sub

    ' 保存先フォルダ有無を確認して作成
    Private Function fnc_DoSave(filePath As String) As Boolean
        ' The folder is created even when the function then returns False, so it exists after any
        ' call.
        SaveFolder = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(filePath), "TelreNix")

        ' 縮小結果 保存用フォルダがなければ作成
        If System.IO.Directory.Exists(SaveFolder) = False Then
            System.IO.Directory.CreateDirectory(SaveFolder)
        End If


        Dim myName As String
        Dim myExt As String

        myName = System.IO.Path.GetFileName(filePath)
        myExt = System.IO.Path.GetExtension(myName)

        ' "photo.jpg" gives "photo", which is saved as "photo_1000x750.jpg".
        myName = System.IO.Path.GetFileNameWithoutExtension(myName)

        ' 保存するファイルのパス（ファイル名も含む）
        SaveFilePath = System.IO.Path.Combine(SaveFolder, myName & "_" & Shrink_W & "x" & Shrink_H & myExt)

        ' 保存するファイル　が既に存在している場合
        If System.IO.File.Exists(SaveFilePath) Then
            ' An existing copy with the same name and size is never overwritten; prc_Shrink_Each
            ' stops before drawing.
            Return False
        Else
            Return True
        End If

    End Function


    ''' <summary>
    ''' Maps the tag values "1" to "8" onto RotateFlipType; any other text leaves the bitmap
    ''' unchanged. The value is compared as text, so "6" matches but " 6" does not.
    ''' </summary>
    Public Function fnc_RotateFlip(ByVal bmp As Bitmap, ByVal orientation As String) As Bitmap
        Select Case orientation
            Case "1"
                bmp.RotateFlip(RotateFlipType.RotateNoneFlipNone)
            Case "2"
                bmp.RotateFlip(RotateFlipType.RotateNoneFlipX)
            Case "3"
                bmp.RotateFlip(RotateFlipType.Rotate180FlipNone)
            Case "4"
                bmp.RotateFlip(RotateFlipType.Rotate180FlipX)
            Case "5"
                bmp.RotateFlip(RotateFlipType.Rotate90FlipX)
            Case "6"
                bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
            Case "7"
                bmp.RotateFlip(RotateFlipType.Rotate270FlipX)
            Case "8"
                bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
            Case Else
                bmp.RotateFlip(RotateFlipType.RotateNoneFlipNone)
        End Select

        Return bmp
    End Function


    ' 画像１個　縮小実行、保存
    Public Sub prc_Shrink_Each_Image(ByVal img As Bitmap)
        ' The canvas is exactly Shrink_W by Shrink_H pixels and the whole source is stretched onto
        ' it, so the aspect ratio comes only from prc_Compute_Shrink_WH.
        Dim myCanvas As New Bitmap(Shrink_W, Shrink_H)
        Dim myG As Graphics = Graphics.FromImage(myCanvas)
        myG.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        myG.DrawImage(img, 0, 0, Shrink_W, Shrink_H)

        ' The picture box gets its own copy because prc_Save_File disposes the canvas; DoEvents
        ' lets the box repaint before the save starts.
        frm_Main.pct_Picture.Image = New Bitmap(myCanvas)
        Application.DoEvents()

        prc_Save_File(myCanvas)

        ShrinkedCnt += 1
        myCanvas.Dispose()
        myG.Dispose()
    End Sub


    ' 一枚のファイル　縮小・保存
    Private Sub prc_Save_File(ByVal canvas As Bitmap)
        ' The extension comes from SaveFilePath, which keeps the source's extension, so a copy is
        ' saved in the source's format; an extension not listed here writes no file.
        Dim myExt As String = System.IO.Path.GetExtension(SaveFilePath).ToLower

        ' それぞれの形式で保存
        Select Case myExt
            Case ".jpg", ".jpeg" : canvas.Save(SaveFilePath, Imaging.ImageFormat.Jpeg)
            Case ".png" : canvas.Save(SaveFilePath, Imaging.ImageFormat.Png)
            Case ".gif" : canvas.Save(SaveFilePath, Imaging.ImageFormat.Gif)
            Case ".bmp" : canvas.Save(SaveFilePath, Imaging.ImageFormat.Bmp)
            Case ".tif", ".tiff" : canvas.Save(SaveFilePath, Imaging.ImageFormat.Tiff)
        End Select

        ' The canvas is disposed here, so the caller must not use it after prc_Save_File returns.
        canvas.Dispose()
    End Sub


End Class
