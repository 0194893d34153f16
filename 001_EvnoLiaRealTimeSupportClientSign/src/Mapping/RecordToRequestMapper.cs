/*
 * Copies core installation and receiver records into their REST request models field by field, as
 * extension methods so callers can write record.ToRestRequest().
 */
namespace EvnoLia.RealTimeSupport.Client.SignalR.Mapping
{
    using Core = EvnoLia.RealTimeSupport.Core.Records;
    using Rest = EvnoLia.RealTimeSupport.Rest.RequestModels;

    public static class RecordToRequestMapper
    {
        /// <summary>
        /// Only product, version, machine name and marker id are sent. The user and team names that
        /// the response mapper fills are not copied here.
        /// </summary>
        public static Rest.InstallationMeta ToRestRequest(this Core.InstallationMeta installation)
        {
            return new Rest.InstallationMeta
            {
                Product = installation.Product,
                ProductVersion = installation.ProductVersion,
                MachineName = installation.MachineName,
                MarkerId = installation.MarkerId,
            };
        }

        /// <summary>
        /// All six receiver fields are copied, matching the six that the response mapper reads
        /// back.
        /// </summary>
        public static Rest.ReceiverMeta ToRestRequest(this Core.ReceiverMeta receiver)
        {
            return new Rest.ReceiverMeta
            {
                ProductName = receiver.ProductName,
                ProductVersion = receiver.ProductVersion,
                FingerprintId = receiver.FingerprintId,
                DisplayName = receiver.DisplayName,
                Platform = receiver.Platform,
                UserAgent = receiver.UserAgent,
            };
        }
    }
}
