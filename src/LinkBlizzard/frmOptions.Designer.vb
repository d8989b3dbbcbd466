<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.AutoSizeRadio = New System.Windows.Forms.RadioButton
        Me.SizeModeGroup = New System.Windows.Forms.GroupBox
        Me.AutoScrollCheck = New System.Windows.Forms.CheckBox
        Me.ApplyButton = New System.Windows.Forms.Button
        Me.SampleButton = New System.Windows.Forms.Button
        Me.SampleButtonTextBox = New System.Windows.Forms.TextBox
        Me.HeightLabel = New System.Windows.Forms.Label
        Me.ButtonHeightInput = New System.Windows.Forms.NumericUpDown
        Me.WidthLabel = New System.Windows.Forms.Label
        Me.ButtonWidthInput = New System.Windows.Forms.NumericUpDown
        Me.UniformSizeRadio = New System.Windows.Forms.RadioButton
        Me.SaveButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.DockGroup = New System.Windows.Forms.GroupBox
        Me.AutoShowTaskbarCheck = New System.Windows.Forms.CheckBox
        Me.DockHideModeLabel = New System.Windows.Forms.Label
        Me.DockRightButton = New System.Windows.Forms.Button
        Me.DockLeftButton = New System.Windows.Forms.Button
        Me.DockBottomButton = New System.Windows.Forms.Button
        Me.DockTopButton = New System.Windows.Forms.Button
        Me.DockAndHideRadio = New System.Windows.Forms.RadioButton
        Me.SystemTrayRadio = New System.Windows.Forms.RadioButton
        Me.QuickAddGroup = New System.Windows.Forms.GroupBox
        Me.DefaultCategoryCombo = New System.Windows.Forms.ComboBox
        Me.SizeModeGroup.SuspendLayout()
        CType(Me.ButtonHeightInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ButtonWidthInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DockGroup.SuspendLayout()
        Me.QuickAddGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'AutoSizeRadio
        '
        Me.AutoSizeRadio.AutoSize = True
        Me.AutoSizeRadio.Location = New System.Drawing.Point(91, 24)
        Me.AutoSizeRadio.Margin = New System.Windows.Forms.Padding(4)
        Me.AutoSizeRadio.Name = "radAutoSize"
        Me.AutoSizeRadio.Size = New System.Drawing.Size(77, 20)
        Me.AutoSizeRadio.TabIndex = 0
        Me.AutoSizeRadio.Text = "AutoSize"
        Me.AutoSizeRadio.UseVisualStyleBackColor = True
        '
        'SizeModeGroup
        '
        Me.SizeModeGroup.Controls.Add(Me.AutoScrollCheck)
        Me.SizeModeGroup.Controls.Add(Me.ApplyButton)
        Me.SizeModeGroup.Controls.Add(Me.SampleButton)
        Me.SizeModeGroup.Controls.Add(Me.SampleButtonTextBox)
        Me.SizeModeGroup.Controls.Add(Me.HeightLabel)
        Me.SizeModeGroup.Controls.Add(Me.ButtonHeightInput)
        Me.SizeModeGroup.Controls.Add(Me.WidthLabel)
        Me.SizeModeGroup.Controls.Add(Me.ButtonWidthInput)
        Me.SizeModeGroup.Controls.Add(Me.UniformSizeRadio)
        Me.SizeModeGroup.Controls.Add(Me.AutoSizeRadio)
        Me.SizeModeGroup.Location = New System.Drawing.Point(7, 3)
        Me.SizeModeGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.SizeModeGroup.Name = "GroupBox1"
        Me.SizeModeGroup.Padding = New System.Windows.Forms.Padding(4)
        Me.SizeModeGroup.Size = New System.Drawing.Size(276, 189)
        Me.SizeModeGroup.TabIndex = 1
        Me.SizeModeGroup.TabStop = False
        Me.SizeModeGroup.Text = "Button Display"
        '
        'AutoScrollCheck
        '
        Me.AutoScrollCheck.AutoSize = True
        Me.AutoScrollCheck.Checked = True
        Me.AutoScrollCheck.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AutoScrollCheck.Location = New System.Drawing.Point(175, 25)
        Me.AutoScrollCheck.Name = "chkAutoScroll"
        Me.AutoScrollCheck.Size = New System.Drawing.Size(88, 20)
        Me.AutoScrollCheck.TabIndex = 9
        Me.AutoScrollCheck.Text = "Autoscroll"
        Me.AutoScrollCheck.UseVisualStyleBackColor = True
        '
        'ApplyButton
        '
        Me.ApplyButton.Image = CType(resources.GetObject("btnApply.Image"), System.Drawing.Image)
        Me.ApplyButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ApplyButton.Location = New System.Drawing.Point(196, 82)
        Me.ApplyButton.Name = "btnApply"
        Me.ApplyButton.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.ApplyButton.Size = New System.Drawing.Size(76, 26)
        Me.ApplyButton.TabIndex = 4
        Me.ApplyButton.Text = "Apply"
        Me.ApplyButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ApplyButton.UseVisualStyleBackColor = True
        Me.ApplyButton.Visible = False
        '
        'SampleButton
        '
        Me.SampleButton.AutoSize = True
        Me.SampleButton.Location = New System.Drawing.Point(11, 118)
        Me.SampleButton.Name = "btnSave"
        Me.SampleButton.Size = New System.Drawing.Size(140, 36)
        Me.SampleButton.TabIndex = 2
        Me.SampleButton.Text = "Save"
        Me.SampleButton.UseVisualStyleBackColor = True
        '
        'SampleButtonTextBox
        '
        Me.SampleButtonTextBox.Location = New System.Drawing.Point(11, 51)
        Me.SampleButtonTextBox.Name = "txtSampleButtonText"
        Me.SampleButtonTextBox.Size = New System.Drawing.Size(247, 22)
        Me.SampleButtonTextBox.TabIndex = 8
        Me.SampleButtonTextBox.Text = "Save"
        '
        'HeightLabel
        '
        Me.HeightLabel.AutoSize = True
        Me.HeightLabel.Location = New System.Drawing.Point(100, 87)
        Me.HeightLabel.Name = "Label3"
        Me.HeightLabel.Size = New System.Drawing.Size(47, 16)
        Me.HeightLabel.TabIndex = 7
        Me.HeightLabel.Text = "H-Size"
        '
        'ButtonHeightInput
        '
        Me.ButtonHeightInput.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.ButtonHeightInput.Location = New System.Drawing.Point(150, 84)
        Me.ButtonHeightInput.Maximum = New Decimal(New Integer() {80, 0, 0, 0})
        Me.ButtonHeightInput.Minimum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.ButtonHeightInput.Name = "numBtnHeight"
        Me.ButtonHeightInput.Size = New System.Drawing.Size(42, 22)
        Me.ButtonHeightInput.TabIndex = 6
        Me.ButtonHeightInput.Value = New Decimal(New Integer() {36, 0, 0, 0})
        '
        'WidthLabel
        '
        Me.WidthLabel.AutoSize = True
        Me.WidthLabel.Location = New System.Drawing.Point(8, 87)
        Me.WidthLabel.Name = "Label2"
        Me.WidthLabel.Size = New System.Drawing.Size(42, 16)
        Me.WidthLabel.TabIndex = 5
        Me.WidthLabel.Text = "W-Size"
        '
        'ButtonWidthInput
        '
        Me.ButtonWidthInput.Increment = New Decimal(New Integer() {2, 0, 0, 0})
        Me.ButtonWidthInput.Location = New System.Drawing.Point(53, 84)
        Me.ButtonWidthInput.Maximum = New Decimal(New Integer() {300, 0, 0, 0})
        Me.ButtonWidthInput.Minimum = New Decimal(New Integer() {40, 0, 0, 0})
        Me.ButtonWidthInput.Name = "numBtnWidth"
        Me.ButtonWidthInput.Size = New System.Drawing.Size(42, 22)
        Me.ButtonWidthInput.TabIndex = 4
        Me.ButtonWidthInput.Value = New Decimal(New Integer() {140, 0, 0, 0})
        '
        'UniformSizeRadio
        '
        Me.UniformSizeRadio.AutoSize = True
        Me.UniformSizeRadio.Checked = True
        Me.UniformSizeRadio.Location = New System.Drawing.Point(11, 24)
        Me.UniformSizeRadio.Margin = New System.Windows.Forms.Padding(4)
        Me.UniformSizeRadio.Name = "radUniform"
        Me.UniformSizeRadio.Size = New System.Drawing.Size(72, 20)
        Me.UniformSizeRadio.TabIndex = 1
        Me.UniformSizeRadio.TabStop = True
        Me.UniformSizeRadio.Text = "Uniform"
        Me.UniformSizeRadio.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Image = CType(resources.GetObject("btnSampleButton.Image"), System.Drawing.Image)
        Me.SaveButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SaveButton.Location = New System.Drawing.Point(6, 255)
        Me.SaveButton.Name = "btnSampleButton"
        Me.SaveButton.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.SaveButton.Size = New System.Drawing.Size(76, 28)
        Me.SaveButton.TabIndex = 2
        Me.SaveButton.Text = "Save"
        Me.SaveButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Image = CType(resources.GetObject("btnCancel.Image"), System.Drawing.Image)
        Me.CancelButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.CancelButton.Location = New System.Drawing.Point(88, 255)
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Padding = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.CancelButton.Size = New System.Drawing.Size(83, 28)
        Me.CancelButton.TabIndex = 3
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'DockGroup
        '
        Me.DockGroup.Controls.Add(Me.AutoShowTaskbarCheck)
        Me.DockGroup.Controls.Add(Me.DockHideModeLabel)
        Me.DockGroup.Controls.Add(Me.DockRightButton)
        Me.DockGroup.Controls.Add(Me.DockLeftButton)
        Me.DockGroup.Controls.Add(Me.DockBottomButton)
        Me.DockGroup.Controls.Add(Me.DockTopButton)
        Me.DockGroup.Controls.Add(Me.DockAndHideRadio)
        Me.DockGroup.Controls.Add(Me.SystemTrayRadio)
        Me.DockGroup.Location = New System.Drawing.Point(290, 3)
        Me.DockGroup.Name = "GroupBox2"
        Me.DockGroup.Size = New System.Drawing.Size(291, 245)
        Me.DockGroup.TabIndex = 4
        Me.DockGroup.TabStop = False
        Me.DockGroup.Text = "Dock/Hide Mode"
        '
        'AutoShowTaskbarCheck
        '
        Me.AutoShowTaskbarCheck.AutoSize = True
        Me.AutoShowTaskbarCheck.Location = New System.Drawing.Point(19, 215)
        Me.AutoShowTaskbarCheck.Name = "chkAutoShowWhenTaskbarFocus"
        Me.AutoShowTaskbarCheck.Size = New System.Drawing.Size(250, 20)
        Me.AutoShowTaskbarCheck.TabIndex = 9
        Me.AutoShowTaskbarCheck.Text = "Auto Show LinkBlizzard on taskbar focus"
        Me.AutoShowTaskbarCheck.UseVisualStyleBackColor = True
        '
        'DockHideModeLabel
        '
        Me.DockHideModeLabel.Location = New System.Drawing.Point(82, 87)
        Me.DockHideModeLabel.Name = "lblDockHideMode"
        Me.DockHideModeLabel.Size = New System.Drawing.Size(123, 98)
        Me.DockHideModeLabel.TabIndex = 8
        Me.DockHideModeLabel.Text = "Dock To Right"
        Me.DockHideModeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DockRightButton
        '
        Me.DockRightButton.Location = New System.Drawing.Point(227, 84)
        Me.DockRightButton.Name = "btnDockLeft"
        Me.DockRightButton.Size = New System.Drawing.Size(16, 104)
        Me.DockRightButton.TabIndex = 7
        Me.DockRightButton.UseVisualStyleBackColor = True
        '
        'DockLeftButton
        '
        Me.DockLeftButton.Location = New System.Drawing.Point(44, 84)
        Me.DockLeftButton.Name = "btnDockRight"
        Me.DockLeftButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.DockLeftButton.Size = New System.Drawing.Size(16, 104)
        Me.DockLeftButton.TabIndex = 6
        Me.DockLeftButton.UseVisualStyleBackColor = True
        '
        'DockBottomButton
        '
        Me.DockBottomButton.Location = New System.Drawing.Point(44, 188)
        Me.DockBottomButton.Name = "btnDockBottom"
        Me.DockBottomButton.Size = New System.Drawing.Size(199, 18)
        Me.DockBottomButton.TabIndex = 5
        Me.DockBottomButton.UseVisualStyleBackColor = True
        '
        'DockTopButton
        '
        Me.DockTopButton.Location = New System.Drawing.Point(44, 66)
        Me.DockTopButton.Name = "btnDockTop"
        Me.DockTopButton.Size = New System.Drawing.Size(199, 18)
        Me.DockTopButton.TabIndex = 4
        Me.DockTopButton.UseVisualStyleBackColor = True
        '
        'DockAndHideRadio
        '
        Me.DockAndHideRadio.AutoSize = True
        Me.DockAndHideRadio.Checked = True
        Me.DockAndHideRadio.Location = New System.Drawing.Point(17, 31)
        Me.DockAndHideRadio.Margin = New System.Windows.Forms.Padding(4)
        Me.DockAndHideRadio.Name = "radDockAndHide"
        Me.DockAndHideRadio.Size = New System.Drawing.Size(102, 20)
        Me.DockAndHideRadio.TabIndex = 3
        Me.DockAndHideRadio.TabStop = True
        Me.DockAndHideRadio.Text = "Dock && Hide"
        Me.DockAndHideRadio.UseVisualStyleBackColor = True
        '
        'SystemTrayRadio
        '
        Me.SystemTrayRadio.AutoSize = True
        Me.SystemTrayRadio.Location = New System.Drawing.Point(141, 31)
        Me.SystemTrayRadio.Margin = New System.Windows.Forms.Padding(4)
        Me.SystemTrayRadio.Name = "radSystemTray"
        Me.SystemTrayRadio.Size = New System.Drawing.Size(133, 20)
        Me.SystemTrayRadio.TabIndex = 2
        Me.SystemTrayRadio.Text = "System tray icon"
        Me.SystemTrayRadio.UseVisualStyleBackColor = True
        '
        'QuickAddGroup
        '
        Me.QuickAddGroup.Controls.Add(Me.DefaultCategoryCombo)
        Me.QuickAddGroup.Location = New System.Drawing.Point(10, 198)
        Me.QuickAddGroup.Name = "GroupBox3"
        Me.QuickAddGroup.Size = New System.Drawing.Size(273, 50)
        Me.QuickAddGroup.TabIndex = 5
        Me.QuickAddGroup.TabStop = False
        Me.QuickAddGroup.Text = "Default Category for Auto Added Links"
        '
        'DefaultCategoryCombo
        '
        Me.DefaultCategoryCombo.FormattingEnabled = True
        Me.DefaultCategoryCombo.Location = New System.Drawing.Point(8, 20)
        Me.DefaultCategoryCombo.Name = "cboDefaultQuickAddCategory"
        Me.DefaultCategoryCombo.Size = New System.Drawing.Size(259, 24)
        Me.DefaultCategoryCombo.TabIndex = 0
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(589, 287)
        Me.Controls.Add(Me.QuickAddGroup)
        Me.Controls.Add(Me.DockGroup)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.SizeModeGroup)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmOptions"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Options"
        Me.SizeModeGroup.ResumeLayout(False)
        Me.SizeModeGroup.PerformLayout()
        CType(Me.ButtonHeightInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ButtonWidthInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DockGroup.ResumeLayout(False)
        Me.DockGroup.PerformLayout()
        Me.QuickAddGroup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AutoSizeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents SizeModeGroup As System.Windows.Forms.GroupBox
    Friend WithEvents UniformSizeRadio As System.Windows.Forms.RadioButton
    Friend WithEvents HeightLabel As System.Windows.Forms.Label
    Friend WithEvents ButtonHeightInput As System.Windows.Forms.NumericUpDown
    Friend WithEvents WidthLabel As System.Windows.Forms.Label
    Friend WithEvents ButtonWidthInput As System.Windows.Forms.NumericUpDown
    Friend WithEvents SampleButton As System.Windows.Forms.Button
    Friend WithEvents SampleButtonTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents ApplyButton As System.Windows.Forms.Button
    Friend WithEvents AutoScrollCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DockGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DockBottomButton As System.Windows.Forms.Button
    Friend WithEvents DockTopButton As System.Windows.Forms.Button
    Friend WithEvents DockAndHideRadio As System.Windows.Forms.RadioButton
    Friend WithEvents SystemTrayRadio As System.Windows.Forms.RadioButton
    Friend WithEvents DockRightButton As System.Windows.Forms.Button
    Friend WithEvents DockLeftButton As System.Windows.Forms.Button
    Friend WithEvents DockHideModeLabel As System.Windows.Forms.Label
    Friend WithEvents AutoShowTaskbarCheck As System.Windows.Forms.CheckBox
    Friend WithEvents QuickAddGroup As System.Windows.Forms.GroupBox
    Friend WithEvents DefaultCategoryCombo As System.Windows.Forms.ComboBox
End Class
