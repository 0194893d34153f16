''' <summary>
''' Shows a please-wait message in the system message-box font, naming the SQL server when the
''' constructor flag is true and the web service otherwise.
''' </summary>
Public Class frmTesting

	Public Sub New(ByVal isSql As Boolean)
		InitializeComponent()
        Font = SystemFonts.MessageBoxFont
        ' False selects the web service message.
        If (isSql) Then
			Label1.Text = "Testing connection to SQL server. Please wait..."
		Else
			Label1.Text = "Testing connection to web service. Please wait..."
		End If
	End Sub
End Class
