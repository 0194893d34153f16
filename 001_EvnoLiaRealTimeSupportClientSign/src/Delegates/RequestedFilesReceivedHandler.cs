/*
 * Async callback receiving RequestedFiles, used by IReceiverHubClient's RequestedFilesReceived
 * event.
 */
using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Delegates
{
    public delegate Task RequestedFilesReceivedHandler(RequestedFiles files);
}
