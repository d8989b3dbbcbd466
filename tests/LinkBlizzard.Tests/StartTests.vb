Public Class StartTests

    <Fact>
    Public Sub StartCreatesTheDatabaseFromTheSchemaAndListsCategoriesInOrder()
        StartFresh()
        Dim strFile = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "LinkBlizzard", "LinkBlizzard.db")
        Assert.True(File.Exists(strFile))
        Run(Sub() AppState.Database.Execute("UPDATE CATEGORY SET CATEGORY_ORDER = 0 WHERE CATEGORY_NAME = 'Tools'"))
        Run(Sub() AppState.MainWindow.LoadCategoryButtons())

        Dim oNames = Run(Function() AppState.MainWindow.CategoryButtons.Select(Function(b) b.Text).ToArray())
        Assert.Equal({"Tools", "News", "Reference", "Shopping", "Entertainment"}, oNames)
        Assert.False(Run(Function() AppState.LoadingWindow.Visible))
    End Sub

End Class
