''' <summary>
''' Carries the path of a file Smart.GetFiles has just found.
''' </summary>
Public Class FoundFileEventArgs
    Inherits EventArgs

    Public FileName As String

    Public Sub New(ByVal fileName As String)
        Me.FileName = fileName
    End Sub
End Class
