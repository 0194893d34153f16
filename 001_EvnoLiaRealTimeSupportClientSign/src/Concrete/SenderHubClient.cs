/*
 * Connects the sending side to a real-time support hub over SignalR. Outgoing calls invoke a named
 * hub method through InvokeAsync and turn the RestResult reply into a Result. Calls the server
 * makes into this client are registered in AttachEventHandlers and raised as public events. The
 * URI constructor builds the connection itself, with automatic reconnect and JSON converters for
 * enums, UTC dates and object dictionaries. It also sets an access-token provider that keeps one
 * token in cachedToken, refreshes it near expiry, and requests a new one with the stored
 * credentials when none is usable. Both constructors register the event handlers, and the caller
 * starts the connection through Connection before invoking any method.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Net.Http;
using System.Threading.Tasks;
using Microsoft.AspNetCore.Http.Connections.Client;
using Microsoft.AspNetCore.SignalR;
using Microsoft.AspNetCore.SignalR.Client;
using Microsoft.Extensions.DependencyInjection;
using EvnoLia.RealTimeSupport.Client.SignalR.Contracts;
using EvnoLia.RealTimeSupport.Client.SignalR.Delegates;
using EvnoLia.RealTimeSupport.Client.SignalR.Extensions;
using EvnoLia.RealTimeSupport.Client.SignalR.Factories;
using EvnoLia.RealTimeSupport.Client.SignalR.Models;
using EvnoLia.RealTimeSupport.Client.SignalR.Policies;
using EvnoLia.RealTimeSupport.Core.Serialization;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;
using EvnoLia.RealTimeSupport.Rest.ResultModels;
using EvnoLia.Results;
using System.Text.Json.Serialization;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Concrete
{
    public class SenderHubClient : ISenderHubClient
    {
        /// <summary>
        /// Server-side hub method names passed to InvokeAsync; SignalR matches invocations by name,
        /// so each string must equal the hub's method name exactly.
        /// </summary>
        public static class HubMethods
        {
            public const string RegisterInstallation = "RegisterInstallation";
            public const string ListSubscribedReceivers = "ListSubscribedReceivers";
            public const string SendRequestedFiles = "SendRequestedFiles";
            public const string GetActiveAnnouncements = "GetActiveAnnouncements";
            public const string SaveSettings = "SaveSettings";
            public const string SettingsApplied = "SettingsApplied";
            public const string OrderShippingSuccessful = "OrderShippingSuccessful";
            public const string OrderShippingFailed = "OrderShippingFailed";
            public const string UpdateActionStatus = "UpdateActionStatus";
        }

        /// <summary>
        /// Names the server uses to call into this client; AttachEventHandlers registers one
        /// handler for each of these seven names.
        /// </summary>
        public static class HubClientMethods
        {
            public const string ReceiverJoined = "ReceiverJoined";
            public const string ReceiverLeft = "ReceiverLeft";
            public const string FilesRequested = "FilesRequested";
            public const string AnnouncementsChanged = "AnnouncementsChanged";
            public const string ShipOrderByIdRequested = "ShipOrderByIdRequested";
            public const string UnshipOrderByIdRequested = "UnshipOrderByIdRequested";
            public const string SettingsPushed = "SettingsPushed";
        }

        private const string TOKEN_API_URL = "https://api.authority.example";
        /// <summary>
        /// Width of the refresh window before ValidTo, 600 seconds: if ValidTo is T, a token
        /// requested between T-600s and T is refreshed first, while before T-600s the cached one is
        /// returned as is.
        /// </summary>
        private const int TOKEN_RENEW_SEC_BEFORE_EXPIRY = 10 * 60; //10 minutes
        private const string JSON_EXTENSION = "json";

        private readonly HubConnection connection;
        private readonly IAuthenticationClient authClient;
        /// <summary>
        /// Last token produced by the provider from UseTokenCache, which reads and replaces it;
        /// null until the first token request, and reset to null when a refresh throws.
        /// </summary>
        private GlobalTokenResponse cachedToken;

        public HubConnection Connection => connection;

        public event ReceiverHandler ReceiverJoined;
        public event ReceiverHandler ReceiverLeft;
        public event FilesRequestedHandler FilesRequested;
        public event ShipOrderByIdRequestedHandler ShipOrderByIdRequested;
        public event UnshipOrderByIdRequestedHandler UnshipOrderByIdRequested;
        public event AnnouncementsChangedHandler AnnouncementsChanged;
        public event SettingsPushedHandler SettingsPushed;

        /// <summary>
        /// Uses a connection built by the caller, so its URL, token provider, reconnect policy and
        /// JSON settings are the caller's; this constructor only creates its own
        /// AuthenticationClient and registers the handlers.
        /// </summary>
        public SenderHubClient(HubConnection connection)
        {
            this.connection = connection;
            authClient = new AuthenticationClient(new HttpClient());
            AttachEventHandlers();
        }

        /// <summary>
        /// The credentials are kept only inside the token lambdas and are sent again on every fresh
        /// token request; when retryPolicy is null, ShortThenLongRetryPolicy drives automatic
        /// reconnects.
        /// </summary>
        public SenderHubClient(Uri uri, string teamName, string webServiceURL, string userName, string password,
            IRetryPolicy retryPolicy = null)
        {
            // RTS_TOKEN_API_URL points the token service at another address (e.g. the local stand-in).
            var tokenApiUrl = Environment.GetEnvironmentVariable("RTS_TOKEN_API_URL") ?? TOKEN_API_URL;
            // SignalR calls AccessTokenProvider whenever it needs a token, including on start and
            // on reconnect, so the cache decides on each call whether to reuse, refresh or request
            // anew. The refresh lambda reads the cachedToken field when it runs, not when it is
            // built, so it sends the latest cached token.
            connection = new HubConnectionBuilder()
                .WithUrl(uri, (options) =>
                {
                    //Authentication token, cached for faster retries and deeper reconnections where needed
                    options.AccessTokenProvider =
                        UseTokenCache(
                            () => RequestToken(tokenApiUrl, teamName, webServiceURL, userName, password),
                            () => RefreshToken(tokenApiUrl, cachedToken));
                })
                .WithAutomaticReconnect(retryPolicy ?? new ShortThenLongRetryPolicy())
                .AddJsonProtocol((options) =>
                {
                    //Support for JavaScript string Enum conversions in REST models
                    options.PayloadSerializerOptions.Converters.Add(new JsonStringEnumConverter());

                    //Here we opt-out date time handling from System.Text.Json to let it treats all date times as UTC,
                    //which is a common pitfall when working with SignalR
                    options.PayloadSerializerOptions.Converters.Add(new JsonTextUtcDateTimeConverter());

                    //Extended to additionally preserve objects as Dictionary<string, object> instead of JsonElement when casting
                    options.PayloadSerializerOptions.Converters.Add(new IDictionaryStringObjectJsonConverter());
                })
                .Build();

            // Assigning this after Build is fine because the token lambdas read authClient only
            // when SignalR invokes the provider, which happens when the connection starts after
            // the constructor has returned.
            authClient = new AuthenticationClient(new HttpClient());


            AttachEventHandlers();
        }

        /// <summary>
        /// The Installation in the reply is carried through ToResult. InvokeAsync waits for the
        /// server's reply and fails if the connection has not been started.
        /// </summary>
        public async Task<Result<Installation>> RegisterInstallationAsync(Rest.RequestModels.InstallationMeta instalattioMeta)
        {
            var result = await connection.InvokeAsync<RestResult<Installation>>(
                HubMethods.RegisterInstallation
                , instalattioMeta
            );

            return result.ToResult();
        }

        /// <summary>
        /// Unlike the ToResult methods, the reply is unpacked by hand: a failed RestResult becomes
        /// an error carrying the server's Message, and a successful one wraps Data unchanged.
        /// </summary>
        public async Task<Result<IEnumerable<ReceiverMeta>>> ListSubscribedReceiversAsync()
        {
            var result = await connection.InvokeAsync<RestResult<IEnumerable<ReceiverMeta>>>(
                HubMethods.ListSubscribedReceivers
            );

            if (!result.IsSuccessful)
            {
                return ResultFactory.Error<IEnumerable<ReceiverMeta>>(result.Message);
            }

            var receivers = result.Data;
            return ResultFactory.Success(receivers);
        }

        /// <summary>
        /// The reply carries no data, so ToResult maps only the hub's success or failure, as in the
        /// other plain Result methods below.
        /// </summary>
        public async Task<Result> SendRequestedFilesAsync(Rest.RequestModels.RequestedFiles files)
        {
            var result = await connection.InvokeAsync<RestResult>(
                HubMethods.SendRequestedFiles
                , files
            );

            return result.ToResult();
        }

        public async Task<Result> OrderShippingSuccessfulAsync(Rest.RequestModels.ShipSuccess ship)
        {
            var result = await connection.InvokeAsync<RestResult>(
                HubMethods.OrderShippingSuccessful
                , ship
            );

            return result.ToResult();
        }



        public async Task<Result> OrderShippingFailedAsync(Rest.RequestModels.ShipFailure ship)
        {
            var result = await connection.InvokeAsync<RestResult>(
                HubMethods.OrderShippingFailed
                , ship
            );

            return result.ToResult();
        }

        /// <summary>
        /// Same unpacking as ListSubscribedReceiversAsync: on failure the server's Message becomes
        /// the error, and on success Data is returned unchanged.
        /// </summary>
        public async Task<Result<IEnumerable<Announcement>>> GetActiveAnnouncements()
        {
            var result = await connection.InvokeAsync<RestResult<IEnumerable<Announcement>>>(
                HubMethods.GetActiveAnnouncements
            );

            if (!result.IsSuccessful)
            {
                return ResultFactory.Error<IEnumerable<Announcement>>(result.Message);
            }

            var announcements = result.Data;
            return ResultFactory.Success(announcements);
        }



        /// <summary>
        /// Named StoreSettingsAsync but invokes the hub's SaveSettings method, passing the
        /// dictionary as the single argument.
        /// </summary>
        public async Task<Result> StoreSettingsAsync(IDictionary<string, object> settingsDict)
        {
            var result = await connection.InvokeAsync<RestResult>(
                HubMethods.SaveSettings,
                settingsDict
            );

            return result.ToResult();
        }

        public async Task<Result> SettingsAppliedAsync(Rest.RequestModels.AppliedSettings settings)
        {
            var result = await connection.InvokeAsync<RestResult>(
                    HubMethods.SettingsApplied,
                    settings
                );

            return result.ToResult();
        }

        public async Task<Result> UpdateActionStatusAsync(Rest.RequestModels.ActionStatus updateActionStatus)
        {
            var result = await connection.InvokeAsync<RestResult>(
                HubMethods.UpdateActionStatus,
                updateActionStatus
            );

            return result.ToResult();
        }

        /// <summary>
        /// Wraps the two token sources in the string provider SignalR expects. Each call first
        /// checks whether cachedToken is inside its refresh window. It then falls back to a fresh
        /// request when no usable token is left, and returns the access token string of whatever
        /// ends up cached.
        /// </summary>
        private Func<Task<string>> UseTokenCache(Func<Task<GlobalTokenResponse>> requestToken, Func<Task<GlobalTokenResponse>> refreshToken)
        {
            return async () =>
            {
                if (cachedToken is not null)
                {
                    // Both bounds are compared in UTC: the token must still be valid, and ValidTo
                    // minus 600 seconds must already have passed. If ValidTo is T, a call at
                    // T-300s refreshes. A call at T-900s skips this block and reuses the token,
                    // and a call at T+60s skips it and is caught by the expiry check below.
                    if (DateTime.UtcNow < cachedToken.ValidTo.ToUniversalTime()
                        && DateTime.UtcNow > cachedToken.ValidTo.ToUniversalTime().AddSeconds(-TOKEN_RENEW_SEC_BEFORE_EXPIRY))
                    {
                        //Token is close to expiry, but still valid. Lets try and refresh it.
                        try
                        {
                            cachedToken = await refreshToken();
                        }
                        catch
                        {
                            // A failed refresh does not end the call: clearing the cache makes the
                            // check below request a brand-new token with the stored credentials.
                            cachedToken = null;
                        }
                    }
                }

                // Also reached when refreshToken returned null or the token expired unrefreshed;
                // an exception from requestToken is not caught here and propagates out of the
                // provider.
                if (cachedToken is null || DateTime.UtcNow >= cachedToken.ValidTo.ToUniversalTime())
                {
                    //No token is cached, or it's already expired. Lets obtain a new one.
                    cachedToken = await requestToken();
                }

                // The null-conditional matters only if requestToken itself returned null.
                return cachedToken?.AccessToken;
            };

        }

        /// <summary>
        /// Builds a TokenRequest from the stored credentials and asks the token service at
        /// apiServer for a new token; ResolveOrThrow turns the HttpResult into the token or into an
        /// exception that the provider lets propagate.
        /// </summary>
        private async Task<GlobalTokenResponse> RequestToken(string apiServer, string teamName, string serverURL, string userName, string password)
        {
            var request = new TokenRequest()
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
        /// Exchanges the current access token, sent as a Bearer AuthToken, for a new one; a null
        /// oldToken returns null, which UseTokenCache treats as no token and so requests a new one.
        /// </summary>
        private async Task<GlobalTokenResponse> RefreshToken(string apiServer, GlobalTokenResponse oldToken)
        {
            if (oldToken is null)
            {
                return null;
            }

            var currentToken = new Net.Http.Models.AuthToken("Bearer", oldToken.AccessToken);
            var result = await authClient.RefreshTokenAsync(apiServer, currentToken);

            return result.ResolveOrThrow();
        }

        /// <summary>
        /// The void handlers do nothing when their event has no subscriber, and otherwise pass the
        /// handler's Task to AsAction without awaiting it, so the server gets no value back from
        /// them. With several subscribers, invoking the event runs them all, but only the last
        /// one's Task reaches AsAction.
        /// </summary>
        private void AttachEventHandlers()
        {
            connection.On<ReceiverMeta>(
                HubClientMethods.ReceiverJoined,
                    (receiver) =>
                        {
                            if (ReceiverJoined is null)
                            {
                                return;
                            }

                            ReceiverJoined(receiver)
                                .AsAction();
                        }
                );

            connection.On<ReceiverMeta>(
                HubClientMethods.ReceiverLeft,
                    (receiver) =>
                        {
                            if (ReceiverLeft is null)
                            {
                                return;
                            }

                            ReceiverLeft(receiver)
                                .AsAction();
                        }
                );

            connection.On<CollectableFilesFilters>(
                HubClientMethods.FilesRequested,
                    (filters) =>
                        {
                            if (FilesRequested is null)
                            {
                                return;
                            }

                            FilesRequested(filters)
                                .AsAction();
                        }
                );

            connection.On(
                HubClientMethods.AnnouncementsChanged,
                    () =>
                        {
                            if (AnnouncementsChanged is null)
                            {
                                return;
                            }

                            AnnouncementsChanged()
                                    .AsAction();
                        }
                );

            // The server sends three arguments for this call, and the type parameters must match
            // them in order and count.
            connection.On<ShipOrderById, ReceiverMeta, ExternalUser>(
                HubClientMethods.ShipOrderByIdRequested,
                    (shipOrder, receiverMeta, externalUser) =>
                        {
                            if (ShipOrderByIdRequested is null)
                                return;

                            ShipOrderByIdRequested(shipOrder, receiverMeta, externalUser)
                                    .AsAction();
                        }
            );

            // The only handler with a return type: the UnshipResult from the subscribed handler's
            // Task is sent back to the server as the reply. With no subscriber, the client still
            // answers, with the value from ResponseModelsFactory.UnshippingUnsupported.
            connection.On<Rest.RequestModels.UnshipOrderById, ReceiverMeta, ExternalUser, UnshipResult>(
                HubClientMethods.UnshipOrderByIdRequested,
                (unshipOrder, receiverMeta, externalUser) =>
                    UnshipOrderByIdRequested?.Invoke(unshipOrder, receiverMeta, externalUser)
                        ?? Task.FromResult(ResponseModelsFactory.UnshippingUnsupported(nameof(UnshipOrderByIdRequested)))
            );

            connection.On<PushedSettings>(
                HubClientMethods.SettingsPushed,
                    (settings) =>
                        {
                            if (SettingsPushed is null)
                                return;

                            SettingsPushed(settings)
                                    .AsAction();
                        }
            );
        }
    }
}
