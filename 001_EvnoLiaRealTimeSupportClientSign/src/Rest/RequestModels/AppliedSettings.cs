/*
 * Settings an installation sends back, tied to a push by correlation id.
 */
using System;
using System.Collections.Generic;

namespace EvnoLia.RealTimeSupport.Rest.RequestModels
{
    public class AppliedSettings
    {
        public Guid CorrelationId { get; set; }
        public IDictionary<string, object> Settings { get; set; }
    }
}
