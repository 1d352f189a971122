Partial Class Setpoints
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'txtHS_CH2
        '
        Me.txtHS_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHS_CH2.Location = New System.Drawing.Point(395, 14)
        Me.txtHS_CH2.Name = "txtHS_CH2"
        Me.txtHS_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtHS_CH2.TabIndex = 5
        Me.txtHS_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHS_CH1
        '
        Me.txtHS_CH1.Enabled = False
        Me.txtHS_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHS_CH1.Location = New System.Drawing.Point(280, 14)
        Me.txtHS_CH1.Name = "txtHS_CH1"
        Me.txtHS_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtHS_CH1.TabIndex = 3
        Me.txtHS_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHS_CH0
        '
        Me.txtHS_CH0.Enabled = False
        Me.txtHS_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHS_CH0.Location = New System.Drawing.Point(165, 14)
        Me.txtHS_CH0.Name = "txtHS_CH0"
        Me.txtHS_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtHS_CH0.TabIndex = 1
        Me.txtHS_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(1, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "High Setpoint:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCH4
        '
        Me.lblCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH4.Location = New System.Drawing.Point(640, 4)
        Me.lblCH4.Name = "lblCH4"
        Me.lblCH4.Size = New System.Drawing.Size(83, 34)
        Me.lblCH4.TabIndex = 33
        Me.lblCH4.Text = "RF"
        Me.lblCH4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH4.UseCompatibleTextRendering = True
        '
        'lblCH3
        '
        Me.lblCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH3.Location = New System.Drawing.Point(525, 4)
        Me.lblCH3.Name = "lblCH3"
        Me.lblCH3.Size = New System.Drawing.Size(83, 34)
        Me.lblCH3.TabIndex = 32
        Me.lblCH3.Text = "LF"
        Me.lblCH3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH3.UseCompatibleTextRendering = True
        '
        'lblCH2
        '
        Me.lblCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH2.Location = New System.Drawing.Point(410, 4)
        Me.lblCH2.Name = "lblCH2"
        Me.lblCH2.Size = New System.Drawing.Size(83, 34)
        Me.lblCH2.TabIndex = 31
        Me.lblCH2.Text = "RR"
        Me.lblCH2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH2.UseCompatibleTextRendering = True
        '
        'lblCH0
        '
        Me.lblCH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH0.Location = New System.Drawing.Point(180, 4)
        Me.lblCH0.Name = "lblCH0"
        Me.lblCH0.Size = New System.Drawing.Size(83, 34)
        Me.lblCH0.TabIndex = 29
        Me.lblCH0.Text = "Total"
        Me.lblCH0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH0.UseCompatibleTextRendering = True
        '
        'lblCH1
        '
        Me.lblCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH1.Location = New System.Drawing.Point(295, 4)
        Me.lblCH1.Name = "lblCH1"
        Me.lblCH1.Size = New System.Drawing.Size(83, 34)
        Me.lblCH1.TabIndex = 30
        Me.lblCH1.Text = "LR"
        Me.lblCH1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH1.UseCompatibleTextRendering = True
        '
        'btnApply
        '
        Me.btnApply.BackColor = System.Drawing.Color.Yellow
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(562, 488)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(105, 45)
        Me.btnApply.TabIndex = 70
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = False
        Me.btnApply.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.Color.Gray
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(673, 488)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(105, 45)
        Me.btnCancel.TabIndex = 71
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        Me.btnCancel.Visible = False
        '
        'TBCNTRL_Setpoints
        '
        Me.TBCNTRL_Setpoints.Controls.Add(Me.TabPage1)
        Me.TBCNTRL_Setpoints.Controls.Add(Me.TabPage2)
        Me.TBCNTRL_Setpoints.Controls.Add(Me.TabPage3)
        Me.TBCNTRL_Setpoints.Controls.Add(Me.TabPage4)
        Me.TBCNTRL_Setpoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBCNTRL_Setpoints.Location = New System.Drawing.Point(12, 6)
        Me.TBCNTRL_Setpoints.Name = "TBCNTRL_Setpoints"
        Me.TBCNTRL_Setpoints.SelectedIndex = 0
        Me.TBCNTRL_Setpoints.Size = New System.Drawing.Size(766, 480)
        Me.TBCNTRL_Setpoints.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.gbRevSetptOuter)
        Me.TabPage1.Controls.Add(Me.lblCH4)
        Me.TabPage1.Controls.Add(Me.gbBench)
        Me.TabPage1.Controls.Add(Me.lblCH3)
        Me.TabPage1.Controls.Add(Me.gbRevTonsOuter)
        Me.TabPage1.Controls.Add(Me.lblCH2)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.lblCH0)
        Me.TabPage1.Controls.Add(Me.lblCH1)
        Me.TabPage1.Controls.Add(Me.gbLowPct)
        Me.TabPage1.Controls.Add(Me.gbHighPct)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(758, 451)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Standard Setpoints (Outer)"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.gbEnvSP_CH0)
        Me.TabPage2.Controls.Add(Me.gbEnvSP_CH1)
        Me.TabPage2.Controls.Add(Me.gbEnvSP_CH2)
        Me.TabPage2.Controls.Add(Me.gbEnvSP_CH3)
        Me.TabPage2.Controls.Add(Me.gbEnvSP_CH4)
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(758, 451)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Envelope Setpoints (Outer)"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(640, 4)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 19)
        Me.Label5.TabIndex = 47
        Me.Label5.Text = "Zone 5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(525, 4)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(83, 19)
        Me.Label14.TabIndex = 46
        Me.Label14.Text = "Zone 4"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(410, 4)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(83, 19)
        Me.Label16.TabIndex = 45
        Me.Label16.Text = "Zone 3"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(180, 4)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(83, 19)
        Me.Label18.TabIndex = 43
        Me.Label18.Text = "Zone 1"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(295, 4)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(83, 19)
        Me.Label19.TabIndex = 44
        Me.Label19.Text = "Zone 2"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'gbEnvSP_CH0
        '
        Me.gbEnvSP_CH0.Controls.Add(Me.txtChannel0_Low_Zone5)
        Me.gbEnvSP_CH0.Controls.Add(Me.txtChannel0_Low_Zone4)
        Me.gbEnvSP_CH0.Controls.Add(Me.txtChannel0_Low_Zone3)
        Me.gbEnvSP_CH0.Controls.Add(Me.txtChannel0_Low_Zone2)
        Me.gbEnvSP_CH0.Controls.Add(Me.txtChannel0_Low_Zone1)
        Me.gbEnvSP_CH0.Controls.Add(Me.Label4)
        Me.gbEnvSP_CH0.Controls.Add(Me.txtChannel0_High_Zone5)
        Me.gbEnvSP_CH0.Controls.Add(Me.txtChannel0_High_Zone4)
        Me.gbEnvSP_CH0.Controls.Add(Me.txtChannel0_High_Zone3)
        Me.gbEnvSP_CH0.Controls.Add(Me.txtChannel0_High_Zone2)
        Me.gbEnvSP_CH0.Controls.Add(Me.txtChannel0_High_Zone1)
        Me.gbEnvSP_CH0.Controls.Add(Me.Label6)
        Me.gbEnvSP_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEnvSP_CH0.Location = New System.Drawing.Point(16, 18)
        Me.gbEnvSP_CH0.Name = "gbEnvSP_CH0"
        Me.gbEnvSP_CH0.Size = New System.Drawing.Size(723, 73)
        Me.gbEnvSP_CH0.TabIndex = 50
        Me.gbEnvSP_CH0.TabStop = False
        '
        'txtChannel0_Low_Zone5
        '
        Me.txtChannel0_Low_Zone5.Enabled = False
        Me.txtChannel0_Low_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel0_Low_Zone5.Location = New System.Drawing.Point(625, 43)
        Me.txtChannel0_Low_Zone5.Name = "txtChannel0_Low_Zone5"
        Me.txtChannel0_Low_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel0_Low_Zone5.TabIndex = 15
        Me.txtChannel0_Low_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel0_Low_Zone4
        '
        Me.txtChannel0_Low_Zone4.Enabled = False
        Me.txtChannel0_Low_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel0_Low_Zone4.Location = New System.Drawing.Point(510, 43)
        Me.txtChannel0_Low_Zone4.Name = "txtChannel0_Low_Zone4"
        Me.txtChannel0_Low_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel0_Low_Zone4.TabIndex = 14
        Me.txtChannel0_Low_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel0_Low_Zone3
        '
        Me.txtChannel0_Low_Zone3.Enabled = False
        Me.txtChannel0_Low_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel0_Low_Zone3.Location = New System.Drawing.Point(395, 43)
        Me.txtChannel0_Low_Zone3.Name = "txtChannel0_Low_Zone3"
        Me.txtChannel0_Low_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel0_Low_Zone3.TabIndex = 13
        Me.txtChannel0_Low_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel0_Low_Zone2
        '
        Me.txtChannel0_Low_Zone2.Enabled = False
        Me.txtChannel0_Low_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel0_Low_Zone2.Location = New System.Drawing.Point(280, 43)
        Me.txtChannel0_Low_Zone2.Name = "txtChannel0_Low_Zone2"
        Me.txtChannel0_Low_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel0_Low_Zone2.TabIndex = 12
        Me.txtChannel0_Low_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel0_Low_Zone1
        '
        Me.txtChannel0_Low_Zone1.Enabled = False
        Me.txtChannel0_Low_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel0_Low_Zone1.Location = New System.Drawing.Point(165, 43)
        Me.txtChannel0_Low_Zone1.Name = "txtChannel0_Low_Zone1"
        Me.txtChannel0_Low_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel0_Low_Zone1.TabIndex = 11
        Me.txtChannel0_Low_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 47)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(142, 17)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Channel 0 Low %:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtChannel0_High_Zone5
        '
        Me.txtChannel0_High_Zone5.Enabled = False
        Me.txtChannel0_High_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel0_High_Zone5.Location = New System.Drawing.Point(625, 14)
        Me.txtChannel0_High_Zone5.Name = "txtChannel0_High_Zone5"
        Me.txtChannel0_High_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel0_High_Zone5.TabIndex = 5
        Me.txtChannel0_High_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel0_High_Zone4
        '
        Me.txtChannel0_High_Zone4.Enabled = False
        Me.txtChannel0_High_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel0_High_Zone4.Location = New System.Drawing.Point(510, 14)
        Me.txtChannel0_High_Zone4.Name = "txtChannel0_High_Zone4"
        Me.txtChannel0_High_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel0_High_Zone4.TabIndex = 4
        Me.txtChannel0_High_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel0_High_Zone3
        '
        Me.txtChannel0_High_Zone3.Enabled = False
        Me.txtChannel0_High_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel0_High_Zone3.Location = New System.Drawing.Point(395, 14)
        Me.txtChannel0_High_Zone3.Name = "txtChannel0_High_Zone3"
        Me.txtChannel0_High_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel0_High_Zone3.TabIndex = 3
        Me.txtChannel0_High_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel0_High_Zone2
        '
        Me.txtChannel0_High_Zone2.Enabled = False
        Me.txtChannel0_High_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel0_High_Zone2.Location = New System.Drawing.Point(280, 14)
        Me.txtChannel0_High_Zone2.Name = "txtChannel0_High_Zone2"
        Me.txtChannel0_High_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel0_High_Zone2.TabIndex = 2
        Me.txtChannel0_High_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel0_High_Zone1
        '
        Me.txtChannel0_High_Zone1.Enabled = False
        Me.txtChannel0_High_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel0_High_Zone1.Location = New System.Drawing.Point(165, 14)
        Me.txtChannel0_High_Zone1.Name = "txtChannel0_High_Zone1"
        Me.txtChannel0_High_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel0_High_Zone1.TabIndex = 1
        Me.txtChannel0_High_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(17, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(142, 17)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Channel 0 High %:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbEnvSP_CH1
        '
        Me.gbEnvSP_CH1.Controls.Add(Me.txtChannel1_Low_Zone5)
        Me.gbEnvSP_CH1.Controls.Add(Me.txtChannel1_Low_Zone4)
        Me.gbEnvSP_CH1.Controls.Add(Me.txtChannel1_Low_Zone3)
        Me.gbEnvSP_CH1.Controls.Add(Me.txtChannel1_Low_Zone2)
        Me.gbEnvSP_CH1.Controls.Add(Me.txtChannel1_Low_Zone1)
        Me.gbEnvSP_CH1.Controls.Add(Me.Label15)
        Me.gbEnvSP_CH1.Controls.Add(Me.txtChannel1_High_Zone5)
        Me.gbEnvSP_CH1.Controls.Add(Me.txtChannel1_High_Zone4)
        Me.gbEnvSP_CH1.Controls.Add(Me.txtChannel1_High_Zone3)
        Me.gbEnvSP_CH1.Controls.Add(Me.txtChannel1_High_Zone2)
        Me.gbEnvSP_CH1.Controls.Add(Me.txtChannel1_High_Zone1)
        Me.gbEnvSP_CH1.Controls.Add(Me.Label17)
        Me.gbEnvSP_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEnvSP_CH1.Location = New System.Drawing.Point(16, 89)
        Me.gbEnvSP_CH1.Name = "gbEnvSP_CH1"
        Me.gbEnvSP_CH1.Size = New System.Drawing.Size(723, 73)
        Me.gbEnvSP_CH1.TabIndex = 51
        Me.gbEnvSP_CH1.TabStop = False
        '
        'txtChannel1_Low_Zone5
        '
        Me.txtChannel1_Low_Zone5.Enabled = False
        Me.txtChannel1_Low_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel1_Low_Zone5.Location = New System.Drawing.Point(625, 43)
        Me.txtChannel1_Low_Zone5.Name = "txtChannel1_Low_Zone5"
        Me.txtChannel1_Low_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel1_Low_Zone5.TabIndex = 21
        Me.txtChannel1_Low_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel1_Low_Zone4
        '
        Me.txtChannel1_Low_Zone4.Enabled = False
        Me.txtChannel1_Low_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel1_Low_Zone4.Location = New System.Drawing.Point(510, 43)
        Me.txtChannel1_Low_Zone4.Name = "txtChannel1_Low_Zone4"
        Me.txtChannel1_Low_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel1_Low_Zone4.TabIndex = 20
        Me.txtChannel1_Low_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel1_Low_Zone3
        '
        Me.txtChannel1_Low_Zone3.Enabled = False
        Me.txtChannel1_Low_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel1_Low_Zone3.Location = New System.Drawing.Point(395, 43)
        Me.txtChannel1_Low_Zone3.Name = "txtChannel1_Low_Zone3"
        Me.txtChannel1_Low_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel1_Low_Zone3.TabIndex = 19
        Me.txtChannel1_Low_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel1_Low_Zone2
        '
        Me.txtChannel1_Low_Zone2.Enabled = False
        Me.txtChannel1_Low_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel1_Low_Zone2.Location = New System.Drawing.Point(280, 43)
        Me.txtChannel1_Low_Zone2.Name = "txtChannel1_Low_Zone2"
        Me.txtChannel1_Low_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel1_Low_Zone2.TabIndex = 18
        Me.txtChannel1_Low_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel1_Low_Zone1
        '
        Me.txtChannel1_Low_Zone1.Enabled = False
        Me.txtChannel1_Low_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel1_Low_Zone1.Location = New System.Drawing.Point(165, 43)
        Me.txtChannel1_Low_Zone1.Name = "txtChannel1_Low_Zone1"
        Me.txtChannel1_Low_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel1_Low_Zone1.TabIndex = 17
        Me.txtChannel1_Low_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(17, 47)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(142, 17)
        Me.Label15.TabIndex = 10
        Me.Label15.Text = "Channel 1 Low %:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtChannel1_High_Zone5
        '
        Me.txtChannel1_High_Zone5.Enabled = False
        Me.txtChannel1_High_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel1_High_Zone5.Location = New System.Drawing.Point(625, 14)
        Me.txtChannel1_High_Zone5.Name = "txtChannel1_High_Zone5"
        Me.txtChannel1_High_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel1_High_Zone5.TabIndex = 16
        Me.txtChannel1_High_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel1_High_Zone4
        '
        Me.txtChannel1_High_Zone4.Enabled = False
        Me.txtChannel1_High_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel1_High_Zone4.Location = New System.Drawing.Point(510, 14)
        Me.txtChannel1_High_Zone4.Name = "txtChannel1_High_Zone4"
        Me.txtChannel1_High_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel1_High_Zone4.TabIndex = 15
        Me.txtChannel1_High_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel1_High_Zone3
        '
        Me.txtChannel1_High_Zone3.Enabled = False
        Me.txtChannel1_High_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel1_High_Zone3.Location = New System.Drawing.Point(395, 14)
        Me.txtChannel1_High_Zone3.Name = "txtChannel1_High_Zone3"
        Me.txtChannel1_High_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel1_High_Zone3.TabIndex = 14
        Me.txtChannel1_High_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel1_High_Zone2
        '
        Me.txtChannel1_High_Zone2.Enabled = False
        Me.txtChannel1_High_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel1_High_Zone2.Location = New System.Drawing.Point(280, 14)
        Me.txtChannel1_High_Zone2.Name = "txtChannel1_High_Zone2"
        Me.txtChannel1_High_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel1_High_Zone2.TabIndex = 13
        Me.txtChannel1_High_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel1_High_Zone1
        '
        Me.txtChannel1_High_Zone1.Enabled = False
        Me.txtChannel1_High_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel1_High_Zone1.Location = New System.Drawing.Point(165, 14)
        Me.txtChannel1_High_Zone1.Name = "txtChannel1_High_Zone1"
        Me.txtChannel1_High_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel1_High_Zone1.TabIndex = 12
        Me.txtChannel1_High_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(17, 17)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(142, 17)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Channel 1 High %:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbEnvSP_CH2
        '
        Me.gbEnvSP_CH2.Controls.Add(Me.txtChannel2_Low_Zone5)
        Me.gbEnvSP_CH2.Controls.Add(Me.txtChannel2_Low_Zone4)
        Me.gbEnvSP_CH2.Controls.Add(Me.txtChannel2_Low_Zone3)
        Me.gbEnvSP_CH2.Controls.Add(Me.txtChannel2_Low_Zone2)
        Me.gbEnvSP_CH2.Controls.Add(Me.txtChannel2_Low_Zone1)
        Me.gbEnvSP_CH2.Controls.Add(Me.Label20)
        Me.gbEnvSP_CH2.Controls.Add(Me.txtChannel2_High_Zone5)
        Me.gbEnvSP_CH2.Controls.Add(Me.txtChannel2_High_Zone4)
        Me.gbEnvSP_CH2.Controls.Add(Me.txtChannel2_High_Zone3)
        Me.gbEnvSP_CH2.Controls.Add(Me.txtChannel2_High_Zone2)
        Me.gbEnvSP_CH2.Controls.Add(Me.txtChannel2_High_Zone1)
        Me.gbEnvSP_CH2.Controls.Add(Me.Label21)
        Me.gbEnvSP_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEnvSP_CH2.Location = New System.Drawing.Point(16, 160)
        Me.gbEnvSP_CH2.Name = "gbEnvSP_CH2"
        Me.gbEnvSP_CH2.Size = New System.Drawing.Size(723, 73)
        Me.gbEnvSP_CH2.TabIndex = 52
        Me.gbEnvSP_CH2.TabStop = False
        '
        'txtChannel2_Low_Zone5
        '
        Me.txtChannel2_Low_Zone5.Enabled = False
        Me.txtChannel2_Low_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel2_Low_Zone5.Location = New System.Drawing.Point(625, 43)
        Me.txtChannel2_Low_Zone5.Name = "txtChannel2_Low_Zone5"
        Me.txtChannel2_Low_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel2_Low_Zone5.TabIndex = 31
        Me.txtChannel2_Low_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel2_Low_Zone4
        '
        Me.txtChannel2_Low_Zone4.Enabled = False
        Me.txtChannel2_Low_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel2_Low_Zone4.Location = New System.Drawing.Point(510, 43)
        Me.txtChannel2_Low_Zone4.Name = "txtChannel2_Low_Zone4"
        Me.txtChannel2_Low_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel2_Low_Zone4.TabIndex = 30
        Me.txtChannel2_Low_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel2_Low_Zone3
        '
        Me.txtChannel2_Low_Zone3.Enabled = False
        Me.txtChannel2_Low_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel2_Low_Zone3.Location = New System.Drawing.Point(395, 43)
        Me.txtChannel2_Low_Zone3.Name = "txtChannel2_Low_Zone3"
        Me.txtChannel2_Low_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel2_Low_Zone3.TabIndex = 29
        Me.txtChannel2_Low_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel2_Low_Zone2
        '
        Me.txtChannel2_Low_Zone2.Enabled = False
        Me.txtChannel2_Low_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel2_Low_Zone2.Location = New System.Drawing.Point(280, 43)
        Me.txtChannel2_Low_Zone2.Name = "txtChannel2_Low_Zone2"
        Me.txtChannel2_Low_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel2_Low_Zone2.TabIndex = 28
        Me.txtChannel2_Low_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel2_Low_Zone1
        '
        Me.txtChannel2_Low_Zone1.Enabled = False
        Me.txtChannel2_Low_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel2_Low_Zone1.Location = New System.Drawing.Point(165, 43)
        Me.txtChannel2_Low_Zone1.Name = "txtChannel2_Low_Zone1"
        Me.txtChannel2_Low_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel2_Low_Zone1.TabIndex = 27
        Me.txtChannel2_Low_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(17, 47)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(142, 17)
        Me.Label20.TabIndex = 10
        Me.Label20.Text = "Channel 2 Low %:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtChannel2_High_Zone5
        '
        Me.txtChannel2_High_Zone5.Enabled = False
        Me.txtChannel2_High_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel2_High_Zone5.Location = New System.Drawing.Point(625, 14)
        Me.txtChannel2_High_Zone5.Name = "txtChannel2_High_Zone5"
        Me.txtChannel2_High_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel2_High_Zone5.TabIndex = 26
        Me.txtChannel2_High_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel2_High_Zone4
        '
        Me.txtChannel2_High_Zone4.Enabled = False
        Me.txtChannel2_High_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel2_High_Zone4.Location = New System.Drawing.Point(510, 14)
        Me.txtChannel2_High_Zone4.Name = "txtChannel2_High_Zone4"
        Me.txtChannel2_High_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel2_High_Zone4.TabIndex = 25
        Me.txtChannel2_High_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel2_High_Zone3
        '
        Me.txtChannel2_High_Zone3.Enabled = False
        Me.txtChannel2_High_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel2_High_Zone3.Location = New System.Drawing.Point(395, 14)
        Me.txtChannel2_High_Zone3.Name = "txtChannel2_High_Zone3"
        Me.txtChannel2_High_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel2_High_Zone3.TabIndex = 24
        Me.txtChannel2_High_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel2_High_Zone2
        '
        Me.txtChannel2_High_Zone2.Enabled = False
        Me.txtChannel2_High_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel2_High_Zone2.Location = New System.Drawing.Point(280, 14)
        Me.txtChannel2_High_Zone2.Name = "txtChannel2_High_Zone2"
        Me.txtChannel2_High_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel2_High_Zone2.TabIndex = 23
        Me.txtChannel2_High_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel2_High_Zone1
        '
        Me.txtChannel2_High_Zone1.Enabled = False
        Me.txtChannel2_High_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel2_High_Zone1.Location = New System.Drawing.Point(165, 14)
        Me.txtChannel2_High_Zone1.Name = "txtChannel2_High_Zone1"
        Me.txtChannel2_High_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel2_High_Zone1.TabIndex = 22
        Me.txtChannel2_High_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(17, 17)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(142, 17)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Channel 2 High %:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbEnvSP_CH3
        '
        Me.gbEnvSP_CH3.Controls.Add(Me.txtChannel3_Low_Zone5)
        Me.gbEnvSP_CH3.Controls.Add(Me.txtChannel3_Low_Zone4)
        Me.gbEnvSP_CH3.Controls.Add(Me.txtChannel3_Low_Zone3)
        Me.gbEnvSP_CH3.Controls.Add(Me.txtChannel3_Low_Zone2)
        Me.gbEnvSP_CH3.Controls.Add(Me.txtChannel3_Low_Zone1)
        Me.gbEnvSP_CH3.Controls.Add(Me.Label22)
        Me.gbEnvSP_CH3.Controls.Add(Me.txtChannel3_High_Zone5)
        Me.gbEnvSP_CH3.Controls.Add(Me.txtChannel3_High_Zone4)
        Me.gbEnvSP_CH3.Controls.Add(Me.txtChannel3_High_Zone3)
        Me.gbEnvSP_CH3.Controls.Add(Me.txtChannel3_High_Zone2)
        Me.gbEnvSP_CH3.Controls.Add(Me.txtChannel3_High_Zone1)
        Me.gbEnvSP_CH3.Controls.Add(Me.Label23)
        Me.gbEnvSP_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEnvSP_CH3.Location = New System.Drawing.Point(16, 230)
        Me.gbEnvSP_CH3.Name = "gbEnvSP_CH3"
        Me.gbEnvSP_CH3.Size = New System.Drawing.Size(723, 73)
        Me.gbEnvSP_CH3.TabIndex = 53
        Me.gbEnvSP_CH3.TabStop = False
        '
        'txtChannel3_Low_Zone5
        '
        Me.txtChannel3_Low_Zone5.Enabled = False
        Me.txtChannel3_Low_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel3_Low_Zone5.Location = New System.Drawing.Point(625, 43)
        Me.txtChannel3_Low_Zone5.Name = "txtChannel3_Low_Zone5"
        Me.txtChannel3_Low_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel3_Low_Zone5.TabIndex = 15
        Me.txtChannel3_Low_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel3_Low_Zone4
        '
        Me.txtChannel3_Low_Zone4.Enabled = False
        Me.txtChannel3_Low_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel3_Low_Zone4.Location = New System.Drawing.Point(510, 43)
        Me.txtChannel3_Low_Zone4.Name = "txtChannel3_Low_Zone4"
        Me.txtChannel3_Low_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel3_Low_Zone4.TabIndex = 14
        Me.txtChannel3_Low_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel3_Low_Zone3
        '
        Me.txtChannel3_Low_Zone3.Enabled = False
        Me.txtChannel3_Low_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel3_Low_Zone3.Location = New System.Drawing.Point(395, 43)
        Me.txtChannel3_Low_Zone3.Name = "txtChannel3_Low_Zone3"
        Me.txtChannel3_Low_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel3_Low_Zone3.TabIndex = 13
        Me.txtChannel3_Low_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel3_Low_Zone2
        '
        Me.txtChannel3_Low_Zone2.Enabled = False
        Me.txtChannel3_Low_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel3_Low_Zone2.Location = New System.Drawing.Point(280, 43)
        Me.txtChannel3_Low_Zone2.Name = "txtChannel3_Low_Zone2"
        Me.txtChannel3_Low_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel3_Low_Zone2.TabIndex = 12
        Me.txtChannel3_Low_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel3_Low_Zone1
        '
        Me.txtChannel3_Low_Zone1.Enabled = False
        Me.txtChannel3_Low_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel3_Low_Zone1.Location = New System.Drawing.Point(165, 43)
        Me.txtChannel3_Low_Zone1.Name = "txtChannel3_Low_Zone1"
        Me.txtChannel3_Low_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel3_Low_Zone1.TabIndex = 11
        Me.txtChannel3_Low_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(17, 47)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(142, 17)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "Channel 3 Low %:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtChannel3_High_Zone5
        '
        Me.txtChannel3_High_Zone5.Enabled = False
        Me.txtChannel3_High_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel3_High_Zone5.Location = New System.Drawing.Point(625, 14)
        Me.txtChannel3_High_Zone5.Name = "txtChannel3_High_Zone5"
        Me.txtChannel3_High_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel3_High_Zone5.TabIndex = 9
        Me.txtChannel3_High_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel3_High_Zone4
        '
        Me.txtChannel3_High_Zone4.Enabled = False
        Me.txtChannel3_High_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel3_High_Zone4.Location = New System.Drawing.Point(510, 14)
        Me.txtChannel3_High_Zone4.Name = "txtChannel3_High_Zone4"
        Me.txtChannel3_High_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel3_High_Zone4.TabIndex = 7
        Me.txtChannel3_High_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel3_High_Zone3
        '
        Me.txtChannel3_High_Zone3.Enabled = False
        Me.txtChannel3_High_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel3_High_Zone3.Location = New System.Drawing.Point(395, 14)
        Me.txtChannel3_High_Zone3.Name = "txtChannel3_High_Zone3"
        Me.txtChannel3_High_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel3_High_Zone3.TabIndex = 5
        Me.txtChannel3_High_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel3_High_Zone2
        '
        Me.txtChannel3_High_Zone2.Enabled = False
        Me.txtChannel3_High_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel3_High_Zone2.Location = New System.Drawing.Point(280, 14)
        Me.txtChannel3_High_Zone2.Name = "txtChannel3_High_Zone2"
        Me.txtChannel3_High_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel3_High_Zone2.TabIndex = 3
        Me.txtChannel3_High_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel3_High_Zone1
        '
        Me.txtChannel3_High_Zone1.Enabled = False
        Me.txtChannel3_High_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel3_High_Zone1.Location = New System.Drawing.Point(165, 14)
        Me.txtChannel3_High_Zone1.Name = "txtChannel3_High_Zone1"
        Me.txtChannel3_High_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel3_High_Zone1.TabIndex = 1
        Me.txtChannel3_High_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(17, 17)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(142, 17)
        Me.Label23.TabIndex = 0
        Me.Label23.Text = "Channel 3 High %:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbEnvSP_CH4
        '
        Me.gbEnvSP_CH4.Controls.Add(Me.txtChannel4_Low_Zone5)
        Me.gbEnvSP_CH4.Controls.Add(Me.txtChannel4_Low_Zone4)
        Me.gbEnvSP_CH4.Controls.Add(Me.txtChannel4_Low_Zone3)
        Me.gbEnvSP_CH4.Controls.Add(Me.txtChannel4_Low_Zone2)
        Me.gbEnvSP_CH4.Controls.Add(Me.txtChannel4_Low_Zone1)
        Me.gbEnvSP_CH4.Controls.Add(Me.Label24)
        Me.gbEnvSP_CH4.Controls.Add(Me.txtChannel4_High_Zone5)
        Me.gbEnvSP_CH4.Controls.Add(Me.txtChannel4_High_Zone4)
        Me.gbEnvSP_CH4.Controls.Add(Me.txtChannel4_High_Zone3)
        Me.gbEnvSP_CH4.Controls.Add(Me.txtChannel4_High_Zone2)
        Me.gbEnvSP_CH4.Controls.Add(Me.txtChannel4_High_Zone1)
        Me.gbEnvSP_CH4.Controls.Add(Me.Label25)
        Me.gbEnvSP_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEnvSP_CH4.Location = New System.Drawing.Point(16, 301)
        Me.gbEnvSP_CH4.Name = "gbEnvSP_CH4"
        Me.gbEnvSP_CH4.Size = New System.Drawing.Size(723, 73)
        Me.gbEnvSP_CH4.TabIndex = 54
        Me.gbEnvSP_CH4.TabStop = False
        '
        'txtChannel4_Low_Zone5
        '
        Me.txtChannel4_Low_Zone5.Enabled = False
        Me.txtChannel4_Low_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel4_Low_Zone5.Location = New System.Drawing.Point(625, 43)
        Me.txtChannel4_Low_Zone5.Name = "txtChannel4_Low_Zone5"
        Me.txtChannel4_Low_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel4_Low_Zone5.TabIndex = 15
        Me.txtChannel4_Low_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel4_Low_Zone4
        '
        Me.txtChannel4_Low_Zone4.Enabled = False
        Me.txtChannel4_Low_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel4_Low_Zone4.Location = New System.Drawing.Point(510, 43)
        Me.txtChannel4_Low_Zone4.Name = "txtChannel4_Low_Zone4"
        Me.txtChannel4_Low_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel4_Low_Zone4.TabIndex = 14
        Me.txtChannel4_Low_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel4_Low_Zone3
        '
        Me.txtChannel4_Low_Zone3.Enabled = False
        Me.txtChannel4_Low_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel4_Low_Zone3.Location = New System.Drawing.Point(395, 43)
        Me.txtChannel4_Low_Zone3.Name = "txtChannel4_Low_Zone3"
        Me.txtChannel4_Low_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel4_Low_Zone3.TabIndex = 13
        Me.txtChannel4_Low_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel4_Low_Zone2
        '
        Me.txtChannel4_Low_Zone2.Enabled = False
        Me.txtChannel4_Low_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel4_Low_Zone2.Location = New System.Drawing.Point(280, 43)
        Me.txtChannel4_Low_Zone2.Name = "txtChannel4_Low_Zone2"
        Me.txtChannel4_Low_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel4_Low_Zone2.TabIndex = 12
        Me.txtChannel4_Low_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel4_Low_Zone1
        '
        Me.txtChannel4_Low_Zone1.Enabled = False
        Me.txtChannel4_Low_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel4_Low_Zone1.Location = New System.Drawing.Point(165, 43)
        Me.txtChannel4_Low_Zone1.Name = "txtChannel4_Low_Zone1"
        Me.txtChannel4_Low_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel4_Low_Zone1.TabIndex = 11
        Me.txtChannel4_Low_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(17, 47)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(142, 17)
        Me.Label24.TabIndex = 10
        Me.Label24.Text = "Channel 4 Low %:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtChannel4_High_Zone5
        '
        Me.txtChannel4_High_Zone5.Enabled = False
    End Sub
End Class
