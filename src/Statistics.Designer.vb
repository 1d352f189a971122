Partial Class Statistics
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnClear_HighLoad = New System.Windows.Forms.Button
        Me.txtHighLoad_CH4 = New System.Windows.Forms.TextBox
        Me.txtHighLoad_CH2 = New System.Windows.Forms.TextBox
        Me.txtHighLoad_CH1 = New System.Windows.Forms.TextBox
        Me.txtHighLoad_CH0 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.lblCH4 = New System.Windows.Forms.Label
        Me.lblCH3 = New System.Windows.Forms.Label
        Me.lblCH2 = New System.Windows.Forms.Label
        Me.lblCH1 = New System.Windows.Forms.Label
        Me.lblCH0 = New System.Windows.Forms.Label
        Me.btnClear_NumHighAlarms = New System.Windows.Forms.Button
        Me.txtNumHighAlarm_CH4 = New System.Windows.Forms.TextBox
        Me.txtNumHighAlarm_CH2 = New System.Windows.Forms.TextBox
        Me.txtNumHighAlarm_CH1 = New System.Windows.Forms.TextBox
        Me.txtNumHighAlarm_CH0 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtLastHAlarm_CH4 = New System.Windows.Forms.TextBox
        Me.txtLastHAlarm_CH2 = New System.Windows.Forms.TextBox
        Me.txtLastHAlarm_CH1 = New System.Windows.Forms.TextBox
        Me.txtLastHAlarm_CH0 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtLastAlarm_CH4 = New System.Windows.Forms.TextBox
        Me.txtLastAlarm_CH2 = New System.Windows.Forms.TextBox
        Me.txtLastAlarm_CH1 = New System.Windows.Forms.TextBox
        Me.txtLastAlarm_CH0 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtLastLAlarm_CH4 = New System.Windows.Forms.TextBox
        Me.txtLastLAlarm_CH2 = New System.Windows.Forms.TextBox
        Me.txtLastLAlarm_CH1 = New System.Windows.Forms.TextBox
        Me.txtLastLAlarm_CH0 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnClear_NumLowAlarms = New System.Windows.Forms.Button
        Me.txtNumLowAlarm_CH4 = New System.Windows.Forms.TextBox
        Me.txtNumLowAlarm_CH2 = New System.Windows.Forms.TextBox
        Me.txtNumLowAlarm_CH1 = New System.Windows.Forms.TextBox
        Me.txtNumLowAlarm_CH0 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.btnClear_LowestLoad = New System.Windows.Forms.Button
        Me.txtLowLoad_CH4 = New System.Windows.Forms.TextBox
        Me.txtLowLoad_CH2 = New System.Windows.Forms.TextBox
        Me.txtLowLoad_CH1 = New System.Windows.Forms.TextBox
        Me.txtLowLoad_CH0 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnClear_NumCapAlarms = New System.Windows.Forms.Button
        Me.txtNumCapAlarm_CH4 = New System.Windows.Forms.TextBox
        Me.txtNumCapAlarm_CH2 = New System.Windows.Forms.TextBox
        Me.txtNumCapAlarm_CH1 = New System.Windows.Forms.TextBox
        Me.txtNumCapAlarm_CH0 = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnClear_NumRevAlarms = New System.Windows.Forms.Button
        Me.txtNumRevAlarm_CH4 = New System.Windows.Forms.TextBox
        Me.txtNumRevAlarm_CH2 = New System.Windows.Forms.TextBox
        Me.txtNumRevAlarm_CH1 = New System.Windows.Forms.TextBox
        Me.txtNumRevAlarm_CH0 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnClear_NumCCMAlarms = New System.Windows.Forms.Button
        Me.txtNumCCMAlarm_CH4 = New System.Windows.Forms.TextBox
        Me.txtNumCCMAlarm_CH2 = New System.Windows.Forms.TextBox
        Me.txtNumCCMAlarm_CH1 = New System.Windows.Forms.TextBox
        Me.txtNumCCMAlarm_CH0 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TBCNTRL_Statistics = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.txtNumRevAlarm_CH3 = New System.Windows.Forms.TextBox
        Me.txtNumLowAlarm_CH3 = New System.Windows.Forms.TextBox
        Me.txtNumHighAlarm_CH3 = New System.Windows.Forms.TextBox
        Me.txtNumCCMAlarm_CH3 = New System.Windows.Forms.TextBox
        Me.txtNumCapAlarm_CH3 = New System.Windows.Forms.TextBox
        Me.txtLastLAlarm_CH3 = New System.Windows.Forms.TextBox
        Me.txtLastHAlarm_CH3 = New System.Windows.Forms.TextBox
        Me.txtLastAlarm_CH3 = New System.Windows.Forms.TextBox
        Me.txtLowLoad_CH3 = New System.Windows.Forms.TextBox
        Me.txtHighLoad_CH3 = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtNumRevAlarm_CH5 = New System.Windows.Forms.TextBox
        Me.txtNumLowAlarm_CH5 = New System.Windows.Forms.TextBox
        Me.txtNumHighAlarm_CH5 = New System.Windows.Forms.TextBox
        Me.txtNumCCMAlarm_CH5 = New System.Windows.Forms.TextBox
        Me.txtNumCapAlarm_CH5 = New System.Windows.Forms.TextBox
        Me.txtLastLAlarm_CH5 = New System.Windows.Forms.TextBox
        Me.txtLastHAlarm_CH5 = New System.Windows.Forms.TextBox
        Me.txtLastAlarm_CH5 = New System.Windows.Forms.TextBox
        Me.txtLowLoad_CH5 = New System.Windows.Forms.TextBox
        Me.txtHighLoad_CH5 = New System.Windows.Forms.TextBox
        Me.txtNumRevAlarm_CH6 = New System.Windows.Forms.TextBox
        Me.txtNumLowAlarm_CH6 = New System.Windows.Forms.TextBox
        Me.txtNumHighAlarm_CH6 = New System.Windows.Forms.TextBox
        Me.txtNumCCMAlarm_CH6 = New System.Windows.Forms.TextBox
        Me.txtNumCapAlarm_CH6 = New System.Windows.Forms.TextBox
        Me.txtLastLAlarm_CH6 = New System.Windows.Forms.TextBox
        Me.txtLastHAlarm_CH6 = New System.Windows.Forms.TextBox
        Me.txtLastAlarm_CH6 = New System.Windows.Forms.TextBox
        Me.txtLowLoad_CH6 = New System.Windows.Forms.TextBox
        Me.txtHighLoad_CH6 = New System.Windows.Forms.TextBox
        Me.txtHighLoad_CH7 = New System.Windows.Forms.TextBox
        Me.lblCH5 = New System.Windows.Forms.Label
        Me.txtLowLoad_CH7 = New System.Windows.Forms.TextBox
        Me.txtLastAlarm_CH7 = New System.Windows.Forms.TextBox
        Me.txtLastHAlarm_CH7 = New System.Windows.Forms.TextBox
        Me.txtLastLAlarm_CH7 = New System.Windows.Forms.TextBox
        Me.txtNumCapAlarm_CH7 = New System.Windows.Forms.TextBox
        Me.txtNumCCMAlarm_CH7 = New System.Windows.Forms.TextBox
        Me.txtNumHighAlarm_CH7 = New System.Windows.Forms.TextBox
        Me.txtNumLowAlarm_CH7 = New System.Windows.Forms.TextBox
        Me.txtNumRevAlarm_CH7 = New System.Windows.Forms.TextBox
        Me.txtNumRevAlarm_CH8 = New System.Windows.Forms.TextBox
        Me.lblCH7 = New System.Windows.Forms.Label
        Me.lblCH6 = New System.Windows.Forms.Label
        Me.txtNumLowAlarm_CH8 = New System.Windows.Forms.TextBox
        Me.txtNumHighAlarm_CH8 = New System.Windows.Forms.TextBox
        Me.txtNumCCMAlarm_CH8 = New System.Windows.Forms.TextBox
        Me.txtNumCapAlarm_CH8 = New System.Windows.Forms.TextBox
        Me.txtLastLAlarm_CH8 = New System.Windows.Forms.TextBox
        Me.txtLastHAlarm_CH8 = New System.Windows.Forms.TextBox
        Me.txtLastAlarm_CH8 = New System.Windows.Forms.TextBox
        Me.txtLowLoad_CH8 = New System.Windows.Forms.TextBox
        Me.txtHighLoad_CH8 = New System.Windows.Forms.TextBox
        Me.txtHighLoad_CH9 = New System.Windows.Forms.TextBox
        Me.txtLowLoad_CH9 = New System.Windows.Forms.TextBox
        Me.txtLastAlarm_CH9 = New System.Windows.Forms.TextBox
        Me.txtLastHAlarm_CH9 = New System.Windows.Forms.TextBox
        Me.txtLastLAlarm_CH9 = New System.Windows.Forms.TextBox
        Me.txtNumCapAlarm_CH9 = New System.Windows.Forms.TextBox
        Me.txtNumCCMAlarm_CH9 = New System.Windows.Forms.TextBox
        Me.txtNumHighAlarm_CH9 = New System.Windows.Forms.TextBox
        Me.txtNumLowAlarm_CH9 = New System.Windows.Forms.TextBox
        Me.txtNumRevAlarm_CH9 = New System.Windows.Forms.TextBox
        Me.lblCH9 = New System.Windows.Forms.Label
        Me.lblCH8 = New System.Windows.Forms.Label
        Me.btnClear_Inner_NumCapAlarms = New System.Windows.Forms.Button
        Me.btnClear_Inner_NumCCMAlarms = New System.Windows.Forms.Button
        Me.btnClear_Inner_NumHighAlarms = New System.Windows.Forms.Button
        Me.btnClear_Inner_NumLowAlarms = New System.Windows.Forms.Button
        Me.btnClear_Inner_NumRevAlarms = New System.Windows.Forms.Button
        Me.btnClear_Inner_LowestLoad = New System.Windows.Forms.Button
        Me.btnClear_Inner_HighLoad = New System.Windows.Forms.Button
        Me.TBCNTRL_Statistics.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnClear_HighLoad
        '
        Me.btnClear_HighLoad.BackColor = System.Drawing.Color.Violet
        Me.btnClear_HighLoad.Enabled = False
        Me.btnClear_HighLoad.Location = New System.Drawing.Point(670, 45)
        Me.btnClear_HighLoad.Name = "btnClear_HighLoad"
        Me.btnClear_HighLoad.Size = New System.Drawing.Size(72, 31)
        Me.btnClear_HighLoad.TabIndex = 2
        Me.btnClear_HighLoad.Text = "C"
        Me.btnClear_HighLoad.UseVisualStyleBackColor = False
        '
        'txtHighLoad_CH4
        '
        Me.txtHighLoad_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighLoad_CH4.Location = New System.Drawing.Point(573, 46)
        Me.txtHighLoad_CH4.Name = "txtHighLoad_CH4"
        Me.txtHighLoad_CH4.ReadOnly = True
        Me.txtHighLoad_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtHighLoad_CH4.TabIndex = 0
        Me.txtHighLoad_CH4.TabStop = False
        Me.txtHighLoad_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighLoad_CH2
        '
        Me.txtHighLoad_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighLoad_CH2.Location = New System.Drawing.Point(381, 46)
        Me.txtHighLoad_CH2.Name = "txtHighLoad_CH2"
        Me.txtHighLoad_CH2.ReadOnly = True
        Me.txtHighLoad_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtHighLoad_CH2.TabIndex = 0
        Me.txtHighLoad_CH2.TabStop = False
        Me.txtHighLoad_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighLoad_CH1
        '
        Me.txtHighLoad_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighLoad_CH1.Location = New System.Drawing.Point(283, 46)
        Me.txtHighLoad_CH1.Name = "txtHighLoad_CH1"
        Me.txtHighLoad_CH1.ReadOnly = True
        Me.txtHighLoad_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtHighLoad_CH1.TabIndex = 0
        Me.txtHighLoad_CH1.TabStop = False
        Me.txtHighLoad_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighLoad_CH0
        '
        Me.txtHighLoad_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighLoad_CH0.Location = New System.Drawing.Point(185, 46)
        Me.txtHighLoad_CH0.Name = "txtHighLoad_CH0"
        Me.txtHighLoad_CH0.ReadOnly = True
        Me.txtHighLoad_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtHighLoad_CH0.TabIndex = 0
        Me.txtHighLoad_CH0.TabStop = False
        Me.txtHighLoad_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(15, 37)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(165, 44)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Highest Load:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCH4
        '
        Me.lblCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH4.Location = New System.Drawing.Point(571, 4)
        Me.lblCH4.Name = "lblCH4"
        Me.lblCH4.Size = New System.Drawing.Size(83, 36)
        Me.lblCH4.TabIndex = 0
        Me.lblCH4.Text = "RF (4)"
        Me.lblCH4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH4.UseCompatibleTextRendering = True
        '
        'lblCH3
        '
        Me.lblCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH3.Location = New System.Drawing.Point(477, 4)
        Me.lblCH3.Name = "lblCH3"
        Me.lblCH3.Size = New System.Drawing.Size(83, 36)
        Me.lblCH3.TabIndex = 0
        Me.lblCH3.Text = "LF (3)"
        Me.lblCH3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH3.UseCompatibleTextRendering = True
        '
        'lblCH2
        '
        Me.lblCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH2.Location = New System.Drawing.Point(380, 4)
        Me.lblCH2.Name = "lblCH2"
        Me.lblCH2.Size = New System.Drawing.Size(83, 36)
        Me.lblCH2.TabIndex = 0
        Me.lblCH2.Text = "RR (2)"
        Me.lblCH2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH2.UseCompatibleTextRendering = True
        '
        'lblCH1
        '
        Me.lblCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH1.Location = New System.Drawing.Point(282, 4)
        Me.lblCH1.Name = "lblCH1"
        Me.lblCH1.Size = New System.Drawing.Size(83, 36)
        Me.lblCH1.TabIndex = 0
        Me.lblCH1.Text = "LR (1)"
        Me.lblCH1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH1.UseCompatibleTextRendering = True
        '
        'lblCH0
        '
        Me.lblCH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH0.Location = New System.Drawing.Point(184, 4)
        Me.lblCH0.Name = "lblCH0"
        Me.lblCH0.Size = New System.Drawing.Size(83, 36)
        Me.lblCH0.TabIndex = 0
        Me.lblCH0.Text = "Total (0)"
        Me.lblCH0.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH0.UseCompatibleTextRendering = True
        '
        'btnClear_NumHighAlarms
        '
        Me.btnClear_NumHighAlarms.BackColor = System.Drawing.Color.Violet
        Me.btnClear_NumHighAlarms.Enabled = False
        Me.btnClear_NumHighAlarms.Location = New System.Drawing.Point(670, 354)
        Me.btnClear_NumHighAlarms.Name = "btnClear_NumHighAlarms"
        Me.btnClear_NumHighAlarms.Size = New System.Drawing.Size(72, 31)
        Me.btnClear_NumHighAlarms.TabIndex = 9
        Me.btnClear_NumHighAlarms.Text = "C"
        Me.btnClear_NumHighAlarms.UseVisualStyleBackColor = False
        '
        'txtNumHighAlarm_CH4
        '
        Me.txtNumHighAlarm_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumHighAlarm_CH4.Location = New System.Drawing.Point(574, 357)
        Me.txtNumHighAlarm_CH4.Name = "txtNumHighAlarm_CH4"
        Me.txtNumHighAlarm_CH4.ReadOnly = True
        Me.txtNumHighAlarm_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtNumHighAlarm_CH4.TabIndex = 0
        Me.txtNumHighAlarm_CH4.TabStop = False
        Me.txtNumHighAlarm_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumHighAlarm_CH2
        '
        Me.txtNumHighAlarm_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumHighAlarm_CH2.Location = New System.Drawing.Point(381, 357)
        Me.txtNumHighAlarm_CH2.Name = "txtNumHighAlarm_CH2"
        Me.txtNumHighAlarm_CH2.ReadOnly = True
        Me.txtNumHighAlarm_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtNumHighAlarm_CH2.TabIndex = 0
        Me.txtNumHighAlarm_CH2.TabStop = False
        Me.txtNumHighAlarm_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumHighAlarm_CH1
        '
        Me.txtNumHighAlarm_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumHighAlarm_CH1.Location = New System.Drawing.Point(283, 357)
        Me.txtNumHighAlarm_CH1.Name = "txtNumHighAlarm_CH1"
        Me.txtNumHighAlarm_CH1.ReadOnly = True
        Me.txtNumHighAlarm_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtNumHighAlarm_CH1.TabIndex = 0
        Me.txtNumHighAlarm_CH1.TabStop = False
        Me.txtNumHighAlarm_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumHighAlarm_CH0
        '
        Me.txtNumHighAlarm_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumHighAlarm_CH0.Location = New System.Drawing.Point(185, 357)
        Me.txtNumHighAlarm_CH0.Name = "txtNumHighAlarm_CH0"
        Me.txtNumHighAlarm_CH0.ReadOnly = True
        Me.txtNumHighAlarm_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtNumHighAlarm_CH0.TabIndex = 0
        Me.txtNumHighAlarm_CH0.TabStop = False
        Me.txtNumHighAlarm_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 348)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(165, 44)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "# High Alarms:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLastHAlarm_CH4
        '
        Me.txtLastHAlarm_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastHAlarm_CH4.Location = New System.Drawing.Point(574, 174)
        Me.txtLastHAlarm_CH4.Name = "txtLastHAlarm_CH4"
        Me.txtLastHAlarm_CH4.ReadOnly = True
        Me.txtLastHAlarm_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtLastHAlarm_CH4.TabIndex = 0
        Me.txtLastHAlarm_CH4.TabStop = False
        Me.txtLastHAlarm_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastHAlarm_CH2
        '
        Me.txtLastHAlarm_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastHAlarm_CH2.Location = New System.Drawing.Point(381, 174)
        Me.txtLastHAlarm_CH2.Name = "txtLastHAlarm_CH2"
        Me.txtLastHAlarm_CH2.ReadOnly = True
        Me.txtLastHAlarm_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtLastHAlarm_CH2.TabIndex = 0
        Me.txtLastHAlarm_CH2.TabStop = False
        Me.txtLastHAlarm_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastHAlarm_CH1
        '
        Me.txtLastHAlarm_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastHAlarm_CH1.Location = New System.Drawing.Point(283, 174)
        Me.txtLastHAlarm_CH1.Name = "txtLastHAlarm_CH1"
        Me.txtLastHAlarm_CH1.ReadOnly = True
        Me.txtLastHAlarm_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtLastHAlarm_CH1.TabIndex = 0
        Me.txtLastHAlarm_CH1.TabStop = False
        Me.txtLastHAlarm_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastHAlarm_CH0
        '
        Me.txtLastHAlarm_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastHAlarm_CH0.Location = New System.Drawing.Point(185, 174)
        Me.txtLastHAlarm_CH0.Name = "txtLastHAlarm_CH0"
        Me.txtLastHAlarm_CH0.ReadOnly = True
        Me.txtLastHAlarm_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtLastHAlarm_CH0.TabIndex = 0
        Me.txtLastHAlarm_CH0.TabStop = False
        Me.txtLastHAlarm_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(15, 165)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(165, 44)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Last High Alarm:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLastAlarm_CH4
        '
        Me.txtLastAlarm_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastAlarm_CH4.Location = New System.Drawing.Point(574, 130)
        Me.txtLastAlarm_CH4.Name = "txtLastAlarm_CH4"
        Me.txtLastAlarm_CH4.ReadOnly = True
        Me.txtLastAlarm_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtLastAlarm_CH4.TabIndex = 0
        Me.txtLastAlarm_CH4.TabStop = False
        Me.txtLastAlarm_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastAlarm_CH2
        '
        Me.txtLastAlarm_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastAlarm_CH2.Location = New System.Drawing.Point(381, 130)
        Me.txtLastAlarm_CH2.Name = "txtLastAlarm_CH2"
        Me.txtLastAlarm_CH2.ReadOnly = True
        Me.txtLastAlarm_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtLastAlarm_CH2.TabIndex = 0
        Me.txtLastAlarm_CH2.TabStop = False
        Me.txtLastAlarm_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastAlarm_CH1
        '
        Me.txtLastAlarm_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastAlarm_CH1.Location = New System.Drawing.Point(283, 130)
        Me.txtLastAlarm_CH1.Name = "txtLastAlarm_CH1"
        Me.txtLastAlarm_CH1.ReadOnly = True
        Me.txtLastAlarm_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtLastAlarm_CH1.TabIndex = 0
        Me.txtLastAlarm_CH1.TabStop = False
        Me.txtLastAlarm_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastAlarm_CH0
        '
        Me.txtLastAlarm_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastAlarm_CH0.Location = New System.Drawing.Point(185, 130)
        Me.txtLastAlarm_CH0.Name = "txtLastAlarm_CH0"
        Me.txtLastAlarm_CH0.ReadOnly = True
        Me.txtLastAlarm_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtLastAlarm_CH0.TabIndex = 0
        Me.txtLastAlarm_CH0.TabStop = False
        Me.txtLastAlarm_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(15, 121)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(165, 44)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Last Alarm:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtLastLAlarm_CH4
        '
        Me.txtLastLAlarm_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastLAlarm_CH4.Location = New System.Drawing.Point(574, 218)
        Me.txtLastLAlarm_CH4.Name = "txtLastLAlarm_CH4"
        Me.txtLastLAlarm_CH4.ReadOnly = True
        Me.txtLastLAlarm_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtLastLAlarm_CH4.TabIndex = 0
        Me.txtLastLAlarm_CH4.TabStop = False
        Me.txtLastLAlarm_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastLAlarm_CH2
        '
        Me.txtLastLAlarm_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastLAlarm_CH2.Location = New System.Drawing.Point(381, 218)
        Me.txtLastLAlarm_CH2.Name = "txtLastLAlarm_CH2"
        Me.txtLastLAlarm_CH2.ReadOnly = True
        Me.txtLastLAlarm_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtLastLAlarm_CH2.TabIndex = 0
        Me.txtLastLAlarm_CH2.TabStop = False
        Me.txtLastLAlarm_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastLAlarm_CH1
        '
        Me.txtLastLAlarm_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastLAlarm_CH1.Location = New System.Drawing.Point(283, 218)
        Me.txtLastLAlarm_CH1.Name = "txtLastLAlarm_CH1"
        Me.txtLastLAlarm_CH1.ReadOnly = True
        Me.txtLastLAlarm_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtLastLAlarm_CH1.TabIndex = 0
        Me.txtLastLAlarm_CH1.TabStop = False
        Me.txtLastLAlarm_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastLAlarm_CH0
        '
        Me.txtLastLAlarm_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastLAlarm_CH0.Location = New System.Drawing.Point(185, 218)
        Me.txtLastLAlarm_CH0.Name = "txtLastLAlarm_CH0"
        Me.txtLastLAlarm_CH0.ReadOnly = True
        Me.txtLastLAlarm_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtLastLAlarm_CH0.TabIndex = 0
        Me.txtLastLAlarm_CH0.TabStop = False
        Me.txtLastLAlarm_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(15, 209)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(165, 44)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Last Low Alarm:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClear_NumLowAlarms
        '
        Me.btnClear_NumLowAlarms.BackColor = System.Drawing.Color.Violet
        Me.btnClear_NumLowAlarms.Enabled = False
        Me.btnClear_NumLowAlarms.Location = New System.Drawing.Point(670, 400)
        Me.btnClear_NumLowAlarms.Name = "btnClear_NumLowAlarms"
        Me.btnClear_NumLowAlarms.Size = New System.Drawing.Size(72, 31)
        Me.btnClear_NumLowAlarms.TabIndex = 10
        Me.btnClear_NumLowAlarms.Text = "C"
        Me.btnClear_NumLowAlarms.UseVisualStyleBackColor = False
        '
        'txtNumLowAlarm_CH4
        '
        Me.txtNumLowAlarm_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLowAlarm_CH4.Location = New System.Drawing.Point(574, 404)
        Me.txtNumLowAlarm_CH4.Name = "txtNumLowAlarm_CH4"
        Me.txtNumLowAlarm_CH4.ReadOnly = True
        Me.txtNumLowAlarm_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtNumLowAlarm_CH4.TabIndex = 0
        Me.txtNumLowAlarm_CH4.TabStop = False
        Me.txtNumLowAlarm_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumLowAlarm_CH2
        '
        Me.txtNumLowAlarm_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLowAlarm_CH2.Location = New System.Drawing.Point(381, 404)
        Me.txtNumLowAlarm_CH2.Name = "txtNumLowAlarm_CH2"
        Me.txtNumLowAlarm_CH2.ReadOnly = True
        Me.txtNumLowAlarm_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtNumLowAlarm_CH2.TabIndex = 0
        Me.txtNumLowAlarm_CH2.TabStop = False
        Me.txtNumLowAlarm_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumLowAlarm_CH1
        '
        Me.txtNumLowAlarm_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLowAlarm_CH1.Location = New System.Drawing.Point(283, 404)
        Me.txtNumLowAlarm_CH1.Name = "txtNumLowAlarm_CH1"
        Me.txtNumLowAlarm_CH1.ReadOnly = True
        Me.txtNumLowAlarm_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtNumLowAlarm_CH1.TabIndex = 0
        Me.txtNumLowAlarm_CH1.TabStop = False
        Me.txtNumLowAlarm_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumLowAlarm_CH0
        '
        Me.txtNumLowAlarm_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLowAlarm_CH0.Location = New System.Drawing.Point(185, 404)
        Me.txtNumLowAlarm_CH0.Name = "txtNumLowAlarm_CH0"
        Me.txtNumLowAlarm_CH0.ReadOnly = True
        Me.txtNumLowAlarm_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtNumLowAlarm_CH0.TabIndex = 0
        Me.txtNumLowAlarm_CH0.TabStop = False
        Me.txtNumLowAlarm_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(15, 395)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(165, 44)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "# Low Alarms:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClear_LowestLoad
        '
        Me.btnClear_LowestLoad.BackColor = System.Drawing.Color.Violet
        Me.btnClear_LowestLoad.Enabled = False
        Me.btnClear_LowestLoad.Location = New System.Drawing.Point(670, 86)
        Me.btnClear_LowestLoad.Name = "btnClear_LowestLoad"
        Me.btnClear_LowestLoad.Size = New System.Drawing.Size(72, 31)
        Me.btnClear_LowestLoad.TabIndex = 3
        Me.btnClear_LowestLoad.Text = "C"
        Me.btnClear_LowestLoad.UseVisualStyleBackColor = False
        '
        'txtLowLoad_CH4
        '
        Me.txtLowLoad_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowLoad_CH4.Location = New System.Drawing.Point(574, 87)
        Me.txtLowLoad_CH4.Name = "txtLowLoad_CH4"
        Me.txtLowLoad_CH4.ReadOnly = True
        Me.txtLowLoad_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtLowLoad_CH4.TabIndex = 0
        Me.txtLowLoad_CH4.TabStop = False
        Me.txtLowLoad_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowLoad_CH2
        '
        Me.txtLowLoad_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowLoad_CH2.Location = New System.Drawing.Point(381, 87)
        Me.txtLowLoad_CH2.Name = "txtLowLoad_CH2"
        Me.txtLowLoad_CH2.ReadOnly = True
        Me.txtLowLoad_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtLowLoad_CH2.TabIndex = 0
        Me.txtLowLoad_CH2.TabStop = False
        Me.txtLowLoad_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowLoad_CH1
        '
        Me.txtLowLoad_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowLoad_CH1.Location = New System.Drawing.Point(283, 87)
        Me.txtLowLoad_CH1.Name = "txtLowLoad_CH1"
        Me.txtLowLoad_CH1.ReadOnly = True
        Me.txtLowLoad_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtLowLoad_CH1.TabIndex = 0
        Me.txtLowLoad_CH1.TabStop = False
        Me.txtLowLoad_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowLoad_CH0
        '
        Me.txtLowLoad_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowLoad_CH0.Location = New System.Drawing.Point(185, 87)
        Me.txtLowLoad_CH0.Name = "txtLowLoad_CH0"
        Me.txtLowLoad_CH0.ReadOnly = True
        Me.txtLowLoad_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtLowLoad_CH0.TabIndex = 0
        Me.txtLowLoad_CH0.TabStop = False
        Me.txtLowLoad_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(15, 78)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(165, 44)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Lowest Load:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClear_NumCapAlarms
        '
        Me.btnClear_NumCapAlarms.BackColor = System.Drawing.Color.Violet
        Me.btnClear_NumCapAlarms.Enabled = False
        Me.btnClear_NumCapAlarms.Location = New System.Drawing.Point(670, 259)
        Me.btnClear_NumCapAlarms.Name = "btnClear_NumCapAlarms"
        Me.btnClear_NumCapAlarms.Size = New System.Drawing.Size(72, 31)
        Me.btnClear_NumCapAlarms.TabIndex = 7
        Me.btnClear_NumCapAlarms.Text = "C"
        Me.btnClear_NumCapAlarms.UseVisualStyleBackColor = False
        '
        'txtNumCapAlarm_CH4
        '
        Me.txtNumCapAlarm_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCapAlarm_CH4.Location = New System.Drawing.Point(574, 262)
        Me.txtNumCapAlarm_CH4.Name = "txtNumCapAlarm_CH4"
        Me.txtNumCapAlarm_CH4.ReadOnly = True
        Me.txtNumCapAlarm_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCapAlarm_CH4.TabIndex = 0
        Me.txtNumCapAlarm_CH4.TabStop = False
        Me.txtNumCapAlarm_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCapAlarm_CH2
        '
        Me.txtNumCapAlarm_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCapAlarm_CH2.Location = New System.Drawing.Point(381, 262)
        Me.txtNumCapAlarm_CH2.Name = "txtNumCapAlarm_CH2"
        Me.txtNumCapAlarm_CH2.ReadOnly = True
        Me.txtNumCapAlarm_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCapAlarm_CH2.TabIndex = 0
        Me.txtNumCapAlarm_CH2.TabStop = False
        Me.txtNumCapAlarm_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCapAlarm_CH1
        '
        Me.txtNumCapAlarm_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCapAlarm_CH1.Location = New System.Drawing.Point(283, 262)
        Me.txtNumCapAlarm_CH1.Name = "txtNumCapAlarm_CH1"
        Me.txtNumCapAlarm_CH1.ReadOnly = True
        Me.txtNumCapAlarm_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCapAlarm_CH1.TabIndex = 0
        Me.txtNumCapAlarm_CH1.TabStop = False
        Me.txtNumCapAlarm_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCapAlarm_CH0
        '
        Me.txtNumCapAlarm_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCapAlarm_CH0.Location = New System.Drawing.Point(185, 262)
        Me.txtNumCapAlarm_CH0.Name = "txtNumCapAlarm_CH0"
        Me.txtNumCapAlarm_CH0.ReadOnly = True
        Me.txtNumCapAlarm_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCapAlarm_CH0.TabIndex = 0
        Me.txtNumCapAlarm_CH0.TabStop = False
        Me.txtNumCapAlarm_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 253)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(165, 44)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "# Capacity Alarms:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClear_NumRevAlarms
        '
        Me.btnClear_NumRevAlarms.BackColor = System.Drawing.Color.Violet
        Me.btnClear_NumRevAlarms.Enabled = False
        Me.btnClear_NumRevAlarms.Location = New System.Drawing.Point(670, 446)
        Me.btnClear_NumRevAlarms.Name = "btnClear_NumRevAlarms"
        Me.btnClear_NumRevAlarms.Size = New System.Drawing.Size(72, 31)
        Me.btnClear_NumRevAlarms.TabIndex = 11
        Me.btnClear_NumRevAlarms.Text = "C"
        Me.btnClear_NumRevAlarms.UseVisualStyleBackColor = False
        '
        'txtNumRevAlarm_CH4
        '
        Me.txtNumRevAlarm_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRevAlarm_CH4.Location = New System.Drawing.Point(574, 450)
        Me.txtNumRevAlarm_CH4.Name = "txtNumRevAlarm_CH4"
        Me.txtNumRevAlarm_CH4.ReadOnly = True
        Me.txtNumRevAlarm_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtNumRevAlarm_CH4.TabIndex = 0
        Me.txtNumRevAlarm_CH4.TabStop = False
        Me.txtNumRevAlarm_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumRevAlarm_CH2
        '
        Me.txtNumRevAlarm_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRevAlarm_CH2.Location = New System.Drawing.Point(381, 450)
        Me.txtNumRevAlarm_CH2.Name = "txtNumRevAlarm_CH2"
        Me.txtNumRevAlarm_CH2.ReadOnly = True
        Me.txtNumRevAlarm_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtNumRevAlarm_CH2.TabIndex = 0
        Me.txtNumRevAlarm_CH2.TabStop = False
        Me.txtNumRevAlarm_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumRevAlarm_CH1
        '
        Me.txtNumRevAlarm_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRevAlarm_CH1.Location = New System.Drawing.Point(283, 450)
        Me.txtNumRevAlarm_CH1.Name = "txtNumRevAlarm_CH1"
        Me.txtNumRevAlarm_CH1.ReadOnly = True
        Me.txtNumRevAlarm_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtNumRevAlarm_CH1.TabIndex = 0
        Me.txtNumRevAlarm_CH1.TabStop = False
        Me.txtNumRevAlarm_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumRevAlarm_CH0
        '
        Me.txtNumRevAlarm_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRevAlarm_CH0.Location = New System.Drawing.Point(185, 450)
        Me.txtNumRevAlarm_CH0.Name = "txtNumRevAlarm_CH0"
        Me.txtNumRevAlarm_CH0.ReadOnly = True
        Me.txtNumRevAlarm_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtNumRevAlarm_CH0.TabIndex = 0
        Me.txtNumRevAlarm_CH0.TabStop = False
        Me.txtNumRevAlarm_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(15, 441)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(165, 44)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "# Reverse Alarms:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnClear_NumCCMAlarms
        '
        Me.btnClear_NumCCMAlarms.BackColor = System.Drawing.Color.Violet
        Me.btnClear_NumCCMAlarms.Enabled = False
        Me.btnClear_NumCCMAlarms.Location = New System.Drawing.Point(670, 307)
        Me.btnClear_NumCCMAlarms.Name = "btnClear_NumCCMAlarms"
        Me.btnClear_NumCCMAlarms.Size = New System.Drawing.Size(72, 31)
        Me.btnClear_NumCCMAlarms.TabIndex = 8
        Me.btnClear_NumCCMAlarms.Text = "C"
        Me.btnClear_NumCCMAlarms.UseVisualStyleBackColor = False
        '
        'txtNumCCMAlarm_CH4
        '
        Me.txtNumCCMAlarm_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCCMAlarm_CH4.Location = New System.Drawing.Point(574, 310)
        Me.txtNumCCMAlarm_CH4.Name = "txtNumCCMAlarm_CH4"
        Me.txtNumCCMAlarm_CH4.ReadOnly = True
        Me.txtNumCCMAlarm_CH4.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCCMAlarm_CH4.TabIndex = 0
        Me.txtNumCCMAlarm_CH4.TabStop = False
        Me.txtNumCCMAlarm_CH4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCCMAlarm_CH2
        '
        Me.txtNumCCMAlarm_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCCMAlarm_CH2.Location = New System.Drawing.Point(381, 310)
        Me.txtNumCCMAlarm_CH2.Name = "txtNumCCMAlarm_CH2"
        Me.txtNumCCMAlarm_CH2.ReadOnly = True
        Me.txtNumCCMAlarm_CH2.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCCMAlarm_CH2.TabIndex = 0
        Me.txtNumCCMAlarm_CH2.TabStop = False
        Me.txtNumCCMAlarm_CH2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCCMAlarm_CH1
        '
        Me.txtNumCCMAlarm_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCCMAlarm_CH1.Location = New System.Drawing.Point(283, 310)
        Me.txtNumCCMAlarm_CH1.Name = "txtNumCCMAlarm_CH1"
        Me.txtNumCCMAlarm_CH1.ReadOnly = True
        Me.txtNumCCMAlarm_CH1.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCCMAlarm_CH1.TabIndex = 0
        Me.txtNumCCMAlarm_CH1.TabStop = False
        Me.txtNumCCMAlarm_CH1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCCMAlarm_CH0
        '
        Me.txtNumCCMAlarm_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCCMAlarm_CH0.Location = New System.Drawing.Point(185, 310)
        Me.txtNumCCMAlarm_CH0.Name = "txtNumCCMAlarm_CH0"
        Me.txtNumCCMAlarm_CH0.ReadOnly = True
        Me.txtNumCCMAlarm_CH0.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCCMAlarm_CH0.TabIndex = 0
        Me.txtNumCCMAlarm_CH0.TabStop = False
        Me.txtNumCCMAlarm_CH0.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(15, 301)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(165, 44)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "# CCM Alarms:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TBCNTRL_Statistics
        '
        Me.TBCNTRL_Statistics.Controls.Add(Me.TabPage1)
        Me.TBCNTRL_Statistics.Controls.Add(Me.TabPage2)
        Me.TBCNTRL_Statistics.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TBCNTRL_Statistics.Location = New System.Drawing.Point(12, 12)
        Me.TBCNTRL_Statistics.Name = "TBCNTRL_Statistics"
        Me.TBCNTRL_Statistics.SelectedIndex = 0
        Me.TBCNTRL_Statistics.Size = New System.Drawing.Size(766, 517)
        Me.TBCNTRL_Statistics.TabIndex = 12
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.Label11)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.Label9)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.txtNumRevAlarm_CH0)
        Me.TabPage1.Controls.Add(Me.txtNumLowAlarm_CH0)
        Me.TabPage1.Controls.Add(Me.txtNumHighAlarm_CH0)
        Me.TabPage1.Controls.Add(Me.txtNumCCMAlarm_CH0)
        Me.TabPage1.Controls.Add(Me.txtNumCapAlarm_CH0)
        Me.TabPage1.Controls.Add(Me.txtLastLAlarm_CH0)
        Me.TabPage1.Controls.Add(Me.txtLastHAlarm_CH0)
        Me.TabPage1.Controls.Add(Me.txtLastAlarm_CH0)
        Me.TabPage1.Controls.Add(Me.txtLowLoad_CH0)
        Me.TabPage1.Controls.Add(Me.txtHighLoad_CH0)
        Me.TabPage1.Controls.Add(Me.txtNumRevAlarm_CH1)
        Me.TabPage1.Controls.Add(Me.txtNumLowAlarm_CH1)
        Me.TabPage1.Controls.Add(Me.txtNumHighAlarm_CH1)
        Me.TabPage1.Controls.Add(Me.txtNumCCMAlarm_CH1)
        Me.TabPage1.Controls.Add(Me.txtNumCapAlarm_CH1)
        Me.TabPage1.Controls.Add(Me.txtLastLAlarm_CH1)
        Me.TabPage1.Controls.Add(Me.txtLastHAlarm_CH1)
        Me.TabPage1.Controls.Add(Me.txtLastAlarm_CH1)
        Me.TabPage1.Controls.Add(Me.txtLowLoad_CH1)
        Me.TabPage1.Controls.Add(Me.txtHighLoad_CH1)
        Me.TabPage1.Controls.Add(Me.txtHighLoad_CH2)
        Me.TabPage1.Controls.Add(Me.lblCH0)
        Me.TabPage1.Controls.Add(Me.txtLowLoad_CH2)
        Me.TabPage1.Controls.Add(Me.txtLastAlarm_CH2)
        Me.TabPage1.Controls.Add(Me.txtLastHAlarm_CH2)
        Me.TabPage1.Controls.Add(Me.txtLastLAlarm_CH2)
        Me.TabPage1.Controls.Add(Me.txtNumCapAlarm_CH2)
        Me.TabPage1.Controls.Add(Me.txtNumCCMAlarm_CH2)
        Me.TabPage1.Controls.Add(Me.txtNumHighAlarm_CH2)
        Me.TabPage1.Controls.Add(Me.txtNumLowAlarm_CH2)
        Me.TabPage1.Controls.Add(Me.txtNumRevAlarm_CH2)
        Me.TabPage1.Controls.Add(Me.txtNumRevAlarm_CH3)
        Me.TabPage1.Controls.Add(Me.lblCH2)
        Me.TabPage1.Controls.Add(Me.lblCH1)
        Me.TabPage1.Controls.Add(Me.txtNumLowAlarm_CH3)
        Me.TabPage1.Controls.Add(Me.txtNumHighAlarm_CH3)
        Me.TabPage1.Controls.Add(Me.txtNumCCMAlarm_CH3)
        Me.TabPage1.Controls.Add(Me.txtNumCapAlarm_CH3)
        Me.TabPage1.Controls.Add(Me.txtLastLAlarm_CH3)
        Me.TabPage1.Controls.Add(Me.txtLastHAlarm_CH3)
        Me.TabPage1.Controls.Add(Me.txtLastAlarm_CH3)
        Me.TabPage1.Controls.Add(Me.txtLowLoad_CH3)
        Me.TabPage1.Controls.Add(Me.txtHighLoad_CH3)
        Me.TabPage1.Controls.Add(Me.txtHighLoad_CH4)
        Me.TabPage1.Controls.Add(Me.txtLowLoad_CH4)
        Me.TabPage1.Controls.Add(Me.txtLastAlarm_CH4)
        Me.TabPage1.Controls.Add(Me.txtLastHAlarm_CH4)
        Me.TabPage1.Controls.Add(Me.txtLastLAlarm_CH4)
        Me.TabPage1.Controls.Add(Me.txtNumCapAlarm_CH4)
        Me.TabPage1.Controls.Add(Me.txtNumCCMAlarm_CH4)
        Me.TabPage1.Controls.Add(Me.txtNumHighAlarm_CH4)
        Me.TabPage1.Controls.Add(Me.txtNumLowAlarm_CH4)
        Me.TabPage1.Controls.Add(Me.txtNumRevAlarm_CH4)
        Me.TabPage1.Controls.Add(Me.lblCH4)
        Me.TabPage1.Controls.Add(Me.lblCH3)
        Me.TabPage1.Controls.Add(Me.btnClear_NumCapAlarms)
        Me.TabPage1.Controls.Add(Me.btnClear_NumCCMAlarms)
        Me.TabPage1.Controls.Add(Me.btnClear_NumHighAlarms)
        Me.TabPage1.Controls.Add(Me.btnClear_NumLowAlarms)
        Me.TabPage1.Controls.Add(Me.btnClear_NumRevAlarms)
        Me.TabPage1.Controls.Add(Me.btnClear_LowestLoad)
        Me.TabPage1.Controls.Add(Me.btnClear_HighLoad)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(758, 488)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Outer Slide"
        '
        'txtNumRevAlarm_CH3
        '
        Me.txtNumRevAlarm_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRevAlarm_CH3.Location = New System.Drawing.Point(478, 450)
        Me.txtNumRevAlarm_CH3.Name = "txtNumRevAlarm_CH3"
        Me.txtNumRevAlarm_CH3.ReadOnly = True
        Me.txtNumRevAlarm_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtNumRevAlarm_CH3.TabIndex = 0
        Me.txtNumRevAlarm_CH3.TabStop = False
        Me.txtNumRevAlarm_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumLowAlarm_CH3
        '
        Me.txtNumLowAlarm_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLowAlarm_CH3.Location = New System.Drawing.Point(478, 404)
        Me.txtNumLowAlarm_CH3.Name = "txtNumLowAlarm_CH3"
        Me.txtNumLowAlarm_CH3.ReadOnly = True
        Me.txtNumLowAlarm_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtNumLowAlarm_CH3.TabIndex = 0
        Me.txtNumLowAlarm_CH3.TabStop = False
        Me.txtNumLowAlarm_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumHighAlarm_CH3
        '
        Me.txtNumHighAlarm_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumHighAlarm_CH3.Location = New System.Drawing.Point(478, 357)
        Me.txtNumHighAlarm_CH3.Name = "txtNumHighAlarm_CH3"
        Me.txtNumHighAlarm_CH3.ReadOnly = True
        Me.txtNumHighAlarm_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtNumHighAlarm_CH3.TabIndex = 0
        Me.txtNumHighAlarm_CH3.TabStop = False
        Me.txtNumHighAlarm_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCCMAlarm_CH3
        '
        Me.txtNumCCMAlarm_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCCMAlarm_CH3.Location = New System.Drawing.Point(478, 310)
        Me.txtNumCCMAlarm_CH3.Name = "txtNumCCMAlarm_CH3"
        Me.txtNumCCMAlarm_CH3.ReadOnly = True
        Me.txtNumCCMAlarm_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCCMAlarm_CH3.TabIndex = 0
        Me.txtNumCCMAlarm_CH3.TabStop = False
        Me.txtNumCCMAlarm_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCapAlarm_CH3
        '
        Me.txtNumCapAlarm_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCapAlarm_CH3.Location = New System.Drawing.Point(478, 262)
        Me.txtNumCapAlarm_CH3.Name = "txtNumCapAlarm_CH3"
        Me.txtNumCapAlarm_CH3.ReadOnly = True
        Me.txtNumCapAlarm_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCapAlarm_CH3.TabIndex = 0
        Me.txtNumCapAlarm_CH3.TabStop = False
        Me.txtNumCapAlarm_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastLAlarm_CH3
        '
        Me.txtLastLAlarm_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastLAlarm_CH3.Location = New System.Drawing.Point(478, 218)
        Me.txtLastLAlarm_CH3.Name = "txtLastLAlarm_CH3"
        Me.txtLastLAlarm_CH3.ReadOnly = True
        Me.txtLastLAlarm_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtLastLAlarm_CH3.TabIndex = 0
        Me.txtLastLAlarm_CH3.TabStop = False
        Me.txtLastLAlarm_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastHAlarm_CH3
        '
        Me.txtLastHAlarm_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastHAlarm_CH3.Location = New System.Drawing.Point(478, 174)
        Me.txtLastHAlarm_CH3.Name = "txtLastHAlarm_CH3"
        Me.txtLastHAlarm_CH3.ReadOnly = True
        Me.txtLastHAlarm_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtLastHAlarm_CH3.TabIndex = 0
        Me.txtLastHAlarm_CH3.TabStop = False
        Me.txtLastHAlarm_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastAlarm_CH3
        '
        Me.txtLastAlarm_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastAlarm_CH3.Location = New System.Drawing.Point(478, 130)
        Me.txtLastAlarm_CH3.Name = "txtLastAlarm_CH3"
        Me.txtLastAlarm_CH3.ReadOnly = True
        Me.txtLastAlarm_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtLastAlarm_CH3.TabIndex = 0
        Me.txtLastAlarm_CH3.TabStop = False
        Me.txtLastAlarm_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowLoad_CH3
        '
        Me.txtLowLoad_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowLoad_CH3.Location = New System.Drawing.Point(478, 87)
        Me.txtLowLoad_CH3.Name = "txtLowLoad_CH3"
        Me.txtLowLoad_CH3.ReadOnly = True
        Me.txtLowLoad_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtLowLoad_CH3.TabIndex = 0
        Me.txtLowLoad_CH3.TabStop = False
        Me.txtLowLoad_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighLoad_CH3
        '
        Me.txtHighLoad_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighLoad_CH3.Location = New System.Drawing.Point(478, 46)
        Me.txtHighLoad_CH3.Name = "txtHighLoad_CH3"
        Me.txtHighLoad_CH3.ReadOnly = True
        Me.txtHighLoad_CH3.Size = New System.Drawing.Size(80, 26)
        Me.txtHighLoad_CH3.TabIndex = 0
        Me.txtHighLoad_CH3.TabStop = False
        Me.txtHighLoad_CH3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage2.Controls.Add(Me.Label5)
        Me.TabPage2.Controls.Add(Me.Label6)
        Me.TabPage2.Controls.Add(Me.Label12)
        Me.TabPage2.Controls.Add(Me.Label13)
        Me.TabPage2.Controls.Add(Me.Label14)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.Label16)
        Me.TabPage2.Controls.Add(Me.Label17)
        Me.TabPage2.Controls.Add(Me.Label18)
        Me.TabPage2.Controls.Add(Me.Label19)
        Me.TabPage2.Controls.Add(Me.txtNumRevAlarm_CH5)
        Me.TabPage2.Controls.Add(Me.txtNumLowAlarm_CH5)
        Me.TabPage2.Controls.Add(Me.txtNumHighAlarm_CH5)
        Me.TabPage2.Controls.Add(Me.txtNumCCMAlarm_CH5)
        Me.TabPage2.Controls.Add(Me.txtNumCapAlarm_CH5)
        Me.TabPage2.Controls.Add(Me.txtLastLAlarm_CH5)
        Me.TabPage2.Controls.Add(Me.txtLastHAlarm_CH5)
        Me.TabPage2.Controls.Add(Me.txtLastAlarm_CH5)
        Me.TabPage2.Controls.Add(Me.txtLowLoad_CH5)
        Me.TabPage2.Controls.Add(Me.txtHighLoad_CH5)
        Me.TabPage2.Controls.Add(Me.txtNumRevAlarm_CH6)
        Me.TabPage2.Controls.Add(Me.txtNumLowAlarm_CH6)
        Me.TabPage2.Controls.Add(Me.txtNumHighAlarm_CH6)
        Me.TabPage2.Controls.Add(Me.txtNumCCMAlarm_CH6)
        Me.TabPage2.Controls.Add(Me.txtNumCapAlarm_CH6)
        Me.TabPage2.Controls.Add(Me.txtLastLAlarm_CH6)
        Me.TabPage2.Controls.Add(Me.txtLastHAlarm_CH6)
        Me.TabPage2.Controls.Add(Me.txtLastAlarm_CH6)
        Me.TabPage2.Controls.Add(Me.txtLowLoad_CH6)
        Me.TabPage2.Controls.Add(Me.txtHighLoad_CH6)
        Me.TabPage2.Controls.Add(Me.txtHighLoad_CH7)
        Me.TabPage2.Controls.Add(Me.lblCH5)
        Me.TabPage2.Controls.Add(Me.txtLowLoad_CH7)
        Me.TabPage2.Controls.Add(Me.txtLastAlarm_CH7)
        Me.TabPage2.Controls.Add(Me.txtLastHAlarm_CH7)
        Me.TabPage2.Controls.Add(Me.txtLastLAlarm_CH7)
        Me.TabPage2.Controls.Add(Me.txtNumCapAlarm_CH7)
        Me.TabPage2.Controls.Add(Me.txtNumCCMAlarm_CH7)
        Me.TabPage2.Controls.Add(Me.txtNumHighAlarm_CH7)
        Me.TabPage2.Controls.Add(Me.txtNumLowAlarm_CH7)
        Me.TabPage2.Controls.Add(Me.txtNumRevAlarm_CH7)
        Me.TabPage2.Controls.Add(Me.txtNumRevAlarm_CH8)
        Me.TabPage2.Controls.Add(Me.lblCH7)
        Me.TabPage2.Controls.Add(Me.lblCH6)
        Me.TabPage2.Controls.Add(Me.txtNumLowAlarm_CH8)
        Me.TabPage2.Controls.Add(Me.txtNumHighAlarm_CH8)
        Me.TabPage2.Controls.Add(Me.txtNumCCMAlarm_CH8)
        Me.TabPage2.Controls.Add(Me.txtNumCapAlarm_CH8)
        Me.TabPage2.Controls.Add(Me.txtLastLAlarm_CH8)
        Me.TabPage2.Controls.Add(Me.txtLastHAlarm_CH8)
        Me.TabPage2.Controls.Add(Me.txtLastAlarm_CH8)
        Me.TabPage2.Controls.Add(Me.txtLowLoad_CH8)
        Me.TabPage2.Controls.Add(Me.txtHighLoad_CH8)
        Me.TabPage2.Controls.Add(Me.txtHighLoad_CH9)
        Me.TabPage2.Controls.Add(Me.txtLowLoad_CH9)
        Me.TabPage2.Controls.Add(Me.txtLastAlarm_CH9)
        Me.TabPage2.Controls.Add(Me.txtLastHAlarm_CH9)
        Me.TabPage2.Controls.Add(Me.txtLastLAlarm_CH9)
        Me.TabPage2.Controls.Add(Me.txtNumCapAlarm_CH9)
        Me.TabPage2.Controls.Add(Me.txtNumCCMAlarm_CH9)
        Me.TabPage2.Controls.Add(Me.txtNumHighAlarm_CH9)
        Me.TabPage2.Controls.Add(Me.txtNumLowAlarm_CH9)
        Me.TabPage2.Controls.Add(Me.txtNumRevAlarm_CH9)
        Me.TabPage2.Controls.Add(Me.lblCH9)
        Me.TabPage2.Controls.Add(Me.lblCH8)
        Me.TabPage2.Controls.Add(Me.btnClear_Inner_NumCapAlarms)
        Me.TabPage2.Controls.Add(Me.btnClear_Inner_NumCCMAlarms)
        Me.TabPage2.Controls.Add(Me.btnClear_Inner_NumHighAlarms)
        Me.TabPage2.Controls.Add(Me.btnClear_Inner_NumLowAlarms)
        Me.TabPage2.Controls.Add(Me.btnClear_Inner_NumRevAlarms)
        Me.TabPage2.Controls.Add(Me.btnClear_Inner_LowestLoad)
        Me.TabPage2.Controls.Add(Me.btnClear_Inner_HighLoad)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(758, 488)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Inner Slide"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(15, 37)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(165, 44)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "Highest Load:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(15, 78)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(165, 44)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "Lowest Load:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(15, 121)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(165, 44)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "Last Alarm:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(15, 165)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(165, 44)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Last High Alarm:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(15, 209)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(165, 44)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "Last Low Alarm:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(15, 253)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(165, 44)
        Me.Label15.TabIndex = 13
        Me.Label15.Text = "# Capacity Alarms:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(15, 301)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(165, 44)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "# CCM Alarms:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(15, 348)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(165, 44)
        Me.Label17.TabIndex = 14
        Me.Label17.Text = "# High Alarms:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(15, 395)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(165, 44)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "# Low Alarms:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(15, 441)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(165, 44)
        Me.Label19.TabIndex = 15
        Me.Label19.Text = "# Reverse Alarms:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtNumRevAlarm_CH5
        '
        Me.txtNumRevAlarm_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRevAlarm_CH5.Location = New System.Drawing.Point(185, 450)
        Me.txtNumRevAlarm_CH5.Name = "txtNumRevAlarm_CH5"
        Me.txtNumRevAlarm_CH5.ReadOnly = True
        Me.txtNumRevAlarm_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtNumRevAlarm_CH5.TabIndex = 28
        Me.txtNumRevAlarm_CH5.TabStop = False
        Me.txtNumRevAlarm_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumLowAlarm_CH5
        '
        Me.txtNumLowAlarm_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLowAlarm_CH5.Location = New System.Drawing.Point(185, 404)
        Me.txtNumLowAlarm_CH5.Name = "txtNumLowAlarm_CH5"
        Me.txtNumLowAlarm_CH5.ReadOnly = True
        Me.txtNumLowAlarm_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtNumLowAlarm_CH5.TabIndex = 27
        Me.txtNumLowAlarm_CH5.TabStop = False
        Me.txtNumLowAlarm_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumHighAlarm_CH5
        '
        Me.txtNumHighAlarm_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumHighAlarm_CH5.Location = New System.Drawing.Point(185, 357)
        Me.txtNumHighAlarm_CH5.Name = "txtNumHighAlarm_CH5"
        Me.txtNumHighAlarm_CH5.ReadOnly = True
        Me.txtNumHighAlarm_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtNumHighAlarm_CH5.TabIndex = 29
        Me.txtNumHighAlarm_CH5.TabStop = False
        Me.txtNumHighAlarm_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCCMAlarm_CH5
        '
        Me.txtNumCCMAlarm_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCCMAlarm_CH5.Location = New System.Drawing.Point(185, 310)
        Me.txtNumCCMAlarm_CH5.Name = "txtNumCCMAlarm_CH5"
        Me.txtNumCCMAlarm_CH5.ReadOnly = True
        Me.txtNumCCMAlarm_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCCMAlarm_CH5.TabIndex = 31
        Me.txtNumCCMAlarm_CH5.TabStop = False
        Me.txtNumCCMAlarm_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCapAlarm_CH5
        '
        Me.txtNumCapAlarm_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCapAlarm_CH5.Location = New System.Drawing.Point(185, 262)
        Me.txtNumCapAlarm_CH5.Name = "txtNumCapAlarm_CH5"
        Me.txtNumCapAlarm_CH5.ReadOnly = True
        Me.txtNumCapAlarm_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCapAlarm_CH5.TabIndex = 30
        Me.txtNumCapAlarm_CH5.TabStop = False
        Me.txtNumCapAlarm_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastLAlarm_CH5
        '
        Me.txtLastLAlarm_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastLAlarm_CH5.Location = New System.Drawing.Point(185, 218)
        Me.txtLastLAlarm_CH5.Name = "txtLastLAlarm_CH5"
        Me.txtLastLAlarm_CH5.ReadOnly = True
        Me.txtLastLAlarm_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtLastLAlarm_CH5.TabIndex = 23
        Me.txtLastLAlarm_CH5.TabStop = False
        Me.txtLastLAlarm_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastHAlarm_CH5
        '
        Me.txtLastHAlarm_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastHAlarm_CH5.Location = New System.Drawing.Point(185, 174)
        Me.txtLastHAlarm_CH5.Name = "txtLastHAlarm_CH5"
        Me.txtLastHAlarm_CH5.ReadOnly = True
        Me.txtLastHAlarm_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtLastHAlarm_CH5.TabIndex = 22
        Me.txtLastHAlarm_CH5.TabStop = False
        Me.txtLastHAlarm_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastAlarm_CH5
        '
        Me.txtLastAlarm_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastAlarm_CH5.Location = New System.Drawing.Point(185, 130)
        Me.txtLastAlarm_CH5.Name = "txtLastAlarm_CH5"
        Me.txtLastAlarm_CH5.ReadOnly = True
        Me.txtLastAlarm_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtLastAlarm_CH5.TabIndex = 24
        Me.txtLastAlarm_CH5.TabStop = False
        Me.txtLastAlarm_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowLoad_CH5
        '
        Me.txtLowLoad_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowLoad_CH5.Location = New System.Drawing.Point(185, 87)
        Me.txtLowLoad_CH5.Name = "txtLowLoad_CH5"
        Me.txtLowLoad_CH5.ReadOnly = True
        Me.txtLowLoad_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtLowLoad_CH5.TabIndex = 26
        Me.txtLowLoad_CH5.TabStop = False
        Me.txtLowLoad_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighLoad_CH5
        '
        Me.txtHighLoad_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighLoad_CH5.Location = New System.Drawing.Point(185, 46)
        Me.txtHighLoad_CH5.Name = "txtHighLoad_CH5"
        Me.txtHighLoad_CH5.ReadOnly = True
        Me.txtHighLoad_CH5.Size = New System.Drawing.Size(80, 26)
        Me.txtHighLoad_CH5.TabIndex = 25
        Me.txtHighLoad_CH5.TabStop = False
        Me.txtHighLoad_CH5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumRevAlarm_CH6
        '
        Me.txtNumRevAlarm_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRevAlarm_CH6.Location = New System.Drawing.Point(283, 450)
        Me.txtNumRevAlarm_CH6.Name = "txtNumRevAlarm_CH6"
        Me.txtNumRevAlarm_CH6.ReadOnly = True
        Me.txtNumRevAlarm_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtNumRevAlarm_CH6.TabIndex = 39
        Me.txtNumRevAlarm_CH6.TabStop = False
        Me.txtNumRevAlarm_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumLowAlarm_CH6
        '
        Me.txtNumLowAlarm_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLowAlarm_CH6.Location = New System.Drawing.Point(283, 404)
        Me.txtNumLowAlarm_CH6.Name = "txtNumLowAlarm_CH6"
        Me.txtNumLowAlarm_CH6.ReadOnly = True
        Me.txtNumLowAlarm_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtNumLowAlarm_CH6.TabIndex = 38
        Me.txtNumLowAlarm_CH6.TabStop = False
        Me.txtNumLowAlarm_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumHighAlarm_CH6
        '
        Me.txtNumHighAlarm_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumHighAlarm_CH6.Location = New System.Drawing.Point(283, 357)
        Me.txtNumHighAlarm_CH6.Name = "txtNumHighAlarm_CH6"
        Me.txtNumHighAlarm_CH6.ReadOnly = True
        Me.txtNumHighAlarm_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtNumHighAlarm_CH6.TabIndex = 40
        Me.txtNumHighAlarm_CH6.TabStop = False
        Me.txtNumHighAlarm_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCCMAlarm_CH6
        '
        Me.txtNumCCMAlarm_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCCMAlarm_CH6.Location = New System.Drawing.Point(283, 310)
        Me.txtNumCCMAlarm_CH6.Name = "txtNumCCMAlarm_CH6"
        Me.txtNumCCMAlarm_CH6.ReadOnly = True
        Me.txtNumCCMAlarm_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCCMAlarm_CH6.TabIndex = 42
        Me.txtNumCCMAlarm_CH6.TabStop = False
        Me.txtNumCCMAlarm_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCapAlarm_CH6
        '
        Me.txtNumCapAlarm_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCapAlarm_CH6.Location = New System.Drawing.Point(283, 262)
        Me.txtNumCapAlarm_CH6.Name = "txtNumCapAlarm_CH6"
        Me.txtNumCapAlarm_CH6.ReadOnly = True
        Me.txtNumCapAlarm_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCapAlarm_CH6.TabIndex = 41
        Me.txtNumCapAlarm_CH6.TabStop = False
        Me.txtNumCapAlarm_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastLAlarm_CH6
        '
        Me.txtLastLAlarm_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastLAlarm_CH6.Location = New System.Drawing.Point(283, 218)
        Me.txtLastLAlarm_CH6.Name = "txtLastLAlarm_CH6"
        Me.txtLastLAlarm_CH6.ReadOnly = True
        Me.txtLastLAlarm_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtLastLAlarm_CH6.TabIndex = 37
        Me.txtLastLAlarm_CH6.TabStop = False
        Me.txtLastLAlarm_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastHAlarm_CH6
        '
        Me.txtLastHAlarm_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastHAlarm_CH6.Location = New System.Drawing.Point(283, 174)
        Me.txtLastHAlarm_CH6.Name = "txtLastHAlarm_CH6"
        Me.txtLastHAlarm_CH6.ReadOnly = True
        Me.txtLastHAlarm_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtLastHAlarm_CH6.TabIndex = 34
        Me.txtLastHAlarm_CH6.TabStop = False
        Me.txtLastHAlarm_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastAlarm_CH6
        '
        Me.txtLastAlarm_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastAlarm_CH6.Location = New System.Drawing.Point(283, 130)
        Me.txtLastAlarm_CH6.Name = "txtLastAlarm_CH6"
        Me.txtLastAlarm_CH6.ReadOnly = True
        Me.txtLastAlarm_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtLastAlarm_CH6.TabIndex = 33
        Me.txtLastAlarm_CH6.TabStop = False
        Me.txtLastAlarm_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowLoad_CH6
        '
        Me.txtLowLoad_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowLoad_CH6.Location = New System.Drawing.Point(283, 87)
        Me.txtLowLoad_CH6.Name = "txtLowLoad_CH6"
        Me.txtLowLoad_CH6.ReadOnly = True
        Me.txtLowLoad_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtLowLoad_CH6.TabIndex = 36
        Me.txtLowLoad_CH6.TabStop = False
        Me.txtLowLoad_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighLoad_CH6
        '
        Me.txtHighLoad_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighLoad_CH6.Location = New System.Drawing.Point(283, 46)
        Me.txtHighLoad_CH6.Name = "txtHighLoad_CH6"
        Me.txtHighLoad_CH6.ReadOnly = True
        Me.txtHighLoad_CH6.Size = New System.Drawing.Size(80, 26)
        Me.txtHighLoad_CH6.TabIndex = 35
        Me.txtHighLoad_CH6.TabStop = False
        Me.txtHighLoad_CH6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighLoad_CH7
        '
        Me.txtHighLoad_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighLoad_CH7.Location = New System.Drawing.Point(381, 46)
        Me.txtHighLoad_CH7.Name = "txtHighLoad_CH7"
        Me.txtHighLoad_CH7.ReadOnly = True
        Me.txtHighLoad_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtHighLoad_CH7.TabIndex = 50
        Me.txtHighLoad_CH7.TabStop = False
        Me.txtHighLoad_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCH5
        '
        Me.lblCH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH5.Location = New System.Drawing.Point(184, 4)
        Me.lblCH5.Name = "lblCH5"
        Me.lblCH5.Size = New System.Drawing.Size(83, 36)
        Me.lblCH5.TabIndex = 32
        Me.lblCH5.Text = "Total (5)"
        Me.lblCH5.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH5.UseCompatibleTextRendering = True
        '
        'txtLowLoad_CH7
        '
        Me.txtLowLoad_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowLoad_CH7.Location = New System.Drawing.Point(381, 87)
        Me.txtLowLoad_CH7.Name = "txtLowLoad_CH7"
        Me.txtLowLoad_CH7.ReadOnly = True
        Me.txtLowLoad_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtLowLoad_CH7.TabIndex = 49
        Me.txtLowLoad_CH7.TabStop = False
        Me.txtLowLoad_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastAlarm_CH7
        '
        Me.txtLastAlarm_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastAlarm_CH7.Location = New System.Drawing.Point(381, 130)
        Me.txtLastAlarm_CH7.Name = "txtLastAlarm_CH7"
        Me.txtLastAlarm_CH7.ReadOnly = True
        Me.txtLastAlarm_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtLastAlarm_CH7.TabIndex = 51
        Me.txtLastAlarm_CH7.TabStop = False
        Me.txtLastAlarm_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastHAlarm_CH7
        '
        Me.txtLastHAlarm_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastHAlarm_CH7.Location = New System.Drawing.Point(381, 174)
        Me.txtLastHAlarm_CH7.Name = "txtLastHAlarm_CH7"
        Me.txtLastHAlarm_CH7.ReadOnly = True
        Me.txtLastHAlarm_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtLastHAlarm_CH7.TabIndex = 53
        Me.txtLastHAlarm_CH7.TabStop = False
        Me.txtLastHAlarm_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastLAlarm_CH7
        '
        Me.txtLastLAlarm_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastLAlarm_CH7.Location = New System.Drawing.Point(381, 218)
        Me.txtLastLAlarm_CH7.Name = "txtLastLAlarm_CH7"
        Me.txtLastLAlarm_CH7.ReadOnly = True
        Me.txtLastLAlarm_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtLastLAlarm_CH7.TabIndex = 52
        Me.txtLastLAlarm_CH7.TabStop = False
        Me.txtLastLAlarm_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCapAlarm_CH7
        '
        Me.txtNumCapAlarm_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCapAlarm_CH7.Location = New System.Drawing.Point(381, 262)
        Me.txtNumCapAlarm_CH7.Name = "txtNumCapAlarm_CH7"
        Me.txtNumCapAlarm_CH7.ReadOnly = True
        Me.txtNumCapAlarm_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCapAlarm_CH7.TabIndex = 48
        Me.txtNumCapAlarm_CH7.TabStop = False
        Me.txtNumCapAlarm_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCCMAlarm_CH7
        '
        Me.txtNumCCMAlarm_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCCMAlarm_CH7.Location = New System.Drawing.Point(381, 310)
        Me.txtNumCCMAlarm_CH7.Name = "txtNumCCMAlarm_CH7"
        Me.txtNumCCMAlarm_CH7.ReadOnly = True
        Me.txtNumCCMAlarm_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCCMAlarm_CH7.TabIndex = 45
        Me.txtNumCCMAlarm_CH7.TabStop = False
        Me.txtNumCCMAlarm_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumHighAlarm_CH7
        '
        Me.txtNumHighAlarm_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumHighAlarm_CH7.Location = New System.Drawing.Point(381, 357)
        Me.txtNumHighAlarm_CH7.Name = "txtNumHighAlarm_CH7"
        Me.txtNumHighAlarm_CH7.ReadOnly = True
        Me.txtNumHighAlarm_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtNumHighAlarm_CH7.TabIndex = 44
        Me.txtNumHighAlarm_CH7.TabStop = False
        Me.txtNumHighAlarm_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumLowAlarm_CH7
        '
        Me.txtNumLowAlarm_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLowAlarm_CH7.Location = New System.Drawing.Point(381, 404)
        Me.txtNumLowAlarm_CH7.Name = "txtNumLowAlarm_CH7"
        Me.txtNumLowAlarm_CH7.ReadOnly = True
        Me.txtNumLowAlarm_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtNumLowAlarm_CH7.TabIndex = 47
        Me.txtNumLowAlarm_CH7.TabStop = False
        Me.txtNumLowAlarm_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumRevAlarm_CH7
        '
        Me.txtNumRevAlarm_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRevAlarm_CH7.Location = New System.Drawing.Point(381, 450)
        Me.txtNumRevAlarm_CH7.Name = "txtNumRevAlarm_CH7"
        Me.txtNumRevAlarm_CH7.ReadOnly = True
        Me.txtNumRevAlarm_CH7.Size = New System.Drawing.Size(80, 26)
        Me.txtNumRevAlarm_CH7.TabIndex = 46
        Me.txtNumRevAlarm_CH7.TabStop = False
        Me.txtNumRevAlarm_CH7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumRevAlarm_CH8
        '
        Me.txtNumRevAlarm_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRevAlarm_CH8.Location = New System.Drawing.Point(478, 450)
        Me.txtNumRevAlarm_CH8.Name = "txtNumRevAlarm_CH8"
        Me.txtNumRevAlarm_CH8.ReadOnly = True
        Me.txtNumRevAlarm_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtNumRevAlarm_CH8.TabIndex = 61
        Me.txtNumRevAlarm_CH8.TabStop = False
        Me.txtNumRevAlarm_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCH7
        '
        Me.lblCH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH7.Location = New System.Drawing.Point(380, 4)
        Me.lblCH7.Name = "lblCH7"
        Me.lblCH7.Size = New System.Drawing.Size(83, 36)
        Me.lblCH7.TabIndex = 54
        Me.lblCH7.Text = "RR (7)"
        Me.lblCH7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH7.UseCompatibleTextRendering = True
        '
        'lblCH6
        '
        Me.lblCH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH6.Location = New System.Drawing.Point(282, 4)
        Me.lblCH6.Name = "lblCH6"
        Me.lblCH6.Size = New System.Drawing.Size(83, 36)
        Me.lblCH6.TabIndex = 43
        Me.lblCH6.Text = "LR (6)"
        Me.lblCH6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH6.UseCompatibleTextRendering = True
        '
        'txtNumLowAlarm_CH8
        '
        Me.txtNumLowAlarm_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLowAlarm_CH8.Location = New System.Drawing.Point(478, 404)
        Me.txtNumLowAlarm_CH8.Name = "txtNumLowAlarm_CH8"
        Me.txtNumLowAlarm_CH8.ReadOnly = True
        Me.txtNumLowAlarm_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtNumLowAlarm_CH8.TabIndex = 60
        Me.txtNumLowAlarm_CH8.TabStop = False
        Me.txtNumLowAlarm_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumHighAlarm_CH8
        '
        Me.txtNumHighAlarm_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumHighAlarm_CH8.Location = New System.Drawing.Point(478, 357)
        Me.txtNumHighAlarm_CH8.Name = "txtNumHighAlarm_CH8"
        Me.txtNumHighAlarm_CH8.ReadOnly = True
        Me.txtNumHighAlarm_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtNumHighAlarm_CH8.TabIndex = 62
        Me.txtNumHighAlarm_CH8.TabStop = False
        Me.txtNumHighAlarm_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCCMAlarm_CH8
        '
        Me.txtNumCCMAlarm_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCCMAlarm_CH8.Location = New System.Drawing.Point(478, 310)
        Me.txtNumCCMAlarm_CH8.Name = "txtNumCCMAlarm_CH8"
        Me.txtNumCCMAlarm_CH8.ReadOnly = True
        Me.txtNumCCMAlarm_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCCMAlarm_CH8.TabIndex = 64
        Me.txtNumCCMAlarm_CH8.TabStop = False
        Me.txtNumCCMAlarm_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCapAlarm_CH8
        '
        Me.txtNumCapAlarm_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCapAlarm_CH8.Location = New System.Drawing.Point(478, 262)
        Me.txtNumCapAlarm_CH8.Name = "txtNumCapAlarm_CH8"
        Me.txtNumCapAlarm_CH8.ReadOnly = True
        Me.txtNumCapAlarm_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCapAlarm_CH8.TabIndex = 63
        Me.txtNumCapAlarm_CH8.TabStop = False
        Me.txtNumCapAlarm_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastLAlarm_CH8
        '
        Me.txtLastLAlarm_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastLAlarm_CH8.Location = New System.Drawing.Point(478, 218)
        Me.txtLastLAlarm_CH8.Name = "txtLastLAlarm_CH8"
        Me.txtLastLAlarm_CH8.ReadOnly = True
        Me.txtLastLAlarm_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtLastLAlarm_CH8.TabIndex = 56
        Me.txtLastLAlarm_CH8.TabStop = False
        Me.txtLastLAlarm_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastHAlarm_CH8
        '
        Me.txtLastHAlarm_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastHAlarm_CH8.Location = New System.Drawing.Point(478, 174)
        Me.txtLastHAlarm_CH8.Name = "txtLastHAlarm_CH8"
        Me.txtLastHAlarm_CH8.ReadOnly = True
        Me.txtLastHAlarm_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtLastHAlarm_CH8.TabIndex = 55
        Me.txtLastHAlarm_CH8.TabStop = False
        Me.txtLastHAlarm_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastAlarm_CH8
        '
        Me.txtLastAlarm_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastAlarm_CH8.Location = New System.Drawing.Point(478, 130)
        Me.txtLastAlarm_CH8.Name = "txtLastAlarm_CH8"
        Me.txtLastAlarm_CH8.ReadOnly = True
        Me.txtLastAlarm_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtLastAlarm_CH8.TabIndex = 57
        Me.txtLastAlarm_CH8.TabStop = False
        Me.txtLastAlarm_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowLoad_CH8
        '
        Me.txtLowLoad_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowLoad_CH8.Location = New System.Drawing.Point(478, 87)
        Me.txtLowLoad_CH8.Name = "txtLowLoad_CH8"
        Me.txtLowLoad_CH8.ReadOnly = True
        Me.txtLowLoad_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtLowLoad_CH8.TabIndex = 59
        Me.txtLowLoad_CH8.TabStop = False
        Me.txtLowLoad_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighLoad_CH8
        '
        Me.txtHighLoad_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighLoad_CH8.Location = New System.Drawing.Point(478, 46)
        Me.txtHighLoad_CH8.Name = "txtHighLoad_CH8"
        Me.txtHighLoad_CH8.ReadOnly = True
        Me.txtHighLoad_CH8.Size = New System.Drawing.Size(80, 26)
        Me.txtHighLoad_CH8.TabIndex = 58
        Me.txtHighLoad_CH8.TabStop = False
        Me.txtHighLoad_CH8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighLoad_CH9
        '
        Me.txtHighLoad_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighLoad_CH9.Location = New System.Drawing.Point(573, 46)
        Me.txtHighLoad_CH9.Name = "txtHighLoad_CH9"
        Me.txtHighLoad_CH9.ReadOnly = True
        Me.txtHighLoad_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtHighLoad_CH9.TabIndex = 72
        Me.txtHighLoad_CH9.TabStop = False
        Me.txtHighLoad_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowLoad_CH9
        '
        Me.txtLowLoad_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowLoad_CH9.Location = New System.Drawing.Point(574, 87)
        Me.txtLowLoad_CH9.Name = "txtLowLoad_CH9"
        Me.txtLowLoad_CH9.ReadOnly = True
        Me.txtLowLoad_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtLowLoad_CH9.TabIndex = 71
        Me.txtLowLoad_CH9.TabStop = False
        Me.txtLowLoad_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastAlarm_CH9
        '
        Me.txtLastAlarm_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastAlarm_CH9.Location = New System.Drawing.Point(574, 130)
        Me.txtLastAlarm_CH9.Name = "txtLastAlarm_CH9"
        Me.txtLastAlarm_CH9.ReadOnly = True
        Me.txtLastAlarm_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtLastAlarm_CH9.TabIndex = 73
        Me.txtLastAlarm_CH9.TabStop = False
        Me.txtLastAlarm_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastHAlarm_CH9
        '
        Me.txtLastHAlarm_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastHAlarm_CH9.Location = New System.Drawing.Point(574, 174)
        Me.txtLastHAlarm_CH9.Name = "txtLastHAlarm_CH9"
        Me.txtLastHAlarm_CH9.ReadOnly = True
        Me.txtLastHAlarm_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtLastHAlarm_CH9.TabIndex = 75
        Me.txtLastHAlarm_CH9.TabStop = False
        Me.txtLastHAlarm_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastLAlarm_CH9
        '
        Me.txtLastLAlarm_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastLAlarm_CH9.Location = New System.Drawing.Point(574, 218)
        Me.txtLastLAlarm_CH9.Name = "txtLastLAlarm_CH9"
        Me.txtLastLAlarm_CH9.ReadOnly = True
        Me.txtLastLAlarm_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtLastLAlarm_CH9.TabIndex = 74
        Me.txtLastLAlarm_CH9.TabStop = False
        Me.txtLastLAlarm_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCapAlarm_CH9
        '
        Me.txtNumCapAlarm_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCapAlarm_CH9.Location = New System.Drawing.Point(574, 262)
        Me.txtNumCapAlarm_CH9.Name = "txtNumCapAlarm_CH9"
        Me.txtNumCapAlarm_CH9.ReadOnly = True
        Me.txtNumCapAlarm_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCapAlarm_CH9.TabIndex = 70
        Me.txtNumCapAlarm_CH9.TabStop = False
        Me.txtNumCapAlarm_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCCMAlarm_CH9
        '
        Me.txtNumCCMAlarm_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCCMAlarm_CH9.Location = New System.Drawing.Point(574, 310)
        Me.txtNumCCMAlarm_CH9.Name = "txtNumCCMAlarm_CH9"
        Me.txtNumCCMAlarm_CH9.ReadOnly = True
        Me.txtNumCCMAlarm_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCCMAlarm_CH9.TabIndex = 67
        Me.txtNumCCMAlarm_CH9.TabStop = False
        Me.txtNumCCMAlarm_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumHighAlarm_CH9
        '
        Me.txtNumHighAlarm_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumHighAlarm_CH9.Location = New System.Drawing.Point(574, 357)
        Me.txtNumHighAlarm_CH9.Name = "txtNumHighAlarm_CH9"
        Me.txtNumHighAlarm_CH9.ReadOnly = True
        Me.txtNumHighAlarm_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtNumHighAlarm_CH9.TabIndex = 66
        Me.txtNumHighAlarm_CH9.TabStop = False
        Me.txtNumHighAlarm_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumLowAlarm_CH9
        '
        Me.txtNumLowAlarm_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLowAlarm_CH9.Location = New System.Drawing.Point(574, 404)
        Me.txtNumLowAlarm_CH9.Name = "txtNumLowAlarm_CH9"
        Me.txtNumLowAlarm_CH9.ReadOnly = True
        Me.txtNumLowAlarm_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtNumLowAlarm_CH9.TabIndex = 69
        Me.txtNumLowAlarm_CH9.TabStop = False
        Me.txtNumLowAlarm_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumRevAlarm_CH9
        '
        Me.txtNumRevAlarm_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRevAlarm_CH9.Location = New System.Drawing.Point(574, 450)
        Me.txtNumRevAlarm_CH9.Name = "txtNumRevAlarm_CH9"
        Me.txtNumRevAlarm_CH9.ReadOnly = True
        Me.txtNumRevAlarm_CH9.Size = New System.Drawing.Size(80, 26)
        Me.txtNumRevAlarm_CH9.TabIndex = 68
        Me.txtNumRevAlarm_CH9.TabStop = False
        Me.txtNumRevAlarm_CH9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCH9
        '
        Me.lblCH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH9.Location = New System.Drawing.Point(571, 4)
        Me.lblCH9.Name = "lblCH9"
        Me.lblCH9.Size = New System.Drawing.Size(83, 36)
        Me.lblCH9.TabIndex = 77
        Me.lblCH9.Text = "RF (9)"
        Me.lblCH9.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH9.UseCompatibleTextRendering = True
        '
        'lblCH8
        '
        Me.lblCH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH8.Location = New System.Drawing.Point(477, 4)
        Me.lblCH8.Name = "lblCH8"
        Me.lblCH8.Size = New System.Drawing.Size(83, 36)
        Me.lblCH8.TabIndex = 65
        Me.lblCH8.Text = "LF (8)"
        Me.lblCH8.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblCH8.UseCompatibleTextRendering = True
        '
        'btnClear_Inner_NumCapAlarms
        '
        Me.btnClear_Inner_NumCapAlarms.BackColor = System.Drawing.Color.Violet
        Me.btnClear_Inner_NumCapAlarms.Enabled = False
        Me.btnClear_Inner_NumCapAlarms.Location = New System.Drawing.Point(670, 259)
        Me.btnClear_Inner_NumCapAlarms.Name = "btnClear_Inner_NumCapAlarms"
        Me.btnClear_Inner_NumCapAlarms.Size = New System.Drawing.Size(72, 31)
        Me.btnClear_Inner_NumCapAlarms.TabIndex = 7
        Me.btnClear_Inner_NumCapAlarms.Text = "C"
        Me.btnClear_Inner_NumCapAlarms.UseVisualStyleBackColor = False
        '
        'btnClear_Inner_NumCCMAlarms
        '
        Me.btnClear_Inner_NumCCMAlarms.BackColor = System.Drawing.Color.Violet
        Me.btnClear_Inner_NumCCMAlarms.Enabled = False
        Me.btnClear_Inner_NumCCMAlarms.Location = New System.Drawing.Point(670, 307)
        Me.btnClear_Inner_NumCCMAlarms.Name = "btnClear_Inner_NumCCMAlarms"
        Me.btnClear_Inner_NumCCMAlarms.Size = New System.Drawing.Size(72, 31)
        Me.btnClear_Inner_NumCCMAlarms.TabIndex = 8
        Me.btnClear_Inner_NumCCMAlarms.Text = "C"
        Me.btnClear_Inner_NumCCMAlarms.UseVisualStyleBackColor = False
        '
        'btnClear_Inner_NumHighAlarms
        '
        Me.btnClear_Inner_NumHighAlarms.BackColor = System.Drawing.Color.Violet
        Me.btnClear_Inner_NumHighAlarms.Enabled = False
        Me.btnClear_Inner_NumHighAlarms.Location = New System.Drawing.Point(670, 354)
        Me.btnClear_Inner_NumHighAlarms.Name = "btnClear_Inner_NumHighAlarms"
        Me.btnClear_Inner_NumHighAlarms.Size = New System.Drawing.Size(72, 31)
        Me.btnClear_Inner_NumHighAlarms.TabIndex = 9
        Me.btnClear_Inner_NumHighAlarms.Text = "C"
        Me.btnClear_Inner_NumHighAlarms.UseVisualStyleBackColor = False
        '
        'btnClear_Inner_NumLowAlarms
        '
        Me.btnClear_Inner_NumLowAlarms.BackColor = System.Drawing.Color.Violet
        Me.btnClear_Inner_NumLowAlarms.Enabled = False
        Me.btnClear_Inner_NumLowAlarms.Location = New System.Drawing.Point(670, 400)
        Me.btnClear_Inner_NumLowAlarms.Name = "btnClear_Inner_NumLowAlarms"
        Me.btnClear_Inner_NumLowAlarms.Size = New System.Drawing.Size(72, 31)
        Me.btnClear_Inner_NumLowAlarms.TabIndex = 10
        Me.btnClear_Inner_NumLowAlarms.Text = "C"
        Me.btnClear_Inner_NumLowAlarms.UseVisualStyleBackColor = False
        '
        'btnClear_Inner_NumRevAlarms
        '
        Me.btnClear_Inner_NumRevAlarms.BackColor = System.Drawing.Color.Violet
        Me.btnClear_Inner_NumRevAlarms.Enabled = False
        Me.btnClear_Inner_NumRevAlarms.Location = New System.Drawing.Point(670, 446)
        Me.btnClear_Inner_NumRevAlarms.Name = "btnClear_Inner_NumRevAlarms"
        Me.btnClear_Inner_NumRevAlarms.Size = New System.Drawing.Size(72, 31)
        Me.btnClear_Inner_NumRevAlarms.TabIndex = 11
        Me.btnClear_Inner_NumRevAlarms.Text = "C"
        Me.btnClear_Inner_NumRevAlarms.UseVisualStyleBackColor = False
        '
        'btnClear_Inner_LowestLoad
        '
        Me.btnClear_Inner_LowestLoad.BackColor = System.Drawing.Color.Violet
        Me.btnClear_Inner_LowestLoad.Enabled = False
        Me.btnClear_Inner_LowestLoad.Location = New System.Drawing.Point(670, 86)
        Me.btnClear_Inner_LowestLoad.Name = "btnClear_Inner_LowestLoad"
        Me.btnClear_Inner_LowestLoad.Size = New System.Drawing.Size(72, 31)
        Me.btnClear_Inner_LowestLoad.TabIndex = 3
        Me.btnClear_Inner_LowestLoad.Text = "C"
        Me.btnClear_Inner_LowestLoad.UseVisualStyleBackColor = False
        '
        'btnClear_Inner_HighLoad
        '
        Me.btnClear_Inner_HighLoad.BackColor = System.Drawing.Color.Violet
        Me.btnClear_Inner_HighLoad.Enabled = False
        Me.btnClear_Inner_HighLoad.Location = New System.Drawing.Point(670, 45)
        Me.btnClear_Inner_HighLoad.Name = "btnClear_Inner_HighLoad"
        Me.btnClear_Inner_HighLoad.Size = New System.Drawing.Size(72, 31)
        Me.btnClear_Inner_HighLoad.TabIndex = 2
        Me.btnClear_Inner_HighLoad.Text = "C"
        Me.btnClear_Inner_HighLoad.UseVisualStyleBackColor = False
        '
        'Statistics
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSlateGray
        Me.ClientSize = New System.Drawing.Size(790, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.TBCNTRL_Statistics)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Statistics"
        Me.TBCNTRL_Statistics.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
