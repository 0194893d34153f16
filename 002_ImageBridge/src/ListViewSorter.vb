''' <summary>
''' Compares the items of a file list by one column: 0 name, 1 size in bytes, 2 type, 3 date.
''' </summary>
Public Class ListViewSorter
    Implements IComparer

    Public SortColumn As Integer
    Public Order As SortOrder

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Throw New NotImplementedException() ' TODO(issue 8)
    End Function
End Class
