/*
 * Builds a fallback UnshipResult for a SignalR hub event the application does not handle. It has
 * an empty correlation id, order id zero and an error message naming the event.
 */
using System;
using Rest = EvnoLia.RealTimeSupport.Rest;

namespace EvnoLia.RealTimeSupport.Client.SignalR.Factories
{
    public class ResponseModelsFactory
    {
        public static Rest.ResponseModels.UnshipResult UnshippingUnsupported(string hubEventName)
        {
            return new Rest.ResponseModels.UnshipResult
            {
                CorrelationId = Guid.Empty,
                OrderId = 0,
                Error = new Rest.Projections.Error
                {
                    Message = $"SignalR Hub event {hubEventName} is not being handled by the application.",
                }
            };
        }
    }
}
