using System;
using System.Collections.Generic;

namespace EvnoLia.RealTimeSupport.Rest.ResponseModels
{
    /// <summary>
    /// The settings an installation applied for a push.
    /// </summary>
    public class SettingsPushResult
    {
        public Guid CorrelationId { get; set; }
        public string MarkerId { get; set; }
        public IDictionary<string, object> Settings { get; set; }
    }
}
