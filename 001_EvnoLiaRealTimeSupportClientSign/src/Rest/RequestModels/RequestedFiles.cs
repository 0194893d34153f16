/*
 * A collected file an installation sends, with the correlation id of its request.
 */
using System;

namespace EvnoLia.RealTimeSupport.Rest.RequestModels
{
    public class RequestedFiles
    {
        public Guid CorrelationId { get; set; }
        public string Name { get; set; }
        public byte[] Content { get; set; }
    }
}
