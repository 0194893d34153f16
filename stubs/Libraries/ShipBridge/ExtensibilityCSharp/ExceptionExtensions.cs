// Stand-in for GetAllMessages of ShipBridge.ExtensibilityCSharp (the maker's ShipBridge library): an exception's messages in one line.
using System;
using System.Collections.Generic;

namespace ShipBridge.ExtensibilityCSharp
{
    public static class ExceptionExtensions
    {
        /// <summary>
        /// The message of the exception followed by those of its inner exceptions, outermost first.
        /// </summary>
        public static string GetAllMessages(this Exception exception)
        {
            var messages = new List<string>();
            for (var e = exception; e != null; e = e.InnerException)
                messages.Add(e.Message);
            return string.Join(" --> ", messages);
        }
    }
}
