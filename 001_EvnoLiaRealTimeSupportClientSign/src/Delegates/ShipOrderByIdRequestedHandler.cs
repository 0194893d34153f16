using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Delegates
{
    /// <summary>
    /// Raised when a receiver asks this installation to ship an order.
    /// </summary>
    public delegate Task ShipOrderByIdRequestedHandler(ShipOrderById shipOrder, ReceiverMeta receiverMeta, ExternalUser externalUser);
}
