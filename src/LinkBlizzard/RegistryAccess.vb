Imports Microsoft.Win32

''' <summary>
''' Reads and writes named values in the current user's registry, each section a subkey of the
''' key path. A value that is not stored reads as the given default.
''' </summary>
Friend NotInheritable Class RegistryAccess
    Private ReadOnly sKeyPath As String

    Public Sub New(ByVal KeyPath As String)
        sKeyPath = KeyPath
    End Sub

    Public Function ReadString(ByVal Section As String, ByVal ValueName As String, ByVal DefaultValue As String) As String
        Return CStr(Read(Section, ValueName, DefaultValue))
    End Function

    Public Function ReadInteger(ByVal Section As String, ByVal ValueName As String, ByVal DefaultValue As Integer) As Integer
        Return CInt(Read(Section, ValueName, DefaultValue))
    End Function

    Public Function ReadBoolean(ByVal Section As String, ByVal ValueName As String, ByVal DefaultValue As Boolean) As Boolean
        Return CInt(Read(Section, ValueName, CInt(DefaultValue))) <> 0
    End Function

    Public Sub WriteString(ByVal Section As String, ByVal ValueName As String, ByVal Value As String)
        Write(Section, ValueName, Value, RegistryValueKind.String)
    End Sub

    Public Sub WriteInteger(ByVal Section As String, ByVal ValueName As String, ByVal Value As Integer)
        Write(Section, ValueName, Value, RegistryValueKind.DWord)
    End Sub

    Public Sub WriteBoolean(ByVal Section As String, ByVal ValueName As String, ByVal Value As Boolean)
        Write(Section, ValueName, If(Value, 1, 0), RegistryValueKind.DWord)
    End Sub

    Private Function SectionPath(ByVal Section As String) As String
        Return sKeyPath.TrimEnd("\"c) & "\" & Section
    End Function

    Private Function Read(ByVal Section As String, ByVal ValueName As String, ByVal DefaultValue As Object) As Object
        Using oKey As RegistryKey = Registry.CurrentUser.OpenSubKey(SectionPath(Section))
            If oKey Is Nothing Then Return DefaultValue
            Return oKey.GetValue(ValueName, DefaultValue)
        End Using
    End Function

    Private Sub Write(ByVal Section As String, ByVal ValueName As String, ByVal Value As Object, ByVal Kind As RegistryValueKind)
        Using oKey As RegistryKey = Registry.CurrentUser.CreateSubKey(SectionPath(Section))
            oKey.SetValue(ValueName, Value, Kind)
        End Using
    End Sub
End Class
