''' <summary>
''' Keeps ImageBridge's values in the current user's registry.
''' </summary>
Public Class RegistryManager
    Public Shared ReadOnly Property ProductName() As String
        Get
            Throw New NotImplementedException() ' TODO(issue 5)
        End Get
    End Property

    Public Shared Sub SetValue(ByVal key As String, ByVal value As String)
        Throw New NotImplementedException() ' TODO(issue 5)
    End Sub
End Class
