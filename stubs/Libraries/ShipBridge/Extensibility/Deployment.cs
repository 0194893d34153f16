// Stands in for the maker's ShipBridge.Extensibility.Deployment: declaration pending issue 13.
using System;

namespace ShipBridge.Extensibility
{
    public static class Deployment
    {
        public static bool IsDeveloperMachine()
        {
            throw new NotImplementedException(); // TODO(issue 13)
        }
    }
}
