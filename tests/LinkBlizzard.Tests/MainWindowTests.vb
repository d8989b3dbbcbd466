''' <summary>The main window and the docked bar, joined as the program's start joins them.</summary>
Public Class MainWindowTests
    Private ReadOnly Bar As frmDockedAppActivator
    Private ReadOnly Main As frmMain

    Public Sub New()
        StartFresh()
        Main = AppState.MainWindow
        Bar = Main.DockedForm
    End Sub

    Private Sub Dock(ByVal oMode As AppState.DockPosition)
        Run(Sub()
                AppState.DockHideMode = oMode
                Main.ApplyDockHideMode()
            End Sub)
    End Sub

    <Fact>
    Public Sub CategoryButtonMakesItsCategoryCurrentAndShowsItsLinks()
        QuickAdd("News", "https://news.example/")
        QuickAdd("Tools", "https://tools.example/")

        Run(Sub() Main.CategoryButtons(3).PerformClick())

        Assert.Equal("Tools", AppState.mstrCategory)
        Assert.Equal({"https://tools.example/"}, Run(Function() Main.lvCategoryLinks.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()))
    End Sub

    <Fact>
    Public Sub QuickAddStoresTheClipboardUrlInTheCurrentCategory()
        Run(Sub()
                AppState.mstrCategory = "Reference"
                Clipboard.SetText("https://ref.example/page")
                Bar.tsmiQuickAdd.PerformClick()
                Clipboard.Clear()
                Bar.tsmiQuickAdd.PerformClick()
            End Sub)

        Dim oLink = Assert.Single(StoredLinks())
        Assert.Equal("https://ref.example/page", oLink("COL_LINKS"))
        Assert.Equal("https://ref.example/page", oLink("COL_TAGS"))
        Assert.Equal(2L, oLink("LOV_ID"))
        Assert.Equal(Today, CDate(oLink("COL_DATE_ADDED")).Date)
    End Sub

    <Fact>
    Public Sub AddWithDetailsAsksForUrlAndTitleAndCancellingAddsNothing()
        AppState.mstrCategory = "Shopping"
        Dim oAnswers As New Queue(Of String)({"https://shop.example/", "Shop", Nothing, "https://other.example/", Nothing})
        For i = 1 To 3
            Answering(Sub(f) Typing(oAnswers.Dequeue())(f), Sub() Bar.tsmiAddWithDetails.PerformClick())
        Next

        Dim oLink = Assert.Single(StoredLinks())
        Assert.Equal("Shop", oLink("COL_LINKS"))
        Assert.Equal("https://shop.example/", oLink("COL_TAGS"))
        Assert.Equal(3L, oLink("LOV_ID"))
    End Sub

    <Fact>
    Public Sub ShowCategoryOpensTheSearchFormFilteredAndTheMenuFollowsIt()
        QuickAdd("News", "https://a.example/Shopping-list")
        QuickAdd("News", "https://b.example/")
        AppState.mstrCategory = "Shopping"
        Run(Sub() Bar.ContextMenuStrip1.Show(Point.Empty))
        Assert.Equal("Quick Add to Shopping", Bar.tsmiQuickAdd.Text)
        Assert.Equal("Show Shopping", Bar.tsmiShowCategory.Text)
        Assert.Equal("Hide Link Blizzard", Bar.tsmiAppHideTaskbar.Text)
        Assert.Equal("Quit", Bar.tsmiAppExitApp.Text)

        Run(Sub() Bar.tsmiShowCategory.PerformClick())

        Dim oSearch = AppState.SearchLinksForm
        Assert.True(Run(Function() oSearch.Visible))
        Assert.Equal({"https://a.example/Shopping-list"}, Run(Function() oSearch.lvSearchLinks.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()))
        Run(Sub()
                Bar.ContextMenuStrip1.Close()
                oSearch.txtSearch.Text = "b.example"
                Bar.ContextMenuStrip1.Show(Point.Empty)
            End Sub)
        Assert.Equal("Show b.example", Bar.tsmiShowCategory.Text)
    End Sub

    <Fact>
    Public Sub SearchLinksShowsTheSearchFormBesideTheBar()
        Dock(AppState.DockPosition.DockRight)

        Run(Sub() Bar.tsmiSearchLinks.PerformClick())

        Assert.True(Run(Function() AppState.SearchLinksForm.Visible))
        Assert.True(Eventually(Function() AppState.SearchLinksForm.Right = Bar.Left))
    End Sub

    <Fact>
    Public Sub EachDockModePutsTheBarOnItsEdgeAndNormalWindowShowsTheMain()
        Dim oArea = Screen.PrimaryScreen.WorkingArea
        Dim oEdges As New Dictionary(Of AppState.DockPosition, Func(Of Rectangle, Boolean)) From {
            {AppState.DockPosition.DockLeft, Function(b) b.Left = oArea.Left AndAlso b.Height = 384},
            {AppState.DockPosition.DockRight, Function(b) b.Left = oArea.Right - 34 AndAlso b.Height = 384},
            {AppState.DockPosition.DockTop, Function(b) b.Top = oArea.Top AndAlso b.Width = 384},
            {AppState.DockPosition.DockBottom, Function(b) b.Bottom = oArea.Bottom AndAlso b.Width = 384}}
        For Each oEdge In oEdges
            Dock(oEdge.Key)
            Assert.True(Eventually(Function() oEdge.Value(Bar.Bounds)), oEdge.Key.ToString())
            Assert.True(Run(Function() Bar.Visible AndAlso Not Main.Visible), oEdge.Key.ToString())
        Next

        Dock(AppState.DockPosition.DockNone)
        Assert.True(Run(Function() Main.Visible AndAlso Not Bar.Visible))
    End Sub

    <Fact>
    Public Sub HoveringTheBarShowsTheMainOnlyWithAutoShowOn()
        Dock(AppState.DockPosition.DockRight)
        For Each booAutoShow In {False, True}
            AppState.AutoShowWhenTaskbarClicked = booAutoShow
            Raise(Bar, "grdPnlAppActivator_MouseHover")
            Pump(900)
            Assert.Equal(booAutoShow, Run(Function() Main.Visible))
        Next
    End Sub

    <Fact>
    Public Sub ShowHideHideInTaskbarAndQuitDoWhatTheySay()
        Dock(AppState.DockPosition.DockRight)
        Run(Sub() Bar.tsmiAppShow.PerformClick())
        Assert.True(Run(Function() Main.Visible AndAlso Main.WindowState = FormWindowState.Normal), "Show")

        Run(Sub()
                AppState.SearchLinksForm.Show()
                Bar.tsmiAppHide.PerformClick()
            End Sub)
        Assert.False(Run(Function() Bar.Visible OrElse AppState.SearchLinksForm.Visible), "Hide")
        Assert.True(Eventually(Function() Main.ShowInTaskbar AndAlso Main.WindowState = FormWindowState.Minimized), "Hide: taskbar")

        Run(Sub()
                Bar.Show()
                Bar.tsmiAppHideTaskbar.PerformClick()
            End Sub)
        Assert.False(Run(Function() Bar.Visible))

        Run(Sub() Bar.tsmiAppExitApp.PerformClick())
        Assert.True(Run(Function() Main.IsDisposed))
    End Sub

    <Fact>
    Public Sub OptionsApplyPreviewsButtonSizesCancelRevertsAndTheStartAppliesSavedOnes()
        Dim intPreview As Integer
        Answering(Sub(f)
                      Dim oOptions = CType(f, frmOptions)
                      oOptions.ButtonWidthInput.Value = 200
                      oOptions.AutoScrollCheck.Checked = False
                      oOptions.ApplyButton.PerformClick()
                      intPreview = Main.CategoryButtons(0).Width
                      oOptions.CancelButton.PerformClick()
                  End Sub, Sub() Main.tsmiOptions.PerformClick())
        Assert.Equal(200, intPreview)
        Assert.Equal(140, Run(Function() Main.CategoryButtons(0).Width))
        Assert.True(Run(Function() Main.pnlCategories.AutoScroll))

        DefaultSettings.ButtonWidthSetting.Save(180, True)
        DefaultSettings.ButtonHeightSetting.Save(40, True)
        StartFresh(booKeepData:=True)
        Assert.Equal(New Size(180, 40), Run(Function() AppState.MainWindow.CategoryButtons(4).Size))
    End Sub

    <Fact>
    Public Sub OpenInCategorySelectsTheLinkInTheMainWindow()
        QuickAdd("Tools", "https://one.example/")
        QuickAdd("Tools", "https://two.example/")
        Dim oSearch = AppState.SearchLinksForm
        Run(Sub()
                oSearch.Show()
                oSearch.lvSearchLinks.Items(1).Focused = True
                oSearch.tsmiOpenInCategory.PerformClick()
            End Sub)

        Assert.Equal("Tools", Main.strLastNodeSelected)
        Dim oSelected = Assert.Single(Run(Function() Main.lvCategoryLinks.SelectedItems.Cast(Of ListViewItem).ToArray()))
        Assert.Equal(Run(Function() oSearch.lvSearchLinks.Items(1).SubItems(1).Text), oSelected.SubItems(1).Text)
    End Sub
End Class
