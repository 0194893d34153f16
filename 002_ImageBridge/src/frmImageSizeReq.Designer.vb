<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImageSizeReq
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
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnSave = New System.Windows.Forms.Button
        Me.gbGallery = New System.Windows.Forms.GroupBox
        Me.nudGalleryDPI = New System.Windows.Forms.NumericUpDown
        Me.nudGalleryHeight = New System.Windows.Forms.NumericUpDown
        Me.nudGalleryWidth = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblGallery = New System.Windows.Forms.Label
        Me.cbGallery = New System.Windows.Forms.CheckBox
        Me.gbMain = New System.Windows.Forms.GroupBox
        Me.nudMainDPI = New System.Windows.Forms.NumericUpDown
        Me.nudMainHeight = New System.Windows.Forms.NumericUpDown
        Me.nudMainWidth = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.cbMain = New System.Windows.Forms.CheckBox
        Me.gbSupplement = New System.Windows.Forms.GroupBox
        Me.nudSupplementDPI = New System.Windows.Forms.NumericUpDown
        Me.nudSupplementHeight = New System.Windows.Forms.NumericUpDown
        Me.nudSupplementWidth = New System.Windows.Forms.NumericUpDown
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cbSupplement = New System.Windows.Forms.CheckBox
        Me.cbAutoResize = New System.Windows.Forms.CheckBox
        Me.cbSquare = New System.Windows.Forms.CheckBox
        Me.gbGallery.SuspendLayout()
        CType(Me.nudGalleryDPI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudGalleryHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudGalleryWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbMain.SuspendLayout()
        CType(Me.nudMainDPI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMainHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudMainWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.gbSupplement.SuspendLayout()
        CType(Me.nudSupplementDPI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSupplementHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSupplementWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(315, 235)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Canc&el"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(234, 235)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 6
        Me.btnSave.Text = "Sa&ve"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'gbGallery
        '
        Me.gbGallery.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbGallery.Controls.Add(Me.nudGalleryDPI)
        Me.gbGallery.Controls.Add(Me.nudGalleryHeight)
        Me.gbGallery.Controls.Add(Me.nudGalleryWidth)
        Me.gbGallery.Controls.Add(Me.Label3)
        Me.gbGallery.Controls.Add(Me.Label1)
        Me.gbGallery.Controls.Add(Me.Label4)
        Me.gbGallery.Controls.Add(Me.Label2)
        Me.gbGallery.Controls.Add(Me.lblGallery)
        Me.gbGallery.Enabled = False
        Me.gbGallery.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbGallery.Location = New System.Drawing.Point(5, 9)
        Me.gbGallery.Name = "gbGallery"
        Me.gbGallery.Size = New System.Drawing.Size(384, 52)
        Me.gbGallery.TabIndex = 1
        Me.gbGallery.TabStop = False
        '
        'nudGalleryDPI
        '
        Me.nudGalleryDPI.Increment = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nudGalleryDPI.Location = New System.Drawing.Point(323, 22)
        Me.nudGalleryDPI.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudGalleryDPI.Minimum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nudGalleryDPI.Name = "nudGalleryDPI"
        Me.nudGalleryDPI.Size = New System.Drawing.Size(53, 20)
        Me.nudGalleryDPI.TabIndex = 7
        Me.nudGalleryDPI.Value = New Decimal(New Integer() {72, 0, 0, 0})
        '
        'nudGalleryHeight
        '
        Me.nudGalleryHeight.Location = New System.Drawing.Point(190, 22)
        Me.nudGalleryHeight.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudGalleryHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudGalleryHeight.Name = "nudGalleryHeight"
        Me.nudGalleryHeight.Size = New System.Drawing.Size(53, 20)
        Me.nudGalleryHeight.TabIndex = 4
        Me.nudGalleryHeight.Value = New Decimal(New Integer() {400, 0, 0, 0})
        '
        'nudGalleryWidth
        '
        Me.nudGalleryWidth.Location = New System.Drawing.Point(50, 22)
        Me.nudGalleryWidth.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudGalleryWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudGalleryWidth.Name = "nudGalleryWidth"
        Me.nudGalleryWidth.Size = New System.Drawing.Size(53, 20)
        Me.nudGalleryWidth.TabIndex = 1
        Me.nudGalleryWidth.Value = New Decimal(New Integer() {400, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label3.Location = New System.Drawing.Point(246, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 18)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "pixels"
        '
        'Label1
        '
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label1.Location = New System.Drawing.Point(106, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 18)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "pixels"
        '
        'Label4
        '
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label4.Location = New System.Drawing.Point(290, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 18)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "DPI:"
        '
        'Label2
        '
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label2.Location = New System.Drawing.Point(148, 24)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 18)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Height:"
        '
        'lblGallery
        '
        Me.lblGallery.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblGallery.Location = New System.Drawing.Point(8, 24)
        Me.lblGallery.Name = "lblGallery"
        Me.lblGallery.Size = New System.Drawing.Size(52, 18)
        Me.lblGallery.TabIndex = 0
        Me.lblGallery.Text = "Width:"
        '
        'cbGallery
        '
        Me.cbGallery.AutoSize = True
        Me.cbGallery.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbGallery.Location = New System.Drawing.Point(16, 9)
        Me.cbGallery.Name = "cbGallery"
        Me.cbGallery.Size = New System.Drawing.Size(96, 18)
        Me.cbGallery.TabIndex = 0
        Me.cbGallery.Text = "Gallery Image"
        Me.cbGallery.UseVisualStyleBackColor = False
        '
        'gbMain
        '
        Me.gbMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbMain.Controls.Add(Me.nudMainDPI)
        Me.gbMain.Controls.Add(Me.nudMainHeight)
        Me.gbMain.Controls.Add(Me.nudMainWidth)
        Me.gbMain.Controls.Add(Me.Label5)
        Me.gbMain.Controls.Add(Me.Label6)
        Me.gbMain.Controls.Add(Me.Label7)
        Me.gbMain.Controls.Add(Me.Label8)
        Me.gbMain.Controls.Add(Me.Label9)
        Me.gbMain.Enabled = False
        Me.gbMain.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbMain.Location = New System.Drawing.Point(5, 67)
        Me.gbMain.Name = "gbMain"
        Me.gbMain.Size = New System.Drawing.Size(384, 52)
        Me.gbMain.TabIndex = 3
        Me.gbMain.TabStop = False
        '
        'nudMainDPI
        '
        Me.nudMainDPI.Increment = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nudMainDPI.Location = New System.Drawing.Point(323, 22)
        Me.nudMainDPI.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudMainDPI.Minimum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nudMainDPI.Name = "nudMainDPI"
        Me.nudMainDPI.Size = New System.Drawing.Size(53, 20)
        Me.nudMainDPI.TabIndex = 7
        Me.nudMainDPI.Value = New Decimal(New Integer() {72, 0, 0, 0})
        '
        'nudMainHeight
        '
        Me.nudMainHeight.Location = New System.Drawing.Point(190, 22)
        Me.nudMainHeight.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudMainHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMainHeight.Name = "nudMainHeight"
        Me.nudMainHeight.Size = New System.Drawing.Size(53, 20)
        Me.nudMainHeight.TabIndex = 4
        Me.nudMainHeight.Value = New Decimal(New Integer() {400, 0, 0, 0})
        '
        'nudMainWidth
        '
        Me.nudMainWidth.Location = New System.Drawing.Point(50, 22)
        Me.nudMainWidth.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudMainWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMainWidth.Name = "nudMainWidth"
        Me.nudMainWidth.Size = New System.Drawing.Size(53, 20)
        Me.nudMainWidth.TabIndex = 1
        Me.nudMainWidth.Value = New Decimal(New Integer() {400, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label5.Location = New System.Drawing.Point(246, 24)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(41, 18)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "pixels"
        '
        'Label6
        '
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label6.Location = New System.Drawing.Point(106, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 18)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "pixels"
        '
        'Label7
        '
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label7.Location = New System.Drawing.Point(290, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(36, 18)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "DPI:"
        '
        'Label8
        '
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label8.Location = New System.Drawing.Point(148, 24)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(52, 18)
        Me.Label8.TabIndex = 3
        Me.Label8.Text = "Height:"
        '
        'Label9
        '
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label9.Location = New System.Drawing.Point(8, 24)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(52, 18)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Width:"
        '
        'cbMain
        '
        Me.cbMain.AutoSize = True
        Me.cbMain.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbMain.Location = New System.Drawing.Point(16, 67)
        Me.cbMain.Name = "cbMain"
        Me.cbMain.Size = New System.Drawing.Size(143, 18)
        Me.cbMain.TabIndex = 2
        Me.cbMain.Text = "Main Description Image"
        Me.cbMain.UseVisualStyleBackColor = False
        '
        'gbSupplement
        '
        Me.gbSupplement.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbSupplement.Controls.Add(Me.nudSupplementDPI)
        Me.gbSupplement.Controls.Add(Me.nudSupplementHeight)
        Me.gbSupplement.Controls.Add(Me.nudSupplementWidth)
        Me.gbSupplement.Controls.Add(Me.Label10)
        Me.gbSupplement.Controls.Add(Me.Label11)
        Me.gbSupplement.Controls.Add(Me.Label12)
        Me.gbSupplement.Controls.Add(Me.Label13)
        Me.gbSupplement.Controls.Add(Me.Label14)
        Me.gbSupplement.Enabled = False
        Me.gbSupplement.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbSupplement.Location = New System.Drawing.Point(5, 125)
        Me.gbSupplement.Name = "gbSupplement"
        Me.gbSupplement.Size = New System.Drawing.Size(384, 52)
        Me.gbSupplement.TabIndex = 5
        Me.gbSupplement.TabStop = False
        '
        'nudSupplementDPI
        '
        Me.nudSupplementDPI.Increment = New Decimal(New Integer() {8, 0, 0, 0})
        Me.nudSupplementDPI.Location = New System.Drawing.Point(323, 22)
        Me.nudSupplementDPI.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudSupplementDPI.Minimum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.nudSupplementDPI.Name = "nudSupplementDPI"
        Me.nudSupplementDPI.Size = New System.Drawing.Size(53, 20)
        Me.nudSupplementDPI.TabIndex = 7
        Me.nudSupplementDPI.Value = New Decimal(New Integer() {72, 0, 0, 0})
        '
        'nudSupplementHeight
        '
        Me.nudSupplementHeight.Location = New System.Drawing.Point(190, 22)
        Me.nudSupplementHeight.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudSupplementHeight.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSupplementHeight.Name = "nudSupplementHeight"
        Me.nudSupplementHeight.Size = New System.Drawing.Size(53, 20)
        Me.nudSupplementHeight.TabIndex = 4
        Me.nudSupplementHeight.Value = New Decimal(New Integer() {400, 0, 0, 0})
        '
        'nudSupplementWidth
        '
        Me.nudSupplementWidth.Location = New System.Drawing.Point(50, 22)
        Me.nudSupplementWidth.Maximum = New Decimal(New Integer() {30000, 0, 0, 0})
        Me.nudSupplementWidth.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSupplementWidth.Name = "nudSupplementWidth"
        Me.nudSupplementWidth.Size = New System.Drawing.Size(53, 20)
        Me.nudSupplementWidth.TabIndex = 1
        Me.nudSupplementWidth.Value = New Decimal(New Integer() {400, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label10.Location = New System.Drawing.Point(246, 24)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 18)
        Me.Label10.TabIndex = 5
        Me.Label10.Text = "pixels"
        '
        'Label11
        '
        Me.Label11.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label11.Location = New System.Drawing.Point(106, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 18)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "pixels"
        '
        'Label12
        '
        Me.Label12.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label12.Location = New System.Drawing.Point(290, 24)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(36, 18)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "DPI:"
        '
        'Label13
        '
        Me.Label13.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label13.Location = New System.Drawing.Point(148, 24)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(52, 18)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "Height:"
        '
        'Label14
        '
        Me.Label14.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Label14.Location = New System.Drawing.Point(8, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(52, 18)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Width:"
        '
        'cbSupplement
        '
        Me.cbSupplement.AutoSize = True
        Me.cbSupplement.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbSupplement.Location = New System.Drawing.Point(16, 125)
        Me.cbSupplement.Name = "cbSupplement"
        Me.cbSupplement.Size = New System.Drawing.Size(125, 18)
        Me.cbSupplement.TabIndex = 4
        Me.cbSupplement.Text = "Supplement Images"
        Me.cbSupplement.UseVisualStyleBackColor = False
        '
        'cbAutoResize
        '
        Me.cbAutoResize.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbAutoResize.Location = New System.Drawing.Point(16, 180)
        Me.cbAutoResize.Name = "cbAutoResize"
        Me.cbAutoResize.Size = New System.Drawing.Size(374, 24)
        Me.cbAutoResize.TabIndex = 8
        Me.cbAutoResize.Text = "Automatically resize images when moving from one box to another"
        Me.cbAutoResize.UseVisualStyleBackColor = True
        '
        'cbSquare
        '
        Me.cbSquare.AutoSize = True
        Me.cbSquare.Location = New System.Drawing.Point(16, 207)
        Me.cbSquare.Name = "cbSquare"
        Me.cbSquare.Size = New System.Drawing.Size(229, 17)
        Me.cbSquare.TabIndex = 9
        Me.cbSquare.Text = "Automatically resize images in a square box"
        Me.cbSquare.UseVisualStyleBackColor = True
        '
        'frmImageSizeReq
        '
        Me.AcceptButton = Me.btnSave
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(395, 264)
        Me.Controls.Add(Me.cbSquare)
        Me.Controls.Add(Me.cbSupplement)
        Me.Controls.Add(Me.cbMain)
        Me.Controls.Add(Me.cbGallery)
        Me.Controls.Add(Me.gbSupplement)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.gbMain)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.gbGallery)
        Me.Controls.Add(Me.cbAutoResize)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImageSizeReq"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Image Size Requirements"
        Me.gbGallery.ResumeLayout(False)
        CType(Me.nudGalleryDPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudGalleryHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudGalleryWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbMain.ResumeLayout(False)
        CType(Me.nudMainDPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMainHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudMainWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.gbSupplement.ResumeLayout(False)
        CType(Me.nudSupplementDPI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSupplementHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSupplementWidth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents gbGallery As System.Windows.Forms.GroupBox
    Friend WithEvents nudGalleryWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblGallery As System.Windows.Forms.Label
    Friend WithEvents cbGallery As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents nudGalleryDPI As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudGalleryHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents gbMain As System.Windows.Forms.GroupBox
    Friend WithEvents nudMainDPI As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMainHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudMainWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbMain As System.Windows.Forms.CheckBox
    Friend WithEvents gbSupplement As System.Windows.Forms.GroupBox
    Friend WithEvents nudSupplementDPI As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSupplementHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSupplementWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cbSupplement As System.Windows.Forms.CheckBox
    Friend WithEvents cbAutoResize As System.Windows.Forms.CheckBox
    Friend WithEvents cbSquare As System.Windows.Forms.CheckBox
End Class
