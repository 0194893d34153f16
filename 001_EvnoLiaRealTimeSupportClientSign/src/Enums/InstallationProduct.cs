/*
 * The single product value carried by installation metadata in Product.
 */
namespace EvnoLia.RealTimeSupport.Enums
{
    public enum InstallationProduct
    {
        ImageBridge20
    }
}
