/*
 * Ship request for one order as an installation receives it.
 */
using System;

namespace EvnoLia.RealTimeSupport.Rest.ResponseModels
{
    public class ShipOrderById
    {
        public Guid CorrelationId { get; set; }
        public int OrderId { get; set; }
    }
}
