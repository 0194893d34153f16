/*
 * Wraps a SignalR hub connection so a receiver can call server hub methods and receive server
 * pushes as .NET events. Outgoing calls go through `connection.InvokeAsync` under a name from
 * `HubMethods`, and the returned `RestResult` is turned into the library's `Result` types.
 * Incoming messages named in `HubClientMethods` are routed to the public events by
 * `AttachEventHandlers`, which both constructors run. The credential-based constructor also builds
 * the connection itself, supplying bearer tokens from `cachedToken`, which `UseTokenCache` reads
 * and rewrites each time the connection asks for a token.
 */
using System;
using System.Collections.Generic;
using System.Net.Http;
using System.Text.Json.Serialization;
using System.Threading.Tasks;
using Microsoft.AspNetCore.SignalR;
using Microsoft.AspNetCore.SignalR.Client;
using Microsoft.Extensions.DependencyInjection;
using EvnoLia.RealTimeSupport.Client.SignalR.Delegates;
using EvnoLia.RealTimeSupport.Client.SignalR.Extensions;
using EvnoLia.RealTimeSupport.Client.SignalR.Models;
using EvnoLia.RealTimeSupport.Client.SignalR.Policies;
using EvnoLia.RealTimeSupport.Client.SignalR.Contracts;
using EvnoLia.RealTimeSupport.Core.Serialization;
using EvnoLia.RealTimeSupport.Enums;
using EvnoLia.RealTimeSupport.Rest.RequestModels;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;
using EvnoLia.RealTimeSupport.Rest.ResultModels;
using EvnoLia.Results;
using EvnoLia.Results.Http;
using ReceiverMeta = EvnoLia.RealTimeSupport.Rest.ResponseModels.ReceiverMeta;
using CollectableFilesFilters = EvnoLia.RealTimeSupport.Rest.RequestModels.CollectableFilesFilters;
using InstallationMeta = EvnoLia.RealTimeSupport.Rest.ResponseModels.InstallationMeta;
using RequestedFiles = EvnoLia.RealTimeSupport.Rest.ResponseModels.RequestedFiles;
using ShipSuccess = EvnoLia.RealTimeSupport.Rest.ResponseModels.ShipSuccess;
using ShipFailure = EvnoLia.RealTimeSupport.Rest.ResponseModels.ShipFailure;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Concrete
{
    public class ReceiverHubClient : IReceiverHubClient
    {
        private const string TOKEN_API_URL = "https://api.example";
        /// <summary>
        /// Width of the renewal window in seconds: a token that will expire within 600 seconds is
        /// refreshed instead of reused.
        /// </summary>
        private const int TOKEN_RENEW_SEC_BEFORE_EXPIRY = 600;

        /// <summary>
        /// The single connection used by every invoke and every handler registration; both
        /// constructors set it before `AttachEventHandlers` runs.
        /// </summary>
        private readonly HubConnection connection;
        private readonly IAuthenticationClient authClient;

        /// <summary>
        /// Last token obtained; null until the first token request and after a failed refresh, and
        /// then filled again by a full credential request.
        /// </summary>
        private GlobalTokenResponse cachedToken = null;

        /// <summary>
        /// Server-side method names passed to `InvokeAsync`; `nameof` makes each string equal to
        /// its constant's name, so these must match the hub's method names exactly.
        /// </summary>
        public static class HubMethods
        {
            public const string RegisterReceiver = nameof(RegisterReceiver);
            public const string FindInstallationByMarkerId = nameof(FindInstallationByMarkerId);
            public const string ListInstallations = nameof(ListInstallations);
            public const string ListSubscribedReceivers = nameof(ListSubscribedReceivers);
            public const string RequestFiles = nameof(RequestFiles);
            public const string RequestShipOrderById = nameof(RequestShipOrderById);
            public const string RequestUnshipOrderById = nameof(RequestUnshipOrderById);
            public const string MarkFilesReceivedSuccessfully = nameof(MarkFilesReceivedSuccessfully);
            public const string PushSettings = nameof(PushSettings);
        }

        /// <summary>
        /// Names the server uses when calling back into this client; `AttachEventHandlers` binds
        /// these names to the matching events.
        /// </summary>
        public static class HubClientMethods
        {
            public const string InstallationFound = nameof(InstallationFound);
            public const string InstallationLost = nameof(InstallationLost);
            public const string AnotherReceiverJoined = nameof(AnotherReceiverJoined);
            public const string AnotherReceiverLeft = nameof(AnotherReceiverLeft);
            public const string AnyReceiverJoined = nameof(AnyReceiverJoined);
            public const string AnyReceiverLeft = nameof(AnyReceiverLeft);
            public const string RequestedFilesReceived = nameof(RequestedFilesReceived);
            public const string FilesRequested = nameof(FilesRequested);
            public const string SettingsApplied = nameof(SettingsApplied);
            public const string ShipSucceeded = nameof(ShipSucceeded);
            public const string ShipFailed = nameof(ShipFailed);
        }

        public HubConnection Connection => connection;

        /// <summary>
        /// Uses a caller-built connection as is, so no token provider, retry policy or JSON
        /// converters are added here; the caller must configure those.
        /// </summary>
        public ReceiverHubClient(HubConnection connection)
        {
            this.connection = connection;
            authClient = new AuthenticationClient(new HttpClient());
            AttachEventHandlers();
        }

        /// <summary>
        /// Builds its own connection from credentials, with a token provider, automatic reconnect
        /// and JSON converters; `retryPolicy` falls back to `ShortThenLongRetryPolicy` when null.
        /// </summary>
        public ReceiverHubClient(Uri uri, string teamName, string webServiceURL, string userName, string password, IRetryPolicy retryPolicy = null)
        {
            // RTS_TOKEN_API_URL points the token service at another address (e.g. the local stand-in).
            var tokenApiUrl = Environment.GetEnvironmentVariable("RTS_TOKEN_API_URL") ?? TOKEN_API_URL;
            connection = new HubConnectionBuilder()
                .WithUrl(uri, options =>
                {
                    // The refresh lambda reads the `cachedToken` field at call time, not at build
                    // time, so it always refreshes the token currently held.
                    options.AccessTokenProvider = UseTokenCache(
                        () => RequestToken(tokenApiUrl, teamName, webServiceURL, userName, password),
                        () => RefreshToken(tokenApiUrl, cachedToken));
                })
                .WithAutomaticReconnect(retryPolicy ?? new ShortThenLongRetryPolicy())
                .AddJsonProtocol(options =>
                {
                    // Registered on the payload serializer, so enum values travel as their names
                    // in both directions; the other two converters apply to every hub payload as
                    // well.
                    options.PayloadSerializerOptions.Converters.Add(new JsonStringEnumConverter());
                    options.PayloadSerializerOptions.Converters.Add(new JsonTextUtcDateTimeConverter());
                    options.PayloadSerializerOptions.Converters.Add(new IDictionaryStringObjectJsonConverter());
                })
                .Build();
            // Created after the connection, but before any token is requested, because the
            // connection only asks for a token when it starts.
            authClient = new AuthenticationClient(new HttpClient());
            AttachEventHandlers();
        }

        public event InstallationHandler InstallationFound;
        public event InstallationHandler InstallationLost;
        public event ReceiverForInstallationHandler AnotherReceiverJoined;
        public event ReceiverForInstallationHandler AnotherReceiverLeft;
        public event ReceiverForInstallationHandler AnyReceiverJoined;
        public event ReceiverForInstallationHandler AnyReceiverLeft;
        public event RequestedFilesReceivedHandler RequestedFilesReceived;
        public event SettingsAppliedHandler SettingsApplied;
        public event ShipSucceededHandler ShipSucceeded;
        public event ShipFailedHandler ShipFailed;

        /// <summary>
        /// Sends the receiver's description and collapses the returned `RestResult` into a plain
        /// success or failure `Result`.
        /// </summary>
        public async Task<Result> RegisterReceiver(Rest.RequestModels.ReceiverMeta receiverMeta)
        {
            var result = await connection.InvokeAsync<RestResult>(HubMethods.RegisterReceiver, receiverMeta);
            return result.ToResult();
        }

        /// <summary>
        /// On failure only the server message is kept; on success `Data` is passed through
        /// unchanged, even if it is null.
        /// </summary>
        public async Task<Result<IEnumerable<Installation>>> ListInstallationsAsync()
        {
            var result = await connection.InvokeAsync<RestResult<IEnumerable<Installation>>>(HubMethods.ListInstallations);
            if (!result.IsSuccessful)
            {
                return ResultFactory.Error<IEnumerable<Installation>>(result.Message);
            }

            var installations = result.Data;
            return ResultFactory.Success<IEnumerable<Installation>>(installations);
        }

        /// <summary>
        /// Same unwrapping as the list call: an unsuccessful `RestResult` becomes an error carrying
        /// its message, otherwise its `Data` is returned.
        /// </summary>
        public async Task<Result<Installation>> FindInstallationByMarkerIdAsync(string markerId)
        {
            var result = await connection.InvokeAsync<RestResult<Installation>>(HubMethods.FindInstallationByMarkerId, markerId);
            if (!result.IsSuccessful)
            {
                return ResultFactory.Error<Installation>(result.Message);
            }

            var installation = result.Data;
            return ResultFactory.Success<Installation>(installation);
        }

        public async Task<Result<IEnumerable<ReceiverMeta>>> ListSubscribedReceiversAsync(string markerId)
        {
            var result = await connection.InvokeAsync<RestResult<IEnumerable<ReceiverMeta>>>(HubMethods.ListSubscribedReceivers, markerId);
            if (!result.IsSuccessful)
            {
                return ResultFactory.Error<IEnumerable<ReceiverMeta>>(result.Message);
            }

            var receivers = result.Data;
            return ResultFactory.Success<IEnumerable<ReceiverMeta>>(receivers);
        }

        /// <summary>
        /// The files themselves are not returned here; they arrive later through the
        /// `RequestedFilesReceived` event.
        /// </summary>
        public async Task<Result> RequestFiles(string markerId, CollectableFilesFilters filters)
        {
            var result = await connection.InvokeAsync<RestResult>(HubMethods.RequestFiles, markerId, filters);
            return result.ToResult();
        }

        /// <summary>
        /// The returned `Guid` identifies the push; the outcome is reported later through
        /// `SettingsApplied`.
        /// </summary>
        public async Task<ValueResult<Guid>> PushSettings(string markerId, IDictionary<string, object> settings, bool forceApply)
        {
            var result = await connection.InvokeAsync<RestResult<Guid>>(HubMethods.PushSettings, markerId, settings, forceApply);
            return result.ToValueResult();
        }

        /// <summary>
        /// As with settings, the result holds only a `Guid`; success or failure arrives later
        /// through `ShipSucceeded` or `ShipFailed`.
        /// </summary>
        public async Task<ValueResult<Guid>> ShipOrderById(string markerId, int orderId)
        {
            var result = await connection.InvokeAsync<RestResult<Guid>>(HubMethods.RequestShipOrderById, markerId, orderId);
            return result.ToValueResult();
        }

        /// <summary>
        /// Unlike the other calls, this returns the server's `RestResult` as is, so the caller has
        /// to check `IsSuccessful` itself.
        /// </summary>
        public async Task<RestResult<UnshipResult>> UnshipOrderById(string markerId, int orderId)
        {
            return await connection.InvokeAsync<RestResult<UnshipResult>>(HubMethods.RequestUnshipOrderById, markerId, orderId);
        }

        /// <summary>
        /// Sends the correlation id and file name back to the server and reduces the reply to a
        /// plain `Result`.
        /// </summary>
        public async Task<Result> MarkFilesReceivedSuccessfully(Guid correlationId, string fileName)
        {
            var result = await connection.InvokeAsync<RestResult>(HubMethods.MarkFilesReceivedSuccessfully, correlationId, fileName);
            return result.ToResult();
        }

        /// <summary>
        /// Returns the function SignalR calls whenever it needs an access token, so it runs on the
        /// first connect and again on each reconnect.
        /// </summary>
        private Func<Task<string>> UseTokenCache(Func<Task<GlobalTokenResponse>> requestToken, Func<Task<GlobalTokenResponse>> refreshToken) => 
            async () =>
            {
                // Refresh only inside the last 600 seconds of validity: with 300 seconds left it
                // refreshes, with 900 seconds left the cached token is reused, and once expired it
                // skips straight to a new request.
                if (cachedToken != null && DateTime.UtcNow < cachedToken.ValidTo.ToUniversalTime() && DateTime.UtcNow > cachedToken.ValidTo.ToUniversalTime().AddSeconds(-TOKEN_RENEW_SEC_BEFORE_EXPIRY))
                {
                    try
                    {
                        cachedToken = await refreshToken();
                    }
                    catch
                    {
                        // Any refresh failure discards the token, so the check below falls back to
                        // a full credential request instead of failing the connect.
                        cachedToken = null;
                    }
                }

                // Also covers the first call and a refresh that returned null, both of which leave
                // `cachedToken` null.
                if (cachedToken == null || DateTime.UtcNow >= cachedToken.ValidTo.ToUniversalTime())
                {
                    cachedToken = await requestToken();
                }

                // Yields null only if the request itself returned null; failures in `requestToken`
                // propagate to the connection.
                return cachedToken?.AccessToken;
            };

        /// <summary>
        /// Logs in with the constructor's team, server address, user name and password;
        /// `ResolveOrThrow` turns a failed result into an exception for `UseTokenCache`.
        /// </summary>
        private async Task<GlobalTokenResponse> RequestToken(string apiServer, string teamName, string serverURL, string userName, string password)
        {
            var request = new TokenRequest
            {
                Team = teamName,
                ServerURL = serverURL,
                Username = userName,
                Password = password,
            };
            var result = await authClient.RequestTokenAsync(apiServer, request);
            return result.ResolveOrThrow();
        }

        /// <summary>
        /// Returns null without a network call when no token exists, which `UseTokenCache` then
        /// treats as needing a new request.
        /// </summary>
        private async Task<GlobalTokenResponse> RefreshToken(string apiServer, GlobalTokenResponse oldToken)
        {
            if (oldToken == null)
            {
                return null;
            }

            // The expiring token is sent as a bearer token to obtain its replacement.
            var currentToken = new Net.Http.Models.AuthToken("Bearer", oldToken.AccessToken);
            var result = await authClient.RefreshTokenAsync(apiServer, currentToken);
            return result.ResolveOrThrow();
        }

        /// <summary>
        /// Must run once per instance, since each `On` call adds another handler for that name.
        /// </summary>
        private void AttachEventHandlers()
        {
            // Each handler raises the matching event only when it has subscribers; events with no
            // subscribers simply drop the server message.
            connection.On<Installation>(HubClientMethods.InstallationFound, 
                installation => InstallationFound?.Invoke(installation).AsAction());
            
            connection.On<Installation>(HubClientMethods.InstallationLost, 
                installation => InstallationLost?.Invoke(installation).AsAction());
            
            connection.On<InstallationMeta, ReceiverMeta>(HubClientMethods.AnotherReceiverJoined, 
                (installationMeta, receiverMeta) => AnotherReceiverJoined?.Invoke(installationMeta, receiverMeta).AsAction());
            
            connection.On<InstallationMeta, ReceiverMeta>(HubClientMethods.AnotherReceiverLeft, 
                (installationMeta, receiverMeta) => AnotherReceiverLeft?.Invoke(installationMeta, receiverMeta).AsAction());
            
            connection.On<InstallationMeta, ReceiverMeta>(HubClientMethods.AnyReceiverJoined, 
                (installationMeta, receiverMeta) => AnyReceiverJoined?.Invoke(installationMeta, receiverMeta).AsAction());
            
            connection.On<InstallationMeta, ReceiverMeta>(HubClientMethods.AnyReceiverLeft, 
                (installationMeta, receiverMeta) => AnyReceiverLeft?.Invoke(installationMeta, receiverMeta).AsAction());
            
            connection.On<RequestedFiles>(HubClientMethods.RequestedFilesReceived, 
                files => RequestedFilesReceived?.Invoke(files).AsAction());
            
            connection.On<SettingsPushResult>(HubClientMethods.SettingsApplied, 
                settingsResult => SettingsApplied?.Invoke(settingsResult).AsAction());
            
            connection.On<ShipSuccess>(HubClientMethods.ShipSucceeded, 
                ship => ShipSucceeded?.Invoke(ship).AsAction());
            
            connection.On<ShipFailure>(HubClientMethods.ShipFailed, 
                ship => ShipFailed?.Invoke(ship).AsAction());
        }
    }
}
