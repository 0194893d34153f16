''' <summary>
''' Compares the items of a file list by one column: 0 name, 1 size in bytes, 2 type, 3 date.
''' Equal values fall back to the name.
''' </summary>
Public Class ListViewSorter
    Implements IComparer

    Public SortColumn As Integer
    ''' <summary>
    ''' The order as ThumbnailListView names it: its SortOrder is System.Data.SqlClient's (it imports that
    ''' namespace), so Ascending, Descending or Unspecified (unsorted).
    ''' </summary>
    Public Order As SqlClient.SortOrder

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim a As ListViewItem = DirectCast(x, ListViewItem)
        Dim b As ListViewItem = DirectCast(y, ListViewItem)
        Dim result As Integer = 0
        Select Case SortColumn
            Case 1
                result = Val(GetText(a, 1)).CompareTo(Val(GetText(b, 1)))
            Case 2
                result = String.Compare(GetText(a, 2), GetText(b, 2), StringComparison.CurrentCultureIgnoreCase)
            Case 3
                result = GetDate(a).CompareTo(GetDate(b))
        End Select
        If result = 0 Then result = String.Compare(a.Text, b.Text, StringComparison.CurrentCultureIgnoreCase)

        If Order = SqlClient.SortOrder.Descending Then Return -result
        If Order = SqlClient.SortOrder.Unspecified Then Return 0
        Return result
    End Function

    ''' <summary>
    ''' A sub-item's text; web results have none.
    ''' </summary>
    Private Shared Function GetText(ByVal lvi As ListViewItem, ByVal column As Integer) As String
        If column < lvi.SubItems.Count Then Return lvi.SubItems(column).Text
        Return ""
    End Function

    ''' <summary>
    ''' The lists write dates with DateTime.ToString(); one that does not parse sorts first.
    ''' </summary>
    Private Shared Function GetDate(ByVal lvi As ListViewItem) As Date
        Dim d As Date = Date.MinValue
        Date.TryParse(GetText(lvi, 3), d)
        Return d
    End Function
End Class
