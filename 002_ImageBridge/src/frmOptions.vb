Imports System.ComponentModel
Imports System.Data.SqlClient
Imports System.IO
Imports System.Threading

''' <summary>
''' The General options dialog, and the settings every form reads and writes through its Shared
''' members (kept by RegistryManager). The Shared members touch no control, so worker threads may
''' call them.
''' </summary>
Public Class frmOptions
    Inherits Form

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

    Public Shared Function GetUseWeb() As Boolean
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
        If String.IsNullOrEmpty(pictures) OrElse Not Directory.Exists(pictures) Then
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
                font = CType(TypeDescriptor.GetConverter(GetType(Font)).ConvertFromInvariantString(value), Font)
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
        If font IsNot Nothing Then SetValue("WatermarkFont", TypeDescriptor.GetConverter(GetType(Font)).ConvertToInvariantString(font))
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

End Class
