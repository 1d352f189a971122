Partial Class Setpoints
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.txtChannel9_High_Zone2.Name = "txtChannel9_High_Zone2"
        Me.txtChannel9_High_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel9_High_Zone2.TabIndex = 3
        Me.txtChannel9_High_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel9_High_Zone1
        '
        Me.txtChannel9_High_Zone1.Enabled = False
        Me.txtChannel9_High_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel9_High_Zone1.Location = New System.Drawing.Point(165, 14)
        Me.txtChannel9_High_Zone1.Name = "txtChannel9_High_Zone1"
        Me.txtChannel9_High_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel9_High_Zone1.TabIndex = 1
        Me.txtChannel9_High_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(17, 17)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(142, 17)
        Me.Label57.TabIndex = 0
        Me.Label57.Text = "Channel 9 High %:"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.Panel21)
        Me.GroupBox28.Controls.Add(Me.Panel22)
        Me.GroupBox28.Controls.Add(Me.Panel23)
        Me.GroupBox28.Controls.Add(Me.Panel24)
        Me.GroupBox28.Controls.Add(Me.Label58)
        Me.GroupBox28.Controls.Add(Me.Panel25)
        Me.GroupBox28.Controls.Add(Me.Panel26)
        Me.GroupBox28.Controls.Add(Me.Panel27)
        Me.GroupBox28.Controls.Add(Me.Panel28)
        Me.GroupBox28.Controls.Add(Me.Panel29)
        Me.GroupBox28.Controls.Add(Me.Panel30)
        Me.GroupBox28.Controls.Add(Me.Panel31)
        Me.GroupBox28.Controls.Add(Me.Label59)
        Me.GroupBox28.Controls.Add(Me.Panel32)
        Me.GroupBox28.Controls.Add(Me.Label60)
        Me.GroupBox28.Controls.Add(Me.Panel33)
        Me.GroupBox28.Controls.Add(Me.Panel34)
        Me.GroupBox28.Controls.Add(Me.Panel35)
        Me.GroupBox28.Controls.Add(Me.Panel36)
        Me.GroupBox28.Controls.Add(Me.Panel37)
        Me.GroupBox28.Controls.Add(Me.Panel38)
        Me.GroupBox28.Controls.Add(Me.Panel39)
        Me.GroupBox28.Controls.Add(Me.Label61)
        Me.GroupBox28.Controls.Add(Me.Panel40)
        Me.GroupBox28.Controls.Add(Me.Label62)
        Me.GroupBox28.Controls.Add(Me.Label63)
        Me.GroupBox28.Controls.Add(Me.Label64)
        Me.GroupBox28.Controls.Add(Me.txtStopDeg_Inner_Zone4)
        Me.GroupBox28.Controls.Add(Me.txtStopDeg_Inner_Zone3)
        Me.GroupBox28.Controls.Add(Me.txtStopDeg_Inner_Zone2)
        Me.GroupBox28.Controls.Add(Me.txtStopDeg_Inner_Zone1)
        Me.GroupBox28.Controls.Add(Me.Label65)
        Me.GroupBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox28.Location = New System.Drawing.Point(16, 371)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(723, 74)
        Me.GroupBox28.TabIndex = 65
        Me.GroupBox28.TabStop = False
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.Black
        Me.Panel21.Location = New System.Drawing.Point(679, 45)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(3, 18)
        Me.Panel21.TabIndex = 71
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.Black
        Me.Panel22.Location = New System.Drawing.Point(609, 45)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(3, 18)
        Me.Panel22.TabIndex = 70
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.Black
        Me.Panel23.Location = New System.Drawing.Point(655, 60)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(27, 3)
        Me.Panel23.TabIndex = 69
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.Black
        Me.Panel24.Location = New System.Drawing.Point(609, 60)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(27, 3)
        Me.Panel24.TabIndex = 68
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(635, 49)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(23, 19)
        Me.Label58.TabIndex = 67
        Me.Label58.Text = "5"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.Black
        Me.Panel25.Location = New System.Drawing.Point(579, 45)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(3, 18)
        Me.Panel25.TabIndex = 61
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.Black
        Me.Panel26.Location = New System.Drawing.Point(472, 45)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(3, 18)
        Me.Panel26.TabIndex = 66
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.Black
        Me.Panel27.Location = New System.Drawing.Point(509, 45)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(3, 18)
        Me.Panel27.TabIndex = 60
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.Black
        Me.Panel28.Location = New System.Drawing.Point(555, 60)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(27, 3)
        Me.Panel28.TabIndex = 59
        '
        'Panel29
        '
        Me.Panel29.BackColor = System.Drawing.Color.Black
        Me.Panel29.Location = New System.Drawing.Point(402, 45)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(3, 18)
        Me.Panel29.TabIndex = 65
        '
        'Panel30
        '
        Me.Panel30.BackColor = System.Drawing.Color.Black
        Me.Panel30.Location = New System.Drawing.Point(509, 60)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(27, 3)
        Me.Panel30.TabIndex = 58
        '
        'Panel31
        '
        Me.Panel31.BackColor = System.Drawing.Color.Black
        Me.Panel31.Location = New System.Drawing.Point(448, 60)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(27, 3)
        Me.Panel31.TabIndex = 64
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(535, 49)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(23, 19)
        Me.Label59.TabIndex = 57
        Me.Label59.Text = "4"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel32
        '
        Me.Panel32.BackColor = System.Drawing.Color.Black
        Me.Panel32.Location = New System.Drawing.Point(402, 60)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(27, 3)
        Me.Panel32.TabIndex = 63
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(428, 49)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(23, 19)
        Me.Label60.TabIndex = 62
        Me.Label60.Text = "3"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel33
        '
        Me.Panel33.BackColor = System.Drawing.Color.Black
        Me.Panel33.Location = New System.Drawing.Point(363, 45)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(3, 18)
        Me.Panel33.TabIndex = 61
        '
        'Panel34
        '
        Me.Panel34.BackColor = System.Drawing.Color.Black
        Me.Panel34.Location = New System.Drawing.Point(257, 45)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(3, 18)
        Me.Panel34.TabIndex = 56
        '
        'Panel35
        '
        Me.Panel35.BackColor = System.Drawing.Color.Black
        Me.Panel35.Location = New System.Drawing.Point(293, 45)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(3, 18)
        Me.Panel35.TabIndex = 60
        '
        'Panel36
        '
        Me.Panel36.BackColor = System.Drawing.Color.Black
        Me.Panel36.Location = New System.Drawing.Point(339, 60)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(27, 3)
        Me.Panel36.TabIndex = 59
        '
        'Panel37
        '
        Me.Panel37.BackColor = System.Drawing.Color.Black
        Me.Panel37.Location = New System.Drawing.Point(187, 45)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(3, 18)
        Me.Panel37.TabIndex = 55
        '
        'Panel38
        '
        Me.Panel38.BackColor = System.Drawing.Color.Black
        Me.Panel38.Location = New System.Drawing.Point(293, 60)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(27, 3)
        Me.Panel38.TabIndex = 58
        '
        'Panel39
        '
        Me.Panel39.BackColor = System.Drawing.Color.Black
        Me.Panel39.Location = New System.Drawing.Point(233, 60)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(27, 3)
        Me.Panel39.TabIndex = 55
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(319, 49)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(23, 19)
        Me.Label61.TabIndex = 57
        Me.Label61.Text = "2"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel40
        '
        Me.Panel40.BackColor = System.Drawing.Color.Black
        Me.Panel40.Location = New System.Drawing.Point(187, 60)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(27, 3)
        Me.Panel40.TabIndex = 54
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(657, 17)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(50, 19)
        Me.Label62.TabIndex = 53
        Me.Label62.Text = "284"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(164, 18)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(50, 19)
        Me.Label63.TabIndex = 52
        Me.Label63.Text = "35"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(213, 49)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(23, 19)
        Me.Label64.TabIndex = 51
        Me.Label64.Text = "1"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtStopDeg_Inner_Zone4
        '
        Me.txtStopDeg_Inner_Zone4.Enabled = False
        Me.txtStopDeg_Inner_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStopDeg_Inner_Zone4.Location = New System.Drawing.Point(555, 15)
        Me.txtStopDeg_Inner_Zone4.Name = "txtStopDeg_Inner_Zone4"
        Me.txtStopDeg_Inner_Zone4.ReadOnly = True
        Me.txtStopDeg_Inner_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtStopDeg_Inner_Zone4.TabIndex = 14
        Me.txtStopDeg_Inner_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtStopDeg_Inner_Zone3
        '
        Me.txtStopDeg_Inner_Zone3.Enabled = False
        Me.txtStopDeg_Inner_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStopDeg_Inner_Zone3.Location = New System.Drawing.Point(453, 15)
        Me.txtStopDeg_Inner_Zone3.Name = "txtStopDeg_Inner_Zone3"
        Me.txtStopDeg_Inner_Zone3.ReadOnly = True
        Me.txtStopDeg_Inner_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtStopDeg_Inner_Zone3.TabIndex = 13
        Me.txtStopDeg_Inner_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtStopDeg_Inner_Zone2
        '
        Me.txtStopDeg_Inner_Zone2.Enabled = False
        Me.txtStopDeg_Inner_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStopDeg_Inner_Zone2.Location = New System.Drawing.Point(345, 15)
        Me.txtStopDeg_Inner_Zone2.Name = "txtStopDeg_Inner_Zone2"
        Me.txtStopDeg_Inner_Zone2.ReadOnly = True
        Me.txtStopDeg_Inner_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtStopDeg_Inner_Zone2.TabIndex = 12
        Me.txtStopDeg_Inner_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtStopDeg_Inner_Zone1
        '
        Me.txtStopDeg_Inner_Zone1.Enabled = False
        Me.txtStopDeg_Inner_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStopDeg_Inner_Zone1.Location = New System.Drawing.Point(238, 15)
        Me.txtStopDeg_Inner_Zone1.Name = "txtStopDeg_Inner_Zone1"
        Me.txtStopDeg_Inner_Zone1.ReadOnly = True
        Me.txtStopDeg_Inner_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtStopDeg_Inner_Zone1.TabIndex = 11
        Me.txtStopDeg_Inner_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(31, 17)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(71, 17)
        Me.Label65.TabIndex = 10
        Me.Label65.Text = "Position:"
        '
        'lblAutoSetMessage2
        '
        Me.lblAutoSetMessage2.AutoSize = True
        Me.lblAutoSetMessage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoSetMessage2.Location = New System.Drawing.Point(16, 517)
        Me.lblAutoSetMessage2.Name = "lblAutoSetMessage2"
        Me.lblAutoSetMessage2.Size = New System.Drawing.Size(384, 16)
        Me.lblAutoSetMessage2.TabIndex = 75
        Me.lblAutoSetMessage2.Text = "Setpoints are automatically calculated using % values."
        Me.lblAutoSetMessage2.Visible = False
        '
        'lblAutoSetMessage1
        '
        Me.lblAutoSetMessage1.AutoSize = True
        Me.lblAutoSetMessage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAutoSetMessage1.Location = New System.Drawing.Point(16, 493)
        Me.lblAutoSetMessage1.Name = "lblAutoSetMessage1"
        Me.lblAutoSetMessage1.Size = New System.Drawing.Size(151, 16)
        Me.lblAutoSetMessage1.TabIndex = 74
        Me.lblAutoSetMessage1.Text = "AutoSet is enabled..."
        Me.lblAutoSetMessage1.Visible = False
        '
        'Setpoints
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSlateGray
        Me.ClientSize = New System.Drawing.Size(790, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAutoSetMessage2)
        Me.Controls.Add(Me.lblAutoSetMessage1)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.TBCNTRL_Setpoints)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Setpoints"
        Me.gbRevSetptOuter.ResumeLayout(False)
        Me.gbRevSetptOuter.PerformLayout()
        Me.gbRevTonsOuter.ResumeLayout(False)
        Me.gbRevTonsOuter.PerformLayout()
        Me.gbLowPct.ResumeLayout(False)
        Me.gbLowPct.PerformLayout
        Me.gbHighPct.ResumeLayout(False)
        Me.gbHighPct.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.gbBench.ResumeLayout(False)
        Me.gbBench.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TBCNTRL_Setpoints.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.gbEnvSP_CH0.ResumeLayout(False)
        Me.gbEnvSP_CH0.PerformLayout
        Me.gbEnvSP_CH1.ResumeLayout(False)
        Me.gbEnvSP_CH1.PerformLayout
        Me.gbEnvSP_CH2.ResumeLayout(False)
        Me.gbEnvSP_CH2.PerformLayout
        Me.gbEnvSP_CH3.ResumeLayout(false)
        Me.gbEnvSP_CH3.PerformLayout
        Me.gbEnvSP_CH4.ResumeLayout(false)
        Me.gbEnvSP_CH4.PerformLayout
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        Me.GroupBox15.PerformLayout
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout
        Me.gbRevSetptInner.ResumeLayout(False)
        Me.gbRevSetptInner.PerformLayout
        Me.GroupBox18.ResumeLayout(False)
        Me.GroupBox18.PerformLayout
        Me.gbRevTonsInner.ResumeLayout(False)
        Me.gbRevTonsInner.PerformLayout
        Me.GroupBox20.ResumeLayout(False)
        Me.GroupBox20.PerformLayout
        Me.GroupBox21.ResumeLayout(False)
        Me.GroupBox21.PerformLayout
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout
        Me.TabPage4.ResumeLayout(False)
        Me.gbEnvSP_CH5.ResumeLayout(False)
        Me.gbEnvSP_CH5.PerformLayout
        Me.gbEnvSP_CH6.ResumeLayout(False)
        Me.gbEnvSP_CH6.PerformLayout
        Me.gbEnvSP_CH7.ResumeLayout(False)
        Me.gbEnvSP_CH7.PerformLayout
        Me.gbEnvSP_CH8.ResumeLayout(False)
        Me.gbEnvSP_CH8.PerformLayout
        Me.gbEnvSP_CH9.ResumeLayout(False)
        Me.gbEnvSP_CH9.PerformLayout
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox28.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
