Public NotInheritable Class ReorderableListView
    Inherits ListView

    Private _dragDropFormat As String = "{CE408884-BB4A-4d61-A548-73B29A3FCDE3}"

    Public AllowReorder As Boolean = True

    Public Sub New()
        AllowReorder = True
        MyBase.DoubleBuffered = True
    End Sub

    Public Delegate Sub FileDropHandler(ByVal e As System.Windows.Forms.DragEventArgs)
    Public Delegate Sub ItemsReorderedHandler(ByVal sList As String)

    Public Event FileDropped As FileDropHandler
    Public Event ItemsReordered As ItemsReorderedHandler

    Public Function GetSortOrder() As SortOrder
        Return Windows.Forms.SortOrder.None
    End Function
    Public Sub SetSortOrder(ByVal value As SortOrder)
        MyBase.Sorting = Windows.Forms.SortOrder.None
    End Sub

    Dim _itemsWereReordered As Boolean
    Public Function GetReordered() As Boolean
        If _itemsWereReordered Then
            Return True
        End If

        Return False

    End Function
    Public Sub SetReordered(ByVal value As Boolean)
        _itemsWereReordered = value
    End Sub

    Dim _suppressDrop As Boolean
    Public Function GetSuppressDrop() As Boolean
        Return _suppressDrop
    End Function
    Public Sub SetSuppressDrop(ByVal value As Boolean)
        _suppressDrop = value
    End Sub

    Protected Overrides Sub OnDragDrop(e As System.Windows.Forms.DragEventArgs)
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then 'If the object being dropped is a file
            RaiseEvent FileDropped(e)

        Else 'This allows us to reorder the ListView items
            MyBase.OnDragDrop(e)
            If Not Me.AllowReorder Then
                Exit Sub
            End If
            If Me.SelectedItems.Count = 0 Then
                Exit Sub
            End If

            Dim pt As New Point(e.X, e.Y)
            Dim client_point As Point = Me.PointToClient(pt)
            Dim sel As ListViewItem = Me.GetItemAt(client_point.X, client_point.Y)
            If sel Is Nothing Then
                Exit Sub
            End If
            Dim to_index As Integer = sel.Index
            If to_index > Me.SelectedItems(0).Index Then to_index += 1

            ' Save the dragged items.
            Dim dragged_items As New _
                ArrayList(Me.SelectedItems.Count)
            For Each item As ListViewItem In Me.SelectedItems
                dragged_items.Add(item)
            Next

            ' Remove the original items; those above the drop move it up.
            For Each item As ListViewItem In dragged_items
                If item.Index < to_index Then to_index -= 1
                Me.Items.Remove(item)
            Next

            ' Insert the moved items.
            For i As Integer = dragged_items.Count - 1 To 0 Step -1
                Dim insert_item As ListViewItem = _
                    DirectCast(dragged_items(i), ListViewItem)
                Me.Items.Insert(to_index, insert_item)
            Next
            _itemsWereReordered = True
            RaiseEvent ItemsReordered(Me.Name)
            If _insertionLineIndex > 0 Then Me.Items(_insertionLineIndex).Focused = True
        End If
    End Sub

    Dim _draggingIndex As Integer
    Private _insertionLineIndex As Integer
    Const _dragEndText As String = "{4B68BAE9-141D-41a3-9A3C-FBA565F9FE39}"
    Protected Overrides Sub OnDragOver(e As System.Windows.Forms.DragEventArgs)

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.All
            Exit Sub

        End If

        If Not Me.AllowReorder Then
            e.Effect = DragDropEffects.None
            Exit Sub
        End If

        If Not e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.None
            Exit Sub
        End If
        Try
            If Me.SelectedItems.Count = 1 And Me.SelectedItems(0).SubItems(1).Text = _dragEndText Then
                e.Effect = DragDropEffects.None
                Exit Sub
            End If
        Catch ex As Exception
            e.Effect = DragDropEffects.All
        End Try


        ' Find out if the cursor is on the ListViewItem.
        Dim pt As New Point(e.X, e.Y)
        Dim client_point As Point = Me.PointToClient(pt)
        Dim target_itm As ListViewItem = _
            Me.GetItemAt(client_point.X, client_point.Y)
        If target_itm Is Nothing Then
            Exit Sub
        End If
        target_itm.Focused = True
        _insertionLineIndex = target_itm.Index

        If _draggingIndex >= Me.Items.Count Then _draggingIndex = _insertionLineIndex

        Dim pastItem As ListViewItem = Me.Items(_draggingIndex)

        pastItem.Focused = False
        target_itm.Focused = True

        _draggingIndex = target_itm.Index

        For Each item As ListViewItem In Me.SelectedItems
            If item.Index = target_itm.Index Then
                e.Effect = DragDropEffects.None
                target_itm.EnsureVisible()
                Exit Sub
            End If
        Next

        MyBase.OnDragOver(e)

        Dim DragText As String = CType(e.Data.GetData(_dragDropFormat.GetType), String)
        If DragText.CompareTo(_dragDropFormat) = 0 Then 'If the start delimiter is being dragged, it is an internal drag/drop
            e.Effect = DragDropEffects.Move
            target_itm.EnsureVisible()
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Protected Overrides Sub OnDragEnter(e As System.Windows.Forms.DragEventArgs)
        MyBase.OnDragEnter(e)
        ' Only allow a move if the object being dragged comes from this list.

        If Not Me.AllowReorder Then
            e.Effect = DragDropEffects.None
            Exit Sub
        End If
        If Not e.Data.GetDataPresent(DataFormats.Text) Then
            e.Effect = DragDropEffects.None
            Exit Sub
        End If

        MyBase.OnDragEnter(e)

        Dim DragText As String = CType(e.Data.GetData(_dragDropFormat.GetType), String)
        If DragText.CompareTo(_dragDropFormat) = 0 Then 'If the start delimiter is being dragged, it is an internal drag/drop
            e.Effect = DragDropEffects.Move
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Protected Overrides Sub OnItemDrag(e As System.Windows.Forms.ItemDragEventArgs)
        MyBase.OnItemDrag(e)

        ' Do the drag and drop.
        Me.DoDragDrop(_dragDropFormat, DragDropEffects.Move)
    End Sub

    Protected Overrides Sub OnDragLeave(e As System.EventArgs)
        MyBase.OnDragLeave(e)

    End Sub
End Class
