// Stand-in for the maker's EvnoLia.Results.Http library: the result of an HTTP call with its status code.
using System.Net;
using System.Net.Http;

namespace EvnoLia.Results.Http
{
    public class HttpResult<T> : Result<T>
    {
        public HttpStatusCode StatusCode { get; }

        public HttpResult(HttpStatusCode statusCode, T data, string message)
            : base((int)statusCode >= 200 && (int)statusCode < 300, data, message, null)
        {
            StatusCode = statusCode;
        }

        /// <summary>
        /// The data of a successful call; otherwise throws with the status code in the message.
        /// </summary>
        public T ResolveOrThrow()
        {
            if (!IsSuccessful)
            {
                throw new HttpRequestException($"Response status code does not indicate success: {(int)StatusCode} ({StatusCode}). {Message}");
            }
            return Data;
        }
    }
}
