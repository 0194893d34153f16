' Keeps one store session for the whole program. Session logs in on its first read, using Url and
' the configured username and password, and later reads reuse the cached value. Clear empties the
' cache and logs in again immediately.
Imports ShipBridge.Magento

Class Magento
    Private Shared CachedSession As String = String.Empty

    ''' <summary>
    ''' The store that Session logs in to: the WebServiceURL option, else MAGENTO_URL, else the built-in address.
    ''' </summary>
    Public Shared ReadOnly Property Url As String
        Get
            If Not String.IsNullOrEmpty(frmOptions.GetWebServiceURL()) Then Return frmOptions.GetWebServiceURL()
            Return If(Environment.GetEnvironmentVariable("MAGENTO_URL"), "http://store.example/api/xmlrpc")
        End Get
    End Property

    Public Shared Sub Clear()
        CachedSession = String.Empty
        ' Reading Session here forces a new login right away, because the cache was just emptied.
        CachedSession = Session
    End Sub

    Public Shared ReadOnly Property Session() As String
        Get
            ' An empty cache triggers a login, and so does a login that returned nothing; either
            ' way the next read tries again.
            If String.IsNullOrEmpty(CachedSession) Then
                CachedSession = ShipBridge.Magento.Connection.Login(Url, frmOptions.GetBRSUsername(), _
                        frmOptions.GetBRSPassword())
            End If
            Return CachedSession
        End Get
    End Property
End Class
