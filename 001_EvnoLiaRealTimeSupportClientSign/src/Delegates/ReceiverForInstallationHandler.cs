/*
 * Async callback pairing an InstallationMeta with a ReceiverMeta, used by IReceiverHubClient's
 * receiver join and leave events.
 */
using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Delegates
{
    public delegate Task ReceiverForInstallationHandler(InstallationMeta installationMeta, ReceiverMeta receiverMeta);
}
