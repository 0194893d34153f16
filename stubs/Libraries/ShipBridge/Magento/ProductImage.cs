// Stand-in for ShipBridge.Magento.ProductImage (the maker's Magento client): catalog_product_attribute_media.list/.info/.remove/.create over XML-RPC.
namespace ShipBridge.Magento
{
    /// <summary>
    /// An image of a product's gallery: file is its path under media/catalog/product, url its full address.
    /// </summary>
    public class ProductImage
    {
        public string file;
        public string url;
        public string label;
        public string position;

        /// <summary>
        /// The roles of the image (image, small_image, thumbnail); a property, as callers read it by reflection.
        /// </summary>
        public string[] types { get; set; }

        /// <summary>
        /// The images of the product whose id is args(0), in gallery order.
        /// </summary>
        public static ProductImage[] List(string url, string sessionId, object[] args) =>
            XmlRpc.Call<ProductImage[]>(url, "call", sessionId, "catalog_product_attribute_media.list", args);

        public static ProductImage Info(string url, string sessionId, string productId, string file) =>
            XmlRpc.Call<ProductImage>(url, "call", sessionId, "catalog_product_attribute_media.info", new object[] { productId, file });

        public static bool Remove(string url, string sessionId, string productId, string file) =>
            XmlRpc.Call<bool>(url, "call", sessionId, "catalog_product_attribute_media.remove", new object[] { productId, file });

        /// <summary>
        /// Adds the image to the product's gallery and returns its new file path.
        /// </summary>
        public static string Create(string url, string sessionId, string productId, ProductImageFile image) =>
            XmlRpc.Call<string>(url, "call", sessionId, "catalog_product_attribute_media.create", new object[] { productId, image });
    }
}
