''' <summary>
''' Settings live in the one registry key (and the log in the one folder) the whole run shares, so these
''' tests run alone, after the others, and put the key back as they found it.
''' </summary>
<CollectionDefinition("Settings", DisableParallelization:=True)>
Public Class SettingsCollection
End Class

''' <summary>
''' This class shares the Settings collection, so it runs alone with the other tests that write the
''' same key.
''' </summary>
<Collection("Settings")>
Public Class SettingsTests
    Implements IDisposable

    ''' <summary>
    ''' A snapshot of every value in the key, taken when the test class is constructed.
    ''' </summary>
    Private ReadOnly saved As New Dictionary(Of String, Object)

    Private Shared Function OpenKey() As RegistryKey
        ' CreateSubKey opens the key, or creates it when missing, so the first run on a machine
        ' also works.
        Return Registry.CurrentUser.CreateSubKey("Software\" & RegistryManager.ProductName)
    End Function

    Public Sub New()
        ' Each value is copied by name as it stands before the test.
        Using rk = OpenKey()
            For Each name In rk.GetValueNames()
                saved(name) = rk.GetValue(name)
            Next
        End Using
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Every value is deleted first, then the snapshot is written back. Values a test added
        ' disappear instead of lingering.
        Using rk = OpenKey()
            For Each name In rk.GetValueNames()
                rk.DeleteValue(name)
            Next
            For Each value In saved
                ' SetValue picks the registry kind from the object's type. A String comes back as
                ' a string and an Integer as a DWORD.
                rk.SetValue(value.Key, value.Value)
            Next
        End Using
    End Sub

    Private Shared Sub Forget(ParamArray keys As String())
        Using rk = OpenKey()
            For Each key In keys
                ' Passing False makes DeleteValue skip a missing value, so Forget works for keys
                ' that were never stored.
                rk.DeleteValue(key, False)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub OptionsRoundTripThroughTheRegistryWithTheirDefaults()
        ' These keys are removed so each getter below shows its default.
        Forget("UseWeb", "UseMagento", "FTPEnabled", "SourcePath", "WebServiceURL", "FTPPassive", "GalleryImageSizeReq")
        ' Neither back end chosen: the web service, not SQL Server (nor both once Magento is chosen).
        Assert.True(frmOptions.GetUseWeb())
        ' Choosing Magento turns GetUseWeb false even though UseWeb itself is absent.
        frmOptions.SetValue("UseMagento", True)
        Assert.False(frmOptions.GetUseWeb())
        Assert.False(frmOptions.GetFTPEnabled())
        ' The default source path names a folder that exists.
        Assert.True(Directory.Exists(frmOptions.GetSourcePath()))
        Assert.Equal("", frmOptions.GetWebServiceURL())
        ' A missing value read through GetValue comes back as "".
        Assert.Equal("", frmOptions.GetValue("FTPPassive"))
        ' The default rule is "0,400,400,72". A first field of 0 means the rule is off.
        Assert.Equal("0,400,400,72", frmOptions.GetGalleryImageSizeReq())

        frmOptions.SetValue("UseWeb", True)
        ' FTPEnabled stored as the string "1" still reads as True.
        frmOptions.SetValue("FTPEnabled", "1")
        ' The path is stored and read as given. It does not have to exist.
        frmOptions.SetValue("SourcePath", "/srv/pictures")
        frmOptions.SetValue("WebServiceURL", "http://127.0.0.1:5080/SCService.asmx")
        Assert.True(frmOptions.GetUseWeb())
        Assert.True(frmOptions.GetFTPEnabled())
        Assert.Equal("/srv/pictures", frmOptions.GetSourcePath())
        Assert.Equal("http://127.0.0.1:5080/SCService.asmx", frmOptions.GetWebServiceURL())
        ' UseWeb set back to False reads False again. The earlier True was not cached.
        frmOptions.SetValue("UseWeb", False)
        Assert.False(frmOptions.GetUseWeb())
    End Sub

    <Fact>
    Public Sub WatermarkPrefsKeepTheCallersDefaultsUntilSaved()
        Forget("WatermarkUseImage", "WatermarkImagePath", "WatermarkText", "WatermarkPosition", "WatermarkOpacity", "WatermarkScale",
               "WatermarkGlow", "WatermarkGlowColor", "WatermarkFont", "WatermarkFontColor", "SaveQuality", "SaveResizeTo", "SaveAlwaysOverwrite")
        ' The caller's values go in ByRef. With nothing stored, each one comes back as given, for
        ' example opacity 100.
        Dim useImage = True, path As String = Nothing, text As String = Nothing, position = "", opacity = 100, scale = 100
        Dim glow = True, glowColor = &HFFFFFF, font As Font = Nothing, fontColor = 0, quality = 100, resizeTo As String = Nothing, overwrite = False
        frmOptions.GetWatermakingPrefs(useImage, path, text, position, opacity, scale, glow, glowColor, font, fontColor, quality, resizeTo, overwrite)
        Assert.True(useImage AndAlso glow AndAlso path Is Nothing AndAlso font Is Nothing AndAlso resizeTo Is Nothing)
        Assert.Equal({100, 100, 100}, {opacity, scale, quality})

        ' A 12 point bold font, compared by equality after the round trip.
        Dim bold As New Font(SystemFonts.DefaultFont.FontFamily, 12, FontStyle.Bold)
        ' The resize size 800 x 600 is read back as the string "800,600".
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

    <Fact>
    Public Sub OptionsDialogSavesOnOkOnly()
        frmOptions.SetValue("UseWeb", False)
        frmOptions.SetValue("UseMagento", True)
        ' The starting state has Magento chosen and team "demo", so every value below differs from
        ' what OK saves.
        frmOptions.SetValue("TeamName", "demo")
        Using frm As New frmOptions()
            ' The new dialog loads its choices from the stored options.
            Assert.True(frm.rbMagento.Checked)
            ' The Shown handler runs inside ShowDialog's modal loop. It changes the fields and
            ' clicks OK from there, so ShowDialog returns without a user.
            AddHandler frm.Shown, Sub()
                                      frm.rbWebService.Checked = True
                                      ' The trailing space is trimmed when saved: the stored team
                                      ' name reads "shop".
                                      frm.tbTeamName.Text = "shop "
                                      frm.tbRecyclerPath.Text = "/tmp/recycled"
                                      frm.btnOk.PerformClick()
                                  End Sub
            Assert.Equal(DialogResult.OK, frm.ShowDialog())
        End Using
        ' Choosing the web service on screen turns Magento off in the stored options.
        Assert.True(frmOptions.GetUseWeb() AndAlso Not frmOptions.GetUseMagento())
        Assert.Equal({"shop", "/tmp/recycled"}, {frmOptions.GetTeamName(), frmOptions.GetRecyclerPath()})

        Using frm As New frmOptions()
            AddHandler frm.Shown, Sub()
                                      frm.rbSqlServer.Checked = True
                                      frm.tbTeamName.Text = "other"
                                      frm.btnCancel.PerformClick()
                                  End Sub
            ' Cancel saves nothing. The web service and "shop" from the first dialog remain.
            Assert.Equal(DialogResult.Cancel, frm.ShowDialog())
        End Using
        Assert.True(frmOptions.GetUseWeb())
        Assert.Equal("shop", frmOptions.GetTeamName())
    End Sub

    <Fact>
    Public Sub ConnectionTestTriesTheWebServiceValuesOnScreenWithNothingStored()
        ' With nothing stored, the connection test can only use the values typed on screen.
        Forget("WebServiceURL", "TeamName", "BRSUsername", "BRSPassword")
        Using frm As New frmOptions()
            frm.rbWebService.Checked = True
            frm.tbWebServiceURL.Text = StubServer.Instance.Url & "/SCService.asmx"
            frm.tbTeamName.Text = "demo"
            frm.tbUsername.Text = "shop"
            frm.tbPassword.Text = "shop"
            ' GetConnectionTest is a private instance method reached by reflection. It returns a
            ' Func(Of String), which test then calls.
            Dim test = Function() CType(GetType(frmOptions).GetMethod("GetConnectionTest", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, Nothing), Func(Of String))()
            Assert.Equal("Connection to the web service was successful.", test())
            frm.tbPassword.Text = "wrong"
            Assert.Contains("Invalid team name, user name or password.", Assert.Throws(Of SoapException)(Function() test()).Message)
        End Using
    End Sub

    <Fact>
    Public Sub SizeRulesParseAndPrintThroughTheSizeDialog()
        frmOptions.SetValue("GalleryImageSizeReq", "1,800,600,300")
        frmOptions.SetValue("MainImageSizeReq", "2,500,500,96")
        ' "wide" in the width field is not a number, so the whole supplement rule parses as empty.
        frmOptions.SetValue("SupplementSizeReq", "1,wide,600,72")
        frmOptions.SetValue("AutoResizeOnDrop", True)
        Dim gallery = frmImageSizeReq.GetGalleryImageSizeReq()
        Assert.True(gallery.Enabled)
        ' For 800 x 600 the bigger side is 800.
        Assert.Equal({800, 600, 300, 800}, {gallery.Width, gallery.Height, gallery.Dpi, gallery.GetBiggerSide()})
        ' 800 x 450 fits, with its width on the 800 limit. 700 x 500 reaches neither limit, and
        ' 900 x 600 goes past the width.
        Assert.True(gallery.Complies(800, 450))
        Assert.False(gallery.Complies(700, 500) OrElse gallery.Complies(New Size(900, 600)))
        ' Only a first field of 1 enables a rule; a field that is not a number gives an empty rule.
        Assert.False(frmImageSizeReq.GetMainImageSizeReq().Enabled)
        Assert.Equal(0, frmImageSizeReq.GetSupplementSizeReq().Width)

        Using frm As New frmImageSizeReq()
            frm.Show()
            ' Save writes all three rules back. The off main rule gets first field 0, and the
            ' unparsed supplement rule becomes the default "0,400,400,72".
            frm.btnSave.PerformClick()
        End Using
        Assert.Equal("1,800,600,300", frmOptions.GetGalleryImageSizeReq())
        Assert.Equal("0,500,500,96", frmOptions.GetMainImageSizeReq())
        Assert.Equal("0,400,400,72", frmOptions.GetSupplementSizeReq())
        ' AutoResizeOnDrop stays as it was set before the dialog was saved.
        Assert.True(frmOptions.GetAutoResizeOnDrop())
        Assert.False(frmOptions.GetAutoResizeSquare())
    End Sub

    <Fact>
    Public Sub LogStartsOverPastThreeMegabytes()
        ' The variable is saved first so the Finally block can put it back.
        Dim configHome = Environment.GetEnvironmentVariable("XDG_CONFIG_HOME")
        Dim dir = Path.Combine(Path.GetTempPath(), "imagebridge-log-" & Guid.NewGuid().ToString("N"))
        ' Mono's application-data folder follows XDG_CONFIG_HOME.
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", dir)
        Try
            ' The log goes to ErrorLog.txt in a ProductName folder under the redirected directory.
            Dim file = Path.Combine(dir, RegistryManager.ProductName, "ErrorLog.txt")
            Log.ToMain("first {0}", 1)
            ' The format arguments are applied, and each entry ends with a newline after its ": "
            ' text.
            Assert.EndsWith(": first 1" & Environment.NewLine, IO.File.ReadAllText(file))

            ' Fills the log with exactly 3 MiB (3,145,728) of zero bytes.
            IO.File.WriteAllBytes(file, New Byte(3 * 1024 * 1024 - 1) {})
            Log.ToMain("kept")
            ' At exactly 3 MiB the next entry is still appended, so the file grows past the limit.
            Assert.True(New FileInfo(file).Length > 3 * 1024 * 1024)
            Log.ToMain("new")
            Assert.EndsWith(": new" & Environment.NewLine, IO.File.ReadAllText(file))
            ' Now that the file is over the limit, the next entry starts it over. The file holds
            ' only the new line, under 100 bytes.
            Assert.True(New FileInfo(file).Length < 100)
        Finally
            ' The Finally block restores the variable and deletes the temporary log folder even
            ' when a check fails.
            Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", configHome)
            If Directory.Exists(dir) Then Directory.Delete(dir, True)
        End Try
    End Sub
End Class
