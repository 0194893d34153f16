/*
 * Runs the sender and receiver hub clients end to end against an in-process server on port 0,
 * built with a temporary users file. InitializeAsync starts the server, records every /token
 * request and points RTS_TOKEN_API_URL at it. Each client made through Sender or Receiver has its
 * connection tracked, so DisposeAsync closes the connections before the server.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Client.SignalR.Concrete;
using EvnoLia.RealTimeSupport.Client.SignalR.Extensions;
using EvnoLia.RealTimeSupport.Client.SignalR.Policies;
using Microsoft.AspNetCore.Builder;
using Microsoft.AspNetCore.SignalR.Client;
using Xunit;
using Req = EvnoLia.RealTimeSupport.Rest.RequestModels;
using Res = EvnoLia.RealTimeSupport.Rest.ResponseModels;

/// <summary>
/// Both hub clients against the stand-in hub and token service, started here on a free port.
/// </summary>
public class HubClientsTests : IAsyncLifetime
{
    private WebApplication server;
    private string url;
    /// <summary>
    /// A concurrent queue is used because middleware records from request threads while the test
    /// reads it.
    /// </summary>
    private readonly ConcurrentQueue<string> tokenCalls = new();
    private readonly List<HubConnection> connections = new();

    public async Task InitializeAsync()
    {
        var data = Directory.CreateTempSubdirectory().FullName;
        File.WriteAllText(Path.Combine(data, "rts-users.json"),
            "[{\"team\":\"t\",\"userName\":\"shop\",\"password\":\"pw\"},{\"team\":\"t\",\"userName\":\"support\",\"password\":\"pw\",\"tokenMinutes\":5}]");
        server = Stubs.Servers.Program.Build(new[] { "--port", "0", "--data", data });
        // The middleware only records the method and path, then always calls next, so requests
        // pass on unchanged.
        server.Use(async (context, next) =>
        {
            if (context.Request.Path.StartsWithSegments("/token"))
            {
                tokenCalls.Enqueue($"{context.Request.Method} {context.Request.Path}");
            }
            await next();
        });
        await server.StartAsync();
        url = server.Urls.First();
        // The variable is set process-wide so that clients built afterwards ask this server for
        // tokens.
        Environment.SetEnvironmentVariable("RTS_TOKEN_API_URL", url);
    }

    public async Task DisposeAsync()
    {
        foreach (var connection in connections)
        {
            await connection.DisposeAsync();
        }
        await server.DisposeAsync();
    }

    private SenderHubClient Sender(string password = "pw")
    {
        var client = new SenderHubClient(new Uri(url + "/hubs/sender"), "t", null, "shop", password);
        connections.Add(client.Connection);
        return client;
    }

    private ReceiverHubClient Receiver()
    {
        var client = new ReceiverHubClient(new Uri(url + "/hubs/receiver"), "t", null, "support", "pw");
        connections.Add(client.Connection);
        return client;
    }

    /// <summary>
    /// Across a stop and a restart, only one POST /token is made. Since the support token lives
    /// five minutes, already within its last ten, a PUT /token/refresh follows.
    /// </summary>
    [Fact]
    public async Task ATokenIsRequestedOnceThenRefreshedInsideItsLastTenMinutes()
    {
        var receiver = Receiver();
        await receiver.Connection.StartAsync();
        await receiver.Connection.StopAsync();
        await receiver.Connection.StartAsync();

        Assert.True((await receiver.RegisterReceiver(new Req.ReceiverMeta { DisplayName = "S" })).IsSuccessful);
        Assert.Single(tokenCalls, "POST /token");
        Assert.Contains("PUT /token/refresh", tokenCalls);
    }

    [Fact]
    public async Task RequestsOfTheReceiverReachTheInstallationAndItsAnswersComeBack()
    {
        var sender = Sender();
        // The handlers are set before start and registration, and each answer copies the incoming
        // correlation id into its reply.
        sender.FilesRequested += f => sender.SendRequestedFilesAsync(new Req.RequestedFiles { CorrelationId = f.CorrelationId, Name = "ErrorLog.txt", Content = new byte[] { 1, 2 } });
        // The returned order id is the order id plus the length of the user name: 40 + 7 for
        // "support" gives the 47 asserted below.
        sender.UnshipOrderByIdRequested += (order, by, user) => Task.FromResult(new Res.UnshipResult { CorrelationId = order.CorrelationId, OrderId = order.OrderId + user.UserName.Length });
        sender.SettingsPushed += s => sender.SettingsAppliedAsync(new Req.AppliedSettings { CorrelationId = s.CorrelationId, Settings = s.Settings });
        await sender.Connection.StartAsync();
        (await sender.RegisterInstallationAsync(new Req.InstallationMeta { MarkerId = "m1", MachineName = "pc" })).ThrowIfUnsuccessful();

        var receiver = Receiver();
        var files = new TaskCompletionSource<Res.RequestedFiles>();
        var applied = new TaskCompletionSource<Res.SettingsPushResult>();
        // Each completion source turns an event into an awaitable value, and WaitAsync bounds each
        // wait at ten seconds.
        receiver.RequestedFilesReceived += f => Task.FromResult(files.TrySetResult(f));
        receiver.SettingsApplied += s => Task.FromResult(applied.TrySetResult(s));
        await receiver.Connection.StartAsync();
        await receiver.RegisterReceiver(new Req.ReceiverMeta { DisplayName = "S" });
        Assert.Equal("pc", (await receiver.FindInstallationByMarkerIdAsync("m1")).Data.MachineName);

        Assert.True((await receiver.RequestFiles("m1", new Req.CollectableFilesFilters())).IsSuccessful);
        Assert.Equal(new byte[] { 1, 2 }, (await files.Task.WaitAsync(TimeSpan.FromSeconds(10))).Content);

        var unship = await receiver.UnshipOrderById("m1", 40);
        Assert.Equal(47, unship.Data.OrderId);

        // The value is passed as a long so that it compares equal after the JSON round trip.
        // PushSettings returns the correlation id that the applied event must carry.
        var pushed = await receiver.PushSettings("m1", new Dictionary<string, object> { ["Quality"] = 90L }, true);
        var result = await applied.Task.WaitAsync(TimeSpan.FromSeconds(10));
        Assert.Equal((pushed.Data, "m1", (object)90L), (result.CorrelationId, result.MarkerId, result.Settings["Quality"]));
    }

    [Fact]
    public async Task AWrongPasswordIsUnauthorizedAndNotRetried()
    {
        var delays = new List<TimeSpan?>();
        var sender = Sender("wrong");
        // The policy reports each retry delay. A single null entry, together with a single token
        // POST, shows that the 401 ended the attempt without a retry.
        var error = await Assert.ThrowsAnyAsync<Exception>(() => new ShortThenLongRetryPolicy().UsePolicy(
            () => sender.Connection.StartAsync(), (e, delay) => { delays.Add(delay); return Task.CompletedTask; }));

        Assert.Contains("401", error.Message);
        Assert.Equal(new TimeSpan?[] { null }, delays);
        Assert.Single(tokenCalls, "POST /token");
    }
}
