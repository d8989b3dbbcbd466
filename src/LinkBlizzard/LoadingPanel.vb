Imports System.Drawing.Drawing2D

''' <summary>
''' A panel that paints a gradient from BackColor to ForeColor at GradientAngle, with Caption in
''' CaptionFont and CaptionColor, CaptionOffset pixels from its top-left margin, and a border in
''' CaptionColor when ShowBorder is set.
''' </summary>
Public Class LoadingPanel
    Inherits Panel

    Public Property Caption As String = String.Empty
    Public Property CaptionFont As Font = New Font("Arial", 12.0!)
    Public Property CaptionColor As Color = SystemColors.ControlDarkDark
    Public Property CaptionOffset As Integer
    Public Property GradientAngle As Single = 270.0!
    Public Property ShowBorder As Boolean

    Public Sub New()
        DoubleBuffered = True
        ResizeRedraw = True
    End Sub

    Protected Overrides Sub OnPaintBackground(ByVal e As PaintEventArgs)
        If ClientRectangle.Width = 0 OrElse ClientRectangle.Height = 0 Then Exit Sub
        Using oBrush As New LinearGradientBrush(ClientRectangle, BackColor, ForeColor, GradientAngle)
            e.Graphics.FillRectangle(oBrush, ClientRectangle)
        End Using
    End Sub

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        TextRenderer.DrawText(e.Graphics, Caption, CaptionFont, New Point(8 + CaptionOffset, 8 + CaptionOffset), CaptionColor)
        If ShowBorder Then ControlPaint.DrawBorder(e.Graphics, ClientRectangle, CaptionColor, ButtonBorderStyle.Solid)
    End Sub
End Class
