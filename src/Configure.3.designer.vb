Partial Class Configure
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.btnTFP.Size = New System.Drawing.Size(193, 46)
        Me.btnTFP.TabIndex = 12
        Me.btnTFP.Text = "TFP"
        Me.btnTFP.UseVisualStyleBackColor = True
        '
        'btnStandard
        '
        Me.btnStandard.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnStandard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnStandard.Location = New System.Drawing.Point(3, 3)
        Me.btnStandard.Name = "btnStandard"
        Me.btnStandard.Size = New System.Drawing.Size(193, 46)
        Me.btnStandard.TabIndex = 10
        Me.btnStandard.Text = "Standard"
        Me.btnStandard.UseVisualStyleBackColor = True
        '
        'btnFirstLevel
        '
        Me.btnFirstLevel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFirstLevel.Location = New System.Drawing.Point(3, 55)
        Me.btnFirstLevel.Name = "btnFirstLevel"
        Me.btnFirstLevel.Size = New System.Drawing.Size(193, 46)
        Me.btnFirstLevel.TabIndex = 35
        Me.btnFirstLevel.Text = "First Level"
        Me.btnFirstLevel.UseVisualStyleBackColor = True
        '
        'btnSTI
        '
        Me.btnSTI.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnSTI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSTI.Location = New System.Drawing.Point(3, 107)
        Me.btnSTI.Name = "btnSTI"
        Me.btnSTI.Size = New System.Drawing.Size(193, 46)
        Me.btnSTI.TabIndex = 11
        Me.btnSTI.Text = "STI"
        Me.btnSTI.UseVisualStyleBackColor = True
        '
        'btnServo
        '
        Me.btnServo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnServo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnServo.Location = New System.Drawing.Point(3, 211)
        Me.btnServo.Name = "btnServo"
        Me.btnServo.Size = New System.Drawing.Size(193, 46)
        Me.btnServo.TabIndex = 36
        Me.btnServo.Text = "Pendulum"
        Me.btnServo.UseVisualStyleBackColor = True
        '
        'btnMultiStrike
        '
        Me.btnMultiStrike.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnMultiStrike.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMultiStrike.Location = New System.Drawing.Point(3, 263)
        Me.btnMultiStrike.Name = "btnMultiStrike"
        Me.btnMultiStrike.Size = New System.Drawing.Size(193, 47)
        Me.btnMultiStrike.TabIndex = 37
        Me.btnMultiStrike.Text = "Multi-Strike"
        Me.btnMultiStrike.UseVisualStyleBackColor = True
        '
        'gbAutoSet
        '
        Me.gbAutoSet.Controls.Add(Me.TableLayoutPanel13)
        Me.gbAutoSet.Location = New System.Drawing.Point(518, 60)
        Me.gbAutoSet.Name = "gbAutoSet"
        Me.gbAutoSet.Size = New System.Drawing.Size(211, 110)
        Me.gbAutoSet.TabIndex = 8
        Me.gbAutoSet.TabStop = False
        Me.gbAutoSet.Text = "Autoset"
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 1
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.rdAutosetBench, 0, 2)
        Me.TableLayoutPanel13.Controls.Add(Me.chkEnableAutoset, 0, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.rdAutoSetCap, 0, 1)
        Me.TableLayoutPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 3
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(205, 88)
        Me.TableLayoutPanel13.TabIndex = 0
        '
        'rdAutosetBench
        '
        Me.rdAutosetBench.AutoSize = True
        Me.rdAutosetBench.Location = New System.Drawing.Point(3, 61)
        Me.rdAutosetBench.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.rdAutosetBench.Name = "rdAutosetBench"
        Me.rdAutosetBench.Size = New System.Drawing.Size(113, 21)
        Me.rdAutosetBench.TabIndex = 4
        Me.rdAutosetBench.Text = "% Benchmark"
        Me.rdAutosetBench.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rdAutosetBench.UseVisualStyleBackColor = True
        '
        'chkEnableAutoset
        '
        Me.chkEnableAutoset.AutoSize = True
        Me.chkEnableAutoset.Location = New System.Drawing.Point(3, 3)
        Me.chkEnableAutoset.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.chkEnableAutoset.Name = "chkEnableAutoset"
        Me.chkEnableAutoset.Size = New System.Drawing.Size(123, 21)
        Me.chkEnableAutoset.TabIndex = 0
        Me.chkEnableAutoset.Text = "Enable Autoset"
        Me.chkEnableAutoset.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkEnableAutoset.UseVisualStyleBackColor = True
        '
        'rdAutoSetCap
        '
        Me.rdAutoSetCap.AutoSize = True
        Me.rdAutoSetCap.Checked = True
        Me.rdAutoSetCap.Location = New System.Drawing.Point(3, 32)
        Me.rdAutoSetCap.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.rdAutoSetCap.Name = "rdAutoSetCap"
        Me.rdAutoSetCap.Size = New System.Drawing.Size(96, 21)
        Me.rdAutoSetCap.TabIndex = 3
        Me.rdAutoSetCap.TabStop = True
        Me.rdAutoSetCap.Text = "% Capacity"
        Me.rdAutoSetCap.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rdAutoSetCap.UseVisualStyleBackColor = True
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.TableLayoutPanel9)
        Me.GroupBox36.Location = New System.Drawing.Point(219, 182)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(291, 99)
        Me.GroupBox36.TabIndex = 42
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "Capture Settings (First Level and STI)"
        Me.GroupBox36.UseCompatibleTextRendering = True
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 3
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.Label18, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.txtCapturePosition, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label19, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.txtCapturTime, 1, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.Label43, 2, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.Label71, 2, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 2
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(285, 77)
        Me.TableLayoutPanel9.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(20, 10)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 17)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Position:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCapturePosition
        '
        Me.txtCapturePosition.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCapturePosition.Location = New System.Drawing.Point(88, 7)
        Me.txtCapturePosition.Name = "txtCapturePosition"
        Me.txtCapturePosition.Size = New System.Drawing.Size(79, 23)
        Me.txtCapturePosition.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(39, 49)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 17)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Time:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCapturTime
        '
        Me.txtCapturTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCapturTime.Location = New System.Drawing.Point(88, 46)
        Me.txtCapturTime.Name = "txtCapturTime"
        Me.txtCapturTime.Size = New System.Drawing.Size(79, 23)
        Me.txtCapturTime.TabIndex = 3
        '
        'Label43
        '
        Me.Label43.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(173, 49)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(26, 17)
        Me.Label43.TabIndex = 4
        Me.Label43.Text = "ms"
        '
        'Label71
        '
        Me.Label71.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(173, 10)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(32, 17)
        Me.Label71.TabIndex = 5
        Me.Label71.Text = "deg"
        '
        'gbEnveloping
        '
        Me.gbEnveloping.Controls.Add(Me.Panel2)
        Me.gbEnveloping.Location = New System.Drawing.Point(518, 175)
        Me.gbEnveloping.Name = "gbEnveloping"
        Me.gbEnveloping.Size = New System.Drawing.Size(211, 52)
        Me.gbEnveloping.TabIndex = 9
        Me.gbEnveloping.TabStop = False
        Me.gbEnveloping.Text = "Enveloping"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chkEnableEnv)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 19)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(205, 30)
        Me.Panel2.TabIndex = 0
        '
        'chkEnableEnv
        '
        Me.chkEnableEnv.AutoSize = True
        Me.chkEnableEnv.Location = New System.Drawing.Point(5, 5)
        Me.chkEnableEnv.Name = "chkEnableEnv"
        Me.chkEnableEnv.Size = New System.Drawing.Size(145, 21)
        Me.chkEnableEnv.TabIndex = 2
        Me.chkEnableEnv.Text = "Enable Enveloping"
        Me.chkEnableEnv.UseVisualStyleBackColor = True
        '
        'gbDecPoint
        '
        Me.gbDecPoint.Controls.Add(Me.TableLayoutPanel11)
        Me.gbDecPoint.Location = New System.Drawing.Point(365, 78)
        Me.gbDecPoint.Name = "gbDecPoint"
        Me.gbDecPoint.Size = New System.Drawing.Size(145, 97)
        Me.gbDecPoint.TabIndex = 41
        Me.gbDecPoint.TabStop = False
        Me.gbDecPoint.Text = "Decimal Point"
        Me.gbDecPoint.UseCompatibleTextRendering = True
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.ColumnCount = 2
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.btnDP3, 1, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.btnDP0, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.btnDP2, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.btnDP1, 1, 0)
        Me.TableLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 2
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(139, 75)
        Me.TableLayoutPanel11.TabIndex = 0
        '
        'btnDP3
        '
        Me.btnDP3.AutoSize = True
        Me.btnDP3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnDP3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDP3.Location = New System.Drawing.Point(72, 40)
        Me.btnDP3.Name = "btnDP3"
        Me.btnDP3.Size = New System.Drawing.Size(64, 32)
        Me.btnDP3.TabIndex = 17
        Me.btnDP3.Text = "3"
        Me.btnDP3.UseVisualStyleBackColor = False
        '
        'btnDP0
        '
        Me.btnDP0.AutoSize = True
        Me.btnDP0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnDP0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDP0.Location = New System.Drawing.Point(3, 3)
        Me.btnDP0.Name = "btnDP0"
        Me.btnDP0.Size = New System.Drawing.Size(63, 31)
        Me.btnDP0.TabIndex = 14
        Me.btnDP0.Text = "0"
        Me.btnDP0.UseVisualStyleBackColor = False
        '
        'btnDP2
        '
        Me.btnDP2.AutoSize = True
        Me.btnDP2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnDP2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDP2.Location = New System.Drawing.Point(3, 40)
        Me.btnDP2.Name = "btnDP2"
        Me.btnDP2.Size = New System.Drawing.Size(63, 32)
        Me.btnDP2.TabIndex = 16
        Me.btnDP2.Text = "2"
        Me.btnDP2.UseVisualStyleBackColor = False
        '
        'btnDP1
        '
        Me.btnDP1.AutoSize = True
        Me.btnDP1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnDP1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDP1.Location = New System.Drawing.Point(72, 3)
        Me.btnDP1.Name = "btnDP1"
        Me.btnDP1.Size = New System.Drawing.Size(64, 31)
        Me.btnDP1.TabIndex = 15
        Me.btnDP1.Text = "1"
        Me.btnDP1.UseVisualStyleBackColor = False
        '
        'gbChannels
        '
        Me.gbChannels.Controls.Add(Me.TableLayoutPanel10)
        Me.gbChannels.Location = New System.Drawing.Point(219, 78)
        Me.gbChannels.Name = "gbChannels"
        Me.gbChannels.Size = New System.Drawing.Size(140, 97)
        Me.gbChannels.TabIndex = 40
        Me.gbChannels.TabStop = False
        Me.gbChannels.Text = "Channels"
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.btnChannels8, 1, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.btnChannels2, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.btnChannels6, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.btnChannels4, 1, 0)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(134, 75)
        Me.TableLayoutPanel10.TabIndex = 0
        '
        'btnChannels8
        '
        Me.btnChannels8.AutoSize = True
        Me.btnChannels8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnChannels8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnChannels8.Location = New System.Drawing.Point(70, 40)
        Me.btnChannels8.Name = "btnChannels8"
        Me.btnChannels8.Size = New System.Drawing.Size(61, 32)
        Me.btnChannels8.TabIndex = 14
        Me.btnChannels8.Text = "8"
        Me.btnChannels8.UseVisualStyleBackColor = False
        '
        'btnChannels2
        '
        Me.btnChannels2.AutoSize = True
        Me.btnChannels2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnChannels2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnChannels2.Location = New System.Drawing.Point(3, 3)
        Me.btnChannels2.Name = "btnChannels2"
        Me.btnChannels2.Size = New System.Drawing.Size(61, 31)
        Me.btnChannels2.TabIndex = 10
        Me.btnChannels2.Text = "2"
        Me.btnChannels2.UseVisualStyleBackColor = False
        '
        'btnChannels6
        '
        Me.btnChannels6.AutoSize = True
        Me.btnChannels6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnChannels6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnChannels6.Location = New System.Drawing.Point(3, 40)
        Me.btnChannels6.Name = "btnChannels6"
        Me.btnChannels6.Size = New System.Drawing.Size(61, 32)
        Me.btnChannels6.TabIndex = 13
        Me.btnChannels6.Text = "6"
        Me.btnChannels6.UseVisualStyleBackColor = False
        '
        'btnChannels4
        '
        Me.btnChannels4.AutoSize = True
        Me.btnChannels4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnChannels4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnChannels4.Location = New System.Drawing.Point(70, 3)
        Me.btnChannels4.Name = "btnChannels4"
        Me.btnChannels4.Size = New System.Drawing.Size(61, 31)
        Me.btnChannels4.TabIndex = 12
        Me.btnChannels4.Text = "4"
        Me.btnChannels4.UseVisualStyleBackColor = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage4.Controls.Add(Me.grpCap_Inner)
        Me.TabPage4.Controls.Add(Me.grpCap_Outer)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(745, 354)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Capacity"
        '
        'grpCap_Inner
        '
        Me.grpCap_Inner.Controls.Add(Me.TableLayoutPanel14)
        Me.grpCap_Inner.Location = New System.Drawing.Point(210, 7)
        Me.grpCap_Inner.Name = "grpCap_Inner"
        Me.grpCap_Inner.Size = New System.Drawing.Size(196, 197)
        Me.grpCap_Inner.TabIndex = 23
        Me.grpCap_Inner.TabStop = False
        Me.grpCap_Inner.Text = "Inner"
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.ColumnCount = 2
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.lblCap5, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.txtCap9, 1, 4)
        Me.TableLayoutPanel14.Controls.Add(Me.txtCap5, 1, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.lblCap6, 0, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.txtCap8, 1, 3)
        Me.TableLayoutPanel14.Controls.Add(Me.txtCap7, 1, 2)
        Me.TableLayoutPanel14.Controls.Add(Me.lblCap7, 0, 2)
        Me.TableLayoutPanel14.Controls.Add(Me.txtCap6, 1, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.lblCap8, 0, 3)
        Me.TableLayoutPanel14.Controls.Add(Me.lblCap9, 0, 4)
        Me.TableLayoutPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 5
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(190, 175)
        Me.TableLayoutPanel14.TabIndex = 0
        '
        'lblCap5
        '
        Me.lblCap5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap5.AutoSize = True
        Me.lblCap5.Location = New System.Drawing.Point(9, 9)
        Me.lblCap5.Name = "lblCap5"
        Me.lblCap5.Size = New System.Drawing.Size(105, 17)
        Me.lblCap5.TabIndex = 40
        Me.lblCap5.Text = "Channel 5 Cap:"
        Me.lblCap5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCap9
        '
        Me.txtCap9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap9.Location = New System.Drawing.Point(120, 146)
        Me.txtCap9.Name = "txtCap9"
        Me.txtCap9.Size = New System.Drawing.Size(67, 23)
        Me.txtCap9.TabIndex = 49
        '
        'txtCap5
        '
        Me.txtCap5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap5.Location = New System.Drawing.Point(120, 6)
        Me.txtCap5.Name = "txtCap5"
        Me.txtCap5.Size = New System.Drawing.Size(67, 23)
        Me.txtCap5.TabIndex = 41
        '
        'lblCap6
        '
        Me.lblCap6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap6.AutoSize = True
        Me.lblCap6.Location = New System.Drawing.Point(9, 44)
        Me.lblCap6.Name = "lblCap6"
        Me.lblCap6.Size = New System.Drawing.Size(105, 17)
        Me.lblCap6.TabIndex = 42
        Me.lblCap6.Text = "Channel 6 Cap:"
        Me.lblCap6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCap8
        '
        Me.txtCap8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap8.Location = New System.Drawing.Point(120, 111)
        Me.txtCap8.Name = "txtCap8"
        Me.txtCap8.Size = New System.Drawing.Size(67, 23)
        Me.txtCap8.TabIndex = 47
        '
        'txtCap7
        '
        Me.txtCap7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap7.Location = New System.Drawing.Point(120, 76)
        Me.txtCap7.Name = "txtCap7"
        Me.txtCap7.Size = New System.Drawing.Size(67, 23)
        Me.txtCap7.TabIndex = 45
        '
        'lblCap7
        '
        Me.lblCap7.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap7.AutoSize = True
        Me.lblCap7.Location = New System.Drawing.Point(9, 79)
        Me.lblCap7.Name = "lblCap7"
        Me.lblCap7.Size = New System.Drawing.Size(105, 17)
        Me.lblCap7.TabIndex = 44
        Me.lblCap7.Text = "Channel 7 Cap:"
        Me.lblCap7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCap6
        '
        Me.txtCap6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap6.Location = New System.Drawing.Point(120, 41)
        Me.txtCap6.Name = "txtCap6"
        Me.txtCap6.Size = New System.Drawing.Size(67, 23)
        Me.txtCap6.TabIndex = 43
        '
        'lblCap8
        '
        Me.lblCap8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap8.AutoSize = True
        Me.lblCap8.Location = New System.Drawing.Point(9, 114)
        Me.lblCap8.Name = "lblCap8"
        Me.lblCap8.Size = New System.Drawing.Size(105, 17)
        Me.lblCap8.TabIndex = 46
        Me.lblCap8.Text = "Channel 8 Cap:"
        Me.lblCap8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCap9
        '
        Me.lblCap9.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap9.AutoSize = True
        Me.lblCap9.Location = New System.Drawing.Point(9, 149)
        Me.lblCap9.Name = "lblCap9"
        Me.lblCap9.Size = New System.Drawing.Size(105, 17)
        Me.lblCap9.TabIndex = 48
        Me.lblCap9.Text = "Channel 9 Cap:"
        Me.lblCap9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpCap_Outer
        '
        Me.grpCap_Outer.Controls.Add(Me.TableLayoutPanel15)
        Me.grpCap_Outer.Location = New System.Drawing.Point(8, 7)
        Me.grpCap_Outer.Name = "grpCap_Outer"
        Me.grpCap_Outer.Size = New System.Drawing.Size(196, 197)
        Me.grpCap_Outer.TabIndex = 22
        Me.grpCap_Outer.TabStop = False
        Me.grpCap_Outer.Text = "Outer"
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.ColumnCount = 2
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.lblCap0, 0, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.txtCap4, 1, 4)
        Me.TableLayoutPanel15.Controls.Add(Me.txtCap0, 1, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.lblCap1, 0, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.txtCap3, 1, 3)
        Me.TableLayoutPanel15.Controls.Add(Me.txtCap2, 1, 2)
        Me.TableLayoutPanel15.Controls.Add(Me.lblCap2, 0, 2)
        Me.TableLayoutPanel15.Controls.Add(Me.txtCap1, 1, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.lblCap3, 0, 3)
        Me.TableLayoutPanel15.Controls.Add(Me.lblCap4, 0, 4)
        Me.TableLayoutPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 5
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(190, 175)
        Me.TableLayoutPanel15.TabIndex = 0
        '
        'lblCap0
        '
        Me.lblCap0.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap0.AutoSize = True
        Me.lblCap0.Location = New System.Drawing.Point(9, 9)
        Me.lblCap0.Name = "lblCap0"
        Me.lblCap0.Size = New System.Drawing.Size(105, 17)
        Me.lblCap0.TabIndex = 4
        Me.lblCap0.Text = "Channel 0 Cap:"
        Me.lblCap0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCap4
        '
        Me.txtCap4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap4.Location = New System.Drawing.Point(120, 146)
        Me.txtCap4.Name = "txtCap4"
        Me.txtCap4.Size = New System.Drawing.Size(67, 23)
        Me.txtCap4.TabIndex = 29
        '
        'txtCap0
        '
        Me.txtCap0.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap0.Location = New System.Drawing.Point(120, 6)
        Me.txtCap0.Name = "txtCap0"
        Me.txtCap0.Size = New System.Drawing.Size(67, 23)
        Me.txtCap0.TabIndex = 5
        '
        'lblCap1
        '
        Me.lblCap1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap1.AutoSize = True
        Me.lblCap1.Location = New System.Drawing.Point(9, 44)
        Me.lblCap1.Name = "lblCap1"
        Me.lblCap1.Size = New System.Drawing.Size(105, 17)
        Me.lblCap1.TabIndex = 22
        Me.lblCap1.Text = "Channel 1 Cap:"
        Me.lblCap1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCap3
        '
        Me.txtCap3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap3.Location = New System.Drawing.Point(120, 111)
        Me.txtCap3.Name = "txtCap3"
        Me.txtCap3.Size = New System.Drawing.Size(67, 23)
        Me.txtCap3.TabIndex = 27
        '
        'txtCap2
        '
        Me.txtCap2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap2.Location = New System.Drawing.Point(120, 76)
        Me.txtCap2.Name = "txtCap2"
        Me.txtCap2.Size = New System.Drawing.Size(67, 23)
        Me.txtCap2.TabIndex = 25
        '
        'lblCap2
        '
        Me.lblCap2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap2.AutoSize = True
        Me.lblCap2.Location = New System.Drawing.Point(9, 79)
        Me.lblCap2.Name = "lblCap2"
        Me.lblCap2.Size = New System.Drawing.Size(105, 17)
        Me.lblCap2.TabIndex = 24
        Me.lblCap2.Text = "Channel 2 Cap:"
        Me.lblCap2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCap1
        '
        Me.txtCap1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap1.Location = New System.Drawing.Point(120, 41)
        Me.txtCap1.Name = "txtCap1"
        Me.txtCap1.Size = New System.Drawing.Size(67, 23)
        Me.txtCap1.TabIndex = 23
        '
        'lblCap3
        '
        Me.lblCap3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap3.AutoSize = True
        Me.lblCap3.Location = New System.Drawing.Point(9, 114)
        Me.lblCap3.Name = "lblCap3"
        Me.lblCap3.Size = New System.Drawing.Size(105, 17)
        Me.lblCap3.TabIndex = 26
        Me.lblCap3.Text = "Channel 3 Cap:"
        Me.lblCap3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCap4
        '
        Me.lblCap4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap4.AutoSize = True
        Me.lblCap4.Location = New System.Drawing.Point(9, 149)
        Me.lblCap4.Name = "lblCap4"
        Me.lblCap4.Size = New System.Drawing.Size(105, 17)
        Me.lblCap4.TabIndex = 28
        Me.lblCap4.Text = "Channel 4 Cap:"
        Me.lblCap4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage5.Controls.Add(Me.gbTriggerMethod)
        Me.TabPage5.Controls.Add(Me.gbResolver)
        Me.TabPage5.Controls.Add(Me.gbThreshold)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(745, 354)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Trigger"
        '
        'gbTriggerMethod
        '
        Me.gbTriggerMethod.Controls.Add(Me.TableLayoutPanel18)
        Me.gbTriggerMethod.Location = New System.Drawing.Point(8, 7)
        Me.gbTriggerMethod.Name = "gbTriggerMethod"
        Me.gbTriggerMethod.Size = New System.Drawing.Size(153, 237)
        Me.gbTriggerMethod.TabIndex = 44
        Me.gbTriggerMethod.TabStop = False
        Me.gbTriggerMethod.Text = "Trigger Method"
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.ColumnCount = 1
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel18.Controls.Add(Me.btnGrayCode, 0, 4)
        Me.TableLayoutPanel18.Controls.Add(Me.btnThreshold, 0, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.btnEncoder, 0, 3)
        Me.TableLayoutPanel18.Controls.Add(Me.btnResolver, 0, 2)
        Me.TableLayoutPanel18.Controls.Add(Me.btnProbe, 0, 1)
        Me.TableLayoutPanel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel18.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        Me.TableLayoutPanel18.RowCount = 5
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel18.Size = New System.Drawing.Size(147, 215)
        Me.TableLayoutPanel18.TabIndex = 0
        '
        'btnGrayCode
        '
        Me.btnGrayCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGrayCode.Location = New System.Drawing.Point(3, 175)
        Me.btnGrayCode.Name = "btnGrayCode"
        Me.btnGrayCode.Size = New System.Drawing.Size(141, 37)
        Me.btnGrayCode.TabIndex = 44
        Me.btnGrayCode.Text = "Gray Code"
        Me.btnGrayCode.UseVisualStyleBackColor = True
        '
        'btnThreshold
        '
        Me.btnThreshold.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnThreshold.Location = New System.Drawing.Point(3, 3)
        Me.btnThreshold.Name = "btnThreshold"
        Me.btnThreshold.Size = New System.Drawing.Size(141, 37)
        Me.btnThreshold.TabIndex = 39
        Me.btnThreshold.Text = "Threshold"
        Me.btnThreshold.UseVisualStyleBackColor = True
        '
        'btnEncoder
        '
        Me.btnEncoder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEncoder.Location = New System.Drawing.Point(3, 132)
        Me.btnEncoder.Name = "btnEncoder"
        Me.btnEncoder.Size = New System.Drawing.Size(141, 37)
        Me.btnEncoder.TabIndex = 43
        Me.btnEncoder.Text = "Encoder"
        Me.btnEncoder.UseVisualStyleBackColor = True
        '
        'btnResolver
        '
        Me.btnResolver.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnResolver.Location = New System.Drawing.Point(3, 89)
        Me.btnResolver.Name = "btnResolver"
        Me.btnResolver.Size = New System.Drawing.Size(141, 37)
        Me.btnResolver.TabIndex = 40
        Me.btnResolver.Text = "Resolver"
        Me.btnResolver.UseVisualStyleBackColor = True
        '
        'btnProbe
        '
        Me.btnProbe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnProbe.Location = New System.Drawing.Point(3, 46)
        Me.btnProbe.Name = "btnProbe"
        Me.btnProbe.Size = New System.Drawing.Size(141, 37)
        Me.btnProbe.TabIndex = 41
        Me.btnProbe.Text = "Probe"
        Me.btnProbe.UseVisualStyleBackColor = True
        '
        'gbResolver
        '
        Me.gbResolver.Controls.Add(Me.TableLayoutPanel17)
        Me.gbResolver.Location = New System.Drawing.Point(167, 69)
        Me.gbResolver.Name = "gbResolver"
        Me.gbResolver.Size = New System.Drawing.Size(260, 212)
        Me.gbResolver.TabIndex = 42
        Me.gbResolver.TabStop = False
        Me.gbResolver.Text = "Resolver"
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.ColumnCount = 3
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel17.Controls.Add(Me.lblTurnsRatio, 0, 4)
        Me.TableLayoutPanel17.Controls.Add(Me.txtOffset, 1, 1)
        Me.TableLayoutPanel17.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.Label7, 0, 1)
        Me.TableLayoutPanel17.Controls.Add(Me.txtAngle, 1, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.txtTurnsRatio, 1, 4)
        Me.TableLayoutPanel17.Controls.Add(Me.Label80, 2, 4)
        Me.TableLayoutPanel17.Controls.Add(Me.Label26, 0, 2)
        Me.TableLayoutPanel17.Controls.Add(Me.txtDesiredAngle, 1, 2)
        Me.TableLayoutPanel17.Controls.Add(Me.btnSetAngle, 2, 2)
        Me.TableLayoutPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel17.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.RowCount = 5
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel17.Size = New System.Drawing.Size(254, 190)
        Me.TableLayoutPanel17.TabIndex = 0
        '
        'lblTurnsRatio
        '
        Me.lblTurnsRatio.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTurnsRatio.AutoSize = True
        Me.lblTurnsRatio.Location = New System.Drawing.Point(38, 162)
        Me.lblTurnsRatio.Name = "lblTurnsRatio"
        Me.lblTurnsRatio.Size = New System.Drawing.Size(86, 17)
        Me.lblTurnsRatio.TabIndex = 7
        Me.lblTurnsRatio.Text = "Turns Ratio:"
        Me.lblTurnsRatio.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtOffset
        '
        Me.txtOffset.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffset.Location = New System.Drawing.Point(130, 45)
        Me.txtOffset.Name = "txtOffset"
        Me.txtOffset.Size = New System.Drawing.Size(70, 23)
        Me.txtOffset.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(25, 10)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(99, 17)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Current Angle:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(36, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(88, 17)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Enter Offset:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAngle
        '
        Me.txtAngle.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAngle.Location = New System.Drawing.Point(130, 7)
        Me.txtAngle.Name = "txtAngle"
        Me.txtAngle.ReadOnly = True
        Me.txtAngle.Size = New System.Drawing.Size(70, 23)
        Me.txtAngle.TabIndex = 2
        '
        'txtTurnsRatio
        '
        Me.txtTurnsRatio.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTurnsRatio.Location = New System.Drawing.Point(130, 159)
        Me.txtTurnsRatio.Name = "txtTurnsRatio"
        Me.txtTurnsRatio.Size = New System.Drawing.Size(70, 23)
        Me.txtTurnsRatio.TabIndex = 6
        Me.txtTurnsRatio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label80
        '
        Me.Label80.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(206, 162)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(24, 17)
        Me.Label80.TabIndex = 12
        Me.Label80.Text = ": 1"
        '
        'Label26
        '
        Me.Label26.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(6, 86)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(118, 17)
        Me.Label26.TabIndex = 14
        Me.Label26.Text = "or Desired Angle:"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDesiredAngle
        '
        Me.txtDesiredAngle.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDesiredAngle.Location = New System.Drawing.Point(130, 83)
        Me.txtDesiredAngle.Name = "txtDesiredAngle"
        Me.txtDesiredAngle.Size = New System.Drawing.Size(70, 23)
        Me.txtDesiredAngle.TabIndex = 4
        '
        'btnSetAngle
        '
        Me.btnSetAngle.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetAngle.AutoSize = True
        Me.btnSetAngle.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnSetAngle.Location = New System.Drawing.Point(205, 81)
        Me.btnSetAngle.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSetAngle.Name = "btnSetAngle"
        Me.btnSetAngle.Size = New System.Drawing.Size(47, 27)
        Me.btnSetAngle.TabIndex = 5
        Me.btnSetAngle.Text = "Set"
        Me.btnSetAngle.UseVisualStyleBackColor = True
        '
        'gbThreshold
        '
        Me.gbThreshold.Controls.Add(Me.TableLayoutPanel16)
        Me.gbThreshold.Location = New System.Drawing.Point(167, 7)
        Me.gbThreshold.Name = "gbThreshold"
        Me.gbThreshold.Size = New System.Drawing.Size(260, 56)
        Me.gbThreshold.TabIndex = 38
        Me.gbThreshold.TabStop = False
        Me.gbThreshold.Text = "Threshold"
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.ColumnCount = 2
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel16.Controls.Add(Me.txtThreshold, 1, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.Label5, 0, 0)
        Me.TableLayoutPanel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 1
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(254, 34)
        Me.TableLayoutPanel16.TabIndex = 0
        '
        'txtThreshold
        '
        Me.txtThreshold.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtThreshold.Location = New System.Drawing.Point(130, 5)
        Me.txtThreshold.Name = "txtThreshold"
        Me.txtThreshold.Size = New System.Drawing.Size(121, 23)
        Me.txtThreshold.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(48, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 17)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Threshold:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'OpenAppDialog
        '
        Me.OpenAppDialog.FileName = "OpenFileDialog1"
        '
        'btnComms
        '
        Me.btnComms.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnComms.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComms.Location = New System.Drawing.Point(342, 481)
        Me.btnComms.Name = "btnComms"
        Me.btnComms.Size = New System.Drawing.Size(105, 57)
        Me.btnComms.TabIndex = 4
        Me.btnComms.Text = "Comms / Network"
        Me.btnComms.UseCompatibleTextRendering = True
        Me.btnComms.UseVisualStyleBackColor = False
        '
        'btnBypass
        '
        Me.btnBypass.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnBypass.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBypass.Location = New System.Drawing.Point(231, 481)
        Me.btnBypass.Name = "btnBypass"
        Me.btnBypass.Size = New System.Drawing.Size(105, 57)
        Me.btnBypass.TabIndex = 3
        Me.btnBypass.Text = "Alarm Settings"
        Me.btnBypass.UseCompatibleTextRendering = True
        Me.btnBypass.UseVisualStyleBackColor = False
        '
        'grpBypass
        '
        Me.grpBypass.Controls.Add(Me.TBCNTRL_Bypass)
        Me.grpBypass.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBypass.Location = New System.Drawing.Point(12, 1)
        Me.grpBypass.Name = "grpBypass"
        Me.grpBypass.Size = New System.Drawing.Size(769, 475)
        Me.grpBypass.TabIndex = 33
        Me.grpBypass.TabStop = False
        Me.grpBypass.Text = "Alarm Configuration"
        '
        'TBCNTRL_Bypass
        '
        Me.TBCNTRL_Bypass.Controls.Add(Me.TabPage1)
        Me.TBCNTRL_Bypass.Controls.Add(Me.TabPage2)
        Me.TBCNTRL_Bypass.Location = New System.Drawing.Point(11, 22)
        Me.TBCNTRL_Bypass.Name = "TBCNTRL_Bypass"
        Me.TBCNTRL_Bypass.SelectedIndex = 0
        Me.TBCNTRL_Bypass.Size = New System.Drawing.Size(752, 447)
        Me.TBCNTRL_Bypass.TabIndex = 49
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage1.Controls.Add(Me.btnRev4_Byp)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.btnLowS4_Byp)
        Me.TabPage1.Controls.Add(Me.lblRF)
        Me.TabPage1.Controls.Add(Me.btnHighS4_Byp)
        Me.TabPage1.Controls.Add(Me.lblLF)
        Me.TabPage1.Controls.Add(Me.btnRev3_Byp)
        Me.TabPage1.Controls.Add(Me.lblRR)
        Me.TabPage1.Controls.Add(Me.btnLowS3_Byp)
        Me.TabPage1.Controls.Add(Me.lblTotal)
        Me.TabPage1.Controls.Add(Me.lblLR)
        Me.TabPage1.Controls.Add(Me.btnHighEnv4_Byp)
        Me.TabPage1.Controls.Add(Me.btnRev2_Byp)
        Me.TabPage1.Controls.Add(Me.btnLowS2_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighS3_Byp)
        Me.TabPage1.Controls.Add(Me.btnCCM4_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighS2_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighEnv3_Byp)
        Me.TabPage1.Controls.Add(Me.btnCap4_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighEnv2_Byp)
        Me.TabPage1.Controls.Add(Me.btnCCM3_Byp)
        Me.TabPage1.Controls.Add(Me.btnCap_Stop)
        Me.TabPage1.Controls.Add(Me.btnCCM2_Byp)
        Me.TabPage1.Controls.Add(Me.btnCap3_Byp)
        Me.TabPage1.Controls.Add(Me.btnCCM_Stop)
        Me.TabPage1.Controls.Add(Me.btnCap2_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighS_Stop)
        Me.TabPage1.Controls.Add(Me.btnHighEnv1_Byp)
    End Sub

End Class
