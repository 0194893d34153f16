/*
 * Async callback receiving one Installation, used for IReceiverHubClient's found and lost events.
 */
using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Delegates
{
    public delegate Task InstallationHandler(Installation installation);
}
