/*
 * Request body for issuing a token from a server URL plus username and password; every field
 * defaults to an empty string rather than null.
 */
namespace EvnoLia.RealTimeSupport.Client.SignalR.Models
{
    public class GenerateTokenByLegacyServerUrlRequest
    {
        public string ServerUrl { get; set; } = string.Empty;
        public string Username { get; set; } = string.Empty;
        public string Password { get; set; } = string.Empty;
    }
}
