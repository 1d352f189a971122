Partial Class Configure
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.TabPage1.Controls.Add(Me.btnRev1_Byp)
        Me.TabPage1.Controls.Add(Me.btnLowS1_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighS1_Byp)
        Me.TabPage1.Controls.Add(Me.btnCCM1_Byp)
        Me.TabPage1.Controls.Add(Me.btnCap1_Byp)
        Me.TabPage1.Controls.Add(Me.btnLowS_Stop)
        Me.TabPage1.Controls.Add(Me.btnReverse_Stop)
        Me.TabPage1.Controls.Add(Me.btnHighEnv_Stop)
        Me.TabPage1.Controls.Add(Me.btnLowEnv_Stop)
        Me.TabPage1.Controls.Add(Me.lblAlmCapOuter)
        Me.TabPage1.Controls.Add(Me.btnLowEnv4_Byp)
        Me.TabPage1.Controls.Add(Me.lblAlmCCMOuter)
        Me.TabPage1.Controls.Add(Me.btnLowEnv3_Byp)
        Me.TabPage1.Controls.Add(Me.lblAlmHiSPOuter)
        Me.TabPage1.Controls.Add(Me.btnLowEnv2_Byp)
        Me.TabPage1.Controls.Add(Me.lblAlmLoSPOuter)
        Me.TabPage1.Controls.Add(Me.btnLowEnv1_Byp)
        Me.TabPage1.Controls.Add(Me.lblAlmRevOuter)
        Me.TabPage1.Controls.Add(Me.btnLowEnv0_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighEnv0_Byp)
        Me.TabPage1.Controls.Add(Me.btnRev0_Byp)
        Me.TabPage1.Controls.Add(Me.btnLowS0_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighS0_Byp)
        Me.TabPage1.Controls.Add(Me.btnCCM0_Byp)
        Me.TabPage1.Controls.Add(Me.btnCap0_Byp)
        Me.TabPage1.Controls.Add(Me.lblAlmHiEnvOuter)
        Me.TabPage1.Controls.Add(Me.lblAlmLoEnvOuter)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(744, 418)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Channel 0-4"
        '
        'btnRev4_Byp
        '
        Me.btnRev4_Byp.AutoEllipsis = True
        Me.btnRev4_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnRev4_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnRev4_Byp.Location = New System.Drawing.Point(548, 264)
        Me.btnRev4_Byp.Name = "btnRev4_Byp"
        Me.btnRev4_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnRev4_Byp.TabIndex = 41
        Me.btnRev4_Byp.Text = "Monitor"
        Me.btnRev4_Byp.UseCompatibleTextRendering = True
        Me.btnRev4_Byp.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(646, 3)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 36)
        Me.Label32.TabIndex = 48
        Me.Label32.Text = "Stop Type"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label32.UseCompatibleTextRendering = True
        '
        'btnLowS4_Byp
        '
        Me.btnLowS4_Byp.AutoEllipsis = True
        Me.btnLowS4_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowS4_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowS4_Byp.Location = New System.Drawing.Point(548, 212)
        Me.btnLowS4_Byp.Name = "btnLowS4_Byp"
        Me.btnLowS4_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS4_Byp.TabIndex = 41
        Me.btnLowS4_Byp.Text = "Monitor"
        Me.btnLowS4_Byp.UseCompatibleTextRendering = True
        Me.btnLowS4_Byp.UseVisualStyleBackColor = False
        '
        'lblRF
        '
        Me.lblRF.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRF.Location = New System.Drawing.Point(543, 5)
        Me.lblRF.Name = "lblRF"
        Me.lblRF.Size = New System.Drawing.Size(83, 36)
        Me.lblRF.TabIndex = 39
        Me.lblRF.Text = "RF"
        Me.lblRF.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblRF.UseCompatibleTextRendering = True
        '
        'btnHighS4_Byp
        '
        Me.btnHighS4_Byp.AutoEllipsis = True
        Me.btnHighS4_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighS4_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighS4_Byp.Location = New System.Drawing.Point(548, 159)
        Me.btnHighS4_Byp.Name = "btnHighS4_Byp"
        Me.btnHighS4_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS4_Byp.TabIndex = 41
        Me.btnHighS4_Byp.Text = "Monitor"
        Me.btnHighS4_Byp.UseCompatibleTextRendering = True
        Me.btnHighS4_Byp.UseVisualStyleBackColor = False
        '
        'lblLF
        '
        Me.lblLF.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLF.Location = New System.Drawing.Point(443, 3)
        Me.lblLF.Name = "lblLF"
        Me.lblLF.Size = New System.Drawing.Size(83, 36)
        Me.lblLF.TabIndex = 38
        Me.lblLF.Text = "LF"
        Me.lblLF.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblLF.UseCompatibleTextRendering = True
        '
        'btnRev3_Byp
        '
        Me.btnRev3_Byp.AutoEllipsis = True
        Me.btnRev3_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnRev3_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnRev3_Byp.Location = New System.Drawing.Point(446, 264)
        Me.btnRev3_Byp.Name = "btnRev3_Byp"
        Me.btnRev3_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnRev3_Byp.TabIndex = 41
        Me.btnRev3_Byp.Text = "Monitor"
        Me.btnRev3_Byp.UseCompatibleTextRendering = True
        Me.btnRev3_Byp.UseVisualStyleBackColor = False
        '
        'lblRR
        '
        Me.lblRR.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRR.Location = New System.Drawing.Point(338, 4)
        Me.lblRR.Name = "lblRR"
        Me.lblRR.Size = New System.Drawing.Size(83, 36)
        Me.lblRR.TabIndex = 37
        Me.lblRR.Text = "RR"
        Me.lblRR.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblRR.UseCompatibleTextRendering = True
        '
        'btnLowS3_Byp
        '
        Me.btnLowS3_Byp.AutoEllipsis = True
        Me.btnLowS3_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowS3_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowS3_Byp.Location = New System.Drawing.Point(446, 212)
        Me.btnLowS3_Byp.Name = "btnLowS3_Byp"
        Me.btnLowS3_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS3_Byp.TabIndex = 41
        Me.btnLowS3_Byp.Text = "Monitor"
        Me.btnLowS3_Byp.UseCompatibleTextRendering = True
        Me.btnLowS3_Byp.UseVisualStyleBackColor = False
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(137, 3)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(83, 36)
        Me.lblTotal.TabIndex = 35
        Me.lblTotal.Text = "Total"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblTotal.UseCompatibleTextRendering = True
        '
        'lblLR
        '
        Me.lblLR.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLR.Location = New System.Drawing.Point(237, 3)
        Me.lblLR.Name = "lblLR"
        Me.lblLR.Size = New System.Drawing.Size(83, 36)
        Me.lblLR.TabIndex = 36
        Me.lblLR.Text = "LR"
        Me.lblLR.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblLR.UseCompatibleTextRendering = True
        '
        'btnHighEnv4_Byp
        '
        Me.btnHighEnv4_Byp.AutoEllipsis = True
        Me.btnHighEnv4_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighEnv4_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv4_Byp.Location = New System.Drawing.Point(548, 315)
        Me.btnHighEnv4_Byp.Name = "btnHighEnv4_Byp"
        Me.btnHighEnv4_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv4_Byp.TabIndex = 41
        Me.btnHighEnv4_Byp.Text = "Monitor"
        Me.btnHighEnv4_Byp.UseCompatibleTextRendering = True
        Me.btnHighEnv4_Byp.UseVisualStyleBackColor = False
        '
        'btnRev2_Byp
        '
        Me.btnRev2_Byp.AutoEllipsis = True
        Me.btnRev2_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnRev2_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnRev2_Byp.Location = New System.Drawing.Point(341, 264)
        Me.btnRev2_Byp.Name = "btnRev2_Byp"
        Me.btnRev2_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnRev2_Byp.TabIndex = 3
        Me.btnRev2_Byp.Text = "Monitor"
        Me.btnRev2_Byp.UseCompatibleTextRendering = True
        Me.btnRev2_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS2_Byp
        '
        Me.btnLowS2_Byp.AutoEllipsis = True
        Me.btnLowS2_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowS2_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowS2_Byp.Location = New System.Drawing.Point(341, 212)
        Me.btnLowS2_Byp.Name = "btnLowS2_Byp"
        Me.btnLowS2_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS2_Byp.TabIndex = 3
        Me.btnLowS2_Byp.Text = "Monitor"
        Me.btnLowS2_Byp.UseCompatibleTextRendering = True
        Me.btnLowS2_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS3_Byp
        '
        Me.btnHighS3_Byp.AutoEllipsis = True
        Me.btnHighS3_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighS3_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighS3_Byp.Location = New System.Drawing.Point(446, 159)
        Me.btnHighS3_Byp.Name = "btnHighS3_Byp"
        Me.btnHighS3_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS3_Byp.TabIndex = 41
        Me.btnHighS3_Byp.Text = "Monitor"
        Me.btnHighS3_Byp.UseCompatibleTextRendering = True
        Me.btnHighS3_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM4_Byp
        '
        Me.btnCCM4_Byp.AutoEllipsis = True
        Me.btnCCM4_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCCM4_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCCM4_Byp.Location = New System.Drawing.Point(548, 107)
        Me.btnCCM4_Byp.Name = "btnCCM4_Byp"
        Me.btnCCM4_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM4_Byp.TabIndex = 41
        Me.btnCCM4_Byp.Text = "Monitor"
        Me.btnCCM4_Byp.UseCompatibleTextRendering = True
        Me.btnCCM4_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS2_Byp
        '
        Me.btnHighS2_Byp.AutoEllipsis = True
        Me.btnHighS2_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighS2_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighS2_Byp.Location = New System.Drawing.Point(341, 159)
        Me.btnHighS2_Byp.Name = "btnHighS2_Byp"
        Me.btnHighS2_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS2_Byp.TabIndex = 3
        Me.btnHighS2_Byp.Text = "Monitor"
        Me.btnHighS2_Byp.UseCompatibleTextRendering = True
        Me.btnHighS2_Byp.UseVisualStyleBackColor = False
        '
        'btnHighEnv3_Byp
        '
        Me.btnHighEnv3_Byp.AutoEllipsis = True
        Me.btnHighEnv3_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighEnv3_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv3_Byp.Location = New System.Drawing.Point(446, 315)
        Me.btnHighEnv3_Byp.Name = "btnHighEnv3_Byp"
        Me.btnHighEnv3_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv3_Byp.TabIndex = 41
        Me.btnHighEnv3_Byp.Text = "Monitor"
        Me.btnHighEnv3_Byp.UseCompatibleTextRendering = True
        Me.btnHighEnv3_Byp.UseVisualStyleBackColor = False
        '
        'btnCap4_Byp
        '
        Me.btnCap4_Byp.AutoEllipsis = True
        Me.btnCap4_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCap4_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCap4_Byp.Location = New System.Drawing.Point(548, 56)
        Me.btnCap4_Byp.Name = "btnCap4_Byp"
        Me.btnCap4_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCap4_Byp.TabIndex = 41
        Me.btnCap4_Byp.Text = "Monitor"
        Me.btnCap4_Byp.UseCompatibleTextRendering = True
        Me.btnCap4_Byp.UseVisualStyleBackColor = False
        '
        'btnHighEnv2_Byp
        '
        Me.btnHighEnv2_Byp.AutoEllipsis = True
        Me.btnHighEnv2_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighEnv2_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv2_Byp.Location = New System.Drawing.Point(341, 315)
        Me.btnHighEnv2_Byp.Name = "btnHighEnv2_Byp"
        Me.btnHighEnv2_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv2_Byp.TabIndex = 3
        Me.btnHighEnv2_Byp.Text = "Monitor"
        Me.btnHighEnv2_Byp.UseCompatibleTextRendering = True
        Me.btnHighEnv2_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM3_Byp
        '
        Me.btnCCM3_Byp.AutoEllipsis = True
        Me.btnCCM3_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCCM3_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCCM3_Byp.Location = New System.Drawing.Point(446, 107)
        Me.btnCCM3_Byp.Name = "btnCCM3_Byp"
        Me.btnCCM3_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM3_Byp.TabIndex = 41
        Me.btnCCM3_Byp.Text = "Monitor"
        Me.btnCCM3_Byp.UseCompatibleTextRendering = True
        Me.btnCCM3_Byp.UseVisualStyleBackColor = False
        '
        'btnCap_Stop
        '
        Me.btnCap_Stop.AutoEllipsis = True
        Me.btnCap_Stop.BackColor = System.Drawing.Color.Yellow
        Me.btnCap_Stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCap_Stop.ForeColor = System.Drawing.Color.Black
        Me.btnCap_Stop.Location = New System.Drawing.Point(650, 56)
        Me.btnCap_Stop.Name = "btnCap_Stop"
        Me.btnCap_Stop.Size = New System.Drawing.Size(78, 35)
        Me.btnCap_Stop.TabIndex = 42
        Me.btnCap_Stop.Text = "Top"
        Me.btnCap_Stop.UseCompatibleTextRendering = True
        Me.btnCap_Stop.UseVisualStyleBackColor = False
        '
        'btnCCM2_Byp
        '
        Me.btnCCM2_Byp.AutoEllipsis = True
        Me.btnCCM2_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCCM2_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCCM2_Byp.Location = New System.Drawing.Point(341, 107)
        Me.btnCCM2_Byp.Name = "btnCCM2_Byp"
        Me.btnCCM2_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM2_Byp.TabIndex = 3
        Me.btnCCM2_Byp.Text = "Monitor"
        Me.btnCCM2_Byp.UseCompatibleTextRendering = True
        Me.btnCCM2_Byp.UseVisualStyleBackColor = False
        '
        'btnCap3_Byp
        '
        Me.btnCap3_Byp.AutoEllipsis = True
        Me.btnCap3_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCap3_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCap3_Byp.Location = New System.Drawing.Point(446, 56)
        Me.btnCap3_Byp.Name = "btnCap3_Byp"
        Me.btnCap3_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCap3_Byp.TabIndex = 41
        Me.btnCap3_Byp.Text = "Monitor"
        Me.btnCap3_Byp.UseCompatibleTextRendering = True
        Me.btnCap3_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM_Stop
        '
        Me.btnCCM_Stop.AutoEllipsis = True
        Me.btnCCM_Stop.BackColor = System.Drawing.Color.Yellow
        Me.btnCCM_Stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCCM_Stop.ForeColor = System.Drawing.Color.Black
        Me.btnCCM_Stop.Location = New System.Drawing.Point(650, 107)
        Me.btnCCM_Stop.Name = "btnCCM_Stop"
        Me.btnCCM_Stop.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM_Stop.TabIndex = 43
        Me.btnCCM_Stop.Text = "Top"
        Me.btnCCM_Stop.UseCompatibleTextRendering = True
        Me.btnCCM_Stop.UseVisualStyleBackColor = False
        '
        'btnCap2_Byp
        '
        Me.btnCap2_Byp.AutoEllipsis = True
        Me.btnCap2_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCap2_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCap2_Byp.Location = New System.Drawing.Point(341, 56)
        Me.btnCap2_Byp.Name = "btnCap2_Byp"
        Me.btnCap2_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCap2_Byp.TabIndex = 3
        Me.btnCap2_Byp.Text = "Monitor"
        Me.btnCap2_Byp.UseCompatibleTextRendering = True
        Me.btnCap2_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS_Stop
        '
        Me.btnHighS_Stop.AutoEllipsis = True
        Me.btnHighS_Stop.BackColor = System.Drawing.Color.Yellow
        Me.btnHighS_Stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHighS_Stop.ForeColor = System.Drawing.Color.Black
        Me.btnHighS_Stop.Location = New System.Drawing.Point(650, 159)
        Me.btnHighS_Stop.Name = "btnHighS_Stop"
        Me.btnHighS_Stop.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS_Stop.TabIndex = 44
        Me.btnHighS_Stop.Text = "Top"
        Me.btnHighS_Stop.UseCompatibleTextRendering = True
        Me.btnHighS_Stop.UseVisualStyleBackColor = False
        '
        'btnHighEnv1_Byp
        '
        Me.btnHighEnv1_Byp.AutoEllipsis = True
        Me.btnHighEnv1_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighEnv1_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv1_Byp.Location = New System.Drawing.Point(240, 315)
        Me.btnHighEnv1_Byp.Name = "btnHighEnv1_Byp"
        Me.btnHighEnv1_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv1_Byp.TabIndex = 2
        Me.btnHighEnv1_Byp.Text = "Monitor"
        Me.btnHighEnv1_Byp.UseCompatibleTextRendering = True
        Me.btnHighEnv1_Byp.UseVisualStyleBackColor = False
        '
        'btnRev1_Byp
        '
        Me.btnRev1_Byp.AutoEllipsis = True
        Me.btnRev1_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnRev1_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnRev1_Byp.Location = New System.Drawing.Point(240, 264)
        Me.btnRev1_Byp.Name = "btnRev1_Byp"
        Me.btnRev1_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnRev1_Byp.TabIndex = 2
        Me.btnRev1_Byp.Text = "Monitor"
        Me.btnRev1_Byp.UseCompatibleTextRendering = True
        Me.btnRev1_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS1_Byp
        '
        Me.btnLowS1_Byp.AutoEllipsis = True
        Me.btnLowS1_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowS1_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowS1_Byp.Location = New System.Drawing.Point(240, 212)
        Me.btnLowS1_Byp.Name = "btnLowS1_Byp"
        Me.btnLowS1_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS1_Byp.TabIndex = 2
        Me.btnLowS1_Byp.Text = "Monitor"
        Me.btnLowS1_Byp.UseCompatibleTextRendering = True
        Me.btnLowS1_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS1_Byp
        '
        Me.btnHighS1_Byp.AutoEllipsis = True
        Me.btnHighS1_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighS1_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighS1_Byp.Location = New System.Drawing.Point(240, 159)
        Me.btnHighS1_Byp.Name = "btnHighS1_Byp"
        Me.btnHighS1_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS1_Byp.TabIndex = 2
        Me.btnHighS1_Byp.Text = "Monitor"
        Me.btnHighS1_Byp.UseCompatibleTextRendering = True
        Me.btnHighS1_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM1_Byp
        '
        Me.btnCCM1_Byp.AutoEllipsis = True
        Me.btnCCM1_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCCM1_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCCM1_Byp.Location = New System.Drawing.Point(240, 107)
        Me.btnCCM1_Byp.Name = "btnCCM1_Byp"
        Me.btnCCM1_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM1_Byp.TabIndex = 2
        Me.btnCCM1_Byp.Text = "Monitor"
        Me.btnCCM1_Byp.UseCompatibleTextRendering = True
        Me.btnCCM1_Byp.UseVisualStyleBackColor = False
        '
        'btnCap1_Byp
        '
        Me.btnCap1_Byp.AutoEllipsis = True
        Me.btnCap1_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCap1_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCap1_Byp.Location = New System.Drawing.Point(240, 56)
        Me.btnCap1_Byp.Name = "btnCap1_Byp"
        Me.btnCap1_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCap1_Byp.TabIndex = 2
        Me.btnCap1_Byp.Text = "Monitor"
        Me.btnCap1_Byp.UseCompatibleTextRendering = True
        Me.btnCap1_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS_Stop
        '
        Me.btnLowS_Stop.AutoEllipsis = True
        Me.btnLowS_Stop.BackColor = System.Drawing.Color.Yellow
        Me.btnLowS_Stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLowS_Stop.ForeColor = System.Drawing.Color.Black
        Me.btnLowS_Stop.Location = New System.Drawing.Point(650, 212)
        Me.btnLowS_Stop.Name = "btnLowS_Stop"
        Me.btnLowS_Stop.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS_Stop.TabIndex = 45
        Me.btnLowS_Stop.Text = "Top"
        Me.btnLowS_Stop.UseCompatibleTextRendering = True
        Me.btnLowS_Stop.UseVisualStyleBackColor = False
        '
        'btnReverse_Stop
        '
        Me.btnReverse_Stop.AutoEllipsis = True
        Me.btnReverse_Stop.BackColor = System.Drawing.Color.Yellow
        Me.btnReverse_Stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReverse_Stop.ForeColor = System.Drawing.Color.Black
        Me.btnReverse_Stop.Location = New System.Drawing.Point(650, 264)
        Me.btnReverse_Stop.Name = "btnReverse_Stop"
        Me.btnReverse_Stop.Size = New System.Drawing.Size(78, 35)
        Me.btnReverse_Stop.TabIndex = 46
        Me.btnReverse_Stop.Text = "Top"
        Me.btnReverse_Stop.UseCompatibleTextRendering = True
        Me.btnReverse_Stop.UseVisualStyleBackColor = False
        '
        'btnHighEnv_Stop
        '
        Me.btnHighEnv_Stop.AutoEllipsis = True
        Me.btnHighEnv_Stop.BackColor = System.Drawing.Color.Yellow
        Me.btnHighEnv_Stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHighEnv_Stop.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv_Stop.Location = New System.Drawing.Point(650, 314)
        Me.btnHighEnv_Stop.Name = "btnHighEnv_Stop"
        Me.btnHighEnv_Stop.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv_Stop.TabIndex = 47
        Me.btnHighEnv_Stop.Text = "Top"
        Me.btnHighEnv_Stop.UseCompatibleTextRendering = True
        Me.btnHighEnv_Stop.UseVisualStyleBackColor = False
        '
        'btnLowEnv_Stop
        '
        Me.btnLowEnv_Stop.AutoEllipsis = True
        Me.btnLowEnv_Stop.BackColor = System.Drawing.Color.Yellow
        Me.btnLowEnv_Stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLowEnv_Stop.ForeColor = System.Drawing.Color.Black
        Me.btnLowEnv_Stop.Location = New System.Drawing.Point(650, 364)
        Me.btnLowEnv_Stop.Name = "btnLowEnv_Stop"
        Me.btnLowEnv_Stop.Size = New System.Drawing.Size(78, 35)
        Me.btnLowEnv_Stop.TabIndex = 47
        Me.btnLowEnv_Stop.Text = "Top"
        Me.btnLowEnv_Stop.UseCompatibleTextRendering = True
        Me.btnLowEnv_Stop.UseVisualStyleBackColor = False
        '
        'lblAlmCapOuter
        '
        Me.lblAlmCapOuter.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmCapOuter.Location = New System.Drawing.Point(4, 53)
        Me.lblAlmCapOuter.Name = "lblAlmCapOuter"
        Me.lblAlmCapOuter.Size = New System.Drawing.Size(120, 40)
        Me.lblAlmCapOuter.TabIndex = 0
        Me.lblAlmCapOuter.Text = "Capacity:"
        Me.lblAlmCapOuter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv4_Byp
        '
        Me.btnLowEnv4_Byp.AutoEllipsis = True
        Me.btnLowEnv4_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowEnv4_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowEnv4_Byp.Location = New System.Drawing.Point(548, 364)
        Me.btnLowEnv4_Byp.Name = "btnLowEnv4_Byp"
        Me.btnLowEnv4_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowEnv4_Byp.TabIndex = 41
        Me.btnLowEnv4_Byp.Text = "Monitor"
        Me.btnLowEnv4_Byp.UseCompatibleTextRendering = True
        Me.btnLowEnv4_Byp.UseVisualStyleBackColor = False
        '
        'lblAlmCCMOuter
        '
        Me.lblAlmCCMOuter.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmCCMOuter.Location = New System.Drawing.Point(4, 102)
        Me.lblAlmCCMOuter.Name = "lblAlmCCMOuter"
        Me.lblAlmCCMOuter.Size = New System.Drawing.Size(120, 44)
        Me.lblAlmCCMOuter.TabIndex = 0
        Me.lblAlmCCMOuter.Text = "CCM:"
        Me.lblAlmCCMOuter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv3_Byp
        '
        Me.btnLowEnv3_Byp.AutoEllipsis = True
        Me.btnLowEnv3_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowEnv3_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowEnv3_Byp.Location = New System.Drawing.Point(446, 364)
        Me.btnLowEnv3_Byp.Name = "btnLowEnv3_Byp"
        Me.btnLowEnv3_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowEnv3_Byp.TabIndex = 41
        Me.btnLowEnv3_Byp.Text = "Monitor"
        Me.btnLowEnv3_Byp.UseCompatibleTextRendering = True
        Me.btnLowEnv3_Byp.UseVisualStyleBackColor = False
        '
        'lblAlmHiSPOuter
        '
        Me.lblAlmHiSPOuter.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmHiSPOuter.Location = New System.Drawing.Point(4, 154)
        Me.lblAlmHiSPOuter.Name = "lblAlmHiSPOuter"
        Me.lblAlmHiSPOuter.Size = New System.Drawing.Size(120, 44)
        Me.lblAlmHiSPOuter.TabIndex = 0
        Me.lblAlmHiSPOuter.Text = "High Setpoint:"
        Me.lblAlmHiSPOuter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv2_Byp
        '
        Me.btnLowEnv2_Byp.AutoEllipsis = True
        Me.btnLowEnv2_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowEnv2_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowEnv2_Byp.Location = New System.Drawing.Point(341, 364)
        Me.btnLowEnv2_Byp.Name = "btnLowEnv2_Byp"
        Me.btnLowEnv2_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowEnv2_Byp.TabIndex = 3
        Me.btnLowEnv2_Byp.Text = "Monitor"
        Me.btnLowEnv2_Byp.UseCompatibleTextRendering = True
        Me.btnLowEnv2_Byp.UseVisualStyleBackColor = False
        '
        'lblAlmLoSPOuter
        '
        Me.lblAlmLoSPOuter.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmLoSPOuter.Location = New System.Drawing.Point(4, 207)
        Me.lblAlmLoSPOuter.Name = "lblAlmLoSPOuter"
        Me.lblAlmLoSPOuter.Size = New System.Drawing.Size(120, 44)
        Me.lblAlmLoSPOuter.TabIndex = 0
        Me.lblAlmLoSPOuter.Text = "Low Setpoint:"
        Me.lblAlmLoSPOuter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv1_Byp
        '
        Me.btnLowEnv1_Byp.AutoEllipsis = True
        Me.btnLowEnv1_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowEnv1_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowEnv1_Byp.Location = New System.Drawing.Point(240, 364)
        Me.btnLowEnv1_Byp.Name = "btnLowEnv1_Byp"
        Me.btnLowEnv1_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowEnv1_Byp.TabIndex = 2
        Me.btnLowEnv1_Byp.Text = "Monitor"
        Me.btnLowEnv1_Byp.UseCompatibleTextRendering = True
        Me.btnLowEnv1_Byp.UseVisualStyleBackColor = False
        '
        'lblAlmRevOuter
        '
        Me.lblAlmRevOuter.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmRevOuter.Location = New System.Drawing.Point(4, 259)
        Me.lblAlmRevOuter.Name = "lblAlmRevOuter"
        Me.lblAlmRevOuter.Size = New System.Drawing.Size(120, 44)
        Me.lblAlmRevOuter.TabIndex = 0
        Me.lblAlmRevOuter.Text = "Reverse:"
        Me.lblAlmRevOuter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLowEnv0_Byp
        '
        Me.btnLowEnv0_Byp.AutoEllipsis = True
        Me.btnLowEnv0_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowEnv0_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowEnv0_Byp.Location = New System.Drawing.Point(140, 364)
        Me.btnLowEnv0_Byp.Name = "btnLowEnv0_Byp"
        Me.btnLowEnv0_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowEnv0_Byp.TabIndex = 1
        Me.btnLowEnv0_Byp.Text = "Monitor"
        Me.btnLowEnv0_Byp.UseCompatibleTextRendering = True
        Me.btnLowEnv0_Byp.UseVisualStyleBackColor = False
        '
        'btnHighEnv0_Byp
        '
        Me.btnHighEnv0_Byp.AutoEllipsis = True
        Me.btnHighEnv0_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighEnv0_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv0_Byp.Location = New System.Drawing.Point(140, 315)
        Me.btnHighEnv0_Byp.Name = "btnHighEnv0_Byp"
        Me.btnHighEnv0_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv0_Byp.TabIndex = 1
        Me.btnHighEnv0_Byp.Text = "Monitor"
        Me.btnHighEnv0_Byp.UseCompatibleTextRendering = True
        Me.btnHighEnv0_Byp.UseVisualStyleBackColor = False
        '
        'btnRev0_Byp
        '
        Me.btnRev0_Byp.AutoEllipsis = True
        Me.btnRev0_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnRev0_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnRev0_Byp.Location = New System.Drawing.Point(140, 264)
        Me.btnRev0_Byp.Name = "btnRev0_Byp"
        Me.btnRev0_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnRev0_Byp.TabIndex = 1
        Me.btnRev0_Byp.Text = "Monitor"
        Me.btnRev0_Byp.UseCompatibleTextRendering = True
        Me.btnRev0_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS0_Byp
        '
        Me.btnLowS0_Byp.AutoEllipsis = True
        Me.btnLowS0_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowS0_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowS0_Byp.Location = New System.Drawing.Point(140, 212)
        Me.btnLowS0_Byp.Name = "btnLowS0_Byp"
        Me.btnLowS0_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS0_Byp.TabIndex = 1
        Me.btnLowS0_Byp.Text = "Monitor"
        Me.btnLowS0_Byp.UseCompatibleTextRendering = True
        Me.btnLowS0_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS0_Byp
        '
        Me.btnHighS0_Byp.AutoEllipsis = True
        Me.btnHighS0_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighS0_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighS0_Byp.Location = New System.Drawing.Point(140, 159)
        Me.btnHighS0_Byp.Name = "btnHighS0_Byp"
        Me.btnHighS0_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS0_Byp.TabIndex = 1
        Me.btnHighS0_Byp.Text = "Monitor"
        Me.btnHighS0_Byp.UseCompatibleTextRendering = True
        Me.btnHighS0_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM0_Byp
        '
        Me.btnCCM0_Byp.AutoEllipsis = True
        Me.btnCCM0_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCCM0_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCCM0_Byp.Location = New System.Drawing.Point(140, 107)
        Me.btnCCM0_Byp.Name = "btnCCM0_Byp"
        Me.btnCCM0_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM0_Byp.TabIndex = 1
        Me.btnCCM0_Byp.Text = "Monitor"
        Me.btnCCM0_Byp.UseCompatibleTextRendering = True
        Me.btnCCM0_Byp.UseVisualStyleBackColor = False
        '
        'btnCap0_Byp
        '
        Me.btnCap0_Byp.AutoEllipsis = True
        Me.btnCap0_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCap0_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCap0_Byp.Location = New System.Drawing.Point(140, 56)
        Me.btnCap0_Byp.Name = "btnCap0_Byp"
        Me.btnCap0_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCap0_Byp.TabIndex = 1
        Me.btnCap0_Byp.Text = "Monitor"
        Me.btnCap0_Byp.UseCompatibleTextRendering = True
        Me.btnCap0_Byp.UseVisualStyleBackColor = False
        '
        'lblAlmHiEnvOuter
        '
        Me.lblAlmHiEnvOuter.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmHiEnvOuter.Location = New System.Drawing.Point(4, 311)
        Me.lblAlmHiEnvOuter.Name = "lblAlmHiEnvOuter"
        Me.lblAlmHiEnvOuter.Size = New System.Drawing.Size(120, 44)
        Me.lblAlmHiEnvOuter.TabIndex = 0
        Me.lblAlmHiEnvOuter.Text = "High Envelope:"
        Me.lblAlmHiEnvOuter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAlmLoEnvOuter
        '
        Me.lblAlmLoEnvOuter.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAlmLoEnvOuter.Location = New System.Drawing.Point(4, 360)
        Me.lblAlmLoEnvOuter.Name = "lblAlmLoEnvOuter"
        Me.lblAlmLoEnvOuter.Size = New System.Drawing.Size(120, 44)
        Me.lblAlmLoEnvOuter.TabIndex = 0
        Me.lblAlmLoEnvOuter.Text = "Low Envelope:"
        Me.lblAlmLoEnvOuter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage2.Controls.Add(Me.btnRev9_Byp)
        Me.TabPage2.Controls.Add(Me.Label40)
        Me.TabPage2.Controls.Add(Me.btnLowS9_Byp)
        Me.TabPage2.Controls.Add(Me.lblCH9)
        Me.TabPage2.Controls.Add(Me.btnHighS9_Byp)
        Me.TabPage2.Controls.Add(Me.lblCH8)
        Me.TabPage2.Controls.Add(Me.btnRev8_Byp)
        Me.TabPage2.Controls.Add(Me.lblCH7)
        Me.TabPage2.Controls.Add(Me.btnLowS8_Byp)
        Me.TabPage2.Controls.Add(Me.lblCH5)
        Me.TabPage2.Controls.Add(Me.lblCH6)
        Me.TabPage2.Controls.Add(Me.btnHighEnv9_Byp)
        Me.TabPage2.Controls.Add(Me.btnRev7_Byp)
        Me.TabPage2.Controls.Add(Me.btnLowS7_Byp)
        Me.TabPage2.Controls.Add(Me.btnHighS8_Byp)
        Me.TabPage2.Controls.Add(Me.btnCCM9_Byp)
        Me.TabPage2.Controls.Add(Me.btnHighS7_Byp)
        Me.TabPage2.Controls.Add(Me.btnHighEnv8_Byp)
        Me.TabPage2.Controls.Add(Me.btnCap9_Byp)
        Me.TabPage2.Controls.Add(Me.btnHighEnv7_Byp)
        Me.TabPage2.Controls.Add(Me.btnCCM8_Byp)
        Me.TabPage2.Controls.Add(Me.btnCap_Stop_CH59)
        Me.TabPage2.Controls.Add(Me.btnCCM7_Byp)
        Me.TabPage2.Controls.Add(Me.btnCap8_Byp)
        Me.TabPage2.Controls.Add(Me.btnCCM_Stop_CH59)
        Me.TabPage2.Controls.Add(Me.btnCap7_Byp)
        Me.TabPage2.Controls.Add(Me.btnHighS_Stop_CH59)
        Me.TabPage2.Controls.Add(Me.btnHighEnv6_Byp)
        Me.TabPage2.Controls.Add(Me.btnRev6_Byp)
        Me.TabPage2.Controls.Add(Me.btnLowS6_Byp)
        Me.TabPage2.Controls.Add(Me.btnHighS6_Byp)
        Me.TabPage2.Controls.Add(Me.btnCCM6_Byp)
        Me.TabPage2.Controls.Add(Me.btnCap6_Byp)
        Me.TabPage2.Controls.Add(Me.btnLowS_Stop_CH59)
        Me.TabPage2.Controls.Add(Me.btnReverse_Stop_CH59)
        Me.TabPage2.Controls.Add(Me.btnHighEnv_Stop_CH59)
        Me.TabPage2.Controls.Add(Me.btnLowEnv_Stop_CH59)
        Me.TabPage2.Controls.Add(Me.lblAlmCapInner)
        Me.TabPage2.Controls.Add(Me.btnLowEnv9_Byp)
        Me.TabPage2.Controls.Add(Me.lblAlmCCMInner)
        Me.TabPage2.Controls.Add(Me.btnLowEnv8_Byp)
        Me.TabPage2.Controls.Add(Me.lblAlmHiSPInner)
        Me.TabPage2.Controls.Add(Me.btnLowEnv7_Byp)
        Me.TabPage2.Controls.Add(Me.lblAlmLoSPInner)
        Me.TabPage2.Controls.Add(Me.btnLowEnv6_Byp)
        Me.TabPage2.Controls.Add(Me.lblAlmRevInner)
        Me.TabPage2.Controls.Add(Me.btnLowEnv5_Byp)
        Me.TabPage2.Controls.Add(Me.btnHighEnv5_Byp)
        Me.TabPage2.Controls.Add(Me.btnRev5_Byp)
        Me.TabPage2.Controls.Add(Me.btnLowS5_Byp)
        Me.TabPage2.Controls.Add(Me.btnHighS5_Byp)
        Me.TabPage2.Controls.Add(Me.btnCCM5_Byp)
        Me.TabPage2.Controls.Add(Me.btnCap5_Byp)
        Me.TabPage2.Controls.Add(Me.lblAlmHiEnvInner)
        Me.TabPage2.Controls.Add(Me.lblAlmLoEnvInner)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(744, 418)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Channels 5 - 9"
        '
        'btnRev9_Byp
        '
        Me.btnRev9_Byp.AutoEllipsis = True
        Me.btnRev9_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnRev9_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnRev9_Byp.Location = New System.Drawing.Point(548, 264)
        Me.btnRev9_Byp.Name = "btnRev9_Byp"
        Me.btnRev9_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnRev9_Byp.TabIndex = 94
        Me.btnRev9_Byp.Text = "Monitor"
        Me.btnRev9_Byp.UseCompatibleTextRendering = True
        Me.btnRev9_Byp.UseVisualStyleBackColor = False
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(646, 3)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(83, 36)
        Me.Label40.TabIndex = 103
        Me.Label40.Text = "Stop Type"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label40.UseCompatibleTextRendering = True
        '
        'btnLowS9_Byp
        '
        Me.btnLowS9_Byp.AutoEllipsis = True
        Me.btnLowS9_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowS9_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowS9_Byp.Location = New System.Drawing.Point(548, 212)
        Me.btnLowS9_Byp.Name = "btnLowS9_Byp"
        Me.btnLowS9_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS9_Byp.TabIndex = 82
        Me.btnLowS9_Byp.Text = "Monitor"
        Me.btnLowS9_Byp.UseCompatibleTextRendering = True
        Me.btnLowS9_Byp.UseVisualStyleBackColor = False
        '
        'lblCH9
        '
        Me.lblCH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH9.Location = New System.Drawing.Point(543, 5)
        Me.lblCH9.Name = "lblCH9"
        Me.lblCH9.Size = New System.Drawing.Size(83, 36)
        Me.lblCH9.TabIndex = 81
        Me.lblCH9.Text = "RF"
        Me.lblCH9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH9.UseCompatibleTextRendering = True
        '
        'btnHighS9_Byp
        '
        Me.btnHighS9_Byp.AutoEllipsis = True
        Me.btnHighS9_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighS9_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighS9_Byp.Location = New System.Drawing.Point(548, 159)
        Me.btnHighS9_Byp.Name = "btnHighS9_Byp"
        Me.btnHighS9_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS9_Byp.TabIndex = 84
        Me.btnHighS9_Byp.Text = "Monitor"
        Me.btnHighS9_Byp.UseCompatibleTextRendering = True
        Me.btnHighS9_Byp.UseVisualStyleBackColor = False
        '
        'lblCH8
        '
        Me.lblCH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH8.Location = New System.Drawing.Point(443, 3)
        Me.lblCH8.Name = "lblCH8"
        Me.lblCH8.Size = New System.Drawing.Size(83, 36)
        Me.lblCH8.TabIndex = 80
        Me.lblCH8.Text = "LF"
        Me.lblCH8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH8.UseCompatibleTextRendering = True
        '
        'btnRev8_Byp
        '
        Me.btnRev8_Byp.AutoEllipsis = True
        Me.btnRev8_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnRev8_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnRev8_Byp.Location = New System.Drawing.Point(446, 264)
        Me.btnRev8_Byp.Name = "btnRev8_Byp"
        Me.btnRev8_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnRev8_Byp.TabIndex = 86
        Me.btnRev8_Byp.Text = "Monitor"
        Me.btnRev8_Byp.UseCompatibleTextRendering = True
        Me.btnRev8_Byp.UseVisualStyleBackColor = False
        '
        'lblCH7
        '
        Me.lblCH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH7.Location = New System.Drawing.Point(338, 4)
        Me.lblCH7.Name = "lblCH7"
        Me.lblCH7.Size = New System.Drawing.Size(83, 36)
        Me.lblCH7.TabIndex = 79
        Me.lblCH7.Text = "RR"
        Me.lblCH7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH7.UseCompatibleTextRendering = True
        '
        'btnLowS8_Byp
        '
        Me.btnLowS8_Byp.AutoEllipsis = True
        Me.btnLowS8_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowS8_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowS8_Byp.Location = New System.Drawing.Point(446, 212)
        Me.btnLowS8_Byp.Name = "btnLowS8_Byp"
        Me.btnLowS8_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS8_Byp.TabIndex = 85
        Me.btnLowS8_Byp.Text = "Monitor"
        Me.btnLowS8_Byp.UseCompatibleTextRendering = True
        Me.btnLowS8_Byp.UseVisualStyleBackColor = False
        '
        'lblCH5
        '
        Me.lblCH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH5.Location = New System.Drawing.Point(137, 3)
        Me.lblCH5.Name = "lblCH5"
        Me.lblCH5.Size = New System.Drawing.Size(83, 36)
        Me.lblCH5.TabIndex = 77
        Me.lblCH5.Text = "Total"
        Me.lblCH5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH5.UseCompatibleTextRendering = True
        '
        'lblCH6
        '
        Me.lblCH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH6.Location = New System.Drawing.Point(237, 3)
        Me.lblCH6.Name = "lblCH6"
        Me.lblCH6.Size = New System.Drawing.Size(83, 36)
        Me.lblCH6.TabIndex = 78
        Me.lblCH6.Text = "LR"
        Me.lblCH6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH6.UseCompatibleTextRendering = True
        '
        'btnHighEnv9_Byp
        '
        Me.btnHighEnv9_Byp.AutoEllipsis = True
        Me.btnHighEnv9_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighEnv9_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv9_Byp.Location = New System.Drawing.Point(548, 315)
        Me.btnHighEnv9_Byp.Name = "btnHighEnv9_Byp"
        Me.btnHighEnv9_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv9_Byp.TabIndex = 87
        Me.btnHighEnv9_Byp.Text = "Monitor"
        Me.btnHighEnv9_Byp.UseCompatibleTextRendering = True
        Me.btnHighEnv9_Byp.UseVisualStyleBackColor = False
        '
        'btnRev7_Byp
        '
        Me.btnRev7_Byp.AutoEllipsis = True
        Me.btnRev7_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnRev7_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnRev7_Byp.Location = New System.Drawing.Point(341, 264)
        Me.btnRev7_Byp.Name = "btnRev7_Byp"
        Me.btnRev7_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnRev7_Byp.TabIndex = 76
        Me.btnRev7_Byp.Text = "Monitor"
        Me.btnRev7_Byp.UseCompatibleTextRendering = True
        Me.btnRev7_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS7_Byp
        '
        Me.btnLowS7_Byp.AutoEllipsis = True
        Me.btnLowS7_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowS7_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowS7_Byp.Location = New System.Drawing.Point(341, 212)
        Me.btnLowS7_Byp.Name = "btnLowS7_Byp"
        Me.btnLowS7_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS7_Byp.TabIndex = 74
        Me.btnLowS7_Byp.Text = "Monitor"
        Me.btnLowS7_Byp.UseCompatibleTextRendering = True
        Me.btnLowS7_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS8_Byp
        '
        Me.btnHighS8_Byp.AutoEllipsis = True
        Me.btnHighS8_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighS8_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighS8_Byp.Location = New System.Drawing.Point(446, 159)
        Me.btnHighS8_Byp.Name = "btnHighS8_Byp"
        Me.btnHighS8_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS8_Byp.TabIndex = 91
        Me.btnHighS8_Byp.Text = "Monitor"
        Me.btnHighS8_Byp.UseCompatibleTextRendering = True
        Me.btnHighS8_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM9_Byp
        '
        Me.btnCCM9_Byp.AutoEllipsis = True
        Me.btnCCM9_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCCM9_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCCM9_Byp.Location = New System.Drawing.Point(548, 107)
        Me.btnCCM9_Byp.Name = "btnCCM9_Byp"
        Me.btnCCM9_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM9_Byp.TabIndex = 90
        Me.btnCCM9_Byp.Text = "Monitor"
        Me.btnCCM9_Byp.UseCompatibleTextRendering = True
        Me.btnCCM9_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS7_Byp
        '
        Me.btnHighS7_Byp.AutoEllipsis = True
        Me.btnHighS7_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighS7_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighS7_Byp.Location = New System.Drawing.Point(341, 159)
        Me.btnHighS7_Byp.Name = "btnHighS7_Byp"
        Me.btnHighS7_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS7_Byp.TabIndex = 72
        Me.btnHighS7_Byp.Text = "Monitor"
        Me.btnHighS7_Byp.UseCompatibleTextRendering = True
        Me.btnHighS7_Byp.UseVisualStyleBackColor = False
        '
        'btnHighEnv8_Byp
        '
        Me.btnHighEnv8_Byp.AutoEllipsis = True
        Me.btnHighEnv8_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighEnv8_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv8_Byp.Location = New System.Drawing.Point(446, 315)
        Me.btnHighEnv8_Byp.Name = "btnHighEnv8_Byp"
        Me.btnHighEnv8_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv8_Byp.TabIndex = 89
        Me.btnHighEnv8_Byp.Text = "Monitor"
        Me.btnHighEnv8_Byp.UseCompatibleTextRendering = True
        Me.btnHighEnv8_Byp.UseVisualStyleBackColor = False
        '
        'btnCap9_Byp
        '
        Me.btnCap9_Byp.AutoEllipsis = True
        Me.btnCap9_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCap9_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCap9_Byp.Location = New System.Drawing.Point(548, 56)
        Me.btnCap9_Byp.Name = "btnCap9_Byp"
        Me.btnCap9_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCap9_Byp.TabIndex = 88
        Me.btnCap9_Byp.Text = "Monitor"
        Me.btnCap9_Byp.UseCompatibleTextRendering = True
        Me.btnCap9_Byp.UseVisualStyleBackColor = False
        '
        'btnHighEnv7_Byp
        '
        Me.btnHighEnv7_Byp.AutoEllipsis = True
        Me.btnHighEnv7_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighEnv7_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv7_Byp.Location = New System.Drawing.Point(341, 315)
        Me.btnHighEnv7_Byp.Name = "btnHighEnv7_Byp"
        Me.btnHighEnv7_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv7_Byp.TabIndex = 71
        Me.btnHighEnv7_Byp.Text = "Monitor"
        Me.btnHighEnv7_Byp.UseCompatibleTextRendering = True
        Me.btnHighEnv7_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM8_Byp
        '
        Me.btnCCM8_Byp.AutoEllipsis = True
        Me.btnCCM8_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCCM8_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCCM8_Byp.Location = New System.Drawing.Point(446, 107)
        Me.btnCCM8_Byp.Name = "btnCCM8_Byp"
        Me.btnCCM8_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM8_Byp.TabIndex = 93
        Me.btnCCM8_Byp.Text = "Monitor"
        Me.btnCCM8_Byp.UseCompatibleTextRendering = True
        Me.btnCCM8_Byp.UseVisualStyleBackColor = False
        '
        'btnCap_Stop_CH59
        '
        Me.btnCap_Stop_CH59.AutoEllipsis = True
        Me.btnCap_Stop_CH59.BackColor = System.Drawing.Color.Yellow
        Me.btnCap_Stop_CH59.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCap_Stop_CH59.ForeColor = System.Drawing.Color.Black
    End Sub

End Class
