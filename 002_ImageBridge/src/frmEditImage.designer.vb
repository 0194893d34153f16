Partial Class frmEditImage
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditImage))
        Me.pnlEdit = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.nudOpacity = New System.Windows.Forms.NumericUpDown()
        Me.nudScale = New System.Windows.Forms.NumericUpDown()
        Me.lblScaling = New System.Windows.Forms.Label()
        Me.btnGlow = New System.Windows.Forms.Button()
        Me.btnSelectFont = New System.Windows.Forms.Button()
        Me.cmbPosition = New System.Windows.Forms.ComboBox()
        Me.btnMarkBrowse = New System.Windows.Forms.Button()
        Me.tbMarkText = New System.Windows.Forms.TextBox()
        Me.tbMarkImage = New System.Windows.Forms.TextBox()
        Me.rbMarkText = New System.Windows.Forms.RadioButton()
        Me.rbMarkImage = New System.Windows.Forms.RadioButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblOpacity = New System.Windows.Forms.Label()
        Me.lblPosition = New System.Windows.Forms.Label()
        Me.cbMarkGlow = New System.Windows.Forms.CheckBox()
        Me.cbCustomPos = New System.Windows.Forms.CheckBox()
        Me.pbAdjust = New System.Windows.Forms.PictureBox()
        Me.cbAdjust = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnAdjustReset = New System.Windows.Forms.Button()
        Me.trbContrast = New Telerik.WinControls.UI.RadTrackBar()
        Me.trbBrightness = New Telerik.WinControls.UI.RadTrackBar()
        Me.pbResize = New System.Windows.Forms.PictureBox()
        Me.pbRotate = New System.Windows.Forms.PictureBox()
        Me.pbCrop = New System.Windows.Forms.PictureBox()
        Me.cmbResizeImage = New System.Windows.Forms.ComboBox()
        Me.cbResizeImage = New System.Windows.Forms.Label()
        Me.cmbRotate = New System.Windows.Forms.ComboBox()
        Me.cbCrop = New System.Windows.Forms.CheckBox()
        Me.btnResizeReset = New System.Windows.Forms.Button()
        Me.cbRetainAspect = New System.Windows.Forms.CheckBox()
        Me.lblBy = New System.Windows.Forms.Label()
        Me.nudHeight = New System.Windows.Forms.NumericUpDown()
        Me.nudWidth = New System.Windows.Forms.NumericUpDown()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.pnlImage = New System.Windows.Forms.Panel()
        Me.pbImage = New System.Windows.Forms.PictureBox()
        Me.sfd = New System.Windows.Forms.SaveFileDialog()
        Me.ofdImage = New System.Windows.Forms.OpenFileDialog()
        Me.fontSelector = New System.Windows.Forms.FontDialog()
        Me.glowSelector = New System.Windows.Forms.ColorDialog()
        Me.antTimer = New System.Windows.Forms.Timer(Me.components)
        Me.pnlBar = New System.Windows.Forms.Panel()
        Me.ribbon = New Telerik.WinControls.UI.RadTabStrip()
        Me.ribbonCropTab = New Telerik.WinControls.UI.TabItem()
        Me.lblCropInstructions = New System.Windows.Forms.Label()
        Me.ribbonEditTab = New Telerik.WinControls.UI.TabItem()
        Me.lblCustomRotate = New System.Windows.Forms.Label()
        Me.nudCustomRotate = New System.Windows.Forms.NumericUpDown()
        Me.rseContrast = New Telerik.WinControls.UI.RadSpinEditor()
        Me.rseTemper = New Telerik.WinControls.UI.RadSpinEditor()
        Me.rseBrightness = New Telerik.WinControls.UI.RadSpinEditor()
        Me.btnTempReset = New System.Windows.Forms.Button()
        Me.nudColorTemp = New Telerik.WinControls.UI.RadTrackBar()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cbMakeSquareWhite = New System.Windows.Forms.CheckBox()
        Me.cbMakeSquare = New System.Windows.Forms.CheckBox()
        Me.ribbonWatermarkTab = New Telerik.WinControls.UI.TabItem()
        Me.cbMark = New System.Windows.Forms.CheckBox()
        Me.ribbonSavingTab = New Telerik.WinControls.UI.TabItem()
        Me.rbSaveNew = New System.Windows.Forms.RadioButton()
        Me.rbSaveOverwriteAlways = New System.Windows.Forms.RadioButton()
        Me.rbSaveOverwrite = New System.Windows.Forms.RadioButton()
        Me.rseQuality = New Telerik.WinControls.UI.RadSpinEditor()
        Me.trbQuality = New Telerik.WinControls.UI.RadTrackBar()
        Me.lblEstimated = New System.Windows.Forms.Label()
        Me.lblQualityPerCent = New System.Windows.Forms.Label()
        Me.lblQuality = New System.Windows.Forms.Label()
        Me.pbChange = New System.Windows.Forms.PictureBox()
        Me.cmbChangeFormat = New System.Windows.Forms.ComboBox()
        Me.cbChangeFormat = New System.Windows.Forms.Label()
        Me.pnlEdit.SuspendLayout()
        CType(Me.nudOpacity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudScale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbAdjust, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbContrast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbBrightness, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbResize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbRotate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbCrop, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlImage.SuspendLayout()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlBar.SuspendLayout()
        CType(Me.ribbon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ribbon.SuspendLayout()
        Me.ribbonCropTab.ContentPanel.SuspendLayout()
        Me.ribbonEditTab.ContentPanel.SuspendLayout()
        CType(Me.nudCustomRotate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rseContrast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rseTemper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rseBrightness, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudColorTemp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ribbonWatermarkTab.ContentPanel.SuspendLayout()
        Me.ribbonSavingTab.ContentPanel.SuspendLayout()
        CType(Me.rseQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbChange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlEdit
        '
        Me.pnlEdit.AutoSize = True
        Me.pnlEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlEdit.Controls.Add(Me.btnCancel)
        Me.pnlEdit.Controls.Add(Me.btnSave)
        Me.pnlEdit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlEdit.Location = New System.Drawing.Point(0, 480)
        Me.pnlEdit.Name = "pnlEdit"
        Me.pnlEdit.Size = New System.Drawing.Size(1006, 34)
        Me.pnlEdit.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(927, 6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Enabled = False
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(801, 6)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(120, 23)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "Save edited image"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'nudOpacity
        '
        Me.nudOpacity.Increment = New Decimal(New Integer() {4, 0, 0, 0})
        Me.nudOpacity.Location = New System.Drawing.Point(681, 33)
        Me.nudOpacity.Name = "nudOpacity"
        Me.nudOpacity.Size = New System.Drawing.Size(48, 22)
        Me.nudOpacity.TabIndex = 13
        Me.nudOpacity.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'nudScale
        '
        Me.nudScale.Increment = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudScale.Location = New System.Drawing.Point(681, 57)
        Me.nudScale.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudScale.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudScale.Name = "nudScale"
        Me.nudScale.Size = New System.Drawing.Size(48, 22)
        Me.nudScale.TabIndex = 16
        Me.nudScale.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lblScaling
        '
        Me.lblScaling.Location = New System.Drawing.Point(612, 59)
        Me.lblScaling.Name = "lblScaling"
        Me.lblScaling.Size = New System.Drawing.Size(82, 18)
        Me.lblScaling.TabIndex = 15
        Me.lblScaling.Text = "&Scaling:"
        '
        'btnGlow
        '
        Me.btnGlow.Enabled = False
        Me.btnGlow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnGlow.Location = New System.Drawing.Point(479, 54)
        Me.btnGlow.Name = "btnGlow"
        Me.btnGlow.Size = New System.Drawing.Size(116, 23)
        Me.btnGlow.TabIndex = 11
        Me.btnGlow.Text = "Shadow Color..."
        Me.btnGlow.UseVisualStyleBackColor = True
        '
        'btnSelectFont
        '
        Me.btnSelectFont.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSelectFont.Location = New System.Drawing.Point(277, 54)
        Me.btnSelectFont.Name = "btnSelectFont"
        Me.btnSelectFont.Size = New System.Drawing.Size(93, 23)
        Me.btnSelectFont.TabIndex = 6
        Me.btnSelectFont.Text = "&Font && color..."
        Me.btnSelectFont.UseVisualStyleBackColor = True
        '
        'cmbPosition
        '
        Me.cmbPosition.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPosition.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbPosition.FormattingEnabled = True
        Me.cmbPosition.Items.AddRange(New Object() {"Top left", "Top center", "Top right", "Center left", "Center", "Center right", "Bottom left", "Bottom center", "Bottom right"})
        Me.cmbPosition.Location = New System.Drawing.Point(446, 10)
        Me.cmbPosition.Name = "cmbPosition"
        Me.cmbPosition.Size = New System.Drawing.Size(145, 24)
        Me.cmbPosition.TabIndex = 8
        '
        'btnMarkBrowse
        '
        Me.btnMarkBrowse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMarkBrowse.Location = New System.Drawing.Point(277, 30)
        Me.btnMarkBrowse.Name = "btnMarkBrowse"
        Me.btnMarkBrowse.Size = New System.Drawing.Size(93, 23)
        Me.btnMarkBrowse.TabIndex = 3
        Me.btnMarkBrowse.Text = "&Browse..."
        Me.btnMarkBrowse.UseVisualStyleBackColor = True
        '
        'tbMarkText
        '
        Me.tbMarkText.Location = New System.Drawing.Point(68, 56)
        Me.tbMarkText.Name = "tbMarkText"
        Me.tbMarkText.Size = New System.Drawing.Size(203, 22)
        Me.tbMarkText.TabIndex = 5
        '
        'tbMarkImage
        '
        Me.tbMarkImage.Location = New System.Drawing.Point(68, 31)
        Me.tbMarkImage.Name = "tbMarkImage"
        Me.tbMarkImage.ReadOnly = True
        Me.tbMarkImage.Size = New System.Drawing.Size(203, 22)
        Me.tbMarkImage.TabIndex = 2
        '
        'rbMarkText
        '
        Me.rbMarkText.AutoSize = True
        Me.rbMarkText.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbMarkText.Location = New System.Drawing.Point(11, 57)
        Me.rbMarkText.Name = "rbMarkText"
        Me.rbMarkText.Size = New System.Drawing.Size(59, 22)
        Me.rbMarkText.TabIndex = 4
        Me.rbMarkText.Text = "&Text"
        Me.rbMarkText.UseVisualStyleBackColor = True
        '
        'rbMarkImage
        '
        Me.rbMarkImage.AutoSize = True
        Me.rbMarkImage.Checked = True
        Me.rbMarkImage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbMarkImage.Location = New System.Drawing.Point(11, 32)
        Me.rbMarkImage.Name = "rbMarkImage"
        Me.rbMarkImage.Size = New System.Drawing.Size(70, 22)
        Me.rbMarkImage.TabIndex = 1
        Me.rbMarkImage.TabStop = True
        Me.rbMarkImage.Text = "&Image"
        Me.rbMarkImage.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(731, 59)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 18)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "%"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(731, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(20, 18)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "%"
        '
        'lblOpacity
        '
        Me.lblOpacity.Location = New System.Drawing.Point(612, 35)
        Me.lblOpacity.Name = "lblOpacity"
        Me.lblOpacity.Size = New System.Drawing.Size(82, 18)
        Me.lblOpacity.TabIndex = 12
        Me.lblOpacity.Text = "&Opacity:"
        '
        'lblPosition
        '
        Me.lblPosition.Location = New System.Drawing.Point(387, 13)
        Me.lblPosition.Name = "lblPosition"
        Me.lblPosition.Size = New System.Drawing.Size(54, 18)
        Me.lblPosition.TabIndex = 7
        Me.lblPosition.Text = "&Position:"
        '
        'cbMarkGlow
        '
        Me.cbMarkGlow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbMarkGlow.Location = New System.Drawing.Point(390, 57)
        Me.cbMarkGlow.Name = "cbMarkGlow"
        Me.cbMarkGlow.Size = New System.Drawing.Size(108, 18)
        Me.cbMarkGlow.TabIndex = 10
        Me.cbMarkGlow.Text = "&Use shadow"
        Me.cbMarkGlow.UseVisualStyleBackColor = True
        '
        'cbCustomPos
        '
        Me.cbCustomPos.AutoSize = True
        Me.cbCustomPos.Enabled = False
        Me.cbCustomPos.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbCustomPos.Location = New System.Drawing.Point(612, 11)
        Me.cbCustomPos.Name = "cbCustomPos"
        Me.cbCustomPos.Size = New System.Drawing.Size(204, 22)
        Me.cbCustomPos.TabIndex = 9
        Me.cbCustomPos.Text = "Remember custom position"
        Me.cbCustomPos.UseVisualStyleBackColor = True
        '
        'pbAdjust
        '
        Me.pbAdjust.Image = CType(resources.GetObject("pbAdjust.Image"), System.Drawing.Image)
        Me.pbAdjust.Location = New System.Drawing.Point(285, 8)
        Me.pbAdjust.Name = "pbAdjust"
        Me.pbAdjust.Size = New System.Drawing.Size(22, 22)
        Me.pbAdjust.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbAdjust.TabIndex = 5
        Me.pbAdjust.TabStop = False
        '
        'cbAdjust
        '
        Me.cbAdjust.Location = New System.Drawing.Point(311, 13)
        Me.cbAdjust.Name = "cbAdjust"
        Me.cbAdjust.Size = New System.Drawing.Size(235, 18)
        Me.cbAdjust.TabIndex = 9
        Me.cbAdjust.Text = "Adjust brightness and contrast"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(311, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 21)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Contrast"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(311, 35)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 24)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Brightness"
        '
        'btnAdjustReset
        '
        Me.btnAdjustReset.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAdjustReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdjustReset.Location = New System.Drawing.Point(576, 46)
        Me.btnAdjustReset.Name = "btnAdjustReset"
        Me.btnAdjustReset.Size = New System.Drawing.Size(38, 16)
        Me.btnAdjustReset.TabIndex = 16
        Me.btnAdjustReset.Text = "Reset"
        Me.btnAdjustReset.UseVisualStyleBackColor = False
        Me.btnAdjustReset.Visible = False
        '
        'trbContrast
        '
        Me.trbContrast.FitTrackerToSize = True
        Me.trbContrast.Location = New System.Drawing.Point(376, 60)
        Me.trbContrast.Maximum = 200
        Me.trbContrast.Name = "trbContrast"
        Me.trbContrast.Size = New System.Drawing.Size(146, 18)
        Me.trbContrast.SlideAreaWidth = 2
        Me.trbContrast.SliderAreaColor1 = System.Drawing.Color.Transparent
        Me.trbContrast.SliderAreaColor2 = System.Drawing.Color.White
        Me.trbContrast.TabIndex = 14
        Me.trbContrast.TicksColor = System.Drawing.Color.Transparent
        Me.trbContrast.TickStyle = Telerik.WinControls.Enumerations.TickStyles.None
        Me.trbContrast.Value = 100
        '
        'trbBrightness
        '
        Me.trbBrightness.BackColor = System.Drawing.Color.Transparent
        Me.trbBrightness.FitTrackerToSize = True
        Me.trbBrightness.Location = New System.Drawing.Point(376, 33)
        Me.trbBrightness.Maximum = 200
        Me.trbBrightness.Name = "trbBrightness"
        Me.trbBrightness.Size = New System.Drawing.Size(146, 18)
        Me.trbBrightness.SlideAreaWidth = 2
        Me.trbBrightness.SliderAreaColor1 = System.Drawing.Color.Transparent
        Me.trbBrightness.SliderAreaColor2 = System.Drawing.Color.White
        Me.trbBrightness.TabIndex = 11
        Me.trbBrightness.TicksColor = System.Drawing.Color.Transparent
        Me.trbBrightness.TickStyle = Telerik.WinControls.Enumerations.TickStyles.None
        Me.trbBrightness.Value = 100
        '
        'pbResize
        '
        Me.pbResize.Image = CType(resources.GetObject("pbResize.Image"), System.Drawing.Image)
        Me.pbResize.Location = New System.Drawing.Point(11, 8)
        Me.pbResize.Name = "pbResize"
        Me.pbResize.Size = New System.Drawing.Size(22, 22)
        Me.pbResize.TabIndex = 5
        Me.pbResize.TabStop = False
        '
        'pbRotate
        '
        Me.pbRotate.Image = CType(resources.GetObject("pbRotate.Image"), System.Drawing.Image)
        Me.pbRotate.Location = New System.Drawing.Point(598, 8)
        Me.pbRotate.Name = "pbRotate"
        Me.pbRotate.Size = New System.Drawing.Size(22, 22)
        Me.pbRotate.TabIndex = 5
        Me.pbRotate.TabStop = False
        '
        'pbCrop
        '
        Me.pbCrop.Image = CType(resources.GetObject("pbCrop.Image"), System.Drawing.Image)
        Me.pbCrop.Location = New System.Drawing.Point(11, 8)
        Me.pbCrop.Name = "pbCrop"
        Me.pbCrop.Size = New System.Drawing.Size(22, 22)
        Me.pbCrop.TabIndex = 5
        Me.pbCrop.TabStop = False
        '
        'cmbResizeImage
        '
        Me.cmbResizeImage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbResizeImage.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbResizeImage.FormattingEnabled = True
        Me.cmbResizeImage.Items.AddRange(New Object() {"Original size", "Half size", "Double size", "3/4", "Custom..."})
        Me.cmbResizeImage.Location = New System.Drawing.Point(115, 9)
        Me.cmbResizeImage.Name = "cmbResizeImage"
        Me.cmbResizeImage.Size = New System.Drawing.Size(141, 24)
        Me.cmbResizeImage.TabIndex = 1
        '
        'cbResizeImage
        '
        Me.cbResizeImage.Location = New System.Drawing.Point(37, 12)
        Me.cbResizeImage.Name = "cbResizeImage"
        Me.cbResizeImage.Size = New System.Drawing.Size(95, 18)
        Me.cbResizeImage.TabIndex = 0
        Me.cbResizeImage.Text = "Resize image"
        '
        'cmbRotate
        '
        Me.cmbRotate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRotate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbRotate.FormattingEnabled = True
        Me.cmbRotate.Items.AddRange(New Object() {"No Rotation", "Rotate image by 90 degrees", "Rotate image by 180 degrees", "Rotate image by 270 degrees", "Custom"})
        Me.cmbRotate.Location = New System.Drawing.Point(626, 9)
        Me.cmbRotate.Name = "cmbRotate"
        Me.cmbRotate.Size = New System.Drawing.Size(194, 24)
        Me.cmbRotate.TabIndex = 17
        '
        'cbCrop
        '
        Me.cbCrop.AutoSize = True
        Me.cbCrop.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbCrop.Location = New System.Drawing.Point(39, 10)
        Me.cbCrop.Name = "cbCrop"
        Me.cbCrop.Size = New System.Drawing.Size(105, 22)
        Me.cbCrop.TabIndex = 0
        Me.cbCrop.Text = "Crop image"
        Me.cbCrop.UseVisualStyleBackColor = False
        '
        'btnResizeReset
        '
        Me.btnResizeReset.Enabled = False
        Me.btnResizeReset.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnResizeReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResizeReset.Location = New System.Drawing.Point(141, 55)
        Me.btnResizeReset.Name = "btnResizeReset"
        Me.btnResizeReset.Size = New System.Drawing.Size(38, 16)
        Me.btnResizeReset.TabIndex = 8
        Me.btnResizeReset.Text = "Reset"
        Me.btnResizeReset.UseVisualStyleBackColor = False
        Me.btnResizeReset.Visible = False
        '
        'cbRetainAspect
        '
        Me.cbRetainAspect.Checked = True
        Me.cbRetainAspect.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbRetainAspect.Enabled = False
        Me.cbRetainAspect.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbRetainAspect.Location = New System.Drawing.Point(141, 34)
        Me.cbRetainAspect.Name = "cbRetainAspect"
        Me.cbRetainAspect.Size = New System.Drawing.Size(115, 18)
        Me.cbRetainAspect.TabIndex = 5
        Me.cbRetainAspect.Text = "Retain aspect ratio"
        Me.cbRetainAspect.UseVisualStyleBackColor = True
        '
        'lblBy
        '
        Me.lblBy.AutoSize = True
        Me.lblBy.Location = New System.Drawing.Point(71, 35)
        Me.lblBy.Name = "lblBy"
        Me.lblBy.Size = New System.Drawing.Size(14, 17)
        Me.lblBy.TabIndex = 3
        Me.lblBy.Text = "x"
        Me.lblBy.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'nudHeight
        '
        Me.nudHeight.Enabled = False
        Me.nudHeight.Location = New System.Drawing.Point(78, 53)
        Me.nudHeight.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.nudHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudHeight.Name = "nudHeight"
        Me.nudHeight.Size = New System.Drawing.Size(57, 22)
        Me.nudHeight.TabIndex = 7
        Me.nudHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudHeight.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudWidth
        '
        Me.nudWidth.Enabled = False
        Me.nudWidth.Location = New System.Drawing.Point(15, 53)
        Me.nudWidth.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.nudWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudWidth.Name = "nudWidth"
        Me.nudWidth.Size = New System.Drawing.Size(57, 22)
        Me.nudWidth.TabIndex = 6
        Me.nudWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudWidth.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblHeight
        '
        Me.lblHeight.Location = New System.Drawing.Point(75, 35)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(60, 13)
        Me.lblHeight.TabIndex = 4
        Me.lblHeight.Text = "Height"
        Me.lblHeight.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblWidth
        '
        Me.lblWidth.Location = New System.Drawing.Point(12, 35)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(60, 13)
        Me.lblWidth.TabIndex = 2
        Me.lblWidth.Text = "Width"
        Me.lblWidth.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pnlImage
        '
        Me.pnlImage.AutoScroll = True
        Me.pnlImage.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlImage.Controls.Add(Me.pbImage)
        Me.pnlImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImage.Location = New System.Drawing.Point(0, 176)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(1006, 304)
        Me.pnlImage.TabIndex = 1
        '
        'pbImage
        '
        Me.pbImage.Location = New System.Drawing.Point(0, 0)
        Me.pbImage.Name = "pbImage"
        Me.pbImage.Size = New System.Drawing.Size(459, 253)
        Me.pbImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.pbImage.TabIndex = 3
        Me.pbImage.TabStop = False
        '
        'sfd
        '
        Me.sfd.RestoreDirectory = True
        Me.sfd.Title = "Select where to save the new file..."
        '
        'ofdImage
        '
        Me.ofdImage.Filter = "Images (*.png, *.gif, *.jpg, *.jpeg, *.bmp)|*.png;*.gif;*.jpg;*.jpeg;*.bmp|All Fil" &
    "es (*.*)|*.*"
        Me.ofdImage.RestoreDirectory = True
        '
        'fontSelector
        '
        Me.fontSelector.Font = New System.Drawing.Font("Microsoft Sans Serif", 22.0!)
        Me.fontSelector.ShowColor = True
        '
        'glowSelector
        '
        Me.glowSelector.Color = System.Drawing.Color.White
        '
        'antTimer
        '
        Me.antTimer.Interval = 25
        '
        'pnlBar
        '
        Me.pnlBar.Controls.Add(Me.ribbon)
        Me.pnlBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlBar.Location = New System.Drawing.Point(0, 0)
        Me.pnlBar.Name = "pnlBar"
        Me.pnlBar.Size = New System.Drawing.Size(1006, 176)
        Me.pnlBar.TabIndex = 0
        '
        'ribbon
        '
        Me.ribbon.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ribbon.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ribbon.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ribbon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ribbon.EnableKeyMap = True
        Me.ribbon.Items.AddRange(New Telerik.WinControls.RadItem() {Me.ribbonCropTab, Me.ribbonEditTab, Me.ribbonWatermarkTab, Me.ribbonSavingTab})
        Me.ribbon.Location = New System.Drawing.Point(0, 0)
        Me.ribbon.Name = "ribbon"
        Me.ribbon.ScrollOffsetStep = 5
        Me.ribbon.Size = New System.Drawing.Size(1006, 176)
        Me.ribbon.TabIndex = 0
        Me.ribbon.TabScrollButtonsPosition = Telerik.WinControls.UI.TabScrollButtonsPosition.RightBottom
        Me.ribbon.Text = "RadTabStrip1"
        '
        'ribbonCropTab
        '
        Me.ribbonCropTab.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.ribbonCropTab.CanFocus = True
        Me.ribbonCropTab.Class = "TabItem"
        '
        'ribbonCropTab.ContentPanel
        '
        Me.ribbonCropTab.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.ribbonCropTab.ContentPanel.CausesValidation = True
        Me.ribbonCropTab.ContentPanel.Controls.Add(Me.lblCropInstructions)
        Me.ribbonCropTab.ContentPanel.Controls.Add(Me.pbCrop)
        Me.ribbonCropTab.ContentPanel.Controls.Add(Me.cbCrop)
        Me.ribbonCropTab.Margin = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.ribbonCropTab.Name = "ribbonCropTab"
        Me.ribbonCropTab.StretchHorizontally = False
        Me.ribbonCropTab.Text = "Crop"
        '
        'lblCropInstructions
        '
        Me.lblCropInstructions.AutoSize = True
        Me.lblCropInstructions.Location = New System.Drawing.Point(130, 13)
        Me.lblCropInstructions.Name = "lblCropInstructions"
        Me.lblCropInstructions.Size = New System.Drawing.Size(507, 17)
        Me.lblCropInstructions.TabIndex = 1
        Me.lblCropInstructions.Text = "To crop, press and hold the left mouse button and select a region of the image."
        '
        'ribbonEditTab
        '
        Me.ribbonEditTab.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.ribbonEditTab.CanFocus = True
        Me.ribbonEditTab.Class = "TabItem"
        '
        'ribbonEditTab.ContentPanel
        '
        Me.ribbonEditTab.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.ribbonEditTab.ContentPanel.CausesValidation = True
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.lblCustomRotate)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.nudCustomRotate)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.rseContrast)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.rseTemper)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.rseBrightness)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.btnTempReset)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.btnAdjustReset)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.cmbResizeImage)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.pbRotate)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.trbContrast)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.nudColorTemp)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.btnResizeReset)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.trbBrightness)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.cbRetainAspect)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.PictureBox1)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.pbAdjust)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.Label5)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.cbAdjust)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.pbResize)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.lblBy)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.cbResizeImage)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.cmbRotate)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.nudHeight)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.nudWidth)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.lblWidth)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.lblHeight)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.Label4)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.Label3)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.cbMakeSquareWhite)
        Me.ribbonEditTab.ContentPanel.Controls.Add(Me.cbMakeSquare)
        Me.ribbonEditTab.IsSelected = True
        Me.ribbonEditTab.Margin = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.ribbonEditTab.Name = "ribbonEditTab"
        Me.ribbonEditTab.StretchHorizontally = False
        Me.ribbonEditTab.Text = "Edit"
        '
        'lblCustomRotate
        '
        Me.lblCustomRotate.AutoSize = True
        Me.lblCustomRotate.Location = New System.Drawing.Point(893, 11)
        Me.lblCustomRotate.Name = "lblCustomRotate"
        Me.lblCustomRotate.Size = New System.Drawing.Size(14, 17)
        Me.lblCustomRotate.TabIndex = 21
        Me.lblCustomRotate.Text = "°"
        Me.lblCustomRotate.Visible = False
        '
        'nudCustomRotate
        '
        Me.nudCustomRotate.DecimalPlaces = 1
        Me.nudCustomRotate.Location = New System.Drawing.Point(826, 9)
        Me.nudCustomRotate.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.nudCustomRotate.Minimum = New Decimal(New Integer() {360, 0, 0, -2147483648})
        Me.nudCustomRotate.Name = "nudCustomRotate"
        Me.nudCustomRotate.Size = New System.Drawing.Size(63, 22)
        Me.nudCustomRotate.TabIndex = 20
        Me.nudCustomRotate.Visible = False
        '
        'rseContrast
        '
        Me.rseContrast.BackColor = System.Drawing.Color.White
        Me.rseContrast.Location = New System.Drawing.Point(528, 60)
        Me.rseContrast.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.rseContrast.Name = "rseContrast"
        '
        'rseContrast.RootElement
        '
        Me.rseContrast.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.rseContrast.ShowBorder = True
        Me.rseContrast.Size = New System.Drawing.Size(42, 20)
        Me.rseContrast.TabIndex = 15
        Me.rseContrast.Text = "RadSpinEditor1"
        Me.rseContrast.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rseTemper
        '
        Me.rseTemper.BackColor = System.Drawing.Color.White
        Me.rseTemper.Location = New System.Drawing.Point(528, 117)
        Me.rseTemper.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.rseTemper.Name = "rseTemper"
        '
        'rseTemper.RootElement
        '
        Me.rseTemper.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.rseTemper.ShowBorder = True
        Me.rseTemper.Size = New System.Drawing.Size(73, 20)
        Me.rseTemper.TabIndex = 12
        Me.rseTemper.Text = "RadSpinEditor1"
        Me.rseTemper.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        '
        'rseBrightness
        '
        Me.rseBrightness.BackColor = System.Drawing.Color.White
        Me.rseBrightness.Location = New System.Drawing.Point(528, 33)
        Me.rseBrightness.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.rseBrightness.Name = "rseBrightness"
        '
        'rseBrightness.RootElement
        '
        Me.rseBrightness.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.rseBrightness.ShowBorder = True
        Me.rseBrightness.Size = New System.Drawing.Size(42, 20)
        Me.rseBrightness.TabIndex = 12
        Me.rseBrightness.Text = "RadSpinEditor1"
        Me.rseBrightness.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnTempReset
        '
        Me.btnTempReset.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTempReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTempReset.Location = New System.Drawing.Point(607, 119)
        Me.btnTempReset.Name = "btnTempReset"
        Me.btnTempReset.Size = New System.Drawing.Size(38, 16)
        Me.btnTempReset.TabIndex = 16
        Me.btnTempReset.Text = "Reset"
        Me.btnTempReset.UseVisualStyleBackColor = False
        Me.btnTempReset.Visible = False
        '
        'nudColorTemp
        '
        Me.nudColorTemp.BackColor = System.Drawing.Color.Transparent
        Me.nudColorTemp.FitTrackerToSize = True
        Me.nudColorTemp.Location = New System.Drawing.Point(314, 118)
        Me.nudColorTemp.Maximum = 200
        Me.nudColorTemp.Name = "nudColorTemp"
        Me.nudColorTemp.Size = New System.Drawing.Size(208, 18)
        Me.nudColorTemp.SlideAreaWidth = 2
        Me.nudColorTemp.SliderAreaColor1 = System.Drawing.Color.Transparent
        Me.nudColorTemp.SliderAreaColor2 = System.Drawing.Color.White
        Me.nudColorTemp.TabIndex = 11
        Me.nudColorTemp.TicksColor = System.Drawing.Color.Transparent
        Me.nudColorTemp.TickStyle = Telerik.WinControls.Enumerations.TickStyles.None
        Me.nudColorTemp.Value = 100
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(285, 89)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(311, 94)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(259, 18)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Adjust color temperature"
        '
        'cbMakeSquareWhite
        '
        Me.cbMakeSquareWhite.AutoSize = True
        Me.cbMakeSquareWhite.Enabled = False
        Me.cbMakeSquareWhite.Location = New System.Drawing.Point(646, 55)
        Me.cbMakeSquareWhite.Name = "cbMakeSquareWhite"
        Me.cbMakeSquareWhite.Size = New System.Drawing.Size(170, 21)
        Me.cbMakeSquareWhite.TabIndex = 19
        Me.cbMakeSquareWhite.Text = "Use white background"
        Me.cbMakeSquareWhite.UseVisualStyleBackColor = True
        '
        'cbMakeSquare
        '
        Me.cbMakeSquare.AutoSize = True
        Me.cbMakeSquare.Location = New System.Drawing.Point(626, 35)
        Me.cbMakeSquare.Name = "cbMakeSquare"
        Me.cbMakeSquare.Size = New System.Drawing.Size(112, 21)
        Me.cbMakeSquare.TabIndex = 18
        Me.cbMakeSquare.Text = "Make square"
        Me.cbMakeSquare.UseVisualStyleBackColor = True
        '
        'ribbonWatermarkTab
        '
        Me.ribbonWatermarkTab.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.ribbonWatermarkTab.CanFocus = True
        Me.ribbonWatermarkTab.Class = "TabItem"
        '
        'ribbonWatermarkTab.ContentPanel
        '
        Me.ribbonWatermarkTab.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.ribbonWatermarkTab.ContentPanel.CausesValidation = True
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.nudOpacity)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.nudScale)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.lblScaling)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.lblOpacity)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.Label1)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.Label2)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.cbMark)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.btnMarkBrowse)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.btnSelectFont)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.tbMarkText)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.tbMarkImage)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.rbMarkImage)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.rbMarkText)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.cbCustomPos)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.cmbPosition)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.lblPosition)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.btnGlow)
        Me.ribbonWatermarkTab.ContentPanel.Controls.Add(Me.cbMarkGlow)
        Me.ribbonWatermarkTab.Margin = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.ribbonWatermarkTab.Name = "ribbonWatermarkTab"
        Me.ribbonWatermarkTab.StretchHorizontally = False
        Me.ribbonWatermarkTab.Text = "Watermark"
        '
        'cbMark
        '
        Me.cbMark.AutoSize = True
        Me.cbMark.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbMark.Location = New System.Drawing.Point(39, 10)
        Me.cbMark.Name = "cbMark"
        Me.cbMark.Size = New System.Drawing.Size(144, 22)
        Me.cbMark.TabIndex = 0
        Me.cbMark.Text = "Watermark image"
        Me.cbMark.UseVisualStyleBackColor = True
        '
        'ribbonSavingTab
        '
        Me.ribbonSavingTab.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.ribbonSavingTab.CanFocus = True
        Me.ribbonSavingTab.Class = "TabItem"
        '
        'ribbonSavingTab.ContentPanel
        '
        Me.ribbonSavingTab.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.ribbonSavingTab.ContentPanel.CausesValidation = True
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.rbSaveNew)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.rbSaveOverwriteAlways)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.rbSaveOverwrite)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.rseQuality)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.trbQuality)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.lblEstimated)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.lblQualityPerCent)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.lblQuality)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.pbChange)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.cmbChangeFormat)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.cbChangeFormat)
        Me.ribbonSavingTab.Margin = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.ribbonSavingTab.Name = "ribbonSavingTab"
        Me.ribbonSavingTab.StretchHorizontally = False
        Me.ribbonSavingTab.Text = "Save"
        '
        'rbSaveNew
        '
        Me.rbSaveNew.AutoSize = True
        Me.rbSaveNew.Checked = True
        Me.rbSaveNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbSaveNew.Location = New System.Drawing.Point(348, 10)
        Me.rbSaveNew.Name = "rbSaveNew"
        Me.rbSaveNew.Size = New System.Drawing.Size(146, 22)
        Me.rbSaveNew.TabIndex = 12
        Me.rbSaveNew.TabStop = True
        Me.rbSaveNew.Text = "Save as a &new file"
        Me.rbSaveNew.UseVisualStyleBackColor = True
        '
        'rbSaveOverwriteAlways
        '
        Me.rbSaveOverwriteAlways.AutoSize = True
        Me.rbSaveOverwriteAlways.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbSaveOverwriteAlways.Location = New System.Drawing.Point(348, 58)
        Me.rbSaveOverwriteAlways.Name = "rbSaveOverwriteAlways"
        Me.rbSaveOverwriteAlways.Size = New System.Drawing.Size(136, 22)
        Me.rbSaveOverwriteAlways.TabIndex = 13
        Me.rbSaveOverwriteAlways.Text = "&Always overwrite"
        Me.rbSaveOverwriteAlways.UseVisualStyleBackColor = True
        '
        'rbSaveOverwrite
        '
        Me.rbSaveOverwrite.AutoSize = True
        Me.rbSaveOverwrite.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbSaveOverwrite.Location = New System.Drawing.Point(348, 34)
        Me.rbSaveOverwrite.Name = "rbSaveOverwrite"
        Me.rbSaveOverwrite.Size = New System.Drawing.Size(224, 22)
        Me.rbSaveOverwrite.TabIndex = 13
        Me.rbSaveOverwrite.Text = "&Overwrite original just this time"
        Me.rbSaveOverwrite.UseVisualStyleBackColor = True
        '
        'rseQuality
        '
        Me.rseQuality.BackColor = System.Drawing.Color.White
        Me.rseQuality.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.rseQuality.Location = New System.Drawing.Point(256, 34)
        Me.rseQuality.Name = "rseQuality"
        '
        'rseQuality.RootElement
        '
        Me.rseQuality.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.rseQuality.ShowBorder = True
        Me.rseQuality.Size = New System.Drawing.Size(42, 20)
        Me.rseQuality.TabIndex = 4
        Me.rseQuality.Text = "RadSpinEditor1"
        Me.rseQuality.TextAlignment = System.Windows.Forms.HorizontalAlignment.Center
        '
        'trbQuality
        '
        Me.trbQuality.BackColor = System.Drawing.Color.Transparent
        Me.trbQuality.FitTrackerToSize = True
        Me.trbQuality.Location = New System.Drawing.Point(104, 34)
        Me.trbQuality.Maximum = 100
        Me.trbQuality.Name = "trbQuality"
        Me.trbQuality.Size = New System.Drawing.Size(146, 18)
        Me.trbQuality.SlideAreaWidth = 2
        Me.trbQuality.SliderAreaColor1 = System.Drawing.Color.Transparent
        Me.trbQuality.SliderAreaColor2 = System.Drawing.Color.White
        Me.trbQuality.TabIndex = 3
        Me.trbQuality.TicksColor = System.Drawing.Color.Transparent
        Me.trbQuality.TickStyle = Telerik.WinControls.Enumerations.TickStyles.None
        Me.trbQuality.Value = 100
        '
        'lblEstimated
        '
        Me.lblEstimated.Location = New System.Drawing.Point(39, 60)
        Me.lblEstimated.Name = "lblEstimated"
        Me.lblEstimated.Size = New System.Drawing.Size(259, 20)
        Me.lblEstimated.TabIndex = 6
        Me.lblEstimated.Text = "Estimated file size: {Figure goes here}"
        '
        'lblQualityPerCent
        '
        Me.lblQualityPerCent.Location = New System.Drawing.Point(304, 36)
        Me.lblQualityPerCent.Name = "lblQualityPerCent"
        Me.lblQualityPerCent.Size = New System.Drawing.Size(38, 24)
        Me.lblQualityPerCent.TabIndex = 5
        Me.lblQualityPerCent.Text = "%"
        '
        'lblQuality
        '
        Me.lblQuality.Location = New System.Drawing.Point(39, 36)
        Me.lblQuality.Name = "lblQuality"
        Me.lblQuality.Size = New System.Drawing.Size(85, 24)
        Me.lblQuality.TabIndex = 2
        Me.lblQuality.Text = "Quality"
        '
        'pbChange
        '
        Me.pbChange.Image = CType(resources.GetObject("pbChange.Image"), System.Drawing.Image)
        Me.pbChange.Location = New System.Drawing.Point(11, 8)
        Me.pbChange.Name = "pbChange"
        Me.pbChange.Size = New System.Drawing.Size(22, 22)
        Me.pbChange.TabIndex = 11
        Me.pbChange.TabStop = False
        '
        'cmbChangeFormat
        '
        Me.cmbChangeFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbChangeFormat.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cmbChangeFormat.FormattingEnabled = True
        Me.cmbChangeFormat.Items.AddRange(New Object() {"JPG", "GIF", "PNG", "BMP"})
        Me.cmbChangeFormat.Location = New System.Drawing.Point(104, 9)
        Me.cmbChangeFormat.Name = "cmbChangeFormat"
        Me.cmbChangeFormat.Size = New System.Drawing.Size(57, 24)
        Me.cmbChangeFormat.TabIndex = 1
        '
        'cbChangeFormat
        '
        Me.cbChangeFormat.Location = New System.Drawing.Point(39, 12)
        Me.cbChangeFormat.Name = "cbChangeFormat"
        Me.cbChangeFormat.Size = New System.Drawing.Size(111, 18)
        Me.cbChangeFormat.TabIndex = 0
        Me.cbChangeFormat.Text = "Save as"
        '
        'frmEditImage
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(1006, 514)
        Me.Controls.Add(Me.pnlImage)
        Me.Controls.Add(Me.pnlEdit)
        Me.Controls.Add(Me.pnlBar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmEditImage"
        Me.Text = "Edit Image"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.pnlEdit.ResumeLayout(False)
        CType(Me.nudOpacity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudScale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbAdjust, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbContrast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbBrightness, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbResize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbRotate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbCrop, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlImage.ResumeLayout(False)
        Me.pnlImage.PerformLayout()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlBar.ResumeLayout(False)
        CType(Me.ribbon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ribbon.ResumeLayout(False)
        Me.ribbonCropTab.ContentPanel.ResumeLayout(False)
        Me.ribbonCropTab.ContentPanel.PerformLayout()
        Me.ribbonEditTab.ContentPanel.ResumeLayout(False)
        Me.ribbonEditTab.ContentPanel.PerformLayout()
        CType(Me.nudCustomRotate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rseContrast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rseTemper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rseBrightness, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudColorTemp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ribbonWatermarkTab.ContentPanel.ResumeLayout(False)
        Me.ribbonWatermarkTab.ContentPanel.PerformLayout()
        Me.ribbonSavingTab.ContentPanel.ResumeLayout(False)
        Me.ribbonSavingTab.ContentPanel.PerformLayout()
        CType(Me.rseQuality, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbQuality, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbChange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
