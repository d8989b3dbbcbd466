' Runs Update.exe out of process under Mono, against the stand-ins in stubs/, the way its user
' starts it: from the install folder, with the stubs on PATH and MONO_IOMAP=all.
Public Class UpdaterTests

    Private Shared ReadOnly StubsFolder As String =
        Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "..", "stubs"))

    Private Shared Function StartUpdater(installFolder As String, parameters As String, Optional withInstaller As Boolean = True) As Process
        Dim info As New ProcessStartInfo("mono", """" & GetType(Global.Update.frmUpdate).Assembly.Location & """ """ & parameters & """")
        info.UseShellExecute = False
        info.WorkingDirectory = installFolder
        info.EnvironmentVariables("PATH") = If(withInstaller, StubsFolder & ":", "") & Environment.GetEnvironmentVariable("PATH")
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        info.EnvironmentVariables("STUB_LOG") = Path.Combine(installFolder, "calls.log")
        Return Process.Start(info)
    End Function

    ''' <summary>Waits for each of the updater's message boxes (titled "Update") in turn, and presses Enter on it.</summary>
    Private Shared Sub AnswerMessageBox(updater As Process, Optional boxes As Integer = 1)
        For box = 1 To boxes
            Dim search = Process.Start(New ProcessStartInfo("xdotool", "search --sync --name ^Update$") With {.UseShellExecute = False})
            Assert.True(search.WaitForExit(60000), "no message box appeared")
            Threading.Thread.Sleep(1000)
            Process.Start("xdotool", "key Return").WaitForExit()
            Threading.Thread.Sleep(1000)
        Next
        Assert.True(updater.WaitForExit(20000), "the updater did not end")
    End Sub

    ''' <summary>A new install folder, holding a copy of the stand-in setup package when withSetup is True.</summary>
    Private Shared Function NewInstallFolder(Optional withSetup As Boolean = False) As String
        Dim folder = Path.Combine(Path.GetTempPath(), "lb-update-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        If withSetup Then
            File.Copy(Path.Combine(StubsFolder, "LinkBlizzardSetup.msi"), Path.Combine(folder, "LinkBlizzardSetup.msi"))
            Process.Start("chmod", "+x " & Path.Combine(folder, "LinkBlizzardSetup.msi")).WaitForExit()
        End If
        Return folder
    End Function

    <Fact>
    Public Sub UpdateRunUninstallsInstallsAndDeletesTheSetup()
        Dim folder = NewInstallFolder(withSetup:=True)

        AnswerMessageBox(StartUpdater(folder, folder & "|" & folder & "|1.0|2.0"))

        Assert.Equal({"MsiExec.exe /x{D580AF67-7FEC-4618-B4D2-343120FAE96D} /quiet",
                      "LinkBlizzardSetup.msi /Q INSTALLDIR=" & folder},
                     File.ReadAllLines(Path.Combine(folder, "calls.log")))
        Assert.False(File.Exists(Path.Combine(folder, "LinkBlizzardSetup.msi")))
    End Sub

    <Fact>
    Public Sub AnUninstallerThatCannotStartIsReportedAndTheInstallGoesOn()
        Dim folder = NewInstallFolder(withSetup:=True)

        AnswerMessageBox(StartUpdater(folder, folder & "|" & folder & "|1.0|2.0", withInstaller:=False), boxes:=2)

        Assert.Equal({"LinkBlizzardSetup.msi /Q INSTALLDIR=" & folder}, File.ReadAllLines(Path.Combine(folder, "calls.log")))
        Assert.False(File.Exists(Path.Combine(folder, "LinkBlizzardSetup.msi")))
    End Sub

    <Fact>
    Public Sub WrongNumberOfParametersEndsWithoutUninstalling()
        Dim folder = NewInstallFolder()

        AnswerMessageBox(StartUpdater(folder, folder & "|1.0"))

        Assert.False(File.Exists(Path.Combine(folder, "calls.log")))
    End Sub

    <Fact>
    Public Sub TrimPathCutsBeforeTheNthBackslashSkippingTheDriveOne()
        Assert.Equal("C:\A\B", Global.Update.TrimPath("C:\A\B\C", 2))
        Assert.Equal("C:\A", Global.Update.TrimPath("C:\A\B\C", 1))
        Assert.Equal("C:\A\B\C", Global.Update.TrimPath("C:\A\B\C", 5))
        Assert.True(Global.Update.TrimPath("\A\B", 1) = "")
        Assert.Equal("\\server", Global.Update.TrimPath("\\server\share", 3))
    End Sub

End Class
