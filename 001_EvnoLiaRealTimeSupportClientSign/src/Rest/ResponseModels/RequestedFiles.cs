/*
 * A collected file as a receiver gets it, including the source Path; Content is nullable.
 */
using System;

namespace EvnoLia.RealTimeSupport.Rest.ResponseModels
{
    public class RequestedFiles
    {
        public Guid CorrelationId { get; set; }
        public string Name { get; set; }
        public string Path { get; set; }
        public byte[] Content { get; set; }
    }
}
