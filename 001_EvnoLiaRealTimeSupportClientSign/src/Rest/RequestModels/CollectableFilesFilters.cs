using System;
using System.Collections.Generic;
using EvnoLia.RealTimeSupport.Enums;

namespace EvnoLia.RealTimeSupport.Rest.RequestModels
{
    /// <summary>
    /// What the support side asks an installation to collect; the hub adds the correlation id.
    /// </summary>
    public class CollectableFilesFilters
    {
        public IEnumerable<CollectableFileTypes> WellKnownFiles { get; set; }
        public DateTimeOffset? StartDate { get; set; }
        public DateTimeOffset? EndDate { get; set; }
    }
}
