''' <summary>
''' The General options dialog, and the settings every form reads and writes through its Shared
''' members (kept by RegistryManager).
''' </summary>
Public Class frmOptions
    Inherits Form

    Public Shared Function GetValue(ByVal key As String) As String
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Sub SetValue(ByVal key As String, ByVal value As Object)
        Throw New NotImplementedException() ' TODO(issue 5)
    End Sub

    Public Shared Function GetUseWeb() As Boolean
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetUseMagento() As Boolean
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetFTPEnabled() As Boolean
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetImagesDisabled() As Boolean
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetAutoResizeOnDrop() As Boolean
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetAutoResizeSquare() As Boolean
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetSourcePath() As String
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetDestinationPath() As String
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetRecyclerPath() As String
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetWebImageRoot() As String
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetWebBaseURL() As String
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetWebServiceURL() As String
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetBRSUsername() As String
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetBRSPassword() As String
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetTeamName() As String
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetFullConnectionString() As String
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    ''' <summary>
    ''' A size rule as "enabled,width,height,dpi"; so are the main and supplement ones.
    ''' </summary>
    Public Shared Function GetGalleryImageSizeReq() As String
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetMainImageSizeReq() As String
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    Public Shared Function GetSupplementSizeReq() As String
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    ''' <summary>
    ''' The bundle photo's size as "width|height".
    ''' </summary>
    Public Shared Function GetBundlePhotoSize() As String
        Throw New NotImplementedException() ' TODO(issue 5)
    End Function

    ''' <summary>
    ''' The watermark and saving preferences of frmEditImage; position is "w;h;XY" (custom) or "0;0;XY;@" (preset), resizeTo "w,h".
    ''' </summary>
    Public Shared Sub GetWatermakingPrefs(ByRef useImage As Boolean, ByRef imagePath As String, ByRef markText As String, ByRef position As String, ByRef opacity As Integer, ByRef scale As Integer, ByRef glow As Boolean, ByRef glowColor As Integer, ByRef font As Font, ByRef fontColor As Integer, ByRef quality As Integer, ByRef resizeTo As String, ByRef alwaysOverwrite As Boolean)
        Throw New NotImplementedException() ' TODO(issue 5)
    End Sub

    Public Shared Sub SetWatermakingPrefs(ByVal useImage As Boolean, ByVal imagePath As String, ByVal markText As String, ByVal position As String, ByVal opacity As Integer, ByVal scale As Integer, ByVal glow As Boolean, ByVal glowColor As Integer, ByVal font As Font, ByVal fontColor As Integer, ByVal quality As Integer, ByVal size As Size, ByVal replace As Boolean)
        Throw New NotImplementedException() ' TODO(issue 5)
    End Sub

    Public Shared Sub SetWatermakingPrefsCore(ByVal quality As Integer, ByVal size As Size, ByVal replace As Boolean)
        Throw New NotImplementedException() ' TODO(issue 5)
    End Sub
End Class
