''' <summary>
''' Builds a texture by scattering randomly chosen rectangles of a loaded source image over a bitmap
''' of the chosen size, one output tile at a time. Each source tile is drawn through SrcAttribs, so
''' source brightness and gamma set on the shared slider panel show live on the TN preview and are
''' baked into every tile. Each tile also gets a random brightness offset. Every row is shifted left
''' by a random amount. The finished bitmap is kept in MyTexture as the uncorrected base, while
''' texture corrections are drawn onto clones of it for PB and for JPEG saving. Render and Suspend
''' let a second Generate click, or deleting the image, stop a render that yields to the UI after
''' each tile, and Final decides whether the slider panel edits the source or the texture settings.
''' </summary>
Public Class Form1
    Private MyThumbnail As Image
    Private MyImage As Bitmap
    Private MyTexture As Bitmap
    Private Loaded As Boolean = False
    ''' <summary>
    ''' Render is True only while RenderTexture runs; Suspend is checked after every tile and
    ''' cleared when the render ends.
    ''' </summary>
    Private Render As Boolean = False
    Private Suspend As Boolean = False
    Private ShowRectangle As Boolean = True
    Private Final As Boolean = False 'Determines whether the corrections are being applied to
    Private InputTile As Rectangle  'the final texture or the source image thumbnail
    Private OutputTile As Rectangle
    ''' <summary>
    ''' Default input tile size, taken from OutputTile at load and cut down in OpenImage to fit
    ''' smaller images.
    ''' </summary>
    Private InitialSrcTileSize As Size
    Private TextureSize As Size
    Private ImgFile As String
    Private SrcBrightness As Single = 0 'Bias
    Private SrcGamma As Single = 1
    ''' <summary>
    ''' RenderTexture draws through this same object, so the source corrections set here go into the
    ''' texture.
    ''' </summary>
    Private SrcAttribs As New Drawing.Imaging.ImageAttributes
    Private TexBrightness As Single = 0
    Private TexGamma As Single = 1
    Private TexAttribs As New Drawing.Imaging.ImageAttributes
    Private SrcMatrix, TexMatrix As Drawing.Imaging.ColorMatrix 'for contras,brightness correction

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        SetDefaults()
    End Sub
    Private Sub SetDefaults()
        SrcMatrix = ResetMatrix()
        SrcAttribs.SetColorMatrix(SrcMatrix)
        TexMatrix = ResetMatrix()
        TexAttribs.SetColorMatrix(TexMatrix)
        ' Uses whatever OutputTile holds when the form loads; OpenImage later clamps it per image.
        InitialSrcTileSize = OutputTile.Size
    End Sub
    Private Sub LoadButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LoadButton.Click
        OpenImage()
    End Sub
    Private Sub TN_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TN.Paint
        If MyThumbnail Is Nothing Then Exit Sub
        Dim g As Graphics = e.Graphics
        ' The preview is stretched over the whole control and drawn through SrcAttribs, so slider
        ' changes show on the next refresh.
        g.InterpolationMode = Drawing2D.InterpolationMode.NearestNeighbor
        If Loaded Then
            g.DrawImage(MyThumbnail, TN.ClientRectangle, 0, 0, _
                           MyThumbnail.Width, MyThumbnail.Height, _
                           GraphicsUnit.Pixel, SrcAttribs)
            ' Tile size is scaled from image pixels to control pixels, e.g. a 256-wide tile on a
            ' 1024-wide image in a 200-wide control gives 50, less 2 for the pen inset.
            If ShowRectangle Then g.DrawRectangle(Pens.Red, 1, 1, _
            CInt(InputTile.Width / MyImage.Width * TN.ClientSize.Width) - 2, _
            CInt(InputTile.Height / MyImage.Height * TN.ClientSize.Height) - 2)
        End If
    End Sub
    Private Sub TBl_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TBl.Click 'Rotate
        MyThumbnail.RotateFlip(RotateFlipType.Rotate90FlipNone)
        ' Mono's libgdiplus crashes rotating a 24-bit bitmap that has been drawn, so a fresh copy is rotated.
        Dim Original As Bitmap = MyImage
        MyImage = MyImage.Clone()
        Original.Dispose()
        MyImage.RotateFlip(RotateFlipType.Rotate90FlipNone)
        ' Width and height swap, so the tile limits follow and a tile too large is cut to the image.
        NUD1.Maximum = MyImage.Width
        NUD2.Maximum = MyImage.Height
        TN.Refresh()
    End Sub
    Private Sub TBCor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TBCor.Click
        ShowSrcCorrections()
    End Sub
    Private Sub TBrect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TBrect.Click
        ShowRectangle = Not (ShowRectangle)
        TN.Refresh()
    End Sub
    Private Sub TBi_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TBi.Click
        Dim s1, s2, s3 As String
        ' Bytes become kB rounded to one decimal, and the Long then rounds to a whole number, e.g.
        ' 3000 bytes gives 2.9 and shows as 3.
        Dim FileSize As Long = Math.Round(My.Computer.FileSystem.GetFileInfo(ImgFile).Length / 1024, 1)
        Dim BitDepth As Integer = Image.GetPixelFormatSize(MyImage.PixelFormat)
        s1 = "Image size: " & MyImage.Width & " x " & MyImage.Height & vbCrLf
        s2 = "Bit depth: " & BitDepth & " bits/pixel" & vbCrLf
        s3 = "File: " & System.IO.Path.GetFileName(ImgFile) & " (" & FileSize & " kB)"
        MsgBox(s1 & s2 & s3, MsgBoxStyle.Information, "Image Information")
    End Sub
    Private Sub TBdel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TBdel.Click
        If Render Then Suspend = True 'a running render stops before it draws from the deleted image
        MyImage.Dispose() : MyThumbnail.Dispose()
        MyImage = Nothing
        MyThumbnail = Nothing
        TN.Refresh()
        InfLabel.Text = "No image"
        TS1.Enabled = False
    End Sub
    Private Sub BrtB_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles BrtB.Scroll
        Label9.Text = "Brightness: " & BrtB.Value
        If Final Then
            ' The value becomes a bias on the 0..1 channel scale, e.g. 51 becomes 0.2 and is added
            ' to red, green and blue.
            TexBrightness = Convert.ToSingle(BrtB.Value / 255)
            SetBrightnessMatrix(TexBrightness, TexMatrix)
            TexAttribs.SetColorMatrix(TexMatrix)
            ChangeTextureImage()
        Else
            SrcBrightness = Convert.ToSingle(BrtB.Value / 255)
            SetBrightnessMatrix(SrcBrightness, SrcMatrix)
            SrcAttribs.SetColorMatrix(SrcMatrix)
            TN.Refresh()
        End If
    End Sub
    Private Sub GmB_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles GmB.Scroll
        ' One slider step is 0.01 of gamma, and raising the slider lowers the gamma value that is
        ' applied; the label works out to Value/100.
        Dim Gamma As Single = ((GmB.Maximum - GmB.Value) + 1) / 100
        Label8.Text = "Gamma: " & Math.Round(GmB.Maximum / 100 - Gamma + 0.01, 2)
        If Final Then
            TexAttribs.SetGamma(Gamma)
            TexGamma = Gamma
            ChangeTextureImage()
        Else
            SrcAttribs.SetGamma(Gamma)
            SrcGamma = Gamma
            TN.Refresh()
        End If
    End Sub
    Private Sub BtnDefault_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnDefault.Click
        CorrectionDefaults()
    End Sub
    Private Sub CorOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CorOK.Click
        P1.Visible = False
        TBCor.Checked = False
        FinCor.Checked = False
    End Sub
    Private Sub NUD1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NUD1.ValueChanged
        InputTile.Width = Convert.ToInt32(NUD1.Value)
        TN.Refresh()
    End Sub
    Private Sub NUD2_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NUD2.ValueChanged
        InputTile.Height = Convert.ToInt32(NUD2.Value)
        TN.Refresh()
    End Sub
    Private Sub NUD3_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NUD3.ValueChanged
        TextureSize.Width = Convert.ToInt32(NUD3.Value)
    End Sub
    Private Sub NUD4_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NUD4.ValueChanged
        TextureSize.Height = Convert.ToInt32(NUD4.Value)
    End Sub
    Private Sub NUD5_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NUD5.ValueChanged
        OutputTile.Width = Convert.ToInt32(NUD5.Value)
    End Sub
    Private Sub NUD6_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NUD6.ValueChanged
        OutputTile.Height = Convert.ToInt32(NUD6.Value)
    End Sub
    Private Sub GenerateButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles GenerateButton.Click
        If MyImage Is Nothing Then Exit Sub
        If Render Then
            Suspend = True
            Exit Sub
        End If
        ' RenderTexture sizes its tile grid from PB.ClientSize, so it must be set before the call.
        PB.ClientSize = TextureSize
        Render = True
        GenerateButton.Text = "Cancel"
        RenderTexture()
    End Sub
    Private Sub RenderTexture()
        Dim Texture As New Bitmap(TextureSize.Width, TextureSize.Height)
        Dim SrcRandomBrt As Single
        Dim InTileX, InTileY, OutTileX, OutTileY, N As Integer
        Dim xOffSet As Integer
        Dim g As Graphics = Graphics.FromImage(Texture)
        ' cm and at are the same objects as SrcMatrix and SrcAttribs, so per-tile brightness
        ' changes alter the source settings until they are restored after the loops.
        Dim cm As Imaging.ColorMatrix = SrcMatrix
        Dim BaseBrt As Single = cm.Matrix40
        Dim at As Imaging.ImageAttributes = SrcAttribs
        g.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
        Randomize()
        If Render Then
            ' For example, a 500-wide texture with 128-wide tiles gives 4; the loops run 0 To 4,
            ' so the fifth column covers the row shift.
            Dim x As Integer = Math.Ceiling(PB.ClientSize.Width / OutputTile.Width) 'Identify number of tiles needed to cover texture in both dimensions
            Dim y As Integer = Math.Ceiling(PB.ClientSize.Height / OutputTile.Height)
            ' The loops are inclusive, so they paint (x+1)*(y+1) tiles, which matches this
            ' maximum.
            TSPB.Maximum = (x + 1) * (y + 1) 'How many tiles will be painted, for progress bar
            TSPB.Value = 0
            TSSL1.Text = "Rendering"
            For N = 0 To y
                OutTileY = N * OutputTile.Height
                ' Each row starts up to one tile width to the left, so seams do not line up
                ' between rows; the extra column still reaches the right edge, e.g. with a 127
                ' shift the last tile starts at 385 and ends at 513.
                xOffSet = Int(Rnd() * OutputTile.Width)
                For i As Integer = 0 To x
                    ' Uniform in the range minus to plus NUD7/100, e.g. NUD7 = 10 gives an offset
                    ' between -0.1 and 0.1 added to the base bias.
                    SrcRandomBrt = ((-NUD7.Value) + Rnd() * 2 * NUD7.Value) / 100
                    SetBrightnessMatrix(BaseBrt + SrcRandomBrt, cm)   'Variable brightness
                    ' The matrix is changed in place, so it must be handed to the attributes again
                    ' for the new offset to apply.
                    at.SetColorMatrix(cm) 'color map for contrast, brightness and gamma correction
                    OutTileX = (i * OutputTile.Width) - xOffSet
                    ' The anchor is kept between 0 and Width-InputTile.Width so the source
                    ' rectangle stays inside the image. OpenImage and TBl_Click limit the tile to
                    ' the image size, so this range is never negative.
                    InTileX = Int(Rnd() * (MyImage.Width - InputTile.Width)) 'to avoid drawing rectangles larger than the image
                    InTileY = Int(Rnd() * (MyImage.Height - InputTile.Height)) 'randomly chosen anchor point for drawing rectangles
                    Dim Dest As New Rectangle(OutTileX, OutTileY, OutputTile.Width, OutputTile.Height)
                    g.DrawImage(MyImage, Dest, InTileX, InTileY, InputTile.Width, InputTile.Height, GraphicsUnit.Pixel, at)
                    TSPB.Value += 1
                    TSSL2.Text = Int(TSPB.Value / TSPB.Maximum * 100) & "%"
                    ' Lets a Cancel click or image deletion run during the loop and set Suspend;
                    ' both loops then exit, and the part already drawn is still shown.
                    Application.DoEvents()
                    If Suspend Then Exit For
                Next
                If Suspend Then Exit For
            Next
            g.Dispose()
            ' The last tile's offset is taken off again, so it does not build up from render to render.
            SetBrightnessMatrix(BaseBrt, cm) : at.SetColorMatrix(cm)
            TSPB.Value = 0
            TSSL1.Text = "Ready"
            TSSL2.Text = ""
            ' A new texture starts uncorrected, so the texture slider values and stored settings
            ' go back to neutral.
            BrtB.Value = 0
            GmB.Value = 100
            Label8.Text = "Gamma: 1"
            Label9.Text = "Brightness: " & BrtB.Value
            TexBrightness = 0
            TexGamma = 1
            ' Both old bitmaps are released before PB and MyTexture take the new one.
            If PB.Image IsNot Nothing Then PB.Image.Dispose()
            If MyTexture IsNot Nothing Then MyTexture.Dispose()
            PB.Image = Texture
            MyTexture = Texture
            Render = False
            GenerateButton.Text = "Generate Texture"
            Suspend = False
            TS2.Enabled = True
            SaveTextureToolStripMenuItem.Enabled = True
        End If
    End Sub
    Private Sub TBSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles TBSave.Click
        SaveTexture()
    End Sub
    Private Sub RotR_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RotR.Click
        ' PB.Image is either MyTexture or a corrected clone of it.
        Dim im As Image = PB.Image
        im.RotateFlip(RotateFlipType.Rotate90FlipNone)
        ' A corrected texture is a copy; the rendered one that corrections start from turns with it.
        If im IsNot MyTexture Then MyTexture.RotateFlip(RotateFlipType.Rotate90FlipNone)
        ' Width and height swap on rotation, so the box is resized; assigning the image again
        ' makes PB show the rotated pixels.
        PB.ClientSize = im.Size
        PB.Image = im
    End Sub
    Private Sub RotL_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RotL.Click
        Dim im As Image = PB.Image
        im.RotateFlip(RotateFlipType.Rotate270FlipNone)
        If im IsNot MyTexture Then MyTexture.RotateFlip(RotateFlipType.Rotate270FlipNone)
        PB.ClientSize = im.Size
        PB.Image = im
    End Sub
    Private Sub FinCor_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FinCor.Click
        ShowTexCorrections()
    End Sub
    Private Sub FinDel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles FinDel.Click
        PB.Image = Nothing
        TS2.Enabled = False
        P1.Visible = False
        SaveTextureToolStripMenuItem.Enabled = False
    End Sub
    Private Sub OpenImage()
        ' The new file is loaded before the old bitmaps are disposed, and the thumbnail is rebuilt
        ' at the size of TN's client area.
        If OFD.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ImgFile = OFD.FileName
            Dim Previous As Bitmap = MyImage
            MyImage = Image.FromFile(ImgFile)
            If Previous IsNot Nothing Then Previous.Dispose() : MyThumbnail.Dispose()
            MyThumbnail = MyImage.GetThumbnailImage(TN.ClientSize.Width, TN.ClientSize.Height, Nothing, IntPtr.Zero)
            Loaded = True
            ' The input tile is cut to the image size so RenderTexture's anchor range stays
            ' non-negative.
            If MyImage.Width < InitialSrcTileSize.Width Then 'so does not generate exceptions
                InputTile.Width = MyImage.Width
            Else
                InputTile.Width = InitialSrcTileSize.Width
            End If
            If MyImage.Height < InitialSrcTileSize.Height Then
                InputTile.Height = MyImage.Height
            Else
                InputTile.Height = InitialSrcTileSize.Height
            End If
            'set dimension controls
            NUD1.Maximum = MyImage.Width
            NUD2.Maximum = MyImage.Height
            ' Maximum is set first, since a Value above Maximum throws; setting Value also raises
            ' ValueChanged, which updates InputTile.
            NUD1.Value = InputTile.Width
            NUD2.Value = InputTile.Height
            TN.Refresh()
            InfLabel.Text = MyImage.Width & "x" & MyImage.Height
            TS1.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Returns the first installed encoder whose MIME type equals the string given, e.g.
    ''' "image/jpeg" for SaveTexture.
    ''' </summary>
    Private Function GetEncoderInfo(ByVal mimeType As String) As Imaging.ImageCodecInfo
        Dim j As Integer
        Dim encoders As Imaging.ImageCodecInfo()
        encoders = Imaging.ImageCodecInfo.GetImageEncoders()
        For j = 0 To encoders.Length
            If encoders(j).MimeType = mimeType Then Return encoders(j)
        Next j
        Return Nothing
    End Function
    ''' <summary>
    ''' Identity color matrix with zero bias; the 1 in Matrix43 adds one to alpha, so drawn pixels
    ''' come out opaque.
    ''' </summary>
    Private Function ResetMatrix() As Imaging.ColorMatrix
        Dim cm As New Imaging.ColorMatrix
        With cm
            .Matrix00 = 1 : .Matrix11 = 1 : .Matrix22 = 1
            .Matrix33 = 1 : .Matrix40 = 0 : .Matrix41 = 0
            .Matrix42 = 0 : .Matrix43 = 1 : .Matrix44 = 1
        End With
        Return cm
    End Function
    ''' <summary>
    ''' ColorMatrix is a reference type, so this changes the caller's matrix; callers must still
    ''' pass it to SetColorMatrix.
    ''' </summary>
    Private Sub SetBrightnessMatrix(ByVal brt As Single, ByVal cm As Imaging.ColorMatrix)
        With cm
            .Matrix40 = brt : .Matrix41 = brt : .Matrix42 = brt
        End With
    End Sub
    ''' <summary>
    ''' Corrections always start from the uncorrected MyTexture, so repeated slider moves replace
    ''' each other instead of stacking; the previous corrected clone is disposed, but MyTexture
    ''' never is.
    ''' </summary>
    Private Sub ChangeTextureImage()
        Dim im As Image = MyTexture.Clone ' after modifying, the picure box image has to looked upon as another bitmap
        Dim g As Graphics = Graphics.FromImage(im)
        g.DrawImage(im, PB.ClientRectangle, 0, 0, im.Width, im.Height, GraphicsUnit.Pixel, TexAttribs)
        g.Dispose()
        If PB.Image IsNot MyTexture Then PB.Image.Dispose()
        PB.Image = im
    End Sub
    Private Sub SaveTexture()
        If PB.Image Is Nothing Then Exit Sub
        Dim myEncoder As Imaging.ImageCodecInfo
        Dim EncoderParams As Imaging.EncoderParameters
        ' The file is always written as JPEG, whatever name is chosen, and the image saved is
        ' PB.Image, so texture corrections are included.
        myEncoder = GetEncoderInfo("image/jpeg")
        EncoderParams = New Imaging.EncoderParameters(1)
        If SFD.ShowDialog() = DialogResult.OK Then
            If Dialog1.ShowDialog = DialogResult.OK Then
                ' The quality parameter takes a Long, so the dialog's slider value is converted.
                EncoderParams.Param(0) = New Imaging.EncoderParameter( _
                    Imaging.Encoder.Quality, CLng(Dialog1.TB.Value))
                PB.Image.Save(SFD.FileName, myEncoder, EncoderParams)
            End If
        End If
    End Sub
    Private Sub ShowTexCorrections()
        If FinCor.Checked Then
            P1.Visible = True
            Final = True
            Label10.Text = "Texture Corrections"
            TBCor.Checked = False
            'Get current brightness and gamma values
            GmB.Value = Convert.ToInt32(GmB.Maximum - TexGamma * 100 + 1)
            BrtB.Value = Convert.ToInt32(TexBrightness * 255)
            Label9.Text = "Brightness: " & BrtB.Value
            Label8.Text = "Gamma: " & Math.Round((GmB.Maximum - TexGamma * 100) / 100, 2)
        Else
            P1.Visible = False
            Final = False
        End If
    End Sub
    Private Sub ShowSrcCorrections()
        ' One panel serves both targets, so opening it for the source unchecks the texture button
        ' and reloads the sliders from the stored source values.
        If TBCor.Checked Then
            P1.Visible = True
            Label10.Text = "Source Image Corrections"
            FinCor.Checked = False
            GmB.Value = Convert.ToInt32(GmB.Maximum - SrcGamma * 100 + 1)
            BrtB.Value = Convert.ToInt32(SrcBrightness * 255)
            Label9.Text = "Brightness: " & BrtB.Value
            Label8.Text = "Gamma: " & Math.Round((GmB.Maximum - SrcGamma * 100) / 100, 2)
            Final = False
        Else
            P1.Visible = False
        End If
    End Sub
    Private Sub CorrectionDefaults()
        BrtB.Value = 0
        GmB.Value = 100
        Label8.Text = "Gamma: 1"
        Label9.Text = "Brightness: " & BrtB.Value
        ' Only the target chosen by Final is reset; the texture is redrawn from MyTexture, and the
        ' source only needs a preview refresh.
        If Final Then
            TexAttribs.SetGamma(1)
            TexMatrix = ResetMatrix()
            TexAttribs.SetColorMatrix(TexMatrix)
            ChangeTextureImage()
            TexGamma = 1 : TexBrightness = 0
        Else
            SrcAttribs.SetGamma(1)
            SrcMatrix = ResetMatrix()
            SrcAttribs.SetColorMatrix(SrcMatrix)
            SrcGamma = 1 : SrcBrightness = 0
            TN.Refresh()
        End If
    End Sub
    'MENU STRIP CODE
    Private Sub OpenSourceImageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OpenSourceImageToolStripMenuItem.Click
        OpenImage()
    End Sub
    Private Sub SaveTextureToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveTextureToolStripMenuItem.Click
        SaveTexture()
    End Sub
    ''' <summary>
    ''' End stops the program at once, without the form closing events.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ExitToolStripMenuItem.Click
        End
    End Sub
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AboutToolStripMenuItem.Click
        AboutBox1.Show()
    End Sub
    Private Sub UserReferenceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles UserReferenceToolStripMenuItem.Click
        ' Opens the help file named by HP's HelpNamespace with this form as parent.
        Help.ShowHelp(Me, HP.HelpNamespace)
    End Sub
End Class
