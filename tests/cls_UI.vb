Imports System.IO
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a test on its own STA thread, where My.Forms hands out fresh default instances, answers the
''' message boxes the program shows meanwhile and drives the dialogs it opens modally.
''' </summary>
Public Class cls_UI

    ''' <summary>The text of every message box shown, in order.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>The button pressed in a Yes/No box; other boxes get their only button.</summary>
    Public Answer As DialogResult = DialogResult.Yes

    Private ReadOnly Steps As New Dictionary(Of Type, Action(Of Form))
    Private ReadOnly Handled As New HashSet(Of Form)
    Private Failure As Exception
    Private WithEvents tmr As New Windows.Forms.Timer With {.Interval = 50}

    Public Shared Sub prc_Run(ByVal body As Action(Of cls_UI))
        Dim failure As Exception = Nothing
        Dim th As New Thread(Sub()
                                 Dim ui As New cls_UI
                                 ui.tmr.Start()
                                 Try
                                     body(ui)
                                 Catch ex As Exception
                                     ui.Failure = If(ui.Failure, ex)
                                 End Try
                                 failure = ui.Failure
                                 ui.tmr.Stop()
                                 For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                                     f.Dispose()
                                 Next
                             End Sub)
        th.SetApartmentState(ApartmentState.STA)
        th.IsBackground = True
        th.Start()
        If Not th.Join(TimeSpan.FromSeconds(60)) Then failure = New TimeoutException("A dialog was left open.")
        If failure IsNot Nothing Then ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>The main window as the program starts it: the default instance frm_Main, shown.</summary>
    Public Shared Function fnc_Main() As frm_Main
        MyProject.Forms.frm_Main.Show()
        Return MyProject.Forms.frm_Main
    End Function

    ''' <summary>Runs act on each form of type T each time it is shown; a failure in it closes the form and fails the test.</summary>
    Public Sub prc_OnShown(Of T As Form)(ByVal act As Action(Of T))
        Steps(GetType(T)) = Sub(f)
                                Try
                                    act(CType(f, T))
                                Catch ex As Exception
                                    Failure = If(Failure, ex)
                                    f.Close()
                                End Try
                            End Sub
    End Sub

    Private Sub tmr_Tick(sender As Object, e As EventArgs) Handles tmr.Tick
        Handled.RemoveWhere(Function(f) Not f.Visible)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
            Dim act As Action(Of Form) = Nothing
            If Not f.Visible OrElse Not Handled.Add(f) Then Continue For
            If f.GetType.Name = "MessageBoxForm" Then
                Messages.Add(fnc_Field(f, "msgbox_text"))
                Dim buttons As Button() = fnc_Field(f, "buttons")
                Dim btn As Button = buttons.FirstOrDefault(Function(b) b IsNot Nothing AndAlso b.Text = Answer.ToString)
                f.BeginInvoke(New Action(AddressOf If(btn, buttons(0)).PerformClick))
            ElseIf Steps.TryGetValue(f.GetType, act) Then
                ' Run from the message loop, so that the timer ticks again in the modal loops it opens.
                f.BeginInvoke(Sub() act(f))
            End If
        Next
    End Sub

    Private Shared Function fnc_Field(ByVal target As Object, ByVal name As String) As Object
        Return target.GetType.GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(target)
    End Function

    ''' <summary>Raises a protected On... event method of a control, as Windows Forms would.</summary>
    Public Shared Sub prc_Raise(ByVal ctl As Control, ByVal method As String, ByVal e As EventArgs)
        Try
            GetType(Control).GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctl, {e})
        Catch ex As TargetInvocationException
            ExceptionDispatchInfo.Capture(ex.InnerException).Throw()
        End Try
    End Sub

    ''' <summary>Drags the paths onto the form and drops them there.</summary>
    Public Shared Sub prc_Drop(ByVal f As Form, ParamArray paths As String())
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, paths), 0, 0, 0, DragDropEffects.Copy, DragDropEffects.None)
        prc_Raise(f, "OnDragEnter", e)
        prc_Raise(f, "OnDragOver", e)
        prc_Raise(f, "OnDragDrop", e)
    End Sub

    ''' <summary>A new empty folder for a test's images.</summary>
    Public Shared Function fnc_Folder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "TelreNix-test-" & Guid.NewGuid.ToString("N"))).FullName
    End Function

    ''' <summary>Saves a w x h image in the format its extension names, or copies data/name: exif6.jpg (800x600, EXIF
    ''' Orientation 6) or exif3.jpg (800x600, left half red, right half blue, EXIF Orientation 3).</summary>
    Public Shared Function fnc_Image(ByVal folder As String, ByVal name As String, Optional ByVal w As Integer = 0, Optional ByVal h As Integer = 0) As String
        Dim file As String = Path.Combine(folder, name)
        If w = 0 Then
            IO.File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data", name), file)
            Return file
        End If
        Using bmp As New Bitmap(w, h)
            Graphics.FromImage(bmp).Clear(Color.Teal)
            Dim formats As New Dictionary(Of String, Imaging.ImageFormat) From {
                {".png", Imaging.ImageFormat.Png}, {".jpg", Imaging.ImageFormat.Jpeg}, {".gif", Imaging.ImageFormat.Gif},
                {".bmp", Imaging.ImageFormat.Bmp}, {".tif", Imaging.ImageFormat.Tiff}}
            bmp.Save(file, formats(Path.GetExtension(name).ToLower))
        End Using
        Return file
    End Function

    ''' <summary>Whether the stand-in EXPLORER.EXE was asked to show what (it runs apart, so this waits 5 s at the most).</summary>
    Public Shared Function fnc_Opened(ByVal what As String) As Boolean
        Dim file As String = Path.Combine(Environment.GetEnvironmentVariable("TELRENIX_STUBS"), "opened.txt")
        For i = 1 To 50
            If IO.File.Exists(file) AndAlso IO.File.ReadAllText(file).Contains(what) Then Return True
            Thread.Sleep(100)
        Next
        Return False
    End Function

    ''' <summary>The files of the mail that the stand-in mail server has received.</summary>
    Public Shared Function fnc_Received() As String()
        Return Directory.GetFiles(Path.Combine(Environment.GetEnvironmentVariable("TELRENIX_STUBS"), "Maildir", "new"))
    End Function

    ''' <summary>The mail received by the stand-in mail server that holds marker, its headers and body decoded.</summary>
    Public Shared Function fnc_Mail(ByVal marker As String) As String
        For Each file In fnc_Received()
            Dim parts As String() = IO.File.ReadAllText(file).Split({vbLf & vbLf}, 2, StringSplitOptions.None)
            Dim head As String = Text.RegularExpressions.Regex.Replace(parts(0).Replace(vbLf & " ", ""), "=\?utf-8\?([BQ])\?(.*?)\?=",
                Function(m) If(m.Groups(1).Value.ToUpper = "B", Text.Encoding.UTF8.GetString(Convert.FromBase64String(m.Groups(2).Value)),
                               Uri.UnescapeDataString(m.Groups(2).Value.Replace("_", " ").Replace("=", "%"))),
                Text.RegularExpressions.RegexOptions.IgnoreCase)
            Dim mail As String = head & vbLf & vbLf & Text.Encoding.UTF8.GetString(Convert.FromBase64String(parts(1)))
            If mail.Contains(marker) Then Return mail
        Next
        Return Nothing
    End Function

End Class
