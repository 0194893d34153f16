/*
 * Holds an optional user name and URL for an installation.
 */
namespace EvnoLia.RealTimeSupport.Client.SignalR.Models
{
    public class InstallationState
    {
        public string? User { get; set; }
        public string? Url { get; set; }
    }
}
