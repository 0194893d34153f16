''' <summary>
''' Holds a list of results, each carrying two URL strings, url and tbUrl.
''' </summary>
Public Class GoogleImages
    Public Property results As List(Of GoogleImageResult)
End Class

Public Class GoogleImageResult
    Public Property url As String
    Public Property tbUrl As String
End Class
