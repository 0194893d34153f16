using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Delegates
{
    /// <summary>
    /// Reports a successful ship to receivers.
    /// </summary>
    public delegate Task ShipSucceededHandler(ShipSuccess ship);
}
