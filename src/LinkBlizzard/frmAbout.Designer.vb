<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAbout))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ClsGradientPanel1 = New LinkBlizzard.LoadingPanel()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.lblRegisteredTo = New System.Windows.Forms.Label()
        Me.lblIntlCopyrightNotice = New System.Windows.Forms.Label()
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lnkLbllVisitWebsite = New System.Windows.Forms.LinkLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lblProductName = New System.Windows.Forms.Label()
        Me.btnEULA = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.ClsGradientPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ClsGradientPanel1
        '
        Me.ClsGradientPanel1.BackColor = System.Drawing.SystemColors.Control
        Me.ClsGradientPanel1.Caption = ""
        Me.ClsGradientPanel1.CaptionColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ClsGradientPanel1.CaptionFont = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ClsGradientPanel1.CaptionOffset = 0
        Me.ClsGradientPanel1.Controls.Add(Me.lblVersion)
        Me.ClsGradientPanel1.Controls.Add(Me.lblRegisteredTo)
        Me.ClsGradientPanel1.Controls.Add(Me.lblIntlCopyrightNotice)
        Me.ClsGradientPanel1.Controls.Add(Me.lblCopyright)
        Me.ClsGradientPanel1.Controls.Add(Me.lnkLbllVisitWebsite)
        Me.ClsGradientPanel1.Controls.Add(Me.PictureBox1)
        Me.ClsGradientPanel1.Controls.Add(Me.lblProductName)
        Me.ClsGradientPanel1.Controls.Add(Me.btnEULA)
        Me.ClsGradientPanel1.Controls.Add(Me.btnClose)
        Me.ClsGradientPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ClsGradientPanel1.ForeColor = System.Drawing.Color.DarkGray
        Me.ClsGradientPanel1.GradientAngle = 270.0!
        Me.ClsGradientPanel1.ShowBorder = False
        Me.ClsGradientPanel1.Location = New System.Drawing.Point(0, 0)
        Me.ClsGradientPanel1.Name = "ClsGradientPanel1"
        Me.ClsGradientPanel1.Size = New System.Drawing.Size(417, 208)
        Me.ClsGradientPanel1.TabIndex = 0
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.Black
        Me.lblVersion.Location = New System.Drawing.Point(3, 85)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(411, 16)
        Me.lblVersion.TabIndex = 8
        Me.lblVersion.Text = "Version:"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRegisteredTo
        '
        Me.lblRegisteredTo.BackColor = System.Drawing.Color.Transparent
        Me.lblRegisteredTo.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRegisteredTo.ForeColor = System.Drawing.Color.Black
        Me.lblRegisteredTo.Location = New System.Drawing.Point(3, 169)
        Me.lblRegisteredTo.Name = "lblRegisteredTo"
        Me.lblRegisteredTo.Size = New System.Drawing.Size(411, 16)
        Me.lblRegisteredTo.TabIndex = 7
        Me.lblRegisteredTo.Text = "Licensed to:"
        Me.lblRegisteredTo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblIntlCopyrightNotice
        '
        Me.lblIntlCopyrightNotice.BackColor = System.Drawing.Color.Transparent
        Me.lblIntlCopyrightNotice.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIntlCopyrightNotice.ForeColor = System.Drawing.Color.Black
        Me.lblIntlCopyrightNotice.Location = New System.Drawing.Point(3, 188)
        Me.lblIntlCopyrightNotice.Name = "lblIntlCopyrightNotice"
        Me.lblIntlCopyrightNotice.Size = New System.Drawing.Size(411, 16)
        Me.lblIntlCopyrightNotice.TabIndex = 6
        Me.lblIntlCopyrightNotice.Text = "All rights reserved in all countries."
        Me.lblIntlCopyrightNotice.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblCopyright
        '
        Me.lblCopyright.BackColor = System.Drawing.Color.Transparent
        Me.lblCopyright.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCopyright.ForeColor = System.Drawing.Color.Black
        Me.lblCopyright.Location = New System.Drawing.Point(3, 65)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(411, 16)
        Me.lblCopyright.TabIndex = 5
        Me.lblCopyright.Text = "Copyright © 2006-2012"
        Me.lblCopyright.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lnkLbllVisitWebsite
        '
        Me.lnkLbllVisitWebsite.BackColor = System.Drawing.Color.Transparent
        Me.lnkLbllVisitWebsite.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkLbllVisitWebsite.Location = New System.Drawing.Point(3, 106)
        Me.lnkLbllVisitWebsite.Name = "lnkLbllVisitWebsite"
        Me.lnkLbllVisitWebsite.Size = New System.Drawing.Size(411, 16)
        Me.lnkLbllVisitWebsite.TabIndex = 4
        Me.lnkLbllVisitWebsite.TabStop = True
        Me.lnkLbllVisitWebsite.Text = "Visit LinkBlizzard's web site"
        Me.lnkLbllVisitWebsite.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(348, 15)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(50, 50)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'lblProductName
        '
        Me.lblProductName.BackColor = System.Drawing.Color.Transparent
        Me.lblProductName.Font = New System.Drawing.Font("Verdana", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProductName.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblProductName.Location = New System.Drawing.Point(58, 6)
        Me.lblProductName.Name = "lblProductName"
        Me.lblProductName.Size = New System.Drawing.Size(309, 56)
        Me.lblProductName.TabIndex = 2
        Me.lblProductName.Text = "LinkBlizzard"
        '
        'btnEULA
        '
        Me.btnEULA.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEULA.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEULA.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnEULA.Image = CType(resources.GetObject("btnEULA.Image"), System.Drawing.Image)
        Me.btnEULA.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEULA.Location = New System.Drawing.Point(210, 134)
        Me.btnEULA.Name = "btnEULA"
        Me.btnEULA.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.btnEULA.Size = New System.Drawing.Size(79, 26)
        Me.btnEULA.TabIndex = 1
        Me.btnEULA.Text = "EULA"
        Me.btnEULA.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEULA.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnClose.Image = CType(resources.GetObject("btnClose.Image"), System.Drawing.Image)
        Me.btnClose.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClose.Location = New System.Drawing.Point(125, 134)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.btnClose.Size = New System.Drawing.Size(79, 26)
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "Close"
        Me.btnClose.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'frmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(417, 208)
        Me.Controls.Add(Me.ClsGradientPanel1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAbout"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "About"
        Me.ClsGradientPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ClsGradientPanel1 As LinkBlizzard.LoadingPanel
    Friend WithEvents btnEULA As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblProductName As System.Windows.Forms.Label
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lnkLbllVisitWebsite As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lblIntlCopyrightNotice As System.Windows.Forms.Label
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblRegisteredTo As System.Windows.Forms.Label
End Class
