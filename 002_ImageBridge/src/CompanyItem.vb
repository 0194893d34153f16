''' <summary>
''' Pairs a company ID with its name; ToString returns only the name, so list controls display the
''' name.
''' </summary>
Structure CompanyItem
	Public ID As Integer
	Public Name As String

	Public Sub New(ByVal companyId As Integer, ByVal companyName As String)
		ID = companyId
		Name = companyName
	End Sub

	Public Overrides Function ToString() As String
		Return Name
	End Function
End Structure
