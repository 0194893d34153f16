// Stand-in for ShipBridge.Magento.Product (the maker's Magento client): catalog_product.list and .info over XML-RPC.
namespace ShipBridge.Magento
{
    /// <summary>
    /// A catalogue product as the store sends it (the list fills product_id, sku and name only).
    /// </summary>
    public class Product
    {
        public string product_id;
        public string sku;
        public string name;
        public string price;
        public string short_description;
        public string description;

        /// <summary>
        /// The products matching the filters in args (none, or one struct such as {"sku": {"like": "%ab%"}}).
        /// </summary>
        public static Product[] List(string url, string sessionId, object[] args) =>
            XmlRpc.Call<Product[]>(url, "call", sessionId, "catalog_product.list", args);

        /// <summary>
        /// One product by its id (or SKU): args are the product id and optionally the store view.
        /// </summary>
        public static Product Info(string url, string sessionId, params object[] args) =>
            XmlRpc.Call<Product>(url, "call", sessionId, "catalog_product.info", args);
    }
}
