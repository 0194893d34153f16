/*
 * A settings push as an installation receives it: the values, a force flag, the requesting user
 * and a correlation id.
 */
using System;
using System.Collections.Generic;

namespace EvnoLia.RealTimeSupport.Rest.ResponseModels
{
    public class PushedSettings
    {
        public Guid CorrelationId { get; set; }
        public IDictionary<string, object> Settings { get; set; }
        public bool ForceApply { get; set; }
        public ExternalUser RequestedBy { get; set; }
    }
}
