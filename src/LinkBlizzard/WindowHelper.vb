''' <summary>
''' Places a window beside the docked bar's edge and brings it to the front.
''' </summary>
Module WindowHelper
    Sub PositionWindow(ByVal handle As IntPtr)
        Dim oForm As Form = CType(Control.FromHandle(handle), Form)
        Dim oBar As Rectangle = AppState.MainWindow.DockedForm.Bounds
        Select Case AppState.DockHideMode
            Case AppState.DockPosition.DockLeft
                oForm.Left = oBar.Right
            Case AppState.DockPosition.DockRight
                oForm.Left = oBar.Left - oForm.Width
            Case AppState.DockPosition.DockTop
                oForm.Top = oBar.Bottom
            Case AppState.DockPosition.DockBottom
                oForm.Top = oBar.Top - oForm.Height
        End Select
        oForm.BringToFront()
        oForm.Activate()
    End Sub
End Module
