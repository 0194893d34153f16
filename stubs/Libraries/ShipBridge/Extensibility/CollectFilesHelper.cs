// Stands in for the maker's ShipBridge.Extensibility.CollectFilesHelper: declaration pending issue 13.
using System;

namespace ShipBridge.Extensibility
{
    public static class CollectFilesHelper
    {
        /// <summary>Packs the files the request names into one file, sets request.FileName and says whether it worked.</summary>
        public static bool CollectFiles(CollectRequest request, object owner)
        {
            throw new NotImplementedException(); // TODO(issue 13)
        }
    }
}
