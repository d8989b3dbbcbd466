Option Explicit On
Option Strict On
Friend NotInheritable Class RegistrySetting
    Private sKeyPath As String
    Private sSection As String
    Private sValueName As String
    Private sValueType As String
    Private oValue As Object
    Public Function GetKeyPath() As String
        Return sKeyPath
    End Function
    Public Sub SetKeyPath(ByVal KeyPath As String)
        sKeyPath = KeyPath
    End Sub
    Public Function GetSection() As String
        Return sSection
    End Function
    Public Sub SetSection(ByVal Section As String)
        sSection = Section
    End Sub
    Public Function GetValueName() As String
        Return sValueName
    End Function
    Public Sub SetValueName(ByVal ValueName As String)
        sValueName = ValueName
    End Sub
    Public Function GetValueType() As String
        Return sValueType
    End Function
    Public Sub SetValueType(ByVal ValueType As String)
        sValueType = ValueType
    End Sub
    Public Function Load(ByVal DefaultValue As Object) As Object
        If oValue IsNot Nothing Then
            Select Case sValueType
                Case "String"
                    Return CType(oValue, String)
                Case "Integer"
                    Return CType(oValue, Integer)
                Case "Boolean"
                    Return CType(oValue, Boolean)
            End Select
        Else
            Dim oRegistry As New RegistryAccess(sKeyPath)
            Select Case sValueType
                Case "String"
                    oValue = oRegistry.ReadString(sSection, sValueName, CType(DefaultValue, String))
                Case "Integer"
                    oValue = oRegistry.ReadInteger(sSection, sValueName, CType(DefaultValue, Integer))
                Case "Boolean"
                    oValue = oRegistry.ReadBoolean(sSection, sValueName, CType(DefaultValue, Boolean))
            End Select
            Return oValue
        End If
        Return Nothing
    End Function
    Public Sub Save(ByVal Value As Object, ByVal Save As Boolean)
        oValue = Value
        If Save Then
            If oValue IsNot Nothing Then
                Dim oRegistry As New RegistryAccess(sKeyPath)
                Select Case sValueType
                    Case "String"
                        oRegistry.WriteString(sSection, sValueName, CType(oValue, String))
                    Case "Integer"
                        oRegistry.WriteInteger(sSection, sValueName, CType(oValue, Integer))
                    Case "Boolean"
                        oRegistry.WriteBoolean(sSection, sValueName, CType(oValue, Boolean))
                End Select
                oValue = Nothing
            Else
                Throw New Exception("Registry value is not set: " & sSection & ", " & sValueName & ".")
            End If
        End If
    End Sub
End Class
