/*
 * Failed ship of one order: correlation id, error message holder and any ship detail.
 */
using System;
using EvnoLia.RealTimeSupport.Rest.Projections;

namespace EvnoLia.RealTimeSupport.Rest.RequestModels
{
    public class ShipFailure
    {
        public Guid CorrelationId { get; set; }
        public int OrderId { get; set; }
        public Error Error { get; set; }
        public ShipDetail Detail { get; set; }
    }
}
