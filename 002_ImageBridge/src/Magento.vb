Imports ShipBridge.Magento

Class Magento
    Private Shared CachedSession As String = String.Empty
    Public Shared Url As String = "http://store.example/api/xmlrpc"

    ''' <summary>
    ''' Logs in again at once rather than waiting for the next use of Session.
    ''' </summary>
    Public Shared Sub Clear()
        CachedSession = String.Empty
        CachedSession = Session
    End Sub

    Public Shared ReadOnly Property Session() As String
        Get
            ' Logs in only when nothing is cached; later calls reuse the same session.
            If String.IsNullOrEmpty(CachedSession) Then
                CachedSession = ShipBridge.Magento.Connection.Login(frmOptions.GetWebServiceURL(), frmOptions.GetBRSUsername(), _
                        frmOptions.GetBRSPassword())
            End If
            Return CachedSession
        End Get
    End Property
End Class
