''' <summary>
''' A small window shown while an image is being downloaded or loaded.
''' </summary>
Public Class frmDownloading
    Inherits Form

    Public Sub ShowForm()
        Throw New NotImplementedException() ' TODO(issue 12)
    End Sub

    Public Sub CloseForm()
        Throw New NotImplementedException() ' TODO(issue 12)
    End Sub
End Class
