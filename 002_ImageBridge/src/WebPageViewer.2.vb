Partial Public Class WebPageViewer

    ''' <summary>
    ''' Hooks the images of the loaded page that are not yet in Attached.
    ''' </summary>
    Private Sub ProcessImages()
        Throw New NotImplementedException() ' TODO(issue 8)
    End Sub
End Class
