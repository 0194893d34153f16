// Stands in for the maker's ShipBridge.ExtensibilityCSharp.FileUtils (temporary file names).
using System.IO;

namespace ShipBridge.ExtensibilityCSharp
{
    public static class FileUtils
    {
        /// <summary>A new, unused file path in the temporary folder (the file itself is not created).</summary>
        public static string GenerateTempFileName()
        {
            return Path.Combine(Path.GetTempPath(), Path.GetRandomFileName());
        }
    }
}
