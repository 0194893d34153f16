namespace EvnoLia.RealTimeSupport.Enums
{
    /// <summary>
    /// Ordered: a higher value is a more urgent announcement.
    /// </summary>
    public enum AnnouncementPriority
    {
        None,
        Low,
        Normal,
        High
    }
}
