Imports System.Reflection

Public Class SourceTests
    Private Shared Function Grey(ByVal x As Integer, ByVal y As Integer) As Color
        Return Color.FromArgb(100, 100, 100)
    End Function

    <Fact>
    Public Sub OpenImageLimitsTheTileToTheImageAndCancelKeepsIt()
        Using f As Form1 = NewForm()
            OpenImage(f, WriteJpeg(100, 20, AddressOf Grey))
            Assert.Equal("100x20", f.InfLabel.Text)
            Assert.Equal({100D, 20D}, {f.NUD1.Value, f.NUD2.Value})
            Assert.True(f.TS1.Enabled)
            OpenImage(f, WriteJpeg(400, 300, AddressOf Grey))
            Assert.Equal("400x300", f.InfLabel.Text)
            Assert.Equal({150D, 25D}, {f.NUD1.Value, f.NUD2.Value})
            f.OFD.FileName = WriteJpeg(50, 50, AddressOf Grey)
            Using Answer(Nothing, False)
                f.OpenSourceImageToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal("400x300", f.InfLabel.Text)
            Assert.Equal({150D, 25D}, {f.NUD1.Value, f.NUD2.Value})
        End Using
    End Sub
End Class
