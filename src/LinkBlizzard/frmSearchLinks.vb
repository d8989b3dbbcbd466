''' <summary>
''' Shows the saved search links from the application database, filters them as the user types,
''' opens them in a chosen browser and records each visit. Load configures nine persisted settings,
''' restores size, position and column widths, and fills the browser combo box and context menu from
''' AppState.DefaultBrowsers. It then calls LoadData, which fills two DataSets and rebuilds the list
''' through DoFilterLinkListView. The chosen browser name and its resolved path live in two fields
''' that are shared by the combo box handler, ItemActivate and FormClosing. A user's close writes
''' the settings back and hides the form held in Globals.SearchLinksForm instead of disposing it.
''' </summary>
Public Class frmSearchLinks
    ''' <summary>
    ''' Link rows from tblSearchLinks, refilled by LoadData; DoFilterLinkListView reads only
    ''' Tables(0).
    ''' </summary>
    Private ds_CategoryLinks As New DataSet
    ''' <summary>
    ''' Category rows from tblTags, searched with Rows.Find by LOV_ID, which needs the table to
    ''' carry a primary key.
    ''' </summary>
    Private ds_CategoryLOVs As New DataSet
    ''' <summary>
    ''' Browser name as shown in cboBrowsers; it is saved on close and resolved to a path by
    ''' CheckBrowserPath.
    ''' </summary>
    Private strSearchBrowserName As String = String.Empty
    ''' <summary>
    ''' Executable path for the chosen browser, or String.Empty when the name matches no entry, as
    ''' with "Default Browser".
    ''' </summary>
    Private strSearchBrowser As String = String.Empty

    ''' <summary>
    ''' Each FormSetting gets its key path, section, value name and type in Load before any Load or
    ''' Save call uses it.
    ''' </summary>
    Friend _widthSetting As New FormSetting
    Friend _heightSetting As New FormSetting
    Friend _topSetting As New FormSetting
    Friend _leftSetting As New FormSetting

    Friend _titleColumnWidthSetting As New FormSetting
    Friend _urlColumnWidthSetting As New FormSetting
    Friend _categoryColumnWidthSetting As New FormSetting
    Friend _dateColumnWidthSetting As New FormSetting

    Friend _browserSetting As New FormSetting

    ''' <summary>
    ''' Stays True until Load finishes, so the SelectedIndexChanged raised by assigning
    ''' cboBrowsers.SelectedItem during Load is ignored.
    ''' </summary>
    Private bInit As Boolean = True

    Private Sub frmSearchLinks_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Social media mode hides the advertiser link and shrinks the search panel to 42 pixels.
        If AppState.SessionState.SocialMediaMode Then
            lnkLblAdvertiser.Visible = False
            pnlSearch.Height = 42
        End If

        ' This text must match the browser setting's default below and the text tested in
        ' lvSearchLinks_ItemActivate.
        cboBrowsers.Items.Add("Default Browser")

        Dim b As Browsers.BrowserEntry

        For Each b In AppState.DefaultBrowsers
            ' Each browser gets a context-menu entry wired to OpenInBrowser, which reads the
            ' browser path back from the entry's Tag.
            ctxsLinkOptions.Items.Add(b.BrowserName, Nothing, New System.EventHandler(AddressOf OpenInBrowser))
            ctxsLinkOptions.Items.Item(ctxsLinkOptions.Items.Count - 1).Tag = b.BrowserPath
            Try
                ' Any exception while copying the icon is swallowed, so that entry is simply shown
                ' without an image.
                ctxsLinkOptions.Items.Item(ctxsLinkOptions.Items.Count - 1).Image = CType(b.BrowserIcon.Clone, System.Drawing.Image)
            Catch exp As Exception
            End Try
            ' The combo lists "Default Browser" first, then the browsers in the same order as the
            ' context menu.
            cboBrowsers.Items.Add(b.BrowserName)
        Next
        Dim strRegKeyPath As String
        ' All nine settings share this key path and the "Settings" section and differ only by
        ' value name.
        strRegKeyPath = Globals.UserAppPath & "\Search Links"

        _widthSetting.SetKeyPath(strRegKeyPath)
        _widthSetting.SetSection("Settings")
        _widthSetting.SetValueName("WIDTH")
        _widthSetting.SetValueType("Integer")
        _heightSetting.SetKeyPath(strRegKeyPath)
        _heightSetting.SetSection("Settings")
        _heightSetting.SetValueName("HEIGHT")
        _heightSetting.SetValueType("Integer")
        _topSetting.SetKeyPath(strRegKeyPath)
        _topSetting.SetSection("Settings")
        _topSetting.SetValueName("TOP")
        _topSetting.SetValueType("Integer")
        _leftSetting.SetKeyPath(strRegKeyPath)
        _leftSetting.SetSection("Settings")
        _leftSetting.SetValueName("LEFT")
        _leftSetting.SetValueType("Integer")

        _titleColumnWidthSetting.SetKeyPath(strRegKeyPath)
        _titleColumnWidthSetting.SetSection("Settings")
        _titleColumnWidthSetting.SetValueName("colLinks")
        _titleColumnWidthSetting.SetValueType("Integer")
        _browserSetting.SetKeyPath(strRegKeyPath)
        _browserSetting.SetSection("Settings")
        _browserSetting.SetValueName("SearchBrowser")
        _browserSetting.SetValueType("String")
        _urlColumnWidthSetting.SetKeyPath(strRegKeyPath)
        _urlColumnWidthSetting.SetSection("Settings")
        _urlColumnWidthSetting.SetValueName("colLinkTitle")
        _urlColumnWidthSetting.SetValueType("Integer")
        _categoryColumnWidthSetting.SetKeyPath(strRegKeyPath)
        _categoryColumnWidthSetting.SetSection("Settings")
        _categoryColumnWidthSetting.SetValueName("colCategory")
        _categoryColumnWidthSetting.SetValueType("Integer")
        _dateColumnWidthSetting.SetKeyPath(strRegKeyPath)
        _dateColumnWidthSetting.SetSection("Settings")
        _dateColumnWidthSetting.SetValueName("colDateAdded")
        _dateColumnWidthSetting.SetValueType("Integer")

        ' Size defaults to 890 by 480; if Load hands back the Nothing default for Top or Left,
        ' CInt turns it into 0.
        Me.Width = CInt(_widthSetting.Load(890))
        Me.Height = CInt(_heightSetting.Load(480))
        Me.Top = CInt(_topSetting.Load(Nothing))
        Me.Left = CInt(_leftSetting.Load(Nothing))
        ' A stored position of exactly 0,0 is treated the same as no position and also recenters
        ' the form.
        If Me.Top = 0 AndAlso Me.Left = 0 Then
            CenterToScreen()
        End If

        ' The stored value names do not match the columns they hold (colLinks keeps the title
        ' width, colLinkTitle the URL width); these pairs must stay identical to the saves in
        ' FormClosing.
        colLinkTitle.Width = CInt(_titleColumnWidthSetting.Load(310))
        colLinkURL.Width = CInt(_urlColumnWidthSetting.Load(340))
        colCategory.Width = CInt(_categoryColumnWidthSetting.Load(128))
        colDateAdded.Width = CInt(_dateColumnWidthSetting.Load(80))

        ' With no stored name, this falls back to "Default Browser", which CheckBrowserPath
        ' resolves to String.Empty.
        strSearchBrowserName = CStr(_browserSetting.Load("Default Browser"))

        strSearchBrowser = CheckBrowserPath(strSearchBrowserName)

        cboBrowsers.SelectedItem = strSearchBrowserName

        ' With a single browser the combo is hidden, but the stored browser name still decides how
        ' ItemActivate opens links.
        If AppState.DefaultBrowsers.Count = 1 Then cboBrowsers.Visible = False

        ' The list is filled before bInit is cleared, so no combo event runs against a half-built
        ' form.
        LoadData()
        bInit = False

    End Sub

    Private Sub frmSearchLinks_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' Bounds are saved only in the Normal state, so a minimized or maximized size never
        ' overwrites them; column widths and the browser are saved every time.
        If Me.WindowState = FormWindowState.Normal Then
            _widthSetting.Save(Me.Width, True)
            _heightSetting.Save(Me.Height, True)
            _topSetting.Save(Me.Top, True)
            _leftSetting.Save(Me.Left, True)
        End If
        _titleColumnWidthSetting.Save(colLinkTitle.Width, True)
        _urlColumnWidthSetting.Save(colLinkURL.Width, True)
        _categoryColumnWidthSetting.Save(colCategory.Width, True)
        _dateColumnWidthSetting.Save(colDateAdded.Width, True)
        _browserSetting.Save(strSearchBrowserName, True)
        Globals.SearchLinksForm.Hide()

        ' Cancelling a user's close keeps the form alive for reuse; the settings above are written
        ' on every close, and a shutdown or application exit still closes it.
        e.Cancel = (e.CloseReason = CloseReason.UserClosing)
    End Sub

    Private Sub LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkLblAdvertiser.LinkClicked
        Try
            ' The link's LinkData is handed to the shell as is, and any failure only shows a
            ' message.
            Process.Start(e.Link.LinkData)

        Catch exp As Exception

            MsgBox("This link could not be opened.")

        End Try
    End Sub

    ''' <summary>
    ''' Shared handler for every browser entry in the context menu; sender.Tag is the browser path
    ''' set in Load and is read late-bound.
    ''' </summary>
    Private Sub OpenInBrowser(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If lvSearchLinks.FocusedItem Is Nothing Then Exit Sub
        Dim strSelectedLinkURL As String = lvSearchLinks.FocusedItem.SubItems(colLinkURL.Index).Text
        Process.Start(sender.Tag, strSelectedLinkURL)
        ' The visit is recorded against the LINK_ID kept in the item's Tag.
        SetLinkDateLastVisited(lvSearchLinks.FocusedItem.Tag)
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' Empty text does nothing here, which is why btnClearFilter_Click refills the list itself
        ' after clearing the box.
        If Len(txtSearch.Text) > 0 Then
            DoFilterLinkListView(txtSearch.Text)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the list from ds_CategoryLinks on each call, keeping rows whose COL_LINKS or
    ''' COL_TAGS contains the search text case-insensitively; for example "news" matches "World
    ''' NEWS". Concatenating with String.Empty turns DBNull fields into empty text.
    ''' </summary>
    Private Function DoFilterLinkListView(ByVal strSearchLink As String) As Boolean

        Dim objRow As DataRow
        Dim lvItem As ListViewItem
        Dim strCompareLnkTitle As String
        Dim strCompareLnkCat As String
        Dim blnDisplay As Boolean

        ' BeginUpdate and EndUpdate keep the list from redrawing once per added row.
        lvSearchLinks.BeginUpdate()

        If lvSearchLinks.Items.Count > 0 Then
            lvSearchLinks.Items.Clear()
        End If
        For Each objRow In ds_CategoryLinks.Tables(0).Rows
            strCompareLnkTitle = LCase(String.Empty & objRow.Item("COL_LINKS"))
            strCompareLnkCat = LCase(String.Empty & objRow.Item("COL_TAGS"))
            blnDisplay = False
            If strCompareLnkTitle.Contains(LCase(strSearchLink)) Then
                blnDisplay = True
            ElseIf strCompareLnkCat.Contains(LCase(strSearchLink)) Then
                blnDisplay = True
            End If

            If strSearchLink = String.Empty Then blnDisplay = True

            If blnDisplay Then
                lvItem = New ListViewItem
                lvItem.Text = String.Empty & objRow.Item("COL_LINKS")
                lvItem.SubItems.Add(String.Empty & objRow.Item("COL_TAGS"))
                Dim strSearchCat As String = String.Empty
                Try
                    ' If no category row has this LOV_ID, Find returns Nothing and reading
                    ' TAG_TITLE throws, so the catch labels the row "Uncategorized"; a missing
                    ' primary key takes the same path.
                    strSearchCat = ds_CategoryLOVs.Tables(0).Rows.Find(objRow.Item("LOV_ID")).Item("TAG_TITLE")
                    lvItem.SubItems.Add(String.Empty & strSearchCat)

                Catch exp As Exception
                    lvItem.SubItems.Add("Uncategorized")
                End Try

                ' Rows with no date added get an empty cell, so every item has the same number of
                ' subitems.
                If objRow.Item("COL_DATE_ADDED") IsNot System.DBNull.Value Then
                    lvItem.SubItems.Add(String.Empty & TextFormatter.ZeroPadParts(DirectCast(objRow.Item("COL_DATE_ADDED"), DateTime).ToShortDateString, "/"))

                Else
                    lvItem.SubItems.Add(String.Empty)
                End If

                ' LINK_ID kept in the Tag is what SetLinkDateLastVisited and OpenInCategory later
                ' use.
                lvItem.Tag = objRow.Item("LINK_ID")
                lvSearchLinks.Items.Add(lvItem)
            End If
        Next
        lvSearchLinks.EndUpdate()
    End Function

    ''' <summary>
    ''' Doubles double quotes and percent signs, so a"b% becomes a""b%%; empty input returns
    ''' String.Empty.
    ''' </summary>
    Public Function FormatRowFilterString(ByVal strInputStr As String) As String
        If Len(strInputStr) = 0 Then
            FormatRowFilterString = String.Empty
            Exit Function
        End If
        Dim strLessDblQuotes As String = strInputStr.Replace(Chr(34), Chr(34) & Chr(34))

        Dim strLessPercentage As String = strLessDblQuotes.Replace("%", "%%")
        FormatRowFilterString = strLessPercentage
    End Function

    Private Sub lvSearchLinks_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvSearchLinks.ItemActivate
        ' Reads the URL from the column at colLinkURL.Index of the focused item, which is expected
        ' to be set when an item is activated.
        Dim strSelectedLinkURL As String = lvSearchLinks.FocusedItem.SubItems(colLinkURL.Index).Text
        Try
            If cboBrowsers.Text = "Default Browser" Then
                Process.Start(strSelectedLinkURL)
                ' The visit is recorded only after the browser starts; a failure in either
                ' branch records nothing and tells the user.
                SetLinkDateLastVisited(lvSearchLinks.FocusedItem.Tag)
            Else
                ' Uses the path resolved by CheckBrowserPath for the browser named in
                ' strSearchBrowserName.
                Process.Start(strSearchBrowser, strSelectedLinkURL)
                SetLinkDateLastVisited(lvSearchLinks.FocusedItem.Tag)
            End If
        Catch exp As Exception
            MsgBox("This link could not be opened.")
        End Try

    End Sub

    ''' <summary>
    ''' Reads the stored count under "LINKVISITS_" plus the id, so id 42 gives LINKVISITS_42, then
    ''' writes the current time and that count plus one into the tblSearchLinks row where LINK_ID =
    ''' 42.
    ''' </summary>
    Public Sub SetLinkDateLastVisited(ByVal p_lngLinkID As Long)
        Dim intLastVisitVal As Integer = AppState.Database.ReadValue("LINKVISITS_" & p_lngLinkID)
        Dim objFields(1) As SqlHelpers.SqlParameter
        objFields(0).FieldName = "LINKDATELASTVISITED"
        objFields(0).Value = Now
        objFields(0).IsDate = True
        objFields(1).FieldName = "LINKVISITS"
        objFields(1).Value = intLastVisitVal + 1

        AppState.Database.UpdateTable("tblSearchLinks", _
                               "LINK_ID = " _
                               & p_lngLinkID, objFields)
    End Sub

    Private Sub btnClearFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFilter.Click
        txtSearch.Text = String.Empty
        DoFilterLinkListView(String.Empty)
    End Sub

    ''' <summary>
    ''' Updating both fields here keeps ItemActivate and the save in FormClosing on the user's
    ''' latest choice.
    ''' </summary>
    Private Sub cboBrowsers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboBrowsers.SelectedIndexChanged
        If bInit Then
            Exit Sub
        End If
        strSearchBrowserName = cboBrowsers.SelectedItem

        strSearchBrowser = CheckBrowserPath(strSearchBrowserName)
    End Sub

    ''' <summary>
    ''' Linear search over AppState.DefaultBrowsers that returns the path of the first name match,
    ''' or String.Empty if nothing matches.
    ''' </summary>
    Private Function CheckBrowserPath(ByVal strBrowserName As String) As String

        Dim thisBrowser As Browsers.BrowserEntry
        For Each thisBrowser In AppState.DefaultBrowsers
            If thisBrowser.BrowserName = strBrowserName Then
                Return thisBrowser.BrowserPath
            End If
        Next
        Return String.Empty
    End Function

    ''' <summary>
    ''' Picks a sort direction and applies a ColumnComparer for the clicked column. Column and
    ''' SortDir are Static, so they persist between calls: clicking column 2 sorts ascending,
    ''' clicking it again sorts descending, and then clicking column 3 starts ascending again. A
    ''' forced call reuses the last direction.
    ''' </summary>
    Friend Sub SortLinks(ByVal p_objListView As System.Windows.Forms.ListView, _
                          ByVal p_intColIndex As Integer, _
                          ByVal p_booForce As Boolean, _
                          ByVal p_blnDesc As Boolean)

        Static Column As Integer = -1
        Static SortDir As SortOrder = SortOrder.Ascending

        Dim Dir As SortOrder

        If p_booForce Then
            Dir = SortDir
        Else
            ' Determine the sort order.
            If Column = p_intColIndex Then
                If SortDir = SortOrder.Ascending Then
                    Dir = SortOrder.Descending
                Else
                    Dir = SortOrder.Ascending
                End If
            Else
                Dir = SortOrder.Ascending
            End If
        End If

        ' An untagged column returns at once when p_blnDesc is False; otherwise it is tagged
        ' "String", which matches none of the tags below, so no comparer is applied but the column
        ' and direction are still recorded.
        If String.IsNullOrEmpty(p_objListView.Columns(p_intColIndex).Tag) Then
            If p_blnDesc = False Then Exit Sub
            p_objListView.Columns(p_intColIndex).Tag = "String"
        End If

        ' Only the tags TITLESTR, TITLE, CAT and DATE get a comparer, and each uses the same
        ' ColumnComparer.
        If p_objListView.Columns(p_intColIndex).Tag = "TITLESTR" Then
            ' Create an IComparer for the sort.
            p_objListView.ListViewItemSorter = New ColumnComparer(p_intColIndex, Dir)
            ListViewSorter.UpdateSortArrows(p_objListView, p_intColIndex, Dir)
        ElseIf p_objListView.Columns(p_intColIndex).Tag = "TITLE" Then
            ' Create an IComparer for the sort.
            p_objListView.ListViewItemSorter = New ColumnComparer(p_intColIndex, Dir)
            ListViewSorter.UpdateSortArrows(p_objListView, p_intColIndex, Dir)
        ElseIf p_objListView.Columns(p_intColIndex).Tag = "CAT" Then
            ' Create an IComparer for the sort.
            p_objListView.ListViewItemSorter = New ColumnComparer(p_intColIndex, Dir)
            ListViewSorter.UpdateSortArrows(p_objListView, p_intColIndex, Dir)
        ElseIf p_objListView.Columns(p_intColIndex).Tag = "DATE" Then
            ' Create an IComparer for the sort.
            p_objListView.ListViewItemSorter = New ColumnComparer(p_intColIndex, Dir)
            ListViewSorter.UpdateSortArrows(p_objListView, p_intColIndex, Dir)
        End If

        ' Save the column for possible future reversed sorting.
        Column = p_intColIndex

        SortDir = Dir

        ' Assigning the comparer above is what sorts the items; clearing it afterwards means rows
        ' added later by DoFilterLinkListView are not placed by that comparer.
        p_objListView.ListViewItemSorter = Nothing

    End Sub

    Private Sub lvSearchLinks_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvSearchLinks.ColumnClick

        ' Clicks are never forced, so a repeated click on the same column toggles its direction.
        SortLinks(lvSearchLinks, e.Column, False, True)

    End Sub

    Private Sub btnRefreshLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefreshLinks.Click
        LoadData()
    End Sub

    Friend Sub LoadData()
        ' A failed category load only shows a message; the links still load, and their categories
        ' then fall back to "Uncategorized".
        If Not AppState.Database.RetrieveTable(ds_CategoryLOVs, "TAG_TITLE", "tblTags") Then MsgBox("The categories could not be loaded.")
        If Not AppState.Database.RetrieveTable(ds_CategoryLinks, "LINK_TITLE", "tblSearchLinks") Then

            ' When the links cannot be read, the list keeps whatever it last showed.
            Me.dsLinkSearch = Nothing
        Else
            ' Refilters with the current search text, so a refresh keeps the active filter.
            DoFilterLinkListView(txtSearch.Text)
        End If
    End Sub

    ''' <summary>
    ''' Opens the main window's library at the focused link's category text, then selects that link
    ''' by the LINK_ID in its Tag; the LinkID is set only after OpenInLibrary has run.
    ''' </summary>
    Private Sub OpenInCategory(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiOpenInCategory.Click
        If lvSearchLinks.FocusedItem Is Nothing Then Exit Sub
        Globals.MainWindow.strLastNodeSelected = lvSearchLinks.FocusedItem.SubItems(colCategory.Index).Text
        Globals.MainWindow.OpenInLibrary(Globals.MainWindow.strLastNodeSelected)
        Globals.MainWindow.lvCategoryLinks.LinkID = CLng(lvSearchLinks.FocusedItem.Tag)
    End Sub
End Class
