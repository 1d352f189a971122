Partial Class Setpoints
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.txtRevS_RF = New System.Windows.Forms.TextBox()
        Me.txtRevS_LF = New System.Windows.Forms.TextBox()
        Me.txtRevS_RR = New System.Windows.Forms.TextBox()
        Me.txtRevS_LR = New System.Windows.Forms.TextBox()
        Me.txtRevS_Total = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.txtRevT_RF = New System.Windows.Forms.TextBox()
        Me.txtRevT_LF = New System.Windows.Forms.TextBox()
        Me.txtRevT_RR = New System.Windows.Forms.TextBox()
        Me.txtRevT_LR = New System.Windows.Forms.TextBox()
        Me.txtRevT_Total = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.txtLowP_RF = New System.Windows.Forms.TextBox()
        Me.txtLowP_LF = New System.Windows.Forms.TextBox()
        Me.txtLowP_RR = New System.Windows.Forms.TextBox()
        Me.txtLowP_LR = New System.Windows.Forms.TextBox()
        Me.txtLowP_Total = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.txtHighP_RF = New System.Windows.Forms.TextBox()
        Me.txtHighP_LF = New System.Windows.Forms.TextBox()
        Me.txtHighP_RR = New System.Windows.Forms.TextBox()
        Me.txtHighP_LR = New System.Windows.Forms.TextBox()
        Me.txtHighP_Total = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtLS_RF = New System.Windows.Forms.TextBox()
        Me.txtLS_LF = New System.Windows.Forms.TextBox()
        Me.txtLS_RR = New System.Windows.Forms.TextBox()
        Me.txtLS_LR = New System.Windows.Forms.TextBox()
        Me.txtLS_Total = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtBench_RF = New System.Windows.Forms.TextBox()
        Me.txtBench_LF = New System.Windows.Forms.TextBox()
        Me.txtBench_RR = New System.Windows.Forms.TextBox()
        Me.txtBench_LR = New System.Windows.Forms.TextBox()
        Me.txtBench_Total = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtPeak_RF = New System.Windows.Forms.TextBox()
        Me.txtPeak_LF = New System.Windows.Forms.TextBox()
        Me.txtPeak_RR = New System.Windows.Forms.TextBox()
        Me.txtPeak_LR = New System.Windows.Forms.TextBox()
        Me.txtPeak_Total = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtHS_RF = New System.Windows.Forms.TextBox()
        Me.txtHS_LF = New System.Windows.Forms.TextBox()
        Me.txtHS_RR = New System.Windows.Forms.TextBox()
        Me.txtHS_LR = New System.Windows.Forms.TextBox()
        Me.txtHS_Total = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblRF = New System.Windows.Forms.Label()
        Me.lblLF = New System.Windows.Forms.Label()
        Me.lblRR = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblLR = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.TBCNTRL_Setpoints = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.txtChannel0_Low_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel0_Low_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel0_Low_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel0_Low_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel0_Low_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtChannel0_High_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel0_High_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel0_High_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel0_High_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel0_High_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.txtChannel1_Low_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel1_Low_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel1_Low_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel1_Low_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel1_Low_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtChannel1_High_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel1_High_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel1_High_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel1_High_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel1_High_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.txtChannel2_Low_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel2_Low_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel2_Low_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel2_Low_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel2_Low_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtChannel2_High_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel2_High_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel2_High_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel2_High_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel2_High_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.txtChannel3_Low_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel3_Low_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel3_Low_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel3_Low_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel3_Low_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtChannel3_High_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel3_High_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel3_High_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel3_High_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel3_High_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.txtChannel4_Low_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel4_Low_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel4_Low_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel4_Low_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel4_Low_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtChannel4_High_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel4_High_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel4_High_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel4_High_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel4_High_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblZone5End = New System.Windows.Forms.Label()
        Me.lblZone1Start = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtStopDeg_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtStopDeg_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtStopDeg_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtStopDeg_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.txtHS_CH9 = New System.Windows.Forms.TextBox()
        Me.txtHS_CH8 = New System.Windows.Forms.TextBox()
        Me.txtHS_CH7 = New System.Windows.Forms.TextBox()
        Me.txtHS_CH6 = New System.Windows.Forms.TextBox()
        Me.txtHS_CH5 = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.txtPeak_CH9 = New System.Windows.Forms.TextBox()
        Me.txtPeak_CH8 = New System.Windows.Forms.TextBox()
        Me.txtPeak_CH7 = New System.Windows.Forms.TextBox()
        Me.txtPeak_CH6 = New System.Windows.Forms.TextBox()
        Me.txtPeak_CH5 = New System.Windows.Forms.TextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.txtRevS_CH9 = New System.Windows.Forms.TextBox()
        Me.txtRevS_CH8 = New System.Windows.Forms.TextBox()
        Me.txtRevS_CH7 = New System.Windows.Forms.TextBox()
        Me.txtRevS_CH6 = New System.Windows.Forms.TextBox()
        Me.txtRevS_CH5 = New System.Windows.Forms.TextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.lblCH9 = New System.Windows.Forms.Label()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.txtBench_CH9 = New System.Windows.Forms.TextBox()
        Me.txtBench_CH8 = New System.Windows.Forms.TextBox()
        Me.txtBench_CH7 = New System.Windows.Forms.TextBox()
        Me.txtBench_CH6 = New System.Windows.Forms.TextBox()
        Me.txtBench_CH5 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.lblCH8 = New System.Windows.Forms.Label()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.txtRevT_CH9 = New System.Windows.Forms.TextBox()
        Me.txtRevT_CH8 = New System.Windows.Forms.TextBox()
        Me.txtRevT_CH7 = New System.Windows.Forms.TextBox()
        Me.txtRevT_CH6 = New System.Windows.Forms.TextBox()
        Me.txtRevT_CH5 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.lblCH7 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.txtLS_CH9 = New System.Windows.Forms.TextBox()
        Me.txtLS_CH8 = New System.Windows.Forms.TextBox()
        Me.txtLS_CH7 = New System.Windows.Forms.TextBox()
        Me.txtLS_CH6 = New System.Windows.Forms.TextBox()
        Me.txtLS_CH5 = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.lblCH5 = New System.Windows.Forms.Label()
        Me.lblCH6 = New System.Windows.Forms.Label()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.txtLowP_CH9 = New System.Windows.Forms.TextBox()
        Me.txtLowP_CH8 = New System.Windows.Forms.TextBox()
        Me.txtLowP_CH7 = New System.Windows.Forms.TextBox()
        Me.txtLowP_CH6 = New System.Windows.Forms.TextBox()
        Me.txtLowP_CH5 = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.txtHighP_CH9 = New System.Windows.Forms.TextBox()
        Me.txtHighP_CH8 = New System.Windows.Forms.TextBox()
        Me.txtHighP_CH7 = New System.Windows.Forms.TextBox()
        Me.txtHighP_CH6 = New System.Windows.Forms.TextBox()
        Me.txtHighP_CH5 = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.txtChannel5_Low_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel5_Low_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel5_Low_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel5_Low_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel5_Low_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.txtChannel5_High_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel5_High_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel5_High_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel5_High_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel5_High_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.txtChannel6_Low_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel6_Low_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel6_Low_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel6_Low_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel6_Low_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtChannel6_High_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel6_High_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel6_High_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel6_High_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel6_High_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.txtChannel7_Low_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel7_Low_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel7_Low_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel7_Low_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel7_Low_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.txtChannel7_High_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel7_High_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel7_High_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel7_High_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel7_High_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.txtChannel8_Low_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel8_Low_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel8_Low_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel8_Low_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel8_Low_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtChannel8_High_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel8_High_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel8_High_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel8_High_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel8_High_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.txtChannel9_Low_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel9_Low_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel9_Low_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel9_Low_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel9_Low_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtChannel9_High_Zone5 = New System.Windows.Forms.TextBox()
        Me.txtChannel9_High_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtChannel9_High_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtChannel9_High_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtChannel9_High_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Panel33 = New System.Windows.Forms.Panel()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.Panel35 = New System.Windows.Forms.Panel()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.Panel37 = New System.Windows.Forms.Panel()
        Me.Panel38 = New System.Windows.Forms.Panel()
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Panel40 = New System.Windows.Forms.Panel()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtStopDeg_Inner_Zone4 = New System.Windows.Forms.TextBox()
        Me.txtStopDeg_Inner_Zone3 = New System.Windows.Forms.TextBox()
        Me.txtStopDeg_Inner_Zone2 = New System.Windows.Forms.TextBox()
        Me.txtStopDeg_Inner_Zone1 = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.lblAutoSetMessage1 = New System.Windows.Forms.Label()
        Me.lblAutoSetMessage2 = New System.Windows.Forms.Label()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TBCNTRL_Setpoints.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.txtRevS_RF)
        Me.GroupBox9.Controls.Add(Me.txtRevS_LF)
        Me.GroupBox9.Controls.Add(Me.txtRevS_RR)
        Me.GroupBox9.Controls.Add(Me.txtRevS_LR)
        Me.GroupBox9.Controls.Add(Me.txtRevS_Total)
        Me.GroupBox9.Controls.Add(Me.Label13)
        Me.GroupBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox9.Location = New System.Drawing.Point(16, 395)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox9.TabIndex = 42
        Me.GroupBox9.TabStop = False
        '
        'txtRevS_RF
        '
        Me.txtRevS_RF.Enabled = False
        Me.txtRevS_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevS_RF.Location = New System.Drawing.Point(625, 14)
        Me.txtRevS_RF.Name = "txtRevS_RF"
        Me.txtRevS_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtRevS_RF.TabIndex = 9
        Me.txtRevS_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevS_LF
        '
        Me.txtRevS_LF.Enabled = False
        Me.txtRevS_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevS_LF.Location = New System.Drawing.Point(510, 14)
        Me.txtRevS_LF.Name = "txtRevS_LF"
        Me.txtRevS_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtRevS_LF.TabIndex = 7
        Me.txtRevS_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevS_RR
        '
        Me.txtRevS_RR.Enabled = False
        Me.txtRevS_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevS_RR.Location = New System.Drawing.Point(395, 14)
        Me.txtRevS_RR.Name = "txtRevS_RR"
        Me.txtRevS_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtRevS_RR.TabIndex = 5
        Me.txtRevS_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevS_LR
        '
        Me.txtRevS_LR.Enabled = False
        Me.txtRevS_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevS_LR.Location = New System.Drawing.Point(280, 14)
        Me.txtRevS_LR.Name = "txtRevS_LR"
        Me.txtRevS_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtRevS_LR.TabIndex = 3
        Me.txtRevS_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevS_Total
        '
        Me.txtRevS_Total.Enabled = False
        Me.txtRevS_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevS_Total.Location = New System.Drawing.Point(165, 14)
        Me.txtRevS_Total.Name = "txtRevS_Total"
        Me.txtRevS_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtRevS_Total.TabIndex = 1
        Me.txtRevS_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(1, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(160, 26)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Reverse Setpoint:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.UseCompatibleTextRendering = True
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.txtRevT_RF)
        Me.GroupBox8.Controls.Add(Me.txtRevT_LF)
        Me.GroupBox8.Controls.Add(Me.txtRevT_RR)
        Me.GroupBox8.Controls.Add(Me.txtRevT_LR)
        Me.GroupBox8.Controls.Add(Me.txtRevT_Total)
        Me.GroupBox8.Controls.Add(Me.Label12)
        Me.GroupBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox8.Location = New System.Drawing.Point(16, 343)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox8.TabIndex = 41
        Me.GroupBox8.TabStop = False
        '
        'txtRevT_RF
        '
        Me.txtRevT_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevT_RF.Location = New System.Drawing.Point(625, 14)
        Me.txtRevT_RF.Name = "txtRevT_RF"
        Me.txtRevT_RF.ReadOnly = True
        Me.txtRevT_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtRevT_RF.TabIndex = 9
        Me.txtRevT_RF.TabStop = False
        Me.txtRevT_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevT_LF
        '
        Me.txtRevT_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevT_LF.Location = New System.Drawing.Point(510, 14)
        Me.txtRevT_LF.Name = "txtRevT_LF"
        Me.txtRevT_LF.ReadOnly = True
        Me.txtRevT_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtRevT_LF.TabIndex = 7
        Me.txtRevT_LF.TabStop = False
        Me.txtRevT_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevT_RR
        '
        Me.txtRevT_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevT_RR.Location = New System.Drawing.Point(395, 14)
        Me.txtRevT_RR.Name = "txtRevT_RR"
        Me.txtRevT_RR.ReadOnly = True
        Me.txtRevT_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtRevT_RR.TabIndex = 5
        Me.txtRevT_RR.TabStop = False
        Me.txtRevT_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevT_LR
        '
        Me.txtRevT_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevT_LR.Location = New System.Drawing.Point(280, 14)
        Me.txtRevT_LR.Name = "txtRevT_LR"
        Me.txtRevT_LR.ReadOnly = True
        Me.txtRevT_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtRevT_LR.TabIndex = 3
        Me.txtRevT_LR.TabStop = False
        Me.txtRevT_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevT_Total
        '
        Me.txtRevT_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevT_Total.Location = New System.Drawing.Point(165, 14)
        Me.txtRevT_Total.Name = "txtRevT_Total"
        Me.txtRevT_Total.ReadOnly = True
        Me.txtRevT_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtRevT_Total.TabIndex = 1
        Me.txtRevT_Total.TabStop = False
        Me.txtRevT_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(1, 14)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(160, 26)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "Reverse Tonnage:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.UseCompatibleTextRendering = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.txtLowP_RF)
        Me.GroupBox7.Controls.Add(Me.txtLowP_LF)
        Me.GroupBox7.Controls.Add(Me.txtLowP_RR)
        Me.GroupBox7.Controls.Add(Me.txtLowP_LR)
        Me.GroupBox7.Controls.Add(Me.txtLowP_Total)
        Me.GroupBox7.Controls.Add(Me.Label11)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(16, 293)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox7.TabIndex = 40
        Me.GroupBox7.TabStop = False
        '
        'txtLowP_RF
        '
        Me.txtLowP_RF.BackColor = System.Drawing.SystemColors.Window
        Me.txtLowP_RF.Enabled = False
        Me.txtLowP_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowP_RF.Location = New System.Drawing.Point(625, 14)
        Me.txtLowP_RF.Name = "txtLowP_RF"
        Me.txtLowP_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtLowP_RF.TabIndex = 9
        Me.txtLowP_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowP_LF
        '
        Me.txtLowP_LF.BackColor = System.Drawing.SystemColors.Window
        Me.txtLowP_LF.Enabled = False
        Me.txtLowP_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowP_LF.Location = New System.Drawing.Point(510, 14)
        Me.txtLowP_LF.Name = "txtLowP_LF"
        Me.txtLowP_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtLowP_LF.TabIndex = 7
        Me.txtLowP_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowP_RR
        '
        Me.txtLowP_RR.BackColor = System.Drawing.SystemColors.Window
        Me.txtLowP_RR.Enabled = False
        Me.txtLowP_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowP_RR.Location = New System.Drawing.Point(395, 14)
        Me.txtLowP_RR.Name = "txtLowP_RR"
        Me.txtLowP_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtLowP_RR.TabIndex = 5
        Me.txtLowP_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowP_LR
        '
        Me.txtLowP_LR.BackColor = System.Drawing.SystemColors.Window
        Me.txtLowP_LR.Enabled = False
        Me.txtLowP_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowP_LR.Location = New System.Drawing.Point(280, 14)
        Me.txtLowP_LR.Name = "txtLowP_LR"
        Me.txtLowP_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtLowP_LR.TabIndex = 3
        Me.txtLowP_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowP_Total
        '
        Me.txtLowP_Total.BackColor = System.Drawing.SystemColors.Window
        Me.txtLowP_Total.Enabled = False
        Me.txtLowP_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowP_Total.Location = New System.Drawing.Point(165, 14)
        Me.txtLowP_Total.Name = "txtLowP_Total"
        Me.txtLowP_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtLowP_Total.TabIndex = 1
        Me.txtLowP_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1, 14)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(160, 26)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Low %:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.txtHighP_RF)
        Me.GroupBox6.Controls.Add(Me.txtHighP_LF)
        Me.GroupBox6.Controls.Add(Me.txtHighP_RR)
        Me.GroupBox6.Controls.Add(Me.txtHighP_LR)
        Me.GroupBox6.Controls.Add(Me.txtHighP_Total)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(16, 242)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox6.TabIndex = 39
        Me.GroupBox6.TabStop = False
        '
        'txtHighP_RF
        '
        Me.txtHighP_RF.BackColor = System.Drawing.SystemColors.Window
        Me.txtHighP_RF.Enabled = False
        Me.txtHighP_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighP_RF.Location = New System.Drawing.Point(625, 14)
        Me.txtHighP_RF.Name = "txtHighP_RF"
        Me.txtHighP_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtHighP_RF.TabIndex = 9
        Me.txtHighP_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighP_LF
        '
        Me.txtHighP_LF.BackColor = System.Drawing.SystemColors.Window
        Me.txtHighP_LF.Enabled = False
        Me.txtHighP_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighP_LF.Location = New System.Drawing.Point(510, 14)
        Me.txtHighP_LF.Name = "txtHighP_LF"
        Me.txtHighP_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtHighP_LF.TabIndex = 7
        Me.txtHighP_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighP_RR
        '
        Me.txtHighP_RR.BackColor = System.Drawing.SystemColors.Window
        Me.txtHighP_RR.Enabled = False
        Me.txtHighP_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighP_RR.Location = New System.Drawing.Point(395, 14)
        Me.txtHighP_RR.Name = "txtHighP_RR"
        Me.txtHighP_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtHighP_RR.TabIndex = 5
        Me.txtHighP_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighP_LR
        '
        Me.txtHighP_LR.BackColor = System.Drawing.SystemColors.Window
        Me.txtHighP_LR.Enabled = False
        Me.txtHighP_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighP_LR.Location = New System.Drawing.Point(280, 14)
        Me.txtHighP_LR.Name = "txtHighP_LR"
        Me.txtHighP_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtHighP_LR.TabIndex = 3
        Me.txtHighP_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighP_Total
        '
        Me.txtHighP_Total.BackColor = System.Drawing.SystemColors.Window
        Me.txtHighP_Total.Enabled = False
        Me.txtHighP_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighP_Total.Location = New System.Drawing.Point(165, 14)
        Me.txtHighP_Total.Name = "txtHighP_Total"
        Me.txtHighP_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtHighP_Total.TabIndex = 1
        Me.txtHighP_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(1, 14)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(160, 26)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "High %:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.txtLS_RF)
        Me.GroupBox4.Controls.Add(Me.txtLS_LF)
        Me.GroupBox4.Controls.Add(Me.txtLS_RR)
        Me.GroupBox4.Controls.Add(Me.txtLS_LR)
        Me.GroupBox4.Controls.Add(Me.txtLS_Total)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(16, 191)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox4.TabIndex = 38
        Me.GroupBox4.TabStop = False
        '
        'txtLS_RF
        '
        Me.txtLS_RF.Enabled = False
        Me.txtLS_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLS_RF.Location = New System.Drawing.Point(625, 14)
        Me.txtLS_RF.Name = "txtLS_RF"
        Me.txtLS_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtLS_RF.TabIndex = 9
        Me.txtLS_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLS_LF
        '
        Me.txtLS_LF.Enabled = False
        Me.txtLS_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLS_LF.Location = New System.Drawing.Point(510, 14)
        Me.txtLS_LF.Name = "txtLS_LF"
        Me.txtLS_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtLS_LF.TabIndex = 7
        Me.txtLS_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLS_RR
        '
        Me.txtLS_RR.Enabled = False
        Me.txtLS_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLS_RR.Location = New System.Drawing.Point(395, 14)
        Me.txtLS_RR.Name = "txtLS_RR"
        Me.txtLS_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtLS_RR.TabIndex = 5
        Me.txtLS_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLS_LR
        '
        Me.txtLS_LR.Enabled = False
        Me.txtLS_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLS_LR.Location = New System.Drawing.Point(280, 14)
        Me.txtLS_LR.Name = "txtLS_LR"
        Me.txtLS_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtLS_LR.TabIndex = 3
        Me.txtLS_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLS_Total
        '
        Me.txtLS_Total.Enabled = False
        Me.txtLS_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLS_Total.Location = New System.Drawing.Point(165, 14)
        Me.txtLS_Total.Name = "txtLS_Total"
        Me.txtLS_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtLS_Total.TabIndex = 1
        Me.txtLS_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(1, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(160, 26)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Low Setpoint:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtBench_RF)
        Me.GroupBox3.Controls.Add(Me.txtBench_LF)
        Me.GroupBox3.Controls.Add(Me.txtBench_RR)
        Me.GroupBox3.Controls.Add(Me.txtBench_LR)
        Me.GroupBox3.Controls.Add(Me.txtBench_Total)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(16, 140)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox3.TabIndex = 37
        Me.GroupBox3.TabStop = False
        '
        'txtBench_RF
        '
        Me.txtBench_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBench_RF.Location = New System.Drawing.Point(625, 14)
        Me.txtBench_RF.Name = "txtBench_RF"
        Me.txtBench_RF.ReadOnly = True
        Me.txtBench_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtBench_RF.TabIndex = 9
        Me.txtBench_RF.TabStop = False
        Me.txtBench_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBench_LF
        '
        Me.txtBench_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBench_LF.Location = New System.Drawing.Point(510, 14)
        Me.txtBench_LF.Name = "txtBench_LF"
        Me.txtBench_LF.ReadOnly = True
        Me.txtBench_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtBench_LF.TabIndex = 7
        Me.txtBench_LF.TabStop = False
        Me.txtBench_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBench_RR
        '
        Me.txtBench_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBench_RR.Location = New System.Drawing.Point(395, 14)
        Me.txtBench_RR.Name = "txtBench_RR"
        Me.txtBench_RR.ReadOnly = True
        Me.txtBench_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtBench_RR.TabIndex = 5
        Me.txtBench_RR.TabStop = False
        Me.txtBench_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBench_LR
        '
        Me.txtBench_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBench_LR.Location = New System.Drawing.Point(280, 14)
        Me.txtBench_LR.Name = "txtBench_LR"
        Me.txtBench_LR.ReadOnly = True
        Me.txtBench_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtBench_LR.TabIndex = 3
        Me.txtBench_LR.TabStop = False
        Me.txtBench_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBench_Total
        '
        Me.txtBench_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBench_Total.Location = New System.Drawing.Point(165, 14)
        Me.txtBench_Total.Name = "txtBench_Total"
        Me.txtBench_Total.ReadOnly = True
        Me.txtBench_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtBench_Total.TabIndex = 1
        Me.txtBench_Total.TabStop = False
        Me.txtBench_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(1, 14)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 26)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Benchmark:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtPeak_RF)
        Me.GroupBox2.Controls.Add(Me.txtPeak_LF)
        Me.GroupBox2.Controls.Add(Me.txtPeak_RR)
        Me.GroupBox2.Controls.Add(Me.txtPeak_LR)
        Me.GroupBox2.Controls.Add(Me.txtPeak_Total)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 89)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox2.TabIndex = 36
        Me.GroupBox2.TabStop = False
        '
        'txtPeak_RF
        '
        Me.txtPeak_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeak_RF.Location = New System.Drawing.Point(625, 14)
        Me.txtPeak_RF.Name = "txtPeak_RF"
        Me.txtPeak_RF.ReadOnly = True
        Me.txtPeak_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtPeak_RF.TabIndex = 9
        Me.txtPeak_RF.TabStop = False
        Me.txtPeak_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeak_LF
        '
        Me.txtPeak_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeak_LF.Location = New System.Drawing.Point(510, 14)
        Me.txtPeak_LF.Name = "txtPeak_LF"
        Me.txtPeak_LF.ReadOnly = True
        Me.txtPeak_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtPeak_LF.TabIndex = 7
        Me.txtPeak_LF.TabStop = False
        Me.txtPeak_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeak_RR
        '
        Me.txtPeak_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeak_RR.Location = New System.Drawing.Point(395, 14)
        Me.txtPeak_RR.Name = "txtPeak_RR"
        Me.txtPeak_RR.ReadOnly = True
        Me.txtPeak_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtPeak_RR.TabIndex = 5
        Me.txtPeak_RR.TabStop = False
        Me.txtPeak_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeak_LR
        '
        Me.txtPeak_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeak_LR.Location = New System.Drawing.Point(280, 14)
        Me.txtPeak_LR.Name = "txtPeak_LR"
        Me.txtPeak_LR.ReadOnly = True
        Me.txtPeak_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtPeak_LR.TabIndex = 3
        Me.txtPeak_LR.TabStop = False
        Me.txtPeak_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeak_Total
        '
        Me.txtPeak_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeak_Total.Location = New System.Drawing.Point(165, 14)
        Me.txtPeak_Total.Name = "txtPeak_Total"
        Me.txtPeak_Total.ReadOnly = True
        Me.txtPeak_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtPeak_Total.TabIndex = 1
        Me.txtPeak_Total.TabStop = False
        Me.txtPeak_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(1, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 26)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Peak Tonnage:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtHS_RF)
        Me.GroupBox1.Controls.Add(Me.txtHS_LF)
        Me.GroupBox1.Controls.Add(Me.txtHS_RR)
        Me.GroupBox1.Controls.Add(Me.txtHS_LR)
        Me.GroupBox1.Controls.Add(Me.txtHS_Total)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox1.TabIndex = 35
        Me.GroupBox1.TabStop = False
        '
        'txtHS_RF
        '
        Me.txtHS_RF.Enabled = False
        Me.txtHS_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHS_RF.Location = New System.Drawing.Point(625, 14)
        Me.txtHS_RF.Name = "txtHS_RF"
        Me.txtHS_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtHS_RF.TabIndex = 9
        Me.txtHS_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHS_LF
        '
        Me.txtHS_LF.Enabled = False
        Me.txtHS_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHS_LF.Location = New System.Drawing.Point(510, 14)
        Me.txtHS_LF.Name = "txtHS_LF"
        Me.txtHS_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtHS_LF.TabIndex = 7
        Me.txtHS_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHS_RR
        '
        Me.txtHS_RR.Enabled = False
        Me.txtHS_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHS_RR.Location = New System.Drawing.Point(395, 14)
        Me.txtHS_RR.Name = "txtHS_RR"
        Me.txtHS_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtHS_RR.TabIndex = 5
        Me.txtHS_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHS_LR
        '
        Me.txtHS_LR.Enabled = False
        Me.txtHS_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHS_LR.Location = New System.Drawing.Point(280, 14)
        Me.txtHS_LR.Name = "txtHS_LR"
        Me.txtHS_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtHS_LR.TabIndex = 3
        Me.txtHS_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHS_Total
        '
        Me.txtHS_Total.Enabled = False
        Call Me.InitializeComponentPart2()

        Call Me.InitializeComponentPart3()
        Call Me.InitializeComponentPart4()
        Call Me.InitializeComponentPart5()
    End Sub
End Class
