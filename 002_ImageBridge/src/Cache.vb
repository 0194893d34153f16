Imports System
Imports System.Collections.Generic
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Text

''' <summary>
''' One hidden file per folder holding appended records. Each record has a magic byte, the
''' upper-cased file name (length-prefixed, UTF-16), the timestamp, file size, width, height,
''' DPI X, DPI Y, the data length, and the JPEG bytes. ReadItem and WriteItem must keep this
''' exact order.
''' </summary>
Friend Class Cache

    ' Header for each cache entry in the cache DB

    Public Const MagicNumber As Byte = 193

    ' A temporary in-memory cache to prevent reading the file. Use the cache item hash code as a key
    Private Shared InternalCache As New Dictionary(Of Integer, Image)()
    ' The original size and DPI of each thumb in InternalCache, under the same key
    Private Shared InternalDimensions As New Dictionary(Of Integer, KeyValuePair(Of Size, SizeF))()
    Public Shared Function GetDBFile(filePath As String) As [String]

        ' Use a hidden file in the directory. This will prevent accidentally deleting
        ' the file which would have the effect of forcing a re-creation of the db.
        Dim baseFolder As String = Path.GetDirectoryName(filePath)
        Return Path.Combine(baseFolder, "brsthumbs.db")
    End Function


    Public Shared Function GetDBStream(dbPath As String) As FileStream
        ' OpenOrCreate means even a read creates an empty database file. FileShare.ReadWrite
        ' lets several handles use it at once.
        Return File.Open(dbPath, FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.ReadWrite)
    End Function

    ''' <summary>
    ''' Returns False at end of stream or on a bad magic byte. On True the stream sits at the
    ''' data, and the caller must read or skip DataLength bytes before calling again.
    ''' </summary>
    Public Shared Function ReadItem(reader As BinaryReader, ByRef item As CacheItem) As [Boolean]
        If reader.BaseStream.Position < reader.BaseStream.Length Then
            ' Read the next item. Update the DataPosition field so that if the data is wanted,
            ' it can be read from the stream
            item.MagicNumber = reader.ReadByte()
            If item.MagicNumber <> Cache.MagicNumber Then
                Return False
            End If
            item.FileName = reader.ReadString()
            item.TimeStamp = reader.ReadInt64()
            item.FileSize = reader.ReadInt64()
            item.Width = reader.ReadInt32()
            item.Height = reader.ReadInt32()
            item.DpiX = reader.ReadSingle()
            item.DpiY = reader.ReadSingle()
            item.DataLength = reader.ReadInt32()
            ' Now we know where the data starts, and how long it is.
            item.DataPosition = reader.BaseStream.Position

            Return True
        End If
        Return False
    End Function

    Public Shared Sub WriteItem(writer As BinaryWriter, ByRef item As CacheItem, thumb As Image)
        ' Go to the end of the stream
        writer.BaseStream.Position = writer.BaseStream.Length
        ' Assume that the item is valid already!
        writer.Write(Cache.MagicNumber)
        writer.Write(item.FileName)
        writer.Write(item.TimeStamp)
        writer.Write(item.FileSize)
        writer.Write(item.Width)
        writer.Write(item.Height)
        writer.Write(item.DpiX)
        writer.Write(item.DpiY)
        Using temp As New MemoryStream()
            ' Force Jpeg with high quality. A thumb is small, so this shouldn't be a big deal.
            Dim imageEncoder As ImageCodecInfo = Cache.GetJpegEncoder()
            Dim encParam As Imaging.Encoder = Imaging.Encoder.Quality
            Dim myEncoderParameters As New EncoderParameters(1)
            myEncoderParameters.Param(0) = New EncoderParameter(encParam, 100L)
            thumb.Save(temp, imageEncoder, myEncoderParameters)

            ' Convert the stream to a byte array so we can write it to the serializer
            Dim data As Byte() = temp.GetBuffer()

            ' Don't bother with a checksum - the FileSize can serve the same purpose if we need to
            writer.Write(data.Length)
            writer.Write(data)
        End Using
    End Sub

    Private Shared Function GetJpegEncoder() As ImageCodecInfo
        Dim codecs As ImageCodecInfo() = ImageCodecInfo.GetImageDecoders()

        Dim codec As ImageCodecInfo

        For Each codec In codecs
            If codec.FormatID = ImageFormat.Jpeg.Guid Then
                Return codec
            End If
        Next

        Return Nothing
    End Function

    ''' <summary>
    ''' Only used as an in-memory key. It is recomputed from each record and never stored in the
    ''' file.
    ''' </summary>
    Public Shared Function GetHash(fileName As [String], timestamp As Int64, size As Int64) As Integer
        Return (fileName & timestamp & size).GetHashCode()
    End Function

    ''' <summary>
    ''' Returns a copy of the cached thumb, or Nothing. A scan decodes every record not yet in
    ''' memory, so one pass serves later lookups for other files in the same folder.
    ''' </summary>
    Public Shared Function Read(filePath As [String], ByRef originalDimensions As Size, ByRef dpi As SizeF) As Image

        Dim cachedImage As Image = Nothing
        Dim bestImage As Image = Nothing

        ' We don't want to get the actual file timestamp here, since we might be
        ' listing a webfolder, and we don't want to cause the thumb to download. We want to display the
        ' cached thumbnail even if the application has never viewed this item.

        ' Actually, we don't care about freshness. That check can be done later.

        Dim fileInfo As New FileInfo(filePath)

        ' We only cache thumbs for real files
        If Not fileInfo.Exists Then
            Return cachedImage
        End If

        ' Must use the same UTC binary form as Write, or the hashes will never match.
        Dim timestamp As Int64 = fileInfo.LastWriteTimeUtc.ToBinary()
        Dim size As Int64 = fileInfo.Length

        ' The name alone is enough because each folder has its own database.
        Dim fileName = fileInfo.Name.ToUpperInvariant()
        Dim hash As Integer = GetHash(fileName, timestamp, size)

        ' Fast path if image is already in cache
        If InternalCache.ContainsKey(hash) Then
            cachedImage = InternalCache(hash)
        Else
            Dim dbPath As String = GetDBFile(filePath)

            ' Read the database and get the best match
            Using dbstream As Stream = GetDBStream(dbPath)
                Using reader As New BinaryReader(dbstream, Encoding.Unicode)

                    Dim item As New CacheItem()
                    While ReadItem(reader, item)
                        ' Calculate the key for this item
                        Dim newhash As Integer = GetHash(item.FileName, item.TimeStamp, item.FileSize)

                        ' Skip if the item is already in the internal cache
                        ' Don't overwrite it - the in-memory version might be modified.

                        If InternalCache.ContainsKey(newhash) Then
                            ' move on
                            reader.BaseStream.Position += item.DataLength
                            Continue While
                        End If

                        ' No matching item yet found. Read the image data
                        Dim stream As New MemoryStream(reader.ReadBytes(item.DataLength), False)
                        bestImage = Image.FromStream(stream)

                        InternalDimensions(newhash) = New KeyValuePair(Of Size, SizeF)(New Size(item.Width, item.Height), New SizeF(item.DpiX, item.DpiY))

                        ' Set the item's thumbnail to a decoded image from the byte stream.
                        ' Store this thumb in the in-memory cache
                        item.Thumbnail = bestImage
                        InternalCache(newhash) = bestImage
                    End While
                End Using
            End Using
        End If

        ' Report on our success or failure
        If InternalCache.ContainsKey(hash) Then
            cachedImage = InternalCache(hash)
            If InternalDimensions.ContainsKey(hash) Then
                originalDimensions = InternalDimensions(hash).Key
                dpi = InternalDimensions(hash).Value
            End If
        End If

        If cachedImage IsNot Nothing Then
            ' return a copy
            cachedImage = DirectCast(cachedImage.Clone(), Image)
        End If

        Return cachedImage
    End Function

    Public Shared Sub Write(filePath As [String], thumb As Image, ByRef dimensions As Size, ByRef dpi As SizeF)

        If thumb Is Nothing Then
            Return
        End If

        ' Get info and hash for this item.
        Dim fileInfo As New FileInfo(filePath)
        Dim timestamp As Int64 = fileInfo.LastWriteTimeUtc.ToBinary()
        Dim size As Int64 = fileInfo.Length

        Dim fileName = fileInfo.Name.ToUpperInvariant()
        Dim hash As Integer = GetHash(fileName, timestamp, size)

        Dim dbPath As String = GetDBFile(filePath)

        ' Open the database and write the new item
        Using dbstream As Stream = GetDBStream(dbPath)
            Using writer As New BinaryWriter(dbstream, Encoding.Unicode)
                Dim item As New CacheItem()
                item.FileName = fileName
                item.TimeStamp = timestamp
                item.FileSize = size
                item.Width = dimensions.Width
                item.Height = dimensions.Height
                item.DpiX = dpi.Width
                item.DpiY = dpi.Height

                WriteItem(writer, item, thumb)
            End Using
        End Using

        ' Make sure the image is cached
        If Not InternalCache.ContainsKey(hash) Then
            ' Stores a clone because AddFileIcon draws a border on thumb after writing it.
            InternalCache(hash) = DirectCast(thumb.Clone(), Image)
            InternalDimensions(hash) = New KeyValuePair(Of Size, SizeF)(dimensions, dpi)
        End If

        ' Mark the file as hidden.
        Dim dbFileInfo As New FileInfo(dbPath)
        ' This assignment replaces all other attributes with Hidden alone.
        dbFileInfo.Attributes = FileAttributes.Hidden
    End Sub
End Class
