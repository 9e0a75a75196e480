<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.LoadButton = New System.Windows.Forms.Button
        Me.OFD = New System.Windows.Forms.OpenFileDialog
        Me.TN = New System.Windows.Forms.PictureBox
        Me.GB1 = New System.Windows.Forms.GroupBox
        Me.TS1 = New System.Windows.Forms.ToolStrip
        Me.TBl = New System.Windows.Forms.ToolStripButton
        Me.TBCor = New System.Windows.Forms.ToolStripButton
        Me.TBrect = New System.Windows.Forms.ToolStripButton
        Me.TBi = New System.Windows.Forms.ToolStripButton
        Me.TBdel = New System.Windows.Forms.ToolStripButton
        Me.InfLabel = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.NUD2 = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.NUD1 = New System.Windows.Forms.NumericUpDown
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.TS2 = New System.Windows.Forms.ToolStrip
        Me.TBSave = New System.Windows.Forms.ToolStripButton
        Me.RotR = New System.Windows.Forms.ToolStripButton
        Me.RotL = New System.Windows.Forms.ToolStripButton
        Me.FinCor = New System.Windows.Forms.ToolStripButton
        Me.FinDel = New System.Windows.Forms.ToolStripButton
        Me.Bin = New System.Windows.Forms.Panel
        Me.P1 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.BtnDefault = New System.Windows.Forms.Button
        Me.Label9 = New System.Windows.Forms.Label
        Me.GmB = New System.Windows.Forms.TrackBar
        Me.CorOK = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.BrtB = New System.Windows.Forms.TrackBar
        Me.PB = New System.Windows.Forms.PictureBox
        Me.GenerateButton = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.NUD7 = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.NUD6 = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.NUD5 = New System.Windows.Forms.NumericUpDown
        Me.NUD4 = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.NUD3 = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.SS = New System.Windows.Forms.StatusStrip
        Me.TSSL1 = New System.Windows.Forms.ToolStripStatusLabel
        Me.TSPB = New System.Windows.Forms.ToolStripProgressBar
        Me.TSSL2 = New System.Windows.Forms.ToolStripStatusLabel
        Me.SFD = New System.Windows.Forms.SaveFileDialog
        Me.MS = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenSourceImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveTextureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UserReferenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HP = New System.Windows.Forms.HelpProvider
        CType(Me.TN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB1.SuspendLayout()
        Me.TS1.SuspendLayout()
        CType(Me.NUD2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TS2.SuspendLayout()
        Me.Bin.SuspendLayout()
        Me.P1.SuspendLayout()
        CType(Me.GmB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BrtB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.NUD7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NUD3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SS.SuspendLayout()
        Me.MS.SuspendLayout()
        Me.SuspendLayout()
        '
        'LoadButton
        '
        Me.LoadButton.Location = New System.Drawing.Point(6, 19)
        Me.LoadButton.Name = "LoadButton"
        Me.LoadButton.Size = New System.Drawing.Size(132, 24)
        Me.LoadButton.TabIndex = 0
        Me.LoadButton.Text = "Load Image"
        Me.LoadButton.UseVisualStyleBackColor = True
        '
        'OFD
        '
        Me.OFD.FileName = "OpenFileDialog1"
        Me.OFD.Filter = "Jpg Image|*.jpg"
        '
        'TN
        '
        Me.TN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TN.Location = New System.Drawing.Point(6, 49)
        Me.TN.Name = "TN"
        Me.TN.Size = New System.Drawing.Size(132, 117)
        Me.TN.TabIndex = 2
        Me.TN.TabStop = False
        '
        'GB1
        '
        Me.GB1.Controls.Add(Me.TS1)
        Me.GB1.Controls.Add(Me.TN)
        Me.GB1.Controls.Add(Me.InfLabel)
        Me.GB1.Controls.Add(Me.Label2)
        Me.GB1.Controls.Add(Me.NUD2)
        Me.GB1.Controls.Add(Me.Label1)
        Me.GB1.Controls.Add(Me.NUD1)
        Me.GB1.Controls.Add(Me.LoadButton)
        Me.GB1.Location = New System.Drawing.Point(12, 24)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(144, 271)
        Me.GB1.TabIndex = 3
        Me.GB1.TabStop = False
        Me.GB1.Text = "Source"
        '
        'TS1
        '
        Me.TS1.AutoSize = False
        Me.TS1.BackColor = System.Drawing.Color.Transparent
        Me.TS1.CanOverflow = False
        Me.TS1.Dock = System.Windows.Forms.DockStyle.None
        Me.TS1.Enabled = False
        Me.TS1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TBl, Me.TBCor, Me.TBrect, Me.TBi, Me.TBdel})
        Me.TS1.Location = New System.Drawing.Point(6, 183)
        Me.TS1.Name = "TS1"
        Me.TS1.Padding = New System.Windows.Forms.Padding(0)
        Me.TS1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TS1.Size = New System.Drawing.Size(132, 25)
        Me.TS1.Stretch = True
        Me.TS1.TabIndex = 8
        '
        'TBl
        '
        Me.TBl.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBl.Image = CType(resources.GetObject("TBl.Image"), System.Drawing.Image)
        Me.TBl.ImageTransparentColor = System.Drawing.Color.White
        Me.TBl.Name = "TBl"
        Me.TBl.Size = New System.Drawing.Size(23, 22)
        Me.TBl.Text = "ToolStripButton2"
        Me.TBl.ToolTipText = "Rotate Image 90° Counterclockwise"
        '
        'TBCor
        '
        Me.TBCor.CheckOnClick = True
        Me.TBCor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBCor.Image = CType(resources.GetObject("TBCor.Image"), System.Drawing.Image)
        Me.TBCor.ImageTransparentColor = System.Drawing.Color.White
        Me.TBCor.Name = "TBCor"
        Me.TBCor.Size = New System.Drawing.Size(23, 22)
        Me.TBCor.Text = "TBCor"
        Me.TBCor.ToolTipText = "Source Image Corrections"
        '
        'TBrect
        '
        Me.TBrect.Checked = True
        Me.TBrect.CheckOnClick = True
        Me.TBrect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TBrect.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBrect.Image = CType(resources.GetObject("TBrect.Image"), System.Drawing.Image)
        Me.TBrect.ImageTransparentColor = System.Drawing.Color.White
        Me.TBrect.Name = "TBrect"
        Me.TBrect.Size = New System.Drawing.Size(23, 22)
        Me.TBrect.Text = "ToolStripButton2"
        Me.TBrect.ToolTipText = "Display Tile Size Rectangle"
        '
        'TBi
        '
        Me.TBi.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBi.Image = CType(resources.GetObject("TBi.Image"), System.Drawing.Image)
        Me.TBi.ImageTransparentColor = System.Drawing.Color.White
        Me.TBi.Name = "TBi"
        Me.TBi.Size = New System.Drawing.Size(23, 22)
        Me.TBi.Text = "ToolStripButton3"
        Me.TBi.ToolTipText = "Display Image Information"
        '
        'TBdel
        '
        Me.TBdel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBdel.Image = CType(resources.GetObject("TBdel.Image"), System.Drawing.Image)
        Me.TBdel.ImageTransparentColor = System.Drawing.Color.White
        Me.TBdel.Name = "TBdel"
        Me.TBdel.Size = New System.Drawing.Size(23, 22)
        Me.TBdel.Text = "ToolStripButton4"
        Me.TBdel.ToolTipText = "Delete Image"
        '
        'InfLabel
        '
        Me.InfLabel.BackColor = System.Drawing.Color.Black
        Me.InfLabel.ForeColor = System.Drawing.Color.White
        Me.InfLabel.Location = New System.Drawing.Point(6, 162)
        Me.InfLabel.Name = "InfLabel"
        Me.InfLabel.Size = New System.Drawing.Size(132, 21)
        Me.InfLabel.TabIndex = 7
        Me.InfLabel.Text = "no image"
        Me.InfLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 247)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Tile Height:"
        '
        'NUD2
        '
        Me.NUD2.Location = New System.Drawing.Point(85, 245)
        Me.NUD2.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NUD2.Name = "NUD2"
        Me.NUD2.Size = New System.Drawing.Size(52, 20)
        Me.NUD2.TabIndex = 5
        Me.NUD2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 221)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Tile Width:"
        '
        'NUD1
        '
        Me.NUD1.Location = New System.Drawing.Point(85, 219)
        Me.NUD1.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.NUD1.Name = "NUD1"
        Me.NUD1.Size = New System.Drawing.Size(52, 20)
        Me.NUD1.TabIndex = 3
        Me.NUD1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.TS2)
        Me.GroupBox2.Controls.Add(Me.Bin)
        Me.GroupBox2.Controls.Add(Me.GenerateButton)
        Me.GroupBox2.Location = New System.Drawing.Point(162, 24)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(399, 435)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Floor Texture"
        '
        'TS2
        '
        Me.TS2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TS2.AutoSize = False
        Me.TS2.BackColor = System.Drawing.Color.Transparent
        Me.TS2.CanOverflow = False
        Me.TS2.Dock = System.Windows.Forms.DockStyle.None
        Me.TS2.Enabled = False
        Me.TS2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.TS2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TBSave, Me.RotR, Me.RotL, Me.FinCor, Me.FinDel})
        Me.TS2.Location = New System.Drawing.Point(130, 18)
        Me.TS2.Name = "TS2"
        Me.TS2.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.TS2.Size = New System.Drawing.Size(261, 27)
        Me.TS2.TabIndex = 0
        Me.TS2.Text = "ToolStrip1"
        '
        'TBSave
        '
        Me.TBSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.TBSave.Image = CType(resources.GetObject("TBSave.Image"), System.Drawing.Image)
        Me.TBSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.TBSave.Name = "TBSave"
        Me.TBSave.Size = New System.Drawing.Size(23, 24)
        Me.TBSave.Text = "ToolStripButton1"
        Me.TBSave.ToolTipText = "Save Texture"
        '
        'RotR
        '
        Me.RotR.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RotR.Image = CType(resources.GetObject("RotR.Image"), System.Drawing.Image)
        Me.RotR.ImageTransparentColor = System.Drawing.Color.White
        Me.RotR.Name = "RotR"
        Me.RotR.Size = New System.Drawing.Size(23, 24)
        Me.RotR.Text = "ToolStripButton2"
        Me.RotR.ToolTipText = "Rotate right"
        '
        'RotL
        '
        Me.RotL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.RotL.Image = CType(resources.GetObject("RotL.Image"), System.Drawing.Image)
        Me.RotL.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.RotL.Name = "RotL"
        Me.RotL.Size = New System.Drawing.Size(23, 24)
        Me.RotL.Text = "ToolStripButton1"
        Me.RotL.ToolTipText = "Rotate left"
        '
        'FinCor
        '
        Me.FinCor.CheckOnClick = True
        Me.FinCor.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FinCor.Image = CType(resources.GetObject("FinCor.Image"), System.Drawing.Image)
        Me.FinCor.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FinCor.Name = "FinCor"
        Me.FinCor.Size = New System.Drawing.Size(23, 24)
        Me.FinCor.Text = "ToolStripButton3"
        Me.FinCor.ToolTipText = "Texture corrections"
        '
        'FinDel
        '
        Me.FinDel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.FinDel.Image = CType(resources.GetObject("FinDel.Image"), System.Drawing.Image)
        Me.FinDel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.FinDel.Name = "FinDel"
        Me.FinDel.Size = New System.Drawing.Size(23, 24)
        Me.FinDel.Text = "ToolStripButton1"
        Me.FinDel.ToolTipText = "Clear Texture"
        '
        'Bin
        '
        Me.Bin.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Bin.AutoScroll = True
        Me.Bin.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.Bin.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Bin.Controls.Add(Me.P1)
        Me.Bin.Controls.Add(Me.PB)
        Me.Bin.Location = New System.Drawing.Point(6, 49)
        Me.Bin.Name = "Bin"
        Me.Bin.Size = New System.Drawing.Size(387, 380)
        Me.Bin.TabIndex = 5
        '
        'P1
        '
        Me.P1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.P1.Controls.Add(Me.Label10)
        Me.P1.Controls.Add(Me.BtnDefault)
        Me.P1.Controls.Add(Me.Label9)
        Me.P1.Controls.Add(Me.GmB)
        Me.P1.Controls.Add(Me.CorOK)
        Me.P1.Controls.Add(Me.Label8)
        Me.P1.Controls.Add(Me.BrtB)
        Me.P1.Location = New System.Drawing.Point(3, 3)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(206, 112)
        Me.P1.TabIndex = 5
        Me.P1.Visible = False
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(-1, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(206, 16)
        Me.Label10.TabIndex = 7
        Me.Label10.Text = "Source Image Corrections"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnDefault
        '
        Me.BtnDefault.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnDefault.Location = New System.Drawing.Point(80, 85)
        Me.BtnDefault.Name = "BtnDefault"
        Me.BtnDefault.Size = New System.Drawing.Size(56, 22)
        Me.BtnDefault.TabIndex = 6
        Me.BtnDefault.Text = "Default"
        Me.BtnDefault.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(114, 50)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(68, 13)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "Brightness: 0"
        '
        'GmB
        '
        Me.GmB.AutoSize = False
        Me.GmB.Location = New System.Drawing.Point(3, 24)
        Me.GmB.Maximum = 200
        Me.GmB.Name = "GmB"
        Me.GmB.Size = New System.Drawing.Size(111, 20)
        Me.GmB.TabIndex = 4
        Me.GmB.TickFrequency = 10
        Me.GmB.TickStyle = System.Windows.Forms.TickStyle.None
        Me.GmB.Value = 100
        '
        'CorOK
        '
        Me.CorOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CorOK.Location = New System.Drawing.Point(142, 85)
        Me.CorOK.Name = "CorOK"
        Me.CorOK.Size = New System.Drawing.Size(57, 21)
        Me.CorOK.TabIndex = 3
        Me.CorOK.Text = "OK"
        Me.CorOK.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(114, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(64, 13)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Gamma: 1.0"
        '
        'BrtB
        '
        Me.BrtB.AutoSize = False
        Me.BrtB.Location = New System.Drawing.Point(3, 50)
        Me.BrtB.Maximum = 255
        Me.BrtB.Minimum = -255
        Me.BrtB.Name = "BrtB"
        Me.BrtB.Size = New System.Drawing.Size(111, 20)
        Me.BrtB.TabIndex = 1
        Me.BrtB.TickFrequency = 10
        Me.BrtB.TickStyle = System.Windows.Forms.TickStyle.None
        '
        'PB
        '
        Me.PB.BackColor = System.Drawing.Color.White
        Me.PB.Location = New System.Drawing.Point(0, 0)
        Me.PB.Name = "PB"
        Me.PB.Size = New System.Drawing.Size(383, 376)
        Me.PB.TabIndex = 4
        Me.PB.TabStop = False
        '
        'GenerateButton
        '
        Me.GenerateButton.Location = New System.Drawing.Point(6, 19)
        Me.GenerateButton.Name = "GenerateButton"
        Me.GenerateButton.Size = New System.Drawing.Size(121, 24)
        Me.GenerateButton.TabIndex = 2
        Me.GenerateButton.Text = "Generate Texture"
        Me.GenerateButton.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.NUD7)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.NUD6)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.NUD5)
        Me.GroupBox1.Controls.Add(Me.NUD4)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.NUD3)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 301)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(144, 158)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Output"
        '
        'NUD7
        '
        Me.NUD7.Location = New System.Drawing.Point(97, 129)
        Me.NUD7.Name = "NUD7"
        Me.NUD7.Size = New System.Drawing.Size(40, 20)
        Me.NUD7.TabIndex = 13
        Me.NUD7.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUD7.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Location = New System.Drawing.Point(6, 131)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Color Variation(%):"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 105)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Tile Height:"
        '
        'NUD6
        '
        Me.NUD6.Location = New System.Drawing.Point(85, 103)
        Me.NUD6.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NUD6.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD6.Name = "NUD6"
        Me.NUD6.Size = New System.Drawing.Size(52, 20)
        Me.NUD6.TabIndex = 11
        Me.NUD6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUD6.Value = New Decimal(New Integer() {25, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 79)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Tile Width:"
        '
        'NUD5
        '
        Me.NUD5.Location = New System.Drawing.Point(85, 77)
        Me.NUD5.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NUD5.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD5.Name = "NUD5"
        Me.NUD5.Size = New System.Drawing.Size(52, 20)
        Me.NUD5.TabIndex = 9
        Me.NUD5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUD5.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'NUD4
        '
        Me.NUD4.Location = New System.Drawing.Point(85, 51)
        Me.NUD4.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NUD4.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD4.Name = "NUD4"
        Me.NUD4.Size = New System.Drawing.Size(52, 20)
        Me.NUD4.TabIndex = 8
        Me.NUD4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUD4.Value = New Decimal(New Integer() {376, 0, 0, 0})
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 53)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Texture Height:"
        '
        'NUD3
        '
        Me.NUD3.Location = New System.Drawing.Point(85, 25)
        Me.NUD3.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.NUD3.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NUD3.Name = "NUD3"
        Me.NUD3.Size = New System.Drawing.Size(52, 20)
        Me.NUD3.TabIndex = 6
        Me.NUD3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.NUD3.Value = New Decimal(New Integer() {383, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(77, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Texture Width:"
        '
        'SS
        '
        Me.SS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TSSL1, Me.TSPB, Me.TSSL2})
        Me.SS.Location = New System.Drawing.Point(0, 467)
        Me.SS.Name = "SS"
        Me.SS.Size = New System.Drawing.Size(573, 22)
        Me.SS.TabIndex = 6
        Me.SS.Text = "StatusStrip1"
        '
        'TSSL1
        '
        Me.TSSL1.Name = "TSSL1"
        Me.TSSL1.Size = New System.Drawing.Size(38, 17)
        Me.TSSL1.Text = "Ready"
        '
        'TSPB
        '
        Me.TSPB.Name = "TSPB"
        Me.TSPB.Size = New System.Drawing.Size(100, 16)
        '
        'TSSL2
        '
        Me.TSSL2.Name = "TSSL2"
        Me.TSSL2.Size = New System.Drawing.Size(0, 17)
        '
        'SFD
        '
        Me.SFD.Filter = "Jpg Image|*.jpg"
        Me.SFD.Title = "SaveTexture"
        '
        'MS
        '
        Me.MS.AutoSize = False
        Me.MS.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MS.Location = New System.Drawing.Point(0, 0)
        Me.MS.Name = "MS"
        Me.MS.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MS.Size = New System.Drawing.Size(573, 21)
        Me.MS.TabIndex = 7
        Me.MS.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenSourceImageToolStripMenuItem, Me.SaveTextureToolStripMenuItem, Me.ToolStripMenuItem2, Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 17)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'OpenSourceImageToolStripMenuItem
        '
        Me.OpenSourceImageToolStripMenuItem.Name = "OpenSourceImageToolStripMenuItem"
        Me.OpenSourceImageToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.OpenSourceImageToolStripMenuItem.Text = "Open Source Image"
        '
        'SaveTextureToolStripMenuItem
        '
        Me.SaveTextureToolStripMenuItem.Enabled = False
        Me.SaveTextureToolStripMenuItem.Name = "SaveTextureToolStripMenuItem"
        Me.SaveTextureToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.SaveTextureToolStripMenuItem.Text = "Save Texture"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(177, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(180, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UserReferenceToolStripMenuItem, Me.ToolStripMenuItem3, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 17)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'UserReferenceToolStripMenuItem
        '
        Me.UserReferenceToolStripMenuItem.Name = "UserReferenceToolStripMenuItem"
        Me.UserReferenceToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.UserReferenceToolStripMenuItem.Text = "User Reference"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(157, 6)
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(160, 22)
        Me.AboutToolStripMenuItem.Text = "About"
        '
        'HP
        '
        Me.HP.HelpNamespace = "FTGReference.chm"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(573, 489)
        Me.Controls.Add(Me.SS)
        Me.Controls.Add(Me.MS)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GB1)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MS
        Me.MinimumSize = New System.Drawing.Size(581, 523)
        Me.Name = "Form1"
        Me.Text = "Floor Texture Generator"
        CType(Me.TN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.TS1.ResumeLayout(False)
        Me.TS1.PerformLayout()
        CType(Me.NUD2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.TS2.ResumeLayout(False)
        Me.TS2.PerformLayout()
        Me.Bin.ResumeLayout(False)
        Me.P1.ResumeLayout(False)
        Me.P1.PerformLayout()
        CType(Me.GmB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BrtB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.NUD7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NUD3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SS.ResumeLayout(False)
        Me.SS.PerformLayout()
        Me.MS.ResumeLayout(False)
        Me.MS.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LoadButton As System.Windows.Forms.Button
    Friend WithEvents OFD As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TN As System.Windows.Forms.PictureBox
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NUD1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NUD2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SS As System.Windows.Forms.StatusStrip
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents NUD7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents NUD6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NUD5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NUD4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents NUD3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents GenerateButton As System.Windows.Forms.Button
    Friend WithEvents InfLabel As System.Windows.Forms.Label
    Friend WithEvents PB As System.Windows.Forms.PictureBox
    Friend WithEvents Bin As System.Windows.Forms.Panel
    Friend WithEvents TSPB As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents TSSL1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TSSL2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TS1 As System.Windows.Forms.ToolStrip
    Friend WithEvents TBl As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBCor As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBrect As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBi As System.Windows.Forms.ToolStripButton
    Friend WithEvents TBdel As System.Windows.Forms.ToolStripButton
    Friend WithEvents TS2 As System.Windows.Forms.ToolStrip
    Friend WithEvents TBSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents RotR As System.Windows.Forms.ToolStripButton
    Friend WithEvents SFD As System.Windows.Forms.SaveFileDialog
    Friend WithEvents P1 As System.Windows.Forms.Panel
    Friend WithEvents CorOK As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BrtB As System.Windows.Forms.TrackBar
    Friend WithEvents GmB As System.Windows.Forms.TrackBar
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnDefault As System.Windows.Forms.Button
    Friend WithEvents MS As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenSourceImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveTextureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserReferenceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RotL As System.Windows.Forms.ToolStripButton
    Friend WithEvents FinCor As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents FinDel As System.Windows.Forms.ToolStripButton
    Friend WithEvents HP As System.Windows.Forms.HelpProvider

End Class
