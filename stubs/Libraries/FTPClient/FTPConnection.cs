// Stand-in for the FTPClient library's FTPConnection: one FTP session (open, change folder, list, download, close), handing on to FluentFTP.
using System;
using System.Collections;
using System.IO;
using FluentFTP;

namespace FTPClient
{
    public class FTPConnection
    {
        private FtpClient client;

        /// <summary>
        /// Connects and logs in; port 0 takes the default FTP port (21).
        /// </summary>
        public void Open(string host, int port, string user, string password, FTPMode mode)
        {
            client = new FtpClient(host, user, password, port);
            client.Config.DataConnectionType = mode == FTPMode.Passive ? FtpDataConnectionType.AutoPassive : FtpDataConnectionType.AutoActive;
            client.Connect();
        }

        /// <summary>
        /// Changes the server's current folder; an empty name keeps the folder the login gave.
        /// </summary>
        public void SetCurrentDirectory(string directory)
        {
            if (!string.IsNullOrEmpty(directory))
            {
                client.SetWorkingDirectory(directory);
            }
        }

        /// <summary>
        /// The current folder's LIST lines, each split into its `ls -l` columns (permissions, links, owner,
        /// group, size, month, day, time or year, name); the name, last, keeps its spaces.
        /// </summary>
        public ArrayList XDir()
        {
            var entries = new ArrayList();
            foreach (var item in client.GetListing("", FtpListOption.ForceList | FtpListOption.AllFiles))
            {
                entries.Add(new ArrayList(item.Input.Split((char[])null, 9, StringSplitOptions.RemoveEmptyEntries)));
            }
            return entries;
        }

        /// <summary>
        /// Downloads a file of the current folder into the stream.
        /// </summary>
        public void GetStream(string remoteFile, Stream stream, FTPFileTransferType type)
        {
            client.Config.DownloadDataType = FtpDataType.Binary;
            if (!client.DownloadStream(stream, remoteFile))
            {
                throw new IOException("Could not download " + remoteFile);
            }
        }

        public void Close()
        {
            client.Disconnect();
            client.Dispose();
        }
    }
}
