/*
 * Request body for issuing a token from a team name with username and password; fields default to
 * empty strings.
 */
namespace EvnoLia.RealTimeSupport.Client.SignalR.Models
{
    public class GenerateTokenByTeamRequest
    {
        public string Team { get; set; } = string.Empty;
        public string Username { get; set; } = string.Empty;
        public string Password { get; set; } = string.Empty;
    }
}
