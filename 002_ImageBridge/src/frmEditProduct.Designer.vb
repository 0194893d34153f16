<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditProduct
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

    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents tbName As System.Windows.Forms.TextBox
    Friend WithEvents lblPrice As System.Windows.Forms.Label
    Friend WithEvents nudPrice As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblShortDescription As System.Windows.Forms.Label
    Friend WithEvents tbShortDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblLongDescription As System.Windows.Forms.Label
    Friend WithEvents tbLongDescription As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblName = New System.Windows.Forms.Label()
        Me.tbName = New System.Windows.Forms.TextBox()
        Me.lblPrice = New System.Windows.Forms.Label()
        Me.nudPrice = New System.Windows.Forms.NumericUpDown()
        Me.lblShortDescription = New System.Windows.Forms.Label()
        Me.tbShortDescription = New System.Windows.Forms.TextBox()
        Me.lblLongDescription = New System.Windows.Forms.Label()
        Me.tbLongDescription = New System.Windows.Forms.TextBox()
        Me.btnSave = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.nudPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblName
        '
        Me.lblName.Location = New System.Drawing.Point(8, 11)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(100, 20)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Product name:"
        '
        'tbName
        '
        Me.tbName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbName.Location = New System.Drawing.Point(112, 8)
        Me.tbName.Name = "tbName"
        Me.tbName.Size = New System.Drawing.Size(360, 20)
        Me.tbName.TabIndex = 1
        '
        'lblPrice
        '
        Me.lblPrice.Location = New System.Drawing.Point(8, 37)
        Me.lblPrice.Name = "lblPrice"
        Me.lblPrice.Size = New System.Drawing.Size(100, 20)
        Me.lblPrice.TabIndex = 2
        Me.lblPrice.Text = "List price:"
        '
        'nudPrice
        '
        Me.nudPrice.DecimalPlaces = 2
        Me.nudPrice.Location = New System.Drawing.Point(112, 34)
        Me.nudPrice.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.nudPrice.Name = "nudPrice"
        Me.nudPrice.Size = New System.Drawing.Size(120, 20)
        Me.nudPrice.TabIndex = 3
        Me.nudPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblShortDescription
        '
        Me.lblShortDescription.Location = New System.Drawing.Point(8, 63)
        Me.lblShortDescription.Name = "lblShortDescription"
        Me.lblShortDescription.Size = New System.Drawing.Size(100, 20)
        Me.lblShortDescription.TabIndex = 4
        Me.lblShortDescription.Text = "Short description:"
        '
        'tbShortDescription
        '
        Me.tbShortDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbShortDescription.Location = New System.Drawing.Point(112, 60)
        Me.tbShortDescription.Multiline = True
        Me.tbShortDescription.Name = "tbShortDescription"
        Me.tbShortDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbShortDescription.Size = New System.Drawing.Size(360, 50)
        Me.tbShortDescription.TabIndex = 5
        '
        'lblLongDescription
        '
        Me.lblLongDescription.Location = New System.Drawing.Point(8, 119)
        Me.lblLongDescription.Name = "lblLongDescription"
        Me.lblLongDescription.Size = New System.Drawing.Size(100, 20)
        Me.lblLongDescription.TabIndex = 6
        Me.lblLongDescription.Text = "Long description:"
        '
        'tbLongDescription
        '
        Me.tbLongDescription.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbLongDescription.Location = New System.Drawing.Point(112, 116)
        Me.tbLongDescription.Multiline = True
        Me.tbLongDescription.Name = "tbLongDescription"
        Me.tbLongDescription.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.tbLongDescription.Size = New System.Drawing.Size(360, 150)
        Me.tbLongDescription.TabIndex = 7
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(316, 276)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 8
        Me.btnSave.Text = "&Save"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(397, 276)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 9
        Me.btnCancel.Text = "Cancel"
        '
        'frmEditProduct
        '
        Me.AcceptButton = Me.btnSave
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(480, 307)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.tbName)
        Me.Controls.Add(Me.lblPrice)
        Me.Controls.Add(Me.nudPrice)
        Me.Controls.Add(Me.lblShortDescription)
        Me.Controls.Add(Me.tbShortDescription)
        Me.Controls.Add(Me.lblLongDescription)
        Me.Controls.Add(Me.tbLongDescription)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.MinimumSize = New System.Drawing.Size(400, 300)
        Me.Name = "frmEditProduct"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me.nudPrice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
