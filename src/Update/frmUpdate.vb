' Runs a one-time product update when the form is first activated. It silently uninstalls the
' installed version by product code through msiexec, then installs the setup package into the
' folder named in the first command-line field. It then deletes that package, restarts the product
' or asks the user to start it, and ends the process. A status label refreshed with DoEvents shows
' progress, and strUpdaterState lets the Closing handler refuse to close the window once
' uninstalling has begun.
Option Strict On

Imports System.Threading
Imports System.Environment

Public Class frmUpdate
    Inherits System.Windows.Forms.Form

    Public GlbAppName As String = "Link Blizzard"
    Public GlbSetupMsi As String = "LinkBlizzardSetup.msi"
    Public GlbAppExe As String = "LinkBlizzard.exe"
	Public GlbAppGUID As String = "{D580AF67-7FEC-4618-B4D2-343120FAE96D}"
	''' <summary>
	''' This is set to UNINSTALL just before the uninstall starts and to TERMINATE only just before
	''' ending. It therefore stays UNINSTALL through the install and clean-up steps too.
	''' </summary>
	Public strUpdaterState As String = ""

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' This guards the Activated handler, which fires again whenever the window regains focus, so
    ''' the update sequence runs only once.
    ''' </summary>
    Public booUpdateInProgress As Boolean

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Me.Text = GlbAppName + " Product Update"
        lblUpdateStatus.Text = "Starting Update Process ..."
        Application.DoEvents()

    End Sub

    Private Sub frmUpdate_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        Dim objProcess As Process
        Dim objProcessStartInfo As ProcessStartInfo
        Dim strCommand As String
		Dim ex As Exception

        lblUpdateStatus.Text = "Starting Update Process ..."
        Application.DoEvents()

        ' This wait runs on every activation, before the guard is checked, and blocks the UI
        ' thread for three seconds.
        Thread.Sleep(3000)

        If Not booUpdateInProgress Then

            booUpdateInProgress = True

            '-------------------------------------------------------------------------------------
            'un-install previous version 
            '-------------------------------------------------------------------------------------

            lblUpdateStatus.Text = "Un-installing Version " + GlbCommandLineArgs(2) + " ..."
            Application.DoEvents()

            ' One start-info object is reused for every launch. Later steps reassign FileName,
            ' Arguments and WorkingDirectory, and the restart clears Arguments so the install
            ' switches do not carry over.
            objProcessStartInfo = New ProcessStartInfo
            objProcessStartInfo.FileName = "MsiExec.exe"
            objProcessStartInfo.Arguments = "/x" + GlbAppGUID + " /quiet"
			objProcessStartInfo.UseShellExecute = True

			Try
				strUpdaterState = "UNINSTALL"

				objProcess = Process.Start(objProcessStartInfo)

			Catch ex
				MsgBox("Can't un-install application")
			End Try

            ' Polls on the UI thread without DoEvents, so the window does not repaint until
            ' msiexec exits. When msiexec could not be started there is nothing to wait for.
            While objProcess IsNot Nothing AndAlso objProcess.HasExited = False
                Thread.Sleep(1000)
            End While

            '-------------------------------------------------------------------------------------
            'install new version
            '-------------------------------------------------------------------------------------

            objProcessStartInfo.FileName = GlbSetupMsi
			' The quotes keep a folder with spaces as a single INSTALLDIR value, for example /Q
			' INSTALLDIR="C:\Program Files\X".
			strCommand = "/Q " & "INSTALLDIR=""" & GlbCommandLineArgs(0) & """"
			objProcessStartInfo.Arguments = Trim(strCommand)

            lblUpdateStatus.Text = "Installing Version " + GlbCommandLineArgs(3) + " ..."
            Application.DoEvents()

            ' With shell execution, the relative package name is looked up in this working
            ' directory, which is also the folder the clean-up step deletes it from.
            objProcessStartInfo.WorkingDirectory = GlbCommandLineArgs(0)
			objProcessStartInfo.UseShellExecute = True

			Try
				objProcess = Process.Start(objProcessStartInfo)

			Catch ex

				' Unlike an uninstall failure, a failed install start ends the process at once,
				' skipping clean-up and restart.
				MsgBox("Can't install update")
				End

			End Try

            While objProcess.HasExited = False
                Thread.Sleep(1000)
            End While

            '-------------------------------------------------------------------------------------
            'clean-up installation directory (delete setup files)
            '-------------------------------------------------------------------------------------

            Try

                ' A failed delete is reported but does not stop the restart step.
                Kill(GlbCommandLineArgs(0) + "\" + GlbSetupMsi)
            Catch ex
                MsgBox("Error cleaning-up:" + vbNewLine + ex.Message)
            End Try

            '-------------------------------------------------------------------------------------
            'start new instance of the product
            '-------------------------------------------------------------------------------------

            lblUpdateStatus.Text = "Starting " + GlbAppName + " ..."
            Application.DoEvents()
            ' Only major version 5 and lower restart the product directly. Version 6 and above ask
            ' the user to start it. With shell execution the relative name is looked up in the
            ' restart folder.
            If OSVersion.Version.Major <= 5 Then
                objProcessStartInfo.FileName = GlbAppExe
                objProcessStartInfo.Arguments = ""
                objProcessStartInfo.WorkingDirectory = GlbCommandLineArgs(1)
                objProcessStartInfo.UseShellExecute = True
                Try
                    objProcess = Process.Start(objProcessStartInfo)
                Catch ex
                    MsgBox("Can't re-start application" + vbNewLine + ex.Message + vbNewLine + "Parameter(s): " + vbNewLine + GlbCommandLineArgs(0) + vbNewLine + GlbCommandLineArgs(1))
                End Try
            ElseIf OSVersion.Version.Major >= 6 Then
                MsgBox("Update finished. Please start " + GlbAppName)
            End If

			strUpdaterState = "TERMINATE"

			End

        End If

    End Sub

	Private Sub frmUpdate_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		' Cancelling while the state is UNINSTALL keeps the user from closing the window
		' mid-update. Before the uninstall starts, the window closes normally.
		If strUpdaterState = "UNINSTALL" Then
            e.Cancel = True
		End If
	End Sub

End Class
