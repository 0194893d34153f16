<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TwoFactorAuthentication
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.rtbOne = New System.Windows.Forms.RichTextBox()
        Me.rtbFour = New System.Windows.Forms.RichTextBox()
        Me.rtbFive = New System.Windows.Forms.RichTextBox()
        Me.rtbSix = New System.Windows.Forms.RichTextBox()
        Me.rtbThree = New System.Windows.Forms.RichTextBox()
        Me.rtbTwo = New System.Windows.Forms.RichTextBox()
        Me.lblTwoFactorAuthTitle = New System.Windows.Forms.Label()
        Me.lblCheckMFAType = New System.Windows.Forms.Label()
        Me.btnVerifyMFA = New System.Windows.Forms.Button()
        Me.btnResendMFA = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'rtbOne
        '
        Me.rtbOne.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbOne.Location = New System.Drawing.Point(152, 150)
        Me.rtbOne.MaxLength = 1
        Me.rtbOne.Multiline = False
        Me.rtbOne.Name = "rtbOne"
        Me.rtbOne.Size = New System.Drawing.Size(48, 48)
        Me.rtbOne.TabIndex = 0
        Me.rtbOne.Text = ""
        '
        'rtbFour
        '
        Me.rtbFour.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbFour.Location = New System.Drawing.Point(364, 150)
        Me.rtbFour.MaxLength = 1
        Me.rtbFour.Multiline = False
        Me.rtbFour.Name = "rtbFour"
        Me.rtbFour.Size = New System.Drawing.Size(48, 48)
        Me.rtbFour.TabIndex = 3
        Me.rtbFour.Text = ""
        '
        'rtbFive
        '
        Me.rtbFive.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbFive.Location = New System.Drawing.Point(433, 150)
        Me.rtbFive.MaxLength = 1
        Me.rtbFive.Multiline = False
        Me.rtbFive.Name = "rtbFive"
        Me.rtbFive.Size = New System.Drawing.Size(48, 48)
        Me.rtbFive.TabIndex = 4
        Me.rtbFive.Text = ""
        '
        'rtbSix
        '
        Me.rtbSix.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbSix.Location = New System.Drawing.Point(499, 150)
        Me.rtbSix.MaxLength = 1
        Me.rtbSix.Multiline = False
        Me.rtbSix.Name = "rtbSix"
        Me.rtbSix.Size = New System.Drawing.Size(48, 48)
        Me.rtbSix.TabIndex = 5
        Me.rtbSix.Text = ""
        '
        'rtbThree
        '
        Me.rtbThree.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbThree.Location = New System.Drawing.Point(295, 150)
        Me.rtbThree.MaxLength = 1
        Me.rtbThree.Multiline = False
        Me.rtbThree.Name = "rtbThree"
        Me.rtbThree.Size = New System.Drawing.Size(48, 48)
        Me.rtbThree.TabIndex = 2
        Me.rtbThree.Text = ""
        '
        'rtbTwo
        '
        Me.rtbTwo.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTwo.Location = New System.Drawing.Point(220, 150)
        Me.rtbTwo.MaxLength = 1
        Me.rtbTwo.Multiline = False
        Me.rtbTwo.Name = "rtbTwo"
        Me.rtbTwo.Size = New System.Drawing.Size(48, 48)
        Me.rtbTwo.TabIndex = 1
        Me.rtbTwo.Text = ""
        '
        'lblTwoFactorAuthTitle
        '
        Me.lblTwoFactorAuthTitle.AutoSize = True
        Me.lblTwoFactorAuthTitle.Font = New System.Drawing.Font("Segoe UI", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTwoFactorAuthTitle.Location = New System.Drawing.Point(83, 23)
        Me.lblTwoFactorAuthTitle.Name = "lblTwoFactorAuthTitle"
        Me.lblTwoFactorAuthTitle.Size = New System.Drawing.Size(552, 65)
        Me.lblTwoFactorAuthTitle.TabIndex = 6
        Me.lblTwoFactorAuthTitle.Text = "Sign in to your account"
        '
        'lblCheckMFAType
        '
        Me.lblCheckMFAType.AutoSize = True
        Me.lblCheckMFAType.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCheckMFAType.Location = New System.Drawing.Point(203, 104)
        Me.lblCheckMFAType.Name = "lblCheckMFAType"
        Me.lblCheckMFAType.Size = New System.Drawing.Size(291, 24)
        Me.lblCheckMFAType.TabIndex = 7
        Me.lblCheckMFAType.Text = "Enter the 6-digit code sent to your"
        '
        'btnVerifyMFA
        '
        Me.btnVerifyMFA.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVerifyMFA.Location = New System.Drawing.Point(251, 227)
        Me.btnVerifyMFA.Name = "btnVerifyMFA"
        Me.btnVerifyMFA.Size = New System.Drawing.Size(180, 48)
        Me.btnVerifyMFA.TabIndex = 8
        Me.btnVerifyMFA.Text = "VERIFY"
        Me.btnVerifyMFA.UseVisualStyleBackColor = True
        '
        'btnResendMFA
        '
        Me.btnResendMFA.BackColor = System.Drawing.SystemColors.Menu
        Me.btnResendMFA.Enabled = False
        Me.btnResendMFA.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.btnResendMFA.Location = New System.Drawing.Point(436, 292)
        Me.btnResendMFA.Name = "btnResendMFA"
        Me.btnResendMFA.Size = New System.Drawing.Size(111, 23)
        Me.btnResendMFA.TabIndex = 9
        Me.btnResendMFA.Text = "Resend code"
        Me.btnResendMFA.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(228, 297)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(201, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Button available in {countdown} seconds"
        '
        'TwoFactorAuthentication
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(684, 369)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnResendMFA)
        Me.Controls.Add(Me.btnVerifyMFA)
        Me.Controls.Add(Me.lblCheckMFAType)
        Me.Controls.Add(Me.lblTwoFactorAuthTitle)
        Me.Controls.Add(Me.rtbTwo)
        Me.Controls.Add(Me.rtbThree)
        Me.Controls.Add(Me.rtbSix)
        Me.Controls.Add(Me.rtbFive)
        Me.Controls.Add(Me.rtbFour)
        Me.Controls.Add(Me.rtbOne)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TwoFactorAuthentication"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Two-Factor Authentication"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents rtbOne As RichTextBox
    Friend WithEvents rtbFour As RichTextBox
    Friend WithEvents rtbFive As RichTextBox
    Friend WithEvents rtbSix As RichTextBox
    Friend WithEvents rtbThree As RichTextBox
    Friend WithEvents rtbTwo As RichTextBox
    Friend WithEvents lblTwoFactorAuthTitle As Label
    Friend WithEvents lblCheckMFAType As Label
    Friend WithEvents btnVerifyMFA As Button
    Friend WithEvents btnResendMFA As Button
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Label1 As Label
End Class
