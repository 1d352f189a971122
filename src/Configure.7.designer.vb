Partial Class Configure
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart8()
        '
        'txtOPC_ServerIP
        '
        Me.txtOPC_ServerIP.Location = New System.Drawing.Point(97, 78)
        Me.txtOPC_ServerIP.Name = "txtOPC_ServerIP"
        Me.txtOPC_ServerIP.Size = New System.Drawing.Size(182, 23)
        Me.txtOPC_ServerIP.TabIndex = 4
        '
        'txtOPC_LoginTag
        '
        Me.txtOPC_LoginTag.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel21.SetColumnSpan(Me.txtOPC_LoginTag, 2)
        Me.txtOPC_LoginTag.Location = New System.Drawing.Point(97, 150)
        Me.txtOPC_LoginTag.Name = "txtOPC_LoginTag"
        Me.txtOPC_LoginTag.Size = New System.Drawing.Size(182, 23)
        Me.txtOPC_LoginTag.TabIndex = 6
        '
        'lblOPC_JobValue
        '
        Me.lblOPC_JobValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblOPC_JobValue.AutoSize = True
        Me.lblOPC_JobValue.Location = New System.Drawing.Point(285, 117)
        Me.lblOPC_JobValue.Name = "lblOPC_JobValue"
        Me.lblOPC_JobValue.Size = New System.Drawing.Size(9, 17)
        Me.lblOPC_JobValue.TabIndex = 16
        Me.lblOPC_JobValue.Text = "X"
        '
        'Label54
        '
        Me.Label54.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(15, 153)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(76, 17)
        Me.Label54.TabIndex = 11
        Me.Label54.Text = "Login Tag:"
        '
        'txtOPC_ServerName
        '
        Me.txtOPC_ServerName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel21.SetColumnSpan(Me.txtOPC_ServerName, 2)
        Me.txtOPC_ServerName.Location = New System.Drawing.Point(97, 42)
        Me.txtOPC_ServerName.Name = "txtOPC_ServerName"
        Me.txtOPC_ServerName.Size = New System.Drawing.Size(182, 23)
        Me.txtOPC_ServerName.TabIndex = 3
        '
        'Label56
        '
        Me.Label56.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(21, 81)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(70, 17)
        Me.Label56.TabIndex = 18
        Me.Label56.Text = "Server IP:"
        '
        'txtOPC_JobTag
        '
        Me.txtOPC_JobTag.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel21.SetColumnSpan(Me.txtOPC_JobTag, 2)
        Me.txtOPC_JobTag.Location = New System.Drawing.Point(97, 114)
        Me.txtOPC_JobTag.Name = "txtOPC_JobTag"
        Me.txtOPC_JobTag.Size = New System.Drawing.Size(182, 23)
        Me.txtOPC_JobTag.TabIndex = 5
        '
        'Label55
        '
        Me.Label55.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(27, 117)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(64, 17)
        Me.Label55.TabIndex = 10
        Me.Label55.Text = "Job Tag:"
        '
        'Label57
        '
        Me.Label57.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(37, 37)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(54, 34)
        Me.Label57.TabIndex = 20
        Me.Label57.Text = "Server Name:"
        '
        'lblOPCStatus
        '
        Me.lblOPCStatus.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblOPCStatus.AutoSize = True
        Me.TableLayoutPanel21.SetColumnSpan(Me.lblOPCStatus, 2)
        Me.lblOPCStatus.Location = New System.Drawing.Point(231, 9)
        Me.lblOPCStatus.Name = "lblOPCStatus"
        Me.lblOPCStatus.Size = New System.Drawing.Size(63, 17)
        Me.lblOPCStatus.TabIndex = 15
        Me.lblOPCStatus.Text = "Disabled"
        '
        'gbPLCconfig
        '
        Me.gbPLCconfig.Controls.Add(Me.TableLayoutPanel26)
        Me.gbPLCconfig.Location = New System.Drawing.Point(9, 12)
        Me.gbPLCconfig.Name = "gbPLCconfig"
        Me.gbPLCconfig.Size = New System.Drawing.Size(390, 384)
        Me.gbPLCconfig.TabIndex = 1
        Me.gbPLCconfig.TabStop = False
        Me.gbPLCconfig.Text = "PLC Settings"
        '
        'TableLayoutPanel26
        '
        Me.TableLayoutPanel26.ColumnCount = 9
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TableLayoutPanel26.Controls.Add(Me.lblPLCMssg2, 0, 7)
        Me.TableLayoutPanel26.Controls.Add(Me.chkEnablePLC, 0, 0)
        Me.TableLayoutPanel26.Controls.Add(Me.lblPLCMssg, 0, 6)
        Me.TableLayoutPanel26.Controls.Add(Me.Label62, 0, 5)
        Me.TableLayoutPanel26.Controls.Add(Me.lblPLCstatus, 1, 5)
        Me.TableLayoutPanel26.Controls.Add(Me.Label68, 0, 4)
        Me.TableLayoutPanel26.Controls.Add(Me.cbPLCDeviceNo, 1, 4)
        Me.TableLayoutPanel26.Controls.Add(Me.Label60, 0, 3)
        Me.TableLayoutPanel26.Controls.Add(Me.rbFullPLCcomms, 0, 1)
        Me.TableLayoutPanel26.Controls.Add(Me.rbPartialPLCcomms, 0, 2)
        Me.TableLayoutPanel26.Controls.Add(Me.txtPLCIP_Oct1, 1, 3)
        Me.TableLayoutPanel26.Controls.Add(Me.Label51, 2, 3)
        Me.TableLayoutPanel26.Controls.Add(Me.txtPLCIP_Oct2, 3, 3)
        Me.TableLayoutPanel26.Controls.Add(Me.Label52, 4, 3)
        Me.TableLayoutPanel26.Controls.Add(Me.Label81, 6, 3)
        Me.TableLayoutPanel26.Controls.Add(Me.txtPLCIP_Oct3, 5, 3)
        Me.TableLayoutPanel26.Controls.Add(Me.txtPLCIP_Oct4, 7, 3)
        Me.TableLayoutPanel26.Controls.Add(Me.btnPLCupdate, 5, 4)
        Me.TableLayoutPanel26.Controls.Add(Me.txtPLCIPAddr, 8, 4)
        Me.TableLayoutPanel26.Controls.Add(Me.btnPLCIPAddr, 8, 3)
        Me.TableLayoutPanel26.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel26.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel26.Name = "TableLayoutPanel26"
        Me.TableLayoutPanel26.RowCount = 10
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel26.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel26.Size = New System.Drawing.Size(384, 362)
        Me.TableLayoutPanel26.TabIndex = 0
        '
        'lblPLCMssg2
        '
        Me.lblPLCMssg2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPLCMssg2.AutoSize = True
        Me.TableLayoutPanel26.SetColumnSpan(Me.lblPLCMssg2, 8)
        Me.lblPLCMssg2.Location = New System.Drawing.Point(3, 264)
        Me.lblPLCMssg2.Name = "lblPLCMssg2"
        Me.TableLayoutPanel26.SetRowSpan(Me.lblPLCMssg2, 3)
        Me.lblPLCMssg2.Size = New System.Drawing.Size(342, 85)
        Me.lblPLCMssg2.TabIndex = 24
        Me.lblPLCMssg2.Text = "Write to 'ZT_JOBNUMBER_TO_ZT' to change job." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Read from 'ZT_JOBNUMBER_FROM_ZT' for l" & _
    "oaded job." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Write to 'ZT_LOGIN_TO_ZT' to log in/out." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Note: " & _
    "All are controller tags, INT data type."
        Me.lblPLCMssg2.Visible = False
        '
        'chkEnablePLC
        '
        Me.chkEnablePLC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkEnablePLC.AutoSize = True
        Me.TableLayoutPanel26.SetColumnSpan(Me.chkEnablePLC, 8)
        Me.chkEnablePLC.Location = New System.Drawing.Point(8, 7)
        Me.chkEnablePLC.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.chkEnablePLC.Name = "chkEnablePLC"
        Me.chkEnablePLC.Size = New System.Drawing.Size(201, 21)
        Me.chkEnablePLC.TabIndex = 2
        Me.chkEnablePLC.Text = "Enable PLC Communication"
        Me.chkEnablePLC.UseVisualStyleBackColor = True
        '
        'lblPLCMssg
        '
        Me.lblPLCMssg.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPLCMssg.AutoSize = True
        Me.TableLayoutPanel26.SetColumnSpan(Me.lblPLCMssg, 8)
        Me.lblPLCMssg.Location = New System.Drawing.Point(3, 217)
        Me.lblPLCMssg.Name = "lblPLCMssg"
        Me.lblPLCMssg.Size = New System.Drawing.Size(331, 34)
        Me.lblPLCMssg.TabIndex = 19
        Me.lblPLCMssg.Text = "Note: Disable PLC Communication before updating address."
        Me.lblPLCMssg.Visible = False
        '
        'Label62
        '
        Me.Label62.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(48, 189)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(52, 17)
        Me.Label62.TabIndex = 18
        Me.Label62.Text = "Status:"
        '
        'lblPLCstatus
        '
        Me.lblPLCstatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblPLCstatus.AutoSize = True
        Me.TableLayoutPanel26.SetColumnSpan(Me.lblPLCstatus, 5)
        Me.lblPLCstatus.Location = New System.Drawing.Point(106, 189)
        Me.lblPLCstatus.Name = "lblPLCstatus"
        Me.lblPLCstatus.Size = New System.Drawing.Size(100, 17)
        Me.lblPLCstatus.TabIndex = 17
        Me.lblPLCstatus.Text = "Not connected"
        '
        'Label68
        '
        Me.Label68.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(19, 153)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(81, 17)
        Me.Label68.TabIndex = 20
        Me.Label68.Text = "Device No.:"
        '
        'cbPLCDeviceNo
        '
        Me.cbPLCDeviceNo.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel26.SetColumnSpan(Me.cbPLCDeviceNo, 3)
        Me.cbPLCDeviceNo.FormattingEnabled = True
        Me.cbPLCDeviceNo.Items.AddRange(New Object() {"0 (default)", "1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", _
                        "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", _
                        "63", "64", "65", "66", "67", "68", "69", "70", "71", "72", "73", "74", "75", "76", "77", "78", "79", "80", "81", "82", "83", "84", "85", "86", "87", "88", "89", "90", "91", "92", "93", "94", _
                        "95", "96", "97", "98", "99"})
        Me.cbPLCDeviceNo.Location = New System.Drawing.Point(106, 150)
        Me.cbPLCDeviceNo.Name = "cbPLCDeviceNo"
        Me.cbPLCDeviceNo.Size = New System.Drawing.Size(111, 24)
        Me.cbPLCDeviceNo.TabIndex = 21
        '
        'Label60
        '
        Me.Label60.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(36, 109)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(64, 34)
        Me.Label60.TabIndex = 11
        Me.Label60.Text = "PLC IP Address:"
        '
        'rbFullPLCcomms
        '
        Me.rbFullPLCcomms.AutoSize = True
        Me.TableLayoutPanel26.SetColumnSpan(Me.rbFullPLCcomms, 8)
        Me.rbFullPLCcomms.Location = New System.Drawing.Point(20, 39)
        Me.rbFullPLCcomms.Margin = New System.Windows.Forms.Padding(20, 3, 3, 3)
        Me.rbFullPLCcomms.Name = "rbFullPLCcomms"
        Me.rbFullPLCcomms.Size = New System.Drawing.Size(148, 21)
        Me.rbFullPLCcomms.TabIndex = 22
        Me.rbFullPLCcomms.TabStop = True
        Me.rbFullPLCcomms.Text = "Full Communication"
        Me.rbFullPLCcomms.UseVisualStyleBackColor = True
        '
        'rbPartialPLCcomms
        '
        Me.rbPartialPLCcomms.AutoSize = True
        Me.TableLayoutPanel26.SetColumnSpan(Me.rbPartialPLCcomms, 8)
        Me.rbPartialPLCcomms.Location = New System.Drawing.Point(20, 75)
        Me.rbPartialPLCcomms.Margin = New System.Windows.Forms.Padding(20, 3, 3, 3)
        Me.rbPartialPLCcomms.Name = "rbPartialPLCcomms"
        Me.rbPartialPLCcomms.Size = New System.Drawing.Size(187, 21)
        Me.rbPartialPLCcomms.TabIndex = 23
        Me.rbPartialPLCcomms.TabStop = True
        Me.rbPartialPLCcomms.Text = "Job and Login Level Only"
        Me.rbPartialPLCcomms.UseVisualStyleBackColor = True
        '
        'txtPLCIP_Oct1
        '
        Me.txtPLCIP_Oct1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPLCIP_Oct1.Location = New System.Drawing.Point(106, 114)
        Me.txtPLCIP_Oct1.MaxLength = 3
        Me.txtPLCIP_Oct1.Name = "txtPLCIP_Oct1"
        Me.txtPLCIP_Oct1.Size = New System.Drawing.Size(47, 23)
        Me.txtPLCIP_Oct1.TabIndex = 32
        Me.txtPLCIP_Oct1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label51
        '
        Me.Label51.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(156, 114)
        Me.Label51.Margin = New System.Windows.Forms.Padding(0)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(11, 24)
        Me.Label51.TabIndex = 33
        Me.Label51.Text = "."
        '
        'txtPLCIP_Oct2
        '
        Me.txtPLCIP_Oct2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPLCIP_Oct2.Location = New System.Drawing.Point(170, 114)
        Me.txtPLCIP_Oct2.MaxLength = 3
        Me.txtPLCIP_Oct2.Name = "txtPLCIP_Oct2"
        Me.txtPLCIP_Oct2.Size = New System.Drawing.Size(47, 23)
        Me.txtPLCIP_Oct2.TabIndex = 34
        Me.txtPLCIP_Oct2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label52
        '
        Me.Label52.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(220, 114)
        Me.Label52.Margin = New System.Windows.Forms.Padding(0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(11, 24)
        Me.Label52.TabIndex = 35
        Me.Label52.Text = "."
        '
        'Label81
        '
        Me.Label81.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label81.AutoSize = True
        Me.Label81.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label81.Location = New System.Drawing.Point(284, 114)
        Me.Label81.Margin = New System.Windows.Forms.Padding(0)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(11, 24)
        Me.Label81.TabIndex = 36
        Me.Label81.Text = "."
        '
        'txtPLCIP_Oct3
        '
        Me.txtPLCIP_Oct3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPLCIP_Oct3.Location = New System.Drawing.Point(234, 114)
        Me.txtPLCIP_Oct3.MaxLength = 3
        Me.txtPLCIP_Oct3.Name = "txtPLCIP_Oct3"
        Me.txtPLCIP_Oct3.Size = New System.Drawing.Size(47, 23)
        Me.txtPLCIP_Oct3.TabIndex = 37
        Me.txtPLCIP_Oct3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPLCIP_Oct4
        '
        Me.txtPLCIP_Oct4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPLCIP_Oct4.Location = New System.Drawing.Point(298, 114)
        Me.txtPLCIP_Oct4.MaxLength = 3
        Me.txtPLCIP_Oct4.Name = "txtPLCIP_Oct4"
        Me.txtPLCIP_Oct4.Size = New System.Drawing.Size(47, 23)
        Me.txtPLCIP_Oct4.TabIndex = 38
        Me.txtPLCIP_Oct4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnPLCupdate
        '
        Me.btnPLCupdate.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPLCupdate.AutoSize = True
        Me.TableLayoutPanel26.SetColumnSpan(Me.btnPLCupdate, 3)
        Me.btnPLCupdate.Location = New System.Drawing.Point(234, 147)
        Me.btnPLCupdate.Name = "btnPLCupdate"
        Me.btnPLCupdate.Size = New System.Drawing.Size(111, 30)
        Me.btnPLCupdate.TabIndex = 4
        Me.btnPLCupdate.Text = "Update"
        Me.btnPLCupdate.UseCompatibleTextRendering = True
        Me.btnPLCupdate.UseVisualStyleBackColor = True
        '
        'txtPLCIPAddr
        '
        Me.txtPLCIPAddr.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPLCIPAddr.Location = New System.Drawing.Point(351, 150)
        Me.txtPLCIPAddr.Name = "txtPLCIPAddr"
        Me.txtPLCIPAddr.Size = New System.Drawing.Size(30, 23)
        Me.txtPLCIPAddr.TabIndex = 3
        Me.txtPLCIPAddr.Visible = False
        '
        'btnPLCIPAddr
        '
        Me.btnPLCIPAddr.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPLCIPAddr.AutoSize = True
        Me.btnPLCIPAddr.Location = New System.Drawing.Point(351, 112)
        Me.btnPLCIPAddr.Name = "btnPLCIPAddr"
        Me.btnPLCIPAddr.Size = New System.Drawing.Size(30, 27)
        Me.btnPLCIPAddr.TabIndex = 50
        Me.btnPLCIPAddr.Text = "..."
        Me.btnPLCIPAddr.UseVisualStyleBackColor = True
        '
        'tabCommBT
        '
        Me.tabCommBT.BackColor = System.Drawing.Color.LightSlateGray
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
        Me.txtBTnotEnabled.BackColor = System.Drawing.Color.LightSlateGray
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
        Me.Label75.Text = "To pair the SLIM with a remote device, click the button above to make the SLIM di" & _
    "scoverable. Then complete the pairing on the remote device."
        '
        'btnBTPair
        '
        Me.btnBTPair.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBTPair.AutoSize = True
        Me.btnBTPair.Location = New System.Drawing.Point(180, 3)
        Me.btnBTPair.Name = "btnBTPair"
        Me.btnBTPair.Size = New System.Drawing.Size(171, 46)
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
        Me.btBTClearDevices.Location = New System.Drawing.Point(180, 127)
        Me.btBTClearDevices.Name = "btBTClearDevices"
        Me.btBTClearDevices.Size = New System.Drawing.Size(171, 46)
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
        Me.Label78.Text = "Clearing the paired devices removes all previous pairings from the SLIM. This can" & _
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
        Me.Label72.Text = "This is the name that the SLIM will be seen as over Bluetooth. 16 characters max." & _
    ""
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
        Me.btnBTDiscoverUpdate.Location = New System.Drawing.Point(357, 9)
        Me.btnBTDiscoverUpdate.Name = "btnBTDiscoverUpdate"
        Me.btnBTDiscoverUpdate.Size = New System.Drawing.Size(112, 30)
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
        'FolderBrowserDialog2
        '
        Me.FolderBrowserDialog2.Description = "Select Signature Directory"
        Me.FolderBrowserDialog2.RootFolder = System.Environment.SpecialFolder.MyComputer
        '
        'tmrAZError
        '
        Me.tmrAZError.Interval = 1000
        '
        'Configure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSlateGray
        Me.ClientSize = New System.Drawing.Size(790, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnBypass)
        Me.Controls.Add(Me.btnComms)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnCalibrate)
        Me.Controls.Add(Me.btnAlarm)
        Me.Controls.Add(Me.btnSoftware)
        Me.Controls.Add(Me.grpCalibration)
        Me.Controls.Add(Me.grpSettings)
        Me.Controls.Add(Me.grpAlarms)
        Me.Controls.Add(Me.grpComms)
        Me.Controls.Add(Me.grpBypass)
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
        Me.gbCalZeroBal.ResumeLayout(False)
        Me.gbCalZeroBal.PerformLayout()
        Me.gbCalDispBalGain.ResumeLayout(False)
        Me.gbCalDispBalGain.PerformLayout()
        Me.gbCalCaptTon.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.gbCalStyle.ResumeLayout(False)
        Me.gbCalStyle.PerformLayout()
        Me.GRP_STI.ResumeLayout(False)
        Me.GRP_STI.PerformLayout()
        Me.grpCal_Outer.ResumeLayout(False)
        Me.grpCal_Outer.PerformLayout()
        Me.grpCal_Inner.ResumeLayout(False)
        Me.grpCal_Inner.PerformLayout()
        Me.grpAlarms.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.gbFirmware.ResumeLayout(False)
        Me.TableLayoutPanel35.ResumeLayout(False)
        Me.TableLayoutPanel35.PerformLayout()
        Me.gbShunt.ResumeLayout(False)
        Me.TableLayoutPanel34.ResumeLayout(False)
        Me.TableLayoutPanel34.PerformLayout()
        Me.gbMonitorModel.ResumeLayout(False)
        Me.gbTonFiltering.ResumeLayout(False)
        Me.TableLayoutPanel28.ResumeLayout(False)
        Me.TableLayoutPanel28.PerformLayout()
        Me.GroupBox14.ResumeLayout(False)
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.gbAutoSet.ResumeLayout(False)
        Me.TableLayoutPanel13.ResumeLayout(False)
        Me.TableLayoutPanel13.PerformLayout()
        Me.GroupBox36.ResumeLayout(False)
        Me.TableLayoutPanel9.ResumeLayout(False)
        Me.TableLayoutPanel9.PerformLayout()
        Me.gbEnveloping.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.gbDecPoint.ResumeLayout(False)
        Me.TableLayoutPanel11.ResumeLayout(False)
        Me.TableLayoutPanel11.PerformLayout()
        Me.gbChannels.ResumeLayout(False)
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
        Me.gbTriggerMethod.ResumeLayout(False)
        Me.TableLayoutPanel18.ResumeLayout(False)
        Me.gbResolver.ResumeLayout(False)
        Me.TableLayoutPanel17.ResumeLayout(False)
        Me.TableLayoutPanel17.PerformLayout()
        Me.gbThreshold.ResumeLayout(False)
        Me.TableLayoutPanel16.ResumeLayout(False)
        Me.TableLayoutPanel16.PerformLayout()
        Me.grpBypass.ResumeLayout(False)
        Me.TBCNTRL_Bypass.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.grpComms.ResumeLayout(False)
        Me.CommNetTabCtrl.ResumeLayout(False)
        Me.tabCommCommon.ResumeLayout(False)
        Me.gbAddress.ResumeLayout(False)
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
        Me.TableLayoutPanel31.ResumeLayout(False)
        Me.TableLayoutPanel31.PerformLayout()
        Me.gbSerialPort3.ResumeLayout(False)
        Me.TableLayoutPanel33.ResumeLayout(False)
        Me.TableLayoutPanel33.PerformLayout()
        Me.gbSerialPort2.ResumeLayout(False)
        Me.TableLayoutPanel32.ResumeLayout(False)
        Me.TableLayoutPanel32.PerformLayout()
        Me.gbSerialPort1.ResumeLayout(False)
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
