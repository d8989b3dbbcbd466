Imports Microsoft.Win32

''' <summary>
''' The web browsers installed for this user and this machine, as the system lists them under
''' SOFTWARE\Clients\StartMenuInternet: each key's default value names the browser and its
''' shell\open\command value gives the program.
''' </summary>
Module Browsers
    Structure BrowserEntry
        Public BrowserName As String
        Public BrowserPath As String
        Public BrowserIcon As Image
    End Structure

    Private Const ClientsKey As String = "SOFTWARE\Clients\StartMenuInternet"

    Function FindInstalled() As List(Of BrowserEntry)
        Dim oList As New List(Of BrowserEntry)
        For Each oRoot As RegistryKey In {Registry.CurrentUser, Registry.LocalMachine}
            Using oClients As RegistryKey = oRoot.OpenSubKey(ClientsKey)
                If oClients Is Nothing Then Continue For
                For Each strKey As String In oClients.GetSubKeyNames()
                    Dim strName As String = CStr(Registry.GetValue(oClients.Name & "\" & strKey, String.Empty, strKey))
                    Dim strCommand As String = CStr(Registry.GetValue(oClients.Name & "\" & strKey & "\shell\open\command", String.Empty, String.Empty))
                    If Len(strCommand) = 0 Then Continue For
                    Dim oEntry As New BrowserEntry With {.BrowserName = strName, .BrowserPath = strCommand.Trim(""""c)}
                    If IO.File.Exists(oEntry.BrowserPath) Then oEntry.BrowserIcon = Icon.ExtractAssociatedIcon(oEntry.BrowserPath).ToBitmap()
                    oList.Add(oEntry)
                Next
            End Using
        Next
        Return oList
    End Function
End Module
