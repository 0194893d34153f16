''' <summary>
''' Lists the image files of a folder, raising FoundFile for each as it is found.
''' </summary>
Public Class Smart
    Public Event FoundFile(ByVal sender As Object, ByVal e As FoundFileEventArgs)

    ''' <summary>
    ''' The files the last GetFiles found.
    ''' </summary>
    Public Files As String()

    ''' <summary>
    ''' The types the lists show, as the FTP listing takes them (compared upper-cased).
    ''' </summary>
    Private Shared ReadOnly imageExtensions As String() = {".JPG", ".GIF", ".TIF", ".PNG", ".PDF", ".TIFF", ".JPEG", ".BMP"}

    ''' <summary>
    ''' Full paths of the folder's own image files (no subfolders), in the order the file system gives them.
    ''' </summary>
    Public Sub GetFiles(ByVal path As String)
        Dim found As New List(Of String)()
        For Each f As String In IO.Directory.EnumerateFiles(path)
            If Array.IndexOf(imageExtensions, IO.Path.GetExtension(f).ToUpperInvariant()) < 0 Then Continue For
            found.Add(f)
            RaiseEvent FoundFile(Me, New FoundFileEventArgs(f))
        Next
        Files = found.ToArray()
    End Sub
End Class
