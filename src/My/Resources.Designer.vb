Option Strict On
Option Explicit On


Namespace My.Resources

    'The bitmaps of My/Resources.resx, read through My.Resources.
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("TelreNix.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property pct_Cake() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pct_Cake"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pct_Coffee() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pct_Coffee"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pct_Folder() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pct_Folder"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property pct_FolderOpen() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("pct_FolderOpen"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
