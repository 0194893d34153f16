// Stand-in for the FTPClient library's FTPFileTransferType: the FTP transfer type of a download (Image = binary, TYPE I).
namespace FTPClient
{
    public enum FTPFileTransferType
    {
        Image
    }
}
