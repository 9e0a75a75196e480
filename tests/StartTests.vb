''' <summary>
''' Starts the application as it normally starts. A timer fires once the message loop runs, records
''' the main form's caption and output defaults, and closes the form, which ends Run.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainFormOpensWithOutputDefaults()
        Dim seen As New List(Of Object)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               t.Dispose()
                               Dim f As Form1 = Application.OpenForms.OfType(Of Form1)().Single()
                               seen.AddRange({f.Text, f.NUD3.Value, f.NUD4.Value, f.NUD5.Value, f.NUD6.Value, f.NUD7.Value})
                               f.Close()
                           End Sub
        t.Start()
        WindowsApplication1.My.MyProject.Application.Run(New String() {})
        Assert.Equal(New Object() {"Floor Texture Generator", 383D, 376D, 150D, 25D, 5D}, seen.ToArray())
    End Sub
End Class
