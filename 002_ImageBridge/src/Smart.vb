''' <summary>
''' Lists the image files of a folder, raising FoundFile for each as it is found.
''' </summary>
Public Class Smart
    Public Event FoundFile(ByVal sender As Object, ByVal e As FoundFileEventArgs)

    ''' <summary>
    ''' The files the last GetFiles found.
    ''' </summary>
    Public Files As String()

    Public Sub GetFiles(ByVal path As String)
        Throw New NotImplementedException() ' TODO(issue 8)
    End Sub
End Class
