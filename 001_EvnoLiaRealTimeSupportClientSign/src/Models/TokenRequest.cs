/*
 * Caller-facing token request that holds both the team and the server URL. AuthenticationClient
 * chooses between the two converters by Team.
 */
namespace EvnoLia.RealTimeSupport.Client.SignalR.Models
{
    public class TokenRequest
    {
        public string? Team { get; set; }
        public string? ServerURL { get; set; }
        public string? Username { get; set; }
        public string? Password { get; set; }

        /// <summary>
        /// A null Team becomes an empty string; username and password are copied as given.
        /// </summary>
        public GenerateTokenByTeamRequest ToTeamRequest() => new()
        {
            Team = Team ?? string.Empty,
            Username = Username,
            Password = Password
        };

        public GenerateTokenByLegacyServerUrlRequest ToServerUrlRequest() => new()
        {
            ServerUrl = ServerURL ?? string.Empty,
            Username = Username,
            Password = Password,
        };

    }
}
