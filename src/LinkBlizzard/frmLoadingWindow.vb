Public Class frmLoadingWindow

    ''' <summary>
    ''' Message displayed on the decorative header.
    ''' </summary>
    ''' <value>Message.</value>
    ''' <returns>Message.</returns>
    Public Property WaitMessage As String = String.Empty

    Private _currentStatus As String = String.Empty

    ''' <summary>
    ''' Current status label is used to softly imply to the user what the application is doing
    ''' Do not abuse or corrupt its usefullness by abusing the label. Use it contextually
    ''' </summary>
    ''' <value>status</value>
    ''' <returns>status</returns>
    Public Property CurrentStatus As String
        Get
            Return _currentStatus
        End Get
        Set(ByVal value As String)
            ' Any assignment, even an empty string, reveals the label. Nothing here hides it
            ' again.
            _currentStatus = value

            'If the label is not visible make it so
            If lblCurrentStatus.Visible = False Then lblCurrentStatus.Visible = True

            'Set the value
            lblCurrentStatus.Text = _currentStatus

            ' DoEvents lets the new text paint while the caller keeps the UI thread busy. Other
            ' queued events may also run here.
            System.Windows.Forms.Application.DoEvents()
        End Set
    End Property

    ''' <summary>
    ''' Shows the WaitMessage on the decorative header.
    ''' </summary>
    ''' <param name="sender">Calling control</param>
    ''' <param name="e">Control event</param>
    Private Sub frmLoadingWindow_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' WaitMessage is read only here, so set it before showing the form. Later changes do not
        ' reach the header.
        grdPnlLoading.Caption = WaitMessage
    End Sub

End Class
