' Lets the user reorder categories in two lists and writes the new positions back to SQLite. The
' first list comes from CATEGORY and the second from LINK_ORDER joined to CATEGORY, each as the ID
' with the name as a sub-item. Sorting and the move menu items change only the first list and flag
' it through SetReordered. On save, each list flagged by GetReordered gets 1-based positions
' written under one opened connection. The form's size and position are restored on load and saved
' on close through four FormSetting objects that share one key path and section.
Imports System.Data.SQLite

Public Class frmCategoryOrder

    ''' <summary>
    ''' The four settings share one key path and section and differ only in value name; Load sets
    ''' them up before it reads them.
    ''' </summary>
    Friend _widthSetting As FormSetting = New FormSetting
    Friend _heightSetting As FormSetting = New FormSetting
    Friend _topSetting As FormSetting = New FormSetting
    Friend _leftSetting As FormSetting = New FormSetting

    Private Sub frmCategoryOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oDS As New DataSet
        ' Rows arrive in stored CATEGORY_ORDER, so the list starts in the saved order and a save
        ' writes back whatever position each row ends up in.
        If AppState.Database.FillTable(oDS, "CATEGORY", "SELECT * FROM CATEGORY ORDER BY CATEGORY_ORDER") Then
            For Each oRD As DataRow In oDS.Tables(0).Rows
                Dim oListViewItem As New ListViewItem
                oListViewItem.Text = oRD.Item("CATEGORY_ID")
                oListViewItem.SubItems.Add(oRD.Item("CATEGORY_NAME"))
                ListViewEx1.Items.Add(oListViewItem)
            Next
        End If

        oDS = New DataSet
        If AppState.Database.FillTable(oDS, "LINK_ORDER", "SELECT LINK_ORDER.CATEGORY_ID, CATEGORY_NAME FROM LINK_ORDER JOIN CATEGORY ON CATEGORY.CATEGORY_ID = LINK_ORDER.CATEGORY_ID ORDER BY LINK_ORDER.CATEGORY_ORDER") Then
            For Each oRD As DataRow In oDS.Tables(0).Rows
                Dim oListViewItem As New ListViewItem
                oListViewItem.Text = oRD.Item("CATEGORY_ID")
                oListViewItem.SubItems.Add(oRD.Item("CATEGORY_NAME"))
                ListViewEx2.Items.Add(oListViewItem)
            Next
        End If
        Dim Keyref As String = Globals.SoftwareKey & "\LinkBlizzardv2\CategoryOrder\"

        _widthSetting.SetKeyPath(Keyref)
        _widthSetting.SetSection("category_order")
        _widthSetting.SetValueName("X")
        _widthSetting.SetValueType("Integer")

        _heightSetting.SetKeyPath(Keyref)
        _heightSetting.SetSection("category_order")
        _heightSetting.SetValueName("Y")
        _heightSetting.SetValueType("Integer")

        _topSetting.SetKeyPath(Keyref)
        _topSetting.SetSection("category_order")
        _topSetting.SetValueName("Top")
        _topSetting.SetValueType("Integer")

        _leftSetting.SetKeyPath(Keyref)
        _leftSetting.SetSection("category_order")
        _leftSetting.SetValueName("Left")
        _leftSetting.SetValueType("Integer")
        Me.Width = _widthSetting.Load(640)
        Me.Height = _heightSetting.Load(480)
        ' Top and Left default to Nothing, which becomes 0 on these Integer properties, so a first
        ' run falls through to the centering check below.
        Me.Top = _topSetting.Load(Nothing)
        Me.Left = _leftSetting.Load(Nothing)

        If Me.Top = 0 AndAlso Me.Left = 0 Then CenterToScreen()
    End Sub

    Private Sub frmCategoryOrder_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Bounds are stored only in the normal state, so a maximized or minimized size never
        ' becomes the next default.
        If Me.WindowState = FormWindowState.Normal Then
            _widthSetting.Save(Me.Width, True)
            _heightSetting.Save(Me.Height, True)
            _topSetting.Save(Me.Top, True)
            _leftSetting.Save(Me.Left, True)
        End If

    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim i As Integer = 0
        If ListViewEx1.GetReordered() Then
            AppState.Database.Connection.Open()
            For Each olvi As ListViewItem In ListViewEx1.Items
                ' The button index is taken before i is incremented while the stored order is
                ' taken after, so the third row renames button 2 and gets CATEGORY_ORDER 3.
                Globals.MainWindow.CategoryButtons(i).Text = olvi.SubItems.Item(colCategoryName.Index).Text
                i = i + 1

                Dim oSQLiteCommand As SQLiteCommand
                Try
                    Dim strSQLCommand As String = "UPDATE CATEGORY SET CATEGORY_ORDER = @order WHERE CATEGORY_ID = @id"
                    oSQLiteCommand = New SQLiteCommand(strSQLCommand, AppState.Database.Connection)
                    oSQLiteCommand.Parameters.AddWithValue("@order", i)
                    oSQLiteCommand.Parameters.AddWithValue("@id", olvi.SubItems.Item(colCategoryID.Index).Text)
                    oSQLiteCommand.ExecuteNonQuery()
                    oSQLiteCommand.Dispose()
                Catch ex As Exception
                    oSQLiteCommand = Nothing
                    AppState.Database.Connection.Close()
                    Throw ex
                End Try

            Next

            AppState.Database.Connection.Close()
        End If

        ' Each row gets the same 1-based number for both CATEGORY_ORDER and LINK_ORDER; after the
        ' loop the main window reloads its category buttons to pick up the change.
        If ListViewEx2.GetReordered() Then
            AppState.Database.Connection.Open()
            i = 0
            For Each olvi As ListViewItem In ListViewEx2.Items
                i = i + 1
                Dim oSQLiteCommand As SQLiteCommand
                Try
                    Dim strSQLCommand As String = "UPDATE LINK_ORDER SET CATEGORY_ORDER = @order WHERE CATEGORY_ID = @id"
                    oSQLiteCommand = New SQLiteCommand(strSQLCommand, AppState.Database.Connection)
                    oSQLiteCommand.Parameters.AddWithValue("@order", i)
                    oSQLiteCommand.Parameters.AddWithValue("@id", olvi.SubItems.Item(colCategoryID.Index).Text)
                    oSQLiteCommand.ExecuteNonQuery()
                    oSQLiteCommand.Dispose()

                    'update link order now because the array position is the correct ordering
                    AppState.Database.Execute("UPDATE LINK_ORDER SET LINK_ORDER = " & i & " WHERE CATEGORY_ID = " & olvi.SubItems.Item(colCategoryID2.Index).Text)
                Catch ex As Exception
                    oSQLiteCommand = Nothing
                    AppState.Database.Connection.Close()
                    Throw ex
                End Try
            Next

            AppState.Database.Connection.Close()
            Globals.MainWindow.LoadCategoryButtons()
        End If


        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSort.Click
        SortAsc()
    End Sub

    Private Sub SortAsc()
        If ListViewEx1.Items.Count = 0 Then Exit Sub

        ' The array has one row more than there are items; that last row keeps Nothing, which
        ' compares as an empty string, so no name is ever less than it and it stays at the end.
        Dim arr(ListViewEx1.Items.Count, 1) As Object
        Dim iLow As Integer = ListViewEx1.Items(0).Index
        Dim iHigh As Integer = ListViewEx1.Items.Count
        Dim lvi As ListViewItem
        Dim i As Integer = 0

        ' load sortable array
        For Each lvi In ListViewEx1.Items.Cast(Of ListViewItem).ToArray()
            Try
                arr(i, 0) = LCase(lvi.SubItems(colCategoryName.Index).Text)
            Catch ex As Exception
                arr(i, 0) = String.Empty
            End Try
            arr(i, 1) = lvi
            ' Every item is removed as it is copied, leaving the list empty for the reinsertion
            ' below.
            lvi.Remove()
            i = i + 1
        Next

        ' sort array
        For h As Integer = 0 To iHigh - 1
            For j As Integer = 0 To iHigh - 1
                ' Swapping when the left key is smaller leaves the array in descending order by
                ' lower-cased name.
                If arr(j, 0) < arr(j + 1, 0) Then
                    Dim K As Object = arr(j, 0), Item As Object = arr(j, 1)
                    arr(j, 0) = arr(j + 1, 0) : arr(j, 1) = arr(j + 1, 1)
                    arr(j + 1, 0) = K : arr(j + 1, 1) = Item
                End If
            Next
        Next h

        ' resort the listview
        For b As Integer = 0 To iHigh - 1
            ' Inserting each item at the front reverses the descending array: for c, b, a, the
            ' list grows c, then b c, then a b c, giving ascending order.
            ListViewEx1.Items.Insert(iLow, CType(arr(b, 1), ListViewItem))
        Next b
        ' Flagging the list makes btnSave write the new positions.
        ListViewEx1.SetReordered(True)
    End Sub


    Private Sub tsmiMoveToTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMoveToTop.Click
        Dim iIndex As Integer = 0
        If ListViewEx1.SelectedItems.Count > 0 Then
            ' Each selected item visited is reinserted at the next position from 0, so the moved
            ' items sit at the top in the order the loop reaches them.
            For Each oItem As ListViewItem In ListViewEx1.SelectedItems
                Dim oItemSave As ListViewItem = oItem
                oItem.Remove()
                ListViewEx1.Items.Insert(iIndex, oItemSave)
                iIndex = iIndex + 1
            Next
            ListViewEx1.SetReordered(True)
        End If


    End Sub

    Private Sub tsmiMoveToBottom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiMoveToBottom.Click
        Dim iIndex As Integer = 0
        If ListViewEx1.SelectedItems.Count > 0 Then
            For Each oItem As ListViewItem In ListViewEx1.SelectedItems
                Dim oItemSave As ListViewItem = oItem
                oItem.Remove()
                ' Add appends, so items moved to the bottom follow each other in the order they
                ' are visited.
                ListViewEx1.Items.Add(oItemSave)
            Next
            ListViewEx1.SetReordered(True)
        End If

    End Sub
End Class
