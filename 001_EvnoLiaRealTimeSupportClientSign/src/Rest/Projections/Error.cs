/*
 * A message carried by ship failures and unship results as Error.
 */
namespace EvnoLia.RealTimeSupport.Rest.Projections
{
    public class Error
    {
        public string Message { get; set; }
    }
}
