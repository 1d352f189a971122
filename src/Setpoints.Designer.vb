Partial Class Setpoints
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.gbRevSetptOuter = New System.Windows.Forms.GroupBox()
        Me.txtRevS_CH4 = New System.Windows.Forms.TextBox()
        Me.txtRevS_CH3 = New System.Windows.Forms.TextBox()
        Me.txtRevS_CH2 = New System.Windows.Forms.TextBox()
        Me.txtRevS_CH1 = New System.Windows.Forms.TextBox()
        Me.txtRevS_CH0 = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.gbRevTonsOuter = New System.Windows.Forms.GroupBox()
        Me.txtRevT_CH4 = New System.Windows.Forms.TextBox()
        Me.txtRevT_CH3 = New System.Windows.Forms.TextBox()
        Me.txtRevT_CH2 = New System.Windows.Forms.TextBox()
        Me.txtRevT_CH1 = New System.Windows.Forms.TextBox()
        Me.txtRevT_CH0 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.gbLowPct = New System.Windows.Forms.GroupBox()
        Me.txtLowP_CH4 = New System.Windows.Forms.TextBox()
        Me.txtLowP_CH3 = New System.Windows.Forms.TextBox()
        Me.txtLowP_CH2 = New System.Windows.Forms.TextBox()
        Me.txtLowP_CH1 = New System.Windows.Forms.TextBox()
        Me.txtLowP_CH0 = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.gbHighPct = New System.Windows.Forms.GroupBox()
        Me.txtHighP_CH4 = New System.Windows.Forms.TextBox()
        Me.txtHighP_CH3 = New System.Windows.Forms.TextBox()
        Me.txtHighP_CH2 = New System.Windows.Forms.TextBox()
        Me.txtHighP_CH1 = New System.Windows.Forms.TextBox()
        Me.txtHighP_CH0 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.txtLS_CH4 = New System.Windows.Forms.TextBox()
        Me.txtLS_CH3 = New System.Windows.Forms.TextBox()
        Me.txtLS_CH2 = New System.Windows.Forms.TextBox()
        Me.txtLS_CH1 = New System.Windows.Forms.TextBox()
        Me.txtLS_CH0 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.gbBench = New System.Windows.Forms.GroupBox()
        Me.txtBench_CH4 = New System.Windows.Forms.TextBox()
        Me.txtBench_CH3 = New System.Windows.Forms.TextBox()
        Me.txtBench_CH2 = New System.Windows.Forms.TextBox()
        Me.txtBench_CH1 = New System.Windows.Forms.TextBox()
        Me.txtBench_CH0 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtPeak_CH4 = New System.Windows.Forms.TextBox()
        Me.txtPeak_CH3 = New System.Windows.Forms.TextBox()
        Me.txtPeak_CH2 = New System.Windows.Forms.TextBox()
        Me.txtPeak_CH1 = New System.Windows.Forms.TextBox()
        Me.txtPeak_CH0 = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtHS_CH4 = New System.Windows.Forms.TextBox()
        Me.txtHS_CH3 = New System.Windows.Forms.TextBox()
        Me.txtHS_CH2 = New System.Windows.Forms.TextBox()
        Me.txtHS_CH1 = New System.Windows.Forms.TextBox()
        Me.txtHS_CH0 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblCH4 = New System.Windows.Forms.Label()
        Me.lblCH3 = New System.Windows.Forms.Label()
        Me.lblCH2 = New System.Windows.Forms.Label()
        Me.lblCH0 = New System.Windows.Forms.Label()
        Me.lblCH1 = New System.Windows.Forms.Label()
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
        Me.gbEnvSP_CH0 = New System.Windows.Forms.GroupBox()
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
        Me.gbEnvSP_CH1 = New System.Windows.Forms.GroupBox()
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
        Me.gbEnvSP_CH2 = New System.Windows.Forms.GroupBox()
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
        Me.gbEnvSP_CH3 = New System.Windows.Forms.GroupBox()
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
        Me.gbEnvSP_CH4 = New System.Windows.Forms.GroupBox()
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
        Me.gbRevSetptInner = New System.Windows.Forms.GroupBox()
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
        Me.gbRevTonsInner = New System.Windows.Forms.GroupBox()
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
        Me.gbEnvSP_CH5 = New System.Windows.Forms.GroupBox()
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
        Me.gbEnvSP_CH6 = New System.Windows.Forms.GroupBox()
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
        Me.gbEnvSP_CH7 = New System.Windows.Forms.GroupBox()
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
        Me.gbEnvSP_CH8 = New System.Windows.Forms.GroupBox()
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
        Me.gbEnvSP_CH9 = New System.Windows.Forms.GroupBox()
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
        Me.lblAutoSetMessage2 = New System.Windows.Forms.Label()
        Me.lblAutoSetMessage1 = New System.Windows.Forms.Label()
        Me.gbRevSetptOuter.SuspendLayout()
        Me.gbRevTonsOuter.SuspendLayout()
        Me.gbLowPct.SuspendLayout()
        Me.gbHighPct.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.gbBench.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TBCNTRL_Setpoints.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.gbEnvSP_CH0.SuspendLayout()
        Me.gbEnvSP_CH1.SuspendLayout()
        Me.gbEnvSP_CH2.SuspendLayout()
        Me.gbEnvSP_CH3.SuspendLayout()
        Me.gbEnvSP_CH4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.gbRevSetptInner.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.gbRevTonsInner.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.gbEnvSP_CH5.SuspendLayout()
        Me.gbEnvSP_CH6.SuspendLayout()
        Me.gbEnvSP_CH7.SuspendLayout()
        Me.gbEnvSP_CH8.SuspendLayout()
        Me.gbEnvSP_CH9.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbRevSetptOuter
        '
        Me.gbRevSetptOuter.Controls.Add(Me.txtRevS_CH4)
        Me.gbRevSetptOuter.Controls.Add(Me.txtRevS_CH3)
        Me.gbRevSetptOuter.Controls.Add(Me.txtRevS_CH2)
        Me.gbRevSetptOuter.Controls.Add(Me.txtRevS_CH1)
        Me.gbRevSetptOuter.Controls.Add(Me.txtRevS_CH0)
        Me.gbRevSetptOuter.Controls.Add(Me.Label13)
        Me.gbRevSetptOuter.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbRevSetptOuter.Location = New System.Drawing.Point(16, 395)
        Me.gbRevSetptOuter.Name = "gbRevSetptOuter"
        Me.gbRevSetptOuter.Size = New System.Drawing.Size(723, 47)
        Me.gbRevSetptOuter.TabIndex = 42
        Me.gbRevSetptOuter.TabStop = False
        '
        'txtRevS_CH4
        '
        Me.txtRevS_CH4.Enabled = False
        Me.txtRevS_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevS_CH4.Location = New System.Drawing.Point(625, 14)
        Me.txtRevS_CH4.Name = "txtRevS_CH4"
        Me.txtRevS_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtRevS_CH4.TabIndex = 9
        Me.txtRevS_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevS_CH3
        '
        Me.txtRevS_CH3.Enabled = False
        Me.txtRevS_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevS_CH3.Location = New System.Drawing.Point(510, 14)
        Me.txtRevS_CH3.Name = "txtRevS_CH3"
        Me.txtRevS_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtRevS_CH3.TabIndex = 7
        Me.txtRevS_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevS_CH2
        '
        Me.txtRevS_CH2.Enabled = False
        Me.txtRevS_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevS_CH2.Location = New System.Drawing.Point(395, 14)
        Me.txtRevS_CH2.Name = "txtRevS_CH2"
        Me.txtRevS_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtRevS_CH2.TabIndex = 5
        Me.txtRevS_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevS_CH1
        '
        Me.txtRevS_CH1.Enabled = False
        Me.txtRevS_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevS_CH1.Location = New System.Drawing.Point(280, 14)
        Me.txtRevS_CH1.Name = "txtRevS_CH1"
        Me.txtRevS_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtRevS_CH1.TabIndex = 3
        Me.txtRevS_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevS_CH0
        '
        Me.txtRevS_CH0.Enabled = False
        Me.txtRevS_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevS_CH0.Location = New System.Drawing.Point(165, 14)
        Me.txtRevS_CH0.Name = "txtRevS_CH0"
        Me.txtRevS_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtRevS_CH0.TabIndex = 1
        Me.txtRevS_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'gbRevTonsOuter
        '
        Me.gbRevTonsOuter.Controls.Add(Me.txtRevT_CH4)
        Me.gbRevTonsOuter.Controls.Add(Me.txtRevT_CH3)
        Me.gbRevTonsOuter.Controls.Add(Me.txtRevT_CH2)
        Me.gbRevTonsOuter.Controls.Add(Me.txtRevT_CH1)
        Me.gbRevTonsOuter.Controls.Add(Me.txtRevT_CH0)
        Me.gbRevTonsOuter.Controls.Add(Me.Label12)
        Me.gbRevTonsOuter.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbRevTonsOuter.Location = New System.Drawing.Point(16, 343)
        Me.gbRevTonsOuter.Name = "gbRevTonsOuter"
        Me.gbRevTonsOuter.Size = New System.Drawing.Size(723, 47)
        Me.gbRevTonsOuter.TabIndex = 41
        Me.gbRevTonsOuter.TabStop = False
        '
        'txtRevT_CH4
        '
        Me.txtRevT_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevT_CH4.Location = New System.Drawing.Point(625, 14)
        Me.txtRevT_CH4.Name = "txtRevT_CH4"
        Me.txtRevT_CH4.ReadOnly = True
        Me.txtRevT_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtRevT_CH4.TabIndex = 9
        Me.txtRevT_CH4.TabStop = False
        Me.txtRevT_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevT_CH3
        '
        Me.txtRevT_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevT_CH3.Location = New System.Drawing.Point(510, 14)
        Me.txtRevT_CH3.Name = "txtRevT_CH3"
        Me.txtRevT_CH3.ReadOnly = True
        Me.txtRevT_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtRevT_CH3.TabIndex = 7
        Me.txtRevT_CH3.TabStop = False
        Me.txtRevT_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevT_CH2
        '
        Me.txtRevT_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevT_CH2.Location = New System.Drawing.Point(395, 14)
        Me.txtRevT_CH2.Name = "txtRevT_CH2"
        Me.txtRevT_CH2.ReadOnly = True
        Me.txtRevT_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtRevT_CH2.TabIndex = 5
        Me.txtRevT_CH2.TabStop = False
        Me.txtRevT_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevT_CH1
        '
        Me.txtRevT_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevT_CH1.Location = New System.Drawing.Point(280, 14)
        Me.txtRevT_CH1.Name = "txtRevT_CH1"
        Me.txtRevT_CH1.ReadOnly = True
        Me.txtRevT_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtRevT_CH1.TabIndex = 3
        Me.txtRevT_CH1.TabStop = False
        Me.txtRevT_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRevT_CH0
        '
        Me.txtRevT_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRevT_CH0.Location = New System.Drawing.Point(165, 14)
        Me.txtRevT_CH0.Name = "txtRevT_CH0"
        Me.txtRevT_CH0.ReadOnly = True
        Me.txtRevT_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtRevT_CH0.TabIndex = 1
        Me.txtRevT_CH0.TabStop = False
        Me.txtRevT_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'gbLowPct
        '
        Me.gbLowPct.Controls.Add(Me.txtLowP_CH4)
        Me.gbLowPct.Controls.Add(Me.txtLowP_CH3)
        Me.gbLowPct.Controls.Add(Me.txtLowP_CH2)
        Me.gbLowPct.Controls.Add(Me.txtLowP_CH1)
        Me.gbLowPct.Controls.Add(Me.txtLowP_CH0)
        Me.gbLowPct.Controls.Add(Me.Label11)
        Me.gbLowPct.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbLowPct.Location = New System.Drawing.Point(16, 293)
        Me.gbLowPct.Name = "gbLowPct"
        Me.gbLowPct.Size = New System.Drawing.Size(723, 47)
        Me.gbLowPct.TabIndex = 40
        Me.gbLowPct.TabStop = False
        '
        'txtLowP_CH4
        '
        Me.txtLowP_CH4.BackColor = System.Drawing.SystemColors.Window
        Me.txtLowP_CH4.Enabled = False
        Me.txtLowP_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowP_CH4.Location = New System.Drawing.Point(625, 14)
        Me.txtLowP_CH4.Name = "txtLowP_CH4"
        Me.txtLowP_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtLowP_CH4.TabIndex = 9
        Me.txtLowP_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowP_CH3
        '
        Me.txtLowP_CH3.BackColor = System.Drawing.SystemColors.Window
        Me.txtLowP_CH3.Enabled = False
        Me.txtLowP_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowP_CH3.Location = New System.Drawing.Point(510, 14)
        Me.txtLowP_CH3.Name = "txtLowP_CH3"
        Me.txtLowP_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtLowP_CH3.TabIndex = 7
        Me.txtLowP_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowP_CH2
        '
        Me.txtLowP_CH2.BackColor = System.Drawing.SystemColors.Window
        Me.txtLowP_CH2.Enabled = False
        Me.txtLowP_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowP_CH2.Location = New System.Drawing.Point(395, 14)
        Me.txtLowP_CH2.Name = "txtLowP_CH2"
        Me.txtLowP_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtLowP_CH2.TabIndex = 5
        Me.txtLowP_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowP_CH1
        '
        Me.txtLowP_CH1.BackColor = System.Drawing.SystemColors.Window
        Me.txtLowP_CH1.Enabled = False
        Me.txtLowP_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowP_CH1.Location = New System.Drawing.Point(280, 14)
        Me.txtLowP_CH1.Name = "txtLowP_CH1"
        Me.txtLowP_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtLowP_CH1.TabIndex = 3
        Me.txtLowP_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowP_CH0
        '
        Me.txtLowP_CH0.BackColor = System.Drawing.SystemColors.Window
        Me.txtLowP_CH0.Enabled = False
        Me.txtLowP_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowP_CH0.Location = New System.Drawing.Point(165, 14)
        Me.txtLowP_CH0.Name = "txtLowP_CH0"
        Me.txtLowP_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtLowP_CH0.TabIndex = 1
        Me.txtLowP_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'gbHighPct
        '
        Me.gbHighPct.Controls.Add(Me.txtHighP_CH4)
        Me.gbHighPct.Controls.Add(Me.txtHighP_CH3)
        Me.gbHighPct.Controls.Add(Me.txtHighP_CH2)
        Me.gbHighPct.Controls.Add(Me.txtHighP_CH1)
        Me.gbHighPct.Controls.Add(Me.txtHighP_CH0)
        Me.gbHighPct.Controls.Add(Me.Label10)
        Me.gbHighPct.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbHighPct.Location = New System.Drawing.Point(16, 242)
        Me.gbHighPct.Name = "gbHighPct"
        Me.gbHighPct.Size = New System.Drawing.Size(723, 47)
        Me.gbHighPct.TabIndex = 39
        Me.gbHighPct.TabStop = False
        '
        'txtHighP_CH4
        '
        Me.txtHighP_CH4.BackColor = System.Drawing.SystemColors.Window
        Me.txtHighP_CH4.Enabled = False
        Me.txtHighP_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighP_CH4.Location = New System.Drawing.Point(625, 14)
        Me.txtHighP_CH4.Name = "txtHighP_CH4"
        Me.txtHighP_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtHighP_CH4.TabIndex = 9
        Me.txtHighP_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighP_CH3
        '
        Me.txtHighP_CH3.BackColor = System.Drawing.SystemColors.Window
        Me.txtHighP_CH3.Enabled = False
        Me.txtHighP_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighP_CH3.Location = New System.Drawing.Point(510, 14)
        Me.txtHighP_CH3.Name = "txtHighP_CH3"
        Me.txtHighP_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtHighP_CH3.TabIndex = 7
        Me.txtHighP_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighP_CH2
        '
        Me.txtHighP_CH2.BackColor = System.Drawing.SystemColors.Window
        Me.txtHighP_CH2.Enabled = False
        Me.txtHighP_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighP_CH2.Location = New System.Drawing.Point(395, 14)
        Me.txtHighP_CH2.Name = "txtHighP_CH2"
        Me.txtHighP_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtHighP_CH2.TabIndex = 5
        Me.txtHighP_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighP_CH1
        '
        Me.txtHighP_CH1.BackColor = System.Drawing.SystemColors.Window
        Me.txtHighP_CH1.Enabled = False
        Me.txtHighP_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighP_CH1.Location = New System.Drawing.Point(280, 14)
        Me.txtHighP_CH1.Name = "txtHighP_CH1"
        Me.txtHighP_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtHighP_CH1.TabIndex = 3
        Me.txtHighP_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighP_CH0
        '
        Me.txtHighP_CH0.BackColor = System.Drawing.SystemColors.Window
        Me.txtHighP_CH0.Enabled = False
        Me.txtHighP_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighP_CH0.Location = New System.Drawing.Point(165, 14)
        Me.txtHighP_CH0.Name = "txtHighP_CH0"
        Me.txtHighP_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtHighP_CH0.TabIndex = 1
        Me.txtHighP_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.GroupBox4.Controls.Add(Me.txtLS_CH4)
        Me.GroupBox4.Controls.Add(Me.txtLS_CH3)
        Me.GroupBox4.Controls.Add(Me.txtLS_CH2)
        Me.GroupBox4.Controls.Add(Me.txtLS_CH1)
        Me.GroupBox4.Controls.Add(Me.txtLS_CH0)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(16, 191)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox4.TabIndex = 38
        Me.GroupBox4.TabStop = False
        '
        'txtLS_CH4
        '
        Me.txtLS_CH4.Enabled = False
        Me.txtLS_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLS_CH4.Location = New System.Drawing.Point(625, 14)
        Me.txtLS_CH4.Name = "txtLS_CH4"
        Me.txtLS_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtLS_CH4.TabIndex = 9
        Me.txtLS_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLS_CH3
        '
        Me.txtLS_CH3.Enabled = False
        Me.txtLS_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLS_CH3.Location = New System.Drawing.Point(510, 14)
        Me.txtLS_CH3.Name = "txtLS_CH3"
        Me.txtLS_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtLS_CH3.TabIndex = 7
        Me.txtLS_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLS_CH2
        '
        Me.txtLS_CH2.Enabled = False
        Me.txtLS_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLS_CH2.Location = New System.Drawing.Point(395, 14)
        Me.txtLS_CH2.Name = "txtLS_CH2"
        Me.txtLS_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtLS_CH2.TabIndex = 5
        Me.txtLS_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLS_CH1
        '
        Me.txtLS_CH1.Enabled = False
        Me.txtLS_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLS_CH1.Location = New System.Drawing.Point(280, 14)
        Me.txtLS_CH1.Name = "txtLS_CH1"
        Me.txtLS_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtLS_CH1.TabIndex = 3
        Me.txtLS_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLS_CH0
        '
        Me.txtLS_CH0.Enabled = False
        Me.txtLS_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLS_CH0.Location = New System.Drawing.Point(165, 14)
        Me.txtLS_CH0.Name = "txtLS_CH0"
        Me.txtLS_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtLS_CH0.TabIndex = 1
        Me.txtLS_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'gbBench
        '
        Me.gbBench.Controls.Add(Me.txtBench_CH4)
        Me.gbBench.Controls.Add(Me.txtBench_CH3)
        Me.gbBench.Controls.Add(Me.txtBench_CH2)
        Me.gbBench.Controls.Add(Me.txtBench_CH1)
        Me.gbBench.Controls.Add(Me.txtBench_CH0)
        Me.gbBench.Controls.Add(Me.Label8)
        Me.gbBench.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbBench.Location = New System.Drawing.Point(16, 140)
        Me.gbBench.Name = "gbBench"
        Me.gbBench.Size = New System.Drawing.Size(723, 47)
        Me.gbBench.TabIndex = 37
        Me.gbBench.TabStop = False
        '
        'txtBench_CH4
        '
        Me.txtBench_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBench_CH4.Location = New System.Drawing.Point(625, 14)
        Me.txtBench_CH4.Name = "txtBench_CH4"
        Me.txtBench_CH4.ReadOnly = True
        Me.txtBench_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtBench_CH4.TabIndex = 9
        Me.txtBench_CH4.TabStop = False
        Me.txtBench_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBench_CH3
        '
        Me.txtBench_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBench_CH3.Location = New System.Drawing.Point(510, 14)
        Me.txtBench_CH3.Name = "txtBench_CH3"
        Me.txtBench_CH3.ReadOnly = True
        Me.txtBench_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtBench_CH3.TabIndex = 7
        Me.txtBench_CH3.TabStop = False
        Me.txtBench_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBench_CH2
        '
        Me.txtBench_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBench_CH2.Location = New System.Drawing.Point(395, 14)
        Me.txtBench_CH2.Name = "txtBench_CH2"
        Me.txtBench_CH2.ReadOnly = True
        Me.txtBench_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtBench_CH2.TabIndex = 5
        Me.txtBench_CH2.TabStop = False
        Me.txtBench_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBench_CH1
        '
        Me.txtBench_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBench_CH1.Location = New System.Drawing.Point(280, 14)
        Me.txtBench_CH1.Name = "txtBench_CH1"
        Me.txtBench_CH1.ReadOnly = True
        Me.txtBench_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtBench_CH1.TabIndex = 3
        Me.txtBench_CH1.TabStop = False
        Me.txtBench_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBench_CH0
        '
        Me.txtBench_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBench_CH0.Location = New System.Drawing.Point(165, 14)
        Me.txtBench_CH0.Name = "txtBench_CH0"
        Me.txtBench_CH0.ReadOnly = True
        Me.txtBench_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtBench_CH0.TabIndex = 1
        Me.txtBench_CH0.TabStop = False
        Me.txtBench_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.GroupBox2.Controls.Add(Me.txtPeak_CH4)
        Me.GroupBox2.Controls.Add(Me.txtPeak_CH3)
        Me.GroupBox2.Controls.Add(Me.txtPeak_CH2)
        Me.GroupBox2.Controls.Add(Me.txtPeak_CH1)
        Me.GroupBox2.Controls.Add(Me.txtPeak_CH0)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(16, 89)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox2.TabIndex = 36
        Me.GroupBox2.TabStop = False
        '
        'txtPeak_CH4
        '
        Me.txtPeak_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeak_CH4.Location = New System.Drawing.Point(625, 14)
        Me.txtPeak_CH4.Name = "txtPeak_CH4"
        Me.txtPeak_CH4.ReadOnly = True
        Me.txtPeak_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtPeak_CH4.TabIndex = 9
        Me.txtPeak_CH4.TabStop = False
        Me.txtPeak_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeak_CH3
        '
        Me.txtPeak_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeak_CH3.Location = New System.Drawing.Point(510, 14)
        Me.txtPeak_CH3.Name = "txtPeak_CH3"
        Me.txtPeak_CH3.ReadOnly = True
        Me.txtPeak_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtPeak_CH3.TabIndex = 7
        Me.txtPeak_CH3.TabStop = False
        Me.txtPeak_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeak_CH2
        '
        Me.txtPeak_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeak_CH2.Location = New System.Drawing.Point(395, 14)
        Me.txtPeak_CH2.Name = "txtPeak_CH2"
        Me.txtPeak_CH2.ReadOnly = True
        Me.txtPeak_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtPeak_CH2.TabIndex = 5
        Me.txtPeak_CH2.TabStop = False
        Me.txtPeak_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeak_CH1
        '
        Me.txtPeak_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeak_CH1.Location = New System.Drawing.Point(280, 14)
        Me.txtPeak_CH1.Name = "txtPeak_CH1"
        Me.txtPeak_CH1.ReadOnly = True
        Me.txtPeak_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtPeak_CH1.TabIndex = 3
        Me.txtPeak_CH1.TabStop = False
        Me.txtPeak_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtPeak_CH0
        '
        Me.txtPeak_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeak_CH0.Location = New System.Drawing.Point(165, 14)
        Me.txtPeak_CH0.Name = "txtPeak_CH0"
        Me.txtPeak_CH0.ReadOnly = True
        Me.txtPeak_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtPeak_CH0.TabIndex = 1
        Me.txtPeak_CH0.TabStop = False
        Me.txtPeak_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.GroupBox1.Controls.Add(Me.txtHS_CH4)
        Me.GroupBox1.Controls.Add(Me.txtHS_CH3)
        Me.GroupBox1.Controls.Add(Me.txtHS_CH2)
        Me.GroupBox1.Controls.Add(Me.txtHS_CH1)
        Me.GroupBox1.Controls.Add(Me.txtHS_CH0)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(16, 38)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(723, 47)
        Me.GroupBox1.TabIndex = 35
        Me.GroupBox1.TabStop = False
        '
        'txtHS_CH4
        '
        Me.txtHS_CH4.Enabled = False
        Me.txtHS_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHS_CH4.Location = New System.Drawing.Point(625, 14)
        Me.txtHS_CH4.Name = "txtHS_CH4"
        Me.txtHS_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtHS_CH4.TabIndex = 9
        Me.txtHS_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHS_CH3
        '
        Me.txtHS_CH3.Enabled = False
        Me.txtHS_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHS_CH3.Location = New System.Drawing.Point(510, 14)
        Me.txtHS_CH3.Name = "txtHS_CH3"
        Me.txtHS_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtHS_CH3.TabIndex = 7
        Me.txtHS_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHS_CH2
        '
        Me.txtHS_CH2.Enabled = False
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
    End Sub
End Class
