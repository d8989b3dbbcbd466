Imports Microsoft.Win32

''' <summary>The Options window and the settings it keeps (DefaultSettings).</summary>
Public Class OptionsTests

    Public Sub New()
        StartFresh()
    End Sub

    Private Shared Function Stored(ByVal strName As String) As Object
        Return Registry.GetValue(Registry.CurrentUser.Name & "\" & AppState.UserAppPath & "\Options", strName, Nothing)
    End Function

    Private Shared Function Open() As frmOptions
        Return Run(Function()
                       Dim oForm As New frmOptions
                       oForm.Show()
                       Return oForm
                   End Function)
    End Function

    <Fact>
    Public Sub ShowsTheSavedOptionsAfterARestart()
        DefaultSettings.AutoSizeSetting.Save(True, True)
        DefaultSettings.ButtonWidthSetting.Save(160, True)
        DefaultSettings.AutoScrollSetting.Save(False, True)
        DefaultSettings.DockHideModeSetting.Save(AppState.DockPosition.DockLeft, True)
        DefaultSettings.AutoShowSetting.Save(True, True)
        DefaultSettings.DefaultCategorySetting.Save("Tools", True)
        StartFresh(booKeepData:=True)

        Dim oOptions = Open()
        Run(Sub()
                Assert.Equal(160D, oOptions.ButtonWidthInput.Value)
                Assert.Equal(36D, oOptions.ButtonHeightInput.Value)
                Assert.True(oOptions.AutoSizeRadio.Checked)
                Assert.False(oOptions.AutoScrollCheck.Checked)
                Assert.Equal("Dock To Left", oOptions.DockHideModeLabel.Text)
                Assert.True(oOptions.AutoShowTaskbarCheck.Checked)
                Assert.Equal("Tools", oOptions.DefaultCategoryCombo.Text)
                Assert.Equal({"Entertainment", "News", "Reference", "Shopping", "Tools"}, oOptions.DefaultCategoryCombo.Items.Cast(Of String).ToArray())
            End Sub)
        Assert.Equal("Tools", AppState.mstrCategory)
    End Sub

    <Fact>
    Public Sub SaveWritesButtonOptionsAlwaysAndTheOthersOnlyWhenChanged()
        Run(Sub() Open().SaveButton.PerformClick())
        Assert.Equal(140, Stored("ButtonWidth"))
        Assert.Equal(1, Stored("AutoScroll"))
        Assert.Null(Stored("DockHideMode"))
        Assert.Null(Stored("AutoShowWhenTaskbarClicked"))
        Assert.Null(Stored("DefaultCategory"))

        Run(Sub()
                Dim oOptions = Open()
                oOptions.DockAndHideRadio.Checked = True
                oOptions.SaveButton.PerformClick()
            End Sub)
        Assert.Equal(CInt(AppState.DockPosition.DockRight), Stored("DockHideMode"))

        Run(Sub()
                Dim oOptions = Open()
                oOptions.DockBottomButton.PerformClick()
                oOptions.AutoShowTaskbarCheck.Checked = True
                oOptions.DefaultCategoryCombo.SelectedItem = "News"
                oOptions.SaveButton.PerformClick()
            End Sub)
        Assert.Equal(CInt(AppState.DockPosition.DockBottom), Stored("DockHideMode"))
        Assert.Equal(1, Stored("AutoShowWhenTaskbarClicked"))
        Assert.Equal("News", Stored("DefaultCategory"))
        Assert.True(Run(Function() AppState.MainWindow.DockedForm.Visible AndAlso Not AppState.MainWindow.Visible))
        Run(Sub() AppState.MainWindow.Show())
        Assert.True(Run(Function() AppState.MainWindow.PanelCollapser.Visible))
    End Sub

    <Fact>
    Public Sub PositionComesBackWhenReopened()
        Run(Sub()
                Dim oOptions = Open()
                oOptions.Location = New Point(60, 70)
                oOptions.CancelButton.PerformClick()
            End Sub)

        Assert.Equal(New Point(60, 70), Run(Function() Open().Location))
    End Sub
End Class
