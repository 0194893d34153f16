<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBundlePhoto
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBundlePhoto))
        Me.flpThumbnails = New System.Windows.Forms.FlowLayoutPanel()
        Me.ribbon = New Telerik.WinControls.UI.RadTabStrip()
        Me.ribbonCreateTab = New Telerik.WinControls.UI.TabItem()
        Me.btnAuto = New System.Windows.Forms.Button()
        Me.pbAuto = New System.Windows.Forms.PictureBox()
        Me.btnResizeReset = New System.Windows.Forms.Button()
        Me.lblBy = New System.Windows.Forms.Label()
        Me.nudHeight = New System.Windows.Forms.NumericUpDown()
        Me.nudWidth = New System.Windows.Forms.NumericUpDown()
        Me.lblWidth = New System.Windows.Forms.Label()
        Me.lblHeight = New System.Windows.Forms.Label()
        Me.ribbonSavingTab = New Telerik.WinControls.UI.TabItem()
        Me.rseQuality = New Telerik.WinControls.UI.RadSpinEditor()
        Me.trbQuality = New Telerik.WinControls.UI.RadTrackBar()
        Me.lblEstimated = New System.Windows.Forms.Label()
        Me.lblQualityPerCent = New System.Windows.Forms.Label()
        Me.lblQuality = New System.Windows.Forms.Label()
        Me.pbChange = New System.Windows.Forms.PictureBox()
        Me.cmbChangeFormat = New System.Windows.Forms.ComboBox()
        Me.cbChangeFormat = New System.Windows.Forms.Label()
        Me.pnlEdit = New System.Windows.Forms.Panel()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.pbImage = New System.Windows.Forms.PictureBox()
        Me.pnlImage = New System.Windows.Forms.Panel()
        CType(Me.ribbon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ribbon.SuspendLayout()
        Me.ribbonCreateTab.ContentPanel.SuspendLayout()
        CType(Me.pbAuto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ribbonSavingTab.ContentPanel.SuspendLayout()
        CType(Me.rseQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.trbQuality, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbChange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEdit.SuspendLayout()
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlImage.SuspendLayout()
        Me.SuspendLayout()
        '
        'flpThumbnails
        '
        Me.flpThumbnails.AutoScroll = True
        Me.flpThumbnails.AutoSize = True
        Me.flpThumbnails.Dock = System.Windows.Forms.DockStyle.Top
        Me.flpThumbnails.Location = New System.Drawing.Point(0, 0)
        Me.flpThumbnails.Name = "flpThumbnails"
        Me.flpThumbnails.Size = New System.Drawing.Size(784, 0)
        Me.flpThumbnails.TabIndex = 2
        '
        'ribbon
        '
        Me.ribbon.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.ribbon.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.ribbon.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ribbon.Dock = System.Windows.Forms.DockStyle.Top
        Me.ribbon.EnableKeyMap = True
        Me.ribbon.Items.AddRange(New Telerik.WinControls.RadItem() {Me.ribbonCreateTab, Me.ribbonSavingTab})
        Me.ribbon.Location = New System.Drawing.Point(0, 0)
        Me.ribbon.Name = "ribbon"
        Me.ribbon.ScrollOffsetStep = 5
        Me.ribbon.Size = New System.Drawing.Size(784, 122)
        Me.ribbon.TabIndex = 0
        Me.ribbon.TabScrollButtonsPosition = Telerik.WinControls.UI.TabScrollButtonsPosition.RightBottom
        Me.ribbon.Text = "RadTabStrip1"
        '
        'ribbonCreateTab
        '
        Me.ribbonCreateTab.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.ribbonCreateTab.CanFocus = True
        Me.ribbonCreateTab.Class = "TabItem"
        Me.ribbonCreateTab.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.ribbonCreateTab.ContentPanel.CausesValidation = True
        Me.ribbonCreateTab.ContentPanel.Controls.Add(Me.btnAuto)
        Me.ribbonCreateTab.ContentPanel.Controls.Add(Me.pbAuto)
        Me.ribbonCreateTab.ContentPanel.Controls.Add(Me.btnResizeReset)
        Me.ribbonCreateTab.ContentPanel.Controls.Add(Me.lblBy)
        Me.ribbonCreateTab.ContentPanel.Controls.Add(Me.nudHeight)
        Me.ribbonCreateTab.ContentPanel.Controls.Add(Me.nudWidth)
        Me.ribbonCreateTab.ContentPanel.Controls.Add(Me.lblWidth)
        Me.ribbonCreateTab.ContentPanel.Controls.Add(Me.lblHeight)
        Me.ribbonCreateTab.Margin = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.ribbonCreateTab.Name = "ribbonCreateTab"
        Me.ribbonCreateTab.StretchHorizontally = False
        Me.ribbonCreateTab.Text = "Placeholder" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Placeholder"
        '
        'btnAuto
        '
        Me.btnAuto.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnAuto.Location = New System.Drawing.Point(44, 57)
        Me.btnAuto.Name = "btnAuto"
        Me.btnAuto.Size = New System.Drawing.Size(136, 23)
        Me.btnAuto.TabIndex = 6
        Me.btnAuto.Text = "&Auto-arrange images"
        Me.btnAuto.UseVisualStyleBackColor = True
        '
        'pbAuto
        '
        Me.pbAuto.Image = CType(resources.GetObject("pbAuto.Image"), System.Drawing.Image)
        Me.pbAuto.Location = New System.Drawing.Point(16, 57)
        Me.pbAuto.Name = "pbAuto"
        Me.pbAuto.Size = New System.Drawing.Size(22, 22)
        Me.pbAuto.TabIndex = 14
        Me.pbAuto.TabStop = False
        '
        'btnResizeReset
        '
        Me.btnResizeReset.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnResizeReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnResizeReset.Location = New System.Drawing.Point(142, 29)
        Me.btnResizeReset.Name = "btnResizeReset"
        Me.btnResizeReset.Size = New System.Drawing.Size(38, 16)
        Me.btnResizeReset.TabIndex = 5
        Me.btnResizeReset.Text = "Reset"
        Me.btnResizeReset.UseVisualStyleBackColor = False
        Me.btnResizeReset.Visible = False
        '
        'lblBy
        '
        Me.lblBy.AutoSize = True
        Me.lblBy.Location = New System.Drawing.Point(72, 9)
        Me.lblBy.Name = "lblBy"
        Me.lblBy.Size = New System.Drawing.Size(12, 13)
        Me.lblBy.TabIndex = 1
        Me.lblBy.Text = "x"
        Me.lblBy.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'nudHeight
        '
        Me.nudHeight.Location = New System.Drawing.Point(79, 27)
        Me.nudHeight.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.nudHeight.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudHeight.Name = "nudHeight"
        Me.nudHeight.Size = New System.Drawing.Size(57, 20)
        Me.nudHeight.TabIndex = 4
        Me.nudHeight.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudHeight.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'nudWidth
        '
        Me.nudWidth.Location = New System.Drawing.Point(16, 27)
        Me.nudWidth.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.nudWidth.Minimum = New Decimal(New Integer() {32, 0, 0, 0})
        Me.nudWidth.Name = "nudWidth"
        Me.nudWidth.Size = New System.Drawing.Size(57, 20)
        Me.nudWidth.TabIndex = 3
        Me.nudWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudWidth.Value = New Decimal(New Integer() {32, 0, 0, 0})
        '
        'lblWidth
        '
        Me.lblWidth.Location = New System.Drawing.Point(13, 9)
        Me.lblWidth.Name = "lblWidth"
        Me.lblWidth.Size = New System.Drawing.Size(60, 13)
        Me.lblWidth.TabIndex = 0
        Me.lblWidth.Text = "Width"
        Me.lblWidth.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblHeight
        '
        Me.lblHeight.Location = New System.Drawing.Point(76, 9)
        Me.lblHeight.Name = "lblHeight"
        Me.lblHeight.Size = New System.Drawing.Size(60, 13)
        Me.lblHeight.TabIndex = 2
        Me.lblHeight.Text = "Height"
        Me.lblHeight.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'ribbonSavingTab
        '
        Me.ribbonSavingTab.Alignment = System.Drawing.ContentAlignment.BottomLeft
        Me.ribbonSavingTab.CanFocus = True
        Me.ribbonSavingTab.Class = "TabItem"
        Me.ribbonSavingTab.ContentPanel.BackColor = System.Drawing.Color.Transparent
        Me.ribbonSavingTab.ContentPanel.CausesValidation = True
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.rseQuality)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.trbQuality)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.lblEstimated)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.lblQualityPerCent)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.lblQuality)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.pbChange)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.cmbChangeFormat)
        Me.ribbonSavingTab.ContentPanel.Controls.Add(Me.cbChangeFormat)
        Me.ribbonSavingTab.IsSelected = True
        Me.ribbonSavingTab.Margin = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.ribbonSavingTab.Name = "ribbonSavingTab"
        Me.ribbonSavingTab.StretchHorizontally = False
        Me.ribbonSavingTab.Text = "Save"
        '
        'rseQuality
        '
        Me.rseQuality.BackColor = System.Drawing.Color.White
        Me.rseQuality.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.rseQuality.Location = New System.Drawing.Point(256, 34)
        Me.rseQuality.Name = "rseQuality"
        Me.rseQuality.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.rseQuality.ShowBorder = True
        Me.rseQuality.Size = New System.Drawing.Size(42, 20)
        Me.rseQuality.TabIndex = 18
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
        Me.trbQuality.TabIndex = 17
        Me.trbQuality.TicksColor = System.Drawing.Color.Transparent
        Me.trbQuality.TickStyle = Telerik.WinControls.Enumerations.TickStyles.None
        Me.trbQuality.Value = 100
        '
        'lblEstimated
        '
        Me.lblEstimated.Location = New System.Drawing.Point(39, 60)
        Me.lblEstimated.Name = "lblEstimated"
        Me.lblEstimated.Size = New System.Drawing.Size(259, 20)
        Me.lblEstimated.TabIndex = 20
        Me.lblEstimated.Text = "Estimated file size: {Figure goes here}"
        '
        'lblQualityPerCent
        '
        Me.lblQualityPerCent.Location = New System.Drawing.Point(304, 36)
        Me.lblQualityPerCent.Name = "lblQualityPerCent"
        Me.lblQualityPerCent.Size = New System.Drawing.Size(38, 24)
        Me.lblQualityPerCent.TabIndex = 19
        Me.lblQualityPerCent.Text = "%"
        '
        'lblQuality
        '
        Me.lblQuality.Location = New System.Drawing.Point(39, 36)
        Me.lblQuality.Name = "lblQuality"
        Me.lblQuality.Size = New System.Drawing.Size(85, 24)
        Me.lblQuality.TabIndex = 16
        Me.lblQuality.Text = "Quality"
        '
        'pbChange
        '
        Me.pbChange.Image = CType(resources.GetObject("pbChange.Image"), System.Drawing.Image)
        Me.pbChange.Location = New System.Drawing.Point(11, 8)
        Me.pbChange.Name = "pbChange"
        Me.pbChange.Size = New System.Drawing.Size(22, 22)
        Me.pbChange.TabIndex = 21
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
        Me.cmbChangeFormat.Size = New System.Drawing.Size(57, 21)
        Me.cmbChangeFormat.TabIndex = 15
        '
        'cbChangeFormat
        '
        Me.cbChangeFormat.Location = New System.Drawing.Point(39, 12)
        Me.cbChangeFormat.Name = "cbChangeFormat"
        Me.cbChangeFormat.Size = New System.Drawing.Size(111, 18)
        Me.cbChangeFormat.TabIndex = 14
        Me.cbChangeFormat.Text = "Save as"
        '
        'pnlEdit
        '
        Me.pnlEdit.AutoSize = True
        Me.pnlEdit.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlEdit.Controls.Add(Me.btnCancel)
        Me.pnlEdit.Controls.Add(Me.btnSave)
        Me.pnlEdit.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnlEdit.Location = New System.Drawing.Point(0, 383)
        Me.pnlEdit.Name = "pnlEdit"
        Me.pnlEdit.Size = New System.Drawing.Size(784, 34)
        Me.pnlEdit.TabIndex = 2
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(705, 6)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Enabled = False
        Me.btnSave.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSave.Location = New System.Drawing.Point(579, 6)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(120, 23)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save group photo"
        Me.btnSave.UseVisualStyleBackColor = True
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
        'pnlImage
        '
        Me.pnlImage.AutoScroll = True
        Me.pnlImage.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.pnlImage.Controls.Add(Me.pbImage)
        Me.pnlImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImage.Location = New System.Drawing.Point(0, 122)
        Me.pnlImage.Name = "pnlImage"
        Me.pnlImage.Size = New System.Drawing.Size(784, 261)
        Me.pnlImage.TabIndex = 1
        '
        'frmBundlePhoto
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(254, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(784, 417)
        Me.Controls.Add(Me.pnlImage)
        Me.Controls.Add(Me.pnlEdit)
        Me.Controls.Add(Me.ribbon)
        Me.Controls.Add(Me.flpThumbnails)
        Me.Name = "frmBundlePhoto"
        Me.ShowIcon = False
        Me.Text = "Create Bundle Photo"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.ribbon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ribbon.ResumeLayout(False)
        Me.ribbonCreateTab.ContentPanel.ResumeLayout(False)
        Me.ribbonCreateTab.ContentPanel.PerformLayout()
        CType(Me.pbAuto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ribbonSavingTab.ContentPanel.ResumeLayout(False)
        Me.ribbonSavingTab.ContentPanel.PerformLayout()
        CType(Me.rseQuality, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.trbQuality, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbChange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEdit.ResumeLayout(False)
        CType(Me.pbImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlImage.ResumeLayout(False)
        Me.pnlImage.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flpThumbnails As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ribbon As Telerik.WinControls.UI.RadTabStrip
    Friend WithEvents ribbonCreateTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents pnlEdit As System.Windows.Forms.Panel
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents pbImage As System.Windows.Forms.PictureBox
    Friend WithEvents pnlImage As System.Windows.Forms.Panel
    Friend WithEvents lblBy As System.Windows.Forms.Label
    Friend WithEvents nudHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblWidth As System.Windows.Forms.Label
    Friend WithEvents lblHeight As System.Windows.Forms.Label
    Friend WithEvents pbAuto As System.Windows.Forms.PictureBox
    Friend WithEvents btnResizeReset As System.Windows.Forms.Button
    Friend WithEvents btnAuto As System.Windows.Forms.Button
    Friend WithEvents ribbonSavingTab As Telerik.WinControls.UI.TabItem
    Friend WithEvents rseQuality As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents trbQuality As Telerik.WinControls.UI.RadTrackBar
    Friend WithEvents lblEstimated As System.Windows.Forms.Label
    Friend WithEvents lblQualityPerCent As System.Windows.Forms.Label
    Friend WithEvents lblQuality As System.Windows.Forms.Label
    Friend WithEvents pbChange As System.Windows.Forms.PictureBox
    Friend WithEvents cmbChangeFormat As System.Windows.Forms.ComboBox
    Friend WithEvents cbChangeFormat As System.Windows.Forms.Label
End Class
