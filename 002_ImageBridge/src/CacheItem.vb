''' <summary>
''' One record of the thumbnail cache file (see Cache): its header fields, where its JPEG data
''' starts in the file, and the decoded thumbnail.
''' </summary>
Friend Class CacheItem
    Public MagicNumber As Byte
    Public FileName As String
    Public TimeStamp As Long
    Public FileSize As Long
    Public Width As Integer
    Public Height As Integer
    Public DpiX As Single
    Public DpiY As Single
    Public DataLength As Integer
    Public DataPosition As Long
    Public Thumbnail As Image
End Class
