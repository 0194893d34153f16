// Stand-in for the remote-support hub (SignalR: /hubs/sender for installations, /hubs/receiver for support) and its token service (/token...).
using System.Collections.Concurrent;
using System.Security.Claims;
using System.Security.Cryptography;
using System.Text.Json;
using System.Text.Json.Serialization;
using EvnoLia.RealTimeSupport.Core.Serialization;
using EvnoLia.RealTimeSupport.Rest.ResultModels;
using Microsoft.AspNetCore.SignalR;
using Req = EvnoLia.RealTimeSupport.Rest.RequestModels;
using Res = EvnoLia.RealTimeSupport.Rest.ResponseModels;

namespace Stubs.Servers;

public static class RemoteSupport
{
    public static void AddRemoteSupport(this IServiceCollection services)
    {
        services.AddSingleton<SupportDesk>();
        services.AddSignalR().AddJsonProtocol(options => AddConverters(options.PayloadSerializerOptions));
    }

    /// <summary>
    /// Maps the token service, the two hubs (a token from the service required), POST /announcements,
    /// which replaces data/announcements.json and tells every installation, and GET /stored.
    /// </summary>
    public static void MapRemoteSupport(this WebApplication app, string dataDir)
    {
        var desk = app.Services.GetRequiredService<SupportDesk>();
        desk.DataDir = dataDir;

        // SignalR clients send the token as access_token in the query (WebSockets) or as a Bearer header.
        app.Use(async (context, next) =>
        {
            if (context.Request.Path.StartsWithSegments("/hubs"))
            {
                var user = desk.UserOf(context.Request.Query["access_token"].FirstOrDefault() ?? BearerOf(context.Request));
                if (user == null)
                {
                    context.Response.StatusCode = StatusCodes.Status401Unauthorized;
                    return;
                }
                context.User = new ClaimsPrincipal(new ClaimsIdentity(new[]
                {
                    new Claim(ClaimTypes.Name, user.UserName),
                    new Claim(ClaimTypes.GivenName, user.FirstName ?? ""),
                    new Claim(ClaimTypes.Surname, user.LastName ?? ""),
                    new Claim("team", user.Team ?? ""),
                }, "Bearer"));
            }
            await next();
        });

        app.MapPost("/token", (TokenBody body) => desk.Issue(
            u => Same(u.Team, body.Team) && Same(u.UserName, body.Username) && u.Password == body.Password));
        app.MapPost("/token/by-server-url", (TokenBody body) => desk.Issue(
            u => Same(u.ServerUrl?.TrimEnd('/'), body.ServerUrl?.TrimEnd('/')) && Same(u.UserName, body.Username) && u.Password == body.Password));
        app.MapPut("/token/refresh", (HttpRequest request) => desk.Refresh(BearerOf(request)));
        app.MapPost("/token/validate", (TokenBody body) => desk.Validate(body.Token));

        app.MapHub<SenderHub>("/hubs/sender");
        app.MapHub<ReceiverHub>("/hubs/receiver");

        app.MapPost("/announcements", async (HttpRequest request) =>
        {
            var text = await new StreamReader(request.Body).ReadToEndAsync();
            try
            {
                JsonSerializer.Deserialize<List<Res.Announcement>>(text, SupportDesk.Json);
            }
            catch (JsonException e)
            {
                return Results.BadRequest(e.Message);
            }
            File.WriteAllText(desk.AnnouncementsFile, text);
            await desk.Senders.Clients.All.SendAsync("AnnouncementsChanged");
            return Results.Ok();
        });

        // What installations keep on the hub (SaveSettings by marker id, UpdateActionStatus), read back.
        app.MapGet("/stored", () => Results.Json(new { desk.SavedSettings, desk.ActionStatuses }, SupportDesk.Json));
    }

    /// <summary>
    /// The converters the hub clients add to their JSON protocol.
    /// </summary>
    public static JsonSerializerOptions AddConverters(JsonSerializerOptions options)
    {
        options.Converters.Add(new JsonStringEnumConverter());
        options.Converters.Add(new JsonTextUtcDateTimeConverter());
        options.Converters.Add(new IDictionaryStringObjectJsonConverter());
        return options;
    }

    private static string BearerOf(HttpRequest request)
    {
        var header = request.Headers.Authorization.ToString();
        return header.StartsWith("Bearer ", StringComparison.OrdinalIgnoreCase) ? header.Substring(7) : null;
    }

    private static bool Same(string a, string b) => string.Equals(a, b, StringComparison.OrdinalIgnoreCase);

    public record TokenBody(string Team, string ServerUrl, string Username, string Password, string Token);
}

/// <summary>
/// A user the token service accepts (data/rts-users.json).
/// </summary>
public record RtsUser(string Team, string ServerUrl, string UserName, string Password, string FirstName, string LastName, int TokenMinutes = 60);

/// <summary>
/// A connected support-side client, the installations it follows by marker id, and who signed it in.
/// </summary>
public class Receiver
{
    public Res.ReceiverMeta Meta { get; set; }
    public Res.ExternalUser User { get; init; }
    public ConcurrentDictionary<string, bool> Markers { get; } = new();
}

/// <summary>
/// What both hubs and the token service share: issued tokens, connected installations and receivers, open
/// requests (correlation id to the receiver that asked), saved settings and action statuses.
/// </summary>
public class SupportDesk(IHubContext<SenderHub> senders, IHubContext<ReceiverHub> receivers)
{
    public static readonly JsonSerializerOptions Json = RemoteSupport.AddConverters(new JsonSerializerOptions(JsonSerializerDefaults.Web));

    private readonly ConcurrentDictionary<string, (RtsUser User, DateTime ValidTo)> tokens = new();

    public IHubContext<SenderHub> Senders => senders;
    public IHubContext<ReceiverHub> Receivers => receivers;
    public string DataDir { get; set; }
    public string AnnouncementsFile => Path.Combine(DataDir, "announcements.json");
    public ConcurrentDictionary<string, Res.Installation> Installations { get; } = new();
    public ConcurrentDictionary<string, Receiver> ReceiverClients { get; } = new();
    public ConcurrentDictionary<Guid, string> Requests { get; } = new();
    public ConcurrentDictionary<string, IDictionary<string, object>> SavedSettings { get; } = new();
    public ConcurrentQueue<Req.ActionStatus> ActionStatuses { get; } = new();

    public IResult Issue(Func<RtsUser, bool> accepts)
    {
        var users = JsonSerializer.Deserialize<List<RtsUser>>(File.ReadAllText(Path.Combine(DataDir, "rts-users.json")), Json);
        return Issue(users.FirstOrDefault(accepts));
    }

    /// <summary>
    /// A refresh replaces the still valid token it is authorized with.
    /// </summary>
    public IResult Refresh(string token) => Issue(token != null && UserOf(token) != null && tokens.TryRemove(token, out var old) ? old.User : null);

    public IResult Validate(string token)
    {
        tokens.TryGetValue(token ?? "", out var entry);
        var valid = entry.ValidTo > DateTime.UtcNow;
        return Results.Json(new { isValid = valid, validTo = valid ? entry.ValidTo : default });
    }

    public RtsUser UserOf(string token) =>
        token != null && tokens.TryGetValue(token, out var entry) && entry.ValidTo > DateTime.UtcNow ? entry.User : null;

    /// <summary>
    /// The most recently registered installation with this marker id, or null.
    /// </summary>
    public Res.Installation Find(string markerId) =>
        Installations.Values.Where(i => i.MarkerId == markerId).OrderByDescending(i => i.ConnectedAt).FirstOrDefault();

    public IEnumerable<Res.ReceiverMeta> SubscribedTo(string markerId) =>
        ReceiverClients.Values.Where(r => r.Meta != null && markerId != null && r.Markers.ContainsKey(markerId)).Select(r => r.Meta).ToList();

    public IEnumerable<Res.Announcement> ActiveAnnouncements()
    {
        var all = File.Exists(AnnouncementsFile)
            ? JsonSerializer.Deserialize<List<Res.Announcement>>(File.ReadAllText(AnnouncementsFile), Json)
            : new List<Res.Announcement>();
        var now = DateTimeOffset.UtcNow;
        return all.Where(a => a.ActiveFrom <= now && (a.ActiveUntil == null || a.ActiveUntil >= now)).ToList();
    }

    /// <summary>
    /// Sends an installation's answer to the receiver whose request has this correlation id.
    /// </summary>
    public async Task<RestResult> Answer(Guid correlationId, string method, object answer)
    {
        if (!Requests.TryGetValue(correlationId, out var receiverId))
        {
            return new RestResult { Message = $"No request has the correlation id {correlationId}." };
        }
        await receivers.Clients.Client(receiverId).SendAsync(method, answer);
        return new RestResult { IsSuccessful = true };
    }

    private IResult Issue(RtsUser user)
    {
        if (user == null)
        {
            return Results.Unauthorized();
        }
        var token = Convert.ToHexString(RandomNumberGenerator.GetBytes(24));
        var validFrom = DateTime.UtcNow;
        var validTo = validFrom.AddMinutes(user.TokenMinutes);
        tokens[token] = (user, validTo);
        return Results.Json(new { token_type = "Bearer", access_token = token, validFrom, validTo });
    }
}

/// <summary>
/// The installation side (SenderHubClient).
/// </summary>
public class SenderHub(SupportDesk desk) : Hub
{
    private string Marker => desk.Installations.TryGetValue(Context.ConnectionId, out var installation) ? installation.MarkerId : null;

    public async Task<RestResult<Res.Installation>> RegisterInstallation(Req.InstallationMeta meta)
    {
        var installation = new Res.Installation
        {
            Product = meta.Product,
            ProductVersion = meta.ProductVersion,
            MachineName = meta.MachineName,
            MarkerId = meta.MarkerId,
            UserName = Context.User.Identity.Name,
            TeamName = Context.User.FindFirst("team")?.Value,
            ConnectionId = Context.ConnectionId,
            ConnectedAt = DateTimeOffset.UtcNow,
        };
        desk.Installations[Context.ConnectionId] = installation;
        await desk.Receivers.Clients.All.SendAsync("InstallationFound", installation);
        return new() { IsSuccessful = true, Data = installation };
    }

    public RestResult<IEnumerable<Res.ReceiverMeta>> ListSubscribedReceivers() => new() { IsSuccessful = true, Data = desk.SubscribedTo(Marker) };

    public Task<RestResult> SendRequestedFiles(Req.RequestedFiles files) => desk.Answer(files.CorrelationId, "RequestedFilesReceived",
        new Res.RequestedFiles { CorrelationId = files.CorrelationId, Name = files.Name, Content = files.Content });

    public RestResult<IEnumerable<Res.Announcement>> GetActiveAnnouncements() => new() { IsSuccessful = true, Data = desk.ActiveAnnouncements() };

    public RestResult SaveSettings(IDictionary<string, object> settings)
    {
        desk.SavedSettings[Marker ?? Context.ConnectionId] = settings;
        return new() { IsSuccessful = true };
    }

    public Task<RestResult> SettingsApplied(Req.AppliedSettings applied) => desk.Answer(applied.CorrelationId, "SettingsApplied",
        new Res.SettingsPushResult { CorrelationId = applied.CorrelationId, MarkerId = Marker, Settings = applied.Settings });

    public Task<RestResult> OrderShippingSuccessful(Req.ShipSuccess ship) => desk.Answer(ship.CorrelationId, "ShipSucceeded",
        new Res.ShipSuccess { CorrelationId = ship.CorrelationId, OrderId = ship.OrderId, Detail = ship.Detail });

    public Task<RestResult> OrderShippingFailed(Req.ShipFailure ship) => desk.Answer(ship.CorrelationId, "ShipFailed",
        new Res.ShipFailure { CorrelationId = ship.CorrelationId, OrderId = ship.OrderId, Error = ship.Error, Detail = ship.Detail });

    public RestResult UpdateActionStatus(Req.ActionStatus status)
    {
        desk.ActionStatuses.Enqueue(status);
        return new() { IsSuccessful = true };
    }

    public override async Task OnDisconnectedAsync(Exception exception)
    {
        if (desk.Installations.TryRemove(Context.ConnectionId, out var installation))
        {
            await desk.Receivers.Clients.All.SendAsync("InstallationLost", installation);
        }
    }
}

/// <summary>
/// The support side (ReceiverHubClient). A receiver registers, follows an installation by finding it by
/// marker id, and sends it requests; each request gets a new correlation id the installation answers with.
/// </summary>
public class ReceiverHub(SupportDesk desk) : Hub
{
    private Receiver Me => desk.ReceiverClients[Context.ConnectionId];

    public override Task OnConnectedAsync()
    {
        desk.ReceiverClients[Context.ConnectionId] = new Receiver
        {
            User = new Res.ExternalUser
            {
                UserName = Context.User.Identity.Name,
                FirstName = Context.User.FindFirst(ClaimTypes.GivenName)?.Value,
                LastName = Context.User.FindFirst(ClaimTypes.Surname)?.Value,
            }
        };
        return Task.CompletedTask;
    }

    public RestResult RegisterReceiver(Req.ReceiverMeta meta)
    {
        Me.Meta = new Res.ReceiverMeta
        {
            ProductName = meta.ProductName,
            ProductVersion = meta.ProductVersion,
            FingerprintId = meta.FingerprintId,
            DisplayName = meta.DisplayName,
            Platform = meta.Platform,
            UserAgent = meta.UserAgent,
        };
        return new() { IsSuccessful = true };
    }

    public RestResult<IEnumerable<Res.Installation>> ListInstallations() => new() { IsSuccessful = true, Data = desk.Installations.Values.ToList() };

    public RestResult<IEnumerable<Res.ReceiverMeta>> ListSubscribedReceivers(string markerId) => new() { IsSuccessful = true, Data = desk.SubscribedTo(markerId) };

    /// <summary>
    /// Finding an installation follows it: it is told ReceiverJoined, its followers Another/AnyReceiverJoined.
    /// </summary>
    public async Task<RestResult<Res.Installation>> FindInstallationByMarkerId(string markerId)
    {
        if (Check(markerId, out var installation) is string error)
        {
            return new() { Message = error };
        }
        if (Me.Markers.TryAdd(markerId, true))
        {
            await Groups.AddToGroupAsync(Context.ConnectionId, markerId);
            await desk.Senders.Clients.Client(installation.ConnectionId).SendAsync("ReceiverJoined", Me.Meta);
            await Clients.OthersInGroup(markerId).SendAsync("AnotherReceiverJoined", installation, Me.Meta);
            await Clients.Group(markerId).SendAsync("AnyReceiverJoined", installation, Me.Meta);
        }
        return new() { IsSuccessful = true, Data = installation };
    }

    public async Task<RestResult> RequestFiles(string markerId, Req.CollectableFilesFilters filters)
    {
        if (Check(markerId, out var installation) is string error)
        {
            return new() { Message = error };
        }
        await desk.Senders.Clients.Client(installation.ConnectionId).SendAsync("FilesRequested", new Res.CollectableFilesFilters
        {
            WellKnownFiles = filters?.WellKnownFiles,
            StartDate = filters?.StartDate,
            EndDate = filters?.EndDate,
            CorrelationId = NewRequest(),
        });
        return new() { IsSuccessful = true };
    }

    public async Task<RestResult<Guid>> RequestShipOrderById(string markerId, int orderId)
    {
        if (Check(markerId, out var installation) is string error)
        {
            return new() { Message = error };
        }
        var order = new Res.ShipOrderById { CorrelationId = NewRequest(), OrderId = orderId };
        await desk.Senders.Clients.Client(installation.ConnectionId).SendAsync("ShipOrderByIdRequested", order, Me.Meta, Me.User);
        return new() { IsSuccessful = true, Data = order.CorrelationId };
    }

    /// <summary>
    /// Waits for the installation's own answer (a client result) and returns it.
    /// </summary>
    public async Task<RestResult<Res.UnshipResult>> RequestUnshipOrderById(string markerId, int orderId)
    {
        if (Check(markerId, out var installation) is string error)
        {
            return new() { Message = error };
        }
        try
        {
            var result = await desk.Senders.Clients.Client(installation.ConnectionId).InvokeAsync<Res.UnshipResult>("UnshipOrderByIdRequested",
                new Req.UnshipOrderById { CorrelationId = Guid.NewGuid(), OrderId = orderId }, Me.Meta, Me.User, Context.ConnectionAborted);
            return new() { IsSuccessful = result?.Error == null, Message = result?.Error?.Message, Data = result };
        }
        catch (Exception e)
        {
            return new() { Message = e.Message };
        }
    }

    public RestResult MarkFilesReceivedSuccessfully(Guid correlationId, string fileName) =>
        desk.Requests.ContainsKey(correlationId) ? new() { IsSuccessful = true } : new() { Message = $"No request has the correlation id {correlationId}." };

    public async Task<RestResult<Guid>> PushSettings(string markerId, IDictionary<string, object> settings, bool forceApply)
    {
        if (Check(markerId, out var installation) is string error)
        {
            return new() { Message = error };
        }
        var pushed = new Res.PushedSettings { CorrelationId = NewRequest(), Settings = settings, ForceApply = forceApply, RequestedBy = Me.User };
        await desk.Senders.Clients.Client(installation.ConnectionId).SendAsync("SettingsPushed", pushed);
        return new() { IsSuccessful = true, Data = pushed.CorrelationId };
    }

    public override async Task OnDisconnectedAsync(Exception exception)
    {
        if (!desk.ReceiverClients.TryRemove(Context.ConnectionId, out var me))
        {
            return;
        }
        foreach (var markerId in me.Markers.Keys)
        {
            var installation = desk.Find(markerId);
            if (installation != null)
            {
                await desk.Senders.Clients.Client(installation.ConnectionId).SendAsync("ReceiverLeft", me.Meta);
            }
            var meta = installation ?? new Res.InstallationMeta { MarkerId = markerId };
            await Clients.OthersInGroup(markerId).SendAsync("AnotherReceiverLeft", meta, me.Meta);
            await Clients.Group(markerId).SendAsync("AnyReceiverLeft", meta, me.Meta);
        }
    }

    private string Check(string markerId, out Res.Installation installation)
    {
        installation = desk.Find(markerId);
        return Me.Meta == null ? "Register the receiver first."
            : installation == null ? $"No installation with the marker id {markerId} is connected." : null;
    }

    private Guid NewRequest()
    {
        var correlationId = Guid.NewGuid();
        desk.Requests[correlationId] = Context.ConnectionId;
        return correlationId;
    }
}
