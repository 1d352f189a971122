Partial Class Setpoints
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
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
        Me.txtHighP_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighP_CH9.Location = New System.Drawing.Point(625, 14)
        Me.txtHighP_CH9.Name = "txtHighP_CH9"
        Me.txtHighP_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtHighP_CH9.TabIndex = 9
        Me.txtHighP_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighP_CH8
        '
        Me.txtHighP_CH8.BackColor = System.Drawing.SystemColors.Window
        Me.txtHighP_CH8.Enabled = False
        Me.txtHighP_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighP_CH8.Location = New System.Drawing.Point(510, 14)
        Me.txtHighP_CH8.Name = "txtHighP_CH8"
        Me.txtHighP_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtHighP_CH8.TabIndex = 7
        Me.txtHighP_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighP_CH7
        '
        Me.txtHighP_CH7.BackColor = System.Drawing.SystemColors.Window
        Me.txtHighP_CH7.Enabled = False
        Me.txtHighP_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighP_CH7.Location = New System.Drawing.Point(395, 14)
        Me.txtHighP_CH7.Name = "txtHighP_CH7"
        Me.txtHighP_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtHighP_CH7.TabIndex = 5
        Me.txtHighP_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighP_CH6
        '
        Me.txtHighP_CH6.BackColor = System.Drawing.SystemColors.Window
        Me.txtHighP_CH6.Enabled = False
        Me.txtHighP_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighP_CH6.Location = New System.Drawing.Point(280, 14)
        Me.txtHighP_CH6.Name = "txtHighP_CH6"
        Me.txtHighP_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtHighP_CH6.TabIndex = 3
        Me.txtHighP_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighP_CH5
        '
        Me.txtHighP_CH5.BackColor = System.Drawing.SystemColors.Window
        Me.txtHighP_CH5.Enabled = False
        Me.txtHighP_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighP_CH5.Location = New System.Drawing.Point(165, 14)
        Me.txtHighP_CH5.Name = "txtHighP_CH5"
        Me.txtHighP_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtHighP_CH5.TabIndex = 1
        Me.txtHighP_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(1, 14)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(160, 26)
        Me.Label42.TabIndex = 0
        Me.Label42.Text = "High %:"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage4.Controls.Add(Me.Label43)
        Me.TabPage4.Controls.Add(Me.Label44)
        Me.TabPage4.Controls.Add(Me.Label45)
        Me.TabPage4.Controls.Add(Me.Label46)
        Me.TabPage4.Controls.Add(Me.Label47)
        Me.TabPage4.Controls.Add(Me.gbEnvSP_CH5)
        Me.TabPage4.Controls.Add(Me.gbEnvSP_CH6)
        Me.TabPage4.Controls.Add(Me.gbEnvSP_CH7)
        Me.TabPage4.Controls.Add(Me.gbEnvSP_CH8)
        Me.TabPage4.Controls.Add(Me.gbEnvSP_CH9)
        Me.TabPage4.Controls.Add(Me.GroupBox28)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(758, 451)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Envelope Setpoints (Inner)"
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(640, 4)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(83, 19)
        Me.Label43.TabIndex = 55
        Me.Label43.Text = "Zone 5"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(525, 4)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(83, 19)
        Me.Label44.TabIndex = 54
        Me.Label44.Text = "Zone 4"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(410, 4)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(83, 19)
        Me.Label45.TabIndex = 53
        Me.Label45.Text = "Zone 3"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(180, 4)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(83, 19)
        Me.Label46.TabIndex = 51
        Me.Label46.Text = "Zone 1"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(295, 4)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(83, 19)
        Me.Label47.TabIndex = 52
        Me.Label47.Text = "Zone 2"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'gbEnvSP_CH5
        '
        Me.gbEnvSP_CH5.Controls.Add(Me.txtChannel5_Low_Zone5)
        Me.gbEnvSP_CH5.Controls.Add(Me.txtChannel5_Low_Zone4)
        Me.gbEnvSP_CH5.Controls.Add(Me.txtChannel5_Low_Zone3)
        Me.gbEnvSP_CH5.Controls.Add(Me.txtChannel5_Low_Zone2)
        Me.gbEnvSP_CH5.Controls.Add(Me.txtChannel5_Low_Zone1)
        Me.gbEnvSP_CH5.Controls.Add(Me.Label48)
        Me.gbEnvSP_CH5.Controls.Add(Me.txtChannel5_High_Zone5)
        Me.gbEnvSP_CH5.Controls.Add(Me.txtChannel5_High_Zone4)
        Me.gbEnvSP_CH5.Controls.Add(Me.txtChannel5_High_Zone3)
        Me.gbEnvSP_CH5.Controls.Add(Me.txtChannel5_High_Zone2)
        Me.gbEnvSP_CH5.Controls.Add(Me.txtChannel5_High_Zone1)
        Me.gbEnvSP_CH5.Controls.Add(Me.Label49)
        Me.gbEnvSP_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEnvSP_CH5.Location = New System.Drawing.Point(16, 18)
        Me.gbEnvSP_CH5.Name = "gbEnvSP_CH5"
        Me.gbEnvSP_CH5.Size = New System.Drawing.Size(723, 73)
        Me.gbEnvSP_CH5.TabIndex = 58
        Me.gbEnvSP_CH5.TabStop = False
        '
        'txtChannel5_Low_Zone5
        '
        Me.txtChannel5_Low_Zone5.Enabled = False
        Me.txtChannel5_Low_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel5_Low_Zone5.Location = New System.Drawing.Point(625, 43)
        Me.txtChannel5_Low_Zone5.Name = "txtChannel5_Low_Zone5"
        Me.txtChannel5_Low_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel5_Low_Zone5.TabIndex = 15
        Me.txtChannel5_Low_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel5_Low_Zone4
        '
        Me.txtChannel5_Low_Zone4.Enabled = False
        Me.txtChannel5_Low_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel5_Low_Zone4.Location = New System.Drawing.Point(510, 43)
        Me.txtChannel5_Low_Zone4.Name = "txtChannel5_Low_Zone4"
        Me.txtChannel5_Low_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel5_Low_Zone4.TabIndex = 14
        Me.txtChannel5_Low_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel5_Low_Zone3
        '
        Me.txtChannel5_Low_Zone3.Enabled = False
        Me.txtChannel5_Low_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel5_Low_Zone3.Location = New System.Drawing.Point(395, 43)
        Me.txtChannel5_Low_Zone3.Name = "txtChannel5_Low_Zone3"
        Me.txtChannel5_Low_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel5_Low_Zone3.TabIndex = 13
        Me.txtChannel5_Low_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel5_Low_Zone2
        '
        Me.txtChannel5_Low_Zone2.Enabled = False
        Me.txtChannel5_Low_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel5_Low_Zone2.Location = New System.Drawing.Point(280, 43)
        Me.txtChannel5_Low_Zone2.Name = "txtChannel5_Low_Zone2"
        Me.txtChannel5_Low_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel5_Low_Zone2.TabIndex = 12
        Me.txtChannel5_Low_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel5_Low_Zone1
        '
        Me.txtChannel5_Low_Zone1.Enabled = False
        Me.txtChannel5_Low_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel5_Low_Zone1.Location = New System.Drawing.Point(165, 43)
        Me.txtChannel5_Low_Zone1.Name = "txtChannel5_Low_Zone1"
        Me.txtChannel5_Low_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel5_Low_Zone1.TabIndex = 11
        Me.txtChannel5_Low_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(17, 47)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(142, 17)
        Me.Label48.TabIndex = 10
        Me.Label48.Text = "Channel 5 Low %:"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtChannel5_High_Zone5
        '
        Me.txtChannel5_High_Zone5.Enabled = False
        Me.txtChannel5_High_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel5_High_Zone5.Location = New System.Drawing.Point(625, 14)
        Me.txtChannel5_High_Zone5.Name = "txtChannel5_High_Zone5"
        Me.txtChannel5_High_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel5_High_Zone5.TabIndex = 9
        Me.txtChannel5_High_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel5_High_Zone4
        '
        Me.txtChannel5_High_Zone4.Enabled = False
        Me.txtChannel5_High_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel5_High_Zone4.Location = New System.Drawing.Point(510, 14)
        Me.txtChannel5_High_Zone4.Name = "txtChannel5_High_Zone4"
        Me.txtChannel5_High_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel5_High_Zone4.TabIndex = 7
        Me.txtChannel5_High_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel5_High_Zone3
        '
        Me.txtChannel5_High_Zone3.Enabled = False
        Me.txtChannel5_High_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel5_High_Zone3.Location = New System.Drawing.Point(395, 14)
        Me.txtChannel5_High_Zone3.Name = "txtChannel5_High_Zone3"
        Me.txtChannel5_High_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel5_High_Zone3.TabIndex = 5
        Me.txtChannel5_High_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel5_High_Zone2
        '
        Me.txtChannel5_High_Zone2.Enabled = False
        Me.txtChannel5_High_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel5_High_Zone2.Location = New System.Drawing.Point(280, 14)
        Me.txtChannel5_High_Zone2.Name = "txtChannel5_High_Zone2"
        Me.txtChannel5_High_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel5_High_Zone2.TabIndex = 3
        Me.txtChannel5_High_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel5_High_Zone1
        '
        Me.txtChannel5_High_Zone1.Enabled = False
        Me.txtChannel5_High_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel5_High_Zone1.Location = New System.Drawing.Point(165, 14)
        Me.txtChannel5_High_Zone1.Name = "txtChannel5_High_Zone1"
        Me.txtChannel5_High_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel5_High_Zone1.TabIndex = 1
        Me.txtChannel5_High_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(17, 17)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(142, 17)
        Me.Label49.TabIndex = 0
        Me.Label49.Text = "Channel 5 High %:"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbEnvSP_CH6
        '
        Me.gbEnvSP_CH6.Controls.Add(Me.txtChannel6_Low_Zone5)
        Me.gbEnvSP_CH6.Controls.Add(Me.txtChannel6_Low_Zone4)
        Me.gbEnvSP_CH6.Controls.Add(Me.txtChannel6_Low_Zone3)
        Me.gbEnvSP_CH6.Controls.Add(Me.txtChannel6_Low_Zone2)
        Me.gbEnvSP_CH6.Controls.Add(Me.txtChannel6_Low_Zone1)
        Me.gbEnvSP_CH6.Controls.Add(Me.Label50)
        Me.gbEnvSP_CH6.Controls.Add(Me.txtChannel6_High_Zone5)
        Me.gbEnvSP_CH6.Controls.Add(Me.txtChannel6_High_Zone4)
        Me.gbEnvSP_CH6.Controls.Add(Me.txtChannel6_High_Zone3)
        Me.gbEnvSP_CH6.Controls.Add(Me.txtChannel6_High_Zone2)
        Me.gbEnvSP_CH6.Controls.Add(Me.txtChannel6_High_Zone1)
        Me.gbEnvSP_CH6.Controls.Add(Me.Label51)
        Me.gbEnvSP_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEnvSP_CH6.Location = New System.Drawing.Point(16, 89)
        Me.gbEnvSP_CH6.Name = "gbEnvSP_CH6"
        Me.gbEnvSP_CH6.Size = New System.Drawing.Size(723, 73)
        Me.gbEnvSP_CH6.TabIndex = 61
        Me.gbEnvSP_CH6.TabStop = False
        '
        'txtChannel6_Low_Zone5
        '
        Me.txtChannel6_Low_Zone5.Enabled = False
        Me.txtChannel6_Low_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel6_Low_Zone5.Location = New System.Drawing.Point(625, 43)
        Me.txtChannel6_Low_Zone5.Name = "txtChannel6_Low_Zone5"
        Me.txtChannel6_Low_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel6_Low_Zone5.TabIndex = 15
        Me.txtChannel6_Low_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel6_Low_Zone4
        '
        Me.txtChannel6_Low_Zone4.Enabled = False
        Me.txtChannel6_Low_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel6_Low_Zone4.Location = New System.Drawing.Point(510, 43)
        Me.txtChannel6_Low_Zone4.Name = "txtChannel6_Low_Zone4"
        Me.txtChannel6_Low_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel6_Low_Zone4.TabIndex = 14
        Me.txtChannel6_Low_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel6_Low_Zone3
        '
        Me.txtChannel6_Low_Zone3.Enabled = False
        Me.txtChannel6_Low_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel6_Low_Zone3.Location = New System.Drawing.Point(395, 43)
        Me.txtChannel6_Low_Zone3.Name = "txtChannel6_Low_Zone3"
        Me.txtChannel6_Low_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel6_Low_Zone3.TabIndex = 13
        Me.txtChannel6_Low_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel6_Low_Zone2
        '
        Me.txtChannel6_Low_Zone2.Enabled = False
        Me.txtChannel6_Low_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel6_Low_Zone2.Location = New System.Drawing.Point(280, 43)
        Me.txtChannel6_Low_Zone2.Name = "txtChannel6_Low_Zone2"
        Me.txtChannel6_Low_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel6_Low_Zone2.TabIndex = 12
        Me.txtChannel6_Low_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel6_Low_Zone1
        '
        Me.txtChannel6_Low_Zone1.Enabled = False
        Me.txtChannel6_Low_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel6_Low_Zone1.Location = New System.Drawing.Point(165, 43)
        Me.txtChannel6_Low_Zone1.Name = "txtChannel6_Low_Zone1"
        Me.txtChannel6_Low_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel6_Low_Zone1.TabIndex = 11
        Me.txtChannel6_Low_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(17, 47)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(142, 17)
        Me.Label50.TabIndex = 10
        Me.Label50.Text = "Channel 6 Low %:"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtChannel6_High_Zone5
        '
        Me.txtChannel6_High_Zone5.Enabled = False
        Me.txtChannel6_High_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel6_High_Zone5.Location = New System.Drawing.Point(625, 14)
        Me.txtChannel6_High_Zone5.Name = "txtChannel6_High_Zone5"
        Me.txtChannel6_High_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel6_High_Zone5.TabIndex = 9
        Me.txtChannel6_High_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel6_High_Zone4
        '
        Me.txtChannel6_High_Zone4.Enabled = False
        Me.txtChannel6_High_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel6_High_Zone4.Location = New System.Drawing.Point(510, 14)
        Me.txtChannel6_High_Zone4.Name = "txtChannel6_High_Zone4"
        Me.txtChannel6_High_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel6_High_Zone4.TabIndex = 7
        Me.txtChannel6_High_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel6_High_Zone3
        '
        Me.txtChannel6_High_Zone3.Enabled = False
        Me.txtChannel6_High_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel6_High_Zone3.Location = New System.Drawing.Point(395, 14)
        Me.txtChannel6_High_Zone3.Name = "txtChannel6_High_Zone3"
        Me.txtChannel6_High_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel6_High_Zone3.TabIndex = 5
        Me.txtChannel6_High_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel6_High_Zone2
        '
        Me.txtChannel6_High_Zone2.Enabled = False
        Me.txtChannel6_High_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel6_High_Zone2.Location = New System.Drawing.Point(280, 14)
        Me.txtChannel6_High_Zone2.Name = "txtChannel6_High_Zone2"
        Me.txtChannel6_High_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel6_High_Zone2.TabIndex = 3
        Me.txtChannel6_High_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel6_High_Zone1
        '
        Me.txtChannel6_High_Zone1.Enabled = False
        Me.txtChannel6_High_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel6_High_Zone1.Location = New System.Drawing.Point(165, 14)
        Me.txtChannel6_High_Zone1.Name = "txtChannel6_High_Zone1"
        Me.txtChannel6_High_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel6_High_Zone1.TabIndex = 1
        Me.txtChannel6_High_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(17, 17)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(142, 17)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "Channel 6 High %:"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbEnvSP_CH7
        '
        Me.gbEnvSP_CH7.Controls.Add(Me.txtChannel7_Low_Zone5)
        Me.gbEnvSP_CH7.Controls.Add(Me.txtChannel7_Low_Zone4)
        Me.gbEnvSP_CH7.Controls.Add(Me.txtChannel7_Low_Zone3)
        Me.gbEnvSP_CH7.Controls.Add(Me.txtChannel7_Low_Zone2)
        Me.gbEnvSP_CH7.Controls.Add(Me.txtChannel7_Low_Zone1)
        Me.gbEnvSP_CH7.Controls.Add(Me.Label52)
        Me.gbEnvSP_CH7.Controls.Add(Me.txtChannel7_High_Zone5)
        Me.gbEnvSP_CH7.Controls.Add(Me.txtChannel7_High_Zone4)
        Me.gbEnvSP_CH7.Controls.Add(Me.txtChannel7_High_Zone3)
        Me.gbEnvSP_CH7.Controls.Add(Me.txtChannel7_High_Zone2)
        Me.gbEnvSP_CH7.Controls.Add(Me.txtChannel7_High_Zone1)
        Me.gbEnvSP_CH7.Controls.Add(Me.Label53)
        Me.gbEnvSP_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEnvSP_CH7.Location = New System.Drawing.Point(16, 160)
        Me.gbEnvSP_CH7.Name = "gbEnvSP_CH7"
        Me.gbEnvSP_CH7.Size = New System.Drawing.Size(723, 73)
        Me.gbEnvSP_CH7.TabIndex = 62
        Me.gbEnvSP_CH7.TabStop = False
        '
        'txtChannel7_Low_Zone5
        '
        Me.txtChannel7_Low_Zone5.Enabled = False
        Me.txtChannel7_Low_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel7_Low_Zone5.Location = New System.Drawing.Point(625, 43)
        Me.txtChannel7_Low_Zone5.Name = "txtChannel7_Low_Zone5"
        Me.txtChannel7_Low_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel7_Low_Zone5.TabIndex = 15
        Me.txtChannel7_Low_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel7_Low_Zone4
        '
        Me.txtChannel7_Low_Zone4.Enabled = False
        Me.txtChannel7_Low_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel7_Low_Zone4.Location = New System.Drawing.Point(510, 43)
        Me.txtChannel7_Low_Zone4.Name = "txtChannel7_Low_Zone4"
        Me.txtChannel7_Low_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel7_Low_Zone4.TabIndex = 14
        Me.txtChannel7_Low_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel7_Low_Zone3
        '
        Me.txtChannel7_Low_Zone3.Enabled = False
        Me.txtChannel7_Low_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel7_Low_Zone3.Location = New System.Drawing.Point(395, 43)
        Me.txtChannel7_Low_Zone3.Name = "txtChannel7_Low_Zone3"
        Me.txtChannel7_Low_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel7_Low_Zone3.TabIndex = 13
        Me.txtChannel7_Low_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel7_Low_Zone2
        '
        Me.txtChannel7_Low_Zone2.Enabled = False
        Me.txtChannel7_Low_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel7_Low_Zone2.Location = New System.Drawing.Point(280, 43)
        Me.txtChannel7_Low_Zone2.Name = "txtChannel7_Low_Zone2"
        Me.txtChannel7_Low_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel7_Low_Zone2.TabIndex = 12
        Me.txtChannel7_Low_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel7_Low_Zone1
        '
        Me.txtChannel7_Low_Zone1.Enabled = False
        Me.txtChannel7_Low_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel7_Low_Zone1.Location = New System.Drawing.Point(165, 43)
        Me.txtChannel7_Low_Zone1.Name = "txtChannel7_Low_Zone1"
        Me.txtChannel7_Low_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel7_Low_Zone1.TabIndex = 11
        Me.txtChannel7_Low_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(17, 47)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(142, 17)
        Me.Label52.TabIndex = 10
        Me.Label52.Text = "Channel 7 Low %:"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtChannel7_High_Zone5
        '
        Me.txtChannel7_High_Zone5.Enabled = False
        Me.txtChannel7_High_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel7_High_Zone5.Location = New System.Drawing.Point(625, 14)
        Me.txtChannel7_High_Zone5.Name = "txtChannel7_High_Zone5"
        Me.txtChannel7_High_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel7_High_Zone5.TabIndex = 9
        Me.txtChannel7_High_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel7_High_Zone4
        '
        Me.txtChannel7_High_Zone4.Enabled = False
        Me.txtChannel7_High_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel7_High_Zone4.Location = New System.Drawing.Point(510, 14)
        Me.txtChannel7_High_Zone4.Name = "txtChannel7_High_Zone4"
        Me.txtChannel7_High_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel7_High_Zone4.TabIndex = 7
        Me.txtChannel7_High_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel7_High_Zone3
        '
        Me.txtChannel7_High_Zone3.Enabled = False
        Me.txtChannel7_High_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel7_High_Zone3.Location = New System.Drawing.Point(395, 14)
        Me.txtChannel7_High_Zone3.Name = "txtChannel7_High_Zone3"
        Me.txtChannel7_High_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel7_High_Zone3.TabIndex = 5
        Me.txtChannel7_High_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel7_High_Zone2
        '
        Me.txtChannel7_High_Zone2.Enabled = False
        Me.txtChannel7_High_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel7_High_Zone2.Location = New System.Drawing.Point(280, 14)
        Me.txtChannel7_High_Zone2.Name = "txtChannel7_High_Zone2"
        Me.txtChannel7_High_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel7_High_Zone2.TabIndex = 3
        Me.txtChannel7_High_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel7_High_Zone1
        '
        Me.txtChannel7_High_Zone1.Enabled = False
        Me.txtChannel7_High_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel7_High_Zone1.Location = New System.Drawing.Point(165, 14)
        Me.txtChannel7_High_Zone1.Name = "txtChannel7_High_Zone1"
        Me.txtChannel7_High_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel7_High_Zone1.TabIndex = 1
        Me.txtChannel7_High_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(17, 17)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(142, 17)
        Me.Label53.TabIndex = 0
        Me.Label53.Text = "Channel 7 High %:"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbEnvSP_CH8
        '
        Me.gbEnvSP_CH8.Controls.Add(Me.txtChannel8_Low_Zone5)
        Me.gbEnvSP_CH8.Controls.Add(Me.txtChannel8_Low_Zone4)
        Me.gbEnvSP_CH8.Controls.Add(Me.txtChannel8_Low_Zone3)
        Me.gbEnvSP_CH8.Controls.Add(Me.txtChannel8_Low_Zone2)
        Me.gbEnvSP_CH8.Controls.Add(Me.txtChannel8_Low_Zone1)
        Me.gbEnvSP_CH8.Controls.Add(Me.Label54)
        Me.gbEnvSP_CH8.Controls.Add(Me.txtChannel8_High_Zone5)
        Me.gbEnvSP_CH8.Controls.Add(Me.txtChannel8_High_Zone4)
        Me.gbEnvSP_CH8.Controls.Add(Me.txtChannel8_High_Zone3)
        Me.gbEnvSP_CH8.Controls.Add(Me.txtChannel8_High_Zone2)
        Me.gbEnvSP_CH8.Controls.Add(Me.txtChannel8_High_Zone1)
        Me.gbEnvSP_CH8.Controls.Add(Me.Label55)
        Me.gbEnvSP_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEnvSP_CH8.Location = New System.Drawing.Point(16, 230)
        Me.gbEnvSP_CH8.Name = "gbEnvSP_CH8"
        Me.gbEnvSP_CH8.Size = New System.Drawing.Size(723, 73)
        Me.gbEnvSP_CH8.TabIndex = 63
        Me.gbEnvSP_CH8.TabStop = False
        '
        'txtChannel8_Low_Zone5
        '
        Me.txtChannel8_Low_Zone5.Enabled = False
        Me.txtChannel8_Low_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel8_Low_Zone5.Location = New System.Drawing.Point(625, 43)
        Me.txtChannel8_Low_Zone5.Name = "txtChannel8_Low_Zone5"
        Me.txtChannel8_Low_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel8_Low_Zone5.TabIndex = 15
        Me.txtChannel8_Low_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel8_Low_Zone4
        '
        Me.txtChannel8_Low_Zone4.Enabled = False
        Me.txtChannel8_Low_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel8_Low_Zone4.Location = New System.Drawing.Point(510, 43)
        Me.txtChannel8_Low_Zone4.Name = "txtChannel8_Low_Zone4"
        Me.txtChannel8_Low_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel8_Low_Zone4.TabIndex = 14
        Me.txtChannel8_Low_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel8_Low_Zone3
        '
        Me.txtChannel8_Low_Zone3.Enabled = False
        Me.txtChannel8_Low_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel8_Low_Zone3.Location = New System.Drawing.Point(395, 43)
        Me.txtChannel8_Low_Zone3.Name = "txtChannel8_Low_Zone3"
        Me.txtChannel8_Low_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel8_Low_Zone3.TabIndex = 13
        Me.txtChannel8_Low_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel8_Low_Zone2
        '
        Me.txtChannel8_Low_Zone2.Enabled = False
        Me.txtChannel8_Low_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel8_Low_Zone2.Location = New System.Drawing.Point(280, 43)
        Me.txtChannel8_Low_Zone2.Name = "txtChannel8_Low_Zone2"
        Me.txtChannel8_Low_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel8_Low_Zone2.TabIndex = 12
        Me.txtChannel8_Low_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel8_Low_Zone1
        '
        Me.txtChannel8_Low_Zone1.Enabled = False
        Me.txtChannel8_Low_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel8_Low_Zone1.Location = New System.Drawing.Point(165, 43)
        Me.txtChannel8_Low_Zone1.Name = "txtChannel8_Low_Zone1"
        Me.txtChannel8_Low_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel8_Low_Zone1.TabIndex = 11
        Me.txtChannel8_Low_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(17, 47)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(142, 17)
        Me.Label54.TabIndex = 10
        Me.Label54.Text = "Channel 8 Low %:"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtChannel8_High_Zone5
        '
        Me.txtChannel8_High_Zone5.Enabled = False
        Me.txtChannel8_High_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel8_High_Zone5.Location = New System.Drawing.Point(625, 14)
        Me.txtChannel8_High_Zone5.Name = "txtChannel8_High_Zone5"
        Me.txtChannel8_High_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel8_High_Zone5.TabIndex = 9
        Me.txtChannel8_High_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel8_High_Zone4
        '
        Me.txtChannel8_High_Zone4.Enabled = False
        Me.txtChannel8_High_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel8_High_Zone4.Location = New System.Drawing.Point(510, 14)
        Me.txtChannel8_High_Zone4.Name = "txtChannel8_High_Zone4"
        Me.txtChannel8_High_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel8_High_Zone4.TabIndex = 7
        Me.txtChannel8_High_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel8_High_Zone3
        '
        Me.txtChannel8_High_Zone3.Enabled = False
        Me.txtChannel8_High_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel8_High_Zone3.Location = New System.Drawing.Point(395, 14)
        Me.txtChannel8_High_Zone3.Name = "txtChannel8_High_Zone3"
        Me.txtChannel8_High_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel8_High_Zone3.TabIndex = 5
        Me.txtChannel8_High_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel8_High_Zone2
        '
        Me.txtChannel8_High_Zone2.Enabled = False
        Me.txtChannel8_High_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel8_High_Zone2.Location = New System.Drawing.Point(280, 14)
        Me.txtChannel8_High_Zone2.Name = "txtChannel8_High_Zone2"
        Me.txtChannel8_High_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel8_High_Zone2.TabIndex = 3
        Me.txtChannel8_High_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel8_High_Zone1
        '
        Me.txtChannel8_High_Zone1.Enabled = False
        Me.txtChannel8_High_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel8_High_Zone1.Location = New System.Drawing.Point(165, 14)
        Me.txtChannel8_High_Zone1.Name = "txtChannel8_High_Zone1"
        Me.txtChannel8_High_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel8_High_Zone1.TabIndex = 1
        Me.txtChannel8_High_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(17, 17)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(142, 17)
        Me.Label55.TabIndex = 0
        Me.Label55.Text = "Channel 8 High %:"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'gbEnvSP_CH9
        '
        Me.gbEnvSP_CH9.Controls.Add(Me.txtChannel9_Low_Zone5)
        Me.gbEnvSP_CH9.Controls.Add(Me.txtChannel9_Low_Zone4)
        Me.gbEnvSP_CH9.Controls.Add(Me.txtChannel9_Low_Zone3)
        Me.gbEnvSP_CH9.Controls.Add(Me.txtChannel9_Low_Zone2)
        Me.gbEnvSP_CH9.Controls.Add(Me.txtChannel9_Low_Zone1)
        Me.gbEnvSP_CH9.Controls.Add(Me.Label56)
        Me.gbEnvSP_CH9.Controls.Add(Me.txtChannel9_High_Zone5)
        Me.gbEnvSP_CH9.Controls.Add(Me.txtChannel9_High_Zone4)
        Me.gbEnvSP_CH9.Controls.Add(Me.txtChannel9_High_Zone3)
        Me.gbEnvSP_CH9.Controls.Add(Me.txtChannel9_High_Zone2)
        Me.gbEnvSP_CH9.Controls.Add(Me.txtChannel9_High_Zone1)
        Me.gbEnvSP_CH9.Controls.Add(Me.Label57)
        Me.gbEnvSP_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbEnvSP_CH9.Location = New System.Drawing.Point(16, 301)
        Me.gbEnvSP_CH9.Name = "gbEnvSP_CH9"
        Me.gbEnvSP_CH9.Size = New System.Drawing.Size(723, 73)
        Me.gbEnvSP_CH9.TabIndex = 64
        Me.gbEnvSP_CH9.TabStop = False
        '
        'txtChannel9_Low_Zone5
        '
        Me.txtChannel9_Low_Zone5.Enabled = False
        Me.txtChannel9_Low_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel9_Low_Zone5.Location = New System.Drawing.Point(625, 43)
        Me.txtChannel9_Low_Zone5.Name = "txtChannel9_Low_Zone5"
        Me.txtChannel9_Low_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel9_Low_Zone5.TabIndex = 15
        Me.txtChannel9_Low_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel9_Low_Zone4
        '
        Me.txtChannel9_Low_Zone4.Enabled = False
        Me.txtChannel9_Low_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel9_Low_Zone4.Location = New System.Drawing.Point(510, 43)
        Me.txtChannel9_Low_Zone4.Name = "txtChannel9_Low_Zone4"
        Me.txtChannel9_Low_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel9_Low_Zone4.TabIndex = 14
        Me.txtChannel9_Low_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel9_Low_Zone3
        '
        Me.txtChannel9_Low_Zone3.Enabled = False
        Me.txtChannel9_Low_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel9_Low_Zone3.Location = New System.Drawing.Point(395, 43)
        Me.txtChannel9_Low_Zone3.Name = "txtChannel9_Low_Zone3"
        Me.txtChannel9_Low_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel9_Low_Zone3.TabIndex = 13
        Me.txtChannel9_Low_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel9_Low_Zone2
        '
        Me.txtChannel9_Low_Zone2.Enabled = False
        Me.txtChannel9_Low_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel9_Low_Zone2.Location = New System.Drawing.Point(280, 43)
        Me.txtChannel9_Low_Zone2.Name = "txtChannel9_Low_Zone2"
        Me.txtChannel9_Low_Zone2.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel9_Low_Zone2.TabIndex = 12
        Me.txtChannel9_Low_Zone2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel9_Low_Zone1
        '
        Me.txtChannel9_Low_Zone1.Enabled = False
        Me.txtChannel9_Low_Zone1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel9_Low_Zone1.Location = New System.Drawing.Point(165, 43)
        Me.txtChannel9_Low_Zone1.Name = "txtChannel9_Low_Zone1"
        Me.txtChannel9_Low_Zone1.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel9_Low_Zone1.TabIndex = 11
        Me.txtChannel9_Low_Zone1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(17, 47)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(142, 17)
        Me.Label56.TabIndex = 10
        Me.Label56.Text = "Channel 9 Low %:"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtChannel9_High_Zone5
        '
        Me.txtChannel9_High_Zone5.Enabled = False
        Me.txtChannel9_High_Zone5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel9_High_Zone5.Location = New System.Drawing.Point(625, 14)
        Me.txtChannel9_High_Zone5.Name = "txtChannel9_High_Zone5"
        Me.txtChannel9_High_Zone5.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel9_High_Zone5.TabIndex = 9
        Me.txtChannel9_High_Zone5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel9_High_Zone4
        '
        Me.txtChannel9_High_Zone4.Enabled = False
        Me.txtChannel9_High_Zone4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel9_High_Zone4.Location = New System.Drawing.Point(510, 14)
        Me.txtChannel9_High_Zone4.Name = "txtChannel9_High_Zone4"
        Me.txtChannel9_High_Zone4.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel9_High_Zone4.TabIndex = 7
        Me.txtChannel9_High_Zone4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel9_High_Zone3
        '
        Me.txtChannel9_High_Zone3.Enabled = False
        Me.txtChannel9_High_Zone3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel9_High_Zone3.Location = New System.Drawing.Point(395, 14)
        Me.txtChannel9_High_Zone3.Name = "txtChannel9_High_Zone3"
        Me.txtChannel9_High_Zone3.Size = New System.Drawing.Size(80, 26)
        Me.txtChannel9_High_Zone3.TabIndex = 5
        Me.txtChannel9_High_Zone3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtChannel9_High_Zone2
        '
        Me.txtChannel9_High_Zone2.Enabled = False
        Me.txtChannel9_High_Zone2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtChannel9_High_Zone2.Location = New System.Drawing.Point(280, 14)
    End Sub

End Class
