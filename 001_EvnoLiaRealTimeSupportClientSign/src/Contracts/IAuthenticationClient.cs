/*
 * Contract for the HTTP token service: it requests a token from credentials, refreshes one from a
 * current bearer token, and validates a token string, each against a base URI. SenderHubClient
 * uses the request and refresh calls.
 */
using EvnoLia.Net.Http.Models;
using EvnoLia.RealTimeSupport.Client.SignalR.Models;
using System.Threading;
using System.Threading.Tasks;
using EvnoLia.Results.Http;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Contracts
{
    public interface IAuthenticationClient
    {
        Task<HttpResult<GlobalTokenResponse>> RequestTokenAsync(string baseUri, TokenRequest request, CancellationToken cancellationToken = default);

        Task<HttpResult<GlobalTokenResponse>> RefreshTokenAsync(string baseUri, AuthToken currentToken, CancellationToken cancellationToken = default);

        Task<HttpResult<ValidateGlobalTokenResponse>> ValidateTokenAsync(string baseUri, string token, CancellationToken cancellationToken = default);
    }
}
