<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDownloading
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

    Friend WithEvents lblDownloading As System.Windows.Forms.Label
    Friend WithEvents pbDownloading As System.Windows.Forms.ProgressBar

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDownloading = New System.Windows.Forms.Label()
        Me.pbDownloading = New System.Windows.Forms.ProgressBar()
        Me.SuspendLayout()
        '
        'lblDownloading
        '
        Me.lblDownloading.Location = New System.Drawing.Point(4, 4)
        Me.lblDownloading.Name = "lblDownloading"
        Me.lblDownloading.Size = New System.Drawing.Size(298, 16)
        Me.lblDownloading.TabIndex = 0
        Me.lblDownloading.Text = "Downloading image, please wait..."
        Me.lblDownloading.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'pbDownloading
        '
        Me.pbDownloading.Location = New System.Drawing.Point(4, 22)
        Me.pbDownloading.Name = "pbDownloading"
        Me.pbDownloading.Size = New System.Drawing.Size(298, 18)
        Me.pbDownloading.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.pbDownloading.TabIndex = 1
        '
        'frmDownloading
        '
        Me.ClientSize = New System.Drawing.Size(306, 44)
        Me.ControlBox = False
        Me.Controls.Add(Me.pbDownloading)
        Me.Controls.Add(Me.lblDownloading)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "frmDownloading"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please wait..."
        Me.ResumeLayout(False)

    End Sub

End Class
