Partial Public Class Configure
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart2()
        '
        'Label36
        '
        Me.Label36.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(426, 99)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(39, 17)
        Me.Label36.TabIndex = 21
        Me.Label36.Text = "CH7:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label23
        '
        Me.Label23.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(66, 165)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(39, 17)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "CH4:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtChannel0_Label
        '
        Me.txtChannel0_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChannel0_Label.Location = New System.Drawing.Point(111, 32)
        Me.txtChannel0_Label.Name = "txtChannel0_Label"
        Me.txtChannel0_Label.Size = New System.Drawing.Size(246, 23)
        Me.txtChannel0_Label.TabIndex = 1
        '
        'txtChannel1_Label
        '
        Me.txtChannel1_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChannel1_Label.Location = New System.Drawing.Point(111, 64)
        Me.txtChannel1_Label.Name = "txtChannel1_Label"
        Me.txtChannel1_Label.Size = New System.Drawing.Size(246, 23)
        Me.txtChannel1_Label.TabIndex = 2
        '
        'txtChannel2_Label
        '
        Me.txtChannel2_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChannel2_Label.Location = New System.Drawing.Point(111, 96)
        Me.txtChannel2_Label.Name = "txtChannel2_Label"
        Me.txtChannel2_Label.Size = New System.Drawing.Size(246, 23)
        Me.txtChannel2_Label.TabIndex = 3
        '
        'txtChannel3_Label
        '
        Me.txtChannel3_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChannel3_Label.Location = New System.Drawing.Point(111, 128)
        Me.txtChannel3_Label.Name = "txtChannel3_Label"
        Me.txtChannel3_Label.Size = New System.Drawing.Size(246, 23)
        Me.txtChannel3_Label.TabIndex = 4
        '
        'txtChannel4_Label
        '
        Me.txtChannel4_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtChannel4_Label.Location = New System.Drawing.Point(111, 162)
        Me.txtChannel4_Label.Name = "txtChannel4_Label"
        Me.txtChannel4_Label.Size = New System.Drawing.Size(246, 23)
        Me.txtChannel4_Label.TabIndex = 5
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.TableLayoutPanel6)
        Me.GroupBox11.Location = New System.Drawing.Point(7, 235)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(360, 105)
        Me.GroupBox11.TabIndex = 5
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "Press Name"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.Label59, 0, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.txtPress_Label, 1, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(354, 83)
        Me.TableLayoutPanel6.TabIndex = 22
        '
        'Label59
        '
        Me.Label59.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(54, 12)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(49, 17)
        Me.Label59.TabIndex = 21
        Me.Label59.Text = "Name:"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPress_Label
        '
        Me.txtPress_Label.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPress_Label.Location = New System.Drawing.Point(109, 9)
        Me.txtPress_Label.Name = "txtPress_Label"
        Me.txtPress_Label.Size = New System.Drawing.Size(242, 23)
        Me.txtPress_Label.TabIndex = 11
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.TableLayoutPanel7)
        Me.GroupBox7.Location = New System.Drawing.Point(373, 235)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(360, 105)
        Me.GroupBox7.TabIndex = 10
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Slide Names"
        '
        'TableLayoutPanel7
        '
        Me.TableLayoutPanel7.ColumnCount = 2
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
        Me.tabPgUserPref.BackColor = System.Drawing.Color.LightSlateGray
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
        Me.gbAppearance.Location = New System.Drawing.Point(9, 226)
        Me.gbAppearance.Name = "gbAppearance"
        Me.gbAppearance.Size = New System.Drawing.Size(359, 158)
        Me.gbAppearance.TabIndex = 27
        Me.gbAppearance.TabStop = False
        Me.gbAppearance.Text = "Appearance"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 60.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.rbWinFixed, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.rbWinFullScreen, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.cbKeepOnTop, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.rbWinNormal, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.cb_Language, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(353, 136)
        Me.TableLayoutPanel1.TabIndex = 26
        '
        'rbWinFixed
        '
        Me.rbWinFixed.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbWinFixed.AutoSize = True
        Me.TableLayoutPanel1.SetColumnSpan(Me.rbWinFixed, 2)
        Me.rbWinFixed.Location = New System.Drawing.Point(3, 74)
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
        Me.rbWinFullScreen.Location = New System.Drawing.Point(3, 40)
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
        Me.cbKeepOnTop.Location = New System.Drawing.Point(3, 108)
        Me.cbKeepOnTop.Name = "cbKeepOnTop"
        Me.cbKeepOnTop.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.cbKeepOnTop.Size = New System.Drawing.Size(119, 21)
        Me.cbKeepOnTop.TabIndex = 22
        Me.cbKeepOnTop.Text = "Keep on Top"
        Me.cbKeepOnTop.UseVisualStyleBackColor = True
        '
        'rbWinNormal
        '
        Me.rbWinNormal.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.rbWinNormal.AutoSize = True
        Me.rbWinNormal.Location = New System.Drawing.Point(3, 6)
        Me.rbWinNormal.Name = "rbWinNormal"
        Me.rbWinNormal.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.rbWinNormal.Size = New System.Drawing.Size(134, 21)
        Me.rbWinNormal.TabIndex = 26
        Me.rbWinNormal.TabStop = True
        Me.rbWinNormal.Text = "Normal Window"
        Me.rbWinNormal.UseVisualStyleBackColor = True
        '
        'cb_Language
        '
        Me.cb_Language.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cb_Language.FormattingEnabled = True
        Me.cb_Language.Items.AddRange(New Object() {"English", "Espanol", "中文（简体）"})
        Me.cb_Language.Location = New System.Drawing.Point(214, 5)
        Me.cb_Language.Name = "cb_Language"
        Me.cb_Language.Size = New System.Drawing.Size(136, 24)
        Me.cb_Language.TabIndex = 24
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
        Me.chkEnableVirtualKeypad.BackColor = System.Drawing.Color.Transparent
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
        Me.GroupBox10.Location = New System.Drawing.Point(373, 13)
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
        Me.GroupBox8.Location = New System.Drawing.Point(372, 176)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(360, 209)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Signature Analysis"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 4
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.chkLimitSigs, 0, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.chkSetpointMarkers, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.chkSaveHardhit, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.chkSignatureAnalysis, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Label29, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSigSaveDirectory, 1, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.btnBrowseSigSave, 3, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.txtSigLimit, 2, 4)
        Me.TableLayoutPanel2.Controls.Add(Me.Label31, 3, 4)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 5
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(354, 187)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'chkLimitSigs
        '
        Me.chkLimitSigs.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.chkLimitSigs, 2)
        Me.chkLimitSigs.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkLimitSigs.Location = New System.Drawing.Point(3, 151)
        Me.chkLimitSigs.Name = "chkLimitSigs"
        Me.chkLimitSigs.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkLimitSigs.Size = New System.Drawing.Size(163, 33)
        Me.chkLimitSigs.TabIndex = 35
        Me.chkLimitSigs.Text = "Limit Signatures To:"
        Me.chkLimitSigs.UseVisualStyleBackColor = True
        '
        'chkSetpointMarkers
        '
        Me.chkSetpointMarkers.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.chkSetpointMarkers, 4)
        Me.chkSetpointMarkers.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkSetpointMarkers.Location = New System.Drawing.Point(3, 3)
        Me.chkSetpointMarkers.Name = "chkSetpointMarkers"
        Me.chkSetpointMarkers.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkSetpointMarkers.Size = New System.Drawing.Size(249, 31)
        Me.chkSetpointMarkers.TabIndex = 23
        Me.chkSetpointMarkers.Text = "Show Setpoint Markers On Graph"
        Me.chkSetpointMarkers.UseVisualStyleBackColor = True
        '
        'chkSaveHardhit
        '
        Me.chkSaveHardhit.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.chkSaveHardhit, 4)
        Me.chkSaveHardhit.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkSaveHardhit.Location = New System.Drawing.Point(3, 40)
        Me.chkSaveHardhit.Name = "chkSaveHardhit"
        Me.chkSaveHardhit.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkSaveHardhit.Size = New System.Drawing.Size(187, 31)
        Me.chkSaveHardhit.TabIndex = 21
        Me.chkSaveHardhit.Text = "Automatic HardHit Save"
        Me.chkSaveHardhit.UseVisualStyleBackColor = True
        '
        'chkSignatureAnalysis
        '
        Me.chkSignatureAnalysis.AutoSize = True
        Me.TableLayoutPanel2.SetColumnSpan(Me.chkSignatureAnalysis, 4)
        Me.chkSignatureAnalysis.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkSignatureAnalysis.Location = New System.Drawing.Point(3, 77)
        Me.chkSignatureAnalysis.Name = "chkSignatureAnalysis"
        Me.chkSignatureAnalysis.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkSignatureAnalysis.Size = New System.Drawing.Size(200, 31)
        Me.chkSignatureAnalysis.TabIndex = 22
        Me.chkSignatureAnalysis.Text = "Automatic Signature Save"
        Me.chkSignatureAnalysis.UseVisualStyleBackColor = True
        '
        'Label29
        '
        Me.Label29.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(38, 121)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(65, 17)
        Me.Label29.TabIndex = 32
        Me.Label29.Text = "Save To:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtSigSaveDirectory
        '
        Me.txtSigSaveDirectory.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.SetColumnSpan(Me.txtSigSaveDirectory, 2)
        Me.txtSigSaveDirectory.Location = New System.Drawing.Point(109, 118)
        Me.txtSigSaveDirectory.Name = "txtSigSaveDirectory"
        Me.txtSigSaveDirectory.Size = New System.Drawing.Size(152, 23)
        Me.txtSigSaveDirectory.TabIndex = 33
        '
        'btnBrowseSigSave
        '
        Me.btnBrowseSigSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseSigSave.AutoSize = True
        Me.btnBrowseSigSave.Location = New System.Drawing.Point(267, 114)
        Me.btnBrowseSigSave.Name = "btnBrowseSigSave"
        Me.btnBrowseSigSave.Size = New System.Drawing.Size(84, 30)
        Me.btnBrowseSigSave.TabIndex = 34
        Me.btnBrowseSigSave.Text = "Browse"
        Me.btnBrowseSigSave.UseVisualStyleBackColor = True
        '
        'txtSigLimit
        '
        Me.txtSigLimit.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSigLimit.Location = New System.Drawing.Point(179, 156)
        Me.txtSigLimit.Name = "txtSigLimit"
        Me.txtSigLimit.Size = New System.Drawing.Size(82, 23)
        Me.txtSigLimit.TabIndex = 36
        '
        'Label31
        '
        Me.Label31.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(267, 159)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(84, 17)
        Me.Label31.TabIndex = 37
        Me.Label31.Text = "Per Job"
        '
        'tabPgExtApp
        '
        Me.tabPgExtApp.BackColor = System.Drawing.Color.LightSlateGray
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
        Me.GroupBox15.Size = New System.Drawing.Size(721, 263)
        Me.GroupBox15.TabIndex = 4
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "External Application Shortcut"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 4
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.chkExternalApp, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.btnBrowseAppPath, 3, 5)
        Me.TableLayoutPanel8.Controls.Add(Me.txtService, 1, 4)
        Me.TableLayoutPanel8.Controls.Add(Me.txtMaximizerApp, 1, 5)
        Me.TableLayoutPanel8.Controls.Add(Me.Label2, 0, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.txtServiceName, 1, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.Label4, 0, 4)
        Me.TableLayoutPanel8.Controls.Add(Me.Label3, 0, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.txtMaximizerLabel, 1, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.Label1, 0, 5)
        Me.TableLayoutPanel8.Controls.Add(Me.chkExtAppMinimized, 1, 1)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 6
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 21.05263!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.78947!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.78947!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.78947!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.78947!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 15.78947!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(715, 241)
        Me.TableLayoutPanel8.TabIndex = 30
        '
        'chkExternalApp
        '
        Me.chkExternalApp.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkExternalApp.AutoSize = True
        Me.TableLayoutPanel8.SetColumnSpan(Me.chkExternalApp, 2)
        Me.chkExternalApp.Location = New System.Drawing.Point(3, 14)
        Me.chkExternalApp.Name = "chkExternalApp"
        Me.chkExternalApp.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkExternalApp.Size = New System.Drawing.Size(210, 21)
        Me.chkExternalApp.TabIndex = 24
        Me.chkExternalApp.Text = "Enable External App Button"
        Me.chkExternalApp.UseVisualStyleBackColor = True
        '
        'btnBrowseAppPath
        '
        Me.btnBrowseAppPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBrowseAppPath.AutoSize = True
        Me.btnBrowseAppPath.Location = New System.Drawing.Point(610, 206)
        Me.btnBrowseAppPath.Name = "btnBrowseAppPath"
        Me.btnBrowseAppPath.Size = New System.Drawing.Size(102, 30)
        Me.btnBrowseAppPath.TabIndex = 29
        Me.btnBrowseAppPath.Text = "Browse"
        Me.btnBrowseAppPath.UseVisualStyleBackColor = True
        '
        'txtService
        '
        Me.txtService.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtService.Location = New System.Drawing.Point(146, 171)
        Me.txtService.Name = "txtService"
        Me.txtService.Size = New System.Drawing.Size(172, 23)
        Me.txtService.TabIndex = 27
        '
        'txtMaximizerApp
        '
        Me.txtMaximizerApp.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel8.SetColumnSpan(Me.txtMaximizerApp, 2)
        Me.txtMaximizerApp.Location = New System.Drawing.Point(146, 210)
        Me.txtMaximizerApp.Name = "txtMaximizerApp"
        Me.txtMaximizerApp.Size = New System.Drawing.Size(458, 23)
        Me.txtMaximizerApp.TabIndex = 28
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(48, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Button Label:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtServiceName
        '
        Me.txtServiceName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtServiceName.Location = New System.Drawing.Point(146, 133)
        Me.txtServiceName.Name = "txtServiceName"
        Me.txtServiceName.Size = New System.Drawing.Size(172, 23)
        Me.txtServiceName.TabIndex = 26
        '
        'Label4
        '
        Me.Label4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 174)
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
        Me.Label3.Location = New System.Drawing.Point(62, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 17)
        Me.Label3.TabIndex = 17
        Me.Label3.Text = "App Name:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMaximizerLabel
        '
        Me.txtMaximizerLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMaximizerLabel.Location = New System.Drawing.Point(146, 95)
        Me.txtMaximizerLabel.Name = "txtMaximizerLabel"
        Me.txtMaximizerLabel.Size = New System.Drawing.Size(172, 23)
        Me.txtMaximizerLabel.TabIndex = 25
        '
        'Label1
        '
        Me.Label1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 213)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(114, 17)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Application Path:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkExtAppMinimized
        '
        Me.chkExtAppMinimized.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkExtAppMinimized.AutoSize = True
        Me.TableLayoutPanel8.SetColumnSpan(Me.chkExtAppMinimized, 3)
        Me.chkExtAppMinimized.Location = New System.Drawing.Point(146, 58)
        Me.chkExtAppMinimized.Name = "chkExtAppMinimized"
        Me.chkExtAppMinimized.Size = New System.Drawing.Size(240, 21)
        Me.chkExtAppMinimized.TabIndex = 30
        Me.chkExtAppMinimized.Text = "Use Button To Minimize TalsaRo"
        Me.chkExtAppMinimized.UseVisualStyleBackColor = True
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.LightSlateGray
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
        Me.grpCalibration.Controls.Add(Me.gbCalZeroBal)
        Me.grpCalibration.Controls.Add(Me.gbCalDispBalGain)
        Me.grpCalibration.Controls.Add(Me.gbCalCaptTon)
        Me.grpCalibration.Controls.Add(Me.Panel1)
        Me.grpCalibration.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpCalibration.Location = New System.Drawing.Point(12, 1)
        Me.grpCalibration.Name = "grpCalibration"
        Me.grpCalibration.Size = New System.Drawing.Size(769, 475)
        Me.grpCalibration.TabIndex = 30
        Me.grpCalibration.TabStop = False
        Me.grpCalibration.Text = "Calibration"
        '
        'gbCalZeroBal
        '
        Me.gbCalZeroBal.BackColor = System.Drawing.Color.Gainsboro
        Me.gbCalZeroBal.Controls.Add(Me.cbCalVoltage)
        Me.gbCalZeroBal.Controls.Add(Me.btnReinitializeCal)
        Me.gbCalZeroBal.Controls.Add(Me.btnAutozero)
        Me.gbCalZeroBal.Controls.Add(Me.txtAdjustZeroMsg)
        Me.gbCalZeroBal.Location = New System.Drawing.Point(639, 290)
        Me.gbCalZeroBal.Name = "gbCalZeroBal"
        Me.gbCalZeroBal.Size = New System.Drawing.Size(116, 179)
        Me.gbCalZeroBal.TabIndex = 61
        Me.gbCalZeroBal.TabStop = False
        '
        'cbCalVoltage
        '
        Me.cbCalVoltage.FormattingEnabled = True
        Me.cbCalVoltage.Items.AddRange(New Object() {"2.0V", "2.5V", "4.0V"})
        Me.cbCalVoltage.Location = New System.Drawing.Point(10, 57)
        Me.cbCalVoltage.Name = "cbCalVoltage"
        Me.cbCalVoltage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cbCalVoltage.Size = New System.Drawing.Size(98, 24)
        Me.cbCalVoltage.TabIndex = 24
        Me.cbCalVoltage.Text = "2.0V"
        '
        'btnReinitializeCal
        '
        Me.btnReinitializeCal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnReinitializeCal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReinitializeCal.Location = New System.Drawing.Point(8, 127)
        Me.btnReinitializeCal.Name = "btnReinitializeCal"
        Me.btnReinitializeCal.Size = New System.Drawing.Size(100, 46)
        Me.btnReinitializeCal.TabIndex = 23
        Me.btnReinitializeCal.Text = "Reset to Default"
        Me.btnReinitializeCal.UseVisualStyleBackColor = False
        Me.btnReinitializeCal.Visible = False
        '
        'btnAutozero
        '
        Me.btnAutozero.AutoEllipsis = True
        Me.btnAutozero.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnAutozero.Enabled = False
        Me.btnAutozero.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAutozero.Location = New System.Drawing.Point(8, 5)
        Me.btnAutozero.Name = "btnAutozero"
        Me.btnAutozero.Size = New System.Drawing.Size(100, 46)
        Me.btnAutozero.TabIndex = 2
        Me.btnAutozero.Text = "Zero the Balance"
        Me.btnAutozero.UseCompatibleTextRendering = True
        Me.btnAutozero.UseVisualStyleBackColor = False
        '
        'txtAdjustZeroMsg
        '
        Me.txtAdjustZeroMsg.BackColor = System.Drawing.SystemColors.Window
        Me.txtAdjustZeroMsg.Enabled = False
        Me.txtAdjustZeroMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAdjustZeroMsg.Location = New System.Drawing.Point(9, 87)
        Me.txtAdjustZeroMsg.Multiline = True
        Me.txtAdjustZeroMsg.Name = "txtAdjustZeroMsg"
        Me.txtAdjustZeroMsg.ReadOnly = True
        Me.txtAdjustZeroMsg.Size = New System.Drawing.Size(99, 85)
        Me.txtAdjustZeroMsg.TabIndex = 3
        Me.txtAdjustZeroMsg.TabStop = False
        Me.txtAdjustZeroMsg.Text = "Adjust outputs to 0VDC then click if Balance is not zero."
        '
        'gbCalDispBalGain
        '
        Me.gbCalDispBalGain.BackColor = System.Drawing.Color.Gainsboro
        Me.gbCalDispBalGain.Controls.Add(Me.btnApplyPPT)
        Me.gbCalDispBalGain.Controls.Add(Me.tbShuntVal)
        Me.gbCalDispBalGain.Controls.Add(Me.btnShowBalance)
        Me.gbCalDispBalGain.Controls.Add(Me.btnShowGain)
        Me.gbCalDispBalGain.Controls.Add(Me.txtShuntOrGainMsg)
        Me.gbCalDispBalGain.Location = New System.Drawing.Point(639, 81)
        Me.gbCalDispBalGain.Name = "gbCalDispBalGain"
        Me.gbCalDispBalGain.Size = New System.Drawing.Size(116, 203)
        Me.gbCalDispBalGain.TabIndex = 60
        Me.gbCalDispBalGain.TabStop = False
        '
        'btnApplyPPT
        '
        Me.btnApplyPPT.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnApplyPPT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApplyPPT.Location = New System.Drawing.Point(8, 112)
        Me.btnApplyPPT.Name = "btnApplyPPT"
        Me.btnApplyPPT.Size = New System.Drawing.Size(100, 46)
        Me.btnApplyPPT.TabIndex = 65
    End Sub

End Class
