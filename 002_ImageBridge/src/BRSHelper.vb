''' <summary>
''' The product web service: its client, the signed-in user's information, and helpers for its
''' answers.
''' </summary>
Public Module BRSHelper

    ''' <summary>
    ''' A client for the configured web service; the caller disposes it.
    ''' </summary>
    Public Function GetWebService() As SCOrdersWebService.SCService
        Throw New NotImplementedException() ' TODO(issue 6)
    End Function

    ''' <summary>
    ''' The readable part of a SOAP fault's message.
    ''' </summary>
    Public Function CleanUpSoapError(ByVal message As String) As String
        Throw New NotImplementedException() ' TODO(issue 6)
    End Function

    Public Function GetTeamNameFromWebServiceURL(ByVal url As String) As String
        Throw New NotImplementedException() ' TODO(issue 6)
    End Function

    Public Function GetCompanyName(ByVal companyId As Integer) As String
        Throw New NotImplementedException() ' TODO(issue 6)
    End Function

    ''' <summary>
    ''' The address to open for a search result: Google and MSN entries are "thumbnail:full",
    ''' a Flickr entry is one address.
    ''' </summary>
    Public Function ExtractUrl(ByVal entry As String, ByVal type As ThumbnailListView.SearchEngineType) As String
        Throw New NotImplementedException() ' TODO(issue 6)
    End Function

    Public ReadOnly Property SupportsKits() As Boolean
        Get
            Throw New NotImplementedException() ' TODO(issue 6)
        End Get
    End Property

    Public ReadOnly Property SupportsCompanyImages() As Boolean
        Get
            Throw New NotImplementedException() ' TODO(issue 6)
        End Get
    End Property

    Public ReadOnly Property HasUserInfo() As Boolean
        Get
            Throw New NotImplementedException() ' TODO(issue 6)
        End Get
    End Property

    Public ReadOnly Property UserInfo() As SCOrdersWebService.UserInfo
        Get
            Throw New NotImplementedException() ' TODO(issue 6)
        End Get
    End Property
End Module
