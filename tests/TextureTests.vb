''' <summary>
''' Tests the texture side of the main form: generating and cancelling a render, output and tile
''' size, per-tile brightness variation, saving a JPEG at a chosen quality, turning the texture,
''' correcting its brightness and gamma, and clearing it. Most tests first call Generate, which
''' loads a 400 x 300 gradient and renders it at the default 383 x 376, then act through buttons,
''' menu items and sliders. Painted tells a finished render from an interrupted one, and Mean
''' measures overall brightness.
''' </summary>
Public Class TextureTests
    Private Shared Function Painted(ByVal b As Bitmap) As Boolean
        For x As Integer = 0 To b.Width - 1
            For y As Integer = 0 To b.Height - 1
                ' One pixel with alpha below 255 is enough to fail, so any area the render left
                ' unfilled shows up.
                If b.GetPixel(x, y).A < 255 Then Return False
            Next
        Next
        Return True
    End Function

    ''' <summary>The mean of the red channel over a grid of pixels.</summary>
    Private Shared Function Mean(ByVal b As Bitmap) As Double
        Dim sum As Double, n As Integer
        ' Sampling every seventh pixel keeps the loop short; a 383 x 376 texture gives 55 x 54 =
        ' 2970 samples, and n is never zero for a bitmap with at least one pixel.
        For x As Integer = 0 To b.Width - 1 Step 7
            For y As Integer = 0 To b.Height - 1 Step 7
                sum += b.GetPixel(x, y).R : n += 1
            Next
        Next
        Return sum / n
    End Function

    <Fact>
    Public Sub GenerateFillsTheTextureAndASecondClickCancels()
        Using f As Form1 = NewForm()
            Dim tex As Bitmap = Generate(f)
            Assert.Equal(New Size(383, 376), tex.Size)
            Assert.True(Painted(tex))
            Assert.True(f.TS2.Enabled AndAlso f.SaveTextureToolStripMenuItem.Enabled)
            Assert.Equal({"Ready", ""}, {f.TSSL1.Text, f.TSSL2.Text})
            ' The user clicks the button again while the render runs.
            Dim clicked As Boolean = False
            ' The status text changes while the render runs. The first change seen while the
            ' button reads Cancel queues a second click through BeginInvoke, so it arrives
            ' mid-render, and clicked stops any further clicks.
            AddHandler f.TSSL2.TextChanged, Sub()
                                                If clicked OrElse f.GenerateButton.Text <> "Cancel" Then Exit Sub
                                                clicked = True
                                                f.BeginInvoke(New Action(AddressOf f.GenerateButton.PerformClick))
                                            End Sub
            f.GenerateButton.PerformClick()
            Assert.True(clicked)
            Assert.Equal("Generate Texture", f.GenerateButton.Text)
            ' The cancelled render is expected to leave some pixels unfilled.
            Assert.False(Painted(f.PB.Image))
        End Using
    End Sub

    <Fact>
    Public Sub OutputSettingsSetTextureSizeTileSizeAndVariation()
        Using f As Form1 = NewForm()
            OpenImage(f, WriteJpeg(300, 200, AddressOf Grey))
            ' Output is 200 x 100 with 40 x 20 tiles and variation 40, so each tile gets its own
            ' brightness.
            f.NUD3.Value = 200 : f.NUD4.Value = 100
            f.NUD5.Value = 40 : f.NUD6.Value = 20
            f.NUD7.Value = 40
            f.GenerateButton.PerformClick()
            Dim tex As Bitmap = f.PB.Image
            Assert.Equal(New Size(200, 100), tex.Size)
            ' Each tile has its own brightness: rows change every 20 pixels, and within a row
            ' every 40 pixels.
            Dim changes As New List(Of Integer)
            ' Every colour change along row 0 is expected at the same offset modulo 40, that is,
            ' on tile borders only, and at least three borders must show a change.
            For x As Integer = 1 To 199
                If tex.GetPixel(x, 0) <> tex.GetPixel(x - 1, 0) Then changes.Add(x)
            Next
            Assert.True(changes.Count >= 3)
            Assert.All(changes, Sub(x) Assert.Equal(changes(0) Mod 40, x Mod 40))
            ' Rows 0 and 19 lie in the same row of tiles, so they match column by column; row 20
            ' starts the next row of tiles.
            For x As Integer = 0 To 199
                Assert.Equal(tex.GetPixel(x, 0), tex.GetPixel(x, 19))
            Next
            Assert.Contains(Enumerable.Range(0, 200), Function(x) tex.GetPixel(x, 19) <> tex.GetPixel(x, 20))
            ' Without variation every tile has the source's own brightness, whatever came before.
            f.NUD7.Value = 0
            f.GenerateButton.PerformClick()
            tex = f.PB.Image
            ' Each sampled pixel must be within 2 of the source grey, 128.
            Assert.All({tex.GetPixel(0, 0), tex.GetPixel(100, 50), tex.GetPixel(199, 99)}, Sub(c) Assert.InRange(c.R, 126, 130))
        End Using
    End Sub

    <Fact>
    Public Sub SaveWritesAJpegAtTheChosenQuality()
        Using f As Form1 = NewForm()
            Dim tex As Bitmap = Generate(f)
            ' Sets a fresh file name, then answers the two modal forms in turn, the first with OK
            ' and the second with ok; when the form is Dialog1, its TB slider is first set to the
            ' quality. Returns the path the file was meant to go to.
            Dim save = Function(item As ToolStripItem, quality As Integer, ok As Boolean) As String
                           f.SFD.FileName = NewFile()
                           Using Answer(Sub(m) If TypeOf m Is Dialog1 Then CType(m, Dialog1).TB.Value = quality, True, ok)
                               item.PerformClick()
                           End Using
                           Return f.SFD.FileName
                       End Function
            Dim best As String = save(f.TBSave, 100, True)
            Using saved As Image = Image.FromFile(best)
                Assert.Equal(Imaging.ImageFormat.Jpeg.Guid, saved.RawFormat.Guid)
                Assert.Equal(tex.Size, saved.Size)
            End Using
            ' Quality 10 is expected to write a smaller file than quality 100.
            Assert.True(New IO.FileInfo(save(f.SaveTextureToolStripMenuItem, 10, True)).Length < New IO.FileInfo(best).Length)
            ' Cancelling the second form is expected to write nothing.
            Assert.False(IO.File.Exists(save(f.TBSave, 90, False)))
        End Using
    End Sub

    <Fact>
    Public Sub RotateTurnsTheTextureRightAndLeft()
        Using f As Form1 = NewForm()
            ' Clone keeps the first render's pixels for comparison after the turns.
            Dim tex As Bitmap = Generate(f).Clone()
            f.RotR.PerformClick()
            Dim turned As Bitmap = f.PB.Image
            ' A clockwise quarter turn changes 383 x 376 to 376 x 383, and the picture box is
            ' expected to resize to fit.
            Assert.Equal(New Size(376, 383), turned.Size)
            Assert.Equal(turned.Size, f.PB.ClientSize)
            ' Clockwise: the bottom left corner comes to the top left.
            Assert.Equal(tex.GetPixel(0, 375), turned.GetPixel(0, 0))
            ' Turning left undoes the right turn, so the size and both corners match the original
            ' again.
            f.RotL.PerformClick()
            Assert.Equal(tex.Size, f.PB.ClientSize)
            Assert.Equal(tex.GetPixel(0, 0), CType(f.PB.Image, Bitmap).GetPixel(0, 0))
            Assert.Equal(tex.GetPixel(382, 375), CType(f.PB.Image, Bitmap).GetPixel(382, 375))
            ' A corrected texture turns, and keeps its turn through the next correction.
            f.FinCor.PerformClick()
            Scroll(f.BrtB, 51)
            f.RotR.PerformClick()
            Scroll(f.BrtB, 0)
            Assert.Equal(tex.GetPixel(0, 375), CType(f.PB.Image, Bitmap).GetPixel(0, 0))
        End Using
    End Sub

    <Fact>
    Public Sub TextureCorrectionsChangeThePictureAndDefaultRestoresIt()
        Using f As Form1 = NewForm()
            Dim tex As Bitmap = Generate(f)
            f.FinCor.PerformClick()
            Assert.True(f.P1.Visible)
            Assert.Equal("Texture Corrections", f.Label10.Text)
            Scroll(f.BrtB, 51)
            ' Brightness 51 is expected to lift the sampled red mean by more than 30.
            Assert.True(Mean(f.PB.Image) > Mean(tex) + 30)
            Scroll(f.GmB, 150)
            Assert.Equal("Gamma: 1.5", f.Label8.Text)
            Dim withGamma As Double = Mean(f.PB.Image)
            Assert.True(withGamma > Mean(tex) + 40)
            f.BtnDefault.PerformClick()
            ' Default restores the uncorrected picture to within 1 of the original mean.
            Assert.InRange(Mean(f.PB.Image), Mean(tex) - 1, Mean(tex) + 1)
            f.CorOK.PerformClick()
            ' OK is expected to hide the panel and uncheck FinCor.
            Assert.False(f.P1.Visible Or f.FinCor.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub ClearRemovesTheTexture()
        Using f As Form1 = NewForm()
            Generate(f)
            ' Clearing removes the picture and disables both the texture toolbar and the Save menu
            ' item.
            f.FinDel.PerformClick()
            Assert.Null(f.PB.Image)
            Assert.False(f.TS2.Enabled Or f.SaveTextureToolStripMenuItem.Enabled)
        End Using
    End Sub
End Class
