// Stands in for the FTPClient library (FTPConnection, FTPMode, FTPFileTransferType): declarations pending issue 8 (hands on to FluentFTP).
using System;
using System.Collections;
using System.IO;

namespace FTPClient
{
    public enum FTPMode { Active, Passive }

    public enum FTPFileTransferType { ASCII, Image }

    public class FTPConnection
    {
        public void Open(string host, int port, string user, string password, FTPMode mode)
        {
            throw new NotImplementedException(); // TODO(issue 8)
        }

        public void SetCurrentDirectory(string directory)
        {
            throw new NotImplementedException(); // TODO(issue 8)
        }

        /// <summary>The current directory's entries, each an ArrayList of the "ls -l" columns.</summary>
        public ArrayList XDir()
        {
            throw new NotImplementedException(); // TODO(issue 8)
        }

        /// <summary>Downloads the remote file into the stream.</summary>
        public void GetStream(string remoteFile, Stream stream, FTPFileTransferType type)
        {
            throw new NotImplementedException(); // TODO(issue 8)
        }

        public void Close()
        {
            throw new NotImplementedException(); // TODO(issue 8)
        }
    }
}
