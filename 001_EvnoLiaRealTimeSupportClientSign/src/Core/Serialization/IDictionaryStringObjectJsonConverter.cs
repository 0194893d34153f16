/*
 * Lets System.Text.Json read a JSON object into a string-keyed dictionary of plain .NET values,
 * and write such a dictionary back. Read accepts null or an object and hands over to ReadObject.
 * ReadObject and ReadValue then call each other recursively for nested objects and arrays,
 * consuming the reader token by token. Write serializes each value by its runtime type.
 */
using System;
using System.Collections.Generic;
using System.Text.Json;
using System.Text.Json.Serialization;

namespace EvnoLia.RealTimeSupport.Core.Serialization
{
    /// <summary>
    /// Reads a JSON object into a Dictionary&lt;string, object&gt; whose values are plain .NET values
    /// (string, bool, long or double, null, nested dictionaries and object lists) instead of
    /// JsonElement.
    /// </summary>
    public class IDictionaryStringObjectJsonConverter : JsonConverter<IDictionary<string, object>>
    {
        /// <summary>
        /// Only the interface itself and the concrete Dictionary match; other dictionary types are
        /// left to other converters.
        /// </summary>
        public override bool CanConvert(Type typeToConvert)
            => typeToConvert == typeof(IDictionary<string, object>) || typeToConvert == typeof(Dictionary<string, object>);

        public override IDictionary<string, object> Read(ref Utf8JsonReader reader, Type typeToConvert, JsonSerializerOptions options)
        {
            if (reader.TokenType == JsonTokenType.Null)
            {
                return null;
            }
            if (reader.TokenType != JsonTokenType.StartObject)
            {
                throw new JsonException($"Expected an object, found {reader.TokenType}.");
            }
            return ReadObject(ref reader);
        }

        public override void Write(Utf8JsonWriter writer, IDictionary<string, object> value, JsonSerializerOptions options)
        {
            writer.WriteStartObject();
            foreach (var pair in value)
            {
                writer.WritePropertyName(pair.Key);
                // A null value has no runtime type, so object is used and null is written.
                JsonSerializer.Serialize(writer, pair.Value, pair.Value?.GetType() ?? typeof(object), options);
            }
            writer.WriteEndObject();
        }

        private static Dictionary<string, object> ReadObject(ref Utf8JsonReader reader)
        {
            var dictionary = new Dictionary<string, object>();
            // Each pass reads a property name and then steps onto its value. The loop stops on the
            // object's own EndObject, where a converter must leave the reader. A repeated key
            // keeps its last value.
            while (reader.Read() && reader.TokenType != JsonTokenType.EndObject)
            {
                var key = reader.GetString();
                reader.Read();
                dictionary[key] = ReadValue(ref reader);
            }
            return dictionary;
        }

        private static object ReadValue(ref Utf8JsonReader reader)
        {
            switch (reader.TokenType)
            {
                case JsonTokenType.StartObject:
                    return ReadObject(ref reader);
                case JsonTokenType.StartArray:
                    var list = new List<object>();
                    // The array loop stops on its EndArray. Nested objects and arrays inside it
                    // recurse through ReadValue.
                    while (reader.Read() && reader.TokenType != JsonTokenType.EndArray)
                    {
                        list.Add(ReadValue(ref reader));
                    }
                    return list;
                case JsonTokenType.String:
                    return reader.GetString();
                case JsonTokenType.Number:
                    // Whole numbers that fit in a long become long, and others become double: 90
                    // gives 90L, 1.5 gives 1.5 and 1e30 gives a double.
                    return reader.TryGetInt64(out var number) ? number : (object)reader.GetDouble();
                case JsonTokenType.True:
                    return true;
                case JsonTokenType.False:
                    return false;
                // Null tokens, and any token not listed above, become null.
                default:
                    return null;
            }
        }
    }
}
