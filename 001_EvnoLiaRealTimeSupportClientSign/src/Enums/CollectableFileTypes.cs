/*
 * File kinds that a files filter can list in WellKnownFiles.
 */
namespace EvnoLia.RealTimeSupport.Enums
{
    public enum CollectableFileTypes
    {
        Settings,
        ErrorLog
    }
}
