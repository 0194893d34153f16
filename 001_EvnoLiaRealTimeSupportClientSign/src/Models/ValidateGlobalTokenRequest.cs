namespace EvnoLia.RealTimeSupport.Client.SignalR.Models
{
    /// <summary>
    /// Body for /token/validate. The token travels in the body, not in a header.
    /// </summary>
    public class ValidateGlobalTokenRequest
    {
        public string Token { get; set; } = string.Empty;
    }
}
