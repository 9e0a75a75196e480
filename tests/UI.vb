Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program as a user does: answers its modal forms, writes source images, loads them.
''' </summary>
Module UI
    ''' <summary>
    ''' Answers the modal forms that open next, one answer each in turn: True clicks the form's
    ''' AcceptButton, False closes it. Before it answers, look is handed the form.
    ''' </summary>
    Sub Answer(ByVal look As Action(Of Form), ByVal ParamArray accept() As Boolean)
        Dim answered As New List(Of Form)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim open = Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Modal AndAlso o.Visible AndAlso Not answered.Contains(o)).ToList()
                               If open.Count = 0 Then Exit Sub
                               Dim m As Form = open(0)
                               answered.Add(m)
                               If look IsNot Nothing Then look(m)
                               If accept(answered.Count - 1) Then m.AcceptButton.PerformClick() Else m.Close()
                               If answered.Count = accept.Length Then t.Dispose()
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Writes a JPEG whose pixels come from paint(x, y).</summary>
    Function WriteJpeg(ByVal w As Integer, ByVal h As Integer, ByVal paint As Func(Of Integer, Integer, Color)) As String
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".jpg")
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

    Function NewForm() As Form1
        Dim f As New Form1
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>Opens the image through Load Image, answering the file dialog with OK.</summary>
    Sub OpenImage(ByVal f As Form1, ByVal path As String)
        f.OFD.FileName = path
        Answer(Nothing, True)
        f.LoadButton.PerformClick()
    End Sub

    ''' <summary>Opens a 400 x 300 gradient image and generates a texture from it.</summary>
    Function Generate(ByVal f As Form1) As Bitmap
        OpenImage(f, WriteJpeg(400, 300, AddressOf Gradient))
        f.GenerateButton.PerformClick()
        Return f.PB.Image
    End Function

    ''' <summary>Moves a slider as a user does, so that its Scroll handler runs.</summary>
    Sub Scroll(ByVal bar As TrackBar, ByVal value As Integer)
        bar.Value = value
        GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(bar, New Object() {EventArgs.Empty})
    End Sub
End Module
