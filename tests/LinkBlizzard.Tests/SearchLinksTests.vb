Imports Microsoft.Win32

''' <summary>The Search Links form, as the program's start creates it.</summary>
Public Class SearchLinksTests
    Private Shared ReadOnly StubBrowser As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs", "browser"))
    Private ReadOnly Log As String = Path.Combine(Path.GetTempPath(), "lb-browser-" & Guid.NewGuid().ToString("N") & ".log")
    Private Search As frmSearchLinks

    Public Sub New()
        For Each strName In {"Stub Browser A", "Stub Browser B"}
            Using oKey = Registry.CurrentUser.CreateSubKey("SOFTWARE\Clients\StartMenuInternet\" & strName.Replace(" ", ""))
                oKey.SetValue(String.Empty, strName)
            End Using
            Registry.SetValue(Registry.CurrentUser.Name & "\SOFTWARE\Clients\StartMenuInternet\" & strName.Replace(" ", "") & "\shell\open\command", String.Empty, StubBrowser)
        Next
        Environment.SetEnvironmentVariable("STUB_LOG", Log)
        StartFresh()
        QuickAdd("News", "https://Alpha.example/News")
        QuickAdd("Tools", "https://beta.example/tools")
        Answering(Typing("https://gamma.example/"), Sub() AppState.MainWindow.AddWithDetails("Tools"))
        Search = Run(Function()
                         AppState.SearchLinksForm.Show()
                         Return AppState.SearchLinksForm
                     End Function)
    End Sub

    Private Function Shown() As String()
        Return Run(Function() Search.lvSearchLinks.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray())
    End Function

    <Fact>
    Public Sub ListsEveryLinkWithItsCategoryNameAndDate()
        Dim strDate = Today.ToShortDateString()
        Assert.Equal({"https://Alpha.example/News|https://Alpha.example/News|News|" & strDate,
                      "https://beta.example/tools|https://beta.example/tools|Tools|" & strDate,
                      "https://gamma.example/|https://gamma.example/|Tools|" & strDate}, Shown())
    End Sub

    <Fact>
    Public Sub FilterMatchesTitleAndUrlIgnoringCaseAndClearFilterRefills()
        Run(Sub() Search.txtSearch.Text = "NEWS")
        Assert.Equal(1, Shown().Length)
        Run(Sub() Search.txtSearch.Text = "example/tools")
        Assert.Equal(1, Shown().Length)
        Run(Sub() Search.txtSearch.Text = String.Empty)
        Assert.Equal(1, Shown().Length)

        Run(Sub() Search.btnClearFilter.PerformClick())
        Assert.Equal(3, Shown().Length)
        QuickAdd("News", "https://delta.example/")
        Run(Sub() Search.btnRefreshLinks.PerformClick())
        Assert.Equal(4, Shown().Length)
    End Sub

    <Fact>
    Public Sub ColumnClickSortsAndASecondClickReverses()
        Dim oClick = New ColumnClickEventArgs(1)
        Raise(Search, "lvSearchLinks_ColumnClick", oClick)
        Assert.Equal("https://Alpha.example/News", Shown()(0).Split("|"c)(1))
        Assert.EndsWith(ChrW(&H25B2), Run(Function() Search.colLinkURL.Text))

        Raise(Search, "lvSearchLinks_ColumnClick", oClick)
        Assert.Equal("https://gamma.example/", Shown()(0).Split("|"c)(1))
        Assert.EndsWith(ChrW(&H25BC), Run(Function() Search.colLinkURL.Text))
    End Sub

    <Fact>
    Public Sub ActivatingALinkOpensItInTheChosenBrowserAndCountsEachVisit()
        Run(Sub() Search.cboBrowsers.SelectedItem = "Stub Browser A")
        For intVisit = 1 To 2
            Run(Sub()
                    Search.lvSearchLinks.Items(0).Focused = True
                    Search.GetType().GetMethod("lvSearchLinks_ItemActivate", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Search, {Search, EventArgs.Empty})
                End Sub)
            Dim oLink = StoredLinks()(0)
            Assert.Equal(intVisit, CInt(oLink("LINKVISITS")))
            Assert.Equal(Today, CDate(oLink("LINKDATELASTVISITED")).Date)
        Next
        For intWait = 1 To 50
            If File.Exists(Log) AndAlso File.ReadAllLines(Log).Length = 2 Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.Equal({"browser https://Alpha.example/News", "browser https://Alpha.example/News"}, File.ReadAllLines(Log))
    End Sub

    <Fact>
    Public Sub OnlyAUsersCloseIsCancelledSoAShutdownStillClosesTheForm()
        For Each oReason In {CloseReason.UserClosing, CloseReason.WindowsShutDown}
            Dim oArgs As New FormClosingEventArgs(oReason, False)
            Raise(Search, "frmSearchLinks_FormClosing", oArgs)
            Assert.Equal(oReason = CloseReason.UserClosing, oArgs.Cancel)
        Next
    End Sub

    <Fact>
    Public Sub BrowserChoiceSizePositionAndColumnWidthsComeBackAfterARestart()
        Run(Sub()
                Search.cboBrowsers.SelectedItem = "Stub Browser B"
                Search.Bounds = New Rectangle(40, 50, 700, 400)
                Search.colLinkTitle.Width = 150
                Search.Close()
            End Sub)
        Assert.False(Run(Function() Search.Visible))

        StartFresh(booKeepData:=True)
        Dim oAgain = AppState.SearchLinksForm
        Run(Sub() oAgain.Show())
        Assert.Equal("Stub Browser B", Run(Function() oAgain.cboBrowsers.Text))
        Assert.Equal(New Rectangle(40, 50, 700, 400), Run(Function() oAgain.Bounds))
        Assert.Equal(150, Run(Function() oAgain.colLinkTitle.Width))
    End Sub
End Class
