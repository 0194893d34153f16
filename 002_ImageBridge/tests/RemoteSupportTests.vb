''' <summary>
''' Remote support as the program starts it: EnableRTS on, the RTS_* variables at the hub stand-in, signed in
''' as shop; a ReceiverHubClient (support/support) is the support side.
''' </summary>
<Collection("Settings")>
Public Class RemoteSupportTests

    ''' <summary>
    ''' Pumps the test thread's messages (the client shows its menu item through frmRoot's thread) until done.
    ''' </summary>
    Friend Shared Sub WaitFor(done As Func(Of Boolean))
        Dim deadline = Date.Now.AddSeconds(30)
        Do Until done()
            Assert.True(Date.Now < deadline, "timed out")
            Application.DoEvents()
            Thread.Sleep(50)
        Loop
    End Sub

    <Fact>
    Public Sub SupportGetsTheErrorLogAndPushedSettingsReachTheRegistry()
        Dim url = StubServer.Instance.Url
        Dim variables As New Dictionary(Of String, String) From {{"RTS_HUB_URL", url}, {"RTS_TOKEN_API_URL", url}, {"RTS_HUB_SCHEME", "http"}, {"EnableRTS", "true"}}
        For Each v In variables : Environment.SetEnvironmentVariable(v.Key, v.Value) : Next
        StubServer.UseWebService()
        frmOptions.SetValue("FTPEnabled", False)
        frmOptions.SetValue("LastSearch", "")
        Dim line = "support test " & Guid.NewGuid().ToString()
        Log.ToMain(line)
        Dim marker = RealTimeSupportClient.GetHubMarker(InstallationProduct.ImageBridge20.ToString())
        Dim receiver As New ReceiverHubClient(New Uri(url & "/hubs/receiver"), "demo", Nothing, "support", "support")
        Dim files As Res.RequestedFiles = Nothing, applied As Res.SettingsPushResult = Nothing
        AddHandler receiver.RequestedFilesReceived, Function(f) Task.Run(Sub() files = f)
        AddHandler receiver.SettingsApplied, Function(s) Task.Run(Sub() applied = s)
        receiver.Connection.StartAsync().Wait()
        receiver.RegisterReceiver(New Req.ReceiverMeta With {.DisplayName = "Support"}).Wait()

        ' frmRoot's thread is this one: the client keeps its context, which this thread's waits pump.
        Dim instanceBefore = frmRoot.Instance, contextBefore = SynchronizationContext.Current
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim frm As New frmRoot
        Try
            frm.Show()
            SynchronizationContext.SetSynchronizationContext(contextBefore)
            WaitFor(Function() frm.MainMenuStrip.Items.ContainsKey("AnnouncementsMenuItem") AndAlso frm.MainMenuStrip.Items("AnnouncementsMenuItem").Visible)

            Dim request = New Req.CollectableFilesFilters With {.WellKnownFiles = {CollectableFileTypes.ErrorLog}, .StartDate = DateTimeOffset.Now}
            Assert.True(receiver.RequestFiles(marker, request).Result.IsSuccessful)
            WaitFor(Function() files IsNot Nothing)
            Using zip As New ZipArchive(New MemoryStream(files.Content))
                Assert.Equal({"ErrorLog.txt"}, zip.Entries.Select(Function(e) e.Name))
                Assert.Contains(line, New StreamReader(zip.Entries(0).Open()).ReadToEnd())
            End Using
            ' A log last written after the days asked for: nothing is collected, the answer comes empty.
            files = Nothing
            request.StartDate = DateTimeOffset.Now.AddDays(-3) : request.EndDate = DateTimeOffset.Now.AddDays(-2)
            receiver.RequestFiles(marker, request).Wait()
            WaitFor(Function() files IsNot Nothing)
            Assert.True(String.IsNullOrEmpty(files.Name) AndAlso (files.Content Is Nothing OrElse files.Content.Length = 0))

            ' Not forced: ImageBridge asks nothing and applies them.
            receiver.PushSettings(marker, New Dictionary(Of String, Object) From {{"LastFilter", line}, {"FTPTimeout", 45}}, False).Wait()
            WaitFor(Function() applied IsNot Nothing)
            Assert.Equal((line, "45"), (RegistryManager.GetValue("LastFilter"), RegistryManager.GetValue("FTPTimeout")))
            Assert.Equal({"FTPTimeout=45", "LastFilter=" & line}, applied.Settings.Select(Function(s) s.Key & "=" & s.Value.ToString()).OrderBy(Function(s) s))
        Finally
            SynchronizationContext.SetSynchronizationContext(contextBefore)
            frm.RTCClient.Disconnect().Wait()
            frm.Dispose()
            receiver.Connection.StopAsync().Wait()
            frmRoot.Instance = instanceBefore
            For Each v In variables : Environment.SetEnvironmentVariable(v.Key, Nothing) : Next
        End Try
    End Sub
End Class
