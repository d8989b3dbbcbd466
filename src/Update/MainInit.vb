' Starts the updater by splitting the command line on pipe characters into a shared array and
' running the update form. TrimPath is a separate helper that cuts a backslash path short at a
' counted folder separator.
Option Strict On

Imports System.Environment
Imports System.Threading.Thread
Imports System.Runtime.InteropServices.Marshal
Imports System.Windows.Forms
Imports System.Reflection

Module MainInit	

	Public GlbCommandLineArgs() as String
       
   Sub Main()

		' The form reads field 0 as the install folder, field 1 as the restart folder, and fields
		' 2 and 3 as the old and new version.
		GlbCommandLineArgs = Command().Split("|"c)

		If GlbCommandLineArgs.Length < 4 Then
			MsgBox("Wrong number of parameters")
			End
		End If

		Dim objfrmUpdate as New frmUpdate

		Application.Run(objfrmUpdate)
				
	End Sub

	''' <summary>
	''' A backslash right after a colon is kept but not counted, so "C:\a\b\c" with 2 returns
	''' "C:\a\b". If there are fewer counted backslashes, the whole path is returned, and empty
	''' input returns Nothing.
	''' </summary>
	Function TrimPath(ByVal strPathToTrim As String, ByVal iFolderNumberToTrim As Integer) As String
		Dim objBoolean As Boolean = True ' Used by While loop.
		Dim intPos As Integer ' Loop control variable.
		Dim intC As Integer	' Counts the backslashes.
		Dim strTrimmedPath As String ' Used to hold the string to be returned to the calling 
		' procedure.
		
		While objBoolean = True
			intPos += 1
			If intPos > Len(strPathToTrim) Then
				Exit While
			End If
			If Mid(strPathToTrim, intPos, 1) = "\" Then
				If intPos = 1 OrElse Mid(strPathToTrim, intPos - 1, 1) <> ":" Then
					intC += 1
					If intC = iFolderNumberToTrim Then
						Exit While
					Else
						strTrimmedPath = strTrimmedPath & Mid(strPathToTrim, intPos, 1)
					End If
				Else
					strTrimmedPath = strTrimmedPath & Mid(strPathToTrim, intPos, 1)
				End If
			Else
				strTrimmedPath = strTrimmedPath & Mid(strPathToTrim, intPos, 1)
			End If
		End While

		Return strTrimmedPath
	End Function

End Module
