/*
 * Carrier and tracking number attached to ship success and failure models.
 */
namespace EvnoLia.RealTimeSupport.Rest.Projections
{
    public class ShipDetail
    {
        public string Carrier { get; set; }
        public string TrackingNumber { get; set; }
    }
}
