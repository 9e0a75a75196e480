Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user does: answers its modal forms, writes source images, loads them.
''' </summary>
Module UI
    ''' <summary>
    ''' Answers the modal forms that open next, one answer each in turn: True clicks the form's
    ''' AcceptButton, False its CancelButton. Before it answers, look is handed the form. Dispose
    ''' of the timer that it returns once the forms are answered.
    ''' </summary>
    Function Answer(ByVal look As Action(Of Form), ByVal ParamArray accept() As Boolean) As Timer
        Dim answered As New List(Of Form)
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               Dim m As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(o) o.Modal AndAlso o.Visible)
                               If m Is Nothing Then Exit Sub
                               ' A form still open after its answer (a file dialog that was not ready) is answered again.
                               If Not answered.Contains(m) Then
                                   answered.Add(m)
                                   If look IsNot Nothing Then look(m)
                               End If
                               If accept(answered.IndexOf(m)) Then m.AcceptButton.PerformClick() Else m.CancelButton.PerformClick()
                           End Sub
        t.Start()
        Return t
    End Function

    ''' <summary>
    ''' Where the tests write their files, emptied at each run: Mono's file dialog opens in the
    ''' folder that it showed last, and lists the whole of it first.
    ''' </summary>
    Private ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "FloorTextureTests")

    Sub New()
        If IO.Directory.Exists(Folder) Then IO.Directory.Delete(Folder, True)
        IO.Directory.CreateDirectory(Folder)
    End Sub

    Function NewFile() As String
        Return IO.Path.Combine(Folder, Guid.NewGuid().ToString() & ".jpg")
    End Function

    ''' <summary>Writes a JPEG whose pixels come from paint(x, y).</summary>
    Function WriteJpeg(ByVal w As Integer, ByVal h As Integer, ByVal paint As Func(Of Integer, Integer, Color)) As String
        Dim path As String = NewFile()
        Using b As New Bitmap(w, h)
            For x As Integer = 0 To w - 1
                For y As Integer = 0 To h - 1
                    b.SetPixel(x, y, paint(x, y))
                Next
            Next
            b.Save(path, Imaging.ImageFormat.Jpeg)
        End Using
        Return path
    End Function

    Function Gradient(ByVal x As Integer, ByVal y As Integer) As Color
        Return Color.FromArgb(x Mod 256, y Mod 256, (x + y) Mod 256)
    End Function

    Function Grey(ByVal x As Integer, ByVal y As Integer) As Color
        Return Color.FromArgb(128, 128, 128)
    End Function

    Function NewForm() As Form1
        Dim f As New Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Opens the image through Load Image, answering the file dialog with OK.</summary>
    Sub OpenImage(ByVal f As Form1, ByVal path As String)
        f.OFD.FileName = path
        Using Answer(Nothing, True)
            f.LoadButton.PerformClick()
        End Using
    End Sub

    ''' <summary>Opens a 400 x 300 gradient image and generates a texture from it.</summary>
    Function Generate(ByVal f As Form1) As Bitmap
        OpenImage(f, WriteJpeg(400, 300, AddressOf Gradient))
        f.GenerateButton.PerformClick()
        Return f.PB.Image
    End Function

    ''' <summary>Draws a control as it shows on the screen.</summary>
    Function Drawn(ByVal c As Control) As Bitmap
        Dim b As New Bitmap(c.Width, c.Height)
        c.DrawToBitmap(b, New Rectangle(0, 0, b.Width, b.Height))
        Return b
    End Function

    ''' <summary>The text of a message box, which Mono's message box form keeps in a field.</summary>
    Function MessageText(ByVal box As Form) As String
        Return String.Join("|", box.GetType().GetFields(BindingFlags.NonPublic Or BindingFlags.Instance).Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) x.GetValue(box)))
    End Function

    ''' <summary>Moves a slider as a user does, so that its Scroll handler runs.</summary>
    Sub Scroll(ByVal bar As TrackBar, ByVal value As Integer)
        bar.Value = value
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, New Object() {EventArgs.Empty})
    End Sub
End Module
