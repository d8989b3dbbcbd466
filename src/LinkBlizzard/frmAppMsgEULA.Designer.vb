<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppMsgEULA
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAppMsgEULA))
        Me.EulaTextBox = New System.Windows.Forms.RichTextBox
        Me.CloseAppMessageButton = New System.Windows.Forms.Button
        Me.CloseEulaButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'rtbEULA
        '
        Me.EulaTextBox.BackColor = System.Drawing.Color.WhiteSmoke
        Me.EulaTextBox.Location = New System.Drawing.Point(4, 4)
        Me.EulaTextBox.Name = "rtbEULA"
        Me.EulaTextBox.ReadOnly = True
        Me.EulaTextBox.Size = New System.Drawing.Size(766, 508)
        Me.EulaTextBox.TabIndex = 0
        Me.EulaTextBox.Text = String.Empty
        '
        'btnAppMessageClose
        '
        Me.CloseAppMessageButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseAppMessageButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseAppMessageButton.Image = CType(resources.GetObject("btnAppMessageClose.Image"), System.Drawing.Image)
        Me.CloseAppMessageButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CloseAppMessageButton.Location = New System.Drawing.Point(125, 520)
        Me.CloseAppMessageButton.Name = "btnAppMessageClose"
        Me.CloseAppMessageButton.Padding = New System.Windows.Forms.Padding(4, 0, 0, 0)
        Me.CloseAppMessageButton.Size = New System.Drawing.Size(526, 32)
        Me.CloseAppMessageButton.TabIndex = 1
        Me.CloseAppMessageButton.Text = "Close"
        Me.CloseAppMessageButton.UseVisualStyleBackColor = True
        '
        'btnCloseEULA
        '
        Me.CloseEulaButton.BackColor = System.Drawing.SystemColors.Control
        Me.CloseEulaButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CloseEulaButton.Image = CType(resources.GetObject("btnCloseEULA.Image"), System.Drawing.Image)
        Me.CloseEulaButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CloseEulaButton.Location = New System.Drawing.Point(347, 524)
        Me.CloseEulaButton.Name = "btnCloseEULA"
        Me.CloseEulaButton.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.CloseEulaButton.Size = New System.Drawing.Size(81, 25)
        Me.CloseEulaButton.TabIndex = 2
        Me.CloseEulaButton.Text = "Close"
        Me.CloseEulaButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CloseEulaButton.UseVisualStyleBackColor = True
        Me.CloseEulaButton.Visible = False
        '
        'frmAppMsgEULA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(774, 560)
        Me.Controls.Add(Me.CloseEulaButton)
        Me.Controls.Add(Me.CloseAppMessageButton)
        Me.Controls.Add(Me.EulaTextBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAppMsgEULA"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "End User License Agreement"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EulaTextBox As System.Windows.Forms.RichTextBox
    Friend WithEvents CloseAppMessageButton As System.Windows.Forms.Button
    Friend WithEvents CloseEulaButton As System.Windows.Forms.Button
End Class
