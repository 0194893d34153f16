/*
 * Unship request for one order, tagged with a correlation id.
 */
using System;

namespace EvnoLia.RealTimeSupport.Rest.RequestModels
{
    public class UnshipOrderById
    {
        public Guid CorrelationId { get; set; }
        public int OrderId { get; set; }
    }
}
