// Stand-in for the XML-RPC transport of ShipBridge.Magento (the maker's Magento client): methodCall over HTTP POST, methodResponse and fault.
using System;
using System.Collections;
using System.Globalization;
using System.Linq;
using System.Net;
using System.Reflection;
using System.Text;
using System.Xml.Linq;
using CookComputing.XmlRpc;

namespace ShipBridge.Magento
{
    internal static class XmlRpc
    {
        /// <summary>
        /// Posts methodName(parameters) to the store and returns the answer as T (structs fill T's public
        /// fields and properties by name). A fault is thrown with its faultString and faultCode.
        /// </summary>
        public static T Call<T>(string url, string methodName, params object[] parameters)
        {
            var request = new XElement("methodCall", new XElement("methodName", methodName),
                new XElement("params", parameters.Select(p => new XElement("param", Value(p)))));
            string answer;
            using (var web = new WebClient { Encoding = Encoding.UTF8 })
            {
                web.Headers[HttpRequestHeader.ContentType] = "text/xml";
                answer = web.UploadString(url, "<?xml version=\"1.0\"?>" + request.ToString(SaveOptions.DisableFormatting));
            }

            var response = XDocument.Parse(answer).Root;
            var fault = response.Element("fault");
            if (fault != null)
            {
                var detail = (XmlRpcStruct)Parse(fault.Element("value"));
                throw new InvalidOperationException($"{detail["faultString"]} (fault {detail["faultCode"]})");
            }
            return (T)To(Parse(response.Element("params").Element("param").Element("value")), typeof(T));
        }

        private static XElement Value(object value)
        {
            switch (value)
            {
                case string s: return new XElement("value", new XElement("string", s));
                case bool b: return new XElement("value", new XElement("boolean", b ? "1" : "0"));
                case int or short or long: return new XElement("value", new XElement("int", Convert.ToString(value, CultureInfo.InvariantCulture)));
                case double or float or decimal: return new XElement("value", new XElement("double", Convert.ToString(value, CultureInfo.InvariantCulture)));
                case byte[] bytes: return new XElement("value", new XElement("base64", Convert.ToBase64String(bytes)));
                case IDictionary map:
                    return new XElement("value", new XElement("struct", map.Keys.Cast<object>()
                        .Where(k => map[k] != null).Select(k => Member(k.ToString(), map[k]))));
                case IEnumerable items:
                    return new XElement("value", new XElement("array", new XElement("data", items.Cast<object>().Select(Value))));
                default:
                    // Any other object (ProductImageFile, its Data) goes as a struct of its set public fields and properties.
                    var members = value.GetType().GetFields().Select(f => (f.Name, Value: f.GetValue(value)))
                        .Concat(value.GetType().GetProperties().Select(p => (p.Name, Value: p.GetValue(value))));
                    return new XElement("value", new XElement("struct", members.Where(m => m.Value != null).Select(m => Member(m.Name, m.Value))));
            }
        }

        private static XElement Member(string name, object value) => new XElement("member", new XElement("name", name), Value(value));

        private static object Parse(XElement value)
        {
            var typed = value.Elements().FirstOrDefault();
            if (typed == null)
            {
                return value.Value;
            }
            switch (typed.Name.LocalName)
            {
                case "int":
                case "i4": return int.Parse(typed.Value.Trim(), CultureInfo.InvariantCulture);
                case "boolean": return typed.Value.Trim() == "1";
                case "double": return double.Parse(typed.Value.Trim(), CultureInfo.InvariantCulture);
                case "base64": return Convert.FromBase64String(typed.Value);
                case "nil": return null;
                case "array": return typed.Element("data").Elements("value").Select(Parse).ToArray();
                case "struct":
                    var map = new XmlRpcStruct();
                    foreach (var member in typed.Elements("member"))
                    {
                        map[member.Element("name").Value] = Parse(member.Element("value"));
                    }
                    return map;
                default: return typed.Value;
            }
        }

        private static object To(object value, Type type)
        {
            if (value == null || type.IsInstanceOfType(value))
            {
                return value;
            }
            if (type.IsArray && value is object[] items)
            {
                var array = Array.CreateInstance(type.GetElementType(), items.Length);
                for (var i = 0; i < items.Length; i++)
                {
                    array.SetValue(To(items[i], type.GetElementType()), i);
                }
                return array;
            }
            if (value is XmlRpcStruct map)
            {
                var result = Activator.CreateInstance(type);
                foreach (var member in type.GetMembers(BindingFlags.Public | BindingFlags.Instance))
                {
                    if (!map.TryGetValue(member.Name, out var item)) continue;
                    if (member is FieldInfo field) field.SetValue(result, To(item, field.FieldType));
                    if (member is PropertyInfo property) property.SetValue(result, To(item, property.PropertyType));
                }
                return result;
            }
            return Convert.ChangeType(value, type, CultureInfo.InvariantCulture);
        }
    }
}
