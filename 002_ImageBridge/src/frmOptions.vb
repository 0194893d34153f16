''' <summary>
''' The General options dialog, and the settings every form reads and writes through its Shared
''' members (kept by RegistryManager). The Shared members touch no control, so worker threads may
''' call them.
''' </summary>
Public Class frmOptions

#Region " Settings "

    ''' <summary>
    ''' The stored text of key; defaultValue when it was never set.
    ''' </summary>
    Public Shared Function GetValue(ByVal key As String, Optional ByVal defaultValue As String = "") As String
        Dim value As String = RegistryManager.GetValue(key)
        If value Is Nothing Then Return defaultValue
        Return value
    End Function

    ''' <summary>
    ''' Stores value as text; a Boolean becomes "True" or "False".
    ''' </summary>
    Public Shared Sub SetValue(ByVal key As String, ByVal value As Object)
        RegistryManager.SetValue(key, If(value Is Nothing, String.Empty, CStr(value)))
    End Sub

    ''' <summary>
    ''' "True" (any case) or "1" is on; anything else, or nothing stored, is off.
    ''' </summary>
    Private Shared Function GetBoolean(ByVal key As String) As Boolean
        Dim value As String = GetValue(key).Trim()
        Return value = "1" OrElse String.Equals(value, Boolean.TrueString, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' The web service is the back end until another is chosen: SQL Server needs a connection
    ''' string first, and without one each listed image's check would end the program.
    ''' </summary>
    Public Shared Function GetUseWeb() As Boolean
        If RegistryManager.GetValue("UseWeb") Is Nothing Then Return Not GetUseMagento()
        Return GetBoolean("UseWeb")
    End Function

    Public Shared Function GetUseMagento() As Boolean
        Return GetBoolean("UseMagento")
    End Function

    Public Shared Function GetFTPEnabled() As Boolean
        Return GetBoolean("FTPEnabled")
    End Function

    Public Shared Function GetImagesDisabled() As Boolean
        Return GetBoolean("ImagesDisabled")
    End Function

    Public Shared Function GetAutoResizeOnDrop() As Boolean
        Return GetBoolean("AutoResizeOnDrop")
    End Function

    Public Shared Function GetAutoResizeSquare() As Boolean
        Return GetBoolean("AutoResizeSquare")
    End Function

    ''' <summary>
    ''' The local folder shown at start; by default the user's Pictures folder, or the home folder
    ''' when there is none.
    ''' </summary>
    Public Shared Function GetSourcePath() As String
        Dim pictures As String = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
        If String.IsNullOrEmpty(pictures) OrElse Not IO.Directory.Exists(pictures) Then
            pictures = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
        End If
        Return GetValue("SourcePath", pictures)
    End Function

    Public Shared Function GetDestinationPath() As String
        Return GetValue("DestinationPath")
    End Function

    Public Shared Function GetRecyclerPath() As String
        Return GetValue("RecyclerPath")
    End Function

    Public Shared Function GetWebImageRoot() As String
        Return GetValue("WebImageRoot")
    End Function

    Public Shared Function GetWebBaseURL() As String
        Return GetValue("WebBaseURL")
    End Function

    Public Shared Function GetWebServiceURL() As String
        Return GetValue("WebServiceURL")
    End Function

    Public Shared Function GetBRSUsername() As String
        Return GetValue("BRSUsername")
    End Function

    Public Shared Function GetBRSPassword() As String
        Return GetValue("BRSPassword")
    End Function

    Public Shared Function GetTeamName() As String
        Return GetValue("TeamName")
    End Function

    Public Shared Function GetFullConnectionString() As String
        Return GetValue("ConnectionString")
    End Function

    ''' <summary>
    ''' A size rule as "enabled,width,height,dpi"; so are the main and supplement ones. By default
    ''' off, at 400 x 400 and 72 dpi.
    ''' </summary>
    Public Shared Function GetGalleryImageSizeReq() As String
        Return GetValue("GalleryImageSizeReq", DefaultSizeReq)
    End Function

    Public Shared Function GetMainImageSizeReq() As String
        Return GetValue("MainImageSizeReq", DefaultSizeReq)
    End Function

    Public Shared Function GetSupplementSizeReq() As String
        Return GetValue("SupplementSizeReq", DefaultSizeReq)
    End Function

    Private Const DefaultSizeReq As String = "0,400,400,72"

    ''' <summary>
    ''' The bundle photo's size as "width|height"; empty until a bundle photo is saved.
    ''' </summary>
    Public Shared Function GetBundlePhotoSize() As String
        Return GetValue("BundlePhotoSize")
    End Function

    ''' <summary>
    ''' The watermark and saving preferences of frmEditImage; position is "w;h;XY" (custom) or "0;0;XY;@" (preset), resizeTo "w,h".
    ''' A value never stored leaves the caller's variable as it was, so the caller's values are the defaults.
    ''' </summary>
    Public Shared Sub GetWatermakingPrefs(ByRef useImage As Boolean, ByRef imagePath As String, ByRef markText As String, ByRef position As String, ByRef opacity As Integer, ByRef scale As Integer, ByRef glow As Boolean, ByRef glowColor As Integer, ByRef font As Font, ByRef fontColor As Integer, ByRef quality As Integer, ByRef resizeTo As String, ByRef alwaysOverwrite As Boolean)
        Dim value As String

        value = RegistryManager.GetValue("WatermarkUseImage") : If value IsNot Nothing Then useImage = GetBoolean("WatermarkUseImage")
        value = RegistryManager.GetValue("WatermarkImagePath") : If value IsNot Nothing Then imagePath = value
        value = RegistryManager.GetValue("WatermarkText") : If value IsNot Nothing Then markText = value
        value = RegistryManager.GetValue("WatermarkPosition") : If value IsNot Nothing Then position = value
        value = RegistryManager.GetValue("WatermarkOpacity") : If IsNumeric(value) Then opacity = CInt(value)
        value = RegistryManager.GetValue("WatermarkScale") : If IsNumeric(value) Then scale = CInt(value)
        value = RegistryManager.GetValue("WatermarkGlow") : If value IsNot Nothing Then glow = GetBoolean("WatermarkGlow")
        value = RegistryManager.GetValue("WatermarkGlowColor") : If IsNumeric(value) Then glowColor = CInt(value)
        value = RegistryManager.GetValue("WatermarkFont")
        If Not String.IsNullOrEmpty(value) Then
            ' Stored with the invariant culture, e.g. "Arial, 12pt, style=Bold".
            Try
                font = CType(ComponentModel.TypeDescriptor.GetConverter(GetType(Font)).ConvertFromInvariantString(value), Font)
            Catch
            End Try
        End If
        value = RegistryManager.GetValue("WatermarkFontColor") : If IsNumeric(value) Then fontColor = CInt(value)
        value = RegistryManager.GetValue("SaveQuality") : If IsNumeric(value) Then quality = CInt(value)
        value = RegistryManager.GetValue("SaveResizeTo") : If value IsNot Nothing Then resizeTo = value
        value = RegistryManager.GetValue("SaveAlwaysOverwrite") : If value IsNot Nothing Then alwaysOverwrite = GetBoolean("SaveAlwaysOverwrite")
    End Sub

    Public Shared Sub SetWatermakingPrefs(ByVal useImage As Boolean, ByVal imagePath As String, ByVal markText As String, ByVal position As String, ByVal opacity As Integer, ByVal scale As Integer, ByVal glow As Boolean, ByVal glowColor As Integer, ByVal font As Font, ByVal fontColor As Integer, ByVal quality As Integer, ByVal size As Size, ByVal replace As Boolean)
        SetValue("WatermarkUseImage", useImage)
        SetValue("WatermarkImagePath", imagePath)
        SetValue("WatermarkText", markText)
        SetValue("WatermarkPosition", position)
        SetValue("WatermarkOpacity", opacity)
        SetValue("WatermarkScale", scale)
        SetValue("WatermarkGlow", glow)
        SetValue("WatermarkGlowColor", glowColor)
        If font IsNot Nothing Then SetValue("WatermarkFont", ComponentModel.TypeDescriptor.GetConverter(GetType(Font)).ConvertToInvariantString(font))
        SetValue("WatermarkFontColor", fontColor)
        SetWatermakingPrefsCore(quality, size, replace)
    End Sub

    ''' <summary>
    ''' The saving part alone: JPEG quality, the size to resize to ("w,h"; "0,0" for none) and
    ''' whether to overwrite always.
    ''' </summary>
    Public Shared Sub SetWatermakingPrefsCore(ByVal quality As Integer, ByVal size As Size, ByVal replace As Boolean)
        SetValue("SaveQuality", quality)
        SetValue("SaveResizeTo", size.Width & "," & size.Height)
        SetValue("SaveAlwaysOverwrite", replace)
    End Sub

#End Region

#Region " Dialog "

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ' With neither web service nor Magento on, the back end is SQL Server.
        rbWebService.Checked = GetUseWeb()
        rbMagento.Checked = Not rbWebService.Checked AndAlso GetUseMagento()
        rbSqlServer.Checked = Not rbWebService.Checked AndAlso Not rbMagento.Checked
        tbWebServiceURL.Text = GetWebServiceURL()
        tbTeamName.Text = GetTeamName()
        tbUsername.Text = GetBRSUsername()
        tbPassword.Text = GetBRSPassword()
        tbConnectionString.Text = GetFullConnectionString()
        tbWebBaseURL.Text = GetWebBaseURL()
        tbWebImageRoot.Text = GetWebImageRoot()
        tbSourcePath.Text = GetSourcePath()
        tbDestinationPath.Text = GetDestinationPath()
        tbRecyclerPath.Text = GetRecyclerPath()
        cbImagesDisabled.Checked = GetImagesDisabled()
        cbFTPEnabled.Checked = GetFTPEnabled()
        UpdateControls()
    End Sub

    ''' <summary>
    ''' btnOk's DialogResult closes the dialog after this handler runs; Cancel saves nothing. The FTP
    ''' server's own values are saved by frmEditFtp.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOk.Click
        SetValue("UseWeb", rbWebService.Checked)
        SetValue("UseMagento", rbMagento.Checked)
        SetValue("WebServiceURL", tbWebServiceURL.Text.Trim())
        SetValue("TeamName", tbTeamName.Text.Trim())
        SetValue("BRSUsername", tbUsername.Text.Trim())
        SetValue("BRSPassword", tbPassword.Text)
        SetValue("ConnectionString", tbConnectionString.Text.Trim())
        SetValue("WebBaseURL", tbWebBaseURL.Text.Trim())
        SetValue("WebImageRoot", tbWebImageRoot.Text.Trim())
        SetValue("SourcePath", tbSourcePath.Text.Trim())
        SetValue("DestinationPath", tbDestinationPath.Text.Trim())
        SetValue("RecyclerPath", tbRecyclerPath.Text.Trim())
        SetValue("ImagesDisabled", cbImagesDisabled.Checked)
        SetValue("FTPEnabled", cbFTPEnabled.Checked)
    End Sub

    Private Sub Choice_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) _
        Handles rbSqlServer.CheckedChanged, cbFTPEnabled.CheckedChanged
        UpdateControls()
    End Sub

    ''' <summary>
    ''' The connection string serves only SQL Server; the FTP button only an enabled FTP tab.
    ''' </summary>
    Private Sub UpdateControls()
        tbConnectionString.Enabled = rbSqlServer.Checked
        btnFtp.Enabled = cbFTPEnabled.Checked
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles btnSourcePath.Click, btnDestinationPath.Click, btnRecyclerPath.Click
        Dim tb As TextBox = tbSourcePath
        If sender Is btnDestinationPath Then tb = tbDestinationPath
        If sender Is btnRecyclerPath Then tb = tbRecyclerPath

        fbdFolder.SelectedPath = tb.Text
        If fbdFolder.ShowDialog(Me) = DialogResult.OK Then tb.Text = fbdFolder.SelectedPath
    End Sub

    Private Sub btnFtp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnFtp.Click
        Using frm As New frmEditFtp
            frm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' Tests the chosen back end with the values on screen (nothing is saved) on a worker thread
    ''' while frmTesting shows, then tells the outcome.
    ''' </summary>
    Private Sub btnTest_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTest.Click
        Dim test As Func(Of String) = GetConnectionTest()
        Dim outcome As String = Nothing
        Dim failure As Exception = Nothing

        Using frm As New frmTesting(rbSqlServer.Checked)
            AddHandler frm.Shown, Sub()
                                      Dim worker As New Threading.Thread(Sub()
                                                                             Try
                                                                                 outcome = test()
                                                                             Catch ex As Exception
                                                                                 failure = ex
                                                                             End Try
                                                                             frm.BeginInvoke(New MethodInvoker(AddressOf frm.Close))
                                                                         End Sub)
                                      worker.IsBackground = True
                                      worker.Start()
                                  End Sub
            frm.ShowDialog(Me)
        End Using

        If failure Is Nothing Then
            MessageBox.Show(outcome, Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("The connection failed: " & failure.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' What the chosen back end needs: the web service's sign-in (GetUserInfo), Magento's log-in, or
    ''' opening the SQL connection. The controls are read here, on the UI thread.
    ''' </summary>
    Private Function GetConnectionTest() As Func(Of String)
        Dim url As String = tbWebServiceURL.Text.Trim()
        Dim team As String = tbTeamName.Text.Trim()
        Dim user As String = tbUsername.Text.Trim()
        Dim password As String = tbPassword.Text

        If rbWebService.Checked Then
            Return Function()
                       ' With no team name, it is derived from the web service URL, as for remote support.
                       If String.IsNullOrEmpty(team) Then team = BRSHelper.GetTeamNameFromWebServiceURL(url)
                       Using ws As New SCOrdersWebService.SCService()
                           ws.Url = url
                           ws.AuthHeaderValue = New SCOrdersWebService.AuthHeader With {.TeamName = team, .UserName = user,
                                                                                     .Password = password, .InstanceID = GetValue("MFAID")}
                           If ws.GetUserInfo().MFARequired Then Return "Signed in to the web service; this computer still has to be verified with a second factor."
                       End Using
                       Return "Connection to the web service was successful."
                   End Function
        ElseIf rbMagento.Checked Then
            ' An empty URL logs in where Magento.Url points without it.
            If String.IsNullOrEmpty(url) Then url = Magento.Url
            Return Function()
                       ShipBridge.Magento.Connection.Login(url, user, password)
                       Return "Connection to the Magento store was successful."
                   End Function
        Else
            Dim connectionString As String = tbConnectionString.Text.Trim()
            Return Function()
                       Using conn As New SqlClient.SqlConnection(connectionString)
                           conn.Open()
                       End Using
                       Return "Connection to SQL Server was successful."
                   End Function
        End If
    End Function

#End Region

End Class
