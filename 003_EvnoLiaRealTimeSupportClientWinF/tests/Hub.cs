using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Net.Sockets;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Client.SignalR.Concrete;
using Newtonsoft.Json.Linq;
using Req = EvnoLia.RealTimeSupport.Rest.RequestModels;

/// <summary>
/// The stand-in hub and token service (stubs/Servers, built with the solution), started once per run on a
/// free port with a copy of the stubs/data files; it stops with the test process. The RTS_* variables
/// point the clients at it.
/// </summary>
static class Hub
{
    public static readonly string Url;
    private static readonly HttpClient _http = new HttpClient();

    static Hub()
    {
        var root = AppDomain.CurrentDomain.BaseDirectory;
        while (!File.Exists(Path.Combine(root, "ImageBridge.sln")))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar));
        var data = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "rts-hub-" + Guid.NewGuid().ToString("N"))).FullName;
        foreach (var file in Directory.GetFiles(Path.Combine(root, "stubs", "data"), "*.json"))
            File.Copy(file, Path.Combine(data, Path.GetFileName(file)));
        var listener = new TcpListener(IPAddress.Loopback, 0);
        listener.Start();
        var port = ((IPEndPoint)listener.LocalEndpoint).Port;
        listener.Stop();
        Url = "http://127.0.0.1:" + port;
        var dll = Directory.GetFiles(Path.Combine(root, "stubs", "Servers", "bin"), "Stubs.Servers.dll", SearchOption.AllDirectories).First();
        var server = Process.Start(new ProcessStartInfo("dotnet", $"\"{dll}\" --port {port} --data \"{data}\" --parent {Process.GetCurrentProcess().Id}") { UseShellExecute = false });
        for (var tries = 0; !Up(); tries++)
        {
            if (server.HasExited || tries > 300)
                throw new InvalidOperationException("The stand-in hub did not start: " + dll);
            Thread.Sleep(200);
        }
        Environment.SetEnvironmentVariable("RTS_HUB_URL", Url);
        Environment.SetEnvironmentVariable("RTS_HUB_SCHEME", "http");
        Environment.SetEnvironmentVariable("RTS_TOKEN_API_URL", Url);
    }

    private static bool Up()
    {
        try { return _http.GetAsync(Url + "/stored").Result.IsSuccessStatusCode; }
        catch (AggregateException) { return false; }
    }

    /// <summary>
    /// Starts the hub (once) and points the clients at it.
    /// </summary>
    public static void Start() { }

    /// <summary>
    /// Replaces the hub's announcements (all active since 2024), which tells every installation.
    /// </summary>
    public static async Task PostAnnouncements(params (string Id, string Priority)[] list)
    {
        var json = "[" + string.Join(",", list.Select(a => $"{{\"id\":\"{a.Id}\",\"title\":\"Title {a.Id}\",\"message\":\"Message {a.Id}\",\"priority\":\"{a.Priority}\",\"activeFrom\":\"2024-01-01T00:00:00Z\"}}")) + "]";
        (await _http.PostAsync(Url + "/announcements", new StringContent(json, Encoding.UTF8, "application/json"))).EnsureSuccessStatusCode();
    }

    /// <summary>
    /// What installations stored on the hub: savedSettings by marker id and actionStatuses.
    /// </summary>
    public static JObject Stored() => JObject.Parse(_http.GetStringAsync(Url + "/stored").Result);

    /// <summary>
    /// The support side, signed in as support/support and registered.
    /// </summary>
    public static async Task<ReceiverHubClient> Receiver()
    {
        var receiver = new ReceiverHubClient(new Uri(Url + "/hubs/receiver"), "demo", null, "support", "support");
        await receiver.Connection.StartAsync();
        await receiver.RegisterReceiver(new Req.ReceiverMeta { DisplayName = "Support" });
        return receiver;
    }
}
