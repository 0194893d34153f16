/*
 * Turns REST response models for installations, receivers and requested files into core records,
 * as extension methods on the response types. The records are built through positional
 * constructors, so argument order must follow each record's parameter order. Swapping two string
 * arguments would still compile.
 */
namespace EvnoLia.RealTimeSupport.Client.SignalR.Mapping
{
    using Core = EvnoLia.RealTimeSupport.Core.Records;
    using Rest = EvnoLia.RealTimeSupport.Rest.ResponseModels;

    public static class ResponseToRecordMapper
    {
        /// <summary>
        /// Unlike the request direction, this also carries the user name and team name.
        /// </summary>
        public static Core.InstallationMeta ToRecord(this Rest.InstallationMeta installationMeta)
        {
            return new Core.InstallationMeta(
                installationMeta.Product,
                installationMeta.ProductVersion,
                installationMeta.MachineName,
                installationMeta.MarkerId,
                installationMeta.UserName,
                installationMeta.TeamName
                );
        }

        public static Core.ReceiverMeta ToRecord(this Rest.ReceiverMeta receiverMeta)
        {
            return new Core.ReceiverMeta(
                receiverMeta.ProductName,
                receiverMeta.ProductVersion,
                receiverMeta.FingerprintId,
                receiverMeta.DisplayName,
                receiverMeta.Platform,
                receiverMeta.UserAgent);
        }

        /// <summary>
        /// Correlation id, name, path and content are passed through as they are, without checks.
        /// </summary>
        public static Core.RequestedFiles ToRecord(this Rest.RequestedFiles requestedFiles)
        {
            return new Core.RequestedFiles(
                requestedFiles.CorrelationId,
                requestedFiles.Name,
                requestedFiles.Path,
                requestedFiles.Content
                );
        }
    }
}
