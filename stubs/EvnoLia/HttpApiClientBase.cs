// Stand-in for the maker's EvnoLia.Net.Http library: JSON requests over HttpClient.
using System;
using System.Net.Http;
using System.Net.Http.Headers;
using System.Text;
using System.Threading;
using System.Threading.Tasks;
using EvnoLia.Net.Http.Extensions;
using EvnoLia.Net.Http.Models;
using EvnoLia.Results.Http;
using Newtonsoft.Json;

namespace EvnoLia.Net.Http.Models
{
    public class AuthToken
    {
        public string Scheme { get; }
        public string Token { get; }

        public AuthToken(string scheme, string token)
        {
            Scheme = scheme;
            Token = token;
        }
    }
}

namespace EvnoLia.Net.Http.Extensions
{
    public static class StringExtensions
    {
        /// <summary>
        /// Joins a base address and a route with exactly one slash between them.
        /// </summary>
        public static string WithRoute(this string baseUri, string route)
        {
            return baseUri.TrimEnd('/') + "/" + (route ?? string.Empty).TrimStart('/');
        }
    }
}

namespace EvnoLia.Net.Http.Api
{
    public abstract class HttpApiClientBase
    {
        private readonly HttpClient client;

        protected HttpApiClientBase(HttpClient client)
        {
            this.client = client;
        }

        protected HttpRequestBuilder HttpPut(string baseUri, string route, object body = null) => new HttpRequestBuilder(client, HttpMethod.Put, baseUri.WithRoute(route), body);

        protected HttpRequestBuilder HttpPost(string baseUri, string route, object body = null) => new HttpRequestBuilder(client, HttpMethod.Post, baseUri.WithRoute(route), body);
    }

    public class HttpRequestBuilder
    {
        private readonly HttpClient client;
        private readonly HttpMethod method;
        private readonly string uri;
        private readonly object body;
        private AuthToken token;
        private CancellationToken cancellationToken;

        internal HttpRequestBuilder(HttpClient client, HttpMethod method, string uri, object body)
        {
            this.client = client;
            this.method = method;
            this.uri = uri;
            this.body = body;
        }

        public HttpRequestBuilder AuthorizeWith(AuthToken token)
        {
            this.token = token;
            return this;
        }

        public HttpRequestBuilder CancelWith(CancellationToken cancellationToken)
        {
            this.cancellationToken = cancellationToken;
            return this;
        }

        /// <summary>
        /// Sends the request; a successful answer's JSON body becomes the data, any other answer
        /// keeps its status code and body text as the message.
        /// </summary>
        public async Task<HttpResult<T>> Result<T>()
        {
            using (var request = new HttpRequestMessage(method, uri))
            {
                if (token != null)
                {
                    request.Headers.Authorization = new AuthenticationHeaderValue(token.Scheme, token.Token);
                }
                if (body != null)
                {
                    request.Content = new StringContent(JsonConvert.SerializeObject(body), Encoding.UTF8, "application/json");
                }
                using (var response = await client.SendAsync(request, cancellationToken).ConfigureAwait(false))
                {
                    var text = response.Content == null ? null : await response.Content.ReadAsStringAsync().ConfigureAwait(false);
                    if (!response.IsSuccessStatusCode)
                    {
                        return new HttpResult<T>(response.StatusCode, default, text);
                    }
                    return new HttpResult<T>(response.StatusCode, string.IsNullOrEmpty(text) ? default : JsonConvert.DeserializeObject<T>(text), null);
                }
            }
        }
    }
}
