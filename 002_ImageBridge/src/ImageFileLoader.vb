' Loads image files without holding them open and helps callers deal with files that are still
' being written. Load copies the whole file into memory, with sharing that lets writers and
' deleters carry on, and returns a Bitmap not tied to any stream. IsPartialDownload tests for
' download-in-progress extensions. WaitUntilStable polls the file size until it stops changing.
Imports System.Drawing
Imports System.IO
Imports System.Threading

Public Class ImageFileLoader

    Private Shared ReadOnly _partialExtensions As String() = {
        ".CRDOWNLOAD",
        ".PART",
        ".PARTIAL",
        ".OPDOWNLOAD",
        ".DOWNLOAD",
        ".TMP"
    }

    Public Shared Function IsPartialDownload(filePath As String) As Boolean
        If String.IsNullOrEmpty(filePath) Then
            Return False
        End If

        Dim extension As String = Path.GetExtension(filePath).ToUpperInvariant()
        ' Matches the upper-cased last extension exactly, so "photo.jpg.part" counts and
        ' "photo.part.jpg" does not.
        Return Array.IndexOf(_partialExtensions, extension) >= 0
    End Function

    ' Carica un'immagine evitando i lock sul file
    Public Shared Function Load(filePath As String) As Image

        ' FileShare.ReadWrite permette di aprire il file anche se è in scrittura
        ' FileAccess.Read è sufficiente

        Dim buffer As Byte()

        Using stream As New FileStream(
        filePath,
        FileMode.Open,
        FileAccess.Read,
        FileShare.ReadWrite Or FileShare.Delete
    )
            ' lunghezza stimata
            buffer = New Byte(CInt(stream.Length) - 1) {}
            Dim read As Integer = 0

            ' Leggiamo fino a EOF o fino a riempire il buffer
            While read < buffer.Length
                ' If the file shrinks while it is being read, the loop ends early and leaves zero
                ' bytes at the end of the buffer.
                Dim count As Integer = stream.Read(buffer, read, buffer.Length - read)
                If Not (count > 0) Then
                    Exit While
                End If
                read += count
            End While

        End Using

        ' Carica immagine in memoria
        Using ms As New MemoryStream(buffer, writable:=False)
            Using original As Image = Image.FromStream(ms)
                ' New Bitmap copies the pixels, so the memory stream and the decoded image can be
                ' disposed here.
                Return New Bitmap(original)
            End Using
        End Using

    End Function

    Public Shared Function WaitUntilStable(filePath As String, Optional maxWaitMs As Integer = 5000) As Boolean

        Dim lastSize As Long = -1

        ' Polls every 250 ms; with the default 5000 that is 20 checks. The file counts as stable
        ' once two checks in a row see the same non-zero length. A missing file or any error
        ' returns False at once.
        For waited As Integer = 0 To maxWaitMs - 1 Step 250

            Try
                Dim fi As New FileInfo(filePath)

                If Not fi.Exists Then
                    Return False
                End If

                If fi.Length > 0 AndAlso fi.Length = lastSize Then
                    Return True
                End If

                lastSize = fi.Length

            Catch
                Return False
            End Try

            Thread.Sleep(250)

        Next

        Return False

    End Function

End Class
