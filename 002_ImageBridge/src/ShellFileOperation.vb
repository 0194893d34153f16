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

    ''' <summary>
    ''' Copies or moves SourceFiles(i) to DestFiles(i), replacing what is there, or deletes SourceFiles:
    ''' with FOF_ALLOWUNDO into the recycler folder of the options (a plain delete when none is set). A
    ''' file that fails is reported, as the shell would, and the others go on.
    ''' </summary>
    Public Sub DoOperation()
        Dim recycler As String = frmOptions.GetRecyclerPath()
        For i As Integer = 0 To SourceFiles.Length - 1
            Dim source As String = SourceFiles(i)
            Try
                Select Case Operation
                    Case FileOperations.FO_COPY
                        If Not SamePath(source, DestFiles(i)) Then IO.File.Copy(source, DestFiles(i), True)
                    Case FileOperations.FO_MOVE
                        MoveFile(source, DestFiles(i))
                    Case FileOperations.FO_DELETE
                        If (OperationFlags And ShellFileOperationFlags.FOF_ALLOWUNDO) <> 0 AndAlso Not String.IsNullOrEmpty(recycler) Then
                            IO.Directory.CreateDirectory(recycler)
                            MoveFile(source, IO.Path.Combine(recycler, IO.Path.GetFileName(source)))
                        Else
                            IO.File.Delete(source)
                        End If
                End Select
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Imagebridge", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        Next
    End Sub

    Private Shared Sub MoveFile(ByVal source As String, ByVal dest As String)
        If SamePath(source, dest) Then Return
        If IO.File.Exists(dest) Then IO.File.Delete(dest)
        IO.File.Move(source, dest)
    End Sub

    Private Shared Function SamePath(ByVal a As String, ByVal b As String) As Boolean
        Return String.Equals(IO.Path.GetFullPath(a), IO.Path.GetFullPath(b), StringComparison.Ordinal)
    End Function
End Class
