''' <summary>
''' Runs an options dialog for button size and sizing mode, auto-scroll, dock-and-hide position,
''' taskbar auto-show and the default category. Load reads the persisted values into the controls
''' and keeps a snapshot of the original button preferences in the obj fields. Edits preview on
''' SampleButton and reveal ApplyButton. Apply raises ApplyButtonPreferences with the live values,
''' and Cancel raises it with the snapshot to revert. Save persists the controls and pushes dock
''' mode, auto-show and category into AppContext only when they differ from the current values.
''' SuppressEventMethods stays True throughout Load so that handlers fired by control initialization
''' have no side effects.
''' </summary>
Public Class frmOptions

    ''' <summary>
    ''' Raised with the live control values by Apply and with the Load-time snapshot by Cancel, so a
    ''' subscriber can preview and then revert without anything being persisted.
    ''' </summary>
    Public Event ApplyButtonPreferences As ButtonPreferencesHandler

    Public Delegate Sub ButtonPreferencesHandler(ByVal width As Integer, ByVal height As Integer, ByVal autoSize As Boolean, ByVal autoScroll As Boolean)

    ''' <summary>
    ''' Both settings are pointed at the Position section of FormPosition.ini in Load and written
    ''' back in FormClosing.
    ''' </summary>
    Friend TopSetting As New SettingValue()
    Friend LeftSetting As New SettingValue()

    ''' <summary>
    ''' Snapshot of the saved button preferences taken once in Load; Cancel uses it to undo any
    ''' preview that Apply pushed out.
    ''' </summary>
    Dim objh As Integer
    Dim objw As Integer
    Dim objAutoSize As Boolean
    Dim objAutoScroll As Boolean
    ''' <summary>
    ''' Pending dock mode, seeded from AppContext.DockHideMode and changed by the dock buttons and
    ''' the dock radio; Save commits it only when it differs from the current mode.
    ''' </summary>
    Dim objApplyMode As AppContext.DockPosition
    ''' <summary>
    ''' Pending default category, starting at the current default, so Save writes nothing unless a
    ''' different combo item is selected.
    ''' </summary>
    Dim objCategory As String = AppContext.DefaultCategory
    ''' <summary>
    ''' Starts True so that the Value, Checked and Text assignments in Load do not show ApplyButton
    ''' or run the dock radio logic, which would force DockRight and could hide the docked form.
    ''' </summary>
    Dim SuppressEventMethods As Boolean = True
    Private Sub frmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Me.Text = AppInfo.ProductName & " Options"

        Dim settingsFile As String = AppInfo.AppCommonSettingsDirectory & "FormPosition.ini"
        TopSetting.SetKeyPath(settingsFile)
        TopSetting.SetSection("Position")
        TopSetting.SetValueName("Top")
        TopSetting.SetValueType("Integer")

        LeftSetting.SetKeyPath(settingsFile)
        LeftSetting.SetSection("Position")
        LeftSetting.SetValueName("Left")
        LeftSetting.SetValueType("Integer")

        ' A stored position of exactly 0,0 is treated as no saved position, and the form is
        ' centered instead.
        Me.Top = CInt(TopSetting.Load(Nothing))
        Me.Left = CInt(LeftSetting.Load(Nothing))

        If Me.Top = 0 AndAlso Me.Left = 0 Then
            Me.CenterToScreen()
        End If


        ' Falls back to 140 by 36, auto-size off and auto-scroll on when nothing is stored.
        ' NumericUpDown.Value throws ArgumentOutOfRangeException if a stored size lies outside the
        ' control's Minimum and Maximum.
        ButtonWidthInput.Value = CDec(DefaultSettings.ButtonWidthSetting.Load(140))
        ButtonHeightInput.Value = CDec(DefaultSettings.ButtonHeightSetting.Load(36))
        Dim SavedAutoSize As Boolean = CBool(DefaultSettings.AutoSizeSetting.Load(False))
        Dim SavedScrollable As Boolean = CBool(DefaultSettings.AutoScrollSetting.Load(True))

        ' Taken from the inputs rather than the raw settings, so the snapshot matches what the
        ' controls hold. Convert.ToInt32 rounds half to even, so 140.5 becomes 140.
        objh = Convert.ToInt32(ButtonHeightInput.Value)
        objw = Convert.ToInt32(ButtonWidthInput.Value)

        objAutoSize = SavedAutoSize
        objAutoScroll = SavedScrollable

        SampleButton.Width = CType(ButtonWidthInput.Value, Integer)
        SampleButton.Height = CType(ButtonHeightInput.Value, Integer)
        SampleButton.Text = SampleButtonTextBox.Text

        ' When the saved value is False, no radio is checked here and the uniform radio keeps
        ' whatever state the designer gave it.
        If SavedAutoSize Then
            AutoSizeRadio.Checked = True
        End If

        If SavedScrollable Then
            AutoScrollCheck.Checked = True
        Else
            AutoScrollCheck.Checked = False
        End If

        ' The dock radio handler exits while suppression is on, so checking DockAndHideRadio here
        ' keeps the loaded mode instead of resetting it to DockRight. A value outside these five
        ' cases leaves the dock controls untouched.
        objApplyMode = AppContext.DockHideMode

        Select Case objApplyMode
            Case AppContext.DockPosition.DockLeft
                DockHideModeLabel.Text = "Dock To Left"
                DockAndHideRadio.Checked = True
                DockLeftButton.BackColor = Color.DarkGray
            Case AppContext.DockPosition.DockRight
                DockHideModeLabel.Text = "Dock To Right"
                DockAndHideRadio.Checked = True
                DockRightButton.BackColor = Color.DarkGray
            Case AppContext.DockPosition.DockTop
                DockHideModeLabel.Text = "Dock To Top"
                DockAndHideRadio.Checked = True
                DockTopButton.BackColor = Color.DarkGray
            Case AppContext.DockPosition.DockBottom
                DockHideModeLabel.Text = "Dock To Bottom"
                DockAndHideRadio.Checked = True
                DockBottomButton.BackColor = Color.DarkGray
            Case AppContext.DockPosition.DockNone
                SystemTrayRadio.Checked = True
                DockTopButton.Enabled = False
                DockRightButton.Enabled = False
                DockBottomButton.Enabled = False
                DockLeftButton.Enabled = False
                DockHideModeLabel.Text = "Normal Window"
                DockHideModeLabel.ForeColor = Color.DarkGray
        End Select

        AutoShowTaskbarCheck.Checked = AppContext.AutoShowWhenTaskbarClicked


        Dim qrySavedCategories As New DataSet
        ' If GetDS returns False, the combo stays empty and its Text is not set; objCategory still
        ' equals the current default, so Save leaves the category alone.
        If AppContext.Database.GetDS(qrySavedCategories, "SavedListOfCategories", "CategoryName") Then
            For Each categoryRow As DataRow In qrySavedCategories.Tables(0).Rows
                Dim userCategory As String = String.Empty
                userCategory = CStr(categoryRow("CategoryName"))
                DefaultCategoryCombo.Items.Add(userCategory)
            Next
        End If

        If DefaultCategoryCombo.Items.Count > 0 Then
            DefaultCategoryCombo.Text = AppContext.DefaultCategory
        End If

        ' From here on, control changes count as user edits.
        SuppressEventMethods = False

    End Sub

    Private Sub frmOptions_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including those triggered by Save and Cancel, so the dialog reopens
        ' where it was left.
        TopSetting.Save(Me.Top, True)
        LeftSetting.Save(Me.Left, True)
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveButton.Click
        ' The size settings are persisted directly without raising ApplyButtonPreferences, so the
        ' event reaches a subscriber only through Apply or Cancel.
        DefaultSettings.ButtonWidthSetting.Save(ButtonWidthInput.Value, True)
        DefaultSettings.ButtonHeightSetting.Save(ButtonHeightInput.Value, True)

        DefaultSettings.AutoSizeSetting.Save(AutoSizeRadio.Checked, True)
        DefaultSettings.AutoScrollSetting.Save(AutoScrollCheck.Checked, True)

        ' Only a changed mode is committed, persisted and reapplied to the main window;
        ' PanelCollapser is shown after a change and hidden otherwise.
        If objApplyMode <> AppContext.DockHideMode Then

            AppContext.DockHideMode = objApplyMode
            DefaultSettings.DockHideModeSetting.Save(AppContext.DockHideMode, True)
            AppInfo.MainWindow.ApplyDockHideMode()
            AppInfo.MainWindow.PanelCollapser.Visible = True
        Else
            AppInfo.MainWindow.PanelCollapser.Visible = False
        End If

        ' Compared against AppContext first, so an unchanged value causes no write.
        If AutoShowTaskbarCheck.Checked <> AppContext.AutoShowWhenTaskbarClicked Then
            AppContext.AutoShowWhenTaskbarClicked = AutoShowTaskbarCheck.Checked
            DefaultSettings.AutoShowSetting.Save(AppContext.AutoShowWhenTaskbarClicked, True)
        End If

        If Not objCategory = AppContext.DefaultCategory Then
            AppContext.DefaultCategory = objCategory
            DefaultSettings.DefaultCategorySetting.Save(AppContext.DefaultCategory, True)
        End If

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        ' Reverts any preview to the Load-time snapshot, whether or not Apply was ever clicked.
        ' The pending dock mode and category need no undo because only Save commits them.
        RaiseEvent ApplyButtonPreferences(objw, objh, objAutoSize, objAutoScroll)
        Me.Close()
    End Sub

    Private Sub numBtnWidth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonWidthInput.ValueChanged
        ' The preview follows the input immediately, but ApplyButton appears only for edits made
        ' after Load.
        SampleButton.Width = CType(ButtonWidthInput.Value, Integer)
        If SuppressEventMethods = False Then
            ApplyButton.Visible = True
        End If
    End Sub

    Private Sub numBtnHeight_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonHeightInput.ValueChanged
        SampleButton.Height = CType(ButtonHeightInput.Value, Integer)

        If SuppressEventMethods = False Then
            ApplyButton.Visible = True
        End If

    End Sub

    Private Sub txtSampleButtonText_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SampleButtonTextBox.TextChanged
        ' Only the preview is affected; the sample text is never persisted.
        SampleButton.Text = SampleButtonTextBox.Text
    End Sub


    ''' <summary>
    ''' Switching radios raises CheckedChanged on both, so each handler acts only for the radio that
    ''' became checked. Turning auto-size off restores the numeric size, which auto-sizing may have
    ''' altered.
    ''' </summary>
    Private Sub radUniform_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UniformSizeRadio.CheckedChanged
        If UniformSizeRadio.Checked Then
            SampleButton.AutoSize = False
            SampleButton.AutoSizeMode = AutoSizeMode.GrowOnly
            SampleButton.Width = CType(ButtonWidthInput.Value, Integer)
            SampleButton.Height = CType(ButtonHeightInput.Value, Integer)

            If SuppressEventMethods = False Then
                ApplyButton.Visible = True
            End If
        End If
    End Sub

    Private Sub radAutosize_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles AutoSizeRadio.CheckedChanged
        If AutoSizeRadio.Checked Then
            SampleButton.AutoSize = True
            SampleButton.AutoSizeMode = AutoSizeMode.GrowAndShrink

            If SuppressEventMethods = False Then
                ApplyButton.Visible = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing is persisted here. The button hides itself until the next edit reveals it again.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ApplyButton.Click
        RaiseEvent ApplyButtonPreferences(CType(ButtonWidthInput.Value, Integer), CType(ButtonHeightInput.Value, Integer), AutoSizeRadio.Checked, AutoScrollCheck.Checked)
        ApplyButton.Visible = False
    End Sub

    Private Sub chkAutoScroll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoScrollCheck.CheckedChanged
        If SuppressEventMethods = False Then
            ApplyButton.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Sets only the pending mode. Resetting UseVisualStyleBackColor on the other three buttons
    ''' clears their DarkGray highlight, so exactly one button stays marked. Save commits the
    ''' choice.
    ''' </summary>
    Private Sub btnDockLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DockLeftButton.Click
        DockHideModeLabel.Text = "Dock To Left"
        objApplyMode = AppContext.DockPosition.DockLeft
        DockLeftButton.BackColor = Color.DarkGray
        DockRightButton.UseVisualStyleBackColor = True
        DockTopButton.UseVisualStyleBackColor = True
        DockBottomButton.UseVisualStyleBackColor = True
    End Sub

    Private Sub btnDockRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DockRightButton.Click
        DockHideModeLabel.Text = "Dock To Right"
        objApplyMode = AppContext.DockPosition.DockRight
        DockRightButton.BackColor = Color.DarkGray
        DockLeftButton.UseVisualStyleBackColor = True
        DockTopButton.UseVisualStyleBackColor = True
        DockBottomButton.UseVisualStyleBackColor = True
    End Sub

    Private Sub btnDockTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DockTopButton.Click
        DockHideModeLabel.Text = "Dock To Top"
        objApplyMode = AppContext.DockPosition.DockTop
        DockTopButton.BackColor = Color.DarkGray
        DockLeftButton.UseVisualStyleBackColor = True
        DockRightButton.UseVisualStyleBackColor = True
        DockBottomButton.UseVisualStyleBackColor = True
    End Sub

    Private Sub btnDockBottom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DockBottomButton.Click
        DockHideModeLabel.Text = "Dock To Bottom"
        objApplyMode = AppContext.DockPosition.DockBottom
        DockBottomButton.BackColor = Color.DarkGray
        DockRightButton.UseVisualStyleBackColor = True
        DockTopButton.UseVisualStyleBackColor = True
        DockLeftButton.UseVisualStyleBackColor = True
    End Sub

    ''' <summary>
    ''' Checking the radio always resets the pending mode to DockRight, whatever was chosen before.
    ''' Unchecking sets DockNone and disables the dock and auto-show controls.
    ''' </summary>
    Private Sub radDockAndHide_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DockAndHideRadio.CheckedChanged
        If SuppressEventMethods Then
            Exit Sub
        End If

        If DockAndHideRadio.Checked Then
            DockTopButton.Enabled = True
            DockRightButton.Enabled = True
            DockBottomButton.Enabled = True
            DockLeftButton.Enabled = True
            DockHideModeLabel.ForeColor = Color.Black
            DockHideModeLabel.Text = "Dock To Right"
            objApplyMode = AppContext.DockPosition.DockRight
            AutoShowTaskbarCheck.Enabled = True
        Else
            DockTopButton.Enabled = False
            DockRightButton.Enabled = False
            DockBottomButton.Enabled = False
            DockLeftButton.Enabled = False
            DockTopButton.UseVisualStyleBackColor = True
            DockRightButton.UseVisualStyleBackColor = True
            DockBottomButton.UseVisualStyleBackColor = True
            DockLeftButton.UseVisualStyleBackColor = True
            DockHideModeLabel.ForeColor = Color.DarkGray
            DockHideModeLabel.Text = "Normal Window"
            AutoShowTaskbarCheck.Enabled = False
            objApplyMode = AppContext.DockPosition.DockNone

            ' Unlike the other choices, hiding the docked form happens immediately, before Save
            ' and even if the dialog is later cancelled.
            If AppInfo.MainWindow.DockedForm.Visible Then
                AppInfo.MainWindow.DockedForm.Hide()
            End If
        End If
    End Sub

    Private Sub cboDefaultQuickAddCategory_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultCategoryCombo.SelectedIndexChanged
        ' Only this selection updates objCategory; typing in the combo's text area does not.
        objCategory = CStr(DefaultCategoryCombo.SelectedItem)
    End Sub
End Class
