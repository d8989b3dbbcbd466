<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAppRegister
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAppRegister))
        Me.grdPanel = New LinkBlizzard.LoadingPanel()
        Me.picWhatsThisNickName = New System.Windows.Forms.PictureBox()
        Me.txtRegNickName = New System.Windows.Forms.TextBox()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.txtRegEmailAddress = New System.Windows.Forms.TextBox()
        Me.txtRegLastName = New System.Windows.Forms.TextBox()
        Me.txtRegFirstName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grdPanel.SuspendLayout()
        CType(Me.picWhatsThisNickName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdPanel
        '
        Me.grdPanel.Caption = String.Empty
        Me.grdPanel.BackColor = System.Drawing.SystemColors.ControlDarkDark
        Me.grdPanel.CaptionFont = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdPanel.CaptionOffset = 0
        Me.grdPanel.Controls.Add(Me.picWhatsThisNickName)
        Me.grdPanel.Controls.Add(Me.txtRegNickName)
        Me.grdPanel.Controls.Add(Me.btnRegister)
        Me.grdPanel.Controls.Add(Me.txtRegEmailAddress)
        Me.grdPanel.Controls.Add(Me.txtRegLastName)
        Me.grdPanel.Controls.Add(Me.txtRegFirstName)
        Me.grdPanel.Controls.Add(Me.Label1)
        Me.grdPanel.Controls.Add(Me.lblTitle)
        Me.grdPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPanel.ForeColor = System.Drawing.Color.LightSteelBlue
        Me.grdPanel.GradientAngle = 270.0!
        Me.grdPanel.ShowBorder = False
        Me.grdPanel.Location = New System.Drawing.Point(0, 0)
        Me.grdPanel.Name = "grdPanel"
        Me.grdPanel.Size = New System.Drawing.Size(584, 282)
        Me.grdPanel.TabIndex = 0
        '
        'picWhatsThisNickName
        '
        Me.picWhatsThisNickName.BackColor = System.Drawing.Color.Transparent
        Me.picWhatsThisNickName.Image = CType(resources.GetObject("picWhatsThisNickName.Image"), System.Drawing.Image)
        Me.picWhatsThisNickName.Location = New System.Drawing.Point(226, 176)
        Me.picWhatsThisNickName.Name = "picWhatsThisNickName"
        Me.picWhatsThisNickName.Size = New System.Drawing.Size(16, 16)
        Me.picWhatsThisNickName.TabIndex = 6
        Me.picWhatsThisNickName.TabStop = False
        '
        'txtRegNickName
        '
        Me.txtRegNickName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRegNickName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegNickName.Location = New System.Drawing.Point(29, 173)
        Me.txtRegNickName.Name = "txtRegNickName"
        Me.txtRegNickName.Size = New System.Drawing.Size(193, 22)
        Me.txtRegNickName.TabIndex = 3
        Me.txtRegNickName.Text = "et@rna.com"
        '
        'btnRegister
        '
        Me.btnRegister.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRegister.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnRegister.Image = CType(resources.GetObject("btnRegister.Image"), System.Drawing.Image)
        Me.btnRegister.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRegister.Location = New System.Drawing.Point(220, 229)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Padding = New System.Windows.Forms.Padding(16, 0, 38, 0)
        Me.btnRegister.Size = New System.Drawing.Size(143, 43)
        Me.btnRegister.TabIndex = 5
        Me.btnRegister.Text = "Profile Name"
        Me.btnRegister.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRegister.UseVisualStyleBackColor = True
        '
        'txtRegEmailAddress
        '
        Me.txtRegEmailAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRegEmailAddress.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegEmailAddress.Location = New System.Drawing.Point(29, 199)
        Me.txtRegEmailAddress.Name = "txtRegEmailAddress"
        Me.txtRegEmailAddress.Size = New System.Drawing.Size(236, 22)
        Me.txtRegEmailAddress.TabIndex = 4
        Me.txtRegEmailAddress.Text = "Confidential"
        '
        'txtRegLastName
        '
        Me.txtRegLastName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRegLastName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegLastName.Location = New System.Drawing.Point(29, 147)
        Me.txtRegLastName.Name = "txtRegLastName"
        Me.txtRegLastName.Size = New System.Drawing.Size(147, 22)
        Me.txtRegLastName.TabIndex = 2
        Me.txtRegLastName.Text = "hazon"
        '
        'txtRegFirstName
        '
        Me.txtRegFirstName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRegFirstName.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegFirstName.Location = New System.Drawing.Point(29, 121)
        Me.txtRegFirstName.Name = "txtRegFirstName"
        Me.txtRegFirstName.Size = New System.Drawing.Size(147, 22)
        Me.txtRegFirstName.TabIndex = 1
        Me.txtRegFirstName.Text = "Rudy"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.DarkSlateGray
        Me.Label1.Location = New System.Drawing.Point(25, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(538, 67)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblTitle.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.Color.SteelBlue
        Me.lblTitle.Location = New System.Drawing.Point(12, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(253, 36)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "User Registration"
        '
        'frmAppRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(584, 282)
        Me.Controls.Add(Me.grdPanel)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAppRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Registration"
        Me.grdPanel.ResumeLayout(False)
        Me.grdPanel.PerformLayout()
        CType(Me.picWhatsThisNickName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdPanel As LinkBlizzard.LoadingPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents txtRegEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents txtRegLastName As System.Windows.Forms.TextBox
    Friend WithEvents txtRegFirstName As System.Windows.Forms.TextBox
    Friend WithEvents txtRegNickName As System.Windows.Forms.TextBox
    Friend WithEvents picWhatsThisNickName As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
