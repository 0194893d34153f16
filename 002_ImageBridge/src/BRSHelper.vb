''' <summary>
''' The product web service: its client, the signed-in user's information, and helpers for its
''' answers.
''' </summary>
Public Module BRSHelper

    Private ReadOnly userInfoLock As New Object
    Private _userInfo As SCOrdersWebService.UserInfo
    ''' <summary>
    ''' The sign-in (service URL, team, user, password) _userInfo was read with; other options read it again.
    ''' </summary>
    Private _userInfoKey As String

    ''' <summary>
    ''' A client for the configured web service; the caller disposes it.
    ''' </summary>
    Public Function GetWebService() As SCOrdersWebService.SCService
        Dim ws As New SCOrdersWebService.SCService()
        Dim teamName As String = frmOptions.GetTeamName()
        If String.IsNullOrEmpty(teamName) Then teamName = GetTeamNameFromWebServiceURL(ws.Url)
        ws.AuthHeaderValue = New SCOrdersWebService.AuthHeader With {.TeamName = teamName, .UserName = frmOptions.GetBRSUsername(),
                                                                     .Password = frmOptions.GetBRSPassword(), .InstanceID = frmOptions.GetValue("MFAID")}
        Return ws
    End Function

    ''' <summary>
    ''' The readable part of a SOAP fault's message (or of the exception's ToString): without the
    ''' exception type, the server's "unable to process" preamble and the indented "at ..." stack trace lines.
    ''' </summary>
    Public Function CleanUpSoapError(ByVal message As String) As String
        message = message.Replace("System.Web.Services.Protocols.SoapException: ", "").Replace("Server was unable to process request. ---> ", "")
        Dim lines = message.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None).Where(Function(line) Not (line.StartsWith(" ") AndAlso line.TrimStart().StartsWith("at ")))
        Return String.Join(vbCrLf, lines).Trim()
    End Function

    ''' <summary>
    ''' The team a service address belongs to: the first label of its host name, e.g. "demo" for
    ''' https://demo.example.com/SCService.asmx; empty for an IP address or an unreadable URL.
    ''' </summary>
    Public Function GetTeamNameFromWebServiceURL(ByVal url As String) As String
        Dim uri As Uri = Nothing
        If Not System.Uri.TryCreate(url, UriKind.Absolute, uri) OrElse uri.HostNameType <> UriHostNameType.Dns Then Return String.Empty
        Return uri.Host.Split("."c)(0)
    End Function

    ''' <summary>
    ''' The name of one of the user's companies; empty when it is not one of them.
    ''' </summary>
    Public Function GetCompanyName(ByVal companyId As Integer) As String
        If Not HasUserInfo OrElse UserInfo.Companies Is Nothing Then Return String.Empty
        Dim index As Integer = Array.IndexOf(UserInfo.Companies.Keys, companyId)
        Return If(index < 0, String.Empty, UserInfo.Companies.Values(index))
    End Function

    ''' <summary>
    ''' The address to open for a search result: Google and MSN entries are "thumbnail:full" (both
    ''' absolute URLs, so the full one starts at the ':' before its scheme), a Flickr entry is one address.
    ''' </summary>
    Public Function ExtractUrl(ByVal entry As String, ByVal type As ThumbnailListView.SearchEngineType) As String
        If type = ThumbnailListView.SearchEngineType.Flickr Then Return entry
        Dim separator As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(entry, ":(?=https?://)", Text.RegularExpressions.RegexOptions.IgnoreCase)
        Return If(separator.Success, entry.Substring(separator.Index + 1), entry)
    End Function

    ''' <summary>
    ''' The thumbnail's address of a search result: the part of the entry before ExtractUrl's
    ''' address (a Flickr entry is its own thumbnail).
    ''' </summary>
    Public Function ExtractThumbnailUrl(ByVal entry As String, ByVal type As ThumbnailListView.SearchEngineType) As String
        Dim url As String = ExtractUrl(entry, type)
        Return If(url.Length < entry.Length, entry.Substring(0, entry.Length - url.Length - 1), entry)
    End Function

    Public ReadOnly Property SupportsKits() As Boolean
        Get
            Return HasUserInfo AndAlso UserInfo.SupportsKits
        End Get
    End Property

    Public ReadOnly Property SupportsCompanyImages() As Boolean
        Get
            Return HasUserInfo AndAlso UserInfo.SupportsCompanyImages
        End Get
    End Property

    ''' <summary>
    ''' True once the service has told who the user is (signed in, second factor done); a failed
    ''' sign-in is logged and gives False.
    ''' </summary>
    Public ReadOnly Property HasUserInfo() As Boolean
        Get
            Try
                Return UserInfo IsNot Nothing AndAlso Not UserInfo.MFARequired
            Catch ex As Exception
                Log.ToMain("Web service: could not read the user information: {0}", CleanUpSoapError(ex.Message))
                Return False
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The signed-in user, read from the service once per sign-in. When the service asks for a second
    ''' factor, the verification dialog names this instance (MFAID) and, after OK, it is read again;
    ''' cancelled, MFARequired stays True.
    ''' </summary>
    Public ReadOnly Property UserInfo() As SCOrdersWebService.UserInfo
        Get
            SyncLock userInfoLock
                Dim key As String = String.Join("|", frmOptions.GetWebServiceURL(), frmOptions.GetTeamName(), frmOptions.GetBRSUsername(), frmOptions.GetBRSPassword())
                If _userInfo Is Nothing OrElse key <> _userInfoKey Then
                    Dim info As SCOrdersWebService.UserInfo
                    Using ws As SCOrdersWebService.SCService = GetWebService()
                        info = ws.GetUserInfo()
                        If info.MFARequired Then
                            If String.IsNullOrEmpty(frmOptions.GetValue("MFAID")) Then frmOptions.SetValue("MFAID", Guid.NewGuid().ToString())
                            Dim header As SCOrdersWebService.AuthHeader = ws.AuthHeaderValue
                            Using dialog As New TwoFactorAuthentication(header.TeamName, info.UserID.ToString, header.UserName, info.ClientID.ToString, info.MFAMode, header.Password)
                                If dialog.ShowDialog() = DialogResult.OK Then
                                    header.InstanceID = frmOptions.GetValue("MFAID")
                                    info = ws.GetUserInfo()
                                End If
                            End Using
                        End If
                    End Using
                    _userInfo = info
                    _userInfoKey = key
                End If
                Return _userInfo
            End SyncLock
        End Get
    End Property
End Module
