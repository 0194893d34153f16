/*
 * Two action kinds, used by ActionStatus in its Action field.
 */
namespace EvnoLia.RealTimeSupport.Enums
{
    public enum ActionType
    {
        Ship,
        Unship
    }
}
