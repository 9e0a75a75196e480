''' <summary>
''' Tests the source-image side of the main form: loading an image, capping the tile at the image
''' size, turning the image, reporting its details, showing and deleting it, sizing the tile, and
''' applying brightness and gamma corrections. Each test opens a form and loads a generated JPEG
''' through the answered file dialog, then reads labels, spin boxes and drawn pixels. IsRed picks
''' out the red tile rectangle on the thumbnail, and LeftBlack makes a picture whose halves show
''' which way it was turned.
''' </summary>
Public Class SourceTests
    ''' <summary>Black on the left half of a 300-pixel-wide image, white on the right.</summary>
    Private Shared Function LeftBlack(ByVal x As Integer, ByVal y As Integer) As Color
        ' Columns 0 to 149 are black and 150 to 299 are white, so a 300-wide image splits exactly
        ' in half.
        Return If(x < 150, Color.Black, Color.White)
    End Function

    Private Shared Function IsRed(ByVal c As Color) As Boolean
        ' Loose thresholds accept a near-red drawn pixel; grey (128, 128, 128) fails on R, and
        ' white fails on G and B.
        Return c.R > 200 AndAlso c.G < 60 AndAlso c.B < 60
    End Function

    <Fact>
    Public Sub OpenImageLimitsTheTileToTheImageAndCancelKeepsIt()
        Using f As Form1 = NewForm()
            ' A 100 x 20 image is smaller than the tile, so the tile is expected to shrink to the
            ' whole image, with the rectangle starting at the thumbnail's top-left corner.
            OpenImage(f, WriteJpeg(100, 20, AddressOf Grey))
            Assert.Equal("100x20", f.InfLabel.Text)
            Assert.Equal({100D, 20D}, {f.NUD1.Value, f.NUD2.Value})
            Assert.True(f.TS1.Enabled)
            Assert.True(IsRed(Drawn(f.TN).GetPixel(1, 1)))
            f.OFD.FileName = WriteJpeg(400, 300, AddressOf Grey)
            ' The menu item also shows the file dialog; accepting it loads the 400 x 300 image,
            ' where the tile is expected back at 150 x 25.
            Using Answer(Nothing, True)
                f.OpenSourceImageToolStripMenuItem.PerformClick()
            End Using
            Assert.Equal("400x300", f.InfLabel.Text)
            Assert.Equal({150D, 25D}, {f.NUD1.Value, f.NUD2.Value})
            f.OFD.FileName = WriteJpeg(50, 50, AddressOf Grey)
            ' Cancelling the dialog leaves the loaded image, its size label and the tile as they
            ' were.
            Using Answer(Nothing, False)
                f.LoadButton.PerformClick()
            End Using
            Assert.Equal("400x300", f.InfLabel.Text)
            Assert.Equal({150D, 25D}, {f.NUD1.Value, f.NUD2.Value})
        End Using
    End Sub

    <Fact>
    Public Sub RotateTurnsImageAndThumbnail()
        Using f As Form1 = NewForm()
            OpenImage(f, WriteJpeg(300, 200, AddressOf LeftBlack))
            f.NUD1.Value = 300 : f.NUD2.Value = 200
            ' Five pixels in from the thumbnail's bottom-left corner lies in the black half before
            ' the turn.
            Dim bottomLeft As New Point(5, f.TN.ClientSize.Height - 5)
            Assert.True(Drawn(f.TN).GetPixel(bottomLeft.X, bottomLeft.Y).GetBrightness() < 0.2)
            ' The turn makes the image 200 x 300, so the 300 x 200 tile becomes 200 x 200 and the
            ' maxima become 200 and 300; the new bottom-left corner comes from the old
            ' bottom-right, which is white.
            f.TBl.PerformClick()
            ' The whole-image tile is kept inside the turned image.
            Assert.Equal({200D, 200D, 200D, 300D}, {f.NUD1.Value, f.NUD2.Value, f.NUD1.Maximum, f.NUD2.Maximum})
            ' A quarter turn clockwise brings the black left half to the top.
            Assert.True(Drawn(f.TN).GetPixel(bottomLeft.X, bottomLeft.Y).GetBrightness() > 0.8)
            Dim text As String = ""
            ' MessageText reads the message box's text, so the size reported after the turn can be
            ' checked.
            Using Answer(Sub(m) text = MessageText(m), True)
                f.TBi.PerformClick()
            End Using
            Assert.Contains("Image size: 200 x 300", text)
        End Using
    End Sub

    <Fact>
    Public Sub ImageInformationShowsSizeDepthAndFile()
        Using f As Form1 = NewForm()
            Dim path As String = WriteJpeg(300, 200, AddressOf LeftBlack)
            OpenImage(f, path)
            Dim caption As String = "", text As String = ""
            Using Answer(Sub(m)
                             caption = m.Text
                             text = MessageText(m)
                         End Sub, True)
                f.TBi.PerformClick()
            End Using
            Assert.Equal("Image Information", caption)
            Assert.Contains("Image size: 300 x 200", text)
            Assert.Contains("Bit depth: 24 bits/pixel", text)
            ' The file size is expected in kilobytes rounded to one place; for example, 2560 bytes
            ' gives 2.5.
            Assert.Contains("File: " & IO.Path.GetFileName(path) & " (" & Math.Round(New IO.FileInfo(path).Length / 1024, 1), text)
        End Using
    End Sub

    <Fact>
    Public Sub RectangleButtonHidesAndShowsTheTileRectangle()
        Using f As Form1 = NewForm()
            OpenImage(f, WriteJpeg(300, 200, AddressOf Grey))
            ' The first click hides the rectangle, so the corner pixel is no longer red; the
            ' second click brings it back.
            f.TBrect.PerformClick()
            Assert.False(IsRed(Drawn(f.TN).GetPixel(1, 1)))
            f.TBrect.PerformClick()
            Assert.True(IsRed(Drawn(f.TN).GetPixel(1, 1)))
        End Using
    End Sub

    <Fact>
    Public Sub DeleteRemovesTheImage()
        Using f As Form1 = NewForm()
            OpenImage(f, WriteJpeg(300, 200, AddressOf Grey))
            f.TBdel.PerformClick()
            Assert.Equal("No image", f.InfLabel.Text)
            Assert.False(f.TS1.Enabled)
            ' With no image loaded, Generate is expected to make no texture.
            f.GenerateButton.PerformClick()
            Assert.Null(f.PB.Image)
            ' Deleted while a render runs, the image stops it.
            OpenImage(f, WriteJpeg(300, 200, AddressOf Grey))
            ' The status text changes once the render is running. Queuing the delete through
            ' BeginInvoke runs it from the message loop mid-render, and the TS1.Enabled check
            ' stops it being queued again after the delete.
            AddHandler f.TSSL2.TextChanged, Sub() If f.TS1.Enabled Then f.BeginInvoke(New Action(AddressOf f.TBdel.PerformClick))
            f.GenerateButton.PerformClick()
            Assert.Equal({"No image", "Generate Texture"}, {f.InfLabel.Text, f.GenerateButton.Text})
        End Using
    End Sub

    <Fact>
    Public Sub TileSizeSetsTheRectangleAndWhatTheRenderSamples()
        Using f As Form1 = NewForm()
            ' Black on the top half, white on the bottom half.
            OpenImage(f, WriteJpeg(200, 100, Function(x, y) If(y < 50, Color.Black, Color.White)))
            f.NUD1.Value = 100
            ' The tile covers half the image width, so its right edge falls at half the thumbnail
            ' width; a 300-pixel-wide thumbnail gives 149.
            Dim rightEdge As Integer = CInt(100 / 200 * f.TN.ClientSize.Width) - 1
            Dim tn As Bitmap = Drawn(f.TN)
            Assert.True(IsRed(tn.GetPixel(rightEdge, 1)) AndAlso Not IsRed(tn.GetPixel(rightEdge + 3, 1)))
            ' With the whole image as the tile, every output tile is black above and white below.
            f.NUD1.Value = 200
            f.NUD2.Value = 100
            f.NUD7.Value = 0 ' libgdiplus wraps black below zero instead of clipping it
            f.GenerateButton.PerformClick()
            Dim tex As Bitmap = f.PB.Image
            ' Output tiles are 25 pixels high by default, so rows 3 and 21 of each tile lie well
            ' inside its black top and white bottom; stopping at Height - 25 checks only whole
            ' tiles.
            For y As Integer = 0 To tex.Height - 25 Step 25
                For x As Integer = 0 To tex.Width - 1
                    Assert.True(tex.GetPixel(x, y + 3).GetBrightness() < 0.3 AndAlso tex.GetPixel(x, y + 21).GetBrightness() > 0.7)
                Next
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SourceCorrectionsBrightenTheRenderAndAreKeptUntilDefault()
        Using f As Form1 = NewForm()
            OpenImage(f, WriteJpeg(300, 200, AddressOf Grey))
            ' With variation off, the render keeps the source's grey, so the effect of the
            ' corrections can be measured.
            f.NUD7.Value = 0
            f.TBCor.PerformClick()
            Assert.True(f.P1.Visible)
            Assert.Equal("Source Image Corrections", f.Label10.Text)
            ' Slider value 50 shows as gamma 0.5, so the gamma slider reads in hundredths.
            Scroll(f.BrtB, 51)
            Scroll(f.GmB, 50)
            Assert.Equal({"Brightness: 51", "Gamma: 0.5"}, {f.Label9.Text, f.Label8.Text})
            f.CorOK.PerformClick()
            Assert.False(f.P1.Visible)
            f.TBCor.PerformClick()
            ' Reopening the panel keeps the values that were accepted with OK.
            Assert.Equal({51, 50}, {f.BrtB.Value, f.GmB.Value})
            Scroll(f.GmB, 100)
            f.GenerateButton.PerformClick()
            ' With gamma back at 100, the expected range is centred on grey 128 plus brightness
            ' 51, that is 179.
            Assert.InRange(CType(f.PB.Image, Bitmap).GetPixel(10, 10).R, 169, 189)
            f.BtnDefault.PerformClick()
            Assert.Equal({0, 100}, {f.BrtB.Value, f.GmB.Value})
            f.GenerateButton.PerformClick()
            ' After Default, the render is expected back near the source's 128.
            Assert.InRange(CType(f.PB.Image, Bitmap).GetPixel(10, 10).R, 123, 133)
        End Using
    End Sub
End Class
