// Stand-in for the FTPClient library's FTPMode: who opens the data connection (Active: the server connects back; Passive: the client connects).
namespace FTPClient
{
    public enum FTPMode
    {
        Active,
        Passive
    }
}
