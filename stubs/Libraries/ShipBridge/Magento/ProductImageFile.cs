// Stand-in for ShipBridge.Magento.ProductImageFile (the maker's Magento client): a new gallery image, sent as a struct to catalog_product_attribute_media.create.
namespace ShipBridge.Magento
{
    public class ProductImageFile
    {
        /// <summary>
        /// The image bytes: content is Base64 text, mime e.g. image/jpeg.
        /// </summary>
        public struct Data
        {
            public string content;
            public string mime;
        }

        public Data file;
        public string label;
        public string exclude;
        public string[] types;
        public string position;
    }
}
