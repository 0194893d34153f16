/*
 * Wraps the token endpoints of an HTTP API (issuing, refreshing and validating a token), each
 * built with the fluent request builder inherited from HttpApiClientBase on the injected
 * HttpClient. RequestTokenAsync is the single public way to issue a token. It turns the caller's
 * TokenRequest into one of two body shapes and passes it to a private method that posts to the
 * matching path. The base URI is passed in on every call rather than stored. Each result comes
 * back as an HttpResult typed to the response model.
 */
using System;
using System.Net.Http;
using System.Threading;
using System.Threading.Tasks;
using EvnoLia.Net.Http.Api;
using EvnoLia.RealTimeSupport.Client.SignalR.Models;
using EvnoLia.RealTimeSupport.Client.SignalR.Contracts;
using EvnoLia.Results.Http;
using EvnoLia.Net.Http.Models;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Concrete
{
    public class AuthenticationClient : HttpApiClientBase, IAuthenticationClient
    {
        public AuthenticationClient(HttpClient client) : base(client)
        {
        }

        public async Task<HttpResult<GlobalTokenResponse>> RequestTokenAsync(string baseUri, TokenRequest request, CancellationToken cancellationToken = default)
        {
            // A non-empty Team wins even when ServerURL is also set. A null or empty Team falls to
            // the server-URL path, which posts an empty ServerUrl if that is missing too.
            if (!string.IsNullOrEmpty(request.Team))
            {
                return await RequestTokenByTeamAsync(baseUri, request.ToTeamRequest(), cancellationToken);
            }
            return await RequestTokenByServerURLAsync(baseUri, request.ToServerUrlRequest(), cancellationToken);
        }

        public async Task<HttpResult<GlobalTokenResponse>> RefreshTokenAsync(string baseUri, AuthToken currentToken, CancellationToken cancellationToken = default)
        {
            // PUT with no body: the current token is sent only as the authorization.
            return await HttpPut(baseUri, "/token/refresh")
                .AuthorizeWith(currentToken)
                .CancelWith(cancellationToken)
                .Result<GlobalTokenResponse>();
        }

        public async Task<HttpResult<ValidateGlobalTokenResponse>> ValidateTokenAsync(string baseUri, string token, CancellationToken cancellationToken = default)
        {
            var request = new ValidateGlobalTokenRequest
            {
                Token = token
            };
            // Unlike refresh, the token to check goes in the request body, and no authorization is
            // attached.
            return await HttpPost(baseUri, "/token/validate", request)
                .CancelWith(cancellationToken)
                .Result<ValidateGlobalTokenResponse>();
        }

        private async Task<HttpResult<GlobalTokenResponse>> RequestTokenByTeamAsync(string baseUri, GenerateTokenByTeamRequest request, CancellationToken cancellationToken = default)
        {
            return await HttpPost(baseUri, "/token", request)
                .CancelWith(cancellationToken)
                .Result<GlobalTokenResponse>();
        }

        private async Task<HttpResult<GlobalTokenResponse>> RequestTokenByServerURLAsync(string baseUri, GenerateTokenByLegacyServerUrlRequest request, CancellationToken cancellationToken = default)
        {
            return await HttpPost(baseUri, "/token/by-server-url", request)
                .CancelWith(cancellationToken)
                .Result<GlobalTokenResponse>();
        }
    }
}
