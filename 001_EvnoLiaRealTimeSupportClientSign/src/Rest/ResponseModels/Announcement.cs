/*
 * Announcement with title, message and ordered priority. ActiveFrom is always set, while
 * ActiveUntil is nullable.
 */
using System;
using EvnoLia.RealTimeSupport.Enums;

namespace EvnoLia.RealTimeSupport.Rest.ResponseModels
{
    public class Announcement
    {
        public string Id { get; set; }
        public string Title { get; set; }
        public string Message { get; set; }
        public AnnouncementPriority Priority { get; set; }
        public DateTimeOffset ActiveFrom { get; set; }
        public DateTimeOffset? ActiveUntil { get; set; }
    }
}
