' Progress dialog whose cancel button acts by its caption: "Close" closes the form, while "Retry"
' or any other caption asks for confirmation and sets a public flag for the calling code to read.
' Two recursive helpers walk the nested controls to set button visual styles and attach or detach
' hover handlers.
#Region "Imports Declarations"
Imports System
Imports System.Drawing
Imports System.Windows.Forms
#End Region

Public Class _frmProgress

    Public booProgressCancel As Boolean
    Public booProgressRetry As Boolean

    Private Sub ProgressDialog_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ActiveControl = GrpProgress
    End Sub

    ''' <summary>
    ''' The walk visits children before checking the control itself, so buttons at any nesting depth
    ''' inside panels or group boxes are reached.
    ''' </summary>
    Private Sub SetStyle(ByVal c As Control, ByVal value As Boolean)
        Dim ctrl As Control
        For Each ctrl In c.Controls
            SetStyle(ctrl, value)
            If TypeOf ctrl Is Button Then CType(ctrl, Button).UseVisualStyleBackColor = value
        Next
    End Sub

    ''' <summary>
    ''' Passing True twice attaches the hover handlers twice, so calls should alternate True and
    ''' False.
    ''' </summary>
    Private Sub SetButtonEvents(ByVal c As Control, ByVal value As Boolean)
        Dim ctrl As Control
        For Each ctrl In c.Controls
            SetButtonEvents(ctrl, value)
            If TypeOf ctrl Is Button Then
                If value Then
                    AddHandler ctrl.MouseEnter, AddressOf ButtonMouseEnter
                    AddHandler ctrl.MouseLeave, AddressOf ButtonMouseLeave
                Else
                    RemoveHandler ctrl.MouseEnter, AddressOf ButtonMouseEnter
                    RemoveHandler ctrl.MouseLeave, AddressOf ButtonMouseLeave
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' ButtonMouseLeave restores the system Control colors, not whatever colors the button had
    ''' before the mouse entered.
    ''' </summary>
    Private Sub ButtonMouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        Dim btn As Control = CType(sender, Control)
        btn.ForeColor = Color.Black
        btn.BackColor = AppInfo.ButtonHoverBackColor
    End Sub

    Private Sub ButtonMouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        Dim btn As Control = CType(sender, Control)
        btn.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
        btn.BackColor = Color.FromKnownColor(KnownColor.Control)
    End Sub

    ''' <summary>
    ''' The branch depends on exact caption text, so a button reading "Cancel" or "Stop" takes the
    ''' final branch, and a caption change must keep "Close" and "Retry" spelled exactly.
    ''' </summary>
    Private Sub btnProgressCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProgressCancel.Click
        If btnProgressCancel.Text = "Close" Then
            Me.Close()
        ElseIf btnProgressCancel.Text = "Retry" Then
            Dim rslt As MsgBoxResult = MsgBox("Are you sure you wish to abort the current operation?", MsgBoxStyle.YesNo, "Confirm Retry")
            ' In retry mode, Yes (abort) sets booProgressCancel and No sets booProgressRetry;
            ' neither closes the form, so the caller must poll these flags.
            If rslt = MsgBoxResult.Yes Then
                Me.booProgressCancel = True
                Return
            Else
                Me.booProgressRetry = True
                Return
            End If
        Else
            Dim rslt As MsgBoxResult = MsgBox("Are you sure you wish to cancel the current operation?", MsgBoxStyle.YesNo, "Confirm Cancel")
            ' No returns without setting a flag; Yes sets booProgressCancel.
            If rslt = MsgBoxResult.No Then
                Return
            Else
                Me.booProgressCancel = True
            End If
        End If
    End Sub

End Class
