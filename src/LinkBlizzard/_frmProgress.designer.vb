<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class _frmProgress
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GrpProgress = New System.Windows.Forms.GroupBox
        Me.btnProgressCancel = New System.Windows.Forms.Button
        Me.ProgressBarProgress = New System.Windows.Forms.ProgressBar
        Me.lblProgressMessage = New System.Windows.Forms.Label
        Me.GrpProgress.SuspendLayout()
        Me.SuspendLayout()
        '
        'GrpProgress
        '
        Me.GrpProgress.Controls.Add(Me.btnProgressCancel)
        Me.GrpProgress.Controls.Add(Me.ProgressBarProgress)
        Me.GrpProgress.Controls.Add(Me.lblProgressMessage)
        Me.GrpProgress.Location = New System.Drawing.Point(-1, -2)
        Me.GrpProgress.Name = "GrpProgress"
        Me.GrpProgress.Size = New System.Drawing.Size(406, 114)
        Me.GrpProgress.TabIndex = 0
        Me.GrpProgress.TabStop = False
        '
        'btnProgressCancel
        '
        Me.btnProgressCancel.BackColor = System.Drawing.Color.Silver
        Me.btnProgressCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProgressCancel.Location = New System.Drawing.Point(160, 78)
        Me.btnProgressCancel.Name = "btnProgressCancel"
        Me.btnProgressCancel.Size = New System.Drawing.Size(85, 25)
        Me.btnProgressCancel.TabIndex = 2
        Me.btnProgressCancel.Text = "Cancel"
        Me.btnProgressCancel.UseVisualStyleBackColor = True
        '
        'ProgressBarProgress
        '
        Me.ProgressBarProgress.Location = New System.Drawing.Point(13, 40)
        Me.ProgressBarProgress.Name = "ProgressBarProgress"
        Me.ProgressBarProgress.Size = New System.Drawing.Size(380, 23)
        Me.ProgressBarProgress.TabIndex = 1
        '
        'lblProgressMessage
        '
        Me.lblProgressMessage.Location = New System.Drawing.Point(13, 11)
        Me.lblProgressMessage.Name = "lblProgressMessage"
        Me.lblProgressMessage.Size = New System.Drawing.Size(380, 24)
        Me.lblProgressMessage.TabIndex = 0
        Me.lblProgressMessage.Text = "Status"
        Me.lblProgressMessage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(404, 112)
        Me.Controls.Add(Me.GrpProgress)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "ProgressDialog"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Progress"
        Me.GrpProgress.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GrpProgress As System.Windows.Forms.GroupBox
    Friend WithEvents lblProgressMessage As System.Windows.Forms.Label
    Friend WithEvents btnProgressCancel As System.Windows.Forms.Button
    Friend WithEvents ProgressBarProgress As System.Windows.Forms.ProgressBar
End Class
