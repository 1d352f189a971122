Partial Class Configure
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        btnHighEnv_Stop.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnHighEnv_Stop.ForeColor = Drawing.Color.Black
        btnHighEnv_Stop.Location = New Drawing.Point(650, 314)
        btnHighEnv_Stop.Name = "btnHighEnv_Stop"
        btnHighEnv_Stop.Size = New Drawing.Size(78, 35)
        btnHighEnv_Stop.TabIndex = 47
        btnHighEnv_Stop.Text = "Top"
        btnHighEnv_Stop.UseCompatibleTextRendering = True
        btnHighEnv_Stop.UseVisualStyleBackColor = False
        '
        'btnLowEnv_Stop
        '
        btnLowEnv_Stop.AutoEllipsis = True
        btnLowEnv_Stop.BackColor = Drawing.Color.Yellow
        btnLowEnv_Stop.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnLowEnv_Stop.ForeColor = Drawing.Color.Black
        btnLowEnv_Stop.Location = New Drawing.Point(650, 364)
        btnLowEnv_Stop.Name = "btnLowEnv_Stop"
        btnLowEnv_Stop.Size = New Drawing.Size(78, 35)
        btnLowEnv_Stop.TabIndex = 47
        btnLowEnv_Stop.Text = "Top"
        btnLowEnv_Stop.UseCompatibleTextRendering = True
        btnLowEnv_Stop.UseVisualStyleBackColor = False
        '
        'Label30
        '
        Label30.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30.Location = New Drawing.Point(4, 53)
        Label30.Name = "Label30"
        Label30.Size = New Drawing.Size(120, 40)
        Label30.TabIndex = 0
        Label30.Text = "Capacity:"
        Label30.TextAlign = Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv4_Byp
        '
        btnLowEnv4_Byp.AutoEllipsis = True
        btnLowEnv4_Byp.BackColor = Drawing.Color.Lime
        btnLowEnv4_Byp.ForeColor = Drawing.Color.Black
        btnLowEnv4_Byp.Location = New Drawing.Point(548, 364)
        btnLowEnv4_Byp.Name = "btnLowEnv4_Byp"
        btnLowEnv4_Byp.Size = New Drawing.Size(78, 35)
        btnLowEnv4_Byp.TabIndex = 41
        btnLowEnv4_Byp.Text = "Monitor"
        btnLowEnv4_Byp.UseCompatibleTextRendering = True
        btnLowEnv4_Byp.UseVisualStyleBackColor = False
        '
        'Label25
        '
        Label25.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label25.Location = New Drawing.Point(4, 102)
        Label25.Name = "Label25"
        Label25.Size = New Drawing.Size(120, 44)
        Label25.TabIndex = 0
        Label25.Text = "CCM:"
        Label25.TextAlign = Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv3_Byp
        '
        btnLowEnv3_Byp.AutoEllipsis = True
        btnLowEnv3_Byp.BackColor = Drawing.Color.Lime
        btnLowEnv3_Byp.ForeColor = Drawing.Color.Black
        btnLowEnv3_Byp.Location = New Drawing.Point(446, 364)
        btnLowEnv3_Byp.Name = "btnLowEnv3_Byp"
        btnLowEnv3_Byp.Size = New Drawing.Size(78, 35)
        btnLowEnv3_Byp.TabIndex = 41
        btnLowEnv3_Byp.Text = "Monitor"
        btnLowEnv3_Byp.UseCompatibleTextRendering = True
        btnLowEnv3_Byp.UseVisualStyleBackColor = False
        '
        'Label26
        '
        Label26.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label26.Location = New Drawing.Point(4, 154)
        Label26.Name = "Label26"
        Label26.Size = New Drawing.Size(120, 44)
        Label26.TabIndex = 0
        Label26.Text = "High Setpoint:"
        Label26.TextAlign = Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv2_Byp
        '
        btnLowEnv2_Byp.AutoEllipsis = True
        btnLowEnv2_Byp.BackColor = Drawing.Color.Lime
        btnLowEnv2_Byp.ForeColor = Drawing.Color.Black
        btnLowEnv2_Byp.Location = New Drawing.Point(341, 364)
        btnLowEnv2_Byp.Name = "btnLowEnv2_Byp"
        btnLowEnv2_Byp.Size = New Drawing.Size(78, 35)
        btnLowEnv2_Byp.TabIndex = 3
        btnLowEnv2_Byp.Text = "Monitor"
        btnLowEnv2_Byp.UseCompatibleTextRendering = True
        btnLowEnv2_Byp.UseVisualStyleBackColor = False
        '
        'Label27
        '
        Label27.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label27.Location = New Drawing.Point(4, 207)
        Label27.Name = "Label27"
        Label27.Size = New Drawing.Size(120, 44)
        Label27.TabIndex = 0
        Label27.Text = "Low Setpoint:"
        Label27.TextAlign = Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv1_Byp
        '
        btnLowEnv1_Byp.AutoEllipsis = True
        btnLowEnv1_Byp.BackColor = Drawing.Color.Lime
        btnLowEnv1_Byp.ForeColor = Drawing.Color.Black
        btnLowEnv1_Byp.Location = New Drawing.Point(240, 364)
        btnLowEnv1_Byp.Name = "btnLowEnv1_Byp"
        btnLowEnv1_Byp.Size = New Drawing.Size(78, 35)
        btnLowEnv1_Byp.TabIndex = 2
        btnLowEnv1_Byp.Text = "Monitor"
        btnLowEnv1_Byp.UseCompatibleTextRendering = True
        btnLowEnv1_Byp.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Label28.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label28.Location = New Drawing.Point(4, 259)
        Label28.Name = "Label28"
        Label28.Size = New Drawing.Size(120, 44)
        Label28.TabIndex = 0
        Label28.Text = "Reverse:"
        Label28.TextAlign = Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv0_Byp
        '
        btnLowEnv0_Byp.AutoEllipsis = True
        btnLowEnv0_Byp.BackColor = Drawing.Color.Lime
        btnLowEnv0_Byp.ForeColor = Drawing.Color.Black
        btnLowEnv0_Byp.Location = New Drawing.Point(140, 364)
        btnLowEnv0_Byp.Name = "btnLowEnv0_Byp"
        btnLowEnv0_Byp.Size = New Drawing.Size(78, 35)
        btnLowEnv0_Byp.TabIndex = 1
        btnLowEnv0_Byp.Text = "Monitor"
        btnLowEnv0_Byp.UseCompatibleTextRendering = True
        btnLowEnv0_Byp.UseVisualStyleBackColor = False
        '
        'btnHighEnv0_Byp
        '
        btnHighEnv0_Byp.AutoEllipsis = True
        btnHighEnv0_Byp.BackColor = Drawing.Color.Lime
        btnHighEnv0_Byp.ForeColor = Drawing.Color.Black
        btnHighEnv0_Byp.Location = New Drawing.Point(140, 315)
        btnHighEnv0_Byp.Name = "btnHighEnv0_Byp"
        btnHighEnv0_Byp.Size = New Drawing.Size(78, 35)
        btnHighEnv0_Byp.TabIndex = 1
        btnHighEnv0_Byp.Text = "Monitor"
        btnHighEnv0_Byp.UseCompatibleTextRendering = True
        btnHighEnv0_Byp.UseVisualStyleBackColor = False
        '
        'btnRev0_Byp
        '
        btnRev0_Byp.AutoEllipsis = True
        btnRev0_Byp.BackColor = Drawing.Color.Lime
        btnRev0_Byp.ForeColor = Drawing.Color.Black
        btnRev0_Byp.Location = New Drawing.Point(140, 264)
        btnRev0_Byp.Name = "btnRev0_Byp"
        btnRev0_Byp.Size = New Drawing.Size(78, 35)
        btnRev0_Byp.TabIndex = 1
        btnRev0_Byp.Text = "Monitor"
        btnRev0_Byp.UseCompatibleTextRendering = True
        btnRev0_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS0_Byp
        '
        btnLowS0_Byp.AutoEllipsis = True
        btnLowS0_Byp.BackColor = Drawing.Color.Lime
        btnLowS0_Byp.ForeColor = Drawing.Color.Black
        btnLowS0_Byp.Location = New Drawing.Point(140, 212)
        btnLowS0_Byp.Name = "btnLowS0_Byp"
        btnLowS0_Byp.Size = New Drawing.Size(78, 35)
        btnLowS0_Byp.TabIndex = 1
        btnLowS0_Byp.Text = "Monitor"
        btnLowS0_Byp.UseCompatibleTextRendering = True
        btnLowS0_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS0_Byp
        '
        btnHighS0_Byp.AutoEllipsis = True
        btnHighS0_Byp.BackColor = Drawing.Color.Lime
        btnHighS0_Byp.ForeColor = Drawing.Color.Black
        btnHighS0_Byp.Location = New Drawing.Point(140, 159)
        btnHighS0_Byp.Name = "btnHighS0_Byp"
        btnHighS0_Byp.Size = New Drawing.Size(78, 35)
        btnHighS0_Byp.TabIndex = 1
        btnHighS0_Byp.Text = "Monitor"
        btnHighS0_Byp.UseCompatibleTextRendering = True
        btnHighS0_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM0_Byp
        '
        btnCCM0_Byp.AutoEllipsis = True
        btnCCM0_Byp.BackColor = Drawing.Color.Lime
        btnCCM0_Byp.ForeColor = Drawing.Color.Black
        btnCCM0_Byp.Location = New Drawing.Point(140, 107)
        btnCCM0_Byp.Name = "btnCCM0_Byp"
        btnCCM0_Byp.Size = New Drawing.Size(78, 35)
        btnCCM0_Byp.TabIndex = 1
        btnCCM0_Byp.Text = "Monitor"
        btnCCM0_Byp.UseCompatibleTextRendering = True
        btnCCM0_Byp.UseVisualStyleBackColor = False
        '
        'btnCap0_Byp
        '
        btnCap0_Byp.AutoEllipsis = True
        btnCap0_Byp.BackColor = Drawing.Color.Lime
        btnCap0_Byp.ForeColor = Drawing.Color.Black
        btnCap0_Byp.Location = New Drawing.Point(140, 56)
        btnCap0_Byp.Name = "btnCap0_Byp"
        btnCap0_Byp.Size = New Drawing.Size(78, 35)
        btnCap0_Byp.TabIndex = 1
        btnCap0_Byp.Text = "Monitor"
        btnCap0_Byp.UseCompatibleTextRendering = True
        btnCap0_Byp.UseVisualStyleBackColor = False
        '
        'Label29
        '
        Label29.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29.Location = New Drawing.Point(4, 311)
        Label29.Name = "Label29"
        Label29.Size = New Drawing.Size(120, 44)
        Label29.TabIndex = 0
        Label29.Text = "High Envelope:"
        Label29.TextAlign = Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Label31.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label31.Location = New Drawing.Point(4, 360)
        Label31.Name = "Label31"
        Label31.Size = New Drawing.Size(120, 44)
        Label31.TabIndex = 0
        Label31.Text = "Low Envelope:"
        Label31.TextAlign = Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        TabPage2.BackColor = Drawing.SystemColors.Control
        TabPage2.Controls.Add(btnRev9_Byp)
        TabPage2.Controls.Add(Label40)
        TabPage2.Controls.Add(btnLowS9_Byp)
        TabPage2.Controls.Add(lblCH9)
        TabPage2.Controls.Add(btnHighS9_Byp)
        TabPage2.Controls.Add(lblCH8)
        TabPage2.Controls.Add(btnRev8_Byp)
        TabPage2.Controls.Add(lblCH7)
        TabPage2.Controls.Add(btnLowS8_Byp)
        TabPage2.Controls.Add(lblCH5)
        TabPage2.Controls.Add(lblCH6)
        TabPage2.Controls.Add(btnHighEnv9_Byp)
        TabPage2.Controls.Add(btnRev7_Byp)
        TabPage2.Controls.Add(btnLowS7_Byp)
        TabPage2.Controls.Add(btnHighS8_Byp)
        TabPage2.Controls.Add(btnCCM9_Byp)
        TabPage2.Controls.Add(btnHighS7_Byp)
        TabPage2.Controls.Add(btnHighEnv8_Byp)
        TabPage2.Controls.Add(btnCap9_Byp)
        TabPage2.Controls.Add(btnHighEnv7_Byp)
        TabPage2.Controls.Add(btnCCM8_Byp)
        TabPage2.Controls.Add(btnCap_Stop_CH59)
        TabPage2.Controls.Add(btnCCM7_Byp)
        TabPage2.Controls.Add(btnCap8_Byp)
        TabPage2.Controls.Add(btnCCM_Stop_CH59)
        TabPage2.Controls.Add(btnCap7_Byp)
        TabPage2.Controls.Add(btnHighS_Stop_CH59)
        TabPage2.Controls.Add(btnHighEnv6_Byp)
        TabPage2.Controls.Add(btnRev6_Byp)
        TabPage2.Controls.Add(btnLowS6_Byp)
        TabPage2.Controls.Add(btnHighS6_Byp)
        TabPage2.Controls.Add(btnCCM6_Byp)
        TabPage2.Controls.Add(btnCap6_Byp)
        TabPage2.Controls.Add(btnLowS_Stop_CH59)
        TabPage2.Controls.Add(btnReverse_Stop_CH59)
        TabPage2.Controls.Add(btnHighEnv_Stop_CH59)
        TabPage2.Controls.Add(btnLowEnv_Stop_CH59)
        TabPage2.Controls.Add(Label46)
        TabPage2.Controls.Add(btnLowEnv9_Byp)
        TabPage2.Controls.Add(Label47)
        TabPage2.Controls.Add(btnLowEnv8_Byp)
        TabPage2.Controls.Add(Label48)
        TabPage2.Controls.Add(btnLowEnv7_Byp)
        TabPage2.Controls.Add(Label49)
        TabPage2.Controls.Add(btnLowEnv6_Byp)
        TabPage2.Controls.Add(Label50)
        TabPage2.Controls.Add(btnLowEnv5_Byp)
        TabPage2.Controls.Add(btnHighEnv5_Byp)
        TabPage2.Controls.Add(btnRev5_Byp)
        TabPage2.Controls.Add(btnLowS5_Byp)
        TabPage2.Controls.Add(btnHighS5_Byp)
        TabPage2.Controls.Add(btnCCM5_Byp)
        TabPage2.Controls.Add(btnCap5_Byp)
        TabPage2.Controls.Add(Label51)
        TabPage2.Controls.Add(Label52)
        TabPage2.Location = New Drawing.Point(4, 25)
        TabPage2.Name = "TabPage2"
        TabPage2.Padding = New Padding(3)
        TabPage2.Size = New Drawing.Size(744, 418)
        TabPage2.TabIndex = 1
        TabPage2.Text = "Channels 5 - 9"
        '
        'btnRev9_Byp
        '
        btnRev9_Byp.AutoEllipsis = True
        btnRev9_Byp.BackColor = Drawing.Color.Lime
        btnRev9_Byp.ForeColor = Drawing.Color.Black
        btnRev9_Byp.Location = New Drawing.Point(548, 264)
        btnRev9_Byp.Name = "btnRev9_Byp"
        btnRev9_Byp.Size = New Drawing.Size(78, 35)
        btnRev9_Byp.TabIndex = 94
        btnRev9_Byp.Text = "Monitor"
        btnRev9_Byp.UseCompatibleTextRendering = True
        btnRev9_Byp.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Label40.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label40.Location = New Drawing.Point(646, 3)
        Label40.Name = "Label40"
        Label40.Size = New Drawing.Size(83, 36)
        Label40.TabIndex = 103
        Label40.Text = "Stop Type"
        Label40.TextAlign = Drawing.ContentAlignment.BottomCenter
        Label40.UseCompatibleTextRendering = True
        '
        'btnLowS9_Byp
        '
        btnLowS9_Byp.AutoEllipsis = True
        btnLowS9_Byp.BackColor = Drawing.Color.Lime
        btnLowS9_Byp.ForeColor = Drawing.Color.Black
        btnLowS9_Byp.Location = New Drawing.Point(548, 212)
        btnLowS9_Byp.Name = "btnLowS9_Byp"
        btnLowS9_Byp.Size = New Drawing.Size(78, 35)
        btnLowS9_Byp.TabIndex = 82
        btnLowS9_Byp.Text = "Monitor"
        btnLowS9_Byp.UseCompatibleTextRendering = True
        btnLowS9_Byp.UseVisualStyleBackColor = False
        '
        'lblCH9
        '
        lblCH9.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCH9.Location = New Drawing.Point(543, 5)
        lblCH9.Name = "lblCH9"
        lblCH9.Size = New Drawing.Size(83, 36)
        lblCH9.TabIndex = 81
        lblCH9.Text = "RF"
        lblCH9.TextAlign = Drawing.ContentAlignment.BottomCenter
        lblCH9.UseCompatibleTextRendering = True
        '
        'btnHighS9_Byp
        '
        btnHighS9_Byp.AutoEllipsis = True
        btnHighS9_Byp.BackColor = Drawing.Color.Lime
        btnHighS9_Byp.ForeColor = Drawing.Color.Black
        btnHighS9_Byp.Location = New Drawing.Point(548, 159)
        btnHighS9_Byp.Name = "btnHighS9_Byp"
        btnHighS9_Byp.Size = New Drawing.Size(78, 35)
        btnHighS9_Byp.TabIndex = 84
        btnHighS9_Byp.Text = "Monitor"
        btnHighS9_Byp.UseCompatibleTextRendering = True
        btnHighS9_Byp.UseVisualStyleBackColor = False
        '
        'lblCH8
        '
        lblCH8.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCH8.Location = New Drawing.Point(443, 3)
        lblCH8.Name = "lblCH8"
        lblCH8.Size = New Drawing.Size(83, 36)
        lblCH8.TabIndex = 80
        lblCH8.Text = "LF"
        lblCH8.TextAlign = Drawing.ContentAlignment.BottomCenter
        lblCH8.UseCompatibleTextRendering = True
        '
        'btnRev8_Byp
        '
        btnRev8_Byp.AutoEllipsis = True
        btnRev8_Byp.BackColor = Drawing.Color.Lime
        btnRev8_Byp.ForeColor = Drawing.Color.Black
        btnRev8_Byp.Location = New Drawing.Point(446, 264)
        btnRev8_Byp.Name = "btnRev8_Byp"
        btnRev8_Byp.Size = New Drawing.Size(78, 35)
        btnRev8_Byp.TabIndex = 86
        btnRev8_Byp.Text = "Monitor"
        btnRev8_Byp.UseCompatibleTextRendering = True
        btnRev8_Byp.UseVisualStyleBackColor = False
        '
        'lblCH7
        '
        lblCH7.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCH7.Location = New Drawing.Point(338, 4)
        lblCH7.Name = "lblCH7"
        lblCH7.Size = New Drawing.Size(83, 36)
        lblCH7.TabIndex = 79
        lblCH7.Text = "RR"
        lblCH7.TextAlign = Drawing.ContentAlignment.BottomCenter
        lblCH7.UseCompatibleTextRendering = True
        '
        'btnLowS8_Byp
        '
        btnLowS8_Byp.AutoEllipsis = True
        btnLowS8_Byp.BackColor = Drawing.Color.Lime
        btnLowS8_Byp.ForeColor = Drawing.Color.Black
        btnLowS8_Byp.Location = New Drawing.Point(446, 212)
        btnLowS8_Byp.Name = "btnLowS8_Byp"
        btnLowS8_Byp.Size = New Drawing.Size(78, 35)
        btnLowS8_Byp.TabIndex = 85
        btnLowS8_Byp.Text = "Monitor"
        btnLowS8_Byp.UseCompatibleTextRendering = True
        btnLowS8_Byp.UseVisualStyleBackColor = False
        '
        'lblCH5
        '
        lblCH5.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCH5.Location = New Drawing.Point(137, 3)
        lblCH5.Name = "lblCH5"
        lblCH5.Size = New Drawing.Size(83, 36)
        lblCH5.TabIndex = 77
        lblCH5.Text = "Total"
        lblCH5.TextAlign = Drawing.ContentAlignment.BottomCenter
        lblCH5.UseCompatibleTextRendering = True
        '
        'lblCH6
        '
        lblCH6.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblCH6.Location = New Drawing.Point(237, 3)
        lblCH6.Name = "lblCH6"
        lblCH6.Size = New Drawing.Size(83, 36)
        lblCH6.TabIndex = 78
        lblCH6.Text = "LR"
        lblCH6.TextAlign = Drawing.ContentAlignment.BottomCenter
        lblCH6.UseCompatibleTextRendering = True
        '
        'btnHighEnv9_Byp
        '
        btnHighEnv9_Byp.AutoEllipsis = True
        btnHighEnv9_Byp.BackColor = Drawing.Color.Lime
        btnHighEnv9_Byp.ForeColor = Drawing.Color.Black
        btnHighEnv9_Byp.Location = New Drawing.Point(548, 315)
        btnHighEnv9_Byp.Name = "btnHighEnv9_Byp"
        btnHighEnv9_Byp.Size = New Drawing.Size(78, 35)
        btnHighEnv9_Byp.TabIndex = 87
        btnHighEnv9_Byp.Text = "Monitor"
        btnHighEnv9_Byp.UseCompatibleTextRendering = True
        btnHighEnv9_Byp.UseVisualStyleBackColor = False
        '
        'btnRev7_Byp
        '
        btnRev7_Byp.AutoEllipsis = True
        btnRev7_Byp.BackColor = Drawing.Color.Lime
        btnRev7_Byp.ForeColor = Drawing.Color.Black
        btnRev7_Byp.Location = New Drawing.Point(341, 264)
        btnRev7_Byp.Name = "btnRev7_Byp"
        btnRev7_Byp.Size = New Drawing.Size(78, 35)
        btnRev7_Byp.TabIndex = 76
        btnRev7_Byp.Text = "Monitor"
        btnRev7_Byp.UseCompatibleTextRendering = True
        btnRev7_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS7_Byp
        '
        btnLowS7_Byp.AutoEllipsis = True
        btnLowS7_Byp.BackColor = Drawing.Color.Lime
        btnLowS7_Byp.ForeColor = Drawing.Color.Black
        btnLowS7_Byp.Location = New Drawing.Point(341, 212)
        btnLowS7_Byp.Name = "btnLowS7_Byp"
        btnLowS7_Byp.Size = New Drawing.Size(78, 35)
        btnLowS7_Byp.TabIndex = 74
        btnLowS7_Byp.Text = "Monitor"
        btnLowS7_Byp.UseCompatibleTextRendering = True
        btnLowS7_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS8_Byp
        '
        btnHighS8_Byp.AutoEllipsis = True
        btnHighS8_Byp.BackColor = Drawing.Color.Lime
        btnHighS8_Byp.ForeColor = Drawing.Color.Black
        btnHighS8_Byp.Location = New Drawing.Point(446, 159)
        btnHighS8_Byp.Name = "btnHighS8_Byp"
        btnHighS8_Byp.Size = New Drawing.Size(78, 35)
        btnHighS8_Byp.TabIndex = 91
        btnHighS8_Byp.Text = "Monitor"
        btnHighS8_Byp.UseCompatibleTextRendering = True
        btnHighS8_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM9_Byp
        '
        btnCCM9_Byp.AutoEllipsis = True
        btnCCM9_Byp.BackColor = Drawing.Color.Lime
        btnCCM9_Byp.ForeColor = Drawing.Color.Black
        btnCCM9_Byp.Location = New Drawing.Point(548, 107)
        btnCCM9_Byp.Name = "btnCCM9_Byp"
        btnCCM9_Byp.Size = New Drawing.Size(78, 35)
        btnCCM9_Byp.TabIndex = 90
        btnCCM9_Byp.Text = "Monitor"
        btnCCM9_Byp.UseCompatibleTextRendering = True
        btnCCM9_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS7_Byp
        '
        btnHighS7_Byp.AutoEllipsis = True
        btnHighS7_Byp.BackColor = Drawing.Color.Lime
        btnHighS7_Byp.ForeColor = Drawing.Color.Black
        btnHighS7_Byp.Location = New Drawing.Point(341, 159)
        btnHighS7_Byp.Name = "btnHighS7_Byp"
        btnHighS7_Byp.Size = New Drawing.Size(78, 35)
        btnHighS7_Byp.TabIndex = 72
        btnHighS7_Byp.Text = "Monitor"
        btnHighS7_Byp.UseCompatibleTextRendering = True
        btnHighS7_Byp.UseVisualStyleBackColor = False
        '
        'btnHighEnv8_Byp
        '
        btnHighEnv8_Byp.AutoEllipsis = True
        btnHighEnv8_Byp.BackColor = Drawing.Color.Lime
        btnHighEnv8_Byp.ForeColor = Drawing.Color.Black
        btnHighEnv8_Byp.Location = New Drawing.Point(446, 315)
        btnHighEnv8_Byp.Name = "btnHighEnv8_Byp"
        btnHighEnv8_Byp.Size = New Drawing.Size(78, 35)
        btnHighEnv8_Byp.TabIndex = 89
        btnHighEnv8_Byp.Text = "Monitor"
        btnHighEnv8_Byp.UseCompatibleTextRendering = True
        btnHighEnv8_Byp.UseVisualStyleBackColor = False
        '
        'btnCap9_Byp
        '
        btnCap9_Byp.AutoEllipsis = True
        btnCap9_Byp.BackColor = Drawing.Color.Lime
        btnCap9_Byp.ForeColor = Drawing.Color.Black
        btnCap9_Byp.Location = New Drawing.Point(548, 56)
        btnCap9_Byp.Name = "btnCap9_Byp"
        btnCap9_Byp.Size = New Drawing.Size(78, 35)
        btnCap9_Byp.TabIndex = 88
        btnCap9_Byp.Text = "Monitor"
        btnCap9_Byp.UseCompatibleTextRendering = True
        btnCap9_Byp.UseVisualStyleBackColor = False
        '
        'btnHighEnv7_Byp
        '
        btnHighEnv7_Byp.AutoEllipsis = True
        btnHighEnv7_Byp.BackColor = Drawing.Color.Lime
        btnHighEnv7_Byp.ForeColor = Drawing.Color.Black
        btnHighEnv7_Byp.Location = New Drawing.Point(341, 315)
        btnHighEnv7_Byp.Name = "btnHighEnv7_Byp"
        btnHighEnv7_Byp.Size = New Drawing.Size(78, 35)
        btnHighEnv7_Byp.TabIndex = 71
        btnHighEnv7_Byp.Text = "Monitor"
        btnHighEnv7_Byp.UseCompatibleTextRendering = True
        btnHighEnv7_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM8_Byp
        '
        btnCCM8_Byp.AutoEllipsis = True
        btnCCM8_Byp.BackColor = Drawing.Color.Lime
        btnCCM8_Byp.ForeColor = Drawing.Color.Black
        btnCCM8_Byp.Location = New Drawing.Point(446, 107)
        btnCCM8_Byp.Name = "btnCCM8_Byp"
        btnCCM8_Byp.Size = New Drawing.Size(78, 35)
        btnCCM8_Byp.TabIndex = 93
        btnCCM8_Byp.Text = "Monitor"
        btnCCM8_Byp.UseCompatibleTextRendering = True
        btnCCM8_Byp.UseVisualStyleBackColor = False
        '
        'btnCap_Stop_CH59
        '
        btnCap_Stop_CH59.AutoEllipsis = True
        btnCap_Stop_CH59.BackColor = Drawing.Color.Yellow
        btnCap_Stop_CH59.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnCap_Stop_CH59.ForeColor = Drawing.Color.Black
        btnCap_Stop_CH59.Location = New Drawing.Point(650, 56)
        btnCap_Stop_CH59.Name = "btnCap_Stop_CH59"
        btnCap_Stop_CH59.Size = New Drawing.Size(78, 35)
        btnCap_Stop_CH59.TabIndex = 96
        btnCap_Stop_CH59.Text = "Top"
        btnCap_Stop_CH59.UseCompatibleTextRendering = True
        btnCap_Stop_CH59.UseVisualStyleBackColor = False
        '
        'btnCCM7_Byp
        '
        btnCCM7_Byp.AutoEllipsis = True
        btnCCM7_Byp.BackColor = Drawing.Color.Lime
        btnCCM7_Byp.ForeColor = Drawing.Color.Black
        btnCCM7_Byp.Location = New Drawing.Point(341, 107)
        btnCCM7_Byp.Name = "btnCCM7_Byp"
        btnCCM7_Byp.Size = New Drawing.Size(78, 35)
        btnCCM7_Byp.TabIndex = 75
        btnCCM7_Byp.Text = "Monitor"
        btnCCM7_Byp.UseCompatibleTextRendering = True
        btnCCM7_Byp.UseVisualStyleBackColor = False
        '
        'btnCap8_Byp
        '
        btnCap8_Byp.AutoEllipsis = True
        btnCap8_Byp.BackColor = Drawing.Color.Lime
        btnCap8_Byp.ForeColor = Drawing.Color.Black
        btnCap8_Byp.Location = New Drawing.Point(446, 56)
        btnCap8_Byp.Name = "btnCap8_Byp"
        btnCap8_Byp.Size = New Drawing.Size(78, 35)
        btnCap8_Byp.TabIndex = 92
        btnCap8_Byp.Text = "Monitor"
        btnCap8_Byp.UseCompatibleTextRendering = True
        btnCap8_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM_Stop_CH59
        '
        btnCCM_Stop_CH59.AutoEllipsis = True
        btnCCM_Stop_CH59.BackColor = Drawing.Color.Yellow
        btnCCM_Stop_CH59.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnCCM_Stop_CH59.ForeColor = Drawing.Color.Black
        btnCCM_Stop_CH59.Location = New Drawing.Point(650, 107)
        btnCCM_Stop_CH59.Name = "btnCCM_Stop_CH59"
        btnCCM_Stop_CH59.Size = New Drawing.Size(78, 35)
        btnCCM_Stop_CH59.TabIndex = 97
        btnCCM_Stop_CH59.Text = "Top"
        btnCCM_Stop_CH59.UseCompatibleTextRendering = True
        btnCCM_Stop_CH59.UseVisualStyleBackColor = False
        '
        'btnCap7_Byp
        '
        btnCap7_Byp.AutoEllipsis = True
        btnCap7_Byp.BackColor = Drawing.Color.Lime
        btnCap7_Byp.ForeColor = Drawing.Color.Black
        btnCap7_Byp.Location = New Drawing.Point(341, 56)
        btnCap7_Byp.Name = "btnCap7_Byp"
        btnCap7_Byp.Size = New Drawing.Size(78, 35)
        btnCap7_Byp.TabIndex = 70
        btnCap7_Byp.Text = "Monitor"
        btnCap7_Byp.UseCompatibleTextRendering = True
        btnCap7_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS_Stop_CH59
        '
        btnHighS_Stop_CH59.AutoEllipsis = True
        btnHighS_Stop_CH59.BackColor = Drawing.Color.Yellow
        btnHighS_Stop_CH59.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnHighS_Stop_CH59.ForeColor = Drawing.Color.Black
        btnHighS_Stop_CH59.Location = New Drawing.Point(650, 159)
        btnHighS_Stop_CH59.Name = "btnHighS_Stop_CH59"
        btnHighS_Stop_CH59.Size = New Drawing.Size(78, 35)
        btnHighS_Stop_CH59.TabIndex = 98
        btnHighS_Stop_CH59.Text = "Top"
        btnHighS_Stop_CH59.UseCompatibleTextRendering = True
        btnHighS_Stop_CH59.UseVisualStyleBackColor = False
        '
        'btnHighEnv6_Byp
        '
        btnHighEnv6_Byp.AutoEllipsis = True
        btnHighEnv6_Byp.BackColor = Drawing.Color.Lime
        btnHighEnv6_Byp.ForeColor = Drawing.Color.Black
        btnHighEnv6_Byp.Location = New Drawing.Point(240, 315)
        btnHighEnv6_Byp.Name = "btnHighEnv6_Byp"
        btnHighEnv6_Byp.Size = New Drawing.Size(78, 35)
        btnHighEnv6_Byp.TabIndex = 65
        btnHighEnv6_Byp.Text = "Monitor"
        btnHighEnv6_Byp.UseCompatibleTextRendering = True
        btnHighEnv6_Byp.UseVisualStyleBackColor = False
        '
        'btnRev6_Byp
        '
        btnRev6_Byp.AutoEllipsis = True
        btnRev6_Byp.BackColor = Drawing.Color.Lime
        btnRev6_Byp.ForeColor = Drawing.Color.Black
        btnRev6_Byp.Location = New Drawing.Point(240, 264)
        btnRev6_Byp.Name = "btnRev6_Byp"
        btnRev6_Byp.Size = New Drawing.Size(78, 35)
        btnRev6_Byp.TabIndex = 64
        btnRev6_Byp.Text = "Monitor"
        btnRev6_Byp.UseCompatibleTextRendering = True
        btnRev6_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS6_Byp
        '
        btnLowS6_Byp.AutoEllipsis = True
        btnLowS6_Byp.BackColor = Drawing.Color.Lime
        btnLowS6_Byp.ForeColor = Drawing.Color.Black
        btnLowS6_Byp.Location = New Drawing.Point(240, 212)
        btnLowS6_Byp.Name = "btnLowS6_Byp"
        btnLowS6_Byp.Size = New Drawing.Size(78, 35)
        btnLowS6_Byp.TabIndex = 63
        btnLowS6_Byp.Text = "Monitor"
        btnLowS6_Byp.UseCompatibleTextRendering = True
        btnLowS6_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS6_Byp
        '
        btnHighS6_Byp.AutoEllipsis = True
        btnHighS6_Byp.BackColor = Drawing.Color.Lime
        btnHighS6_Byp.ForeColor = Drawing.Color.Black
        btnHighS6_Byp.Location = New Drawing.Point(240, 159)
        btnHighS6_Byp.Name = "btnHighS6_Byp"
        btnHighS6_Byp.Size = New Drawing.Size(78, 35)
        btnHighS6_Byp.TabIndex = 66
        btnHighS6_Byp.Text = "Monitor"
        btnHighS6_Byp.UseCompatibleTextRendering = True
        btnHighS6_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM6_Byp
        '
        btnCCM6_Byp.AutoEllipsis = True
        btnCCM6_Byp.BackColor = Drawing.Color.Lime
        btnCCM6_Byp.ForeColor = Drawing.Color.Black
        btnCCM6_Byp.Location = New Drawing.Point(240, 107)
        btnCCM6_Byp.Name = "btnCCM6_Byp"
        btnCCM6_Byp.Size = New Drawing.Size(78, 35)
        btnCCM6_Byp.TabIndex = 69
        btnCCM6_Byp.Text = "Monitor"
        btnCCM6_Byp.UseCompatibleTextRendering = True
        btnCCM6_Byp.UseVisualStyleBackColor = False
        '
        'btnCap6_Byp
        '
        btnCap6_Byp.AutoEllipsis = True
        btnCap6_Byp.BackColor = Drawing.Color.Lime
        btnCap6_Byp.ForeColor = Drawing.Color.Black
        btnCap6_Byp.Location = New Drawing.Point(240, 56)
        btnCap6_Byp.Name = "btnCap6_Byp"
        btnCap6_Byp.Size = New Drawing.Size(78, 35)
        btnCap6_Byp.TabIndex = 68
        btnCap6_Byp.Text = "Monitor"
        btnCap6_Byp.UseCompatibleTextRendering = True
        btnCap6_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS_Stop_CH59
        '
        btnLowS_Stop_CH59.AutoEllipsis = True
        btnLowS_Stop_CH59.BackColor = Drawing.Color.Yellow
        btnLowS_Stop_CH59.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnLowS_Stop_CH59.ForeColor = Drawing.Color.Black
        btnLowS_Stop_CH59.Location = New Drawing.Point(650, 212)
        btnLowS_Stop_CH59.Name = "btnLowS_Stop_CH59"
        btnLowS_Stop_CH59.Size = New Drawing.Size(78, 35)
        btnLowS_Stop_CH59.TabIndex = 99
        btnLowS_Stop_CH59.Text = "Top"
        btnLowS_Stop_CH59.UseCompatibleTextRendering = True
        btnLowS_Stop_CH59.UseVisualStyleBackColor = False
        '
        'btnReverse_Stop_CH59
        '
        btnReverse_Stop_CH59.AutoEllipsis = True
        btnReverse_Stop_CH59.BackColor = Drawing.Color.Yellow
        btnReverse_Stop_CH59.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnReverse_Stop_CH59.ForeColor = Drawing.Color.Black
        btnReverse_Stop_CH59.Location = New Drawing.Point(650, 264)
        btnReverse_Stop_CH59.Name = "btnReverse_Stop_CH59"
        btnReverse_Stop_CH59.Size = New Drawing.Size(78, 35)
        btnReverse_Stop_CH59.TabIndex = 100
        btnReverse_Stop_CH59.Text = "Top"
        btnReverse_Stop_CH59.UseCompatibleTextRendering = True
        btnReverse_Stop_CH59.UseVisualStyleBackColor = False
        '
        'btnHighEnv_Stop_CH59
        '
        btnHighEnv_Stop_CH59.AutoEllipsis = True
        btnHighEnv_Stop_CH59.BackColor = Drawing.Color.Yellow
        btnHighEnv_Stop_CH59.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnHighEnv_Stop_CH59.ForeColor = Drawing.Color.Black
        btnHighEnv_Stop_CH59.Location = New Drawing.Point(650, 314)
        btnHighEnv_Stop_CH59.Name = "btnHighEnv_Stop_CH59"
        btnHighEnv_Stop_CH59.Size = New Drawing.Size(78, 35)
        btnHighEnv_Stop_CH59.TabIndex = 102
        btnHighEnv_Stop_CH59.Text = "Top"
        btnHighEnv_Stop_CH59.UseCompatibleTextRendering = True
        btnHighEnv_Stop_CH59.UseVisualStyleBackColor = False
        '
        'btnLowEnv_Stop_CH59
        '
        btnLowEnv_Stop_CH59.AutoEllipsis = True
        btnLowEnv_Stop_CH59.BackColor = Drawing.Color.Yellow
        btnLowEnv_Stop_CH59.Font = New Drawing.Font("Microsoft Sans Serif", 8.25!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        btnLowEnv_Stop_CH59.ForeColor = Drawing.Color.Black
        btnLowEnv_Stop_CH59.Location = New Drawing.Point(650, 364)
        btnLowEnv_Stop_CH59.Name = "btnLowEnv_Stop_CH59"
        btnLowEnv_Stop_CH59.Size = New Drawing.Size(78, 35)
        btnLowEnv_Stop_CH59.TabIndex = 101
        btnLowEnv_Stop_CH59.Text = "Top"
        btnLowEnv_Stop_CH59.UseCompatibleTextRendering = True
        btnLowEnv_Stop_CH59.UseVisualStyleBackColor = False
        '
        'Label46
        '
        Label46.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label46.Location = New Drawing.Point(4, 51)
        Label46.Name = "Label46"
        Label46.Size = New Drawing.Size(120, 44)
        Label46.TabIndex = 55
        Label46.Text = "Capacity:"
        Label46.TextAlign = Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv9_Byp
        '
        btnLowEnv9_Byp.AutoEllipsis = True
        btnLowEnv9_Byp.BackColor = Drawing.Color.Lime
        btnLowEnv9_Byp.ForeColor = Drawing.Color.Black
        btnLowEnv9_Byp.Location = New Drawing.Point(548, 364)
        btnLowEnv9_Byp.Name = "btnLowEnv9_Byp"
        btnLowEnv9_Byp.Size = New Drawing.Size(78, 35)
        btnLowEnv9_Byp.TabIndex = 95
        btnLowEnv9_Byp.Text = "Monitor"
        btnLowEnv9_Byp.UseCompatibleTextRendering = True
        btnLowEnv9_Byp.UseVisualStyleBackColor = False
        '
        'Label47
        '
        Label47.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label47.Location = New Drawing.Point(4, 102)
        Label47.Name = "Label47"
        Label47.Size = New Drawing.Size(120, 44)
        Label47.TabIndex = 52
        Label47.Text = "CCM:"
        Label47.TextAlign = Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv8_Byp
        '
        btnLowEnv8_Byp.AutoEllipsis = True
        btnLowEnv8_Byp.BackColor = Drawing.Color.Lime
        btnLowEnv8_Byp.ForeColor = Drawing.Color.Black
        btnLowEnv8_Byp.Location = New Drawing.Point(446, 364)
        btnLowEnv8_Byp.Name = "btnLowEnv8_Byp"
        btnLowEnv8_Byp.Size = New Drawing.Size(78, 35)
        btnLowEnv8_Byp.TabIndex = 83
        btnLowEnv8_Byp.Text = "Monitor"
        btnLowEnv8_Byp.UseCompatibleTextRendering = True
        btnLowEnv8_Byp.UseVisualStyleBackColor = False
        '
        'Label48
        '
        Label48.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label48.Location = New Drawing.Point(4, 154)
        Label48.Name = "Label48"
        Label48.Size = New Drawing.Size(120, 44)
        Label48.TabIndex = 49
        Label48.Text = "High Setpoint:"
        Label48.TextAlign = Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv7_Byp
        '
        btnLowEnv7_Byp.AutoEllipsis = True
        btnLowEnv7_Byp.BackColor = Drawing.Color.Lime
        btnLowEnv7_Byp.ForeColor = Drawing.Color.Black
        btnLowEnv7_Byp.Location = New Drawing.Point(341, 364)
        btnLowEnv7_Byp.Name = "btnLowEnv7_Byp"
        btnLowEnv7_Byp.Size = New Drawing.Size(78, 35)
        btnLowEnv7_Byp.TabIndex = 73
        btnLowEnv7_Byp.Text = "Monitor"
        btnLowEnv7_Byp.UseCompatibleTextRendering = True
        btnLowEnv7_Byp.UseVisualStyleBackColor = False
        '
        'Label49
        '
        Label49.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label49.Location = New Drawing.Point(4, 207)
        Label49.Name = "Label49"
        Label49.Size = New Drawing.Size(120, 44)
        Label49.TabIndex = 50
        Label49.Text = "Low Setpoint:"
        Label49.TextAlign = Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv6_Byp
        '
        btnLowEnv6_Byp.AutoEllipsis = True
        btnLowEnv6_Byp.BackColor = Drawing.Color.Lime
        btnLowEnv6_Byp.ForeColor = Drawing.Color.Black
        btnLowEnv6_Byp.Location = New Drawing.Point(240, 364)
        btnLowEnv6_Byp.Name = "btnLowEnv6_Byp"
        btnLowEnv6_Byp.Size = New Drawing.Size(78, 35)
        btnLowEnv6_Byp.TabIndex = 67
        btnLowEnv6_Byp.Text = "Monitor"
        btnLowEnv6_Byp.UseCompatibleTextRendering = True
        btnLowEnv6_Byp.UseVisualStyleBackColor = False
        '
        'Label50
        '
        Label50.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label50.Location = New Drawing.Point(4, 259)
        Label50.Name = "Label50"
        Label50.Size = New Drawing.Size(120, 44)
        Label50.TabIndex = 51
        Label50.Text = "Reverse:"
        Label50.TextAlign = Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv5_Byp
        '
        btnLowEnv5_Byp.AutoEllipsis = True
        btnLowEnv5_Byp.BackColor = Drawing.Color.Lime
        btnLowEnv5_Byp.ForeColor = Drawing.Color.Black
        btnLowEnv5_Byp.Location = New Drawing.Point(140, 364)
        btnLowEnv5_Byp.Name = "btnLowEnv5_Byp"
        btnLowEnv5_Byp.Size = New Drawing.Size(78, 35)
        btnLowEnv5_Byp.TabIndex = 56
        btnLowEnv5_Byp.Text = "Monitor"
        btnLowEnv5_Byp.UseCompatibleTextRendering = True
        btnLowEnv5_Byp.UseVisualStyleBackColor = False
        '
        'btnHighEnv5_Byp
        '
        btnHighEnv5_Byp.AutoEllipsis = True
        btnHighEnv5_Byp.BackColor = Drawing.Color.Lime
        btnHighEnv5_Byp.ForeColor = Drawing.Color.Black
        btnHighEnv5_Byp.Location = New Drawing.Point(140, 315)
        btnHighEnv5_Byp.Name = "btnHighEnv5_Byp"
        btnHighEnv5_Byp.Size = New Drawing.Size(78, 35)
        btnHighEnv5_Byp.TabIndex = 62
        btnHighEnv5_Byp.Text = "Monitor"
        btnHighEnv5_Byp.UseCompatibleTextRendering = True
        btnHighEnv5_Byp.UseVisualStyleBackColor = False
        '
        'btnRev5_Byp
        '
        btnRev5_Byp.AutoEllipsis = True
        btnRev5_Byp.BackColor = Drawing.Color.Lime
        btnRev5_Byp.ForeColor = Drawing.Color.Black
        btnRev5_Byp.Location = New Drawing.Point(140, 264)
        btnRev5_Byp.Name = "btnRev5_Byp"
        btnRev5_Byp.Size = New Drawing.Size(78, 35)
        btnRev5_Byp.TabIndex = 61
        btnRev5_Byp.Text = "Monitor"
        btnRev5_Byp.UseCompatibleTextRendering = True
        btnRev5_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS5_Byp
        '
        btnLowS5_Byp.AutoEllipsis = True
        btnLowS5_Byp.BackColor = Drawing.Color.Lime
        btnLowS5_Byp.ForeColor = Drawing.Color.Black
        btnLowS5_Byp.Location = New Drawing.Point(140, 212)
        btnLowS5_Byp.Name = "btnLowS5_Byp"
        btnLowS5_Byp.Size = New Drawing.Size(78, 35)
        btnLowS5_Byp.TabIndex = 60
        btnLowS5_Byp.Text = "Monitor"
        btnLowS5_Byp.UseCompatibleTextRendering = True
        btnLowS5_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS5_Byp
        '
        btnHighS5_Byp.AutoEllipsis = True
        btnHighS5_Byp.BackColor = Drawing.Color.Lime
        btnHighS5_Byp.ForeColor = Drawing.Color.Black
        btnHighS5_Byp.Location = New Drawing.Point(140, 159)
        btnHighS5_Byp.Name = "btnHighS5_Byp"
        btnHighS5_Byp.Size = New Drawing.Size(78, 35)
        btnHighS5_Byp.TabIndex = 57
        btnHighS5_Byp.Text = "Monitor"
        btnHighS5_Byp.UseCompatibleTextRendering = True
        btnHighS5_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM5_Byp
        '
        btnCCM5_Byp.AutoEllipsis = True
        btnCCM5_Byp.BackColor = Drawing.Color.Lime
        btnCCM5_Byp.ForeColor = Drawing.Color.Black
        btnCCM5_Byp.Location = New Drawing.Point(140, 107)
        btnCCM5_Byp.Name = "btnCCM5_Byp"
        btnCCM5_Byp.Size = New Drawing.Size(78, 35)
        btnCCM5_Byp.TabIndex = 58
        btnCCM5_Byp.Text = "Monitor"
        btnCCM5_Byp.UseCompatibleTextRendering = True
        btnCCM5_Byp.UseVisualStyleBackColor = False
        '
        'btnCap5_Byp
        '
        btnCap5_Byp.AutoEllipsis = True
        btnCap5_Byp.BackColor = Drawing.Color.Lime
        btnCap5_Byp.ForeColor = Drawing.Color.Black
        btnCap5_Byp.Location = New Drawing.Point(140, 56)
        btnCap5_Byp.Name = "btnCap5_Byp"
        btnCap5_Byp.Size = New Drawing.Size(78, 35)
        btnCap5_Byp.TabIndex = 59
        btnCap5_Byp.Text = "Monitor"
        btnCap5_Byp.UseCompatibleTextRendering = True
        btnCap5_Byp.UseVisualStyleBackColor = False
        '
        'Label51
        '
        Label51.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label51.Location = New Drawing.Point(4, 310)
        Label51.Name = "Label51"
        Label51.Size = New Drawing.Size(120, 44)
        Label51.TabIndex = 54
        Label51.Text = "High Envelope:"
        Label51.TextAlign = Drawing.ContentAlignment.MiddleRight
        '
        'Label52
        '
        Label52.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Bold, Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label52.Location = New Drawing.Point(4, 359)
        Label52.Name = "Label52"
        Label52.Size = New Drawing.Size(120, 44)
        Label52.TabIndex = 53
        Label52.Text = "Low Envelope:"
        Label52.TextAlign = Drawing.ContentAlignment.MiddleRight
        '
        'grpComms
        '
        grpComms.Controls.Add(CommNetTabCtrl)
        grpComms.Font = New Drawing.Font("Microsoft Sans Serif", 10.0!, Drawing.FontStyle.Regular, Drawing.GraphicsUnit.Point, CType(0, Byte))
        grpComms.Location = New Drawing.Point(12, 1)
        grpComms.Name = "grpComms"
        grpComms.Size = New Drawing.Size(769, 475)
        grpComms.TabIndex = 34
        grpComms.TabStop = False
        grpComms.Text = "Communication / Network"
        '
        'CommNetTabCtrl
        '
        CommNetTabCtrl.Controls.Add(tabCommCommon)
        CommNetTabCtrl.Controls.Add(tabCommTCP)
        CommNetTabCtrl.Controls.Add(tabCommSerial)
        CommNetTabCtrl.Controls.Add(tabCommPLC)
        CommNetTabCtrl.Controls.Add(tabCommBT)
        CommNetTabCtrl.Cursor = Cursors.Default
        CommNetTabCtrl.Location = New Drawing.Point(10, 30)
        CommNetTabCtrl.Name = "CommNetTabCtrl"
        CommNetTabCtrl.SelectedIndex = 0
        CommNetTabCtrl.Size = New Drawing.Size(745, 434)
        CommNetTabCtrl.TabIndex = 8
        '
        'tabCommCommon
        '
        tabCommCommon.BackColor = Drawing.SystemColors.Control
        tabCommCommon.Controls.Add(GroupBox5)
        tabCommCommon.Controls.Add(GroupBox1)
        tabCommCommon.Controls.Add(GroupBox9)
        tabCommCommon.Location = New Drawing.Point(4, 25)
        tabCommCommon.Name = "tabCommCommon"
        tabCommCommon.Padding = New Padding(3)
        tabCommCommon.Size = New Drawing.Size(737, 405)
        tabCommCommon.TabIndex = 0
        tabCommCommon.Text = "Common"
        '
        'GroupBox5
        '
        GroupBox5.Controls.Add(TableLayoutPanel20)
        GroupBox5.Location = New Drawing.Point(14, 107)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Size = New Drawing.Size(349, 100)
        GroupBox5.TabIndex = 20
        GroupBox5.TabStop = False
        GroupBox5.Text = "Device ID"
        '
        'TableLayoutPanel20
        '
        TableLayoutPanel20.ColumnCount = 3
        TableLayoutPanel20.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 30.0!))
        TableLayoutPanel20.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 20.0!))
        TableLayoutPanel20.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50.0!))
        TableLayoutPanel20.Controls.Add(AddressOfSlimtxt, 1, 0)
        TableLayoutPanel20.Controls.Add(Label10, 0, 0)
        TableLayoutPanel20.Dock = DockStyle.Fill
        TableLayoutPanel20.Location = New Drawing.Point(3, 19)
        TableLayoutPanel20.Name = "TableLayoutPanel20"
        TableLayoutPanel20.RowCount = 2
        TableLayoutPanel20.RowStyles.Add(New RowStyle(SizeType.Percent, 50.0!))
    End Sub

End Class
