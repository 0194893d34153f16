/*
 * Status report for one ship or unship action: correlation id, entity id, action, status, severity
 * and an optional custom message.
 */
using System;
using EvnoLia.RealTimeSupport.Enums;

namespace EvnoLia.RealTimeSupport.Rest.RequestModels
{
    public class ActionStatus
    {
        public Guid CorrelationId { get; set; }
        public int EntityId { get; set; }
        public ActionType Action { get; set; }
        public ActionStatuses Status { get; set; }
        public string CustomMessage { get; set; }
        public Severity Severity { get; set; }
    }
}
