<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMigrate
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

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnImport As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents sfdSettings As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ofdSettings As System.Windows.Forms.OpenFileDialog

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnImport = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.sfdSettings = New System.Windows.Forms.SaveFileDialog()
        Me.ofdSettings = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 9)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(300, 32)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Export the settings to a file, or import them from a file exported on another computer."
        '
        'btnExport
        '
        Me.btnExport.Location = New System.Drawing.Point(12, 48)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(95, 23)
        Me.btnExport.TabIndex = 1
        Me.btnExport.Text = "&Export..."
        '
        'btnImport
        '
        Me.btnImport.Location = New System.Drawing.Point(113, 48)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(95, 23)
        Me.btnImport.TabIndex = 2
        Me.btnImport.Text = "&Import..."
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(237, 48)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'sfdSettings
        '
        Me.sfdSettings.DefaultExt = "xml"
        Me.sfdSettings.FileName = "ImageBridgeSettings.xml"
        Me.sfdSettings.Filter = "Settings (*.xml)|*.xml|All Files|*.*"
        '
        'ofdSettings
        '
        Me.ofdSettings.DefaultExt = "xml"
        Me.ofdSettings.Filter = "Settings (*.xml)|*.xml|All Files|*.*"
        '
        'frmMigrate
        '
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(324, 83)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMigrate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Import/Export Settings"
        Me.ResumeLayout(False)

    End Sub

End Class
