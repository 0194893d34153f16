/*
 * Three severity levels that ActionStatus carries beside its custom message.
 */
namespace EvnoLia.RealTimeSupport.Enums
{
    public enum Severity
    {
        Ok,
        Warning,
        Error
    }
}
