''' <summary>
''' Extended list view styles for the thumbnail lists.
''' </summary>
Public Class LVHelper
    Public Shared Sub SetExStyles(ByVal lv As ListView)
        Throw New NotImplementedException() ' TODO(issue 8)
    End Sub
End Class
