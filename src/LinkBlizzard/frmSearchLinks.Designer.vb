<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSearchLinks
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSearchLinks))
        Me.pnlSearch = New System.Windows.Forms.Panel
        Me.lnkLblAdvertiser = New System.Windows.Forms.LinkLabel
        Me.btnRefreshLinks = New System.Windows.Forms.Button
        Me.cboBrowsers = New System.Windows.Forms.ComboBox
        Me.btnClearFilter = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtSearch = New System.Windows.Forms.TextBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.dsLinkSearch = New LinkBlizzard.dsLinks
        Me.bsLinks = New System.Windows.Forms.BindingSource(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lvSearchLinks = New System.Windows.Forms.ListView
        Me.colLinkTitle = New System.Windows.Forms.ColumnHeader
        Me.colLinkURL = New System.Windows.Forms.ColumnHeader
        Me.colCategory = New System.Windows.Forms.ColumnHeader
        Me.colDateAdded = New System.Windows.Forms.ColumnHeader
        Me.ctxsLinkOptions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tsmiOpenInCategory = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlSearch.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dsLinkSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsLinks, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ctxsLinkOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSearch
        '
        Me.pnlSearch.BackColor = System.Drawing.Color.LightSteelBlue
        Me.pnlSearch.Controls.Add(Me.lnkLblAdvertiser)
        Me.pnlSearch.Controls.Add(Me.btnRefreshLinks)
        Me.pnlSearch.Controls.Add(Me.cboBrowsers)
        Me.pnlSearch.Controls.Add(Me.btnClearFilter)
        Me.pnlSearch.Controls.Add(Me.Label1)
        Me.pnlSearch.Controls.Add(Me.txtSearch)
        Me.pnlSearch.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSearch.Location = New System.Drawing.Point(0, 0)
        Me.pnlSearch.Name = "pnlSearch"
        Me.pnlSearch.Size = New System.Drawing.Size(936, 62)
        Me.pnlSearch.TabIndex = 0
        '
        'lnkLblAdvertiser
        '
        Me.lnkLblAdvertiser.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lnkLblAdvertiser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lnkLblAdvertiser.Location = New System.Drawing.Point(3, 6)
        Me.lnkLblAdvertiser.Name = "lnkLblAdvertiser"
        Me.lnkLblAdvertiser.Size = New System.Drawing.Size(930, 18)
        Me.lnkLblAdvertiser.TabIndex = 4
        Me.lnkLblAdvertiser.TabStop = True
        Me.lnkLblAdvertiser.Text = "lnkLblAdvertiser"
        Me.lnkLblAdvertiser.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRefreshLinks
        '
        Me.btnRefreshLinks.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRefreshLinks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefreshLinks.Image = CType(resources.GetObject("btnRefreshLinks.Image"), System.Drawing.Image)
        Me.btnRefreshLinks.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRefreshLinks.Location = New System.Drawing.Point(512, 30)
        Me.btnRefreshLinks.Name = "btnRefreshLinks"
        Me.btnRefreshLinks.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.btnRefreshLinks.Size = New System.Drawing.Size(123, 25)
        Me.btnRefreshLinks.TabIndex = 2
        Me.btnRefreshLinks.Text = "Refresh"
        Me.btnRefreshLinks.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRefreshLinks.UseVisualStyleBackColor = True
        '
        'cboBrowsers
        '
        Me.cboBrowsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cboBrowsers.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBrowsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboBrowsers.FormattingEnabled = True
        Me.cboBrowsers.Location = New System.Drawing.Point(641, 31)
        Me.cboBrowsers.Name = "cboBrowsers"
        Me.cboBrowsers.Size = New System.Drawing.Size(156, 24)
        Me.cboBrowsers.TabIndex = 3
        '
        'btnClearFilter
        '
        Me.btnClearFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClearFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearFilter.Image = CType(resources.GetObject("btnClearFilter.Image"), System.Drawing.Image)
        Me.btnClearFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearFilter.Location = New System.Drawing.Point(403, 30)
        Me.btnClearFilter.Name = "btnClearFilter"
        Me.btnClearFilter.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.btnClearFilter.Size = New System.Drawing.Size(104, 25)
        Me.btnClearFilter.TabIndex = 1
        Me.btnClearFilter.Text = "Clear Filter"
        Me.btnClearFilter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnClearFilter.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(77, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Search for:"
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(88, 31)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(307, 22)
        Me.txtSearch.TabIndex = 0
        '
        'DataGridView1
        '
        Me.DataGridView1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Location = New System.Drawing.Point(696, 271)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView1.Size = New System.Drawing.Size(228, 266)
        Me.DataGridView1.TabIndex = 1
        '
        'dsLinkSearch
        '
        Me.dsLinkSearch.DataSetName = "dsLinks"
        Me.dsLinkSearch.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'bsLinks
        '
        Me.bsLinks.AllowNew = False
        Me.bsLinks.DataMember = "tblSearchLinks"
        Me.bsLinks.DataSource = Me.dsLinkSearch
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 540)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(936, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lvSearchLinks
        '
        Me.lvSearchLinks.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colLinkTitle, Me.colLinkURL, Me.colCategory, Me.colDateAdded})
        Me.lvSearchLinks.ContextMenuStrip = Me.ctxsLinkOptions
        Me.lvSearchLinks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvSearchLinks.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lvSearchLinks.FullRowSelect = True
        Me.lvSearchLinks.HideSelection = False
        Me.lvSearchLinks.Location = New System.Drawing.Point(0, 62)
        Me.lvSearchLinks.Name = "lvSearchLinks"
        Me.lvSearchLinks.Size = New System.Drawing.Size(936, 478)
        Me.lvSearchLinks.TabIndex = 4
        Me.lvSearchLinks.UseCompatibleStateImageBehavior = False
        Me.lvSearchLinks.View = System.Windows.Forms.View.Details
        '
        'colLinkTitle
        '
        Me.colLinkTitle.Tag = "TITLESTR"
        Me.colLinkTitle.Text = "Link Title"
        Me.colLinkTitle.Width = 310
        '
        'colLinkURL
        '
        Me.colLinkURL.Tag = "TITLE"
        Me.colLinkURL.Text = "Link URL"
        Me.colLinkURL.Width = 315
        '
        'colCategory
        '
        Me.colCategory.Tag = "CAT"
        Me.colCategory.Text = "Category"
        Me.colCategory.Width = 171
        '
        'colDateAdded
        '
        Me.colDateAdded.Tag = "DATE"
        Me.colDateAdded.Text = "Date Added"
        Me.colDateAdded.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.colDateAdded.Width = 113
        '
        'ctxsLinkOptions
        '
        Me.ctxsLinkOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiOpenInCategory})
        Me.ctxsLinkOptions.Name = "LinkOptions"
        Me.ctxsLinkOptions.Size = New System.Drawing.Size(168, 26)
        '
        'tsmiOpenInCategory
        '
        Me.tsmiOpenInCategory.Image = CType(resources.GetObject("tsmiOpenInCategory.Image"), System.Drawing.Image)
        Me.tsmiOpenInCategory.Name = "tsmiOpenInCategory"
        Me.tsmiOpenInCategory.Size = New System.Drawing.Size(167, 22)
        Me.tsmiOpenInCategory.Text = "Open in Category"
        '
        'frmSearchLinks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(936, 562)
        Me.Controls.Add(Me.lvSearchLinks)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.pnlSearch)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSearchLinks"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Search Links | Link BLIZZARD"
        Me.pnlSearch.ResumeLayout(False)
        Me.pnlSearch.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dsLinkSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsLinks, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ctxsLinkOptions.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pnlSearch As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents dsLinkSearch As LinkBlizzard.dsLinks
    Friend WithEvents bsLinks As System.Windows.Forms.BindingSource
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lvSearchLinks As System.Windows.Forms.ListView
    Friend WithEvents colLinkURL As System.Windows.Forms.ColumnHeader
    Friend WithEvents colLinkTitle As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCategory As System.Windows.Forms.ColumnHeader
    Friend WithEvents ctxsLinkOptions As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents btnClearFilter As System.Windows.Forms.Button
    Friend WithEvents cboBrowsers As System.Windows.Forms.ComboBox
    Friend WithEvents btnRefreshLinks As System.Windows.Forms.Button
    Friend WithEvents colDateAdded As System.Windows.Forms.ColumnHeader
    Friend WithEvents lnkLblAdvertiser As System.Windows.Forms.LinkLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tsmiOpenInCategory As System.Windows.Forms.ToolStripMenuItem
End Class
