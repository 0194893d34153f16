// Stands in for the maker's ShipBridge.Extensibility.WebAppSettings: declaration pending issue 13.
using System;

namespace ShipBridge.Extensibility
{
    public static class WebAppSettings
    {
        /// <summary>The setting's value as T.</summary>
        public static T Get<T>(string name)
        {
            throw new NotImplementedException(); // TODO(issue 13)
        }
    }
}
