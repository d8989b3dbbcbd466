<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmLoadingWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
		Me.grdPnlLoading = New LoadingPanel()
		Me.lblCurrentStatus = New System.Windows.Forms.Label()
		Me.grdPnlLoading.SuspendLayout()
		Me.SuspendLayout()
		'
		'grdPnlLoading
		'
		Me.grdPnlLoading.BackColor = System.Drawing.Color.Transparent
		Me.grdPnlLoading.Caption = ""
		Me.grdPnlLoading.CaptionColor = System.Drawing.Color.RoyalBlue
		Me.grdPnlLoading.CaptionFont = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.grdPnlLoading.CaptionOffset = -7
		Me.grdPnlLoading.Controls.Add(Me.lblCurrentStatus)
		Me.grdPnlLoading.Dock = System.Windows.Forms.DockStyle.Fill
		Me.grdPnlLoading.ForeColor = System.Drawing.SystemColors.ControlDark
		Me.grdPnlLoading.GradientAngle = 270.0!
		Me.grdPnlLoading.ShowBorder = False
		Me.grdPnlLoading.Location = New System.Drawing.Point(0, 0)
		Me.grdPnlLoading.Name = "grdPnlLoading"
		Me.grdPnlLoading.Size = New System.Drawing.Size(268, 62)
		Me.grdPnlLoading.TabIndex = 0
		'
		'lblCurrentStatus
		'
		Me.lblCurrentStatus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblCurrentStatus.Location = New System.Drawing.Point(12, 36)
		Me.lblCurrentStatus.Name = "lblCurrentStatus"
		Me.lblCurrentStatus.Size = New System.Drawing.Size(253, 16)
		Me.lblCurrentStatus.TabIndex = 0
		Me.lblCurrentStatus.Text = "Status Label"
		Me.lblCurrentStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		Me.lblCurrentStatus.Visible = False
		'
		'frmLoadingWindow
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(268, 62)
		Me.ControlBox = False
		Me.Controls.Add(Me.grdPnlLoading)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Name = "frmLoadingWindow"
		Me.ShowIcon = False
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.TopMost = True
		Me.grdPnlLoading.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents grdPnlLoading As LoadingPanel
	Friend WithEvents lblCurrentStatus As System.Windows.Forms.Label
End Class
