''' <summary>The Category Order window, opened from the main window's menu.</summary>
Public Class CategoryOrderTests
    Private Order As frmCategoryOrder

    Public Sub New()
        StartFresh()
        Order = Run(Function()
                        Dim oForm As New frmCategoryOrder
                        oForm.Show()
                        Return oForm
                    End Function)
    End Sub

    Private Shared Function Saved(ByVal strSql As String) As String()
        Return Run(Function()
                       Dim ds As New DataSet
                       AppState.Database.FillTable(ds, "T", strSql)
                       Return ds.Tables(0).Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray()
                   End Function)
    End Function

    ''' <summary>Changes the database, then opens the window afresh on it.</summary>
    Private Sub ReopenAfter(ByVal strSql As String)
        Run(Sub()
                AppState.Database.Execute(strSql)
                Order.Dispose()
                Order = New frmCategoryOrder
                Order.Show()
            End Sub)
    End Sub

    Private Function Listed() As String()
        Return Run(Function() Order.ListViewEx1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray())
    End Function

    <Fact>
    Public Sub SaveWritesTheNewOrderAndRelabelsTheCategoryButtons()
        Run(Sub()
                Order.ListViewEx1.Items(4).Selected = True
                Order.tsmiMoveToTop.PerformClick()
                Order.ListViewEx1.SelectedItems.Clear()
                Order.ListViewEx1.Items(1).Selected = True
                Order.tsmiMoveToBottom.PerformClick()
            End Sub)
        Dim oExpected = {"Entertainment", "Reference", "Shopping", "Tools", "News"}
        Assert.Equal(oExpected, Listed())

        Run(Sub() Order.btnSave.PerformClick())

        Assert.Equal(oExpected, Saved("SELECT CATEGORY_NAME FROM CATEGORY ORDER BY CATEGORY_ORDER"))
        Assert.Equal(oExpected, Run(Function() AppState.MainWindow.CategoryButtons.Select(Function(b) b.Text).ToArray()))
        Assert.True(Run(Function() Order.IsDisposed))
    End Sub

    <Fact>
    Public Sub DragAndDropMovesTheDraggedCategories()
        Run(Sub()
                Dim oList = Order.ListViewEx1
                oList.Items(0).Selected = True
                oList.Items(1).Selected = True
                Dim oTarget = oList.PointToScreen(New Point(oList.Items(3).Bounds.X + 5, oList.Items(3).Bounds.Y + 3))
                Dim oDrop As New DragEventArgs(New DataObject(DataFormats.Text, "{CE408884-BB4A-4d61-A548-73B29A3FCDE3}"), 0, oTarget.X, oTarget.Y, DragDropEffects.Move, DragDropEffects.Move)
                GetType(ReorderableListView).GetMethod("OnDragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oList, {oDrop})
            End Sub)

        Assert.Equal({"Shopping", "Tools", "News", "Reference", "Entertainment"}, Listed())
        ' Each row's name is drawn on its own row, the dropped ones too.
        Assert.All(Run(Function() Order.ListViewEx1.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Bounds.Y - i.Bounds.Y).ToArray()), Sub(intOffset) Assert.Equal(0, intOffset))
        Assert.True(Run(Function() Order.ListViewEx1.GetReordered()))
    End Sub

    <Fact>
    Public Sub SortByAlphabetOrdersAscendingIgnoringCase()
        ReopenAfter("UPDATE CATEGORY SET CATEGORY_NAME = 'apps' WHERE CATEGORY_NAME = 'Tools'")
        Run(Sub() Order.btnSort.PerformClick())

        Assert.Equal({"apps", "Entertainment", "News", "Reference", "Shopping"}, Listed())
    End Sub

    <Fact>
    Public Sub SecondListShowsAndWritesTheLinkOrderAndReloadsTheButtons()
        ReopenAfter("UPDATE LINK_ORDER SET CATEGORY_ORDER = 6 - CATEGORY_ORDER")
        Assert.Equal({"Entertainment", "Tools", "Shopping", "Reference", "News"}, Run(Function() Order.ListViewEx2.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()))

        Run(Sub()
                Dim oItem = Order.ListViewEx2.Items(0)
                oItem.Remove()
                Order.ListViewEx2.Items.Add(oItem)
                Order.ListViewEx2.SetReordered(True)
                AppState.MainWindow.CategoryButtons(0).Text = "stale"
                Order.btnSave.PerformClick()
            End Sub)

        Assert.Equal({"4", "3", "2", "1", "5"}, Saved("SELECT CATEGORY_ID FROM LINK_ORDER ORDER BY CATEGORY_ORDER"))
        Assert.Equal({"4", "3", "2", "1", "5"}, Saved("SELECT CATEGORY_ID FROM LINK_ORDER ORDER BY LINK_ORDER"))
        Assert.Equal("News", Run(Function() AppState.MainWindow.CategoryButtons(0).Text))
    End Sub

    <Fact>
    Public Sub CloseOrAnUntouchedSaveWritesNothing()
        Dim strChanged = "UPDATE CATEGORY SET CATEGORY_ORDER = 9 WHERE CATEGORY_NAME = 'News'"
        Run(Sub() AppState.Database.Execute(strChanged))
        Run(Sub() Order.btnSave.PerformClick())
        Assert.Equal("News", Saved("SELECT CATEGORY_NAME FROM CATEGORY ORDER BY CATEGORY_ORDER").Last())

        Run(Sub()
                Order = New frmCategoryOrder
                Order.Show()
                Order.btnSort.PerformClick()
                Order.btnCancel.PerformClick()
            End Sub)
        Assert.Equal("News", Saved("SELECT CATEGORY_NAME FROM CATEGORY ORDER BY CATEGORY_ORDER").Last())
    End Sub

    <Fact>
    Public Sub SizeAndPositionComeBackWhenReopened()
        Run(Sub()
                Order.Bounds = New Rectangle(30, 40, 340, 420)
                Order.btnCancel.PerformClick()
                Order = New frmCategoryOrder
                Order.Show()
            End Sub)

        Assert.Equal(New Rectangle(30, 40, 340, 420), Run(Function() Order.Bounds))
    End Sub
End Class
