''' <summary>
''' Checks the Help menu: the user reference points at a compiled help file beside the program, and
''' the About box shows the right title and version and opens again after OK closes it.
''' </summary>
Public Class HelpTests
    <Fact>
    Public Sub UserReferenceIsTheCompiledHelpFileBesideTheProgram()
        Using f As Form1 = NewForm()
            Using Answer(Nothing, True) ' Mono says in a message box that it has no help viewer
                f.UserReferenceToolStripMenuItem.PerformClick()
            End Using
            Dim path As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, f.HP.HelpNamespace)
            ' Reading the bytes as ASCII lets the test find the ITSF header of a compiled HTML
            ' Help file and a page name stored inside it.
            Dim chm As String = System.Text.Encoding.ASCII.GetString(IO.File.ReadAllBytes(path))
            Assert.StartsWith("ITSF", chm)
            Assert.Contains("/FTGReference.htm", chm)
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTitleAndVersionAndOpensAgainAfterOK()
        Using f As Form1 = NewForm()
            ' Two passes show that closing the box with OK leaves nothing open that would stop it
            ' showing again.
            For i As Integer = 1 To 2
                f.AboutToolStripMenuItem.PerformClick()
                Application.DoEvents()
                Dim box As AboutBox1 = Application.OpenForms.OfType(Of AboutBox1)().Single()
                Assert.True(box.Visible)
                Assert.Equal("Floor Texture Generator", box.LabelTitle.Text)
                Assert.Contains(GetType(Form1).Assembly.GetName().Version.ToString(), box.LabelVersion.Text)
                box.OKButton.PerformClick()
                Application.DoEvents()
                Assert.Empty(Application.OpenForms.OfType(Of AboutBox1)())
            Next
        End Using
    End Sub
End Class
