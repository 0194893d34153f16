/*
 * Immutable collected file: correlation id, name, source path and bytes.
 */
using System;

namespace EvnoLia.RealTimeSupport.Core.Records
{
    public record RequestedFiles(Guid CorrelationId, string Name, string Path, byte[] Content);
}
