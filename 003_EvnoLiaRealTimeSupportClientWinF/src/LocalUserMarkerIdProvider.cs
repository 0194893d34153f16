/*
 * Keeps a per-user identifier in a .marker-id file inside a product folder under the user's
 * application-data folder, and the constructor creates that folder when it is missing.
 * GetOrSetMarkerId returns the stored text with surrounding whitespace trimmed. When the file does
 * not exist, it writes a new GUID there and returns it, so later calls and later runs get the same
 * value.
 */
using System;
using System.IO;

namespace EvnoLia.RealTimeSupport.Client.WinForms
{
    public class LocalUserMarkerIdProvider
    {
        private const string _FILE_NAME = ".marker-id";

        private readonly string _filePath;


        public LocalUserMarkerIdProvider(string productName)
        {
            var productPath = GetProductPath(productName);
            if (!Directory.Exists(productPath))
            {
                Directory.CreateDirectory(productPath);
            }

            _filePath = Path.Combine(productPath, _FILE_NAME);
        }

        private string GetProductPath(string productName)
            => Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData, Environment.SpecialFolderOption.Create), productName);

        public string GetOrSetMarkerId()
        {
            return GetExisting() ?? Set($"{Guid.NewGuid()}");
        }

        private string GetExisting()
        {
            return File.Exists(_filePath)
                ? File.ReadAllText(_filePath).Trim(' ', '\t', '\r', '\n')
                : null;
        }

        private string Set(string value)
        {
            File.WriteAllText(_filePath, value);
            return value;
        }
    }
}
