<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCategoryOrder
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCategoryOrder))
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnSort = New System.Windows.Forms.Button
        Me.ctxsCategoryOptions = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiMoveToTop = New System.Windows.Forms.ToolStripMenuItem
        Me.tsmiMoveToBottom = New System.Windows.Forms.ToolStripMenuItem
        Me.ListViewEx2 = New ReorderableListView
        Me.colCategoryID2 = New System.Windows.Forms.ColumnHeader
        Me.colCategoryProfileOrder = New System.Windows.Forms.ColumnHeader
        Me.ListViewEx1 = New ReorderableListView
        Me.colCategoryID = New System.Windows.Forms.ColumnHeader
        Me.colCategoryName = New System.Windows.Forms.ColumnHeader
        Me.ctxsCategoryOptions.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Font = New System.Drawing.Font(My.Resources.FontFamilyDefault, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSave.Location = New System.Drawing.Point(10, 340)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.btnSave.Size = New System.Drawing.Size(75, 28)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save"
        Me.btnSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Font = New System.Drawing.Font(My.Resources.FontFamilyDefault, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(91, 340)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.btnCancel.Size = New System.Drawing.Size(83, 28)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Close"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font(My.Resources.FontFamilyDefault, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(330, 19)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Category selected - Link sites"
        '
        'btnSort
        '
        Me.btnSort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSort.Font = New System.Drawing.Font(My.Resources.FontFamilyDefault, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSort.Image = CType(resources.GetObject("btnSort.Image"), System.Drawing.Image)
        Me.btnSort.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSort.Location = New System.Drawing.Point(204, 340)
        Me.btnSort.Name = "btnSort"
        Me.btnSort.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.btnSort.Size = New System.Drawing.Size(127, 28)
        Me.btnSort.TabIndex = 5
        Me.btnSort.Text = "Sort by Alphabet"
        Me.btnSort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSort.UseVisualStyleBackColor = True
        '
        'ctxsCategoryOptions
        '
        Me.ctxsCategoryOptions.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiMoveToTop, Me.tsmiMoveToBottom})
        Me.ctxsCategoryOptions.Name = "ctxsCategoryOptions"
        Me.ctxsCategoryOptions.Size = New System.Drawing.Size(162, 48)
        '
        'tsmiMoveToTop
        '
        Me.tsmiMoveToTop.Name = "tsmiMoveToTop"
        Me.tsmiMoveToTop.Size = New System.Drawing.Size(161, 22)
        Me.tsmiMoveToTop.Text = "Move to Top"
        '
        'tsmiMoveToBottom
        '
        Me.tsmiMoveToBottom.Name = "tsmiMoveToBottom"
        Me.tsmiMoveToBottom.Size = New System.Drawing.Size(161, 22)
        Me.tsmiMoveToBottom.Text = "Move to Bottom"
        '
        'ListViewEx2
        '
        Me.ListViewEx2.AllowDrop = True
        Me.ListViewEx2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListViewEx2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCategoryID2, Me.colCategoryProfileOrder})
        Me.ListViewEx2.Font = New System.Drawing.Font(My.Resources.FontFamilyDefault, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListViewEx2.FullRowSelect = True
        Me.ListViewEx2.HideSelection = False
        Me.ListViewEx2.SetReordered(False)
        Me.ListViewEx2.Location = New System.Drawing.Point(354, 31)
        Me.ListViewEx2.Name = "ListViewEx2"
        Me.ListViewEx2.SetSuppressDrop(False)
        Me.ListViewEx2.Size = New System.Drawing.Size(320, 293)
        Me.ListViewEx2.TabIndex = 1
        Me.ListViewEx2.UseCompatibleStateImageBehavior = False
        Me.ListViewEx2.View = System.Windows.Forms.View.Details
        '
        'colCategoryID2
        '
        Me.colCategoryID2.Text = "CategoryID"
        Me.colCategoryID2.Width = 0
        '
        'colCategoryProfileOrder
        '
        Me.colCategoryProfileOrder.Text = "Profile Order"
        Me.colCategoryProfileOrder.Width = 290
        '
        'ListViewEx1
        '
        Me.ListViewEx1.AllowDrop = True
        Me.ListViewEx1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ListViewEx1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colCategoryID, Me.colCategoryName})
        Me.ListViewEx1.ContextMenuStrip = Me.ctxsCategoryOptions
        Me.ListViewEx1.Font = New System.Drawing.Font(My.Resources.FontFamilyDefault, 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListViewEx1.FullRowSelect = True
        Me.ListViewEx1.HideSelection = False
        Me.ListViewEx1.SetReordered(False)
        Me.ListViewEx1.Location = New System.Drawing.Point(11, 31)
        Me.ListViewEx1.Name = "ListViewEx1"
        Me.ListViewEx1.SetSuppressDrop(False)
        Me.ListViewEx1.ShowGroups = False
        Me.ListViewEx1.Size = New System.Drawing.Size(320, 303)
        Me.ListViewEx1.TabIndex = 0
        Me.ListViewEx1.UseCompatibleStateImageBehavior = False
        Me.ListViewEx1.View = System.Windows.Forms.View.Details
        '
        'colCategoryID
        '
        Me.colCategoryID.Text = "CategoryID"
        Me.colCategoryID.Width = 0
        '
        'colCategoryName
        '
        Me.colCategoryName.Text = "Category Name"
        Me.colCategoryName.Width = 291
        '
        'frmCategoryOrder
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(344, 375)
        Me.Controls.Add(Me.btnSort)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.ListViewEx2)
        Me.Controls.Add(Me.ListViewEx1)
        Me.Font = New System.Drawing.Font(My.Resources.FontFamilyDefault, 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.MaximumSize = New System.Drawing.Size(360, 1000)
        Me.Name = "frmCategoryOrder"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Category View"
        Me.ctxsCategoryOptions.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListViewEx1 As ReorderableListView
    Friend WithEvents colCategoryID As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCategoryName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ListViewEx2 As ReorderableListView
    Friend WithEvents colCategoryID2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents colCategoryProfileOrder As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnSort As System.Windows.Forms.Button
    Friend WithEvents ctxsCategoryOptions As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents tsmiMoveToTop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsmiMoveToBottom As System.Windows.Forms.ToolStripMenuItem
End Class
