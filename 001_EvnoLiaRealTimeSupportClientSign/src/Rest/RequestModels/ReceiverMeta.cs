/*
 * Describes a support client when it registers through RegisterReceiver. The example fills
 * FingerprintId with the machine name.
 */
namespace EvnoLia.RealTimeSupport.Rest.RequestModels
{
    public class ReceiverMeta
    {
        public string ProductName { get; set; }
        public string ProductVersion { get; set; }
        public string FingerprintId { get; set; }
        public string DisplayName { get; set; }
        public string Platform { get; set; }
        public string UserAgent { get; set; }
    }
}
