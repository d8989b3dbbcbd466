Imports System.IO

''' <summary>
''' The program's start: the loading window shows what is being read while the database, the
''' settings and the browsers load; then the main window, the search form and the docked bar are
''' created and the main window runs.
''' </summary>
Module Startup
    Sub Main()
        Application.EnableVisualStyles()
        Start()
        Application.Run(AppState.MainWindow)
    End Sub

    Sub Start()
        AppState.LoadingWindow = New frmLoadingWindow With {.WaitMessage = AppState.ProductName & " is loading ..."}
        AppState.LoadingWindow.Show()

        AppState.LoadingWindow.CurrentStatus = "Opening the database ..."
        AppState.Database = New LinkDatabase(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "LinkBlizzard", "LinkBlizzard.db"))

        AppState.LoadingWindow.CurrentStatus = "Reading the settings ..."
        AppState.DockHideMode = CType(DefaultSettings.DockHideModeSetting.Load(AppState.DockPosition.DockNone), AppState.DockPosition)
        AppState.AutoShowWhenTaskbarClicked = CBool(DefaultSettings.AutoShowSetting.Load(False))
        AppState.DefaultCategory = CStr(DefaultSettings.DefaultCategorySetting.Load(String.Empty))
        AppState.mstrCategory = AppState.DefaultCategory

        AppState.LoadingWindow.CurrentStatus = "Finding the browsers ..."
        AppState.DefaultBrowsers = Browsers.FindInstalled()

        AppState.LoadingWindow.CurrentStatus = "Opening the windows ..."
        AppState.SearchLinksForm = New frmSearchLinks
        AppState.MainWindow = New frmMain
        AppState.MainWindow.DockedForm = New frmDockedAppActivator

        AppState.LoadingWindow.Hide()
    End Sub
End Module
