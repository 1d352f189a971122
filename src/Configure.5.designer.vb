Partial Class Configure
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Me.btnCap_Stop_CH59.Location = New System.Drawing.Point(650, 56)
        Me.btnCap_Stop_CH59.Name = "btnCap_Stop_CH59"
        Me.btnCap_Stop_CH59.Size = New System.Drawing.Size(78, 35)
        Me.btnCap_Stop_CH59.TabIndex = 96
        Me.btnCap_Stop_CH59.Text = "Top"
        Me.btnCap_Stop_CH59.UseCompatibleTextRendering = True
        Me.btnCap_Stop_CH59.UseVisualStyleBackColor = False
        '
        'btnCCM7_Byp
        '
        Me.btnCCM7_Byp.AutoEllipsis = True
        Me.btnCCM7_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCCM7_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCCM7_Byp.Location = New System.Drawing.Point(341, 107)
        Me.btnCCM7_Byp.Name = "btnCCM7_Byp"
        Me.btnCCM7_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM7_Byp.TabIndex = 75
        Me.btnCCM7_Byp.Text = "Monitor"
        Me.btnCCM7_Byp.UseCompatibleTextRendering = True
        Me.btnCCM7_Byp.UseVisualStyleBackColor = False
        '
        'btnCap8_Byp
        '
        Me.btnCap8_Byp.AutoEllipsis = True
        Me.btnCap8_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCap8_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCap8_Byp.Location = New System.Drawing.Point(446, 56)
        Me.btnCap8_Byp.Name = "btnCap8_Byp"
        Me.btnCap8_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCap8_Byp.TabIndex = 92
        Me.btnCap8_Byp.Text = "Monitor"
        Me.btnCap8_Byp.UseCompatibleTextRendering = True
        Me.btnCap8_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM_Stop_CH59
        '
        Me.btnCCM_Stop_CH59.AutoEllipsis = True
        Me.btnCCM_Stop_CH59.BackColor = System.Drawing.Color.Yellow
        Me.btnCCM_Stop_CH59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCCM_Stop_CH59.ForeColor = System.Drawing.Color.Black
        Me.btnCCM_Stop_CH59.Location = New System.Drawing.Point(650, 107)
        Me.btnCCM_Stop_CH59.Name = "btnCCM_Stop_CH59"
        Me.btnCCM_Stop_CH59.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM_Stop_CH59.TabIndex = 97
        Me.btnCCM_Stop_CH59.Text = "Top"
        Me.btnCCM_Stop_CH59.UseCompatibleTextRendering = True
        Me.btnCCM_Stop_CH59.UseVisualStyleBackColor = False
        '
        'btnCap7_Byp
        '
        Me.btnCap7_Byp.AutoEllipsis = True
        Me.btnCap7_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCap7_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCap7_Byp.Location = New System.Drawing.Point(341, 56)
        Me.btnCap7_Byp.Name = "btnCap7_Byp"
        Me.btnCap7_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCap7_Byp.TabIndex = 70
        Me.btnCap7_Byp.Text = "Monitor"
        Me.btnCap7_Byp.UseCompatibleTextRendering = True
        Me.btnCap7_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS_Stop_CH59
        '
        Me.btnHighS_Stop_CH59.AutoEllipsis = True
        Me.btnHighS_Stop_CH59.BackColor = System.Drawing.Color.Yellow
        Me.btnHighS_Stop_CH59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHighS_Stop_CH59.ForeColor = System.Drawing.Color.Black
        Me.btnHighS_Stop_CH59.Location = New System.Drawing.Point(650, 159)
        Me.btnHighS_Stop_CH59.Name = "btnHighS_Stop_CH59"
        Me.btnHighS_Stop_CH59.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS_Stop_CH59.TabIndex = 98
        Me.btnHighS_Stop_CH59.Text = "Top"
        Me.btnHighS_Stop_CH59.UseCompatibleTextRendering = True
        Me.btnHighS_Stop_CH59.UseVisualStyleBackColor = False
        '
        'btnHighEnv6_Byp
        '
        Me.btnHighEnv6_Byp.AutoEllipsis = True
        Me.btnHighEnv6_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighEnv6_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv6_Byp.Location = New System.Drawing.Point(240, 315)
        Me.btnHighEnv6_Byp.Name = "btnHighEnv6_Byp"
        Me.btnHighEnv6_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv6_Byp.TabIndex = 65
        Me.btnHighEnv6_Byp.Text = "Monitor"
        Me.btnHighEnv6_Byp.UseCompatibleTextRendering = True
        Me.btnHighEnv6_Byp.UseVisualStyleBackColor = False
        '
        'btnRev6_Byp
        '
        Me.btnRev6_Byp.AutoEllipsis = True
        Me.btnRev6_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnRev6_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnRev6_Byp.Location = New System.Drawing.Point(240, 264)
        Me.btnRev6_Byp.Name = "btnRev6_Byp"
        Me.btnRev6_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnRev6_Byp.TabIndex = 64
        Me.btnRev6_Byp.Text = "Monitor"
        Me.btnRev6_Byp.UseCompatibleTextRendering = True
        Me.btnRev6_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS6_Byp
        '
        Me.btnLowS6_Byp.AutoEllipsis = True
        Me.btnLowS6_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowS6_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowS6_Byp.Location = New System.Drawing.Point(240, 212)
        Me.btnLowS6_Byp.Name = "btnLowS6_Byp"
        Me.btnLowS6_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS6_Byp.TabIndex = 63
        Me.btnLowS6_Byp.Text = "Monitor"
        Me.btnLowS6_Byp.UseCompatibleTextRendering = True
        Me.btnLowS6_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS6_Byp
        '
        Me.btnHighS6_Byp.AutoEllipsis = True
        Me.btnHighS6_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighS6_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighS6_Byp.Location = New System.Drawing.Point(240, 159)
        Me.btnHighS6_Byp.Name = "btnHighS6_Byp"
        Me.btnHighS6_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS6_Byp.TabIndex = 66
        Me.btnHighS6_Byp.Text = "Monitor"
        Me.btnHighS6_Byp.UseCompatibleTextRendering = True
        Me.btnHighS6_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM6_Byp
        '
        Me.btnCCM6_Byp.AutoEllipsis = True
        Me.btnCCM6_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCCM6_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCCM6_Byp.Location = New System.Drawing.Point(240, 107)
        Me.btnCCM6_Byp.Name = "btnCCM6_Byp"
        Me.btnCCM6_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM6_Byp.TabIndex = 69
        Me.btnCCM6_Byp.Text = "Monitor"
        Me.btnCCM6_Byp.UseCompatibleTextRendering = True
        Me.btnCCM6_Byp.UseVisualStyleBackColor = False
        '
        'btnCap6_Byp
        '
        Me.btnCap6_Byp.AutoEllipsis = True
        Me.btnCap6_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCap6_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCap6_Byp.Location = New System.Drawing.Point(240, 56)
        Me.btnCap6_Byp.Name = "btnCap6_Byp"
        Me.btnCap6_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCap6_Byp.TabIndex = 68
        Me.btnCap6_Byp.Text = "Monitor"
        Me.btnCap6_Byp.UseCompatibleTextRendering = True
        Me.btnCap6_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS_Stop_CH59
        '
        Me.btnLowS_Stop_CH59.AutoEllipsis = True
        Me.btnLowS_Stop_CH59.BackColor = System.Drawing.Color.Yellow
        Me.btnLowS_Stop_CH59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLowS_Stop_CH59.ForeColor = System.Drawing.Color.Black
        Me.btnLowS_Stop_CH59.Location = New System.Drawing.Point(650, 212)
        Me.btnLowS_Stop_CH59.Name = "btnLowS_Stop_CH59"
        Me.btnLowS_Stop_CH59.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS_Stop_CH59.TabIndex = 99
        Me.btnLowS_Stop_CH59.Text = "Top"
        Me.btnLowS_Stop_CH59.UseCompatibleTextRendering = True
        Me.btnLowS_Stop_CH59.UseVisualStyleBackColor = False
        '
        'btnReverse_Stop_CH59
        '
        Me.btnReverse_Stop_CH59.AutoEllipsis = True
        Me.btnReverse_Stop_CH59.BackColor = System.Drawing.Color.Yellow
        Me.btnReverse_Stop_CH59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReverse_Stop_CH59.ForeColor = System.Drawing.Color.Black
        Me.btnReverse_Stop_CH59.Location = New System.Drawing.Point(650, 264)
        Me.btnReverse_Stop_CH59.Name = "btnReverse_Stop_CH59"
        Me.btnReverse_Stop_CH59.Size = New System.Drawing.Size(78, 35)
        Me.btnReverse_Stop_CH59.TabIndex = 100
        Me.btnReverse_Stop_CH59.Text = "Top"
        Me.btnReverse_Stop_CH59.UseCompatibleTextRendering = True
        Me.btnReverse_Stop_CH59.UseVisualStyleBackColor = False
        '
        'btnHighEnv_Stop_CH59
        '
        Me.btnHighEnv_Stop_CH59.AutoEllipsis = True
        Me.btnHighEnv_Stop_CH59.BackColor = System.Drawing.Color.Yellow
        Me.btnHighEnv_Stop_CH59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHighEnv_Stop_CH59.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv_Stop_CH59.Location = New System.Drawing.Point(650, 314)
        Me.btnHighEnv_Stop_CH59.Name = "btnHighEnv_Stop_CH59"
        Me.btnHighEnv_Stop_CH59.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv_Stop_CH59.TabIndex = 102
        Me.btnHighEnv_Stop_CH59.Text = "Top"
        Me.btnHighEnv_Stop_CH59.UseCompatibleTextRendering = True
        Me.btnHighEnv_Stop_CH59.UseVisualStyleBackColor = False
        '
        'btnLowEnv_Stop_CH59
        '
        Me.btnLowEnv_Stop_CH59.AutoEllipsis = True
        Me.btnLowEnv_Stop_CH59.BackColor = System.Drawing.Color.Yellow
        Me.btnLowEnv_Stop_CH59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLowEnv_Stop_CH59.ForeColor = System.Drawing.Color.Black
        Me.btnLowEnv_Stop_CH59.Location = New System.Drawing.Point(650, 364)
        Me.btnLowEnv_Stop_CH59.Name = "btnLowEnv_Stop_CH59"
        Me.btnLowEnv_Stop_CH59.Size = New System.Drawing.Size(78, 35)
        Me.btnLowEnv_Stop_CH59.TabIndex = 101
        Me.btnLowEnv_Stop_CH59.Text = "Top"
        Me.btnLowEnv_Stop_CH59.UseCompatibleTextRendering = True
        Me.btnLowEnv_Stop_CH59.UseVisualStyleBackColor = False
        '
        'lblAlmCapInner
        '
        Me.lblAlmCapInner.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmCapInner.Location = New System.Drawing.Point(4, 51)
        Me.lblAlmCapInner.Name = "lblAlmCapInner"
        Me.lblAlmCapInner.Size = New System.Drawing.Size(120, 44)
        Me.lblAlmCapInner.TabIndex = 55
        Me.lblAlmCapInner.Text = "Capacity:"
        Me.lblAlmCapInner.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv9_Byp
        '
        Me.btnLowEnv9_Byp.AutoEllipsis = True
        Me.btnLowEnv9_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowEnv9_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowEnv9_Byp.Location = New System.Drawing.Point(548, 364)
        Me.btnLowEnv9_Byp.Name = "btnLowEnv9_Byp"
        Me.btnLowEnv9_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowEnv9_Byp.TabIndex = 95
        Me.btnLowEnv9_Byp.Text = "Monitor"
        Me.btnLowEnv9_Byp.UseCompatibleTextRendering = True
        Me.btnLowEnv9_Byp.UseVisualStyleBackColor = False
        '
        'lblAlmCCMInner
        '
        Me.lblAlmCCMInner.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmCCMInner.Location = New System.Drawing.Point(4, 102)
        Me.lblAlmCCMInner.Name = "lblAlmCCMInner"
        Me.lblAlmCCMInner.Size = New System.Drawing.Size(120, 44)
        Me.lblAlmCCMInner.TabIndex = 52
        Me.lblAlmCCMInner.Text = "CCM:"
        Me.lblAlmCCMInner.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv8_Byp
        '
        Me.btnLowEnv8_Byp.AutoEllipsis = True
        Me.btnLowEnv8_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowEnv8_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowEnv8_Byp.Location = New System.Drawing.Point(446, 364)
        Me.btnLowEnv8_Byp.Name = "btnLowEnv8_Byp"
        Me.btnLowEnv8_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowEnv8_Byp.TabIndex = 83
        Me.btnLowEnv8_Byp.Text = "Monitor"
        Me.btnLowEnv8_Byp.UseCompatibleTextRendering = True
        Me.btnLowEnv8_Byp.UseVisualStyleBackColor = False
        '
        'lblAlmHiSPInner
        '
        Me.lblAlmHiSPInner.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmHiSPInner.Location = New System.Drawing.Point(4, 154)
        Me.lblAlmHiSPInner.Name = "lblAlmHiSPInner"
        Me.lblAlmHiSPInner.Size = New System.Drawing.Size(120, 44)
        Me.lblAlmHiSPInner.TabIndex = 49
        Me.lblAlmHiSPInner.Text = "High Setpoint:"
        Me.lblAlmHiSPInner.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv7_Byp
        '
        Me.btnLowEnv7_Byp.AutoEllipsis = True
        Me.btnLowEnv7_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowEnv7_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowEnv7_Byp.Location = New System.Drawing.Point(341, 364)
        Me.btnLowEnv7_Byp.Name = "btnLowEnv7_Byp"
        Me.btnLowEnv7_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowEnv7_Byp.TabIndex = 73
        Me.btnLowEnv7_Byp.Text = "Monitor"
        Me.btnLowEnv7_Byp.UseCompatibleTextRendering = True
        Me.btnLowEnv7_Byp.UseVisualStyleBackColor = False
        '
        'lblAlmLoSPInner
        '
        Me.lblAlmLoSPInner.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmLoSPInner.Location = New System.Drawing.Point(4, 207)
        Me.lblAlmLoSPInner.Name = "lblAlmLoSPInner"
        Me.lblAlmLoSPInner.Size = New System.Drawing.Size(120, 44)
        Me.lblAlmLoSPInner.TabIndex = 50
        Me.lblAlmLoSPInner.Text = "Low Setpoint:"
        Me.lblAlmLoSPInner.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv6_Byp
        '
        Me.btnLowEnv6_Byp.AutoEllipsis = True
        Me.btnLowEnv6_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowEnv6_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowEnv6_Byp.Location = New System.Drawing.Point(240, 364)
        Me.btnLowEnv6_Byp.Name = "btnLowEnv6_Byp"
        Me.btnLowEnv6_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowEnv6_Byp.TabIndex = 67
        Me.btnLowEnv6_Byp.Text = "Monitor"
        Me.btnLowEnv6_Byp.UseCompatibleTextRendering = True
        Me.btnLowEnv6_Byp.UseVisualStyleBackColor = False
        '
        'lblAlmRevInner
        '
        Me.lblAlmRevInner.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmRevInner.Location = New System.Drawing.Point(4, 259)
        Me.lblAlmRevInner.Name = "lblAlmRevInner"
        Me.lblAlmRevInner.Size = New System.Drawing.Size(120, 44)
        Me.lblAlmRevInner.TabIndex = 51
        Me.lblAlmRevInner.Text = "Reverse:"
        Me.lblAlmRevInner.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv5_Byp
        '
        Me.btnLowEnv5_Byp.AutoEllipsis = True
        Me.btnLowEnv5_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowEnv5_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowEnv5_Byp.Location = New System.Drawing.Point(140, 364)
        Me.btnLowEnv5_Byp.Name = "btnLowEnv5_Byp"
        Me.btnLowEnv5_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowEnv5_Byp.TabIndex = 56
        Me.btnLowEnv5_Byp.Text = "Monitor"
        Me.btnLowEnv5_Byp.UseCompatibleTextRendering = True
        Me.btnLowEnv5_Byp.UseVisualStyleBackColor = False
        '
        'btnHighEnv5_Byp
        '
        Me.btnHighEnv5_Byp.AutoEllipsis = True
        Me.btnHighEnv5_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighEnv5_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv5_Byp.Location = New System.Drawing.Point(140, 315)
        Me.btnHighEnv5_Byp.Name = "btnHighEnv5_Byp"
        Me.btnHighEnv5_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv5_Byp.TabIndex = 62
        Me.btnHighEnv5_Byp.Text = "Monitor"
        Me.btnHighEnv5_Byp.UseCompatibleTextRendering = True
        Me.btnHighEnv5_Byp.UseVisualStyleBackColor = False
        '
        'btnRev5_Byp
        '
        Me.btnRev5_Byp.AutoEllipsis = True
        Me.btnRev5_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnRev5_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnRev5_Byp.Location = New System.Drawing.Point(140, 264)
        Me.btnRev5_Byp.Name = "btnRev5_Byp"
        Me.btnRev5_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnRev5_Byp.TabIndex = 61
        Me.btnRev5_Byp.Text = "Monitor"
        Me.btnRev5_Byp.UseCompatibleTextRendering = True
        Me.btnRev5_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS5_Byp
        '
        Me.btnLowS5_Byp.AutoEllipsis = True
        Me.btnLowS5_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowS5_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowS5_Byp.Location = New System.Drawing.Point(140, 212)
        Me.btnLowS5_Byp.Name = "btnLowS5_Byp"
        Me.btnLowS5_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS5_Byp.TabIndex = 60
        Me.btnLowS5_Byp.Text = "Monitor"
        Me.btnLowS5_Byp.UseCompatibleTextRendering = True
        Me.btnLowS5_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS5_Byp
        '
        Me.btnHighS5_Byp.AutoEllipsis = True
        Me.btnHighS5_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighS5_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighS5_Byp.Location = New System.Drawing.Point(140, 159)
        Me.btnHighS5_Byp.Name = "btnHighS5_Byp"
        Me.btnHighS5_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS5_Byp.TabIndex = 57
        Me.btnHighS5_Byp.Text = "Monitor"
        Me.btnHighS5_Byp.UseCompatibleTextRendering = True
        Me.btnHighS5_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM5_Byp
        '
        Me.btnCCM5_Byp.AutoEllipsis = True
        Me.btnCCM5_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCCM5_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCCM5_Byp.Location = New System.Drawing.Point(140, 107)
        Me.btnCCM5_Byp.Name = "btnCCM5_Byp"
        Me.btnCCM5_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM5_Byp.TabIndex = 58
        Me.btnCCM5_Byp.Text = "Monitor"
        Me.btnCCM5_Byp.UseCompatibleTextRendering = True
        Me.btnCCM5_Byp.UseVisualStyleBackColor = False
        '
        'btnCap5_Byp
        '
        Me.btnCap5_Byp.AutoEllipsis = True
        Me.btnCap5_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCap5_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCap5_Byp.Location = New System.Drawing.Point(140, 56)
        Me.btnCap5_Byp.Name = "btnCap5_Byp"
        Me.btnCap5_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCap5_Byp.TabIndex = 59
        Me.btnCap5_Byp.Text = "Monitor"
        Me.btnCap5_Byp.UseCompatibleTextRendering = True
        Me.btnCap5_Byp.UseVisualStyleBackColor = False
        '
        'lblAlmHiEnvInner
        '
        Me.lblAlmHiEnvInner.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmHiEnvInner.Location = New System.Drawing.Point(4, 310)
        Me.lblAlmHiEnvInner.Name = "lblAlmHiEnvInner"
        Me.lblAlmHiEnvInner.Size = New System.Drawing.Size(120, 44)
        Me.lblAlmHiEnvInner.TabIndex = 54
        Me.lblAlmHiEnvInner.Text = "High Envelope:"
        Me.lblAlmHiEnvInner.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAlmLoEnvInner
        '
        Me.lblAlmLoEnvInner.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmLoEnvInner.Location = New System.Drawing.Point(4, 359)
        Me.lblAlmLoEnvInner.Name = "lblAlmLoEnvInner"
        Me.lblAlmLoEnvInner.Size = New System.Drawing.Size(120, 44)
        Me.lblAlmLoEnvInner.TabIndex = 53
        Me.lblAlmLoEnvInner.Text = "Low Envelope:"
        Me.lblAlmLoEnvInner.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpComms
        '
        Me.grpComms.Controls.Add(Me.CommNetTabCtrl)
        Me.grpComms.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpComms.Location = New System.Drawing.Point(12, 1)
        Me.grpComms.Name = "grpComms"
        Me.grpComms.Size = New System.Drawing.Size(769, 475)
        Me.grpComms.TabIndex = 34
        Me.grpComms.TabStop = False
        Me.grpComms.Text = "Communication / Network"
        '
        'CommNetTabCtrl
        '
        Me.CommNetTabCtrl.Controls.Add(Me.tabCommCommon)
        Me.CommNetTabCtrl.Controls.Add(Me.tabCommTCP)
        Me.CommNetTabCtrl.Controls.Add(Me.tabCommSerial)
        Me.CommNetTabCtrl.Controls.Add(Me.tabCommPLC)
        Me.CommNetTabCtrl.Controls.Add(Me.tabCommBT)
        Me.CommNetTabCtrl.Cursor = System.Windows.Forms.Cursors.Default
        Me.CommNetTabCtrl.Location = New System.Drawing.Point(10, 30)
        Me.CommNetTabCtrl.Name = "CommNetTabCtrl"
        Me.CommNetTabCtrl.SelectedIndex = 0
        Me.CommNetTabCtrl.Size = New System.Drawing.Size(745, 434)
        Me.CommNetTabCtrl.TabIndex = 8
        '
        'tabCommCommon
        '
        Me.tabCommCommon.BackColor = System.Drawing.Color.LightSlateGray
        Me.tabCommCommon.Controls.Add(Me.gbAddress)
        Me.tabCommCommon.Controls.Add(Me.GroupBox1)
        Me.tabCommCommon.Controls.Add(Me.GroupBox9)
        Me.tabCommCommon.Location = New System.Drawing.Point(4, 25)
        Me.tabCommCommon.Name = "tabCommCommon"
        Me.tabCommCommon.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCommCommon.Size = New System.Drawing.Size(737, 405)
        Me.tabCommCommon.TabIndex = 0
        Me.tabCommCommon.Text = "Common"
        '
        'gbAddress
        '
        Me.gbAddress.Controls.Add(Me.TableLayoutPanel20)
        Me.gbAddress.Location = New System.Drawing.Point(14, 141)
        Me.gbAddress.Name = "gbAddress"
        Me.gbAddress.Size = New System.Drawing.Size(349, 66)
        Me.gbAddress.TabIndex = 20
        Me.gbAddress.TabStop = False
        Me.gbAddress.Text = "Device ID"
        '
        'TableLayoutPanel20
        '
        Me.TableLayoutPanel20.ColumnCount = 3
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel20.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel20.Controls.Add(Me.AddressOfSlimtxt, 1, 0)
        Me.TableLayoutPanel20.Controls.Add(Me.Label10, 0, 0)
        Me.TableLayoutPanel20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel20.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel20.Name = "TableLayoutPanel20"
        Me.TableLayoutPanel20.RowCount = 1
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.TableLayoutPanel20.Size = New System.Drawing.Size(343, 44)
        Me.TableLayoutPanel20.TabIndex = 20
        '
        'AddressOfSlimtxt
        '
        Me.AddressOfSlimtxt.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.AddressOfSlimtxt.Location = New System.Drawing.Point(105, 10)
        Me.AddressOfSlimtxt.Name = "AddressOfSlimtxt"
        Me.AddressOfSlimtxt.Size = New System.Drawing.Size(60, 23)
        Me.AddressOfSlimtxt.TabIndex = 21
        Me.AddressOfSlimtxt.TabStop = False
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 13)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 17)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Slim Address:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel19)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(348, 124)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Communication Mode"
        '
        'TableLayoutPanel19
        '
        Me.TableLayoutPanel19.ColumnCount = 1
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel19.Controls.Add(Me.rbCommModeSerial, 0, 0)
        Me.TableLayoutPanel19.Controls.Add(Me.rbCommModeEnet, 0, 1)
        Me.TableLayoutPanel19.Controls.Add(Me.rbCommModeNone, 0, 2)
        Me.TableLayoutPanel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel19.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        Me.TableLayoutPanel19.RowCount = 3
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel19.Size = New System.Drawing.Size(342, 102)
        Me.TableLayoutPanel19.TabIndex = 2
        '
        'rbCommModeSerial
        '
        Me.rbCommModeSerial.AutoSize = True
        Me.rbCommModeSerial.Location = New System.Drawing.Point(15, 3)
        Me.rbCommModeSerial.Margin = New System.Windows.Forms.Padding(15, 3, 3, 0)
        Me.rbCommModeSerial.Name = "rbCommModeSerial"
        Me.rbCommModeSerial.Size = New System.Drawing.Size(62, 21)
        Me.rbCommModeSerial.TabIndex = 11
        Me.rbCommModeSerial.TabStop = True
        Me.rbCommModeSerial.Text = "Serial"
        Me.rbCommModeSerial.UseVisualStyleBackColor = True
        '
        'rbCommModeEnet
        '
        Me.rbCommModeEnet.AutoSize = True
        Me.rbCommModeEnet.Location = New System.Drawing.Point(15, 37)
        Me.rbCommModeEnet.Margin = New System.Windows.Forms.Padding(15, 3, 3, 0)
        Me.rbCommModeEnet.Name = "rbCommModeEnet"
        Me.rbCommModeEnet.Size = New System.Drawing.Size(80, 21)
        Me.rbCommModeEnet.TabIndex = 12
        Me.rbCommModeEnet.TabStop = True
        Me.rbCommModeEnet.Text = "Ethernet"
        Me.rbCommModeEnet.UseVisualStyleBackColor = True
        '
        'rbCommModeNone
        '
        Me.rbCommModeNone.AutoSize = True
        Me.rbCommModeNone.Location = New System.Drawing.Point(15, 71)
        Me.rbCommModeNone.Margin = New System.Windows.Forms.Padding(15, 3, 3, 3)
        Me.rbCommModeNone.Name = "rbCommModeNone"
        Me.rbCommModeNone.Size = New System.Drawing.Size(155, 21)
        Me.rbCommModeNone.TabIndex = 13
        Me.rbCommModeNone.TabStop = True
        Me.rbCommModeNone.Text = "None (Viewer Mode)"
        Me.rbCommModeNone.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TableLayoutPanel22)
        Me.GroupBox9.Location = New System.Drawing.Point(14, 216)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(714, 183)
        Me.GroupBox9.TabIndex = 30
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Remote HardHit Log"
        '
        'TableLayoutPanel22
        '
        Me.TableLayoutPanel22.ColumnCount = 7
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel22.Controls.Add(Me.chkNetwork, 0, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.txtNetwork_Pressname, 5, 2)
        Me.TableLayoutPanel22.Controls.Add(Me.btnNetwork_TestConnection, 4, 3)
        Me.TableLayoutPanel22.Controls.Add(Me.Label17, 4, 2)
        Me.TableLayoutPanel22.Controls.Add(Me.Label14, 0, 1)
        Me.TableLayoutPanel22.Controls.Add(Me.txtNetwork_DBPassword, 5, 1)
        Me.TableLayoutPanel22.Controls.Add(Me.txtNetwork_IP, 1, 1)
        Me.TableLayoutPanel22.Controls.Add(Me.txtNetwork_DBUsername, 5, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.Label11, 0, 2)
        Me.TableLayoutPanel22.Controls.Add(Me.txtNetwork_Pathname, 1, 2)
        Me.TableLayoutPanel22.Controls.Add(Me.Label15, 4, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.Label16, 4, 1)
        Me.TableLayoutPanel22.Controls.Add(Me.lblNetwork_Status, 4, 4)
        Me.TableLayoutPanel22.Controls.Add(Me.btnBrowseNetworkFolder, 2, 2)
        Me.TableLayoutPanel22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel22.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        Me.TableLayoutPanel22.RowCount = 5
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.Size = New System.Drawing.Size(708, 161)
        Me.TableLayoutPanel22.TabIndex = 16
        '
        'chkNetwork
        '
        Me.chkNetwork.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkNetwork.AutoSize = True
        Me.chkNetwork.Location = New System.Drawing.Point(8, 5)
        Me.chkNetwork.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.chkNetwork.Name = "chkNetwork"
        Me.chkNetwork.Size = New System.Drawing.Size(71, 21)
        Me.chkNetwork.TabIndex = 31
        Me.chkNetwork.Text = "Enable"
        Me.chkNetwork.UseVisualStyleBackColor = True
        '
        'txtNetwork_Pressname
        '
        Me.txtNetwork_Pressname.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetwork_Pressname.Location = New System.Drawing.Point(566, 68)
        Me.txtNetwork_Pressname.Name = "txtNetwork_Pressname"
        Me.txtNetwork_Pressname.Size = New System.Drawing.Size(100, 23)
        Me.txtNetwork_Pressname.TabIndex = 37
        '
        'btnNetwork_TestConnection
        '
        Me.btnNetwork_TestConnection.AutoSize = True
        Me.btnNetwork_TestConnection.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel22.SetColumnSpan(Me.btnNetwork_TestConnection, 2)
        Me.btnNetwork_TestConnection.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnNetwork_TestConnection.Location = New System.Drawing.Point(531, 96)
        Me.btnNetwork_TestConnection.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNetwork_TestConnection.Name = "btnNetwork_TestConnection"
        Me.btnNetwork_TestConnection.Size = New System.Drawing.Size(138, 32)
        Me.btnNetwork_TestConnection.TabIndex = 38
        Me.btnNetwork_TestConnection.TabStop = False
        Me.btnNetwork_TestConnection.Text = "Test DB Connection"
        Me.btnNetwork_TestConnection.UseCompatibleTextRendering = True
        Me.btnNetwork_TestConnection.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(471, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 17)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Press Name:"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(68, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 17)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Server IP:"
        '
        'txtNetwork_DBPassword
        '
        Me.txtNetwork_DBPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetwork_DBPassword.Location = New System.Drawing.Point(566, 36)
        Me.txtNetwork_DBPassword.Name = "txtNetwork_DBPassword"
        Me.txtNetwork_DBPassword.Size = New System.Drawing.Size(100, 23)
        Me.txtNetwork_DBPassword.TabIndex = 36
        '
        'txtNetwork_IP
        '
        Me.txtNetwork_IP.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetwork_IP.Location = New System.Drawing.Point(144, 36)
        Me.txtNetwork_IP.Name = "txtNetwork_IP"
        Me.txtNetwork_IP.Size = New System.Drawing.Size(135, 23)
        Me.txtNetwork_IP.TabIndex = 32
        '
        'txtNetwork_DBUsername
        '
        Me.txtNetwork_DBUsername.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetwork_DBUsername.Location = New System.Drawing.Point(566, 4)
        Me.txtNetwork_DBUsername.Name = "txtNetwork_DBUsername"
        Me.txtNetwork_DBUsername.Size = New System.Drawing.Size(100, 23)
        Me.txtNetwork_DBUsername.TabIndex = 35
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(97, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 17)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Path:"
        '
        'txtNetwork_Pathname
        '
        Me.txtNetwork_Pathname.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetwork_Pathname.Location = New System.Drawing.Point(144, 68)
        Me.txtNetwork_Pathname.Name = "txtNetwork_Pathname"
        Me.txtNetwork_Pathname.Size = New System.Drawing.Size(135, 23)
        Me.txtNetwork_Pathname.TabIndex = 33
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(460, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 17)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "DB Username:"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(464, 39)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 17)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "DB Password:"
        '
        'lblNetwork_Status
        '
        Me.lblNetwork_Status.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblNetwork_Status.AutoSize = True
        Me.TableLayoutPanel22.SetColumnSpan(Me.lblNetwork_Status, 2)
        Me.lblNetwork_Status.Location = New System.Drawing.Point(543, 136)
        Me.lblNetwork_Status.Name = "lblNetwork_Status"
        Me.lblNetwork_Status.Size = New System.Drawing.Size(123, 17)
        Me.lblNetwork_Status.TabIndex = 0
        Me.lblNetwork_Status.Text = "Connection Status"
        '
        'btnBrowseNetworkFolder
        '
        Me.btnBrowseNetworkFolder.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnBrowseNetworkFolder.AutoSize = True
        Me.btnBrowseNetworkFolder.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel22.SetColumnSpan(Me.btnBrowseNetworkFolder, 2)
        Me.btnBrowseNetworkFolder.Location = New System.Drawing.Point(282, 66)
        Me.btnBrowseNetworkFolder.Margin = New System.Windows.Forms.Padding(0)
        Me.btnBrowseNetworkFolder.Name = "btnBrowseNetworkFolder"
        Me.btnBrowseNetworkFolder.Size = New System.Drawing.Size(61, 27)
        Me.btnBrowseNetworkFolder.TabIndex = 34
        Me.btnBrowseNetworkFolder.Text = "Browse"
        Me.btnBrowseNetworkFolder.UseCompatibleTextRendering = True
        Me.btnBrowseNetworkFolder.UseVisualStyleBackColor = True
        '
        'tabCommTCP
        '
        Me.tabCommTCP.BackColor = System.Drawing.Color.LightSlateGray
        Me.tabCommTCP.Controls.Add(Me.gbPNTCPsettings)
        Me.tabCommTCP.Controls.Add(Me.gbTCPIPsettings)
        Me.tabCommTCP.Location = New System.Drawing.Point(4, 25)
        Me.tabCommTCP.Name = "tabCommTCP"
        Me.tabCommTCP.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCommTCP.Size = New System.Drawing.Size(737, 405)
        Me.tabCommTCP.TabIndex = 1
        Me.tabCommTCP.Text = "Ethernet"
        '
        'gbPNTCPsettings
        '
        Me.gbPNTCPsettings.Controls.Add(Me.TableLayoutPanel27)
        Me.gbPNTCPsettings.Location = New System.Drawing.Point(15, 298)
        Me.gbPNTCPsettings.Name = "gbPNTCPsettings"
        Me.gbPNTCPsettings.Size = New System.Drawing.Size(401, 100)
        Me.gbPNTCPsettings.TabIndex = 2
        Me.gbPNTCPsettings.TabStop = False
        Me.gbPNTCPsettings.Text = "PressNet TCP/IP Settings"
        '
        'TableLayoutPanel27
        '
        Me.TableLayoutPanel27.ColumnCount = 4
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel27.Controls.Add(Me.Label70, 0, 1)
        Me.TableLayoutPanel27.Controls.Add(Me.Label69, 0, 0)
        Me.TableLayoutPanel27.Controls.Add(Me.txtPNTCPport, 1, 0)
        Me.TableLayoutPanel27.Controls.Add(Me.btnPNTCPupdate, 2, 0)
        Me.TableLayoutPanel27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel27.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel27.Name = "TableLayoutPanel27"
        Me.TableLayoutPanel27.RowCount = 2
        Me.TableLayoutPanel27.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel27.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel27.Size = New System.Drawing.Size(395, 78)
        Me.TableLayoutPanel27.TabIndex = 0
        '
        'Label70
        '
        Me.Label70.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label70.AutoSize = True
        Me.TableLayoutPanel27.SetColumnSpan(Me.Label70, 4)
        Me.Label70.Location = New System.Drawing.Point(3, 50)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(280, 17)
        Me.Label70.TabIndex = 20
        Me.Label70.Text = "Note: Must be different than SLIM TCP Port"
        Me.Label70.Visible = False
        '
        'Label69
        '
        Me.Label69.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(46, 11)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(69, 17)
        Me.Label69.TabIndex = 12
        Me.Label69.Text = "TCP Port:"
        '
        'txtPNTCPport
        '
        Me.txtPNTCPport.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPNTCPport.Location = New System.Drawing.Point(121, 8)
        Me.txtPNTCPport.Name = "txtPNTCPport"
        Me.txtPNTCPport.Size = New System.Drawing.Size(112, 23)
        Me.txtPNTCPport.TabIndex = 13
        '
        'btnPNTCPupdate
        '
        Me.btnPNTCPupdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPNTCPupdate.AutoSize = True
        Me.btnPNTCPupdate.Location = New System.Drawing.Point(239, 4)
        Me.btnPNTCPupdate.Name = "btnPNTCPupdate"
        Me.btnPNTCPupdate.Size = New System.Drawing.Size(112, 31)
        Me.btnPNTCPupdate.TabIndex = 14
        Me.btnPNTCPupdate.Text = "Update"
        Me.btnPNTCPupdate.UseVisualStyleBackColor = True
        '
        'gbTCPIPsettings
        '
        Me.gbTCPIPsettings.Controls.Add(Me.TableLayoutPanel23)
        Me.gbTCPIPsettings.Location = New System.Drawing.Point(15, 12)
        Me.gbTCPIPsettings.Name = "gbTCPIPsettings"
        Me.gbTCPIPsettings.Size = New System.Drawing.Size(401, 280)
        Me.gbTCPIPsettings.TabIndex = 1
        Me.gbTCPIPsettings.TabStop = False
        Me.gbTCPIPsettings.Text = "SLIM TCP/IP Settings"
        '
        'TableLayoutPanel23
        '
        Me.TableLayoutPanel23.ColumnCount = 9
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 27.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 3.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 14.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 8.0!))
        Me.TableLayoutPanel23.Controls.Add(Me.btnGatewayAddr, 8, 2)
        Me.TableLayoutPanel23.Controls.Add(Me.btnRemoteSubnet, 8, 1)
        Me.TableLayoutPanel23.Controls.Add(Me.txtSlimIP_Oct4, 7, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.txtSlimIP_Oct3, 5, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.txtSlimIP_Oct2, 3, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.chkPromptForEnet, 0, 6)
        Me.TableLayoutPanel23.Controls.Add(Me.Label37, 0, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.btnTCPupdate, 5, 3)
        Me.TableLayoutPanel23.Controls.Add(Me.txtTCPport, 1, 3)
        Me.TableLayoutPanel23.Controls.Add(Me.Label44, 0, 3)
        Me.TableLayoutPanel23.Controls.Add(Me.Label45, 0, 1)
        Me.TableLayoutPanel23.Controls.Add(Me.btnTCPconnect, 5, 4)
        Me.TableLayoutPanel23.Controls.Add(Me.lblTCP_Status, 1, 4)
        Me.TableLayoutPanel23.Controls.Add(Me.Label53, 0, 4)
        Me.TableLayoutPanel23.Controls.Add(Me.btnFindAddrTCP, 5, 5)
        Me.TableLayoutPanel23.Controls.Add(Me.lblFindStatus, 1, 5)
        Me.TableLayoutPanel23.Controls.Add(Me.Label79, 0, 2)
        Me.TableLayoutPanel23.Controls.Add(Me.Label25, 2, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.Label27, 4, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.Label28, 6, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.txtSlimIP_Oct1, 1, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.txtSubMsk_Oct1, 1, 1)
        Me.TableLayoutPanel23.Controls.Add(Me.Label30, 2, 1)
        Me.TableLayoutPanel23.Controls.Add(Me.txtSubMsk_Oct2, 3, 1)
        Me.TableLayoutPanel23.Controls.Add(Me.Label46, 4, 1)
        Me.TableLayoutPanel23.Controls.Add(Me.txtSubMsk_Oct3, 5, 1)
        Me.TableLayoutPanel23.Controls.Add(Me.Label47, 6, 1)
        Me.TableLayoutPanel23.Controls.Add(Me.txtSubMsk_Oct4, 7, 1)
        Me.TableLayoutPanel23.Controls.Add(Me.txtGateway_Oct1, 1, 2)
        Me.TableLayoutPanel23.Controls.Add(Me.Label48, 2, 2)
        Me.TableLayoutPanel23.Controls.Add(Me.txtGateway_Oct2, 3, 2)
        Me.TableLayoutPanel23.Controls.Add(Me.Label49, 4, 2)
        Me.TableLayoutPanel23.Controls.Add(Me.txtGateway_Oct3, 5, 2)
        Me.TableLayoutPanel23.Controls.Add(Me.Label50, 6, 2)
        Me.TableLayoutPanel23.Controls.Add(Me.txtGateway_Oct4, 7, 2)
        Me.TableLayoutPanel23.Controls.Add(Me.txtRemoteIPAddr, 8, 3)
        Me.TableLayoutPanel23.Controls.Add(Me.txtRemoteSubnet, 8, 4)
        Me.TableLayoutPanel23.Controls.Add(Me.txtGatewayAddr, 8, 5)
        Me.TableLayoutPanel23.Controls.Add(Me.btnRemoteIPAddr, 8, 0)
        Me.TableLayoutPanel23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel23.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel23.Name = "TableLayoutPanel23"
        Me.TableLayoutPanel23.RowCount = 7
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 14.28571!))
        Me.TableLayoutPanel23.Size = New System.Drawing.Size(395, 258)
        Me.TableLayoutPanel23.TabIndex = 15
        '
        'btnGatewayAddr
        '
        Me.btnGatewayAddr.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGatewayAddr.AutoSize = True
        Me.btnGatewayAddr.Location = New System.Drawing.Point(362, 76)
        Me.btnGatewayAddr.Name = "btnGatewayAddr"
        Me.btnGatewayAddr.Size = New System.Drawing.Size(30, 27)
        Me.btnGatewayAddr.TabIndex = 51
        Me.btnGatewayAddr.Text = "..."
        Me.btnGatewayAddr.UseVisualStyleBackColor = True
        '
        'btnRemoteSubnet
        '
        Me.btnRemoteSubnet.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoteSubnet.AutoSize = True
        Me.btnRemoteSubnet.Location = New System.Drawing.Point(362, 40)
        Me.btnRemoteSubnet.Name = "btnRemoteSubnet"
        Me.btnRemoteSubnet.Size = New System.Drawing.Size(30, 27)
        Me.btnRemoteSubnet.TabIndex = 50
        Me.btnRemoteSubnet.Text = "..."
        Me.btnRemoteSubnet.UseVisualStyleBackColor = True
        '
        'txtSlimIP_Oct4
        '
        Me.txtSlimIP_Oct4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSlimIP_Oct4.Location = New System.Drawing.Point(307, 6)
        Me.txtSlimIP_Oct4.MaxLength = 3
        Me.txtSlimIP_Oct4.Name = "txtSlimIP_Oct4"
        Me.txtSlimIP_Oct4.Size = New System.Drawing.Size(49, 23)
        Me.txtSlimIP_Oct4.TabIndex = 34
        Me.txtSlimIP_Oct4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSlimIP_Oct3
        '
        Me.txtSlimIP_Oct3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSlimIP_Oct3.Location = New System.Drawing.Point(241, 6)
    End Sub

End Class
