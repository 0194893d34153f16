// Stands in for the maker's ShipBridge.Extensibility.CollectRequest: what CollectFilesHelper collects, and where it put it.
using System;

namespace ShipBridge.Extensibility
{
    public class CollectRequest
    {
        public bool Settings { get; set; }
        public bool ErrorLog { get; set; }
        public bool FilesModified { get; set; }
        public DateTime FilesModifiedFrom { get; set; }
        public DateTime FilesModifiedTo { get; set; }
        /// <summary>The collected file, set by CollectFilesHelper.CollectFiles.</summary>
        public string FileName { get; set; }
    }
}
