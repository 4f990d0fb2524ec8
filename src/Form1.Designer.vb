<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPatternCenterY = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtPatternCenterX = New System.Windows.Forms.TextBox()
        Me.txtImageSizeY = New System.Windows.Forms.TextBox()
        Me.txtImageSizeX = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblImageSize = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtFocalDistance = New System.Windows.Forms.TextBox()
        Me.txtWaveLength = New System.Windows.Forms.TextBox()
        Me.txtPixelSize = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.radTypeLinear = New System.Windows.Forms.RadioButton()
        Me.radTypeSpherical = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPower = New System.Windows.Forms.Label()
        Me.chkFresnel = New System.Windows.Forms.CheckBox()
        Me.picResult = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.chkIntensityCorrection = New System.Windows.Forms.CheckBox()
        Me.btnChooseFolder = New System.Windows.Forms.Button()
        Me.btnWriteFiles = New System.Windows.Forms.Button()
        Me.txtIntensityRange = New System.Windows.Forms.TextBox()
        Me.txtIntensitySphere = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSplitSizeY = New System.Windows.Forms.TextBox()
        Me.txtSplitSizeX = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblPerc = New System.Windows.Forms.Label()
        Me.chkInverted = New System.Windows.Forms.CheckBox()
        Me.btnGenerate = New System.Windows.Forms.Button()
        Me.trkBinaryThreshold = New System.Windows.Forms.TrackBar()
        Me.radOutputBinary = New System.Windows.Forms.RadioButton()
        Me.radOuptutGrayScales = New System.Windows.Forms.RadioButton()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.pnlImage = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.diaFolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.trkPower = New System.Windows.Forms.TrackBar()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.trkBinaryThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlImage.SuspendLayout()
        CType(Me.trkPower, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtPatternCenterY)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txtPatternCenterX)
        Me.GroupBox1.Controls.Add(Me.txtImageSizeY)
        Me.GroupBox1.Controls.Add(Me.txtImageSizeX)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.Label19)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.lblImageSize)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtFocalDistance)
        Me.GroupBox1.Controls.Add(Me.txtWaveLength)
        Me.GroupBox1.Controls.Add(Me.txtPixelSize)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.radTypeLinear)
        Me.GroupBox1.Controls.Add(Me.radTypeSpherical)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(195, 265)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Zone plate parameters"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(148, 236)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(21, 13)
        Me.Label16.TabIndex = 11
        Me.Label16.Text = "um"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(151, 197)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 13)
        Me.Label15.TabIndex = 11
        Me.Label15.Text = "nm"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(149, 162)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(21, 13)
        Me.Label14.TabIndex = 11
        Me.Label14.Text = "nm"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(154, 73)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(18, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "px"
        '
        'txtPatternCenterY
        '
        Me.txtPatternCenterY.Location = New System.Drawing.Point(100, 121)
        Me.txtPatternCenterY.Name = "txtPatternCenterY"
        Me.txtPatternCenterY.Size = New System.Drawing.Size(43, 20)
        Me.txtPatternCenterY.TabIndex = 6
        Me.txtPatternCenterY.Text = "540"
        Me.txtPatternCenterY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(76, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(12, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "x"
        '
        'txtPatternCenterX
        '
        Me.txtPatternCenterX.Location = New System.Drawing.Point(28, 121)
        Me.txtPatternCenterX.Name = "txtPatternCenterX"
        Me.txtPatternCenterX.Size = New System.Drawing.Size(41, 20)
        Me.txtPatternCenterX.TabIndex = 5
        Me.txtPatternCenterX.Text = "540"
        Me.txtPatternCenterX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtImageSizeY
        '
        Me.txtImageSizeY.Location = New System.Drawing.Point(92, 70)
        Me.txtImageSizeY.Name = "txtImageSizeY"
        Me.txtImageSizeY.Size = New System.Drawing.Size(56, 20)
        Me.txtImageSizeY.TabIndex = 4
        Me.txtImageSizeY.Text = "1080"
        Me.txtImageSizeY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtImageSizeX
        '
        Me.txtImageSizeX.Location = New System.Drawing.Point(9, 70)
        Me.txtImageSizeX.Name = "txtImageSizeX"
        Me.txtImageSizeX.Size = New System.Drawing.Size(61, 20)
        Me.txtImageSizeX.TabIndex = 3
        Me.txtImageSizeX.Text = "1080"
        Me.txtImageSizeX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(8, 124)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(14, 13)
        Me.Label18.TabIndex = 9
        Me.Label18.Text = "X"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(86, 124)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(14, 13)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "Y"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(8, 105)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(74, 13)
        Me.Label17.TabIndex = 9
        Me.Label17.Text = "Pattern center"
        '
        'lblImageSize
        '
        Me.lblImageSize.AutoSize = True
        Me.lblImageSize.Location = New System.Drawing.Point(11, 54)
        Me.lblImageSize.Name = "lblImageSize"
        Me.lblImageSize.Size = New System.Drawing.Size(91, 13)
        Me.lblImageSize.TabIndex = 9
        Me.lblImageSize.Text = "Image size (X x Y)"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(8, 236)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Focal distance"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 197)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Wavelength"
        '
        'txtFocalDistance
        '
        Me.txtFocalDistance.Location = New System.Drawing.Point(87, 233)
        Me.txtFocalDistance.Name = "txtFocalDistance"
        Me.txtFocalDistance.Size = New System.Drawing.Size(56, 20)
        Me.txtFocalDistance.TabIndex = 9
        Me.txtFocalDistance.Text = "1000"
        Me.txtFocalDistance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWaveLength
        '
        Me.txtWaveLength.Location = New System.Drawing.Point(87, 194)
        Me.txtWaveLength.Name = "txtWaveLength"
        Me.txtWaveLength.Size = New System.Drawing.Size(56, 20)
        Me.txtWaveLength.TabIndex = 8
        Me.txtWaveLength.Text = "630"
        Me.txtWaveLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPixelSize
        '
        Me.txtPixelSize.Location = New System.Drawing.Point(87, 159)
        Me.txtPixelSize.Name = "txtPixelSize"
        Me.txtPixelSize.Size = New System.Drawing.Size(56, 20)
        Me.txtPixelSize.TabIndex = 7
        Me.txtPixelSize.Text = "378"
        Me.txtPixelSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 162)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Pixel size"
        '
        'radTypeLinear
        '
        Me.radTypeLinear.AutoSize = True
        Me.radTypeLinear.Location = New System.Drawing.Point(119, 21)
        Me.radTypeLinear.Name = "radTypeLinear"
        Me.radTypeLinear.Size = New System.Drawing.Size(50, 17)
        Me.radTypeLinear.TabIndex = 2
        Me.radTypeLinear.Text = "linear"
        Me.radTypeLinear.UseVisualStyleBackColor = True
        '
        'radTypeSpherical
        '
        Me.radTypeSpherical.AutoSize = True
        Me.radTypeSpherical.Checked = True
        Me.radTypeSpherical.Location = New System.Drawing.Point(47, 21)
        Me.radTypeSpherical.Name = "radTypeSpherical"
        Me.radTypeSpherical.Size = New System.Drawing.Size(59, 17)
        Me.radTypeSpherical.TabIndex = 1
        Me.radTypeSpherical.TabStop = True
        Me.radTypeSpherical.Text = "circular"
        Me.radTypeSpherical.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(31, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Type"
        '
        'lblPower
        '
        Me.lblPower.AutoSize = True
        Me.lblPower.Location = New System.Drawing.Point(116, 108)
        Me.lblPower.Name = "lblPower"
        Me.lblPower.Size = New System.Drawing.Size(58, 13)
        Me.lblPower.TabIndex = 15
        Me.lblPower.Text = "Power: 1,0"
        '
        'chkFresnel
        '
        Me.chkFresnel.AutoSize = True
        Me.chkFresnel.Location = New System.Drawing.Point(10, 124)
        Me.chkFresnel.Name = "chkFresnel"
        Me.chkFresnel.Size = New System.Drawing.Size(90, 17)
        Me.chkFresnel.TabIndex = 12
        Me.chkFresnel.Text = "Phase values"
        Me.chkFresnel.UseVisualStyleBackColor = True
        '
        'picResult
        '
        Me.picResult.Location = New System.Drawing.Point(3, 3)
        Me.picResult.MaximumSize = New System.Drawing.Size(15000, 15000)
        Me.picResult.MinimumSize = New System.Drawing.Size(1000, 1000)
        Me.picResult.Name = "picResult"
        Me.picResult.Size = New System.Drawing.Size(1100, 1000)
        Me.picResult.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.picResult.TabIndex = 1
        Me.picResult.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox2.Controls.Add(Me.chkIntensityCorrection)
        Me.GroupBox2.Controls.Add(Me.btnChooseFolder)
        Me.GroupBox2.Controls.Add(Me.btnWriteFiles)
        Me.GroupBox2.Controls.Add(Me.txtIntensityRange)
        Me.GroupBox2.Controls.Add(Me.txtIntensitySphere)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtSplitSizeY)
        Me.GroupBox2.Controls.Add(Me.txtSplitSizeX)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 536)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(195, 186)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Image splitting"
        '
        'chkIntensityCorrection
        '
        Me.chkIntensityCorrection.AutoSize = True
        Me.chkIntensityCorrection.Location = New System.Drawing.Point(7, 57)
        Me.chkIntensityCorrection.Name = "chkIntensityCorrection"
        Me.chkIntensityCorrection.Size = New System.Drawing.Size(171, 17)
        Me.chkIntensityCorrection.TabIndex = 19
        Me.chkIntensityCorrection.Text = "Add central intensity correction"
        Me.chkIntensityCorrection.UseVisualStyleBackColor = True
        '
        'btnChooseFolder
        '
        Me.btnChooseFolder.Location = New System.Drawing.Point(5, 150)
        Me.btnChooseFolder.Name = "btnChooseFolder"
        Me.btnChooseFolder.Size = New System.Drawing.Size(84, 23)
        Me.btnChooseFolder.TabIndex = 22
        Me.btnChooseFolder.Text = "Choose folder"
        Me.btnChooseFolder.UseVisualStyleBackColor = True
        '
        'btnWriteFiles
        '
        Me.btnWriteFiles.Enabled = False
        Me.btnWriteFiles.Location = New System.Drawing.Point(124, 150)
        Me.btnWriteFiles.Name = "btnWriteFiles"
        Me.btnWriteFiles.Size = New System.Drawing.Size(65, 23)
        Me.btnWriteFiles.TabIndex = 23
        Me.btnWriteFiles.Text = "Write files"
        Me.btnWriteFiles.UseVisualStyleBackColor = True
        '
        'txtIntensityRange
        '
        Me.txtIntensityRange.Enabled = False
        Me.txtIntensityRange.Location = New System.Drawing.Point(122, 111)
        Me.txtIntensityRange.Name = "txtIntensityRange"
        Me.txtIntensityRange.Size = New System.Drawing.Size(51, 20)
        Me.txtIntensityRange.TabIndex = 21
        Me.txtIntensityRange.Text = "100"
        Me.txtIntensityRange.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtIntensitySphere
        '
        Me.txtIntensitySphere.Enabled = False
        Me.txtIntensitySphere.Location = New System.Drawing.Point(122, 86)
        Me.txtIntensitySphere.Name = "txtIntensitySphere"
        Me.txtIntensitySphere.Size = New System.Drawing.Size(51, 20)
        Me.txtIntensitySphere.TabIndex = 20
        Me.txtIntensitySphere.Text = "350000"
        Me.txtIntensitySphere.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(7, 114)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(94, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Intensity corr. size:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(7, 89)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(105, 13)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Intensity sphere size:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(9, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(79, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Chop size (X Y)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(136, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(12, 13)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "x"
        '
        'txtSplitSizeY
        '
        Me.txtSplitSizeY.Location = New System.Drawing.Point(151, 21)
        Me.txtSplitSizeY.Name = "txtSplitSizeY"
        Me.txtSplitSizeY.Size = New System.Drawing.Size(37, 20)
        Me.txtSplitSizeY.TabIndex = 18
        Me.txtSplitSizeY.Text = "1080"
        Me.txtSplitSizeY.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSplitSizeX
        '
        Me.txtSplitSizeX.Location = New System.Drawing.Point(93, 21)
        Me.txtSplitSizeX.Name = "txtSplitSizeX"
        Me.txtSplitSizeX.Size = New System.Drawing.Size(37, 20)
        Me.txtSplitSizeX.TabIndex = 18
        Me.txtSplitSizeX.Text = "1080"
        Me.txtSplitSizeX.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnSave
        '
        Me.btnSave.Enabled = False
        Me.btnSave.Location = New System.Drawing.Point(128, 191)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(60, 23)
        Me.btnSave.TabIndex = 17
        Me.btnSave.Text = "Save"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox3.Controls.Add(Me.trkPower)
        Me.GroupBox3.Controls.Add(Me.lblPower)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.lblPerc)
        Me.GroupBox3.Controls.Add(Me.chkFresnel)
        Me.GroupBox3.Controls.Add(Me.chkInverted)
        Me.GroupBox3.Controls.Add(Me.btnGenerate)
        Me.GroupBox3.Controls.Add(Me.trkBinaryThreshold)
        Me.GroupBox3.Controls.Add(Me.radOutputBinary)
        Me.GroupBox3.Controls.Add(Me.radOuptutGrayScales)
        Me.GroupBox3.Controls.Add(Me.btnSave)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 281)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(195, 220)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Image output"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(149, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "%"
        '
        'lblPerc
        '
        Me.lblPerc.AutoSize = True
        Me.lblPerc.Location = New System.Drawing.Point(125, 47)
        Me.lblPerc.Name = "lblPerc"
        Me.lblPerc.Size = New System.Drawing.Size(19, 13)
        Me.lblPerc.TabIndex = 7
        Me.lblPerc.Text = "50"
        Me.lblPerc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkInverted
        '
        Me.chkInverted.AutoSize = True
        Me.chkInverted.Location = New System.Drawing.Point(10, 156)
        Me.chkInverted.Name = "chkInverted"
        Me.chkInverted.Size = New System.Drawing.Size(89, 17)
        Me.chkInverted.TabIndex = 14
        Me.chkInverted.Text = "Invert pattern"
        Me.chkInverted.UseVisualStyleBackColor = True
        '
        'btnGenerate
        '
        Me.btnGenerate.Location = New System.Drawing.Point(9, 191)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(75, 23)
        Me.btnGenerate.TabIndex = 16
        Me.btnGenerate.Text = "Generate"
        Me.btnGenerate.UseVisualStyleBackColor = True
        '
        'trkBinaryThreshold
        '
        Me.trkBinaryThreshold.Enabled = False
        Me.trkBinaryThreshold.LargeChange = 1
        Me.trkBinaryThreshold.Location = New System.Drawing.Point(1, 63)
        Me.trkBinaryThreshold.Name = "trkBinaryThreshold"
        Me.trkBinaryThreshold.Size = New System.Drawing.Size(188, 45)
        Me.trkBinaryThreshold.TabIndex = 15
        Me.trkBinaryThreshold.Value = 5
        '
        'radOutputBinary
        '
        Me.radOutputBinary.AutoSize = True
        Me.radOutputBinary.Location = New System.Drawing.Point(104, 19)
        Me.radOutputBinary.Name = "radOutputBinary"
        Me.radOutputBinary.Size = New System.Drawing.Size(53, 17)
        Me.radOutputBinary.TabIndex = 11
        Me.radOutputBinary.Text = "binary"
        Me.radOutputBinary.UseVisualStyleBackColor = True
        '
        'radOuptutGrayScales
        '
        Me.radOuptutGrayScales.AutoSize = True
        Me.radOuptutGrayScales.Checked = True
        Me.radOuptutGrayScales.Location = New System.Drawing.Point(10, 19)
        Me.radOuptutGrayScales.Name = "radOuptutGrayScales"
        Me.radOuptutGrayScales.Size = New System.Drawing.Size(75, 17)
        Me.radOuptutGrayScales.TabIndex = 10
        Me.radOuptutGrayScales.TabStop = True
        Me.radOuptutGrayScales.Text = "grayscales"
        Me.radOuptutGrayScales.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(82, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Binary threshold"
        '
        'pnlImage
        '
        Me.pnlImage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlImage.AutoScroll = True
        Me.pnlImage.Controls.Add(Me.picResult)
        Me.pnlImage.Location = New System.Drawing.Point(209, 10)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(1061, 726)
        Me.pnlImage.TabIndex = 4
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(9, 507)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(195, 23)
        Me.ProgressBar1.TabIndex = 5
        '
        'trkPower
        '
        Me.trkPower.Location = New System.Drawing.Point(110, 124)
        Me.trkPower.Maximum = 20
        Me.trkPower.Minimum = 1
        Me.trkPower.Name = "trkPower"
        Me.trkPower.Size = New System.Drawing.Size(81, 45)
        Me.trkPower.TabIndex = 18
        Me.trkPower.Value = 10
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1280, 761)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.pnlImage)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "Form1"
        Me.Text = "Zone Plate Generator V0.1. By Sam Example (info@maker.example)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.trkBinaryThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlImage.ResumeLayout(False)
        Me.pnlImage.PerformLayout()
        CType(Me.trkPower, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtImageSizeY As TextBox
    Friend WithEvents txtImageSizeX As TextBox
    Friend WithEvents lblImageSize As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtPixelSize As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents radTypeLinear As RadioButton
    Friend WithEvents radTypeSpherical As RadioButton
    Friend WithEvents Label1 As Label
    Friend WithEvents picResult As PictureBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents txtSplitSizeY As TextBox
    Friend WithEvents txtSplitSizeX As TextBox
    Friend WithEvents btnSave As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents Label10 As Label
    Friend WithEvents radOutputBinary As RadioButton
    Friend WithEvents radOuptutGrayScales As RadioButton
    Friend WithEvents trkBinaryThreshold As TrackBar
    Friend WithEvents txtIntensitySphere As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents txtIntensityRange As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents txtFocalDistance As TextBox
    Friend WithEvents txtWaveLength As TextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents btnWriteFiles As Button
    Friend WithEvents txtPatternCenterY As TextBox
    Friend WithEvents txtPatternCenterX As TextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents btnGenerate As Button
    Friend WithEvents pnlImage As Panel
    Friend WithEvents ProgressBar1 As ProgressBar
    Friend WithEvents chkInverted As CheckBox
    Friend WithEvents btnChooseFolder As Button
    Friend WithEvents diaFolderBrowser As FolderBrowserDialog
    Friend WithEvents chkFresnel As CheckBox
    Friend WithEvents lblPower As Label
    Friend WithEvents txtPower As TextBox
    Friend WithEvents chkIntensityCorrection As CheckBox
    Friend WithEvents lblPerc As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents trkPower As TrackBar
End Class
