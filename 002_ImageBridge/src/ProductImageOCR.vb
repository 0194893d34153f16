''' <summary>
''' Reads the text of the image files dropped on it (see frmOCRFiles).
''' </summary>
Public Class ProductImageOCR
    Inherits UserControl

    Public Property Hovered As Boolean

    ''' <summary>
    ''' The files among files that can be read.
    ''' </summary>
    Public Shared Function GetAcceptedFiles(ByVal files As String()) As String()
        Throw New NotImplementedException() ' TODO(issue 9)
    End Function
End Class
