Partial Class Setpoints
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        GroupBox28.Controls.Add(txtStopDeg_Inner_Zone1)
        GroupBox28.Controls.Add(Label65)
        GroupBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox28.Location = New System.Drawing.Point(16, 371)
        GroupBox28.Name = "GroupBox28"
        GroupBox28.Size = New System.Drawing.Size(723, 74)
        GroupBox28.TabIndex = 65
        GroupBox28.TabStop = False
        Panel21.BackColor = System.Drawing.Color.Black
        Panel21.Location = New System.Drawing.Point(679, 45)
        Panel21.Name = "Panel21"
        Panel21.Size = New System.Drawing.Size(3, 18)
        Panel21.TabIndex = 71
        Panel22.BackColor = System.Drawing.Color.Black
        Panel22.Location = New System.Drawing.Point(609, 45)
        Panel22.Name = "Panel22"
        Panel22.Size = New System.Drawing.Size(3, 18)
        Panel22.TabIndex = 70
        Panel23.BackColor = System.Drawing.Color.Black
        Panel23.Location = New System.Drawing.Point(655, 60)
        Panel23.Name = "Panel23"
        Panel23.Size = New System.Drawing.Size(27, 3)
        Panel23.TabIndex = 69
        Panel24.BackColor = System.Drawing.Color.Black
        Panel24.Location = New System.Drawing.Point(609, 60)
        Panel24.Name = "Panel24"
        Panel24.Size = New System.Drawing.Size(27, 3)
        Panel24.TabIndex = 68
        Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label58.Location = New System.Drawing.Point(635, 49)
        Label58.Name = "Label58"
        Label58.Size = New System.Drawing.Size(23, 19)
        Label58.TabIndex = 67
        Label58.Text = "5"
        Label58.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Panel25.BackColor = System.Drawing.Color.Black
        Panel25.Location = New System.Drawing.Point(579, 45)
        Panel25.Name = "Panel25"
        Panel25.Size = New System.Drawing.Size(3, 18)
        Panel25.TabIndex = 61
        Panel26.BackColor = System.Drawing.Color.Black
        Panel26.Location = New System.Drawing.Point(472, 45)
        Panel26.Name = "Panel26"
        Panel26.Size = New System.Drawing.Size(3, 18)
        Panel26.TabIndex = 66
        Panel27.BackColor = System.Drawing.Color.Black
        Panel27.Location = New System.Drawing.Point(509, 45)
        Panel27.Name = "Panel27"
        Panel27.Size = New System.Drawing.Size(3, 18)
        Panel27.TabIndex = 60
        Panel28.BackColor = System.Drawing.Color.Black
        Panel28.Location = New System.Drawing.Point(555, 60)
        Panel28.Name = "Panel28"
        Panel28.Size = New System.Drawing.Size(27, 3)
        Panel28.TabIndex = 59
        Panel29.BackColor = System.Drawing.Color.Black
        Panel29.Location = New System.Drawing.Point(402, 45)
        Panel29.Name = "Panel29"
        Panel29.Size = New System.Drawing.Size(3, 18)
        Panel29.TabIndex = 65
        Panel30.BackColor = System.Drawing.Color.Black
        Panel30.Location = New System.Drawing.Point(509, 60)
        Panel30.Name = "Panel30"
        Panel30.Size = New System.Drawing.Size(27, 3)
        Panel30.TabIndex = 58
        Panel31.BackColor = System.Drawing.Color.Black
        Panel31.Location = New System.Drawing.Point(448, 60)
        Panel31.Name = "Panel31"
        Panel31.Size = New System.Drawing.Size(27, 3)
        Panel31.TabIndex = 64
        Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label59.Location = New System.Drawing.Point(535, 49)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(23, 19)
        Label59.TabIndex = 57
        Label59.Text = "4"
        Label59.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Panel32.BackColor = System.Drawing.Color.Black
        Panel32.Location = New System.Drawing.Point(402, 60)
        Panel32.Name = "Panel32"
        Panel32.Size = New System.Drawing.Size(27, 3)
        Panel32.TabIndex = 63
        Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label60.Location = New System.Drawing.Point(428, 49)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(23, 19)
        Label60.TabIndex = 62
        Label60.Text = "3"
        Label60.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Panel33.BackColor = System.Drawing.Color.Black
        Panel33.Location = New System.Drawing.Point(363, 45)
        Panel33.Name = "Panel33"
        Panel33.Size = New System.Drawing.Size(3, 18)
        Panel33.TabIndex = 61
        Panel34.BackColor = System.Drawing.Color.Black
        Panel34.Location = New System.Drawing.Point(257, 45)
        Panel34.Name = "Panel34"
        Panel34.Size = New System.Drawing.Size(3, 18)
        Panel34.TabIndex = 56
        Panel35.BackColor = System.Drawing.Color.Black
        Panel35.Location = New System.Drawing.Point(293, 45)
        Panel35.Name = "Panel35"
        Panel35.Size = New System.Drawing.Size(3, 18)
        Panel35.TabIndex = 60
        Panel36.BackColor = System.Drawing.Color.Black
        Panel36.Location = New System.Drawing.Point(339, 60)
        Panel36.Name = "Panel36"
        Panel36.Size = New System.Drawing.Size(27, 3)
        Panel36.TabIndex = 59
        Panel37.BackColor = System.Drawing.Color.Black
        Panel37.Location = New System.Drawing.Point(187, 45)
        Panel37.Name = "Panel37"
        Panel37.Size = New System.Drawing.Size(3, 18)
        Panel37.TabIndex = 55
        Panel38.BackColor = System.Drawing.Color.Black
        Panel38.Location = New System.Drawing.Point(293, 60)
        Panel38.Name = "Panel38"
        Panel38.Size = New System.Drawing.Size(27, 3)
        Panel38.TabIndex = 58
        Panel39.BackColor = System.Drawing.Color.Black
        Panel39.Location = New System.Drawing.Point(233, 60)
        Panel39.Name = "Panel39"
        Panel39.Size = New System.Drawing.Size(27, 3)
        Panel39.TabIndex = 55
        Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label61.Location = New System.Drawing.Point(319, 49)
        Label61.Name = "Label61"
        Label61.Size = New System.Drawing.Size(23, 19)
        Label61.TabIndex = 57
        Label61.Text = "2"
        Label61.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Panel40.BackColor = System.Drawing.Color.Black
        Panel40.Location = New System.Drawing.Point(187, 60)
        Panel40.Name = "Panel40"
        Panel40.Size = New System.Drawing.Size(27, 3)
        Panel40.TabIndex = 54
        Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label62.Location = New System.Drawing.Point(657, 17)
        Label62.Name = "Label62"
        Label62.Size = New System.Drawing.Size(50, 19)
        Label62.TabIndex = 53
        Label62.Text = "284"
        Label62.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label63.Location = New System.Drawing.Point(164, 18)
        Label63.Name = "Label63"
        Label63.Size = New System.Drawing.Size(50, 19)
        Label63.TabIndex = 52
        Label63.Text = "35"
        Label63.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label64.Location = New System.Drawing.Point(213, 49)
        Label64.Name = "Label64"
        Label64.Size = New System.Drawing.Size(23, 19)
        Label64.TabIndex = 51
        Label64.Text = "1"
        Label64.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        txtStopDeg_Inner_Zone4.Enabled = False
        txtStopDeg_Inner_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtStopDeg_Inner_Zone4.Location = New System.Drawing.Point(555, 15)
        txtStopDeg_Inner_Zone4.Name = "txtStopDeg_Inner_Zone4"
        txtStopDeg_Inner_Zone4.ReadOnly = True
        txtStopDeg_Inner_Zone4.Size = New System.Drawing.Size(80, 26)
        txtStopDeg_Inner_Zone4.TabIndex = 14
        txtStopDeg_Inner_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        txtStopDeg_Inner_Zone3.Enabled = False
        txtStopDeg_Inner_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtStopDeg_Inner_Zone3.Location = New System.Drawing.Point(453, 15)
        txtStopDeg_Inner_Zone3.Name = "txtStopDeg_Inner_Zone3"
        txtStopDeg_Inner_Zone3.ReadOnly = True
        txtStopDeg_Inner_Zone3.Size = New System.Drawing.Size(80, 26)
        txtStopDeg_Inner_Zone3.TabIndex = 13
        txtStopDeg_Inner_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        txtStopDeg_Inner_Zone2.Enabled = False
        txtStopDeg_Inner_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtStopDeg_Inner_Zone2.Location = New System.Drawing.Point(345, 15)
        txtStopDeg_Inner_Zone2.Name = "txtStopDeg_Inner_Zone2"
        txtStopDeg_Inner_Zone2.ReadOnly = True
        txtStopDeg_Inner_Zone2.Size = New System.Drawing.Size(80, 26)
        txtStopDeg_Inner_Zone2.TabIndex = 12
        txtStopDeg_Inner_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        txtStopDeg_Inner_Zone1.Enabled = False
        txtStopDeg_Inner_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        txtStopDeg_Inner_Zone1.Location = New System.Drawing.Point(238, 15)
        txtStopDeg_Inner_Zone1.Name = "txtStopDeg_Inner_Zone1"
        txtStopDeg_Inner_Zone1.ReadOnly = True
        txtStopDeg_Inner_Zone1.Size = New System.Drawing.Size(80, 26)
        txtStopDeg_Inner_Zone1.TabIndex = 11
        txtStopDeg_Inner_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Label65.AutoSize = True
        Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label65.Location = New System.Drawing.Point(31, 17)
        Label65.Name = "Label65"
        Label65.Size = New System.Drawing.Size(71, 17)
        Label65.TabIndex = 10
        Label65.Text = "Position:"
        lblAutoSetMessage1.AutoSize = True
        lblAutoSetMessage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblAutoSetMessage1.Location = New System.Drawing.Point(16, 493)
        lblAutoSetMessage1.Name = "lblAutoSetMessage1"
        lblAutoSetMessage1.Size = New System.Drawing.Size(151, 16)
        lblAutoSetMessage1.TabIndex = 72
        lblAutoSetMessage1.Text = "AutoSet is enabled..."
        lblAutoSetMessage1.Visible = False
        lblAutoSetMessage2.AutoSize = True
        lblAutoSetMessage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblAutoSetMessage2.Location = New System.Drawing.Point(16, 517)
        lblAutoSetMessage2.Name = "lblAutoSetMessage2"
        lblAutoSetMessage2.Size = New System.Drawing.Size(384, 16)
        lblAutoSetMessage2.TabIndex = 73
        lblAutoSetMessage2.Text = "Setpoints are automatically calculated using % values."
        lblAutoSetMessage2.Visible = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblAutoSetMessage2)
        Me.Controls.Add(Me.lblAutoSetMessage1)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.TBCNTRL_Setpoints)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Setpoints"
        GroupBox9.ResumeLayout(False)
        GroupBox9.PerformLayout()
        GroupBox8.ResumeLayout(False)
        GroupBox8.PerformLayout()
        GroupBox7.ResumeLayout(False)
        GroupBox7.PerformLayout()
        GroupBox6.ResumeLayout(False)
        GroupBox6.PerformLayout()
        GroupBox4.ResumeLayout(False)
        GroupBox4.PerformLayout()
        GroupBox3.ResumeLayout(False)
        GroupBox3.PerformLayout()
        GroupBox2.ResumeLayout(False)
        GroupBox2.PerformLayout()
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        TBCNTRL_Setpoints.ResumeLayout(False)
        TabPage1.ResumeLayout(False)
        TabPage2.ResumeLayout(False)
        GroupBox10.ResumeLayout(False)
        GroupBox10.PerformLayout()
        GroupBox11.ResumeLayout(False)
        GroupBox11.PerformLayout()
        GroupBox12.ResumeLayout(False)
        GroupBox12.PerformLayout()
        GroupBox13.ResumeLayout(False)
        GroupBox13.PerformLayout()
        GroupBox14.ResumeLayout(False)
        GroupBox14.PerformLayout()
        GroupBox5.ResumeLayout(False)
        GroupBox5.PerformLayout()
        TabPage3.ResumeLayout(False)
        GroupBox15.ResumeLayout(False)
        GroupBox15.PerformLayout()
        GroupBox16.ResumeLayout(False)
        GroupBox16.PerformLayout()
        GroupBox17.ResumeLayout(False)
        GroupBox17.PerformLayout()
        GroupBox18.ResumeLayout(False)
        GroupBox18.PerformLayout()
        GroupBox19.ResumeLayout(False)
        GroupBox19.PerformLayout()
        GroupBox20.ResumeLayout(False)
        GroupBox20.PerformLayout()
        GroupBox21.ResumeLayout(False)
        GroupBox21.PerformLayout()
        GroupBox22.ResumeLayout(False)
        GroupBox22.PerformLayout()
        TabPage4.ResumeLayout(False)
        GroupBox23.ResumeLayout(False)
        GroupBox23.PerformLayout()
        GroupBox24.ResumeLayout(False)
        GroupBox24.PerformLayout()
        GroupBox25.ResumeLayout(False)
        GroupBox25.PerformLayout()
        GroupBox26.ResumeLayout(False)
        GroupBox26.PerformLayout()
        GroupBox27.ResumeLayout(False)
        GroupBox27.PerformLayout()
        GroupBox28.ResumeLayout(False)
        GroupBox28.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
