// Example of the support side: signs in with ReceiverHubClient, finds an installation by its marker id, asks it
// for its files (saved under ./received), to ship and unship an order and to apply settings, and prints each
// result and event. Usage: MARKER-ID [ORDER-ID [TEAM USER PASSWORD]]
// The hub is RTS_HUB_URL (default http://127.0.0.1:5080, the stand-in); the token service RTS_TOKEN_API_URL
// (default: the hub's address).
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Client.SignalR.Concrete;
using EvnoLia.RealTimeSupport.Enums;
using Req = EvnoLia.RealTimeSupport.Rest.RequestModels;

// Without a marker id there is nothing to look up, so the program prints its usage and exits with
// code 1.
if (args.Length == 0)
{
    Console.WriteLine("Usage: MARKER-ID [ORDER-ID [TEAM USER PASSWORD]]");
    return 1;
}
var markerId = args[0];
// The order id defaults to 1001; a value that is not a whole number makes int.Parse throw.
var orderId = args.Length > 1 ? int.Parse(args[1]) : 1001;
// Credentials are taken only when all three of TEAM, USER and PASSWORD are given (five arguments
// or more). With "m1 7 team", for example, the defaults demo, support and support still apply.
var (team, user, password) = args.Length > 4 ? (args[2], args[3], args[4]) : ("demo", "support", "support");
var hubUrl = Environment.GetEnvironmentVariable("RTS_HUB_URL") ?? "http://127.0.0.1:5080";
// The variable is set before the client is created and started, and only when it is missing, so an
// explicit value is kept.
if (Environment.GetEnvironmentVariable("RTS_TOKEN_API_URL") == null)
{
    Environment.SetEnvironmentVariable("RTS_TOKEN_API_URL", hubUrl);
}

var hub = new ReceiverHubClient(new Uri(hubUrl.TrimEnd('/') + "/hubs/receiver"), team, null, user, password);
// Answers to files, ship and settings arrive later as events. These three completion sources let
// the end of the program wait for them.
var filesArrived = new TaskCompletionSource();
var shipAnswered = new TaskCompletionSource();
var settingsApplied = new TaskCompletionSource();

hub.InstallationFound += i => Print($"event InstallationFound: {i.MarkerId} on {i.MachineName}");
hub.InstallationLost += i => Print($"event InstallationLost: {i.MarkerId}");
hub.AnyReceiverJoined += (i, r) => Print($"event AnyReceiverJoined: {r.DisplayName} follows {i.MarkerId}");
hub.AnotherReceiverJoined += (i, r) => Print($"event AnotherReceiverJoined: {r.DisplayName} follows {i.MarkerId}");
hub.AnyReceiverLeft += (i, r) => Print($"event AnyReceiverLeft: {r.DisplayName} left {i.MarkerId}");
hub.AnotherReceiverLeft += (i, r) => Print($"event AnotherReceiverLeft: {r.DisplayName} left {i.MarkerId}");
// Path.GetFileName drops any directory part of the sent name, so the file always lands directly in
// ./received. A null Content writes an empty file. Receipt is confirmed to the hub with the same
// correlation id and name.
hub.RequestedFilesReceived += async files =>
{
    Directory.CreateDirectory("received");
    var path = Path.Combine("received", Path.GetFileName(files.Name));
    await File.WriteAllBytesAsync(path, files.Content ?? Array.Empty<byte>());
    await Print($"event RequestedFilesReceived: {files.Name} ({files.Content?.Length ?? 0} bytes) saved as {path}");
    await Print("MarkFilesReceivedSuccessfully: " + Text(await hub.MarkFilesReceivedSuccessfully(files.CorrelationId, files.Name)));
    filesArrived.TrySetResult();
};
// TrySetResult is used so that a second ship event, or a failure after a success, does not throw.
// Success and failure both end the same wait.
hub.ShipSucceeded += ship => { shipAnswered.TrySetResult(); return Print($"event ShipSucceeded: order {ship.OrderId} ({ship.Detail?.Carrier} {ship.Detail?.TrackingNumber})"); };
hub.ShipFailed += ship => { shipAnswered.TrySetResult(); return Print($"event ShipFailed: order {ship.OrderId}: {ship.Error?.Message}"); };
hub.SettingsApplied += s =>
{
    settingsApplied.TrySetResult();
    return Print($"event SettingsApplied: {s.MarkerId} applied {string.Join(", ", s.Settings.Select(p => $"{p.Key}={p.Value}"))}");
};

// Every handler is attached before the connection starts, so events sent right after connecting
// already have a subscriber.
await hub.Connection.StartAsync();
await Print($"connected to {hubUrl} as {user}");
// The registration result is printed, but a failure does not stop the run.
await Print("RegisterReceiver: " + Text(await hub.RegisterReceiver(new Req.ReceiverMeta
{
    ProductName = "RemoteSupportExample", ProductVersion = "1.0", FingerprintId = Environment.MachineName,
    DisplayName = user, Platform = Environment.OSVersion.Platform.ToString(), UserAgent = "example",
})));

var installations = await hub.ListInstallationsAsync();
// Data is null on failure, so an empty list is printed instead.
await Print("ListInstallations: " + Text(installations) + " " + string.Join(", ", installations.Data?.Select(i => $"{i.MarkerId} ({i.MachineName}, {i.UserName})") ?? new string[0]));

var found = await hub.FindInstallationByMarkerIdAsync(markerId);
// Data is read only when the lookup succeeded. An unknown marker stops the connection and exits
// with code 2.
await Print($"FindInstallationByMarkerId {markerId}: " + Text(found) + (found.IsSuccessful ? $" {found.Data.MachineName}, {found.Data.Product} {found.Data.ProductVersion}" : ""));
if (!found.IsSuccessful)
{
    await hub.Connection.StopAsync();
    return 2;
}
var receivers = await hub.ListSubscribedReceiversAsync(markerId);
await Print("ListSubscribedReceivers: " + Text(receivers) + " " + string.Join(", ", receivers.Data?.Select(r => r.DisplayName) ?? new string[0]));

// This asks for the settings and error log of the last seven days. The files themselves come back
// through RequestedFilesReceived.
await Print("RequestFiles: " + Text(await hub.RequestFiles(markerId, new Req.CollectableFilesFilters
{
    WellKnownFiles = new[] { CollectableFileTypes.Settings, CollectableFileTypes.ErrorLog },
    StartDate = DateTimeOffset.UtcNow.AddDays(-7),
})));
// ship.Data is only a correlation id; the outcome arrives through ShipSucceeded or ShipFailed.
var ship = await hub.ShipOrderById(markerId, orderId);
await Print($"ShipOrderById {orderId}: " + Text(ship) + $" correlation {ship.Data}");
// Unlike ship, unship returns its outcome directly in Data, with the order id and correlation id.
var unship = await hub.UnshipOrderById(markerId, orderId);
await Print($"UnshipOrderById {orderId}: " + (unship.IsSuccessful ? "ok" : "failed: " + unship.Message) + $" order {unship.Data?.OrderId}, correlation {unship.Data?.CorrelationId}");
// push.Data is the correlation id that the later SettingsApplied event carries.
var push = await hub.PushSettings(markerId, new Dictionary<string, object> { ["WatermarkText"] = "Remote support", ["JpegQuality"] = 90 }, true);
await Print("PushSettings: " + Text(push) + $" correlation {push.Data}");

// Answers come as events; wait for them (at most 30 seconds).
await Task.WhenAny(Task.WhenAll(filesArrived.Task, shipAnswered.Task, settingsApplied.Task), Task.Delay(TimeSpan.FromSeconds(30)));
await hub.Connection.StopAsync();
return 0;

// Print returns a Task so that event handlers which must return one can end with it.
static Task Print(string line)
{
    Console.WriteLine(line);
    return Task.CompletedTask;
}

// Text turns any result into "ok" or "failed: " followed by its message.
static string Text(EvnoLia.Results.Result result) => result.IsSuccessful ? "ok" : "failed: " + result.Message;
