Imports System.IO
Imports System.Drawing
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' Settings live in the one registry key (and the log in the one folder) the whole run shares, so these
''' tests run alone, after the others.
''' </summary>
<CollectionDefinition("Settings", DisableParallelization:=True)>
Public Class SettingsCollection
End Class

<Collection("Settings")>
Public Class SettingsTests

    Private Shared Sub Forget(ParamArray keys As String())
        Using rk = Registry.CurrentUser.CreateSubKey("Software\" & RegistryManager.ProductName)
            For Each key In keys
                rk.DeleteValue(key, False)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub OptionsRoundTripThroughTheRegistryWithTheirDefaults()
        Forget("UseWeb", "FTPEnabled", "SourcePath", "WebServiceURL", "FTPPassive", "GalleryImageSizeReq")
        Assert.False(frmOptions.GetUseWeb())
        Assert.False(frmOptions.GetFTPEnabled())
        Assert.True(Directory.Exists(frmOptions.GetSourcePath()))
        Assert.Equal("", frmOptions.GetWebServiceURL())
        Assert.Equal("", frmOptions.GetValue("FTPPassive"))
        Assert.Equal("0,400,400,72", frmOptions.GetGalleryImageSizeReq())

        frmOptions.SetValue("UseWeb", True)
        frmOptions.SetValue("FTPEnabled", "1")
        frmOptions.SetValue("SourcePath", "/srv/pictures")
        frmOptions.SetValue("WebServiceURL", "http://127.0.0.1:5080/SCService.asmx")
        Assert.True(frmOptions.GetUseWeb())
        Assert.True(frmOptions.GetFTPEnabled())
        Assert.Equal("/srv/pictures", frmOptions.GetSourcePath())
        Assert.Equal("http://127.0.0.1:5080/SCService.asmx", frmOptions.GetWebServiceURL())
        frmOptions.SetValue("UseWeb", False)
        Assert.False(frmOptions.GetUseWeb())
    End Sub

    <Fact>
    Public Sub WatermarkPrefsKeepTheCallersDefaultsUntilSaved()
        Forget("WatermarkUseImage", "WatermarkImagePath", "WatermarkText", "WatermarkPosition", "WatermarkOpacity", "WatermarkScale",
               "WatermarkGlow", "WatermarkGlowColor", "WatermarkFont", "WatermarkFontColor", "SaveQuality", "SaveResizeTo", "SaveAlwaysOverwrite")
        Dim useImage = True, path As String = Nothing, text As String = Nothing, position = "", opacity = 100, scale = 100
        Dim glow = True, glowColor = &HFFFFFF, font As Font = Nothing, fontColor = 0, quality = 100, resizeTo As String = Nothing, overwrite = False
        frmOptions.GetWatermakingPrefs(useImage, path, text, position, opacity, scale, glow, glowColor, font, fontColor, quality, resizeTo, overwrite)
        Assert.True(useImage AndAlso glow AndAlso path Is Nothing AndAlso font Is Nothing AndAlso resizeTo Is Nothing)
        Assert.Equal({100, 100, 100}, {opacity, scale, quality})

        Dim bold As New Font(SystemFonts.DefaultFont.FontFamily, 12, FontStyle.Bold)
        frmOptions.SetWatermakingPrefs(False, "/tmp/mark.png", "(c) Shop", "10;20;BR", 60, 30, False, Color.Red.ToArgb(), bold,
                                       Color.Blue.ToArgb(), 85, New Size(800, 600), True)
        frmOptions.GetWatermakingPrefs(useImage, path, text, position, opacity, scale, glow, glowColor, font, fontColor, quality, resizeTo, overwrite)
        Assert.False(useImage OrElse glow)
        Assert.Equal({"/tmp/mark.png", "(c) Shop", "10;20;BR", "800,600"}, {path, text, position, resizeTo})
        Assert.Equal({60, 30, Color.Red.ToArgb(), Color.Blue.ToArgb(), 85}, {opacity, scale, glowColor, fontColor, quality})
        Assert.Equal(bold, font)
        Assert.True(overwrite)

        ' Saving only the quality keeps the watermark; an empty size is stored as "0,0".
        frmOptions.SetWatermakingPrefsCore(70, Size.Empty, False)
        frmOptions.GetWatermakingPrefs(useImage, path, text, position, opacity, scale, glow, glowColor, font, fontColor, quality, resizeTo, overwrite)
        Assert.Equal({70, 60}, {quality, opacity})
        Assert.Equal("0,0", resizeTo)
        Assert.False(overwrite)
    End Sub
End Class
