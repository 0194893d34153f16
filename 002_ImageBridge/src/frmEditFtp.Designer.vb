<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditFtp
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents tbLocation As System.Windows.Forms.TextBox
    Friend WithEvents tbUN As System.Windows.Forms.TextBox
    Friend WithEvents tbPW As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents lblLoc As System.Windows.Forms.Label
    Friend WithEvents lblUN As System.Windows.Forms.Label
    Friend WithEvents lblPW As System.Windows.Forms.Label
    Friend WithEvents cbPassive As System.Windows.Forms.CheckBox
    Friend WithEvents lblRD As System.Windows.Forms.Label
    Friend WithEvents tbRemoteDir As System.Windows.Forms.TextBox
    Friend WithEvents lblSP As System.Windows.Forms.Label
    Friend WithEvents nudPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblTimeout As System.Windows.Forms.Label
    Friend WithEvents nudTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnTest As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblLoc = New System.Windows.Forms.Label()
        Me.lblUN = New System.Windows.Forms.Label()
        Me.lblPW = New System.Windows.Forms.Label()
        Me.tbLocation = New System.Windows.Forms.TextBox()
        Me.tbUN = New System.Windows.Forms.TextBox()
        Me.tbPW = New System.Windows.Forms.TextBox()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.cbPassive = New System.Windows.Forms.CheckBox()
        Me.lblRD = New System.Windows.Forms.Label()
        Me.tbRemoteDir = New System.Windows.Forms.TextBox()
        Me.lblSP = New System.Windows.Forms.Label()
        Me.nudPort = New System.Windows.Forms.NumericUpDown()
        Me.lblTimeout = New System.Windows.Forms.Label()
        Me.nudTimeout = New System.Windows.Forms.NumericUpDown()
        Me.btnTest = New System.Windows.Forms.Button()
        CType(Me.nudPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLoc
        '
        Me.lblLoc.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblLoc.Location = New System.Drawing.Point(8, 9)
        Me.lblLoc.Name = "lblLoc"
        Me.lblLoc.Size = New System.Drawing.Size(112, 16)
        Me.lblLoc.TabIndex = 0
        Me.lblLoc.Text = "FTP Location:"
        '
        'lblUN
        '
        Me.lblUN.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblUN.Location = New System.Drawing.Point(8, 33)
        Me.lblUN.Name = "lblUN"
        Me.lblUN.Size = New System.Drawing.Size(112, 16)
        Me.lblUN.TabIndex = 0
        Me.lblUN.Text = "User Name:"
        '
        'lblPW
        '
        Me.lblPW.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPW.Location = New System.Drawing.Point(8, 57)
        Me.lblPW.Name = "lblPW"
        Me.lblPW.Size = New System.Drawing.Size(112, 16)
        Me.lblPW.TabIndex = 0
        Me.lblPW.Text = "Password:"
        '
        'tbLocation
        '
        Me.tbLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbLocation.Location = New System.Drawing.Point(128, 5)
        Me.tbLocation.Name = "tbLocation"
        Me.tbLocation.Size = New System.Drawing.Size(288, 20)
        Me.tbLocation.TabIndex = 2
        '
        'tbUN
        '
        Me.tbUN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbUN.Location = New System.Drawing.Point(128, 29)
        Me.tbUN.Name = "tbUN"
        Me.tbUN.Size = New System.Drawing.Size(112, 20)
        Me.tbUN.TabIndex = 3
        '
        'tbPW
        '
        Me.tbPW.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPW.Location = New System.Drawing.Point(128, 53)
        Me.tbPW.Name = "tbPW"
        Me.tbPW.Size = New System.Drawing.Size(112, 20)
        Me.tbPW.TabIndex = 4
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(344, 156)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 10
        Me.btnCancel.Text = "Cancel"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(264, 156)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 9
        Me.btnOk.Text = "Save"
        '
        'cbPassive
        '
        Me.cbPassive.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbPassive.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbPassive.Location = New System.Drawing.Point(11, 156)
        Me.cbPassive.Name = "cbPassive"
        Me.cbPassive.Size = New System.Drawing.Size(104, 24)
        Me.cbPassive.TabIndex = 8
        Me.cbPassive.Text = "Passive Mode"
        '
        'lblRD
        '
        Me.lblRD.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRD.Location = New System.Drawing.Point(8, 81)
        Me.lblRD.Name = "lblRD"
        Me.lblRD.Size = New System.Drawing.Size(112, 16)
        Me.lblRD.TabIndex = 0
        Me.lblRD.Text = "Remote Directory:"
        '
        'tbRemoteDir
        '
        Me.tbRemoteDir.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRemoteDir.Location = New System.Drawing.Point(128, 77)
        Me.tbRemoteDir.Name = "tbRemoteDir"
        Me.tbRemoteDir.Size = New System.Drawing.Size(208, 20)
        Me.tbRemoteDir.TabIndex = 5
        '
        'lblSP
        '
        Me.lblSP.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSP.Location = New System.Drawing.Point(8, 105)
        Me.lblSP.Name = "lblSP"
        Me.lblSP.Size = New System.Drawing.Size(112, 16)
        Me.lblSP.TabIndex = 0
        Me.lblSP.Text = "Server Port:"
        '
        'nudPort
        '
        Me.nudPort.Location = New System.Drawing.Point(128, 101)
        Me.nudPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.nudPort.Name = "nudPort"
        Me.nudPort.Size = New System.Drawing.Size(80, 20)
        Me.nudPort.TabIndex = 6
        Me.nudPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudPort.Value = New Decimal(New Integer() {21, 0, 0, 0})
        '
        'lblTimeout
        '
        Me.lblTimeout.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTimeout.Location = New System.Drawing.Point(8, 129)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(112, 16)
        Me.lblTimeout.TabIndex = 0
        Me.lblTimeout.Text = "Timeout (ms):"
        '
        'nudTimeout
        '
        Me.nudTimeout.Increment = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.nudTimeout.Location = New System.Drawing.Point(128, 125)
        Me.nudTimeout.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.nudTimeout.Name = "nudTimeout"
        Me.nudTimeout.Size = New System.Drawing.Size(80, 20)
        Me.nudTimeout.TabIndex = 7
        Me.nudTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudTimeout.ThousandsSeparator = True
        Me.nudTimeout.Value = New Decimal(New Integer() {30000, 0, 0, 0})
        '
        'btnTest
        '
        Me.btnTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTest.Location = New System.Drawing.Point(344, 124)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(75, 23)
        Me.btnTest.TabIndex = 11
        Me.btnTest.Text = "Test"
        Me.btnTest.UseVisualStyleBackColor = True
        '
        'frmEditFtp
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(426, 188)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.nudPort)
        Me.Controls.Add(Me.cbPassive)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.tbLocation)
        Me.Controls.Add(Me.tbUN)
        Me.Controls.Add(Me.tbPW)
        Me.Controls.Add(Me.lblLoc)
        Me.Controls.Add(Me.lblUN)
        Me.Controls.Add(Me.lblPW)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.lblRD)
        Me.Controls.Add(Me.tbRemoteDir)
        Me.Controls.Add(Me.lblSP)
        Me.Controls.Add(Me.lblTimeout)
        Me.Controls.Add(Me.nudTimeout)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmEditFtp"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit FTP Server"
        CType(Me.nudPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
