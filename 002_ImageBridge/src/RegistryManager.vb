''' <summary>
''' Keeps ImageBridge's values in the current user's registry, under Software\ImageBridge. Calls may
''' come from worker threads, so each one takes a lock.
''' </summary>
Public Class RegistryManager
    Private Shared ReadOnly SyncRoot As New Object

    ''' <summary>
    ''' The product's name: the registry key under Software and the application-data folder of the log.
    ''' </summary>
    Public Shared ReadOnly Property ProductName() As String
        Get
            Return "ImageBridge"
        End Get
    End Property

    Private Shared ReadOnly Property KeyPath() As String
        Get
            Return "Software\" & ProductName
        End Get
    End Property

    ''' <summary>
    ''' The stored text of key, or Nothing when it was never set.
    ''' </summary>
    Public Shared Function GetValue(ByVal key As String) As String
        SyncLock SyncRoot
            Using rk As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(KeyPath)
                If rk Is Nothing Then Return Nothing
                Dim value As Object = rk.GetValue(key)
                If value Is Nothing Then Return Nothing
                Return value.ToString()
            End Using
        End SyncLock
    End Function

    ''' <summary>
    ''' The names of the values stored (none before the first SetValue).
    ''' </summary>
    Public Shared Function GetValueNames() As String()
        SyncLock SyncRoot
            Using rk As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey(KeyPath)
                If rk Is Nothing Then Return New String() {}
                Return rk.GetValueNames()
            End Using
        End SyncLock
    End Function

    Public Shared Sub SetValue(ByVal key As String, ByVal value As String)
        SyncLock SyncRoot
            Using rk As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(KeyPath)
                rk.SetValue(key, If(value, String.Empty), Microsoft.Win32.RegistryValueKind.String)
            End Using
        End SyncLock
    End Sub
End Class
