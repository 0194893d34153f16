// Stand-in for ShipBridge.Magento.Connection (the maker's Magento client): the XML-RPC login.
namespace ShipBridge.Magento
{
    public static class Connection
    {
        /// <summary>
        /// Logs in to the store's XML-RPC API (login(user, apiKey)) and returns the session id.
        /// </summary>
        public static string Login(string url, string user, string apiKey) => XmlRpc.Call<string>(url, "login", user, apiKey);
    }
}
