''' <summary>
''' Reads EXIF tags from a bitmap's property items. It stands at the global level, outside the
''' root namespace, so that "Imports cls_Exif_Lib" finds it.
''' </summary>
Namespace Global.cls_Exif_Lib

    Public Enum PropertyTagId
        Orientation = &H112
    End Enum

    Public Class ExifReader

        Private ReadOnly myBitmap As Bitmap

        Public Sub New(ByVal bmp As Bitmap)
            myBitmap = bmp
        End Sub

        ''' <summary>
        ''' Nothing when the image has no such tag, else the tag's SHORT value ("1" to "8" for
        ''' Orientation). The bytes are read little-endian, as Windows GDI+ gives them.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal id As PropertyTagId) As Object
            Get
                If Array.IndexOf(myBitmap.PropertyIdList, CInt(id)) < 0 Then Return Nothing
                Return BitConverter.ToUInt16(myBitmap.GetPropertyItem(id).Value, 0)
            End Get
        End Property

    End Class

End Namespace
