// Stands in for the maker's ShipBridge.Extensibility.CollectFilesHelper: packs the calling program's settings and error log into one zip.
// It reads them where ImageBridge keeps them (RegistryManager, Log): the values of HKEY_CURRENT_USER\Software\<product> and the file
// <application data>/<product>/ErrorLog.txt, <product> being the calling assembly's product name ("ImageBridge").
using System;
using System.IO;
using System.IO.Compression;
using System.Linq;
using System.Reflection;
using System.Runtime.CompilerServices;
using System.Xml.Linq;
using Microsoft.Win32;

namespace ShipBridge.Extensibility
{
    public static class CollectFilesHelper
    {
        /// <summary>
        /// Packs what the request names into a new zip in the temporary folder and sets request.FileName: with Settings, the registry
        /// values as settings.xml (in the form of ImageBridge's settings export); with ErrorLog, ErrorLog.txt, unless FilesModified
        /// and it was last written outside FilesModifiedFrom..FilesModifiedTo (a bound left unset is open). False when there is nothing
        /// to collect.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        public static bool CollectFiles(CollectRequest request, object owner)
        {
            var caller = Assembly.GetCallingAssembly();
            var product = caller.GetCustomAttribute<AssemblyProductAttribute>()?.Product ?? caller.GetName().Name;
            XElement settings = null;
            if (request.Settings)
            {
                using (var key = Registry.CurrentUser.OpenSubKey(@"Software\" + product))
                {
                    if (key != null && key.ValueCount > 0)
                        settings = new XElement("Settings", key.GetValueNames().Select(name => new XElement("Setting", new XAttribute("Name", name), Convert.ToString(key.GetValue(name)))));
                }
            }
            var log = new FileInfo(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), product, "ErrorLog.txt"));
            var to = request.FilesModifiedTo == default(DateTime) ? DateTime.MaxValue : request.FilesModifiedTo;
            var withLog = request.ErrorLog && log.Exists && (!request.FilesModified || log.LastWriteTime >= request.FilesModifiedFrom && log.LastWriteTime <= to);
            if (settings == null && !withLog)
                return false;

            var fileName = Path.Combine(Path.GetTempPath(), $"{product}-files-{DateTime.Now:yyyyMMdd-HHmmss}.zip");
            using (var zip = new ZipArchive(File.Create(fileName), ZipArchiveMode.Create))
            {
                if (settings != null)
                {
                    using (var entry = zip.CreateEntry("settings.xml").Open())
                        settings.Save(entry);
                }
                if (withLog)
                {
                    // The program may be writing to its log meanwhile.
                    using (var source = new FileStream(log.FullName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
                    using (var entry = zip.CreateEntry(log.Name).Open())
                        source.CopyTo(entry);
                }
            }
            request.FileName = fileName;
            return true;
        }
    }
}
