/*
 * Immutable installation details that mapping extensions convert from and to models.
 */
using EvnoLia.RealTimeSupport.Enums;

namespace EvnoLia.RealTimeSupport.Core.Records
{
    public record InstallationMeta(InstallationProduct Product, string ProductVersion, string MachineName, string MarkerId, string UserName, string TeamName);
}
