// Stands in for the maker's ShipBridge.Extensibility.WebAppSettings: a setting is the environment variable of its name (e.g. EnableRTS=true).
using System;
using System.ComponentModel;

namespace ShipBridge.Extensibility
{
    public static class WebAppSettings
    {
        /// <summary>The environment variable named name, converted to T (invariant culture); unset or empty, T's default.</summary>
        public static T Get<T>(string name)
        {
            var value = Environment.GetEnvironmentVariable(name);
            return string.IsNullOrEmpty(value) ? default(T) : (T)TypeDescriptor.GetConverter(typeof(T)).ConvertFromInvariantString(value);
        }
    }
}
