/*
 * Async callback receiving a ReceiverMeta, used for SenderHubClient's ReceiverJoined and
 * ReceiverLeft events.
 */
using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Delegates
{
    public delegate Task ReceiverHandler(ReceiverMeta receiverMeta);
}
