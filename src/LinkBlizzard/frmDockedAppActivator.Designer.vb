<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDockedAppActivator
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDockedAppActivator))
        Me.pnlAppActivator = New System.Windows.Forms.Panel
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAppShow = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiQuickAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAddWithDetails = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiShowCategory = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSearchLinks = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAppHide = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAppHideTaskbar = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAppExitApp = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrDelay = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.grdPnlAppActivator = New GridPanel
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlAppActivator
        '
        Me.pnlAppActivator.BackColor = System.Drawing.Color.DimGray
        Me.pnlAppActivator.Location = New System.Drawing.Point(0, 0)
        Me.pnlAppActivator.Name = "pnlAppActivator"
        Me.pnlAppActivator.Size = New System.Drawing.Size(39, 39)
        Me.pnlAppActivator.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAppShow, Me.tsmiQuickAdd, Me.tsmiAddWithDetails, Me.tsmiShowCategory, Me.tsmiSearchLinks, Me.ToolStripSeparator1, Me.tsmiAppHide, Me.tsmiAppHideTaskbar, Me.tsmiAppExitApp})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(161, 208)
        '
        'tsmiAppShow
        '
        Me.tsmiAppShow.Image = CType(resources.GetObject("tsmiAppShow.Image"), System.Drawing.Image)
        Me.tsmiAppShow.Name = "tsmiAppShow"
        Me.tsmiAppShow.Size = New System.Drawing.Size(160, 22)
        Me.tsmiAppShow.Text = "Show LinkBlizzard"
        '
        'tsmiQuickAdd
        '
        Me.tsmiQuickAdd.Image = CType(resources.GetObject("tsmiQuickAdd.Image"), System.Drawing.Image)
        Me.tsmiQuickAdd.Name = "tsmiQuickAdd"
        Me.tsmiQuickAdd.Size = New System.Drawing.Size(160, 22)
        Me.tsmiQuickAdd.Text = "Quick Add"
        '
        'tsmiAddWithDetails
        '
        Me.tsmiAddWithDetails.Image = CType(resources.GetObject("tsmiAddWithDetails.Image"), System.Drawing.Image)
        Me.tsmiAddWithDetails.Name = "tsmiAddWithDetails"
        Me.tsmiAddWithDetails.Size = New System.Drawing.Size(160, 22)
        Me.tsmiAddWithDetails.Text = "Add With Details"
        '
        'tsmiShowCategory
        '
        Me.tsmiShowCategory.Image = CType(resources.GetObject("tsmiShowCategory.Image"), System.Drawing.Image)
        Me.tsmiShowCategory.Name = "tsmiShowCategory"
        Me.tsmiShowCategory.Size = New System.Drawing.Size(160, 22)
        Me.tsmiShowCategory.Text = "Show Category"
        '
        'tsmiSearchLinks
        '
        Me.tsmiSearchLinks.Image = CType(resources.GetObject("tsmiSearchLinks.Image"), System.Drawing.Image)
        Me.tsmiSearchLinks.Name = "tsmiSearchLinks"
        Me.tsmiSearchLinks.Size = New System.Drawing.Size(160, 22)
        Me.tsmiSearchLinks.Text = "Search Links"
        '
        'tsmiAppHide
        '
        Me.tsmiAppHide.Name = "tsmiAppHide"
        Me.tsmiAppHide.Size = New System.Drawing.Size(160, 22)
        Me.tsmiAppHide.Text = "Hide"
        '
        'tsmiAppHideTaskbar
        '
        Me.tsmiAppHideTaskbar.Name = "tsmiAppHideTaskbar"
        Me.tsmiAppHideTaskbar.Size = New System.Drawing.Size(160, 22)
        Me.tsmiAppHideTaskbar.Text = "Hide in Taskbar"
        '
        'tsmiAppExitApp
        '
        Me.tsmiAppExitApp.Image = CType(resources.GetObject("tsmiAppExitApp.Image"), System.Drawing.Image)
        Me.tsmiAppExitApp.Name = "tsmiAppExitApp"
        Me.tsmiAppExitApp.Size = New System.Drawing.Size(160, 22)
        Me.tsmiAppExitApp.Text = "Quit"
        '
        'tmrDelay
        '
        Me.tmrDelay.Interval = 500
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(157, 6)
        '
        'grdPnlAppActivator
        '
        Me.grdPnlAppActivator.Caption = ""
        Me.grdPnlAppActivator.CaptionColor = System.Drawing.SystemColors.ControlDarkDark
        Me.grdPnlAppActivator.CaptionFont = New System.Drawing.Font("Impact", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grdPnlAppActivator.CaptionOffset = 0
        Me.grdPnlAppActivator.ContextMenuStrip = Me.ContextMenuStrip1
        Me.grdPnlAppActivator.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdPnlAppActivator.GradientAngle = 0!
        Me.grdPnlAppActivator.ShowBorder = False
        Me.grdPnlAppActivator.Location = New System.Drawing.Point(0, 0)
        Me.grdPnlAppActivator.Name = "grdPnlAppActivator"
        Me.grdPnlAppActivator.Size = New System.Drawing.Size(384, 28)
        Me.grdPnlAppActivator.TabIndex = 1
        '
        'frmDockedAppActivator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 28)
        Me.ControlBox = False
        Me.Controls.Add(Me.grdPnlAppActivator)
        Me.Controls.Add(Me.pnlAppActivator)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDockedAppActivator"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TopMost = True
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlAppActivator As System.Windows.Forms.Panel
    Friend WithEvents grdPnlAppActivator As GridPanel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiAppHide As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAppHideTaskbar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tmrDelay As System.Windows.Forms.Timer
    Friend WithEvents tsmiSearchLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAppShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiQuickAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAddWithDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiShowCategory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAppExitApp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
End Class
