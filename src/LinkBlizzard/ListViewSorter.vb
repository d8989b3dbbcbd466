''' <summary>
''' Marks the sorted column of a list view with an arrow after its header text.
''' </summary>
Module ListViewSorter
    Private ReadOnly Arrows As Char() = {" "c, ChrW(&H25B2), ChrW(&H25BC)}

    Sub UpdateSortArrows(ByVal oListView As ListView, ByVal intColumn As Integer, ByVal oOrder As SortOrder)
        For Each oColumn As ColumnHeader In oListView.Columns
            oColumn.Text = oColumn.Text.TrimEnd(Arrows)
        Next
        oListView.Columns(intColumn).Text &= " " & If(oOrder = SortOrder.Descending, Arrows(2), Arrows(1))
    End Sub
End Module
