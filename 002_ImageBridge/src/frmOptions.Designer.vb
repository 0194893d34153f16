<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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

    Friend WithEvents gbBackEnd As System.Windows.Forms.GroupBox
    Friend WithEvents rbWebService As System.Windows.Forms.RadioButton
    Friend WithEvents rbMagento As System.Windows.Forms.RadioButton
    Friend WithEvents rbSqlServer As System.Windows.Forms.RadioButton
    Friend WithEvents lblWebServiceURL As System.Windows.Forms.Label
    Friend WithEvents tbWebServiceURL As System.Windows.Forms.TextBox
    Friend WithEvents lblTeamName As System.Windows.Forms.Label
    Friend WithEvents tbTeamName As System.Windows.Forms.TextBox
    Friend WithEvents lblUsername As System.Windows.Forms.Label
    Friend WithEvents tbUsername As System.Windows.Forms.TextBox
    Friend WithEvents lblPassword As System.Windows.Forms.Label
    Friend WithEvents tbPassword As System.Windows.Forms.TextBox
    Friend WithEvents lblConnectionString As System.Windows.Forms.Label
    Friend WithEvents tbConnectionString As System.Windows.Forms.TextBox
    Friend WithEvents lblWebBaseURL As System.Windows.Forms.Label
    Friend WithEvents tbWebBaseURL As System.Windows.Forms.TextBox
    Friend WithEvents lblWebImageRoot As System.Windows.Forms.Label
    Friend WithEvents tbWebImageRoot As System.Windows.Forms.TextBox
    Friend WithEvents lblSourcePath As System.Windows.Forms.Label
    Friend WithEvents tbSourcePath As System.Windows.Forms.TextBox
    Friend WithEvents btnSourcePath As System.Windows.Forms.Button
    Friend WithEvents lblDestinationPath As System.Windows.Forms.Label
    Friend WithEvents tbDestinationPath As System.Windows.Forms.TextBox
    Friend WithEvents btnDestinationPath As System.Windows.Forms.Button
    Friend WithEvents lblRecyclerPath As System.Windows.Forms.Label
    Friend WithEvents tbRecyclerPath As System.Windows.Forms.TextBox
    Friend WithEvents btnRecyclerPath As System.Windows.Forms.Button
    Friend WithEvents cbImagesDisabled As System.Windows.Forms.CheckBox
    Friend WithEvents cbFTPEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents btnFtp As System.Windows.Forms.Button
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents fbdFolder As System.Windows.Forms.FolderBrowserDialog

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbBackEnd = New System.Windows.Forms.GroupBox()
        Me.rbWebService = New System.Windows.Forms.RadioButton()
        Me.rbMagento = New System.Windows.Forms.RadioButton()
        Me.rbSqlServer = New System.Windows.Forms.RadioButton()
        Me.lblWebServiceURL = New System.Windows.Forms.Label()
        Me.tbWebServiceURL = New System.Windows.Forms.TextBox()
        Me.lblTeamName = New System.Windows.Forms.Label()
        Me.tbTeamName = New System.Windows.Forms.TextBox()
        Me.lblUsername = New System.Windows.Forms.Label()
        Me.tbUsername = New System.Windows.Forms.TextBox()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.tbPassword = New System.Windows.Forms.TextBox()
        Me.lblConnectionString = New System.Windows.Forms.Label()
        Me.tbConnectionString = New System.Windows.Forms.TextBox()
        Me.lblWebBaseURL = New System.Windows.Forms.Label()
        Me.tbWebBaseURL = New System.Windows.Forms.TextBox()
        Me.lblWebImageRoot = New System.Windows.Forms.Label()
        Me.tbWebImageRoot = New System.Windows.Forms.TextBox()
        Me.lblSourcePath = New System.Windows.Forms.Label()
        Me.tbSourcePath = New System.Windows.Forms.TextBox()
        Me.btnSourcePath = New System.Windows.Forms.Button()
        Me.lblDestinationPath = New System.Windows.Forms.Label()
        Me.tbDestinationPath = New System.Windows.Forms.TextBox()
        Me.btnDestinationPath = New System.Windows.Forms.Button()
        Me.lblRecyclerPath = New System.Windows.Forms.Label()
        Me.tbRecyclerPath = New System.Windows.Forms.TextBox()
        Me.btnRecyclerPath = New System.Windows.Forms.Button()
        Me.cbImagesDisabled = New System.Windows.Forms.CheckBox()
        Me.cbFTPEnabled = New System.Windows.Forms.CheckBox()
        Me.btnFtp = New System.Windows.Forms.Button()
        Me.btnTest = New System.Windows.Forms.Button()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.fbdFolder = New System.Windows.Forms.FolderBrowserDialog()
        Me.gbBackEnd.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbBackEnd
        '
        Me.gbBackEnd.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbBackEnd.Controls.Add(Me.rbWebService)
        Me.gbBackEnd.Controls.Add(Me.rbMagento)
        Me.gbBackEnd.Controls.Add(Me.rbSqlServer)
        Me.gbBackEnd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.gbBackEnd.Location = New System.Drawing.Point(8, 8)
        Me.gbBackEnd.Name = "gbBackEnd"
        Me.gbBackEnd.Size = New System.Drawing.Size(468, 48)
        Me.gbBackEnd.TabIndex = 1
        Me.gbBackEnd.TabStop = False
        Me.gbBackEnd.Text = "Back end"
        '
        'rbWebService
        '
        Me.rbWebService.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbWebService.Location = New System.Drawing.Point(12, 18)
        Me.rbWebService.Name = "rbWebService"
        Me.rbWebService.Size = New System.Drawing.Size(120, 22)
        Me.rbWebService.TabIndex = 0
        Me.rbWebService.Text = "Web service"
        '
        'rbMagento
        '
        Me.rbMagento.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbMagento.Location = New System.Drawing.Point(142, 18)
        Me.rbMagento.Name = "rbMagento"
        Me.rbMagento.Size = New System.Drawing.Size(120, 22)
        Me.rbMagento.TabIndex = 1
        Me.rbMagento.Text = "Magento"
        '
        'rbSqlServer
        '
        Me.rbSqlServer.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.rbSqlServer.Location = New System.Drawing.Point(272, 18)
        Me.rbSqlServer.Name = "rbSqlServer"
        Me.rbSqlServer.Size = New System.Drawing.Size(120, 22)
        Me.rbSqlServer.TabIndex = 2
        Me.rbSqlServer.Text = "SQL Server"
        '
        'lblWebServiceURL
        '
        Me.lblWebServiceURL.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblWebServiceURL.Location = New System.Drawing.Point(8, 70)
        Me.lblWebServiceURL.Name = "lblWebServiceURL"
        Me.lblWebServiceURL.Size = New System.Drawing.Size(128, 16)
        Me.lblWebServiceURL.TabIndex = 2
        Me.lblWebServiceURL.Text = "Web service URL:"
        '
        'tbWebServiceURL
        '
        Me.tbWebServiceURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbWebServiceURL.Location = New System.Drawing.Point(140, 66)
        Me.tbWebServiceURL.Name = "tbWebServiceURL"
        Me.tbWebServiceURL.Size = New System.Drawing.Size(336, 20)
        Me.tbWebServiceURL.TabIndex = 3
        '
        'lblTeamName
        '
        Me.lblTeamName.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblTeamName.Location = New System.Drawing.Point(8, 96)
        Me.lblTeamName.Name = "lblTeamName"
        Me.lblTeamName.Size = New System.Drawing.Size(128, 16)
        Me.lblTeamName.TabIndex = 4
        Me.lblTeamName.Text = "Team name:"
        '
        'tbTeamName
        '
        Me.tbTeamName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbTeamName.Location = New System.Drawing.Point(140, 92)
        Me.tbTeamName.Name = "tbTeamName"
        Me.tbTeamName.Size = New System.Drawing.Size(336, 20)
        Me.tbTeamName.TabIndex = 5
        '
        'lblUsername
        '
        Me.lblUsername.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblUsername.Location = New System.Drawing.Point(8, 122)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(128, 16)
        Me.lblUsername.TabIndex = 6
        Me.lblUsername.Text = "User name:"
        '
        'tbUsername
        '
        Me.tbUsername.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbUsername.Location = New System.Drawing.Point(140, 118)
        Me.tbUsername.Name = "tbUsername"
        Me.tbUsername.Size = New System.Drawing.Size(336, 20)
        Me.tbUsername.TabIndex = 7
        '
        'lblPassword
        '
        Me.lblPassword.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblPassword.Location = New System.Drawing.Point(8, 148)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(128, 16)
        Me.lblPassword.TabIndex = 8
        Me.lblPassword.Text = "Password:"
        '
        'tbPassword
        '
        Me.tbPassword.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbPassword.Location = New System.Drawing.Point(140, 144)
        Me.tbPassword.Name = "tbPassword"
        Me.tbPassword.Size = New System.Drawing.Size(336, 20)
        Me.tbPassword.TabIndex = 9
        Me.tbPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        '
        'lblConnectionString
        '
        Me.lblConnectionString.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblConnectionString.Location = New System.Drawing.Point(8, 174)
        Me.lblConnectionString.Name = "lblConnectionString"
        Me.lblConnectionString.Size = New System.Drawing.Size(128, 16)
        Me.lblConnectionString.TabIndex = 10
        Me.lblConnectionString.Text = "SQL connection string:"
        '
        'tbConnectionString
        '
        Me.tbConnectionString.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbConnectionString.Location = New System.Drawing.Point(140, 170)
        Me.tbConnectionString.Name = "tbConnectionString"
        Me.tbConnectionString.Size = New System.Drawing.Size(336, 20)
        Me.tbConnectionString.TabIndex = 11
        '
        'lblWebBaseURL
        '
        Me.lblWebBaseURL.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblWebBaseURL.Location = New System.Drawing.Point(8, 200)
        Me.lblWebBaseURL.Name = "lblWebBaseURL"
        Me.lblWebBaseURL.Size = New System.Drawing.Size(128, 16)
        Me.lblWebBaseURL.TabIndex = 12
        Me.lblWebBaseURL.Text = "Web base URL:"
        '
        'tbWebBaseURL
        '
        Me.tbWebBaseURL.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbWebBaseURL.Location = New System.Drawing.Point(140, 196)
        Me.tbWebBaseURL.Name = "tbWebBaseURL"
        Me.tbWebBaseURL.Size = New System.Drawing.Size(336, 20)
        Me.tbWebBaseURL.TabIndex = 13
        '
        'lblWebImageRoot
        '
        Me.lblWebImageRoot.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblWebImageRoot.Location = New System.Drawing.Point(8, 226)
        Me.lblWebImageRoot.Name = "lblWebImageRoot"
        Me.lblWebImageRoot.Size = New System.Drawing.Size(128, 16)
        Me.lblWebImageRoot.TabIndex = 14
        Me.lblWebImageRoot.Text = "Web image root:"
        '
        'tbWebImageRoot
        '
        Me.tbWebImageRoot.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbWebImageRoot.Location = New System.Drawing.Point(140, 222)
        Me.tbWebImageRoot.Name = "tbWebImageRoot"
        Me.tbWebImageRoot.Size = New System.Drawing.Size(336, 20)
        Me.tbWebImageRoot.TabIndex = 15
        '
        'lblSourcePath
        '
        Me.lblSourcePath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblSourcePath.Location = New System.Drawing.Point(8, 252)
        Me.lblSourcePath.Name = "lblSourcePath"
        Me.lblSourcePath.Size = New System.Drawing.Size(128, 16)
        Me.lblSourcePath.TabIndex = 16
        Me.lblSourcePath.Text = "Source folder:"
        '
        'tbSourcePath
        '
        Me.tbSourcePath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbSourcePath.Location = New System.Drawing.Point(140, 248)
        Me.tbSourcePath.Name = "tbSourcePath"
        Me.tbSourcePath.Size = New System.Drawing.Size(304, 20)
        Me.tbSourcePath.TabIndex = 17
        '
        'btnSourcePath
        '
        Me.btnSourcePath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSourcePath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnSourcePath.Location = New System.Drawing.Point(448, 247)
        Me.btnSourcePath.Name = "btnSourcePath"
        Me.btnSourcePath.Size = New System.Drawing.Size(28, 22)
        Me.btnSourcePath.TabIndex = 18
        Me.btnSourcePath.Text = "..."
        '
        'lblDestinationPath
        '
        Me.lblDestinationPath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblDestinationPath.Location = New System.Drawing.Point(8, 278)
        Me.lblDestinationPath.Name = "lblDestinationPath"
        Me.lblDestinationPath.Size = New System.Drawing.Size(128, 16)
        Me.lblDestinationPath.TabIndex = 19
        Me.lblDestinationPath.Text = "Destination folder:"
        '
        'tbDestinationPath
        '
        Me.tbDestinationPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbDestinationPath.Location = New System.Drawing.Point(140, 274)
        Me.tbDestinationPath.Name = "tbDestinationPath"
        Me.tbDestinationPath.Size = New System.Drawing.Size(304, 20)
        Me.tbDestinationPath.TabIndex = 20
        '
        'btnDestinationPath
        '
        Me.btnDestinationPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDestinationPath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDestinationPath.Location = New System.Drawing.Point(448, 273)
        Me.btnDestinationPath.Name = "btnDestinationPath"
        Me.btnDestinationPath.Size = New System.Drawing.Size(28, 22)
        Me.btnDestinationPath.TabIndex = 21
        Me.btnDestinationPath.Text = "..."
        '
        'lblRecyclerPath
        '
        Me.lblRecyclerPath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.lblRecyclerPath.Location = New System.Drawing.Point(8, 304)
        Me.lblRecyclerPath.Name = "lblRecyclerPath"
        Me.lblRecyclerPath.Size = New System.Drawing.Size(128, 16)
        Me.lblRecyclerPath.TabIndex = 22
        Me.lblRecyclerPath.Text = "Recycler folder:"
        '
        'tbRecyclerPath
        '
        Me.tbRecyclerPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbRecyclerPath.Location = New System.Drawing.Point(140, 300)
        Me.tbRecyclerPath.Name = "tbRecyclerPath"
        Me.tbRecyclerPath.Size = New System.Drawing.Size(304, 20)
        Me.tbRecyclerPath.TabIndex = 23
        '
        'btnRecyclerPath
        '
        Me.btnRecyclerPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRecyclerPath.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRecyclerPath.Location = New System.Drawing.Point(448, 299)
        Me.btnRecyclerPath.Name = "btnRecyclerPath"
        Me.btnRecyclerPath.Size = New System.Drawing.Size(28, 22)
        Me.btnRecyclerPath.TabIndex = 24
        Me.btnRecyclerPath.Text = "..."
        '
        'cbImagesDisabled
        '
        Me.cbImagesDisabled.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbImagesDisabled.Location = New System.Drawing.Point(8, 330)
        Me.cbImagesDisabled.Name = "cbImagesDisabled"
        Me.cbImagesDisabled.Size = New System.Drawing.Size(200, 24)
        Me.cbImagesDisabled.TabIndex = 25
        Me.cbImagesDisabled.Text = "Images disabled"
        '
        'cbFTPEnabled
        '
        Me.cbFTPEnabled.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.cbFTPEnabled.Location = New System.Drawing.Point(8, 358)
        Me.cbFTPEnabled.Name = "cbFTPEnabled"
        Me.cbFTPEnabled.Size = New System.Drawing.Size(128, 24)
        Me.cbFTPEnabled.TabIndex = 26
        Me.cbFTPEnabled.Text = "FTP enabled"
        '
        'btnFtp
        '
        Me.btnFtp.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnFtp.Location = New System.Drawing.Point(140, 358)
        Me.btnFtp.Name = "btnFtp"
        Me.btnFtp.Size = New System.Drawing.Size(110, 23)
        Me.btnFtp.TabIndex = 27
        Me.btnFtp.Text = "FTP Settings..."
        '
        'btnTest
        '
        Me.btnTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTest.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnTest.Location = New System.Drawing.Point(8, 402)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(110, 23)
        Me.btnTest.TabIndex = 28
        Me.btnTest.Text = "Test Connection"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Location = New System.Drawing.Point(320, 402)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 29
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(401, 402)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 30
        Me.btnCancel.Text = "Cancel"
        '
        'fbdFolder
        '
        Me.fbdFolder.Description = "Choose a folder."
        '
        'frmOptions
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(484, 433)
        Me.Controls.Add(Me.gbBackEnd)
        Me.Controls.Add(Me.lblWebServiceURL)
        Me.Controls.Add(Me.tbWebServiceURL)
        Me.Controls.Add(Me.lblTeamName)
        Me.Controls.Add(Me.tbTeamName)
        Me.Controls.Add(Me.lblUsername)
        Me.Controls.Add(Me.tbUsername)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.tbPassword)
        Me.Controls.Add(Me.lblConnectionString)
        Me.Controls.Add(Me.tbConnectionString)
        Me.Controls.Add(Me.lblWebBaseURL)
        Me.Controls.Add(Me.tbWebBaseURL)
        Me.Controls.Add(Me.lblWebImageRoot)
        Me.Controls.Add(Me.tbWebImageRoot)
        Me.Controls.Add(Me.lblSourcePath)
        Me.Controls.Add(Me.tbSourcePath)
        Me.Controls.Add(Me.btnSourcePath)
        Me.Controls.Add(Me.lblDestinationPath)
        Me.Controls.Add(Me.tbDestinationPath)
        Me.Controls.Add(Me.btnDestinationPath)
        Me.Controls.Add(Me.lblRecyclerPath)
        Me.Controls.Add(Me.tbRecyclerPath)
        Me.Controls.Add(Me.btnRecyclerPath)
        Me.Controls.Add(Me.cbImagesDisabled)
        Me.Controls.Add(Me.cbFTPEnabled)
        Me.Controls.Add(Me.btnFtp)
        Me.Controls.Add(Me.btnTest)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        Me.gbBackEnd.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
