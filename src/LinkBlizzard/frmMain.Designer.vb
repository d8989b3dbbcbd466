<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.mnuMain = New System.Windows.Forms.MenuStrip
        Me.tsmiMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiSearchLinks = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiCategoryOrder = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiRegister = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiProductFunding = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsmiExit = New System.Windows.Forms.ToolStripMenuItem
        Me.PanelCollapser = New System.Windows.Forms.Panel
        Me.pnlCategories = New System.Windows.Forms.FlowLayoutPanel
        Me.lvCategoryLinks = New LinkListView
        Me.colTitle = New System.Windows.Forms.ColumnHeader
        Me.colURL = New System.Windows.Forms.ColumnHeader
        Me.colDateAdded = New System.Windows.Forms.ColumnHeader
        Me.mnuMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiMenu})
        Me.mnuMain.Name = "mnuMain"
        '
        'tsmiMenu
        '
        Me.tsmiMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiSearchLinks, Me.tsmiCategoryOrder, Me.tsmiOptions, Me.tsmiRegister, Me.tsmiProductFunding, Me.tsmiAbout, Me.ToolStripSeparator1, Me.tsmiExit})
        Me.tsmiMenu.Name = "tsmiMenu"
        Me.tsmiMenu.Text = "Menu"
        Me.tsmiSearchLinks.Name = "tsmiSearchLinks"
        Me.tsmiSearchLinks.Text = "Search Links"
        Me.tsmiCategoryOrder.Name = "tsmiCategoryOrder"
        Me.tsmiCategoryOrder.Text = "Category Order"
        Me.tsmiOptions.Name = "tsmiOptions"
        Me.tsmiOptions.Text = "Options"
        Me.tsmiRegister.Name = "tsmiRegister"
        Me.tsmiRegister.Text = "Register"
        Me.tsmiProductFunding.Name = "tsmiProductFunding"
        Me.tsmiProductFunding.Text = "Product Funding"
        Me.tsmiAbout.Name = "tsmiAbout"
        Me.tsmiAbout.Text = "About"
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.tsmiExit.Name = "tsmiExit"
        Me.tsmiExit.Text = "Exit"
        '
        'PanelCollapser
        '
        Me.PanelCollapser.BackColor = System.Drawing.Color.DimGray
        Me.PanelCollapser.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PanelCollapser.Dock = System.Windows.Forms.DockStyle.Left
        Me.PanelCollapser.Name = "PanelCollapser"
        Me.PanelCollapser.Size = New System.Drawing.Size(8, 400)
        Me.PanelCollapser.Visible = False
        '
        'pnlCategories
        '
        Me.pnlCategories.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlCategories.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.pnlCategories.Name = "pnlCategories"
        Me.pnlCategories.Size = New System.Drawing.Size(170, 400)
        Me.pnlCategories.WrapContents = False
        '
        'lvCategoryLinks
        '
        Me.lvCategoryLinks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colTitle, Me.colURL, Me.colDateAdded})
        Me.lvCategoryLinks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvCategoryLinks.FullRowSelect = True
        Me.lvCategoryLinks.HideSelection = False
        Me.lvCategoryLinks.Name = "lvCategoryLinks"
        Me.lvCategoryLinks.View = System.Windows.Forms.View.Details
        Me.colTitle.Text = "Link Title"
        Me.colTitle.Width = 220
        Me.colURL.Text = "Link URL"
        Me.colURL.Width = 260
        Me.colDateAdded.Text = "Date Added"
        Me.colDateAdded.Width = 90
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 424)
        Me.Controls.Add(Me.lvCategoryLinks)
        Me.Controls.Add(Me.pnlCategories)
        Me.Controls.Add(Me.PanelCollapser)
        Me.Controls.Add(Me.mnuMain)
        Me.MainMenuStrip = Me.mnuMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Link Blizzard"
        Me.mnuMain.ResumeLayout(False)
        Me.mnuMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents mnuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents tsmiMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiSearchLinks As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiCategoryOrder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiRegister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiProductFunding As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsmiExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelCollapser As System.Windows.Forms.Panel
    Friend WithEvents pnlCategories As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lvCategoryLinks As LinkListView
    Friend WithEvents colTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents colURL As System.Windows.Forms.ColumnHeader
    Friend WithEvents colDateAdded As System.Windows.Forms.ColumnHeader
End Class
