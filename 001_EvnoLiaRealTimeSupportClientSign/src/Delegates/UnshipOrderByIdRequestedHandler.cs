using System.Threading.Tasks;
using EvnoLia.RealTimeSupport.Rest.ResponseModels;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Delegates
{
    /// <summary>
    /// Raised when a receiver asks this installation to unship an order; the result goes back to
    /// the hub.
    /// </summary>
    public delegate Task<UnshipResult> UnshipOrderByIdRequestedHandler(Rest.RequestModels.UnshipOrderById unshipOrder, ReceiverMeta receiverMeta, ExternalUser externalUser);
}
