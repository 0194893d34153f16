/*
 * Successful ship of one order as receivers get it, with carrier details.
 */
using System;
using EvnoLia.RealTimeSupport.Rest.Projections;

namespace EvnoLia.RealTimeSupport.Rest.ResponseModels
{
    public class ShipSuccess
    {
        public Guid CorrelationId { get; set; }
        public int OrderId { get; set; }
        public ShipDetail Detail { get; set; }
    }
}
