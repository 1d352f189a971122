Partial Class Configure
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel7.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel7.Controls.Add(Me.Label41, 0, 0)
        Me.TableLayoutPanel7.Controls.Add(Me.txtSlide_Inner_Label, 1, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.Label42, 0, 1)
        Me.TableLayoutPanel7.Controls.Add(Me.txtSlide_Outer_Label, 1, 0)
        Me.TableLayoutPanel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel7.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel7.Name = "TableLayoutPanel7"
        Me.TableLayoutPanel7.RowCount = 2
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel7.Size = New System.Drawing.Size(354, 83)
        Me.TableLayoutPanel7.TabIndex = 22
        '
        'Label41
        '
        Me.Label41.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(55, 12)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(48, 17)
        Me.Label41.TabIndex = 21
        Me.Label41.Text = "Outer:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSlide_Inner_Label
        '
        Me.txtSlide_Inner_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSlide_Inner_Label.Location = New System.Drawing.Point(109, 50)
        Me.txtSlide_Inner_Label.Name = "txtSlide_Inner_Label"
        Me.txtSlide_Inner_Label.Size = New System.Drawing.Size(242, 23)
        Me.txtSlide_Inner_Label.TabIndex = 13
        '
        'Label42
        '
        Me.Label42.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(59, 53)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(44, 17)
        Me.Label42.TabIndex = 19
        Me.Label42.Text = "Inner:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSlide_Outer_Label
        '
        Me.txtSlide_Outer_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSlide_Outer_Label.Location = New System.Drawing.Point(109, 9)
        Me.txtSlide_Outer_Label.Name = "txtSlide_Outer_Label"
        Me.txtSlide_Outer_Label.Size = New System.Drawing.Size(242, 23)
        Me.txtSlide_Outer_Label.TabIndex = 12
        '
        'tabPgUserPref
        '
        Me.tabPgUserPref.BackColor = System.Drawing.SystemColors.Control
        Me.tabPgUserPref.Controls.Add(Me.gbAppearance)
        Me.tabPgUserPref.Controls.Add(Me.GroupBox12)
        Me.tabPgUserPref.Controls.Add(Me.GroupBox10)
        Me.tabPgUserPref.Controls.Add(Me.GroupBox8)
        Me.tabPgUserPref.Location = New System.Drawing.Point(4, 25)
        Me.tabPgUserPref.Name = "tabPgUserPref"
        Me.tabPgUserPref.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPgUserPref.Size = New System.Drawing.Size(740, 390)
        Me.tabPgUserPref.TabIndex = 1
        Me.tabPgUserPref.Text = "User Preferences"
        '
        'gbAppearance
        '
        Me.gbAppearance.Controls.Add(Me.TableLayoutPanel1)
        Me.gbAppearance.Location = New System.Drawing.Point(376, 13)
        Me.gbAppearance.Name = "gbAppearance"
        Me.gbAppearance.Size = New System.Drawing.Size(359, 205)
        Me.gbAppearance.TabIndex = 27
        Me.gbAppearance.TabStop = False
        Me.gbAppearance.Text = "Appearance"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 32.29462!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 67.70538!))
        Me.TableLayoutPanel1.Controls.Add(Me.rbWinFixed, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.rbWinFullScreen, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cbKeepOnTop, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.cb_Language, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.rbWinNormal, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Language_lbl, 0, 4)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(353, 183)
        Me.TableLayoutPanel1.TabIndex = 26
        '
        'rbWinFixed
        '
        Me.rbWinFixed.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbWinFixed.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.rbWinFixed, 2)
        Me.rbWinFixed.Location = New System.Drawing.Point(3, 79)
        Me.rbWinFixed.Name = "rbWinFixed"
        Me.rbWinFixed.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rbWinFixed.Size = New System.Drawing.Size(215, 21)
        Me.rbWinFixed.TabIndex = 28
        Me.rbWinFixed.TabStop = True
        Me.rbWinFixed.Text = "Fixed Size/Position (Current)"
        Me.rbWinFixed.UseVisualStyleBackColor = True
        '
        'rbWinFullScreen
        '
        Me.rbWinFullScreen.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbWinFullScreen.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.rbWinFullScreen, 2)
        Me.rbWinFullScreen.Location = New System.Drawing.Point(3, 43)
        Me.rbWinFullScreen.Name = "rbWinFullScreen"
        Me.rbWinFullScreen.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rbWinFullScreen.Size = New System.Drawing.Size(107, 21)
        Me.rbWinFullScreen.TabIndex = 27
        Me.rbWinFullScreen.TabStop = True
        Me.rbWinFullScreen.Text = "Full Screen"
        Me.rbWinFullScreen.UseVisualStyleBackColor = True
        '
        'cbKeepOnTop
        '
        Me.cbKeepOnTop.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cbKeepOnTop.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.cbKeepOnTop, 2)
        Me.cbKeepOnTop.Location = New System.Drawing.Point(3, 115)
        Me.cbKeepOnTop.Name = "cbKeepOnTop"
        Me.cbKeepOnTop.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.cbKeepOnTop.Size = New System.Drawing.Size(119, 21)
        Me.cbKeepOnTop.TabIndex = 22
        Me.cbKeepOnTop.Text = "Keep on Top"
        Me.cbKeepOnTop.UseVisualStyleBackColor = True
        '
        'cb_Language
        '
        Me.cb_Language.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.cb_Language.FormattingEnabled = True
        Me.cb_Language.Items.AddRange(New Object() {"English", "Espanol", "中文（简体）"})
        Me.cb_Language.Location = New System.Drawing.Point(117, 153)
        Me.cb_Language.Name = "cb_Language"
        Me.cb_Language.Size = New System.Drawing.Size(149, 24)
        Me.cb_Language.TabIndex = 24
        '
        'rbWinNormal
        '
        Me.rbWinNormal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbWinNormal.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.rbWinNormal, 2)
        Me.rbWinNormal.Location = New System.Drawing.Point(3, 7)
        Me.rbWinNormal.Name = "rbWinNormal"
        Me.rbWinNormal.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rbWinNormal.Size = New System.Drawing.Size(134, 21)
        Me.rbWinNormal.TabIndex = 26
        Me.rbWinNormal.TabStop = True
        Me.rbWinNormal.Text = "Normal Window"
        Me.rbWinNormal.UseVisualStyleBackColor = True
        '
        'Language_lbl
        '
        Me.Language_lbl.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Language_lbl.AutoSize = True
        Me.Language_lbl.Location = New System.Drawing.Point(35, 155)
        Me.Language_lbl.Name = "Language_lbl"
        Me.Language_lbl.Size = New System.Drawing.Size(76, 17)
        Me.Language_lbl.TabIndex = 25
        Me.Language_lbl.Text = "Language:"
        Me.Language_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupBox12.Location = New System.Drawing.Point(8, 13)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(360, 205)
        Me.GroupBox12.TabIndex = 26
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Text = "Features"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 3
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.chkSerialJob, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.chkDataLogging, 0, 3)
        Me.TableLayoutPanel3.Controls.Add(Me.chkEnableVirtualKeypad, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.chkExternalJob, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.txtLogoutMinutes, 1, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label63, 2, 4)
        Me.TableLayoutPanel3.Controls.Add(Me.Label61, 0, 4)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 5
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(354, 183)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'chkSerialJob
        '
        Me.chkSerialJob.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkSerialJob.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.chkSerialJob, 3)
        Me.chkSerialJob.Location = New System.Drawing.Point(3, 79)
        Me.chkSerialJob.Name = "chkSerialJob"
        Me.chkSerialJob.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkSerialJob.Size = New System.Drawing.Size(136, 21)
        Me.chkSerialJob.TabIndex = 21
        Me.chkSerialJob.Text = "Serial Job Load"
        Me.chkSerialJob.UseVisualStyleBackColor = True
        '
        'chkDataLogging
        '
        Me.chkDataLogging.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkDataLogging.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.chkDataLogging, 3)
        Me.chkDataLogging.Location = New System.Drawing.Point(3, 115)
        Me.chkDataLogging.Name = "chkDataLogging"
        Me.chkDataLogging.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkDataLogging.Size = New System.Drawing.Size(190, 21)
        Me.chkDataLogging.TabIndex = 19
        Me.chkDataLogging.Text = "Data and Alarm Logging"
        Me.chkDataLogging.UseVisualStyleBackColor = True
        '
        'chkEnableVirtualKeypad
        '
        Me.chkEnableVirtualKeypad.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkEnableVirtualKeypad.AutoSize = True
        Me.chkEnableVirtualKeypad.BackColor = System.Drawing.SystemColors.Control
        Me.TableLayoutPanel3.SetColumnSpan(Me.chkEnableVirtualKeypad, 3)
        Me.chkEnableVirtualKeypad.Location = New System.Drawing.Point(3, 7)
        Me.chkEnableVirtualKeypad.Name = "chkEnableVirtualKeypad"
        Me.chkEnableVirtualKeypad.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkEnableVirtualKeypad.Size = New System.Drawing.Size(129, 21)
        Me.chkEnableVirtualKeypad.TabIndex = 14
        Me.chkEnableVirtualKeypad.Text = "Virtual Keypad"
        Me.chkEnableVirtualKeypad.UseVisualStyleBackColor = False
        '
        'chkExternalJob
        '
        Me.chkExternalJob.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkExternalJob.AutoSize = True
        Me.TableLayoutPanel3.SetColumnSpan(Me.chkExternalJob, 3)
        Me.chkExternalJob.Location = New System.Drawing.Point(3, 43)
        Me.chkExternalJob.Name = "chkExternalJob"
        Me.chkExternalJob.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkExternalJob.Size = New System.Drawing.Size(264, 21)
        Me.chkExternalJob.TabIndex = 18
        Me.chkExternalJob.Text = "External Job And Data Management"
        Me.chkExternalJob.UseVisualStyleBackColor = True
        '
        'txtLogoutMinutes
        '
        Me.txtLogoutMinutes.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLogoutMinutes.Location = New System.Drawing.Point(109, 152)
        Me.txtLogoutMinutes.Name = "txtLogoutMinutes"
        Me.txtLogoutMinutes.Size = New System.Drawing.Size(47, 23)
        Me.txtLogoutMinutes.TabIndex = 23
        Me.txtLogoutMinutes.Text = "5"
        Me.txtLogoutMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label63
        '
        Me.Label63.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(162, 155)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(148, 17)
        Me.Label63.TabIndex = 24
        Me.Label63.Text = "minutes (0 = disabled)"
        '
        'Label61
        '
        Me.Label61.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(14, 155)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(89, 17)
        Me.Label61.TabIndex = 22
        Me.Label61.Text = "Logout after "
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox10.Location = New System.Drawing.Point(376, 224)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(360, 158)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Permissions"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 1
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.chkSetupDataEntry, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.chkExitWoutPwd, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.chkOperatorResetAlarms, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.chkResetAlarmsPass, 0, 2)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 4
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(354, 136)
        Me.TableLayoutPanel4.TabIndex = 21
        '
        'chkSetupDataEntry
        '
        Me.chkSetupDataEntry.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkSetupDataEntry.AutoSize = True
        Me.chkSetupDataEntry.Location = New System.Drawing.Point(3, 6)
        Me.chkSetupDataEntry.Name = "chkSetupDataEntry"
        Me.chkSetupDataEntry.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkSetupDataEntry.Size = New System.Drawing.Size(213, 21)
        Me.chkSetupDataEntry.TabIndex = 15
        Me.chkSetupDataEntry.Text = "Setup Personnel Data Entry"
        Me.chkSetupDataEntry.UseVisualStyleBackColor = True
        '
        'chkExitWoutPwd
        '
        Me.chkExitWoutPwd.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkExitWoutPwd.AutoSize = True
        Me.chkExitWoutPwd.Location = New System.Drawing.Point(3, 108)
        Me.chkExitWoutPwd.Name = "chkExitWoutPwd"
        Me.chkExitWoutPwd.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkExitWoutPwd.Size = New System.Drawing.Size(224, 21)
        Me.chkExitWoutPwd.TabIndex = 20
        Me.chkExitWoutPwd.Text = "Enable Exit Without Password"
        Me.chkExitWoutPwd.UseVisualStyleBackColor = True
        '
        'chkOperatorResetAlarms
        '
        Me.chkOperatorResetAlarms.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkOperatorResetAlarms.AutoSize = True
        Me.chkOperatorResetAlarms.Location = New System.Drawing.Point(3, 40)
        Me.chkOperatorResetAlarms.Name = "chkOperatorResetAlarms"
        Me.chkOperatorResetAlarms.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkOperatorResetAlarms.Size = New System.Drawing.Size(250, 21)
        Me.chkOperatorResetAlarms.TabIndex = 16
        Me.chkOperatorResetAlarms.Text = "Operator Personnel Reset Alarms"
        Me.chkOperatorResetAlarms.UseVisualStyleBackColor = True
        '
        'chkResetAlarmsPass
        '
        Me.chkResetAlarmsPass.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkResetAlarmsPass.AutoSize = True
        Me.chkResetAlarmsPass.Location = New System.Drawing.Point(3, 74)
        Me.chkResetAlarmsPass.Name = "chkResetAlarmsPass"
        Me.chkResetAlarmsPass.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkResetAlarmsPass.Size = New System.Drawing.Size(238, 21)
        Me.chkResetAlarmsPass.TabIndex = 17
        Me.chkResetAlarmsPass.Text = "Reset Alarms Without Password"
        Me.chkResetAlarmsPass.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox8.Location = New System.Drawing.Point(8, 224)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(360, 158)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Signature Analysis"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.chkSetpointMarkers, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.chkSaveHardhit, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.chkSignatureAnalysis, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 4
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(354, 136)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'chkSetpointMarkers
        '
        Me.chkSetpointMarkers.AutoSize = True
        Me.chkSetpointMarkers.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkSetpointMarkers.Location = New System.Drawing.Point(3, 71)
        Me.chkSetpointMarkers.Name = "chkSetpointMarkers"
        Me.chkSetpointMarkers.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkSetpointMarkers.Size = New System.Drawing.Size(249, 28)
        Me.chkSetpointMarkers.TabIndex = 23
        Me.chkSetpointMarkers.Text = "Show Setpoint Markers On Graph"
        Me.chkSetpointMarkers.UseVisualStyleBackColor = True
        '
        'chkSaveHardhit
        '
        Me.chkSaveHardhit.AutoSize = True
        Me.chkSaveHardhit.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkSaveHardhit.Location = New System.Drawing.Point(3, 3)
        Me.chkSaveHardhit.Name = "chkSaveHardhit"
        Me.chkSaveHardhit.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkSaveHardhit.Size = New System.Drawing.Size(187, 28)
        Me.chkSaveHardhit.TabIndex = 21
        Me.chkSaveHardhit.Text = "Automatic HardHit Save"
        Me.chkSaveHardhit.UseVisualStyleBackColor = True
        '
        'chkSignatureAnalysis
        '
        Me.chkSignatureAnalysis.AutoSize = True
        Me.chkSignatureAnalysis.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkSignatureAnalysis.Location = New System.Drawing.Point(3, 37)
        Me.chkSignatureAnalysis.Name = "chkSignatureAnalysis"
        Me.chkSignatureAnalysis.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkSignatureAnalysis.Size = New System.Drawing.Size(200, 28)
        Me.chkSignatureAnalysis.TabIndex = 22
        Me.chkSignatureAnalysis.Text = "Automatic Signature Save"
        Me.chkSignatureAnalysis.UseVisualStyleBackColor = True
        '
        'tabPgExtApp
        '
        Me.tabPgExtApp.BackColor = System.Drawing.SystemColors.Control
        Me.tabPgExtApp.Controls.Add(Me.GroupBox15)
        Me.tabPgExtApp.Location = New System.Drawing.Point(4, 25)
        Me.tabPgExtApp.Name = "tabPgExtApp"
        Me.tabPgExtApp.Size = New System.Drawing.Size(740, 390)
        Me.tabPgExtApp.TabIndex = 2
        Me.tabPgExtApp.Text = "External App"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.TableLayoutPanel8)
        Me.GroupBox15.Location = New System.Drawing.Point(10, 11)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(721, 220)
        Me.GroupBox15.TabIndex = 4
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "External Application Hotkey"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 4
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.chkExternalApp, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.btnBrowseAppPath, 3, 4)
        Me.TableLayoutPanel8.Controls.Add(Me.txtService, 1, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.txtMaximizerApp, 1, 4)
        Me.TableLayoutPanel8.Controls.Add(Me.Label2, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.txtServiceName, 1, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.Label4, 0, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.Label3, 0, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.txtMaximizerLabel, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.Label1, 0, 4)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 5
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(715, 198)
        Me.TableLayoutPanel8.TabIndex = 30
        '
        'chkExternalApp
        '
        Me.chkExternalApp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkExternalApp.AutoSize = True
        Me.TableLayoutPanel8.SetColumnSpan(Me.chkExternalApp, 2)
        Me.chkExternalApp.Location = New System.Drawing.Point(3, 9)
        Me.chkExternalApp.Name = "chkExternalApp"
        Me.chkExternalApp.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkExternalApp.Size = New System.Drawing.Size(146, 21)
        Me.chkExternalApp.TabIndex = 24
        Me.chkExternalApp.Text = "Use External App"
        Me.chkExternalApp.UseVisualStyleBackColor = True
        '
        'btnBrowseAppPath
        '
        Me.btnBrowseAppPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseAppPath.AutoSize = True
        Me.btnBrowseAppPath.Location = New System.Drawing.Point(610, 162)
        Me.btnBrowseAppPath.Name = "btnBrowseAppPath"
        Me.btnBrowseAppPath.Size = New System.Drawing.Size(102, 30)
        Me.btnBrowseAppPath.TabIndex = 29
        Me.btnBrowseAppPath.Text = "Browse"
        Me.btnBrowseAppPath.UseVisualStyleBackColor = True
        '
        'txtService
        '
        Me.txtService.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtService.Location = New System.Drawing.Point(146, 125)
        Me.txtService.Name = "txtService"
        Me.txtService.Size = New System.Drawing.Size(172, 23)
        Me.txtService.TabIndex = 27
        '
        'txtMaximizerApp
        '
        Me.txtMaximizerApp.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel8.SetColumnSpan(Me.txtMaximizerApp, 2)
        Me.txtMaximizerApp.Location = New System.Drawing.Point(146, 165)
        Me.txtMaximizerApp.Name = "txtMaximizerApp"
        Me.txtMaximizerApp.Size = New System.Drawing.Size(458, 23)
        Me.txtMaximizerApp.TabIndex = 28
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Button Label:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtServiceName
        '
        Me.txtServiceName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtServiceName.Location = New System.Drawing.Point(146, 86)
        Me.txtServiceName.Name = "txtServiceName"
        Me.txtServiceName.Size = New System.Drawing.Size(172, 23)
        Me.txtServiceName.TabIndex = 26
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 128)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 17)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "Service Name:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(62, 89)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 17)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "App Name:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMaximizerLabel
        '
        Me.txtMaximizerLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaximizerLabel.Location = New System.Drawing.Point(146, 47)
        Me.txtMaximizerLabel.Name = "txtMaximizerLabel"
        Me.txtMaximizerLabel.Size = New System.Drawing.Size(172, 23)
        Me.txtMaximizerLabel.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 168)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Application Path:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage6.Controls.Add(Me.cbLogin)
        Me.TabPage6.Controls.Add(Me.Label39)
        Me.TabPage6.Controls.Add(Me.Label38)
        Me.TabPage6.Controls.Add(Me.cbSave)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(740, 390)
        Me.TabPage6.TabIndex = 3
        Me.TabPage6.Text = "Job Settings"
        '
        'cbLogin
        '
        Me.cbLogin.FormattingEnabled = True
        Me.cbLogin.Items.AddRange(New Object() {"No Login Required", "Operator", "Setup", "Master"})
        Me.cbLogin.Location = New System.Drawing.Point(58, 47)
        Me.cbLogin.Name = "cbLogin"
        Me.cbLogin.Size = New System.Drawing.Size(135, 24)
        Me.cbLogin.TabIndex = 25
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(7, 51)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(44, 16)
        Me.Label39.TabIndex = 28
        Me.Label39.Text = "Level:"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(7, 17)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(43, 16)
        Me.Label38.TabIndex = 27
        Me.Label38.Text = "Save:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbSave
        '
        Me.cbSave.FormattingEnabled = True
        Me.cbSave.Items.AddRange(New Object() {"Never", "Prompt", "Always"})
        Me.cbSave.Location = New System.Drawing.Point(58, 13)
        Me.cbSave.Name = "cbSave"
        Me.cbSave.Size = New System.Drawing.Size(90, 24)
        Me.cbSave.TabIndex = 26
        '
        'grpCalibration
        '
        Me.grpCalibration.Controls.Add(Me.MyGroupBox2)
        Me.grpCalibration.Controls.Add(Me.Panel1)
        Me.grpCalibration.Controls.Add(Me.MyGroupBox4)
        Me.grpCalibration.Controls.Add(Me.MyGroupBox1)
        Me.grpCalibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCalibration.Location = New System.Drawing.Point(12, 1)
        Me.grpCalibration.Name = "grpCalibration"
        Me.grpCalibration.Size = New System.Drawing.Size(769, 475)
        Me.grpCalibration.TabIndex = 30
        Me.grpCalibration.TabStop = False
        Me.grpCalibration.Text = "Calibration"
        '
        'MyGroupBox2
        '
        Me.MyGroupBox2.ActualBackColor = System.Drawing.Color.Gainsboro
        Me.MyGroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.MyGroupBox2.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyGroupBox2.Controls.Add(Me.TextBox2)
        Me.MyGroupBox2.Controls.Add(Me.btnAutozero)
        Me.MyGroupBox2.Location = New System.Drawing.Point(639, 311)
        Me.MyGroupBox2.Name = "MyGroupBox2"
        Me.MyGroupBox2.Size = New System.Drawing.Size(118, 158)
        Me.MyGroupBox2.TabIndex = 58
        Me.MyGroupBox2.TabStop = False
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(9, 64)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(99, 85)
        Me.TextBox2.TabIndex = 3
        Me.TextBox2.TabStop = False
        Me.TextBox2.Text = "Adjust outputs to 0VDC then click if Balance is not zero."
        '
        'btnAutozero
        '
        Me.btnAutozero.AutoEllipsis = True
        Me.btnAutozero.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAutozero.Enabled = False
        Me.btnAutozero.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAutozero.Location = New System.Drawing.Point(9, 10)
        Me.btnAutozero.Name = "btnAutozero"
        Me.btnAutozero.Size = New System.Drawing.Size(100, 46)
        Me.btnAutozero.TabIndex = 2
        Me.btnAutozero.Text = "Zero the Balance"
        Me.btnAutozero.UseCompatibleTextRendering = True
        Me.btnAutozero.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.Control
        Me.Panel1.Controls.Add(Me.GRP_STI)
        Me.Panel1.Controls.Add(Me.tbCalNewGainHeading)
        Me.Panel1.Controls.Add(Me.tbCalGainHeading)
        Me.Panel1.Controls.Add(Me.tbCalLoadCellHeading)
        Me.Panel1.Controls.Add(Me.tbCalTonHeading)
        Me.Panel1.Controls.Add(Me.grpCal_Outer)
        Me.Panel1.Controls.Add(Me.grpCal_Inner)
        Me.Panel1.Location = New System.Drawing.Point(17, 18)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(612, 451)
        Me.Panel1.TabIndex = 56
        '
        'GRP_STI
        '
        Me.GRP_STI.Controls.Add(Me.Cancel_STI)
        Me.GRP_STI.Controls.Add(Me.lbl_STI)
        Me.GRP_STI.Controls.Add(Me.Apply_STI)
        Me.GRP_STI.Controls.Add(Me.STItxt)
        Me.GRP_STI.Location = New System.Drawing.Point(5, 389)
        Me.GRP_STI.Name = "GRP_STI"
        Me.GRP_STI.Size = New System.Drawing.Size(600, 57)
        Me.GRP_STI.TabIndex = 58
        Me.GRP_STI.TabStop = False
        Me.GRP_STI.Text = "STI"
        '
        'Cancel_STI
        '
        Me.Cancel_STI.AutoEllipsis = True
        Me.Cancel_STI.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Cancel_STI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_STI.Location = New System.Drawing.Point(365, 18)
        Me.Cancel_STI.Name = "Cancel_STI"
        Me.Cancel_STI.Size = New System.Drawing.Size(100, 30)
        Me.Cancel_STI.TabIndex = 59
        Me.Cancel_STI.Text = "Cancel STI"
        Me.Cancel_STI.UseCompatibleTextRendering = True
        Me.Cancel_STI.UseVisualStyleBackColor = False
        '
        'lbl_STI
        '
        Me.lbl_STI.Location = New System.Drawing.Point(5, 19)
        Me.lbl_STI.Name = "lbl_STI"
        Me.lbl_STI.Size = New System.Drawing.Size(110, 30)
        Me.lbl_STI.TabIndex = 58
        Me.lbl_STI.Text = "STI Value"
        Me.lbl_STI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Apply_STI
        '
        Me.Apply_STI.AutoEllipsis = True
        Me.Apply_STI.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Apply_STI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Apply_STI.Location = New System.Drawing.Point(245, 18)
        Me.Apply_STI.Name = "Apply_STI"
        Me.Apply_STI.Size = New System.Drawing.Size(100, 30)
        Me.Apply_STI.TabIndex = 57
        Me.Apply_STI.Text = "Apply STI"
        Me.Apply_STI.UseCompatibleTextRendering = True
        Me.Apply_STI.UseVisualStyleBackColor = False
        '
        'STItxt
        '
        Me.STItxt.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.STItxt.Location = New System.Drawing.Point(125, 18)
        Me.STItxt.Name = "STItxt"
        Me.STItxt.Size = New System.Drawing.Size(110, 30)
        Me.STItxt.TabIndex = 56
        Me.STItxt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbCalNewGainHeading
        '
        Me.tbCalNewGainHeading.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbCalNewGainHeading.Location = New System.Drawing.Point(491, 3)
        Me.tbCalNewGainHeading.Multiline = True
        Me.tbCalNewGainHeading.Name = "tbCalNewGainHeading"
        Me.tbCalNewGainHeading.ReadOnly = True
        Me.tbCalNewGainHeading.Size = New System.Drawing.Size(110, 31)
        Me.tbCalNewGainHeading.TabIndex = 0
        Me.tbCalNewGainHeading.TabStop = False
        Me.tbCalNewGainHeading.Text = "Desired Gain"
        Me.tbCalNewGainHeading.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbCalGainHeading
        '
        Me.tbCalGainHeading.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbCalGainHeading.Location = New System.Drawing.Point(370, 3)
        Me.tbCalGainHeading.Multiline = True
        Me.tbCalGainHeading.Name = "tbCalGainHeading"
        Me.tbCalGainHeading.ReadOnly = True
        Me.tbCalGainHeading.Size = New System.Drawing.Size(110, 31)
        Me.tbCalGainHeading.TabIndex = 0
        Me.tbCalGainHeading.TabStop = False
        Me.tbCalGainHeading.Text = "Balance / Gain"
        Me.tbCalGainHeading.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbCalLoadCellHeading
        '
        Me.tbCalLoadCellHeading.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbCalLoadCellHeading.Location = New System.Drawing.Point(250, 3)
        Me.tbCalLoadCellHeading.Multiline = True
        Me.tbCalLoadCellHeading.Name = "tbCalLoadCellHeading"
        Me.tbCalLoadCellHeading.ReadOnly = True
        Me.tbCalLoadCellHeading.Size = New System.Drawing.Size(110, 31)
        Me.tbCalLoadCellHeading.TabIndex = 0
        Me.tbCalLoadCellHeading.TabStop = False
        Me.tbCalLoadCellHeading.Text = "Load Cells"
        Me.tbCalLoadCellHeading.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tbCalTonHeading
        '
        Me.tbCalTonHeading.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbCalTonHeading.Location = New System.Drawing.Point(130, 3)
        Me.tbCalTonHeading.Multiline = True
        Me.tbCalTonHeading.Name = "tbCalTonHeading"
        Me.tbCalTonHeading.ReadOnly = True
        Me.tbCalTonHeading.Size = New System.Drawing.Size(110, 31)
        Me.tbCalTonHeading.TabIndex = 0
        Me.tbCalTonHeading.TabStop = False
        Me.tbCalTonHeading.Text = "Tonnage"
        Me.tbCalTonHeading.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grpCal_Outer
        '
        Me.grpCal_Outer.BackColor = System.Drawing.SystemColors.Control
        Me.grpCal_Outer.Controls.Add(Me.lblLR_Cal)
        Me.grpCal_Outer.Controls.Add(Me.txtRFtonnage)
        Me.grpCal_Outer.Controls.Add(Me.lblRF_Cal)
        Me.grpCal_Outer.Controls.Add(Me.txtLFtonnage)
        Me.grpCal_Outer.Controls.Add(Me.txtRFGain)
        Me.grpCal_Outer.Controls.Add(Me.txtRRtonnage)
        Me.grpCal_Outer.Controls.Add(Me.NewGainCh4)
        Me.grpCal_Outer.Controls.Add(Me.lblLF_Cal)
        Me.grpCal_Outer.Controls.Add(Me.txtLFGain)
        Me.grpCal_Outer.Controls.Add(Me.txtLRtonnage)
        Me.grpCal_Outer.Controls.Add(Me.NewGainCh1)
        Me.grpCal_Outer.Controls.Add(Me.lblRR_Cal)
        Me.grpCal_Outer.Controls.Add(Me.txtRRGain)
        Me.grpCal_Outer.Controls.Add(Me.txtLRLoad_Cell)
        Me.grpCal_Outer.Controls.Add(Me.NewGainCh3)
        Me.grpCal_Outer.Controls.Add(Me.txtRRLoad_Cell)
        Me.grpCal_Outer.Controls.Add(Me.txtLRGain)
        Me.grpCal_Outer.Controls.Add(Me.txtLFLoad_Cell)
        Me.grpCal_Outer.Controls.Add(Me.NewGainCh2)
        Me.grpCal_Outer.Controls.Add(Me.txtRFLoad_Cell)
        Me.grpCal_Outer.Location = New System.Drawing.Point(6, 27)
        Me.grpCal_Outer.Name = "grpCal_Outer"
        Me.grpCal_Outer.Size = New System.Drawing.Size(600, 181)
        Me.grpCal_Outer.TabIndex = 57
        Me.grpCal_Outer.TabStop = False
        Me.grpCal_Outer.Text = "Outer Slide"
        '
        'lblLR_Cal
        '
        Me.lblLR_Cal.Location = New System.Drawing.Point(5, 18)
        Me.lblLR_Cal.Name = "lblLR_Cal"
        Me.lblLR_Cal.Size = New System.Drawing.Size(110, 30)
        Me.lblLR_Cal.TabIndex = 3
        Me.lblLR_Cal.Text = "Channel 1"
        Me.lblLR_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRFtonnage
        '
        Me.txtRFtonnage.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFtonnage.Location = New System.Drawing.Point(124, 139)
        Me.txtRFtonnage.Name = "txtRFtonnage"
        Me.txtRFtonnage.ReadOnly = True
        Me.txtRFtonnage.Size = New System.Drawing.Size(110, 30)
        Me.txtRFtonnage.TabIndex = 0
        Me.txtRFtonnage.TabStop = False
        Me.txtRFtonnage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRF_Cal
        '
        Me.lblRF_Cal.Location = New System.Drawing.Point(5, 139)
        Me.lblRF_Cal.Name = "lblRF_Cal"
        Me.lblRF_Cal.Size = New System.Drawing.Size(110, 30)
        Me.lblRF_Cal.TabIndex = 9
        Me.lblRF_Cal.Text = "Channel 4"
        Me.lblRF_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLFtonnage
        '
        Me.txtLFtonnage.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLFtonnage.Location = New System.Drawing.Point(124, 98)
        Me.txtLFtonnage.Name = "txtLFtonnage"
        Me.txtLFtonnage.ReadOnly = True
        Me.txtLFtonnage.Size = New System.Drawing.Size(110, 30)
        Me.txtLFtonnage.TabIndex = 0
        Me.txtLFtonnage.TabStop = False
        Me.txtLFtonnage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRFGain
        '
        Me.txtRFGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFGain.Location = New System.Drawing.Point(364, 139)
        Me.txtRFGain.Name = "txtRFGain"
        Me.txtRFGain.ReadOnly = True
        Me.txtRFGain.Size = New System.Drawing.Size(110, 30)
        Me.txtRFGain.TabIndex = 0
        Me.txtRFGain.TabStop = False
        Me.txtRFGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRRtonnage
        '
        Me.txtRRtonnage.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRRtonnage.Location = New System.Drawing.Point(124, 58)
        Me.txtRRtonnage.Name = "txtRRtonnage"
        Me.txtRRtonnage.ReadOnly = True
        Me.txtRRtonnage.Size = New System.Drawing.Size(110, 30)
        Me.txtRRtonnage.TabIndex = 0
        Me.txtRRtonnage.TabStop = False
        Me.txtRRtonnage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NewGainCh4
        '
        Me.NewGainCh4.Enabled = False
        Me.NewGainCh4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewGainCh4.Location = New System.Drawing.Point(484, 139)
        Me.NewGainCh4.Name = "NewGainCh4"
        Me.NewGainCh4.Size = New System.Drawing.Size(110, 30)
        Me.NewGainCh4.TabIndex = 13
        Me.NewGainCh4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblLF_Cal
        '
        Me.lblLF_Cal.Location = New System.Drawing.Point(5, 98)
        Me.lblLF_Cal.Name = "lblLF_Cal"
        Me.lblLF_Cal.Size = New System.Drawing.Size(110, 30)
        Me.lblLF_Cal.TabIndex = 7
        Me.lblLF_Cal.Text = "Channel 3"
        Me.lblLF_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLFGain
        '
        Me.txtLFGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLFGain.Location = New System.Drawing.Point(364, 98)
        Me.txtLFGain.Name = "txtLFGain"
        Me.txtLFGain.ReadOnly = True
        Me.txtLFGain.Size = New System.Drawing.Size(110, 30)
        Me.txtLFGain.TabIndex = 0
        Me.txtLFGain.TabStop = False
        Me.txtLFGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLRtonnage
        '
        Me.txtLRtonnage.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLRtonnage.Location = New System.Drawing.Point(124, 18)
        Me.txtLRtonnage.Name = "txtLRtonnage"
        Me.txtLRtonnage.ReadOnly = True
        Me.txtLRtonnage.Size = New System.Drawing.Size(110, 30)
        Me.txtLRtonnage.TabIndex = 0
        Me.txtLRtonnage.TabStop = False
        Me.txtLRtonnage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NewGainCh1
        '
        Me.NewGainCh1.Enabled = False
        Me.NewGainCh1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    End Sub

End Class
