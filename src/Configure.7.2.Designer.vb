Partial Class Configure
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Me.TableLayoutPanel26.Controls.Add(Me.chkEnablePLC, 0, 0)
        Me.TableLayoutPanel26.Controls.Add(Me.btnPLCupdate, 3, 1)
        Me.TableLayoutPanel26.Controls.Add(Me.lblPLCMssg, 0, 4)
        Me.TableLayoutPanel26.Controls.Add(Me.Label62, 0, 3)
        Me.TableLayoutPanel26.Controls.Add(Me.lblPLCstatus, 1, 3)
        Me.TableLayoutPanel26.Controls.Add(Me.Label68, 0, 2)
        Me.TableLayoutPanel26.Controls.Add(Me.cbPLCDeviceNo, 1, 2)
        Me.TableLayoutPanel26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel26.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel26.Name = "TableLayoutPanel26"
        Me.TableLayoutPanel26.RowCount = 5
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel26.Size = New System.Drawing.Size(395, 167)
        Me.TableLayoutPanel26.TabIndex = 0
        '
        'txtPLCIPAddr
        '
        Me.txtPLCIPAddr.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel26.SetColumnSpan(Me.txtPLCIPAddr, 2)
        Me.txtPLCIPAddr.Location = New System.Drawing.Point(121, 38)
        Me.txtPLCIPAddr.Name = "txtPLCIPAddr"
        Me.txtPLCIPAddr.Size = New System.Drawing.Size(191, 23)
        Me.txtPLCIPAddr.TabIndex = 3
        '
        'Label60
        '
        Me.Label60.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(5, 41)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(110, 17)
        Me.Label60.TabIndex = 11
        Me.Label60.Text = "PLC IP Address:"
        '
        'chkEnablePLC
        '
        Me.chkEnablePLC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkEnablePLC.AutoSize = True
        Me.TableLayoutPanel26.SetColumnSpan(Me.chkEnablePLC, 3)
        Me.chkEnablePLC.Location = New System.Drawing.Point(8, 6)
        Me.chkEnablePLC.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.chkEnablePLC.Name = "chkEnablePLC"
        Me.chkEnablePLC.Size = New System.Drawing.Size(201, 21)
        Me.chkEnablePLC.TabIndex = 2
        Me.chkEnablePLC.Text = "Enable PLC Communication"
        Me.chkEnablePLC.UseVisualStyleBackColor = True
        '
        'btnPLCupdate
        '
        Me.btnPLCupdate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPLCupdate.AutoSize = True
        Me.btnPLCupdate.Location = New System.Drawing.Point(318, 36)
        Me.btnPLCupdate.Name = "btnPLCupdate"
        Me.TableLayoutPanel26.SetRowSpan(Me.btnPLCupdate, 2)
        Me.btnPLCupdate.Size = New System.Drawing.Size(74, 60)
        Me.btnPLCupdate.TabIndex = 4
        Me.btnPLCupdate.Text = "Update"
        Me.btnPLCupdate.UseCompatibleTextRendering = True
        Me.btnPLCupdate.UseVisualStyleBackColor = True
        '
        'lblPLCMssg
        '
        Me.lblPLCMssg.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPLCMssg.AutoSize = True
        Me.TableLayoutPanel26.SetColumnSpan(Me.lblPLCMssg, 4)
        Me.lblPLCMssg.Location = New System.Drawing.Point(3, 141)
        Me.lblPLCMssg.Name = "lblPLCMssg"
        Me.lblPLCMssg.Size = New System.Drawing.Size(386, 17)
        Me.lblPLCMssg.TabIndex = 19
        Me.lblPLCMssg.Text = "Note: Disable PLC Communication before updating address."
        Me.lblPLCMssg.Visible = False
        '
        'Label62
        '
        Me.Label62.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(63, 107)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(52, 17)
        Me.Label62.TabIndex = 18
        Me.Label62.Text = "Status:"
        '
        'lblPLCstatus
        '
        Me.lblPLCstatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPLCstatus.AutoSize = True
        Me.TableLayoutPanel26.SetColumnSpan(Me.lblPLCstatus, 3)
        Me.lblPLCstatus.Location = New System.Drawing.Point(121, 107)
        Me.lblPLCstatus.Name = "lblPLCstatus"
        Me.lblPLCstatus.Size = New System.Drawing.Size(100, 17)
        Me.lblPLCstatus.TabIndex = 17
        Me.lblPLCstatus.Text = "Not connected"
        '
        'Label68
        '
        Me.Label68.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(34, 74)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(81, 17)
        Me.Label68.TabIndex = 20
        Me.Label68.Text = "Device No.:"
        '
        'cbPLCDeviceNo
        '
        Me.cbPLCDeviceNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel26.SetColumnSpan(Me.cbPLCDeviceNo, 2)
        Me.cbPLCDeviceNo.FormattingEnabled = True
        Me.cbPLCDeviceNo.Items.AddRange(New Object() {"0 (default)", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", "95", "96", "97", "98", "99"})
        Me.cbPLCDeviceNo.Location = New System.Drawing.Point(121, 72)
        Me.cbPLCDeviceNo.Name = "cbPLCDeviceNo"
        Me.cbPLCDeviceNo.Size = New System.Drawing.Size(191, 24)
        Me.cbPLCDeviceNo.TabIndex = 21
        '
        'tabCommBT
        '
        Me.tabCommBT.BackColor = System.Drawing.SystemColors.Control
        Me.tabCommBT.Controls.Add(Me.txtBTnotEnabled)
        Me.tabCommBT.Controls.Add(Me.gbBTPairing)
        Me.tabCommBT.Controls.Add(Me.gbBTDeviceName)
        Me.tabCommBT.Location = New System.Drawing.Point(4, 25)
        Me.tabCommBT.Name = "tabCommBT"
        Me.tabCommBT.Size = New System.Drawing.Size(737, 405)
        Me.tabCommBT.TabIndex = 4
        Me.tabCommBT.Text = "Bluetooth"
        '
        'txtBTnotEnabled
        '
        Me.txtBTnotEnabled.BackColor = System.Drawing.SystemColors.Control
        Me.txtBTnotEnabled.Cursor = System.Windows.Forms.Cursors.Default
        Me.txtBTnotEnabled.Location = New System.Drawing.Point(613, 20)
        Me.txtBTnotEnabled.Multiline = True
        Me.txtBTnotEnabled.Name = "txtBTnotEnabled"
        Me.txtBTnotEnabled.ReadOnly = True
        Me.txtBTnotEnabled.Size = New System.Drawing.Size(114, 112)
        Me.txtBTnotEnabled.TabIndex = 5
        Me.txtBTnotEnabled.Text = "This tonnage monitor does not support bluetooth."
        Me.txtBTnotEnabled.Visible = False
        '
        'gbBTPairing
        '
        Me.gbBTPairing.Controls.Add(Me.TableLayoutPanel30)
        Me.gbBTPairing.Location = New System.Drawing.Point(7, 138)
        Me.gbBTPairing.Name = "gbBTPairing"
        Me.gbBTPairing.Size = New System.Drawing.Size(597, 253)
        Me.gbBTPairing.TabIndex = 4
        Me.gbBTPairing.TabStop = False
        Me.gbBTPairing.Text = "Device Pairing"
        '
        'TableLayoutPanel30
        '
        Me.TableLayoutPanel30.ColumnCount = 4
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel30.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel30.Controls.Add(Me.lblBTPairStatus, 3, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.Label74, 0, 1)
        Me.TableLayoutPanel30.Controls.Add(Me.Label75, 1, 1)
        Me.TableLayoutPanel30.Controls.Add(Me.btnBTPair, 1, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.Label76, 2, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.lblBTtest, 0, 0)
        Me.TableLayoutPanel30.Controls.Add(Me.btBTClearDevices, 1, 3)
        Me.TableLayoutPanel30.Controls.Add(Me.Label77, 0, 4)
        Me.TableLayoutPanel30.Controls.Add(Me.Label78, 1, 4)
        Me.TableLayoutPanel30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel30.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel30.Name = "TableLayoutPanel30"
        Me.TableLayoutPanel30.RowCount = 5
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.TableLayoutPanel30.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 23.0!))
        Me.TableLayoutPanel30.Size = New System.Drawing.Size(591, 231)
        Me.TableLayoutPanel30.TabIndex = 0
        '
        'lblBTPairStatus
        '
        Me.lblBTPairStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblBTPairStatus.AutoSize = True
        Me.lblBTPairStatus.Location = New System.Drawing.Point(475, 18)
        Me.lblBTPairStatus.Name = "lblBTPairStatus"
        Me.lblBTPairStatus.Size = New System.Drawing.Size(64, 17)
        Me.lblBTPairStatus.TabIndex = 23
        Me.lblBTPairStatus.Text = "Pairing..."
        '
        'Label74
        '
        Me.Label74.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(132, 53)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(42, 17)
        Me.Label74.TabIndex = 21
        Me.Label74.Text = "Note:"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.TableLayoutPanel30.SetColumnSpan(Me.Label75, 3)
        Me.Label75.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label75.Location = New System.Drawing.Point(180, 53)
        Me.Label75.Name = "Label75"
        Me.TableLayoutPanel30.SetRowSpan(Me.Label75, 2)
        Me.Label75.Size = New System.Drawing.Size(408, 71)
        Me.Label75.TabIndex = 20
        Me.Label75.Text = "To pair the SLIM with a remote device, click the button above to make the SLIM di" &
    "scoverable. Then complete the pairing on the remote device."
        '
        'btnBTPair
        '
        Me.btnBTPair.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBTPair.AutoSize = True
        Me.btnBTPair.Location = New System.Drawing.Point(180, 4)
        Me.btnBTPair.Name = "btnBTPair"
        Me.btnBTPair.Size = New System.Drawing.Size(171, 44)
        Me.btnBTPair.TabIndex = 14
        Me.btnBTPair.Text = "Make " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Discoverable"
        Me.btnBTPair.UseCompatibleTextRendering = True
        Me.btnBTPair.UseVisualStyleBackColor = True
        '
        'Label76
        '
        Me.Label76.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(417, 18)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(52, 17)
        Me.Label76.TabIndex = 22
        Me.Label76.Text = "Status:"
        '
        'lblBTtest
        '
        Me.lblBTtest.AutoSize = True
        Me.lblBTtest.Location = New System.Drawing.Point(3, 0)
        Me.lblBTtest.Name = "lblBTtest"
        Me.lblBTtest.Size = New System.Drawing.Size(20, 17)
        Me.lblBTtest.TabIndex = 24
        Me.lblBTtest.Text = "..."
        Me.lblBTtest.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.lblBTtest.Visible = False
        '
        'btBTClearDevices
        '
        Me.btBTClearDevices.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btBTClearDevices.AutoSize = True
        Me.btBTClearDevices.Location = New System.Drawing.Point(180, 128)
        Me.btBTClearDevices.Name = "btBTClearDevices"
        Me.btBTClearDevices.Size = New System.Drawing.Size(171, 44)
        Me.btBTClearDevices.TabIndex = 25
        Me.btBTClearDevices.Text = "Clear Paired" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Devices"
        Me.btBTClearDevices.UseCompatibleTextRendering = True
        Me.btBTClearDevices.UseVisualStyleBackColor = True
        '
        'Label77
        '
        Me.Label77.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(132, 177)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(42, 17)
        Me.Label77.TabIndex = 26
        Me.Label77.Text = "Note:"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.TableLayoutPanel30.SetColumnSpan(Me.Label78, 3)
        Me.Label78.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label78.Location = New System.Drawing.Point(180, 177)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(408, 54)
        Me.Label78.TabIndex = 27
        Me.Label78.Text = "Clearing the paired devices removes all previous pairings from the SLIM. This can" &
    "not be undone."
        '
        'gbBTDeviceName
        '
        Me.gbBTDeviceName.Controls.Add(Me.TableLayoutPanel29)
        Me.gbBTDeviceName.Location = New System.Drawing.Point(6, 12)
        Me.gbBTDeviceName.Name = "gbBTDeviceName"
        Me.gbBTDeviceName.Size = New System.Drawing.Size(597, 120)
        Me.gbBTDeviceName.TabIndex = 3
        Me.gbBTDeviceName.TabStop = False
        Me.gbBTDeviceName.Text = "Device Name"
        '
        'TableLayoutPanel29
        '
        Me.TableLayoutPanel29.ColumnCount = 4
        Me.TableLayoutPanel29.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel29.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel29.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel29.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel29.Controls.Add(Me.Label73, 0, 1)
        Me.TableLayoutPanel29.Controls.Add(Me.Label72, 1, 1)
        Me.TableLayoutPanel29.Controls.Add(Me.lblBTDiscoverAs, 0, 0)
        Me.TableLayoutPanel29.Controls.Add(Me.txtDiscoverAs, 1, 0)
        Me.TableLayoutPanel29.Controls.Add(Me.btnBTDiscoverUpdate, 2, 0)
        Me.TableLayoutPanel29.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel29.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel29.Name = "TableLayoutPanel29"
        Me.TableLayoutPanel29.RowCount = 2
        Me.TableLayoutPanel29.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel29.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel29.Size = New System.Drawing.Size(591, 98)
        Me.TableLayoutPanel29.TabIndex = 0
        '
        'Label73
        '
        Me.Label73.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label73.AutoSize = True
        Me.Label73.Location = New System.Drawing.Point(132, 49)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(42, 17)
        Me.Label73.TabIndex = 21
        Me.Label73.Text = "Note:"
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.TableLayoutPanel29.SetColumnSpan(Me.Label72, 3)
        Me.Label72.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label72.Location = New System.Drawing.Point(180, 49)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(408, 49)
        Me.Label72.TabIndex = 20
        Me.Label72.Text = "This is the name that the SLIM will be seen as over Bluetooth. 16 characters max."
        '
        'lblBTDiscoverAs
        '
        Me.lblBTDiscoverAs.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblBTDiscoverAs.AutoSize = True
        Me.lblBTDiscoverAs.Location = New System.Drawing.Point(61, 16)
        Me.lblBTDiscoverAs.Name = "lblBTDiscoverAs"
        Me.lblBTDiscoverAs.Size = New System.Drawing.Size(113, 17)
        Me.lblBTDiscoverAs.TabIndex = 12
        Me.lblBTDiscoverAs.Text = "Discoverable as:"
        '
        'txtDiscoverAs
        '
        Me.txtDiscoverAs.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDiscoverAs.Location = New System.Drawing.Point(180, 13)
        Me.txtDiscoverAs.Name = "txtDiscoverAs"
        Me.txtDiscoverAs.Size = New System.Drawing.Size(171, 23)
        Me.txtDiscoverAs.TabIndex = 13
        '
        'btnBTDiscoverUpdate
        '
        Me.btnBTDiscoverUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBTDiscoverUpdate.AutoSize = True
        Me.btnBTDiscoverUpdate.Location = New System.Drawing.Point(357, 11)
        Me.btnBTDiscoverUpdate.Name = "btnBTDiscoverUpdate"
        Me.btnBTDiscoverUpdate.Size = New System.Drawing.Size(112, 27)
        Me.btnBTDiscoverUpdate.TabIndex = 14
        Me.btnBTDiscoverUpdate.Text = "Update"
        Me.btnBTDiscoverUpdate.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Gray
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(675, 481)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(105, 57)
        Me.btnCancel.TabIndex = 7
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseCompatibleTextRendering = True
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnApply
        '
        Me.btnApply.BackColor = System.Drawing.Color.Yellow
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(564, 481)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(105, 57)
        Me.btnApply.TabIndex = 6
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseCompatibleTextRendering = True
        Me.btnApply.UseVisualStyleBackColor = False
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'Configure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnBypass)
        Me.Controls.Add(Me.btnComms)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnCalibrate)
        Me.Controls.Add(Me.btnAlarm)
        Me.Controls.Add(Me.btnSoftware)
        Me.Controls.Add(Me.grpComms)
        Me.Controls.Add(Me.grpBypass)
        Me.Controls.Add(Me.grpCalibration)
        Me.Controls.Add(Me.grpSettings)
        Me.Controls.Add(Me.grpAlarms)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Configure"
        Me.grpSettings.ResumeLayout(False)
        Me.grpSettings.PerformLayout()
        Me.tabCtlSettings.ResumeLayout(False)
        Me.tabPgNames.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.GroupBox11.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.TableLayoutPanel7.ResumeLayout(False)
        Me.TableLayoutPanel7.PerformLayout()
        Me.tabPgUserPref.ResumeLayout(False)
        Me.gbAppearance.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox12.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.tabPgExtApp.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.grpCalibration.ResumeLayout(False)
        Me.MyGroupBox2.ResumeLayout(False)
        Me.MyGroupBox2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GRP_STI.ResumeLayout(False)
        Me.GRP_STI.PerformLayout()
        Me.grpCal_Outer.ResumeLayout(False)
        Me.grpCal_Outer.PerformLayout()
        Me.grpCal_Inner.ResumeLayout(False)
        Me.grpCal_Inner.PerformLayout()
        Me.MyGroupBox4.ResumeLayout(False)
        Me.MyGroupBox4.PerformLayout()
        Me.MyGroupBox1.ResumeLayout(False)
        Me.grpAlarms.ResumeLayout(False)
        Me.grpAlarms.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.gbTonFiltering.ResumeLayout(False)
        Me.TableLayoutPanel28.ResumeLayout(False)
        Me.TableLayoutPanel28.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.GroupBox17.ResumeLayout(False)
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.GroupBox36.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.GroupBox21.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.TableLayoutPanel10.ResumeLayout(False)
        Me.TableLayoutPanel10.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.grpCap_Inner.ResumeLayout(False)
        Me.TableLayoutPanel14.ResumeLayout(False)
        Me.TableLayoutPanel14.PerformLayout()
        Me.grpCap_Outer.ResumeLayout(False)
        Me.TableLayoutPanel15.ResumeLayout(False)
        Me.TableLayoutPanel15.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.GroupBox20.ResumeLayout(False)
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel17.PerformLayout()
        Me.GroupBox18.ResumeLayout(False)
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel16.PerformLayout()
        Me.grpBypass.ResumeLayout(False)
        Me.TBCNTRL_Bypass.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.grpComms.ResumeLayout(False)
        Me.CommNetTabCtrl.ResumeLayout(False)
        Me.tabCommCommon.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.TableLayoutPanel20.ResumeLayout(False)
        Me.TableLayoutPanel20.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel19.ResumeLayout(False)
        Me.TableLayoutPanel19.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.TableLayoutPanel22.ResumeLayout(False)
        Me.TableLayoutPanel22.PerformLayout()
        Me.tabCommTCP.ResumeLayout(False)
        Me.gbPNTCPsettings.ResumeLayout(False)
        Me.TableLayoutPanel27.ResumeLayout(False)
        Me.TableLayoutPanel27.PerformLayout()
        Me.gbTCPIPsettings.ResumeLayout(False)
        Me.TableLayoutPanel23.ResumeLayout(False)
        Me.TableLayoutPanel23.PerformLayout()
        Me.tabCommSerial.ResumeLayout(False)
        Me.gbComportSettings.ResumeLayout(False)
        Me.gbComportSettings.PerformLayout()
        Me.GroupBox38.ResumeLayout(False)
        Me.TableLayoutPanel24.ResumeLayout(False)
        Me.TableLayoutPanel24.PerformLayout()
        Me.gbBaudSettings.ResumeLayout(False)
        Me.gbBaudSettings.PerformLayout()
        Me.GroupBox30.ResumeLayout(False)
        Me.TableLayoutPanel25.ResumeLayout(False)
        Me.TableLayoutPanel25.PerformLayout()
        Me.tabCommPLC.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.TableLayoutPanel21.ResumeLayout(False)
        Me.TableLayoutPanel21.PerformLayout()
        Me.gbPLCconfig.ResumeLayout(False)
        Me.TableLayoutPanel26.ResumeLayout(False)
        Me.TableLayoutPanel26.PerformLayout()
        Me.tabCommBT.ResumeLayout(False)
        Me.tabCommBT.PerformLayout()
        Me.gbBTPairing.ResumeLayout(False)
        Me.TableLayoutPanel30.ResumeLayout(False)
        Me.TableLayoutPanel30.PerformLayout()
        Me.gbBTDeviceName.ResumeLayout(False)
        Me.TableLayoutPanel29.ResumeLayout(False)
        Me.TableLayoutPanel29.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
