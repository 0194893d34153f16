/*
 * Installation details as the hub reports them. It adds the user and team names that the request
 * model lacks, and ToRecord maps all six fields in order.
 */
using EvnoLia.RealTimeSupport.Enums;

namespace EvnoLia.RealTimeSupport.Rest.ResponseModels
{
    public class InstallationMeta
    {
        public InstallationProduct Product { get; set; }
        public string ProductVersion { get; set; }
        public string MachineName { get; set; }
        public string MarkerId { get; set; }
        public string UserName { get; set; }
        public string TeamName { get; set; }
    }
}
