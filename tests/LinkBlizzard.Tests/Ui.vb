Imports System.Threading
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs test code on one UI thread with a message loop, the way the program runs, and answers the
''' modal dialogs the code opens.
''' </summary>
Friend Module Ui
    Private ReadOnly Host As Control = StartUiThread()
    ''' <summary>The texts of the message boxes answered during the last Answering call.</summary>
    Friend Messages As New List(Of String)

    Private Function StartUiThread() As Control
        Dim oHost As Control = Nothing
        Dim oReady As New ManualResetEvent(False)
        Dim oThread As New Thread(Sub()
                                      oHost = New Control()
                                      oHost.CreateControl()
                                      oReady.Set()
                                      Application.Run()
                                  End Sub)
        oThread.SetApartmentState(ApartmentState.STA)
        oThread.IsBackground = True
        oThread.Start()
        oReady.WaitOne()
        Return oHost
    End Function

    Sub Run(ByVal oAction As Action)
        Host.Invoke(oAction)
    End Sub

    Function Run(Of T)(ByVal oFunc As Func(Of T)) As T
        Return CType(Host.Invoke(oFunc), T)
    End Function

    ''' <summary>Runs the action on the UI thread; each modal dialog it opens is handed to answer.</summary>
    Sub Answering(ByVal oAnswer As Action(Of Form), ByVal oAction As Action)
        Run(Sub()
                Messages.Clear()
                Dim oSeen As New HashSet(Of Form)
                Dim oTimer As New Windows.Forms.Timer With {.Interval = 100}
                AddHandler oTimer.Tick, Sub()
                                            For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToList()
                                                If oForm.Modal AndAlso oForm.Visible AndAlso oSeen.Add(oForm) Then
                                                    Dim oText = oForm.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                                    If oText IsNot Nothing Then Messages.Add(CStr(oText.GetValue(oForm)))
                                                    oAnswer(oForm)
                                                End If
                                            Next
                                        End Sub
                oTimer.Start()
                Try
                    oAction()
                Finally
                    oTimer.Dispose()
                End Try
            End Sub)
    End Sub

    ''' <summary>Answers a message box or dialog with the result.</summary>
    Function Reply(ByVal oResult As DialogResult) As Action(Of Form)
        Return Sub(oForm) oForm.DialogResult = oResult
    End Function

    ''' <summary>Answers an input box with the text, or cancels it when the text is Nothing.</summary>
    Function Typing(ByVal strText As String) As Action(Of Form)
        Return Sub(oForm)
                   If strText IsNot Nothing Then oForm.Controls.OfType(Of TextBox).First().Text = strText
                   oForm.DialogResult = If(strText Is Nothing, DialogResult.Cancel, DialogResult.OK)
               End Sub
    End Function

    ''' <summary>Waits, letting window messages run, until the window manager has done what the condition checks.</summary>
    Function Eventually(ByVal oCondition As Func(Of Boolean)) As Boolean
        For intTry = 1 To 40
            If Run(oCondition) Then Return True
            Pump(50)
        Next
        Return False
    End Function

    ''' <summary>Lets queued window messages run on the UI thread.</summary>
    Sub Pump(Optional ByVal intMilliseconds As Integer = 300)
        Dim oUntil = Now.AddMilliseconds(intMilliseconds)
        Do While Now < oUntil
            Run(Sub() Application.DoEvents())
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>
    ''' Starts the program afresh, as a new user with no database and no saved settings, or, with
    ''' booKeepData, as a restart that keeps them.
    ''' </summary>
    Sub StartFresh(Optional ByVal booKeepData As Boolean = False)
        Run(Sub()
                For Each oForm As Form In Application.OpenForms.Cast(Of Form).ToList()
                    oForm.Dispose()
                Next
                If AppState.Database IsNot Nothing Then AppState.Database.Connection.Dispose()
                Data.SQLite.SQLiteConnection.ClearAllPools()
                Dim strData = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "LinkBlizzard")
                If Not booKeepData AndAlso Directory.Exists(strData) Then Directory.Delete(strData, True)
                If Not booKeepData Then Registry.CurrentUser.DeleteSubKeyTree(AppState.UserAppPath, False)
                ' The saved options keep the value they last read; a new process starts without it.
                For Each oField In GetType(DefaultSettings).GetFields(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Static)
                    CType(oField.GetValue(Nothing), RegistrySetting).Save(Nothing, False)
                Next
                Startup.Start()
                AppState.MainWindow.Show()
            End Sub)
    End Sub

    ''' <summary>The links stored in the database, in the order they were added.</summary>
    Function StoredLinks() As DataRow()
        Return Run(Function()
                       Dim ds As New DataSet
                       AppState.Database.FillTable(ds, "Links", "SELECT * FROM tblSearchLinks ORDER BY LINK_ID")
                       Return ds.Tables(0).Rows.Cast(Of DataRow).ToArray()
                   End Function)
    End Function

    ''' <summary>Adds a link through Quick Add, from the clipboard.</summary>
    Sub QuickAdd(ByVal strCategory As String, ByVal strURL As String)
        Run(Sub()
                Clipboard.SetText(strURL)
                AppState.MainWindow.AddWithoutDetails(strCategory)
            End Sub)
    End Sub

    ''' <summary>Calls a form's private event handler, as its control would.</summary>
    Sub Raise(ByVal oTarget As Object, ByVal strHandler As String, Optional ByVal oArgs As EventArgs = Nothing)
        Run(Sub() oTarget.GetType().GetMethod(strHandler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oTarget, {oTarget, If(oArgs, EventArgs.Empty)}))
    End Sub
End Module
