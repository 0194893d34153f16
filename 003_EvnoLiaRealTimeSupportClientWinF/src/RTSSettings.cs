/*
 * Keeps per-product UI settings in an XML file under the user's application data folder, keyed by
 * the Setting enum. The constructor loads the file into an in-memory concurrent dictionary.
 * Getters read only that cache, and each setter updates the cache and then rewrites the whole file
 * from it. Bools and ints are stored as their ToString text and collections as JSON. File errors
 * are reported through LogMessage instead of being thrown.
 */
using System;
using System.Collections.Concurrent;
using System.Collections.Generic;
using System.IO;
using System.Text.Json;
using System.Threading.Tasks;
using System.Xml;

namespace EvnoLia.RealTimeSupport.Client.WinForms
{
    public class RTSSettings
    {
        public delegate Task LogMessageHandler(string message);
        public event LogMessageHandler LogMessage;

        private const string _ERROR_LOADING_SETTINGS = "Couldn't load settings from file \"{0}\": {1}";
        private const string _ERROR_SAVING_SETTINGS = "Couldn't save settings to file \"{0}\": {1}";
        private const string _SETTINGS_FILENAME = "RTSSettings.xml";
        private const string _ROOT_NAME = "RTSSettings";
        private string _productName;
        private readonly string _xmlFilePath;

        /// <summary>
        /// The lock is static, so file reads and writes are serialized across every instance in the
        /// process, even for different products.
        /// </summary>
        private static object _settingsLock = new object();
        /// <summary>
        /// After loading, this cache is the only source for reads and the only content written by
        /// SaveSettings.
        /// </summary>
        private ConcurrentDictionary<Setting, string> _xmlCache = new ConcurrentDictionary<Setting, string>();

        public RTSSettings(string productName)
        {
            _productName = productName;
            // The folder is not created here. SaveXml creates it on the first save if it is missing.
            _xmlFilePath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), _productName, _SETTINGS_FILENAME);
            LoadSettings();
        }

        private void Log(string message)
        {
            // With no subscriber, the message is silently dropped.
            LogMessage?.Invoke(message);
        }

        private XmlDocument GetXml()
        {
            XmlDocument doc = new XmlDocument();
            try
            {
                // A missing file is not an error: the document stays empty and every getter
                // returns its default.
                lock (_settingsLock)
                    if (File.Exists(_xmlFilePath))
                        doc.Load(_xmlFilePath);
            }
            catch (Exception ex)
            {
                // The error is logged and a document is still returned, so a bad file leads to
                // defaults rather than an exception.
                Log(string.Format(_ERROR_LOADING_SETTINGS, _xmlFilePath, ex.ToString()));
            }
            return doc;
        }

        private void SaveXml(XmlDocument doc)
        {
            try
            {
                lock (_settingsLock)
                {
                    // CreateDirectory does nothing when the folder already exists, so it is safe
                    // to call on every save.
                    Directory.CreateDirectory(Path.GetDirectoryName(_xmlFilePath));
                    doc.Save(_xmlFilePath);
                }
            }
            catch (Exception ex)
            {
                Log(string.Format(_ERROR_SAVING_SETTINGS, _xmlFilePath, ex.ToString()));
            }
        }

        private XmlNode GetXmlRoot(XmlDocument doc)
        {
            XmlNode root = doc.SelectSingleNode(_ROOT_NAME);
            if (root == null)
                root = doc.CreateElement(_ROOT_NAME);
            return root;
        }

        private void LoadSettings()
        {
            var doc = GetXml();
            var root = GetXmlRoot(doc);

            _xmlCache.Clear();
            foreach (XmlNode node in root.ChildNodes)
            {
                // Element names that are not Setting members are skipped. TryAdd keeps the first
                // of any duplicate elements.
                if (Enum.TryParse(node.Name, out Setting setting))
                    _xmlCache.TryAdd(setting, node.InnerText);
            }
        }

        private void SaveSettings()
        {
            // The document is built fresh from the cache, so skipped unknown elements disappear
            // from the file on the next save.
            var doc = new XmlDocument();
            XmlElement root = doc.CreateElement(_ROOT_NAME);
            doc.AppendChild(root);

            foreach (var item in _xmlCache)
            {
                XmlElement node = doc.CreateElement(item.Key.ToString());
                node.InnerText = item.Value;
                root.AppendChild(node);
            }

            SaveXml(doc);
        }

        /// <summary>
        /// Only the cache is read; changes made to the file after construction are not seen.
        /// </summary>
        public string GetString(Setting key, string defaultValue = null)
        {
            if (!_xmlCache.TryGetValue(key, out string str))
                str = defaultValue;
            return str;
        }

        public void SetString(Setting key, string value)
        {
            _xmlCache.AddOrUpdate(key, value, (k, oldValue) => value);
            // Every set rewrites the whole file, so setting left and top one after another saves
            // twice.
            SaveSettings();
        }

        public bool GetBool(Setting key, bool defaultValue = false)
        {
            var str = GetString(key);
            // bool.TryParse accepts the "True"/"False" text that SetBool writes; a missing key
            // gives null, which fails and returns defaultValue.
            if (!bool.TryParse(str, out bool value))
                value = defaultValue;
            return value;
        }

        public void SetBool(Setting key, bool value)
        {
            SetString(key, value.ToString());
        }

        public int GetInt(Setting key, int defaultValue = 0)
        {
            var str = GetString(key);
            // Stored text such as "abc" fails to parse and yields defaultValue, for example 0.
            if (!int.TryParse(str, out int value))
                value = defaultValue;
            return value;
        }

        public void SetInt(Setting key, int value)
        {
            SetString(key, value.ToString());
        }

        public IEnumerable<T> GetCollection<T>(Setting key, IEnumerable<T> defaultValue = null)
        {
            var json = GetString(key);
            if (!string.IsNullOrEmpty(json))
            {
                try
                {
                    // Malformed JSON or a type mismatch is swallowed and falls through to
                    // defaultValue. The literal JSON "null" deserializes to null and is returned
                    // as null.
                    return (IEnumerable<T>) JsonSerializer.Deserialize(json, typeof(IEnumerable<T>));
                }
                catch { }
            }
            return defaultValue;
        }

        public void SetCollection<T>(Setting key, IEnumerable<T> value)
        {
            // For example, a string list {"a","b"} is stored as ["a","b"].
            var json = JsonSerializer.Serialize(value);
            SetString(key, json);
        }
    }
}
