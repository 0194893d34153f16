/*
 * Turns an XML string into nested string-keyed dictionaries and, through ToJson, into indented
 * JSON. Each element becomes a key named by its local name. An element with children becomes a
 * nested dictionary, and leaf text stays a string. Leaf text that itself looks like markup is
 * parsed again as its own document. Repeated sibling names become arrays, either through IsArray
 * and ToArrayDictionary or through grouping in ToDictionary. Attributes and namespaces are not
 * carried over, since only local names and element values are read.
 */
using Newtonsoft.Json;
using System;
using System.Collections.Generic;
using System.Linq;
using System.Xml.Linq;

namespace EvnoLia.XmlJson
{
    public static class XMLConverter
    {
        private const string TAG_START = "<";
        private const string TAG_END = ">";

        public static string ToJson(string xmlValue)
        {
            var dictionaryFormat = ToDictionary(xmlValue);                
            return JsonConvert.SerializeObject(dictionaryFormat, Formatting.Indented);
        }

        public static IDictionary<string, object> ToDictionary(this string xmlValue)
        {
            // Null or empty input returns null, so ToJson emits the JSON literal null. Malformed
            // XML throws from XDocument.Parse.
            if (string.IsNullOrEmpty(xmlValue))
                return null;

            return ParseXmlValueAsDictionary(xmlValue);
        }

        private static IDictionary<string, object> ParseXmlValueAsDictionary(this string xmlString)
        {
            var xDocument = XDocument.Parse(xmlString);
            return ToDictionary(xDocument.Elements());
        }

        /// <summary>
        /// Groups sibling pairs by name: one occurrence keeps its value, several become an object
        /// array in document order. Example: empty children x, y, y give {x: "", y: ["", ""]}.
        /// </summary>
        private static IDictionary<string, object> ToDictionary(this IEnumerable<XElement> elements)
            => elements
                    .Select(element => element.ToKeyValuePair())
                    .GroupBy(pair => pair.Key)
                    .ToDictionary(group => group.Key, group => group.Count() > 1 ? (object)group.Select(pair => pair.Value).ToArray() : group.First().Value);


        private static IDictionary<string, object> ToArrayDictionary(this IEnumerable<XElement> elements)
        {
            if (!elements.Any())
                return new Dictionary<string, object>();

            var dict = new Dictionary<string, object>();
            // The key comes from the first child only, and every child's value goes into the array
            // under it. Example: <items><item>1</item><item>2</item></items> gives item: ["1",
            // "2"].
            var key = elements.First().Name.LocalName;
            dict[key] = elements.Select(element => element.ToKeyValuePair().Value).ToArray();
            return dict;

        }
        private static readonly char[] TRIM_CHARS = new char[] { '\r', '\n', ' ', '\t' };


        private static KeyValuePair<string, object> ToKeyValuePair(this XElement element)
        {
            if (element.HasElements)
            {
                var value = IsArray(element.Elements()) ? ToArrayDictionary(element.Elements()) : ToDictionary(element.Elements());
                return new KeyValuePair<string, object>(element.Name.LocalName, value);
            }

            // Value is the unescaped text, so escaped markup such as &lt;b&gt;1&lt;/b&gt; is
            // re-parsed to {b: "1"}. Text that starts with < and ends with > but is not
            // well-formed makes the parse throw.
            if (IsXmlValue(element.Value))
            {
                var childObj = element.Value.ParseXmlValueAsDictionary();
                return new KeyValuePair<string, object>(element.Name.LocalName, childObj);
            }
            return new KeyValuePair<string, object>(element.Name.LocalName, element.Value);

        }
        private static bool IsArray(this IEnumerable<XElement> elements)
        {
            if (!elements.Any())
                return false;
            var firstName = elements.First().Name.LocalName;
            // Only the first child's name is checked: it must occur more than once among the
            // siblings.
            return (elements.Count(e => e.Name.LocalName == firstName) > 1);
        }

        private static bool IsXmlValue(string value)
        {
            if (string.IsNullOrWhiteSpace(value))
                return false;
            var str = value.Trim(TRIM_CHARS);
            return str.StartsWith(TAG_START) && str.EndsWith(TAG_END);
        }
    }
}
