/*
 * Async callback receiving the CollectableFilesFilters sent with a files request.
 */
using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Delegates
{
    public delegate Task FilesRequestedHandler(CollectableFilesFilters filters);
}
