Imports System.Reflection
Public NotInheritable Class ApplicationInfo

    Private Sub New()
    End Sub

    Public Shared Function GetGuid() As String
        Dim asm As Assembly =
              Assembly.GetEntryAssembly()
        Dim attributes() As Object =
            asm.GetCustomAttributes(GetType(System.Runtime.InteropServices.GuidAttribute), False)

        ' If no attributes then no guid.

        If attributes.Length = 0 Then Return String.Empty

        ' There should only be one Guid attribute.

        Dim guidAttribute As System.Runtime.InteropServices.GuidAttribute
        guidAttribute = CType(attributes(0), System.Runtime.InteropServices.GuidAttribute)
        Return guidAttribute.Value

    End Function
    Public Shared Function GetTitle() As String
        Dim asm As Assembly =
            Assembly.GetEntryAssembly()

        Dim attributes() As Object =
            asm.GetCustomAttributes(GetType(System.Reflection.AssemblyTitleAttribute), False)

        If attributes.Length > 0 Then
            Dim titleAttribute As AssemblyTitleAttribute = CType(attributes(0), AssemblyTitleAttribute)
            If titleAttribute.Title <> String.Empty Then
                Return titleAttribute.Title
            End If
        End If

        Return System.IO.Path.GetFileNameWithoutExtension(asm.CodeBase)

    End Function

End Class
