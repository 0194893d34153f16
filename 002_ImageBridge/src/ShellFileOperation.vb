''' <summary>
''' Moves, copies or deletes a set of files in one operation, as the file lists' drag and drop,
''' paste and delete ask.
''' </summary>
Public Class ShellFileOperation
    Public Enum FileOperations
        FO_MOVE = 1
        FO_COPY = 2
        FO_DELETE = 3
    End Enum

    <Flags()> _
    Public Enum ShellFileOperationFlags
        FOF_NOCONFIRMATION = &H10
        FOF_ALLOWUNDO = &H40
    End Enum

    Public Operation As FileOperations
    Public OperationFlags As ShellFileOperationFlags = ShellFileOperationFlags.FOF_ALLOWUNDO Or ShellFileOperationFlags.FOF_NOCONFIRMATION
    Public OwnerWindow As IntPtr
    Public SourceFiles As String()
    Public DestFiles As String()

    Public Sub DoOperation()
        Throw New NotImplementedException() ' TODO(issue 8)
    End Sub
End Class
