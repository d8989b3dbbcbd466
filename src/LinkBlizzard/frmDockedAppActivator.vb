''' <summary>
''' A small docked form that acts as a remote control for the main window, through a hover panel and
''' a context menu. Hovering over the panel starts tmrDelay, and the ButtonHover flag shared between
''' the mouse handlers and the timer decides whether the tick may show the main window. Menu items
''' forward to AppInfo.MainWindow, passing the current AppContext.mstrCategory or the last search.
''' Both the hover path and the Show menu item reach the main window through ShowApp.
''' </summary>
Public Class frmDockedAppActivator
    ''' <summary>
    ''' Set by MouseHover and cleared by MouseLeave; tmrDelay_Tick reads it to drop a show when the
    ''' pointer left before the delay ran out.
    ''' </summary>
    Private ButtonHover As Boolean = False

    Public Sub New()

        ' This call is required by the Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' The menu texts are rebuilt on every activation and each time the menu opens, so they follow
    ''' the current category and last search. An empty last search falls back to the category.
    ''' </summary>
    Private Sub frmDockedAppActivator_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated, ContextMenuStrip1.Opening
        Me.tsmiQuickAdd.Text = strTextCategory + AppContext.mstrCategory
        If AppInfo.MainWindow.LastSearch = String.Empty Then
            Me.tsmiShowCategory.Text = strTextSearch + AppContext.mstrCategory
        Else
            Me.tsmiShowCategory.Text = strTextSearch + AppInfo.MainWindow.LastSearch
        End If

        Me.tsmiAppHideTaskbar.Text = strTextHideTaskbar + AppInfo.ProductName
    End Sub

    Private Sub grdPnlAppActivator_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPnlAppActivator.MouseHover
        ButtonHover = True
        Me.tmrDelay.Enabled = True
    End Sub

    Private Sub grdPnlAppActivator_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdPnlAppActivator.MouseLeave
        ButtonHover = False
        ' Disabling the timer here cancels a pending tick, so a quick pass over the panel never
        ' shows the app.
        Me.tmrDelay.Enabled = False
    End Sub

    Private Sub tsmiAppHide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAppHide.Click
        ' SetShowInTaskbar runs before the hides, and each form is hidden only if it is visible.
        AppInfo.MainWindow.SetShowInTaskbar()
        If AppInfo.MainWindow.DockedForm.Visible Then
            AppInfo.MainWindow.DockedForm.Hide()
        End If
        If AppInfo.SearchLinksForm.Visible Then
            AppInfo.SearchLinksForm.Hide()
        End If
    End Sub

    Private Sub tsmiAppHideTaskbar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAppHideTaskbar.Click
        ' Hides only this activator form; the main window's state is left as it is.
        Me.Hide()
    End Sub

    Private Sub tmrDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDelay.Tick
        ' Switched off first so each hover yields at most one tick.
        tmrDelay.Enabled = False
        If Not ButtonHover Then
            Exit Sub
        End If

        If AppContext.AutoShowWhenTaskbarClicked Then
            Me.ShowApp()
        End If


        ' Reached only when the pointer is still over the panel, whether or not auto-show ran.
        AppContext.HoverTriggered = False
    End Sub

    Private Sub tsmiSearchLinks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiSearchLinks.Click
        If Not AppInfo.SearchLinksForm.Visible Then
            AppInfo.SearchLinksForm.Show()
        End If
        ' Positioning runs even if the search form was already open.
        WindowHelper.PositionWindow(AppInfo.SearchLinksForm.Handle)
    End Sub

    Private Sub tsmiAppShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAppShow.Click
        ShowApp()
    End Sub

    Private Sub ShowApp()
        ' Activation comes before positioning, so the main window's handle is placed after
        ' ActivatorClick has run.
        AppInfo.MainWindow.ActivatorClick()
        WindowHelper.PositionWindow(AppInfo.MainWindow.Handle)
    End Sub

    Private Sub tsmiQuickAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiQuickAdd.Click
        AppInfo.MainWindow.AddWithoutDetails(AppContext.mstrCategory)
    End Sub

    Private Sub tsmiAddWithDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAddWithDetails.Click
        AppInfo.MainWindow.AddWithDetails(AppContext.mstrCategory)
    End Sub

    Private Sub tsmiShowCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiShowCategory.Click
        ' Example: LastSearch "x" and category "y" searches "x"; an empty LastSearch, or one equal
        ' to the category, searches the category.
        If Len(AppInfo.MainWindow.LastSearch) > 0 Then
            If AppInfo.MainWindow.LastSearch <> AppContext.mstrCategory Then
                AppInfo.MainWindow.SearchForLinks(AppInfo.MainWindow.LastSearch)
            Else
                AppInfo.MainWindow.SearchForLinks(AppContext.mstrCategory)
            End If
        Else
            AppInfo.MainWindow.SearchForLinks(AppContext.mstrCategory)
        End If
    End Sub

    Private Sub tsmiAppExitApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsmiAppExitApp.Click
        AppInfo.MainWindow.ExitApp()
    End Sub
End Class
