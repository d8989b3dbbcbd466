''' <summary>
''' The main window: one button per category, the links of the category opened, and the menu
''' that opens the other windows. In a dock mode the docked bar (DockedForm) stands in for it on
''' a screen edge.
''' </summary>
Public Class frmMain
    Public DockedForm As frmDockedAppActivator
    ''' <summary>The category buttons, in CATEGORY_ORDER order.</summary>
    Public CategoryButtons As New List(Of Button)
    Public strLastNodeSelected As String = String.Empty
    Private ds_Categories As New DataSet
    Private objButtonSize As Size
    Private objButtonAutoSize As Boolean

    Public Sub New()
        InitializeComponent()
        Me.Text = AppInfo.ProductName
        ApplyButtonPreferences(CInt(DefaultSettings.ButtonWidthSetting.Load(140)), CInt(DefaultSettings.ButtonHeightSetting.Load(36)), CBool(DefaultSettings.AutoSizeSetting.Load(False)), CBool(DefaultSettings.AutoScrollSetting.Load(True)))
        LoadCategoryButtons()
    End Sub

    ''' <summary>The search form's filter text, which the docked bar offers to show again.</summary>
    Public ReadOnly Property LastSearch As String
        Get
            Return AppState.SearchLinksForm.txtSearch.Text
        End Get
    End Property

    ''' <summary>Reloads the category buttons in their saved order.</summary>
    Public Sub LoadCategoryButtons()
        pnlCategories.Controls.Clear()
        CategoryButtons.Clear()
        ds_Categories = New DataSet
        If Not AppState.Database.FillTable(ds_Categories, "CATEGORY", "SELECT * FROM CATEGORY ORDER BY CATEGORY_ORDER") Then Exit Sub
        For Each oRow As DataRow In ds_Categories.Tables(0).Rows
            Dim oButton As New Button With {.Text = CStr(oRow("CATEGORY_NAME")), .Size = objButtonSize, .AutoSize = objButtonAutoSize, .AutoSizeMode = AutoSizeMode.GrowAndShrink}
            AddHandler oButton.Click, AddressOf CategoryButton_Click
            CategoryButtons.Add(oButton)
            pnlCategories.Controls.Add(oButton)
        Next
    End Sub

    ''' <summary>Sizes the category buttons; frmOptions raises it to preview and to revert.</summary>
    Public Sub ApplyButtonPreferences(ByVal width As Integer, ByVal height As Integer, ByVal autoSize As Boolean, ByVal autoScroll As Boolean)
        objButtonSize = New Size(width, height)
        objButtonAutoSize = autoSize
        pnlCategories.AutoScroll = autoScroll
        For Each oButton As Button In CategoryButtons
            oButton.AutoSize = autoSize
            oButton.Size = objButtonSize
        Next
    End Sub

    Private Sub CategoryButton_Click(ByVal sender As Object, ByVal e As EventArgs)
        AppState.mstrCategory = CType(sender, Button).Text
        OpenInLibrary(AppState.mstrCategory)
    End Sub

    ''' <summary>The category's CATEGORY_ID, or DBNull for a name that is no category.</summary>
    Private Function CategoryID(ByVal strCategory As String) As Object
        For Each oRow As DataRow In ds_Categories.Tables(0).Rows
            If CStr(oRow("CATEGORY_NAME")) = strCategory Then Return oRow("CATEGORY_ID")
        Next
        Return DBNull.Value
    End Function

    ''' <summary>Shows this window with the category's links.</summary>
    Public Sub OpenInLibrary(ByVal strCategory As String)
        ShowLinks(strCategory)
        ActivatorClick()
    End Sub

    Private Sub ShowLinks(ByVal strCategory As String)
        Dim ds As New DataSet
        lvCategoryLinks.Items.Clear()
        If Not AppState.Database.RetrieveTable(ds, "LINK_TITLE", "tblSearchLinks") Then Exit Sub
        Dim oCategoryID As Object = CategoryID(strCategory)
        For Each oRow As DataRow In ds.Tables(0).Rows
            If Not oRow("LOV_ID").Equals(oCategoryID) Then Continue For
            Dim oItem As New ListViewItem
            oItem.Text = String.Empty & oRow("COL_LINKS")
            oItem.SubItems.Add(String.Empty & oRow("COL_TAGS"))
            oItem.SubItems.Add(If(oRow("COL_DATE_ADDED") Is DBNull.Value, String.Empty, CDate(oRow("COL_DATE_ADDED")).ToShortDateString))
            oItem.Tag = oRow("LINK_ID")
            lvCategoryLinks.Items.Add(oItem)
        Next
    End Sub

    ''' <summary>Adds the URL on the clipboard to the category; an empty clipboard adds nothing.</summary>
    Public Sub AddWithoutDetails(ByVal strCategory As String)
        Dim strURL As String = Trim(Clipboard.GetText())
        If Len(strURL) > 0 Then AddLink(strCategory, strURL, strURL)
    End Sub

    ''' <summary>Asks for the URL and the title, then adds the link; cancelling either adds nothing.</summary>
    Public Sub AddWithDetails(ByVal strCategory As String)
        Dim strURL As String = Trim(InputBox("URL of the link:", "Add to " & strCategory, Clipboard.GetText()))
        If Len(strURL) = 0 Then Exit Sub
        Dim strTitle As String = Trim(InputBox("Title of the link:", "Add to " & strCategory, strURL))
        If Len(strTitle) = 0 Then Exit Sub
        AddLink(strCategory, strURL, strTitle)
    End Sub

    Private Sub AddLink(ByVal strCategory As String, ByVal strURL As String, ByVal strTitle As String)
        Dim oFields(4) As SqlHelpers.SqlParameter
        oFields(0).FieldName = "COL_LINKS"
        oFields(0).Value = strTitle
        oFields(1).FieldName = "LINK_TITLE"
        oFields(1).Value = strTitle
        oFields(2).FieldName = "COL_TAGS"
        oFields(2).Value = strURL
        oFields(3).FieldName = "LOV_ID"
        oFields(3).Value = CategoryID(strCategory)
        oFields(4).FieldName = "COL_DATE_ADDED"
        oFields(4).Value = Now
        oFields(4).IsDate = True
        AppState.Database.InsertRow("tblSearchLinks", oFields)
        ShowLinks(strCategory)
    End Sub

    ''' <summary>Shows the search form filtered by the text.</summary>
    Public Sub SearchForLinks(ByVal strText As String)
        AppState.SearchLinksForm.Show()
        AppState.SearchLinksForm.txtSearch.Text = strText
        AppState.SearchLinksForm.Activate()
    End Sub

    ''' <summary>Keeps the program on the taskbar, minimized, while its other windows hide.</summary>
    Public Sub SetShowInTaskbar()
        ShowInTaskbar = True
        WindowState = FormWindowState.Minimized
        Show()
    End Sub

    ''' <summary>Shows and activates this window.</summary>
    Public Sub ActivatorClick()
        Show()
        If WindowState = FormWindowState.Minimized Then WindowState = FormWindowState.Normal
        Activate()
    End Sub

    ''' <summary>
    ''' Puts the docked bar on the chosen screen edge and hides this window, or for DockNone hides
    ''' the bar and shows this window.
    ''' </summary>
    Public Sub ApplyDockHideMode()
        Dim oArea As Rectangle = Screen.PrimaryScreen.WorkingArea
        Dim oBar As Rectangle
        Select Case AppState.DockHideMode
            Case AppState.DockPosition.DockNone
                DockedForm.Hide()
                ActivatorClick()
                Exit Sub
            Case AppState.DockPosition.DockLeft
                oBar = New Rectangle(oArea.Left, oArea.Top + (oArea.Height - 384) \ 2, 34, 384)
            Case AppState.DockPosition.DockRight
                oBar = New Rectangle(oArea.Right - 34, oArea.Top + (oArea.Height - 384) \ 2, 34, 384)
            Case AppState.DockPosition.DockTop
                oBar = New Rectangle(oArea.Left + (oArea.Width - 384) \ 2, oArea.Top, 384, 34)
            Case AppState.DockPosition.DockBottom
                oBar = New Rectangle(oArea.Left + (oArea.Width - 384) \ 2, oArea.Bottom - 34, 384, 34)
        End Select
        DockedForm.Show()
        DockedForm.Bounds = oBar
        Hide()
    End Sub

    Public Sub ExitApp()
        Close()
    End Sub

    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ApplyDockHideMode()
    End Sub

    Private Sub PanelCollapser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PanelCollapser.Click
        ApplyDockHideMode()
    End Sub

    Private Sub tsmiSearchLinks_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiSearchLinks.Click
        AppState.SearchLinksForm.Show()
        AppState.SearchLinksForm.Activate()
    End Sub

    Private Sub ShowModal(ByVal oForm As Form)
        Using oForm
            oForm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub tsmiCategoryOrder_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiCategoryOrder.Click
        ShowModal(New frmCategoryOrder)
    End Sub

    Private Sub tsmiOptions_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiOptions.Click
        Dim oOptions As New frmOptions
        AddHandler oOptions.ApplyButtonPreferences, AddressOf ApplyButtonPreferences
        ShowModal(oOptions)
    End Sub

    Private Sub tsmiRegister_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiRegister.Click
        ShowModal(New frmAppRegister)
    End Sub

    Private Sub tsmiProductFunding_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiProductFunding.Click
        ShowModal(New frmProductFunding)
    End Sub

    Private Sub tsmiAbout_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiAbout.Click
        ShowModal(New frmAbout)
    End Sub

    Private Sub tsmiExit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tsmiExit.Click
        ExitApp()
    End Sub
End Class
