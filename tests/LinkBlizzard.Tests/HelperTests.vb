''' <summary>The helper modules, through their own code, as far as it goes without the hidden strings.</summary>
Public Class HelperTests

    <Fact>
    Public Sub ZeroPadPartsKeepsThreePartsAndNeedsThree()
        Assert.Equal("1/2/2024", AppHelpers.ZeroPadParts("1/2/2024/7", "/"))
        Assert.Throws(Of IndexOutOfRangeException)(Function() AppHelpers.ZeroPadParts("1/2", "/"))
    End Sub

    <Fact>
    Public Sub RebuildStacksDropsTheOldestStepWhenFull()
        Dim oItems As New Stack({"a1", "a2", "b1"})
        Dim oCounts As New Stack(Of Integer)({2, 1})

        AppHelpers.RebuildStacks(oItems, oCounts, 3, 5)
        Assert.Equal({5, 1, 2}, oCounts.ToArray())
        Assert.Equal(3, oItems.Count)

        AppHelpers.RebuildStacks(oItems, oCounts, 3, 4)
        Assert.Equal({"b1"}, oItems.ToArray())
        Assert.Equal({4, 5, 1}, oCounts.ToArray())
    End Sub

    <Fact>
    Public Sub PushListViewItemCloneKeepsTheRowIndex()
        Dim oList As New ListView
        oList.Items.AddRange({New ListViewItem("first"), New ListViewItem("second")})
        Dim oStack As New Stack

        AppHelpers.PushListViewItemClone(oStack, oList.Items(1))

        Dim oCopy = CType(oStack.Peek(), ListViewItem)
        Assert.Equal(("second", 1), (oCopy.Text, CInt(oCopy.Tag)))
        Assert.NotSame(oList.Items(1), oCopy)
    End Sub

    <Fact>
    Public Sub NumericComparerOrdersByValueEitherWay()
        Dim oNine As New ListViewItem({"9", "10"})
        Dim oTen As New ListViewItem({"10", "9"})
        Assert.True(New ListViewNumericComparer(0, SortOrder.Ascending).Compare(oNine, oTen) < 0)
        Assert.True(New ListViewNumericComparer(1, SortOrder.Ascending).Compare(oNine, oTen) > 0)
        Assert.True(New ListViewNumericComparer(0, SortOrder.Descending).Compare(oNine, oTen) > 0)
        Assert.Throws(Of InvalidCastException)(Function() New ListViewNumericComparer(0, SortOrder.Ascending).Compare(New ListViewItem("x"), oTen))
    End Sub

    <Fact>
    Public Sub LoadDataSetFromXmlReadsAFileAndGivesNothingForAMissingOne()
        Dim strFile = Path.Combine(Path.GetTempPath(), "lb-" & Guid.NewGuid().ToString("N") & ".xml")
        Assert.Null(AppHelpers.LoadDataSetFromXml(strFile))

        Dim oSaved As New DataSet("Saved")
        oSaved.Tables.Add("Links").Columns.Add("Url")
        oSaved.Tables(0).Rows.Add("https://example.org/")
        oSaved.WriteXml(strFile, XmlWriteMode.WriteSchema)

        Dim oLoaded = AppHelpers.LoadDataSetFromXml(strFile)
        Assert.Equal("https://example.org/", oLoaded.Tables("Links").Rows(0)("Url"))
        File.Delete(strFile)
    End Sub

    <Fact>
    Public Sub RemoveFirstOccurrenceRemovesOnlyTheFirstIgnoringCase()
        Assert.Equal("abcde", DataAccessHelpers.RemoveFirstOccurrence("abcXYde", "xy"))
        Assert.Equal("-xy", DataAccessHelpers.RemoveFirstOccurrence("XY-xy", "xy"))
        Assert.Equal("abc", DataAccessHelpers.RemoveFirstOccurrence("abc", "xyz"))
    End Sub

    <Fact>
    Public Sub ServerAndLocalLookupsEndWithTheCodesOwnResultsWhenNothingAnswers()
        StartFresh()
        Assert.False(DataAccessHelpers.TestDatabaseConnection())
        Assert.True(DataAccessHelpers.RecordExists("annlee"))
        Assert.Equal(AppState.InsertResult.UnknownError, DataAccessHelpers.InsertRecord("Ann", "Lee", "ann@example.org", "annlee", String.Empty))
        Assert.Equal(-1L, DataAccessHelpers.LookupOrInsertId(String.Empty, True))
        Assert.Equal(-1L, DataAccessHelpers.LookupOrInsertId("News", True))
        Assert.Equal(AppState.LoginResult.QueryFailed, DataAccessHelpers.CheckAccountStatus())
    End Sub
End Class
