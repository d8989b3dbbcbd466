Public NotInheritable Class ListViewItemSorter
    Implements IComparer
    ' Specify the column to be sorted
    Private ColumnToSort As Integer
    ' Specify the order in which to sort (Ascending or Descending).
    Private OrderOfSort As SortOrder

    Public Sub New(ByVal column As Integer, ByVal sortOrder As SortOrder)
        ColumnToSort = column
        OrderOfSort = sortOrder
    End Sub

    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare
        Dim listviewX As ListViewItem
        Dim listviewY As ListViewItem
        Dim compareResult As Integer
        listviewX = DirectCast(x, ListViewItem)
        listviewY = DirectCast(y, ListViewItem)
        If ColumnToSort = 0 Then
            compareResult = listviewX.Text.CompareTo(listviewY.Text)
        Else
            compareResult = listviewX.SubItems(ColumnToSort).Text.CompareTo(listviewY.SubItems(ColumnToSort).Text)
        End If
        If OrderOfSort = SortOrder.Descending Then
            compareResult = 0 - compareResult
        End If
        Return compareResult
    End Function

End Class
