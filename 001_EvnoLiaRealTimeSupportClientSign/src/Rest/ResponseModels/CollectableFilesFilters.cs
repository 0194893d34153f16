/*
 * File filter as an installation receives it: requested file kinds, optional date range, and the
 * correlation id its answer copies back.
 */
using System;
using System.Collections.Generic;
using EvnoLia.RealTimeSupport.Enums;

namespace EvnoLia.RealTimeSupport.Rest.ResponseModels
{
    public class CollectableFilesFilters
    {
        public IEnumerable<CollectableFileTypes> WellKnownFiles { get; set; }
        public DateTimeOffset? StartDate { get; set; }
        public DateTimeOffset? EndDate { get; set; }
        public Guid CorrelationId { get; set; }
    }
}
