/*
 * Async callback with no arguments, raised when the hub signals announcements changed.
 */
using System.Threading.Tasks;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Delegates
{
    public delegate Task AnnouncementsChangedHandler();
}
