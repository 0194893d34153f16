/*
 * Immutable receiver details, mapped from response models and back to requests.
 */
namespace EvnoLia.RealTimeSupport.Core.Records
{
    public record ReceiverMeta(string ProductName, string ProductVersion, string FingerprintId, string DisplayName, string Platform, string UserAgent);
}
