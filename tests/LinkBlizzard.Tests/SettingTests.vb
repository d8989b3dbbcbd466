Public Class SettingTests

    Private Shared Function NewSetting(ByVal strValueType As String) As RegistrySetting
        Dim oSetting As New RegistrySetting
        oSetting.SetKeyPath("Software\LinkBlizzardTests\")
        oSetting.SetSection("Round Trip")
        oSetting.SetValueName(strValueType)
        oSetting.SetValueType(strValueType)
        Return oSetting
    End Function

    <Fact>
    Public Sub SettingSavesAndLoadsEachTypeThroughTheRegistry()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\LinkBlizzardTests", False)
        Dim oValues As New Dictionary(Of String, Object()) From {
            {"Integer", {640, 800}}, {"String", {"Default Browser", "Stub Browser A"}}, {"Boolean", {True, False}}}

        For Each oValue In oValues
            Assert.Equal(oValue.Value(0), NewSetting(oValue.Key).Load(oValue.Value(0)))
            NewSetting(oValue.Key).Save(oValue.Value(1), True)
            Assert.Equal(oValue.Value(1), NewSetting(oValue.Key).Load(oValue.Value(0)))
        Next
        Assert.Throws(Of Exception)(Sub() NewSetting("String").Save(Nothing, True))
    End Sub

End Class
