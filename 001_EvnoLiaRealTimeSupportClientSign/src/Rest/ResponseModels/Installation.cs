using System;

namespace EvnoLia.RealTimeSupport.Rest.ResponseModels
{
    /// <summary>
    /// A connected installation as the hub lists it.
    /// </summary>
    public class Installation : InstallationMeta
    {
        public string ConnectionId { get; set; }
        public DateTimeOffset ConnectedAt { get; set; }
    }
}
