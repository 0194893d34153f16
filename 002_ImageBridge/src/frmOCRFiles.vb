''' <summary>
''' Reads the text of image files for a product.
''' </summary>
Public Class frmOCRFiles
    Inherits Form

    Public Shared Sub ProcessFiles(ByVal files As String(), ByVal productId As String)
        Throw New NotImplementedException() ' TODO(issue 9)
    End Sub
End Class
