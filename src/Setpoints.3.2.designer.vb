Partial Class Setpoints
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Me.txtChannel4_High_Zone2.Enabled = False
        Me.txtChannel4_High_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel4_High_Zone2.Location = New System.Drawing.Point(280, 14)
        Me.txtChannel4_High_Zone2.Name = "txtChannel4_High_Zone2"
        Me.txtChannel4_High_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel4_High_Zone2.TabIndex = 3
        Me.txtChannel4_High_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel4_High_Zone1
        '
        Me.txtChannel4_High_Zone1.Enabled = False
        Me.txtChannel4_High_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel4_High_Zone1.Location = New System.Drawing.Point(165, 14)
        Me.txtChannel4_High_Zone1.Name = "txtChannel4_High_Zone1"
        Me.txtChannel4_High_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel4_High_Zone1.TabIndex = 1
        Me.txtChannel4_High_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(17, 17)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(142, 17)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "Channel 4 High %:"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Panel17)
        Me.GroupBox5.Controls.Add(Me.Panel18)
        Me.GroupBox5.Controls.Add(Me.Panel19)
        Me.GroupBox5.Controls.Add(Me.Panel20)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.Panel13)
        Me.GroupBox5.Controls.Add(Me.Panel9)
        Me.GroupBox5.Controls.Add(Me.Panel14)
        Me.GroupBox5.Controls.Add(Me.Panel15)
        Me.GroupBox5.Controls.Add(Me.Panel10)
        Me.GroupBox5.Controls.Add(Me.Panel16)
        Me.GroupBox5.Controls.Add(Me.Panel11)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Panel12)
        Me.GroupBox5.Controls.Add(Me.Label27)
        Me.GroupBox5.Controls.Add(Me.Panel5)
        Me.GroupBox5.Controls.Add(Me.Panel4)
        Me.GroupBox5.Controls.Add(Me.Panel6)
        Me.GroupBox5.Controls.Add(Me.Panel7)
        Me.GroupBox5.Controls.Add(Me.Panel3)
        Me.GroupBox5.Controls.Add(Me.Panel8)
        Me.GroupBox5.Controls.Add(Me.Panel2)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.Panel1)
        Me.GroupBox5.Controls.Add(Me.lblZone5End)
        Me.GroupBox5.Controls.Add(Me.lblZone1Start)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.txtStopDeg_Zone4)
        Me.GroupBox5.Controls.Add(Me.txtStopDeg_Zone3)
        Me.GroupBox5.Controls.Add(Me.txtStopDeg_Zone2)
        Me.GroupBox5.Controls.Add(Me.txtStopDeg_Zone1)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(16, 371)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(723, 74)
        Me.GroupBox5.TabIndex = 55
        Me.GroupBox5.TabStop = False
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Black
        Me.Panel17.Location = New System.Drawing.Point(679, 45)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(3, 18)
        Me.Panel17.TabIndex = 71
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(609, 45)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(3, 18)
        Me.Panel18.TabIndex = 70
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.Black
        Me.Panel19.Location = New System.Drawing.Point(655, 60)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(27, 3)
        Me.Panel19.TabIndex = 69
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.Black
        Me.Panel20.Location = New System.Drawing.Point(609, 60)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(27, 3)
        Me.Panel20.TabIndex = 68
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(635, 49)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(23, 19)
        Me.Label29.TabIndex = 67
        Me.Label29.Text = "5"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Black
        Me.Panel13.Location = New System.Drawing.Point(579, 45)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(3, 18)
        Me.Panel13.TabIndex = 61
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Black
        Me.Panel9.Location = New System.Drawing.Point(472, 45)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(3, 18)
        Me.Panel9.TabIndex = 66
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Black
        Me.Panel14.Location = New System.Drawing.Point(509, 45)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(3, 18)
        Me.Panel14.TabIndex = 60
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Black
        Me.Panel15.Location = New System.Drawing.Point(555, 60)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(27, 3)
        Me.Panel15.TabIndex = 59
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Black
        Me.Panel10.Location = New System.Drawing.Point(402, 45)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(3, 18)
        Me.Panel10.TabIndex = 65
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.Black
        Me.Panel16.Location = New System.Drawing.Point(509, 60)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(27, 3)
        Me.Panel16.TabIndex = 58
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Black
        Me.Panel11.Location = New System.Drawing.Point(448, 60)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(27, 3)
        Me.Panel11.TabIndex = 64
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(535, 49)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(23, 19)
        Me.Label28.TabIndex = 57
        Me.Label28.Text = "4"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.Black
        Me.Panel12.Location = New System.Drawing.Point(402, 60)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(27, 3)
        Me.Panel12.TabIndex = 63
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(428, 49)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(23, 19)
        Me.Label27.TabIndex = 62
        Me.Label27.Text = "3"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Location = New System.Drawing.Point(363, 45)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(3, 18)
        Me.Panel5.TabIndex = 61
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Location = New System.Drawing.Point(257, 45)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(3, 18)
        Me.Panel4.TabIndex = 56
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(293, 45)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(3, 18)
        Me.Panel6.TabIndex = 60
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Black
        Me.Panel7.Location = New System.Drawing.Point(339, 60)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(27, 3)
        Me.Panel7.TabIndex = 59
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Location = New System.Drawing.Point(187, 45)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(3, 18)
        Me.Panel3.TabIndex = 55
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Black
        Me.Panel8.Location = New System.Drawing.Point(293, 60)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(27, 3)
        Me.Panel8.TabIndex = 58
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(233, 60)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(27, 3)
        Me.Panel2.TabIndex = 55
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(319, 49)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(23, 19)
        Me.Label26.TabIndex = 57
        Me.Label26.Text = "2"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(187, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(27, 3)
        Me.Panel1.TabIndex = 54
        '
        'lblZone5End
        '
        Me.lblZone5End.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZone5End.Location = New System.Drawing.Point(657, 17)
        Me.lblZone5End.Name = "lblZone5End"
        Me.lblZone5End.Size = New System.Drawing.Size(50, 19)
        Me.lblZone5End.TabIndex = 53
        Me.lblZone5End.Text = "284"
        Me.lblZone5End.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblZone1Start
        '
        Me.lblZone1Start.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZone1Start.Location = New System.Drawing.Point(164, 18)
        Me.lblZone1Start.Name = "lblZone1Start"
        Me.lblZone1Start.Size = New System.Drawing.Size(50, 19)
        Me.lblZone1Start.TabIndex = 52
        Me.lblZone1Start.Text = "35"
        Me.lblZone1Start.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(213, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(23, 19)
        Me.Label2.TabIndex = 51
        Me.Label2.Text = "1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtStopDeg_Zone4
        '
        Me.txtStopDeg_Zone4.Enabled = False
        Me.txtStopDeg_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStopDeg_Zone4.Location = New System.Drawing.Point(555, 15)
        Me.txtStopDeg_Zone4.Name = "txtStopDeg_Zone4"
        Me.txtStopDeg_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtStopDeg_Zone4.TabIndex = 14
        Me.txtStopDeg_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtStopDeg_Zone3
        '
        Me.txtStopDeg_Zone3.Enabled = False
        Me.txtStopDeg_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStopDeg_Zone3.Location = New System.Drawing.Point(453, 15)
        Me.txtStopDeg_Zone3.Name = "txtStopDeg_Zone3"
        Me.txtStopDeg_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtStopDeg_Zone3.TabIndex = 13
        Me.txtStopDeg_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtStopDeg_Zone2
        '
        Me.txtStopDeg_Zone2.Enabled = False
        Me.txtStopDeg_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStopDeg_Zone2.Location = New System.Drawing.Point(345, 15)
        Me.txtStopDeg_Zone2.Name = "txtStopDeg_Zone2"
        Me.txtStopDeg_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtStopDeg_Zone2.TabIndex = 12
        Me.txtStopDeg_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtStopDeg_Zone1
        '
        Me.txtStopDeg_Zone1.Enabled = False
        Me.txtStopDeg_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStopDeg_Zone1.Location = New System.Drawing.Point(238, 15)
        Me.txtStopDeg_Zone1.Name = "txtStopDeg_Zone1"
        Me.txtStopDeg_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtStopDeg_Zone1.TabIndex = 11
        Me.txtStopDeg_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(31, 17)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(71, 17)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Position:"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.GroupBox15)
        Me.TabPage3.Controls.Add(Me.GroupBox16)
        Me.TabPage3.Controls.Add(Me.GroupBox17)
        Me.TabPage3.Controls.Add(Me.lblCH9)
        Me.TabPage3.Controls.Add(Me.GroupBox18)
        Me.TabPage3.Controls.Add(Me.lblCH8)
        Me.TabPage3.Controls.Add(Me.GroupBox19)
        Me.TabPage3.Controls.Add(Me.lblCH7)
        Me.TabPage3.Controls.Add(Me.GroupBox20)
        Me.TabPage3.Controls.Add(Me.lblCH5)
        Me.TabPage3.Controls.Add(Me.lblCH6)
        Me.TabPage3.Controls.Add(Me.GroupBox21)
        Me.TabPage3.Controls.Add(Me.GroupBox22)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(758, 451)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Standard Setpoints (Inner)"
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.txtHS_CH9)
        Me.GroupBox15.Controls.Add(Me.txtHS_CH8)
        Me.GroupBox15.Controls.Add(Me.txtHS_CH7)
        Me.GroupBox15.Controls.Add(Me.txtHS_CH6)
        Me.GroupBox15.Controls.Add(Me.txtHS_CH5)
        Me.GroupBox15.Controls.Add(Me.Label30)
        Me.GroupBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox15.Location = New System.Drawing.Point(16, 38)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox15.TabIndex = 48
        Me.GroupBox15.TabStop = False
        '
        'txtHS_CH9
        '
        Me.txtHS_CH9.Enabled = False
        Me.txtHS_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHS_CH9.Location = New System.Drawing.Point(625, 14)
        Me.txtHS_CH9.Name = "txtHS_CH9"
        Me.txtHS_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtHS_CH9.TabIndex = 9
        Me.txtHS_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHS_CH8
        '
        Me.txtHS_CH8.Enabled = False
        Me.txtHS_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHS_CH8.Location = New System.Drawing.Point(510, 14)
        Me.txtHS_CH8.Name = "txtHS_CH8"
        Me.txtHS_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtHS_CH8.TabIndex = 7
        Me.txtHS_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHS_CH7
        '
        Me.txtHS_CH7.Enabled = False
        Me.txtHS_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHS_CH7.Location = New System.Drawing.Point(395, 14)
        Me.txtHS_CH7.Name = "txtHS_CH7"
        Me.txtHS_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtHS_CH7.TabIndex = 5
        Me.txtHS_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHS_CH6
        '
        Me.txtHS_CH6.Enabled = False
        Me.txtHS_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHS_CH6.Location = New System.Drawing.Point(280, 14)
        Me.txtHS_CH6.Name = "txtHS_CH6"
        Me.txtHS_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtHS_CH6.TabIndex = 3
        Me.txtHS_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHS_CH5
        '
        Me.txtHS_CH5.Enabled = False
        Me.txtHS_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHS_CH5.Location = New System.Drawing.Point(165, 14)
        Me.txtHS_CH5.Name = "txtHS_CH5"
        Me.txtHS_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtHS_CH5.TabIndex = 1
        Me.txtHS_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(1, 14)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(160, 26)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "High Setpoint:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.txtPeak_CH9)
        Me.GroupBox16.Controls.Add(Me.txtPeak_CH8)
        Me.GroupBox16.Controls.Add(Me.txtPeak_CH7)
        Me.GroupBox16.Controls.Add(Me.txtPeak_CH6)
        Me.GroupBox16.Controls.Add(Me.txtPeak_CH5)
        Me.GroupBox16.Controls.Add(Me.Label31)
        Me.GroupBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox16.Location = New System.Drawing.Point(16, 89)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox16.TabIndex = 49
        Me.GroupBox16.TabStop = False
        '
        'txtPeak_CH9
        '
        Me.txtPeak_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeak_CH9.Location = New System.Drawing.Point(625, 14)
        Me.txtPeak_CH9.Name = "txtPeak_CH9"
        Me.txtPeak_CH9.ReadOnly = True
        Me.txtPeak_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtPeak_CH9.TabIndex = 9
        Me.txtPeak_CH9.TabStop = False
        Me.txtPeak_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeak_CH8
        '
        Me.txtPeak_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeak_CH8.Location = New System.Drawing.Point(510, 14)
        Me.txtPeak_CH8.Name = "txtPeak_CH8"
        Me.txtPeak_CH8.ReadOnly = True
        Me.txtPeak_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtPeak_CH8.TabIndex = 7
        Me.txtPeak_CH8.TabStop = False
        Me.txtPeak_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeak_CH7
        '
        Me.txtPeak_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeak_CH7.Location = New System.Drawing.Point(395, 14)
        Me.txtPeak_CH7.Name = "txtPeak_CH7"
        Me.txtPeak_CH7.ReadOnly = True
        Me.txtPeak_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtPeak_CH7.TabIndex = 5
        Me.txtPeak_CH7.TabStop = False
        Me.txtPeak_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeak_CH6
        '
        Me.txtPeak_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeak_CH6.Location = New System.Drawing.Point(280, 14)
        Me.txtPeak_CH6.Name = "txtPeak_CH6"
        Me.txtPeak_CH6.ReadOnly = True
        Me.txtPeak_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtPeak_CH6.TabIndex = 3
        Me.txtPeak_CH6.TabStop = False
        Me.txtPeak_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeak_CH5
        '
        Me.txtPeak_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeak_CH5.Location = New System.Drawing.Point(165, 14)
        Me.txtPeak_CH5.Name = "txtPeak_CH5"
        Me.txtPeak_CH5.ReadOnly = True
        Me.txtPeak_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtPeak_CH5.TabIndex = 1
        Me.txtPeak_CH5.TabStop = False
        Me.txtPeak_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(1, 14)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(160, 26)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Peak Tonnage:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.txtRevS_CH9)
        Me.GroupBox17.Controls.Add(Me.txtRevS_CH8)
        Me.GroupBox17.Controls.Add(Me.txtRevS_CH7)
        Me.GroupBox17.Controls.Add(Me.txtRevS_CH6)
        Me.GroupBox17.Controls.Add(Me.txtRevS_CH5)
        Me.GroupBox17.Controls.Add(Me.Label32)
        Me.GroupBox17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox17.Location = New System.Drawing.Point(16, 395)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox17.TabIndex = 55
        Me.GroupBox17.TabStop = False
        '
        'txtRevS_CH9
        '
        Me.txtRevS_CH9.Enabled = False
        Me.txtRevS_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevS_CH9.Location = New System.Drawing.Point(625, 14)
        Me.txtRevS_CH9.Name = "txtRevS_CH9"
        Me.txtRevS_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtRevS_CH9.TabIndex = 9
        Me.txtRevS_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevS_CH8
        '
        Me.txtRevS_CH8.Enabled = False
        Me.txtRevS_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevS_CH8.Location = New System.Drawing.Point(510, 14)
        Me.txtRevS_CH8.Name = "txtRevS_CH8"
        Me.txtRevS_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtRevS_CH8.TabIndex = 7
        Me.txtRevS_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevS_CH7
        '
        Me.txtRevS_CH7.Enabled = False
        Me.txtRevS_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevS_CH7.Location = New System.Drawing.Point(395, 14)
        Me.txtRevS_CH7.Name = "txtRevS_CH7"
        Me.txtRevS_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtRevS_CH7.TabIndex = 5
        Me.txtRevS_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevS_CH6
        '
        Me.txtRevS_CH6.Enabled = False
        Me.txtRevS_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevS_CH6.Location = New System.Drawing.Point(280, 14)
        Me.txtRevS_CH6.Name = "txtRevS_CH6"
        Me.txtRevS_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtRevS_CH6.TabIndex = 3
        Me.txtRevS_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevS_CH5
        '
        Me.txtRevS_CH5.Enabled = False
        Me.txtRevS_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevS_CH5.Location = New System.Drawing.Point(165, 14)
        Me.txtRevS_CH5.Name = "txtRevS_CH5"
        Me.txtRevS_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtRevS_CH5.TabIndex = 1
        Me.txtRevS_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(1, 14)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(160, 26)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Reverse Setpoint:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label32.UseCompatibleTextRendering = True
        '
        'lblCH9
        '
        Me.lblCH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH9.Location = New System.Drawing.Point(640, 4)
        Me.lblCH9.Name = "lblCH9"
        Me.lblCH9.Size = New System.Drawing.Size(83, 34)
        Me.lblCH9.TabIndex = 47
        Me.lblCH9.Text = "CH9"
        Me.lblCH9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH9.UseCompatibleTextRendering = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.txtBench_CH9)
        Me.GroupBox18.Controls.Add(Me.txtBench_CH8)
        Me.GroupBox18.Controls.Add(Me.txtBench_CH7)
        Me.GroupBox18.Controls.Add(Me.txtBench_CH6)
        Me.GroupBox18.Controls.Add(Me.txtBench_CH5)
        Me.GroupBox18.Controls.Add(Me.Label34)
        Me.GroupBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox18.Location = New System.Drawing.Point(16, 140)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox18.TabIndex = 50
        Me.GroupBox18.TabStop = False
        '
        'txtBench_CH9
        '
        Me.txtBench_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBench_CH9.Location = New System.Drawing.Point(625, 14)
        Me.txtBench_CH9.Name = "txtBench_CH9"
        Me.txtBench_CH9.ReadOnly = True
        Me.txtBench_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtBench_CH9.TabIndex = 9
        Me.txtBench_CH9.TabStop = False
        Me.txtBench_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBench_CH8
        '
        Me.txtBench_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBench_CH8.Location = New System.Drawing.Point(510, 14)
        Me.txtBench_CH8.Name = "txtBench_CH8"
        Me.txtBench_CH8.ReadOnly = True
        Me.txtBench_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtBench_CH8.TabIndex = 7
        Me.txtBench_CH8.TabStop = False
        Me.txtBench_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBench_CH7
        '
        Me.txtBench_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBench_CH7.Location = New System.Drawing.Point(395, 14)
        Me.txtBench_CH7.Name = "txtBench_CH7"
        Me.txtBench_CH7.ReadOnly = True
        Me.txtBench_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtBench_CH7.TabIndex = 5
        Me.txtBench_CH7.TabStop = False
        Me.txtBench_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBench_CH6
        '
        Me.txtBench_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBench_CH6.Location = New System.Drawing.Point(280, 14)
        Me.txtBench_CH6.Name = "txtBench_CH6"
        Me.txtBench_CH6.ReadOnly = True
        Me.txtBench_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtBench_CH6.TabIndex = 3
        Me.txtBench_CH6.TabStop = False
        Me.txtBench_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBench_CH5
        '
        Me.txtBench_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBench_CH5.Location = New System.Drawing.Point(165, 14)
        Me.txtBench_CH5.Name = "txtBench_CH5"
        Me.txtBench_CH5.ReadOnly = True
        Me.txtBench_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtBench_CH5.TabIndex = 1
        Me.txtBench_CH5.TabStop = False
        Me.txtBench_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(1, 14)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(160, 26)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Benchmark:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCH8
        '
        Me.lblCH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH8.Location = New System.Drawing.Point(525, 4)
        Me.lblCH8.Name = "lblCH8"
        Me.lblCH8.Size = New System.Drawing.Size(83, 34)
        Me.lblCH8.TabIndex = 46
        Me.lblCH8.Text = "CH8"
        Me.lblCH8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH8.UseCompatibleTextRendering = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.txtRevT_CH9)
        Me.GroupBox19.Controls.Add(Me.txtRevT_CH8)
        Me.GroupBox19.Controls.Add(Me.txtRevT_CH7)
        Me.GroupBox19.Controls.Add(Me.txtRevT_CH6)
        Me.GroupBox19.Controls.Add(Me.txtRevT_CH5)
        Me.GroupBox19.Controls.Add(Me.Label36)
        Me.GroupBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox19.Location = New System.Drawing.Point(16, 343)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox19.TabIndex = 54
        Me.GroupBox19.TabStop = False
        '
        'txtRevT_CH9
        '
        Me.txtRevT_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevT_CH9.Location = New System.Drawing.Point(625, 14)
        Me.txtRevT_CH9.Name = "txtRevT_CH9"
        Me.txtRevT_CH9.ReadOnly = True
        Me.txtRevT_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtRevT_CH9.TabIndex = 9
        Me.txtRevT_CH9.TabStop = False
        Me.txtRevT_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevT_CH8
        '
        Me.txtRevT_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevT_CH8.Location = New System.Drawing.Point(510, 14)
        Me.txtRevT_CH8.Name = "txtRevT_CH8"
        Me.txtRevT_CH8.ReadOnly = True
        Me.txtRevT_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtRevT_CH8.TabIndex = 7
        Me.txtRevT_CH8.TabStop = False
        Me.txtRevT_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevT_CH7
        '
        Me.txtRevT_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevT_CH7.Location = New System.Drawing.Point(395, 14)
        Me.txtRevT_CH7.Name = "txtRevT_CH7"
        Me.txtRevT_CH7.ReadOnly = True
        Me.txtRevT_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtRevT_CH7.TabIndex = 5
        Me.txtRevT_CH7.TabStop = False
        Me.txtRevT_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevT_CH6
        '
        Me.txtRevT_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevT_CH6.Location = New System.Drawing.Point(280, 14)
        Me.txtRevT_CH6.Name = "txtRevT_CH6"
        Me.txtRevT_CH6.ReadOnly = True
        Me.txtRevT_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtRevT_CH6.TabIndex = 3
        Me.txtRevT_CH6.TabStop = False
        Me.txtRevT_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevT_CH5
        '
        Me.txtRevT_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevT_CH5.Location = New System.Drawing.Point(165, 14)
        Me.txtRevT_CH5.Name = "txtRevT_CH5"
        Me.txtRevT_CH5.ReadOnly = True
        Me.txtRevT_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtRevT_CH5.TabIndex = 1
        Me.txtRevT_CH5.TabStop = False
        Me.txtRevT_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(1, 14)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(160, 26)
        Me.Label36.TabIndex = 0
        Me.Label36.Text = "Reverse Tonnage:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label36.UseCompatibleTextRendering = True
        '
        'lblCH7
        '
        Me.lblCH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH7.Location = New System.Drawing.Point(410, 4)
        Me.lblCH7.Name = "lblCH7"
        Me.lblCH7.Size = New System.Drawing.Size(83, 34)
        Me.lblCH7.TabIndex = 45
        Me.lblCH7.Text = "CH7"
        Me.lblCH7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH7.UseCompatibleTextRendering = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.txtLS_CH9)
        Me.GroupBox20.Controls.Add(Me.txtLS_CH8)
        Me.GroupBox20.Controls.Add(Me.txtLS_CH7)
        Me.GroupBox20.Controls.Add(Me.txtLS_CH6)
        Me.GroupBox20.Controls.Add(Me.txtLS_CH5)
        Me.GroupBox20.Controls.Add(Me.Label38)
        Me.GroupBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox20.Location = New System.Drawing.Point(16, 191)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox20.TabIndex = 51
        Me.GroupBox20.TabStop = False
        '
        'txtLS_CH9
        '
        Me.txtLS_CH9.Enabled = False
        Me.txtLS_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLS_CH9.Location = New System.Drawing.Point(625, 14)
        Me.txtLS_CH9.Name = "txtLS_CH9"
        Me.txtLS_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtLS_CH9.TabIndex = 9
        Me.txtLS_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLS_CH8
        '
        Me.txtLS_CH8.Enabled = False
        Me.txtLS_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLS_CH8.Location = New System.Drawing.Point(510, 14)
        Me.txtLS_CH8.Name = "txtLS_CH8"
        Me.txtLS_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtLS_CH8.TabIndex = 7
        Me.txtLS_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLS_CH7
        '
        Me.txtLS_CH7.Enabled = False
        Me.txtLS_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLS_CH7.Location = New System.Drawing.Point(395, 14)
        Me.txtLS_CH7.Name = "txtLS_CH7"
        Me.txtLS_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtLS_CH7.TabIndex = 5
        Me.txtLS_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLS_CH6
        '
        Me.txtLS_CH6.Enabled = False
        Me.txtLS_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLS_CH6.Location = New System.Drawing.Point(280, 14)
        Me.txtLS_CH6.Name = "txtLS_CH6"
        Me.txtLS_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtLS_CH6.TabIndex = 3
        Me.txtLS_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLS_CH5
        '
        Me.txtLS_CH5.Enabled = False
        Me.txtLS_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLS_CH5.Location = New System.Drawing.Point(165, 14)
        Me.txtLS_CH5.Name = "txtLS_CH5"
        Me.txtLS_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtLS_CH5.TabIndex = 1
        Me.txtLS_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(1, 14)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(160, 26)
        Me.Label38.TabIndex = 0
        Me.Label38.Text = "Low Setpoint:"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCH5
        '
        Me.lblCH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH5.Location = New System.Drawing.Point(180, 4)
        Me.lblCH5.Name = "lblCH5"
        Me.lblCH5.Size = New System.Drawing.Size(83, 34)
        Me.lblCH5.TabIndex = 43
        Me.lblCH5.Text = "CH5"
        Me.lblCH5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH5.UseCompatibleTextRendering = True
        '
        'lblCH6
        '
        Me.lblCH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH6.Location = New System.Drawing.Point(295, 4)
        Me.lblCH6.Name = "lblCH6"
        Me.lblCH6.Size = New System.Drawing.Size(83, 34)
        Me.lblCH6.TabIndex = 44
        Me.lblCH6.Text = "CH6"
        Me.lblCH6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH6.UseCompatibleTextRendering = True
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.txtLowP_CH9)
        Me.GroupBox21.Controls.Add(Me.txtLowP_CH8)
        Me.GroupBox21.Controls.Add(Me.txtLowP_CH7)
        Me.GroupBox21.Controls.Add(Me.txtLowP_CH6)
        Me.GroupBox21.Controls.Add(Me.txtLowP_CH5)
        Me.GroupBox21.Controls.Add(Me.Label41)
        Me.GroupBox21.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox21.Location = New System.Drawing.Point(16, 293)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox21.TabIndex = 53
        Me.GroupBox21.TabStop = False
        '
        'txtLowP_CH9
        '
        Me.txtLowP_CH9.BackColor = System.Drawing.SystemColors.Window
        Me.txtLowP_CH9.Enabled = False
        Me.txtLowP_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowP_CH9.Location = New System.Drawing.Point(625, 14)
        Me.txtLowP_CH9.Name = "txtLowP_CH9"
        Me.txtLowP_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtLowP_CH9.TabIndex = 9
        Me.txtLowP_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowP_CH8
        '
        Me.txtLowP_CH8.BackColor = System.Drawing.SystemColors.Window
        Me.txtLowP_CH8.Enabled = False
        Me.txtLowP_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowP_CH8.Location = New System.Drawing.Point(510, 14)
        Me.txtLowP_CH8.Name = "txtLowP_CH8"
        Me.txtLowP_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtLowP_CH8.TabIndex = 7
        Me.txtLowP_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowP_CH7
        '
        Me.txtLowP_CH7.BackColor = System.Drawing.SystemColors.Window
        Me.txtLowP_CH7.Enabled = False
        Me.txtLowP_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowP_CH7.Location = New System.Drawing.Point(395, 14)
        Me.txtLowP_CH7.Name = "txtLowP_CH7"
        Me.txtLowP_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtLowP_CH7.TabIndex = 5
        Me.txtLowP_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowP_CH6
        '
        Me.txtLowP_CH6.BackColor = System.Drawing.SystemColors.Window
        Me.txtLowP_CH6.Enabled = False
        Me.txtLowP_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowP_CH6.Location = New System.Drawing.Point(280, 14)
        Me.txtLowP_CH6.Name = "txtLowP_CH6"
        Me.txtLowP_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtLowP_CH6.TabIndex = 3
        Me.txtLowP_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowP_CH5
        '
        Me.txtLowP_CH5.BackColor = System.Drawing.SystemColors.Window
        Me.txtLowP_CH5.Enabled = False
        Me.txtLowP_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowP_CH5.Location = New System.Drawing.Point(165, 14)
        Me.txtLowP_CH5.Name = "txtLowP_CH5"
        Me.txtLowP_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtLowP_CH5.TabIndex = 1
        Me.txtLowP_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(1, 14)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(160, 26)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "Low %:"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.txtHighP_CH9)
        Me.GroupBox22.Controls.Add(Me.txtHighP_CH8)
        Me.GroupBox22.Controls.Add(Me.txtHighP_CH7)
        Me.GroupBox22.Controls.Add(Me.txtHighP_CH6)
        Me.GroupBox22.Controls.Add(Me.txtHighP_CH5)
        Me.GroupBox22.Controls.Add(Me.Label42)
        Me.GroupBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox22.Location = New System.Drawing.Point(16, 242)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox22.TabIndex = 52
        Me.GroupBox22.TabStop = False
        '
        'txtHighP_CH9
        '
        Me.txtHighP_CH9.BackColor = System.Drawing.SystemColors.Window
        Me.txtHighP_CH9.Enabled = False
    End Sub

End Class
