// Stand-in for CookComputing.XmlRpc.XmlRpcStruct (XML-RPC.NET): a string-keyed map sent as an XML-RPC <struct>.
using System.Collections.Generic;

namespace CookComputing.XmlRpc
{
    /// <summary>
    /// Member name to value; ShipBridge.Magento writes it as a struct (e.g. a product filter).
    /// </summary>
    public class XmlRpcStruct : Dictionary<string, object>
    {
    }
}
