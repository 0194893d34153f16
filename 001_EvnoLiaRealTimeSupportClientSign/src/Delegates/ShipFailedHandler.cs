/*
 * Async callback receiving a ShipFailure, used by IReceiverHubClient's ShipFailed event.
 */
using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Delegates
{
    public delegate Task ShipFailedHandler(ShipFailure ship);
}
