// Stands in for the maker's ShipBridge.Extensibility.Deployment: a developer machine is one running the program under a debugger.
using System.Diagnostics;

namespace ShipBridge.Extensibility
{
    public static class Deployment
    {
        /// <summary>True while a debugger is attached to the program.</summary>
        public static bool IsDeveloperMachine()
        {
            return Debugger.IsAttached;
        }
    }
}
