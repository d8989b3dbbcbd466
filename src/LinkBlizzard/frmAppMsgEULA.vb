''' <summary>
''' Shows the end user license agreement, loading its text from the file named by AppInfo.fnEula
''' into a rich text box that opens scrolled to the top. The public flag booShowCloseButton is read
''' only during Load, so a caller must set it before showing the form. Two recursive helpers walk
''' nested containers to restyle buttons or wire hover colouring.
''' </summary>
Public Class frmAppMsgEULA
    Dim strEULAfn As String = AppInfo.fnEula
    Public booShowCloseButton As Boolean

    Sub New()
        InitializeComponent()

    End Sub

    Private Sub frmAppMsgEULA_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' True swaps the visible close button; False leaves the designer's button choice
        ' unchanged.
        If booShowCloseButton = True Then
            CloseAppMessageButton.Visible = False
            CloseEulaButton.Visible = True
        End If

        Me.Text = AppInfo.ProductName & " / End User License Agreement"

        Try
            EulaTextBox.LoadFile(strEULAfn)
        Catch
            MsgBox("Can not read EULA file: " & strEULAfn)
            Me.Close()
            Exit Sub
        End Try

        ' Caret at position zero plus ScrollToCaret shows the first line; focus enables keyboard
        ' scrolling.
        EulaTextBox.SelectionStart = 0
        EulaTextBox.ScrollToCaret()
        Me.ActiveControl = EulaTextBox

    End Sub

    Private Sub SetButtonsUseVisualStyleBackColor(ByVal oControl As Control, ByVal bUseVisualStyleBackColor As Boolean)
        For Each c As Control In oControl.Controls
            ' Recursing first reaches buttons inside panels or group boxes, not only direct
            ' children.
            SetButtonsUseVisualStyleBackColor(c, bUseVisualStyleBackColor)
            If TypeOf c Is Button Then
                CType(c, Button).UseVisualStyleBackColor = bUseVisualStyleBackColor
            End If
        Next
    End Sub

    Private Sub SetButtonsBackColor(ByVal oControl As Control, _
                           ByVal bUseBackColorChanged As Boolean)
        For Each c As Control In oControl.Controls
            SetButtonsBackColor(c, bUseBackColorChanged)
            If TypeOf c Is Button Then
                If bUseBackColorChanged Then
                    AddHandler c.MouseEnter, AddressOf SomeControl_MouseEnter
                    AddHandler c.MouseLeave, AddressOf SomeControl_MouseLeave
                Else
                    ' Calling with True twice attaches the handlers twice, and each False call
                    ' removes only one pair.
                    RemoveHandler c.MouseEnter, AddressOf SomeControl_MouseEnter
                    RemoveHandler c.MouseLeave, AddressOf SomeControl_MouseLeave
                End If
            End If
        Next
    End Sub

    Private Sub SomeControl_MouseEnter(ByVal sender As Object, ByVal e As EventArgs)
        Dim ctrl As Control = CType(sender, Control)
        ctrl.ForeColor = Color.Black
        ctrl.BackColor = AppInfo.ButtonHoverBackColor
    End Sub

    Private Sub SomeControl_MouseLeave(ByVal sender As Object, ByVal e As EventArgs)
        Dim ctrl As Control = CType(sender, Control)
        ' Leaving restores system colours, not whatever colours the button had before hovering.
        ctrl.ForeColor = Color.FromKnownColor(KnownColor.ControlText)
        ctrl.BackColor = Color.FromKnownColor(KnownColor.Control)
    End Sub

    Private Sub btnAppMessageClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAppMessageButton.Click
        Me.Close()
    End Sub
    Private Sub btnCloseEULA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseEulaButton.Click
        Me.Close()

    End Sub
End Class
