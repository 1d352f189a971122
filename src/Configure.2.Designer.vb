Partial Class Configure
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'btnApplyPPT
        '
        Me.btnApplyPPT.Text = "Apply PPT"
        Me.btnApplyPPT.UseVisualStyleBackColor = False
        '
        'tbShuntVal
        '
        Me.tbShuntVal.BackColor = System.Drawing.Color.Gainsboro
        Me.tbShuntVal.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbShuntVal.Cursor = System.Windows.Forms.Cursors.Default
        Me.tbShuntVal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.tbShuntVal.Location = New System.Drawing.Point(3, 182)
        Me.tbShuntVal.Multiline = True
        Me.tbShuntVal.Name = "tbShuntVal"
        Me.tbShuntVal.ReadOnly = True
        Me.tbShuntVal.Size = New System.Drawing.Size(110, 18)
        Me.tbShuntVal.TabIndex = 64
        Me.tbShuntVal.TabStop = False
        Me.tbShuntVal.Text = "Shunt: 1Meg"
        Me.tbShuntVal.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.tbShuntVal.Visible = False
        '
        'btnShowBalance
        '
        Me.btnShowBalance.AutoEllipsis = True
        Me.btnShowBalance.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnShowBalance.Enabled = False
        Me.btnShowBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowBalance.Location = New System.Drawing.Point(8, 6)
        Me.btnShowBalance.Name = "btnShowBalance"
        Me.btnShowBalance.Size = New System.Drawing.Size(100, 46)
        Me.btnShowBalance.TabIndex = 2
        Me.btnShowBalance.Text = "Display Balance"
        Me.btnShowBalance.UseCompatibleTextRendering = True
        Me.btnShowBalance.UseVisualStyleBackColor = False
        '
        'btnShowGain
        '
        Me.btnShowGain.AutoEllipsis = True
        Me.btnShowGain.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnShowGain.Enabled = False
        Me.btnShowGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowGain.Location = New System.Drawing.Point(8, 58)
        Me.btnShowGain.Name = "btnShowGain"
        Me.btnShowGain.Size = New System.Drawing.Size(100, 46)
        Me.btnShowGain.TabIndex = 4
        Me.btnShowGain.Text = "Display Gain"
        Me.btnShowGain.UseCompatibleTextRendering = True
        Me.btnShowGain.UseVisualStyleBackColor = False
        '
        'txtShuntOrGainMsg
        '
        Me.txtShuntOrGainMsg.BackColor = System.Drawing.SystemColors.Window
        Me.txtShuntOrGainMsg.Enabled = False
        Me.txtShuntOrGainMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtShuntOrGainMsg.Location = New System.Drawing.Point(8, 110)
        Me.txtShuntOrGainMsg.Multiline = True
        Me.txtShuntOrGainMsg.Name = "txtShuntOrGainMsg"
        Me.txtShuntOrGainMsg.ReadOnly = True
        Me.txtShuntOrGainMsg.Size = New System.Drawing.Size(99, 86)
        Me.txtShuntOrGainMsg.TabIndex = 3
        Me.txtShuntOrGainMsg.TabStop = False
        Me.txtShuntOrGainMsg.Text = "Gain must be selected to calculate the Desired Gain."
        '
        'gbCalCaptTon
        '
        Me.gbCalCaptTon.BackColor = System.Drawing.Color.Gainsboro
        Me.gbCalCaptTon.Controls.Add(Me.btnCaptureLoad)
        Me.gbCalCaptTon.Location = New System.Drawing.Point(639, 18)
        Me.gbCalCaptTon.Name = "gbCalCaptTon"
        Me.gbCalCaptTon.Size = New System.Drawing.Size(116, 57)
        Me.gbCalCaptTon.TabIndex = 59
        Me.gbCalCaptTon.TabStop = False
        '
        'btnCaptureLoad
        '
        Me.btnCaptureLoad.AutoEllipsis = True
        Me.btnCaptureLoad.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCaptureLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCaptureLoad.Location = New System.Drawing.Point(8, 5)
        Me.btnCaptureLoad.Name = "btnCaptureLoad"
        Me.btnCaptureLoad.Size = New System.Drawing.Size(100, 46)
        Me.btnCaptureLoad.TabIndex = 1
        Me.btnCaptureLoad.Text = "Capture Tonnage"
        Me.btnCaptureLoad.UseCompatibleTextRendering = True
        Me.btnCaptureLoad.UseMnemonic = False
        Me.btnCaptureLoad.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.LightSlateGray
        Me.Panel1.Controls.Add(Me.gbCalStyle)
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
        'gbCalStyle
        '
        Me.gbCalStyle.Controls.Add(Me.rbCalMethodGain)
        Me.gbCalStyle.Controls.Add(Me.rbCalMethodPPT)
        Me.gbCalStyle.Location = New System.Drawing.Point(6, 389)
        Me.gbCalStyle.Name = "gbCalStyle"
        Me.gbCalStyle.Size = New System.Drawing.Size(196, 57)
        Me.gbCalStyle.TabIndex = 59
        Me.gbCalStyle.TabStop = False
        Me.gbCalStyle.Text = "Cal. Method"
        '
        'rbCalMethodGain
        '
        Me.rbCalMethodGain.AutoSize = True
        Me.rbCalMethodGain.Checked = True
        Me.rbCalMethodGain.Location = New System.Drawing.Point(91, 22)
        Me.rbCalMethodGain.Name = "rbCalMethodGain"
        Me.rbCalMethodGain.Size = New System.Drawing.Size(69, 21)
        Me.rbCalMethodGain.TabIndex = 1
        Me.rbCalMethodGain.TabStop = True
        Me.rbCalMethodGain.Text = "Cal. #s"
        Me.rbCalMethodGain.UseVisualStyleBackColor = True
        '
        'rbCalMethodPPT
        '
        Me.rbCalMethodPPT.AutoSize = True
        Me.rbCalMethodPPT.Location = New System.Drawing.Point(6, 22)
        Me.rbCalMethodPPT.Name = "rbCalMethodPPT"
        Me.rbCalMethodPPT.Size = New System.Drawing.Size(53, 21)
        Me.rbCalMethodPPT.TabIndex = 0
        Me.rbCalMethodPPT.Text = "PPT"
        Me.rbCalMethodPPT.UseVisualStyleBackColor = True
        '
        'GRP_STI
        '
        Me.GRP_STI.Controls.Add(Me.Cancel_STI)
        Me.GRP_STI.Controls.Add(Me.lbl_STI)
        Me.GRP_STI.Controls.Add(Me.Apply_STI)
        Me.GRP_STI.Controls.Add(Me.STItxt)
        Me.GRP_STI.Location = New System.Drawing.Point(207, 389)
        Me.GRP_STI.Name = "GRP_STI"
        Me.GRP_STI.Size = New System.Drawing.Size(399, 57)
        Me.GRP_STI.TabIndex = 58
        Me.GRP_STI.TabStop = False
        Me.GRP_STI.Text = "STI"
        '
        'Cancel_STI
        '
        Me.Cancel_STI.AutoEllipsis = True
        Me.Cancel_STI.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Cancel_STI.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cancel_STI.Location = New System.Drawing.Point(317, 18)
        Me.Cancel_STI.Name = "Cancel_STI"
        Me.Cancel_STI.Size = New System.Drawing.Size(70, 30)
        Me.Cancel_STI.TabIndex = 59
        Me.Cancel_STI.Text = "Cancel"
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
        Me.Apply_STI.Size = New System.Drawing.Size(70, 30)
        Me.Apply_STI.TabIndex = 57
        Me.Apply_STI.Text = "Apply"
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
        Me.tbCalNewGainHeading.BackColor = System.Drawing.Color.LightSlateGray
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
        Me.tbCalGainHeading.BackColor = System.Drawing.Color.LightSlateGray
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
        Me.tbCalLoadCellHeading.BackColor = System.Drawing.Color.LightSlateGray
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
        Me.tbCalTonHeading.BackColor = System.Drawing.Color.LightSlateGray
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
        Me.grpCal_Outer.BackColor = System.Drawing.Color.LightSlateGray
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
        Me.NewGainCh1.Location = New System.Drawing.Point(484, 18)
        Me.NewGainCh1.Name = "NewGainCh1"
        Me.NewGainCh1.Size = New System.Drawing.Size(110, 30)
        Me.NewGainCh1.TabIndex = 10
        Me.NewGainCh1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRR_Cal
        '
        Me.lblRR_Cal.Location = New System.Drawing.Point(5, 58)
        Me.lblRR_Cal.Name = "lblRR_Cal"
        Me.lblRR_Cal.Size = New System.Drawing.Size(110, 30)
        Me.lblRR_Cal.TabIndex = 5
        Me.lblRR_Cal.Text = "Channel 2"
        Me.lblRR_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRRGain
        '
        Me.txtRRGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRRGain.Location = New System.Drawing.Point(364, 58)
        Me.txtRRGain.Name = "txtRRGain"
        Me.txtRRGain.ReadOnly = True
        Me.txtRRGain.Size = New System.Drawing.Size(110, 30)
        Me.txtRRGain.TabIndex = 0
        Me.txtRRGain.TabStop = False
        Me.txtRRGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLRLoad_Cell
        '
        Me.txtLRLoad_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLRLoad_Cell.Location = New System.Drawing.Point(244, 18)
        Me.txtLRLoad_Cell.Name = "txtLRLoad_Cell"
        Me.txtLRLoad_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtLRLoad_Cell.TabIndex = 6
        Me.txtLRLoad_Cell.Text = "0"
        Me.txtLRLoad_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NewGainCh3
        '
        Me.NewGainCh3.Enabled = False
        Me.NewGainCh3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewGainCh3.Location = New System.Drawing.Point(484, 98)
        Me.NewGainCh3.Name = "NewGainCh3"
        Me.NewGainCh3.Size = New System.Drawing.Size(110, 30)
        Me.NewGainCh3.TabIndex = 12
        Me.NewGainCh3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRRLoad_Cell
        '
        Me.txtRRLoad_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRRLoad_Cell.Location = New System.Drawing.Point(244, 58)
        Me.txtRRLoad_Cell.Name = "txtRRLoad_Cell"
        Me.txtRRLoad_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtRRLoad_Cell.TabIndex = 7
        Me.txtRRLoad_Cell.Text = "0"
        Me.txtRRLoad_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLRGain
        '
        Me.txtLRGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLRGain.Location = New System.Drawing.Point(364, 18)
        Me.txtLRGain.Name = "txtLRGain"
        Me.txtLRGain.ReadOnly = True
        Me.txtLRGain.Size = New System.Drawing.Size(110, 30)
        Me.txtLRGain.TabIndex = 0
        Me.txtLRGain.TabStop = False
        Me.txtLRGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLFLoad_Cell
        '
        Me.txtLFLoad_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLFLoad_Cell.Location = New System.Drawing.Point(244, 98)
        Me.txtLFLoad_Cell.Name = "txtLFLoad_Cell"
        Me.txtLFLoad_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtLFLoad_Cell.TabIndex = 8
        Me.txtLFLoad_Cell.Text = "0"
        Me.txtLFLoad_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NewGainCh2
        '
        Me.NewGainCh2.Enabled = False
        Me.NewGainCh2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewGainCh2.Location = New System.Drawing.Point(484, 58)
        Me.NewGainCh2.Name = "NewGainCh2"
        Me.NewGainCh2.Size = New System.Drawing.Size(110, 30)
        Me.NewGainCh2.TabIndex = 11
        Me.NewGainCh2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRFLoad_Cell
        '
        Me.txtRFLoad_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFLoad_Cell.Location = New System.Drawing.Point(244, 139)
        Me.txtRFLoad_Cell.Name = "txtRFLoad_Cell"
        Me.txtRFLoad_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtRFLoad_Cell.TabIndex = 9
        Me.txtRFLoad_Cell.Text = "0"
        Me.txtRFLoad_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grpCal_Inner
        '
        Me.grpCal_Inner.Controls.Add(Me.txtCH9Gain)
        Me.grpCal_Inner.Controls.Add(Me.lblCH6_Cal)
        Me.grpCal_Inner.Controls.Add(Me.NewGainCh9)
        Me.grpCal_Inner.Controls.Add(Me.txtCH6tonnage)
        Me.grpCal_Inner.Controls.Add(Me.txtCH8Gain)
        Me.grpCal_Inner.Controls.Add(Me.txtCH9tonnage)
        Me.grpCal_Inner.Controls.Add(Me.txtCH6Gain)
        Me.grpCal_Inner.Controls.Add(Me.NewGainCh8)
        Me.grpCal_Inner.Controls.Add(Me.lblCH9_Cal)
        Me.grpCal_Inner.Controls.Add(Me.txtCH7Gain)
        Me.grpCal_Inner.Controls.Add(Me.txtCH6Load_Cell)
        Me.grpCal_Inner.Controls.Add(Me.NewGainCh6)
        Me.grpCal_Inner.Controls.Add(Me.txtCH8Load_Cell)
        Me.grpCal_Inner.Controls.Add(Me.NewGainCh7)
        Me.grpCal_Inner.Controls.Add(Me.txtCH8tonnage)
        Me.grpCal_Inner.Controls.Add(Me.txtCH9Load_Cell)
        Me.grpCal_Inner.Controls.Add(Me.lblCH8_Cal)
        Me.grpCal_Inner.Controls.Add(Me.txtCH7Load_Cell)
        Me.grpCal_Inner.Controls.Add(Me.txtCH7tonnage)
        Me.grpCal_Inner.Controls.Add(Me.lblCH7_Cal)
        Me.grpCal_Inner.Location = New System.Drawing.Point(6, 209)
        Me.grpCal_Inner.Name = "grpCal_Inner"
        Me.grpCal_Inner.Size = New System.Drawing.Size(600, 179)
        Me.grpCal_Inner.TabIndex = 56
        Me.grpCal_Inner.TabStop = False
        Me.grpCal_Inner.Text = "Inner Slide"
        '
        'txtCH9Gain
        '
        Me.txtCH9Gain.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH9Gain.Location = New System.Drawing.Point(364, 137)
        Me.txtCH9Gain.Name = "txtCH9Gain"
        Me.txtCH9Gain.ReadOnly = True
        Me.txtCH9Gain.Size = New System.Drawing.Size(110, 30)
        Me.txtCH9Gain.TabIndex = 0
        Me.txtCH9Gain.TabStop = False
        Me.txtCH9Gain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCH6_Cal
        '
        Me.lblCH6_Cal.Location = New System.Drawing.Point(5, 18)
        Me.lblCH6_Cal.Name = "lblCH6_Cal"
        Me.lblCH6_Cal.Size = New System.Drawing.Size(110, 30)
        Me.lblCH6_Cal.TabIndex = 41
        Me.lblCH6_Cal.Text = "Channel 6"
        Me.lblCH6_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NewGainCh9
        '
        Me.NewGainCh9.Enabled = False
        Me.NewGainCh9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewGainCh9.Location = New System.Drawing.Point(484, 137)
        Me.NewGainCh9.Name = "NewGainCh9"
        Me.NewGainCh9.Size = New System.Drawing.Size(110, 30)
        Me.NewGainCh9.TabIndex = 21
        Me.NewGainCh9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH6tonnage
        '
        Me.txtCH6tonnage.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH6tonnage.Location = New System.Drawing.Point(124, 18)
        Me.txtCH6tonnage.Name = "txtCH6tonnage"
        Me.txtCH6tonnage.ReadOnly = True
        Me.txtCH6tonnage.Size = New System.Drawing.Size(110, 30)
        Me.txtCH6tonnage.TabIndex = 0
        Me.txtCH6tonnage.TabStop = False
        Me.txtCH6tonnage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH8Gain
        '
        Me.txtCH8Gain.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH8Gain.Location = New System.Drawing.Point(364, 98)
        Me.txtCH8Gain.Name = "txtCH8Gain"
        Me.txtCH8Gain.ReadOnly = True
        Me.txtCH8Gain.Size = New System.Drawing.Size(110, 30)
        Me.txtCH8Gain.TabIndex = 0
        Me.txtCH8Gain.TabStop = False
        Me.txtCH8Gain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH9tonnage
        '
        Me.txtCH9tonnage.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH9tonnage.Location = New System.Drawing.Point(124, 137)
        Me.txtCH9tonnage.Name = "txtCH9tonnage"
        Me.txtCH9tonnage.ReadOnly = True
        Me.txtCH9tonnage.Size = New System.Drawing.Size(110, 30)
        Me.txtCH9tonnage.TabIndex = 0
        Me.txtCH9tonnage.TabStop = False
        Me.txtCH9tonnage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH6Gain
        '
        Me.txtCH6Gain.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH6Gain.Location = New System.Drawing.Point(364, 18)
        Me.txtCH6Gain.Name = "txtCH6Gain"
        Me.txtCH6Gain.ReadOnly = True
        Me.txtCH6Gain.Size = New System.Drawing.Size(110, 30)
        Me.txtCH6Gain.TabIndex = 0
        Me.txtCH6Gain.TabStop = False
        Me.txtCH6Gain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NewGainCh8
        '
        Me.NewGainCh8.Enabled = False
        Me.NewGainCh8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewGainCh8.Location = New System.Drawing.Point(484, 98)
        Me.NewGainCh8.Name = "NewGainCh8"
        Me.NewGainCh8.Size = New System.Drawing.Size(110, 30)
        Me.NewGainCh8.TabIndex = 20
        Me.NewGainCh8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCH9_Cal
        '
        Me.lblCH9_Cal.Location = New System.Drawing.Point(5, 139)
        Me.lblCH9_Cal.Name = "lblCH9_Cal"
        Me.lblCH9_Cal.Size = New System.Drawing.Size(110, 30)
        Me.lblCH9_Cal.TabIndex = 47
        Me.lblCH9_Cal.Text = "Channel 9"
        Me.lblCH9_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCH7Gain
        '
        Me.txtCH7Gain.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH7Gain.Location = New System.Drawing.Point(364, 58)
        Me.txtCH7Gain.Name = "txtCH7Gain"
        Me.txtCH7Gain.ReadOnly = True
        Me.txtCH7Gain.Size = New System.Drawing.Size(110, 30)
        Me.txtCH7Gain.TabIndex = 0
        Me.txtCH7Gain.TabStop = False
        Me.txtCH7Gain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH6Load_Cell
        '
        Me.txtCH6Load_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH6Load_Cell.Location = New System.Drawing.Point(244, 18)
        Me.txtCH6Load_Cell.Name = "txtCH6Load_Cell"
        Me.txtCH6Load_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtCH6Load_Cell.TabIndex = 14
        Me.txtCH6Load_Cell.Text = "0"
        Me.txtCH6Load_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NewGainCh6
        '
        Me.NewGainCh6.Enabled = False
        Me.NewGainCh6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewGainCh6.Location = New System.Drawing.Point(484, 18)
        Me.NewGainCh6.Name = "NewGainCh6"
        Me.NewGainCh6.Size = New System.Drawing.Size(110, 30)
        Me.NewGainCh6.TabIndex = 18
        Me.NewGainCh6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH8Load_Cell
        '
        Me.txtCH8Load_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH8Load_Cell.Location = New System.Drawing.Point(244, 98)
        Me.txtCH8Load_Cell.Name = "txtCH8Load_Cell"
        Me.txtCH8Load_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtCH8Load_Cell.TabIndex = 16
        Me.txtCH8Load_Cell.Text = "0"
        Me.txtCH8Load_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NewGainCh7
        '
        Me.NewGainCh7.Enabled = False
        Me.NewGainCh7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewGainCh7.Location = New System.Drawing.Point(484, 58)
        Me.NewGainCh7.Name = "NewGainCh7"
        Me.NewGainCh7.Size = New System.Drawing.Size(110, 30)
        Me.NewGainCh7.TabIndex = 19
        Me.NewGainCh7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH8tonnage
        '
        Me.txtCH8tonnage.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH8tonnage.Location = New System.Drawing.Point(124, 98)
        Me.txtCH8tonnage.Name = "txtCH8tonnage"
        Me.txtCH8tonnage.ReadOnly = True
        Me.txtCH8tonnage.Size = New System.Drawing.Size(110, 30)
        Me.txtCH8tonnage.TabIndex = 0
        Me.txtCH8tonnage.TabStop = False
        Me.txtCH8tonnage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH9Load_Cell
        '
        Me.txtCH9Load_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH9Load_Cell.Location = New System.Drawing.Point(244, 137)
        Me.txtCH9Load_Cell.Name = "txtCH9Load_Cell"
        Me.txtCH9Load_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtCH9Load_Cell.TabIndex = 17
        Me.txtCH9Load_Cell.Text = "0"
        Me.txtCH9Load_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCH8_Cal
        '
        Me.lblCH8_Cal.Location = New System.Drawing.Point(5, 98)
        Me.lblCH8_Cal.Name = "lblCH8_Cal"
        Me.lblCH8_Cal.Size = New System.Drawing.Size(110, 30)
        Me.lblCH8_Cal.TabIndex = 45
        Me.lblCH8_Cal.Text = "Channel 8"
        Me.lblCH8_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCH7Load_Cell
        '
        Me.txtCH7Load_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH7Load_Cell.Location = New System.Drawing.Point(244, 58)
        Me.txtCH7Load_Cell.Name = "txtCH7Load_Cell"
        Me.txtCH7Load_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtCH7Load_Cell.TabIndex = 15
        Me.txtCH7Load_Cell.Text = "0"
        Me.txtCH7Load_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH7tonnage
        '
        Me.txtCH7tonnage.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH7tonnage.Location = New System.Drawing.Point(124, 58)
        Me.txtCH7tonnage.Name = "txtCH7tonnage"
        Me.txtCH7tonnage.ReadOnly = True
        Me.txtCH7tonnage.Size = New System.Drawing.Size(110, 30)
        Me.txtCH7tonnage.TabIndex = 0
        Me.txtCH7tonnage.TabStop = False
        Me.txtCH7tonnage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCH7_Cal
        '
        Me.lblCH7_Cal.Location = New System.Drawing.Point(5, 58)
        Me.lblCH7_Cal.Name = "lblCH7_Cal"
        Me.lblCH7_Cal.Size = New System.Drawing.Size(110, 30)
        Me.lblCH7_Cal.TabIndex = 43
        Me.lblCH7_Cal.Text = "Channel 7"
        Me.lblCH7_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnCheckout
        '
        Me.btnCheckout.AutoEllipsis = True
        Me.btnCheckout.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.btnCheckout.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckout.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCheckout.Location = New System.Drawing.Point(5, 420)
        Me.btnCheckout.Name = "btnCheckout"
        Me.btnCheckout.Size = New System.Drawing.Size(95, 46)
        Me.btnCheckout.TabIndex = 49
        Me.btnCheckout.Text = "Alnolor Checkout"
        Me.btnCheckout.UseCompatibleTextRendering = True
        Me.btnCheckout.UseVisualStyleBackColor = False
        Me.btnCheckout.Visible = False
        '
        'grpAlarms
        '
        Me.grpAlarms.Controls.Add(Me.TabControl1)
        Me.grpAlarms.Controls.Add(Me.btnCheckout)
        Me.grpAlarms.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAlarms.Location = New System.Drawing.Point(12, 1)
        Me.grpAlarms.Name = "grpAlarms"
        Me.grpAlarms.Size = New System.Drawing.Size(769, 475)
        Me.grpAlarms.TabIndex = 30
        Me.grpAlarms.TabStop = False
        Me.grpAlarms.Text = "Hardware Configuration"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(6, 26)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(753, 383)
        Me.TabControl1.TabIndex = 50
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage3.Controls.Add(Me.gbFirmware)
        Me.TabPage3.Controls.Add(Me.gbShunt)
        Me.TabPage3.Controls.Add(Me.gbMonitorModel)
        Me.TabPage3.Controls.Add(Me.gbTonFiltering)
        Me.TabPage3.Controls.Add(Me.GroupBox14)
        Me.TabPage3.Controls.Add(Me.gbAutoSet)
        Me.TabPage3.Controls.Add(Me.GroupBox36)
        Me.TabPage3.Controls.Add(Me.gbEnveloping)
        Me.TabPage3.Controls.Add(Me.gbDecPoint)
        Me.TabPage3.Controls.Add(Me.gbChannels)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(745, 354)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Hardware Configuration"
        '
        'gbFirmware
        '
        Me.gbFirmware.Controls.Add(Me.TableLayoutPanel35)
        Me.gbFirmware.Location = New System.Drawing.Point(518, 7)
        Me.gbFirmware.Name = "gbFirmware"
        Me.gbFirmware.Size = New System.Drawing.Size(211, 52)
        Me.gbFirmware.TabIndex = 47
        Me.gbFirmware.TabStop = False
        Me.gbFirmware.Text = "Firmware"
        '
        'TableLayoutPanel35
        '
        Me.TableLayoutPanel35.ColumnCount = 2
        Me.TableLayoutPanel35.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel35.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel35.Controls.Add(Me.txtFirmware, 0, 0)
        Me.TableLayoutPanel35.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel35.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel35.Name = "TableLayoutPanel35"
        Me.TableLayoutPanel35.RowCount = 1
        Me.TableLayoutPanel35.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel35.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel35.Size = New System.Drawing.Size(205, 30)
        Me.TableLayoutPanel35.TabIndex = 0
        '
        'txtFirmware
        '
        Me.txtFirmware.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFirmware.Enabled = False
        Me.txtFirmware.Location = New System.Drawing.Point(3, 3)
        Me.txtFirmware.Name = "txtFirmware"
        Me.txtFirmware.ReadOnly = True
        Me.txtFirmware.Size = New System.Drawing.Size(96, 23)
        Me.txtFirmware.TabIndex = 0
        Me.txtFirmware.TabStop = False
        Me.txtFirmware.Text = "- - - -"
        '
        'gbShunt
        '
        Me.gbShunt.Controls.Add(Me.TableLayoutPanel34)
        Me.gbShunt.Location = New System.Drawing.Point(219, 287)
        Me.gbShunt.Name = "gbShunt"
        Me.gbShunt.Size = New System.Drawing.Size(291, 55)
        Me.gbShunt.TabIndex = 46
        Me.gbShunt.TabStop = False
        Me.gbShunt.Text = "Shunt"
        '
        'TableLayoutPanel34
        '
        Me.TableLayoutPanel34.ColumnCount = 3
        Me.TableLayoutPanel34.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel34.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel34.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel34.Controls.Add(Me.rdShunt1M, 0, 0)
        Me.TableLayoutPanel34.Controls.Add(Me.rdShunt200K, 1, 0)
        Me.TableLayoutPanel34.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel34.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel34.Name = "TableLayoutPanel34"
        Me.TableLayoutPanel34.RowCount = 1
        Me.TableLayoutPanel34.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel34.Size = New System.Drawing.Size(285, 33)
        Me.TableLayoutPanel34.TabIndex = 43
        '
        'rdShunt1M
        '
        Me.rdShunt1M.AutoSize = True
        Me.rdShunt1M.Checked = True
        Me.rdShunt1M.Location = New System.Drawing.Point(3, 3)
        Me.rdShunt1M.Name = "rdShunt1M"
        Me.rdShunt1M.Size = New System.Drawing.Size(61, 21)
        Me.rdShunt1M.TabIndex = 41
        Me.rdShunt1M.TabStop = True
        Me.rdShunt1M.Text = "1Meg"
        Me.rdShunt1M.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rdShunt1M.UseVisualStyleBackColor = True
        '
        'rdShunt200K
        '
        Me.rdShunt200K.AutoSize = True
        Me.rdShunt200K.Location = New System.Drawing.Point(98, 3)
        Me.rdShunt200K.Name = "rdShunt200K"
        Me.rdShunt200K.Size = New System.Drawing.Size(59, 21)
        Me.rdShunt200K.TabIndex = 42
        Me.rdShunt200K.Text = "200K"
        Me.rdShunt200K.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rdShunt200K.UseVisualStyleBackColor = True
        '
        'gbMonitorModel
        '
        Me.gbMonitorModel.Controls.Add(Me.cbMonitorModel)
        Me.gbMonitorModel.Location = New System.Drawing.Point(219, 7)
        Me.gbMonitorModel.Name = "gbMonitorModel"
        Me.gbMonitorModel.Size = New System.Drawing.Size(291, 68)
        Me.gbMonitorModel.TabIndex = 45
        Me.gbMonitorModel.TabStop = False
        Me.gbMonitorModel.Text = "Monitor Model"
        '
        'cbMonitorModel
        '
        Me.cbMonitorModel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cbMonitorModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMonitorModel.FormattingEnabled = True
        Me.cbMonitorModel.Items.AddRange(New Object() {"ZT-SLIM", "LS-ZT", "PWi", "Quik-Learn", "LS Series (RV2)", "SLIM (RV2)", "TQM", "N600"})
        Me.cbMonitorModel.Location = New System.Drawing.Point(6, 23)
        Me.cbMonitorModel.Name = "cbMonitorModel"
        Me.cbMonitorModel.Size = New System.Drawing.Size(279, 28)
        Me.cbMonitorModel.TabIndex = 0
        Me.cbMonitorModel.Text = "- Select Model -"
        '
        'gbTonFiltering
        '
        Me.gbTonFiltering.Controls.Add(Me.TableLayoutPanel28)
        Me.gbTonFiltering.Location = New System.Drawing.Point(518, 232)
        Me.gbTonFiltering.Name = "gbTonFiltering"
        Me.gbTonFiltering.Size = New System.Drawing.Size(211, 110)
        Me.gbTonFiltering.TabIndex = 44
        Me.gbTonFiltering.TabStop = False
        Me.gbTonFiltering.Text = "Tonnage Filtering"
        '
        'TableLayoutPanel28
        '
        Me.TableLayoutPanel28.ColumnCount = 1
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel28.Controls.Add(Me.rdTonFilterNone, 0, 2)
        Me.TableLayoutPanel28.Controls.Add(Me.rdTonFilterNormal, 0, 0)
        Me.TableLayoutPanel28.Controls.Add(Me.rdTonFilterMedium, 0, 1)
        Me.TableLayoutPanel28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel28.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel28.Name = "TableLayoutPanel28"
        Me.TableLayoutPanel28.RowCount = 3
        Me.TableLayoutPanel28.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel28.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel28.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel28.Size = New System.Drawing.Size(205, 88)
        Me.TableLayoutPanel28.TabIndex = 0
        '
        'rdTonFilterNone
        '
        Me.rdTonFilterNone.AutoSize = True
        Me.rdTonFilterNone.Location = New System.Drawing.Point(3, 61)
        Me.rdTonFilterNone.Name = "rdTonFilterNone"
        Me.rdTonFilterNone.Size = New System.Drawing.Size(60, 21)
        Me.rdTonFilterNone.TabIndex = 5
        Me.rdTonFilterNone.Text = "None"
        Me.rdTonFilterNone.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rdTonFilterNone.UseVisualStyleBackColor = True
        '
        'rdTonFilterNormal
        '
        Me.rdTonFilterNormal.AutoSize = True
        Me.rdTonFilterNormal.Checked = True
        Me.rdTonFilterNormal.Location = New System.Drawing.Point(3, 3)
        Me.rdTonFilterNormal.Name = "rdTonFilterNormal"
        Me.rdTonFilterNormal.Size = New System.Drawing.Size(71, 21)
        Me.rdTonFilterNormal.TabIndex = 3
        Me.rdTonFilterNormal.TabStop = True
        Me.rdTonFilterNormal.Text = "Normal"
        Me.rdTonFilterNormal.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rdTonFilterNormal.UseVisualStyleBackColor = True
        '
        'rdTonFilterMedium
        '
        Me.rdTonFilterMedium.AutoSize = True
        Me.rdTonFilterMedium.Location = New System.Drawing.Point(3, 32)
        Me.rdTonFilterMedium.Name = "rdTonFilterMedium"
        Me.rdTonFilterMedium.Size = New System.Drawing.Size(75, 21)
        Me.rdTonFilterMedium.TabIndex = 4
        Me.rdTonFilterMedium.Text = "Medium"
        Me.rdTonFilterMedium.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rdTonFilterMedium.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.TableLayoutPanel12)
        Me.GroupBox14.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(205, 335)
        Me.GroupBox14.TabIndex = 43
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Tonnage Mode"
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.ColumnCount = 1
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.btnTFP, 0, 3)
        Me.TableLayoutPanel12.Controls.Add(Me.btnStandard, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.btnFirstLevel, 0, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.btnSTI, 0, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.btnServo, 0, 4)
        Me.TableLayoutPanel12.Controls.Add(Me.btnMultiStrike, 0, 5)
        Me.TableLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 6
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(199, 313)
        Me.TableLayoutPanel12.TabIndex = 0
        '
        'btnTFP
        '
        Me.btnTFP.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnTFP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTFP.Location = New System.Drawing.Point(3, 159)
        Me.btnTFP.Name = "btnTFP"
    End Sub

End Class
