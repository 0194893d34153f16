/*
 * Outcome of an unship for one order, with an Error holding a message.
 */
using System;
using EvnoLia.RealTimeSupport.Rest.Projections;

namespace EvnoLia.RealTimeSupport.Rest.ResponseModels
{
    public class UnshipResult
    {
        public Guid CorrelationId { get; set; }
        public int OrderId { get; set; }
        public Error Error { get; set; }
    }
}
