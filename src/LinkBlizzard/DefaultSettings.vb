''' <summary>
''' The saved options: button AutoSize, width and height, AutoScroll, dock mode, auto-show on
''' taskbar focus and the default category.
''' </summary>
Module DefaultSettings
    Friend AutoSizeSetting As SettingValue = NewSetting("AutoSize", "Boolean")
    Friend ButtonWidthSetting As SettingValue = NewSetting("ButtonWidth", "Integer")
    Friend ButtonHeightSetting As SettingValue = NewSetting("ButtonHeight", "Integer")
    Friend AutoScrollSetting As SettingValue = NewSetting("AutoScroll", "Boolean")
    Friend DockHideModeSetting As SettingValue = NewSetting("DockHideMode", "Integer")
    Friend AutoShowSetting As SettingValue = NewSetting("AutoShowWhenTaskbarClicked", "Boolean")
    Friend DefaultCategorySetting As SettingValue = NewSetting("DefaultCategory", "String")

    Private Function NewSetting(ByVal ValueName As String, ByVal ValueType As String) As SettingValue
        Dim oSetting As New SettingValue
        oSetting.SetKeyPath(AppState.UserAppPath)
        oSetting.SetSection("Options")
        oSetting.SetValueName(ValueName)
        oSetting.SetValueType(ValueType)
        Return oSetting
    End Function
End Module
