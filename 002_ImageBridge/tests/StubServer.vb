''' <summary>
''' Starts the stand-in servers (stubs/Servers) once per test run, on a free port of 127.0.0.1 and with a
''' copy of stubs/data (tests write to it); they stop when the test run's process ends.
''' </summary>
Public NotInheritable Class StubServer

    Private Shared ReadOnly started As New Lazy(Of StubServer)(Function() New StubServer())
    Private ReadOnly server As Process

    ''' <summary>The running stand-in servers.</summary>
    Public Shared ReadOnly Property Instance As StubServer
        Get
            Return started.Value
        End Get
    End Property

    ''' <summary>Base address, e.g. http://127.0.0.1:40123 (no trailing slash).</summary>
    Public ReadOnly Property Url As String

    ''' <summary>The copy of stubs/data the servers read and write.</summary>
    Public ReadOnly Property DataDir As String

    ''' <summary>The repository's root folder (where ImageBridge.sln is).</summary>
    Public Shared ReadOnly Property RootDir As String = FindRoot()

    Private Sub New()
        DataDir = Path.Combine(Path.GetTempPath(), "imagebridge-stubdata-" & Guid.NewGuid().ToString("N"))
        CopyFolder(Path.Combine(RootDir, "stubs", "data"), DataDir)
        Dim port = FreePort()
        Url = "http://127.0.0.1:" & port
        Dim dll = Directory.GetFiles(Path.Combine(RootDir, "stubs", "Servers", "bin"), "Stubs.Servers.dll", SearchOption.AllDirectories).First()
        server = Process.Start(New ProcessStartInfo("dotnet", String.Format("""{0}"" --port {1} --data ""{2}"" --parent {3}", dll, port, DataDir, Process.GetCurrentProcess().Id)) With {.UseShellExecute = False, .WorkingDirectory = RootDir})
        Dim deadline = Date.Now.AddSeconds(60)
        Do Until Listening(port)
            If server.HasExited OrElse Date.Now > deadline Then Throw New InvalidOperationException("The stand-in servers did not start: " & dll)
            Threading.Thread.Sleep(200)
        Loop
    End Sub

    ''' <summary>
    ''' ImageBridge's settings for the product web service stand-in: team demo, user shop with the password.
    ''' </summary>
    Public Shared Sub UseWebService(Optional password As String = "shop")
        frmOptions.SetValue("UseWeb", True)
        frmOptions.SetValue("UseMagento", False)
        frmOptions.SetValue("WebServiceURL", Instance.Url & "/SCService.asmx")
        frmOptions.SetValue("WebImageRoot", Instance.Url & "/images")
        frmOptions.SetValue("TeamName", "demo")
        frmOptions.SetValue("BRSUsername", "shop")
        frmOptions.SetValue("BRSPassword", password)
    End Sub

    Private Shared Function FindRoot() As String
        Dim dir = New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(dir.FullName, "ImageBridge.sln"))
            dir = dir.Parent
        Loop
        Return dir.FullName
    End Function

    Private Shared Sub CopyFolder(source As String, target As String)
        Directory.CreateDirectory(target)
        For Each f In Directory.GetFiles(source)
            File.Copy(f, Path.Combine(target, Path.GetFileName(f)))
        Next
        For Each d In Directory.GetDirectories(source)
            CopyFolder(d, Path.Combine(target, Path.GetFileName(d)))
        Next
    End Sub

    Friend Shared Function FreePort() As Integer
        Dim listener As New TcpListener(Net.IPAddress.Loopback, 0)
        listener.Start()
        Dim port = CType(listener.LocalEndpoint, Net.IPEndPoint).Port
        listener.Stop()
        Return port
    End Function

    Friend Shared Function Listening(port As Integer) As Boolean
        Try
            Using client As New TcpClient("127.0.0.1", port)
                Return True
            End Using
        Catch
            Return False
        End Try
    End Function

End Class
