/*
 * Three statuses that ActionStatus reports in its Status field.
 */
namespace EvnoLia.RealTimeSupport.Enums
{
    public enum ActionStatuses
    {
        Started,
        Completed,
        Failed
    }
}
