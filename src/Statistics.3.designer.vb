Partial Class Statistics
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnClear_HighLoad = New System.Windows.Forms.Button()
        Me.txtHighLoad_RF = New System.Windows.Forms.TextBox()
        Me.txtHighLoad_RR = New System.Windows.Forms.TextBox()
        Me.txtHighLoad_LR = New System.Windows.Forms.TextBox()
        Me.txtHighLoad_Total = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.lblRF = New System.Windows.Forms.Label()
        Me.lblLF = New System.Windows.Forms.Label()
        Me.lblRR = New System.Windows.Forms.Label()
        Me.lblLR = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.btnClear_NumHighAlarms = New System.Windows.Forms.Button()
        Me.txtNumHigh_RF = New System.Windows.Forms.TextBox()
        Me.txtNumHigh_RR = New System.Windows.Forms.TextBox()
        Me.txtNumHigh_LR = New System.Windows.Forms.TextBox()
        Me.txtNumHigh_Total = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtLastHAlarm_RF = New System.Windows.Forms.TextBox()
        Me.txtLastHAlarm_RR = New System.Windows.Forms.TextBox()
        Me.txtLastHAlarm_LR = New System.Windows.Forms.TextBox()
        Me.txtLastHAlarm_Total = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtLastAlarm_RF = New System.Windows.Forms.TextBox()
        Me.txtLastAlarm_RR = New System.Windows.Forms.TextBox()
        Me.txtLastAlarm_LR = New System.Windows.Forms.TextBox()
        Me.txtLastAlarm_Total = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtLastLAlarm_RF = New System.Windows.Forms.TextBox()
        Me.txtLastLAlarm_RR = New System.Windows.Forms.TextBox()
        Me.txtLastLAlarm_LR = New System.Windows.Forms.TextBox()
        Me.txtLastLAlarm_Total = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnClear_NumLowAlarms = New System.Windows.Forms.Button()
        Me.txtNumLow_RF = New System.Windows.Forms.TextBox()
        Me.txtNumLow_RR = New System.Windows.Forms.TextBox()
        Me.txtNumLow_LR = New System.Windows.Forms.TextBox()
        Me.txtNumLow_Total = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnClear_LowestLoad = New System.Windows.Forms.Button()
        Me.txtLowLoad_RF = New System.Windows.Forms.TextBox()
        Me.txtLowLoad_RR = New System.Windows.Forms.TextBox()
        Me.txtLowLoad_LR = New System.Windows.Forms.TextBox()
        Me.txtLowLoad_Total = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnClear_NumCapAlarms = New System.Windows.Forms.Button()
        Me.txtNumCapAlarm_RF = New System.Windows.Forms.TextBox()
        Me.txtNumCapAlarm_RR = New System.Windows.Forms.TextBox()
        Me.txtNumCapAlarm_LR = New System.Windows.Forms.TextBox()
        Me.txtNumCapAlarm_Total = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnClear_NumRevAlarms = New System.Windows.Forms.Button()
        Me.txtNumRev_RF = New System.Windows.Forms.TextBox()
        Me.txtNumRev_RR = New System.Windows.Forms.TextBox()
        Me.txtNumRev_LR = New System.Windows.Forms.TextBox()
        Me.txtNumRev_Total = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnClear_NumCCMAlarms = New System.Windows.Forms.Button()
        Me.txtCCMAlarm_RF = New System.Windows.Forms.TextBox()
        Me.txtCCMAlarm_RR = New System.Windows.Forms.TextBox()
        Me.txtCCMAlarm_LR = New System.Windows.Forms.TextBox()
        Me.txtCCMAlarm_Total = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TBCNTRL_Statistics = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtNumRev_LF = New System.Windows.Forms.TextBox()
        Me.txtNumLow_LF = New System.Windows.Forms.TextBox()
        Me.txtNumHigh_LF = New System.Windows.Forms.TextBox()
        Me.txtCCMAlarm_LF = New System.Windows.Forms.TextBox()
        Me.txtNumCapAlarm_LF = New System.Windows.Forms.TextBox()
        Me.txtLastLAlarm_LF = New System.Windows.Forms.TextBox()
        Me.txtLastHAlarm_LF = New System.Windows.Forms.TextBox()
        Me.txtLastAlarm_LF = New System.Windows.Forms.TextBox()
        Me.txtLowLoad_LF = New System.Windows.Forms.TextBox()
        Me.txtHighLoad_LF = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtNumRevAlarm_CH5 = New System.Windows.Forms.TextBox()
        Me.txtNumLowAlarm_CH5 = New System.Windows.Forms.TextBox()
        Me.txtNumHighAlarm_CH5 = New System.Windows.Forms.TextBox()
        Me.txtNumCCMAlarm_CH5 = New System.Windows.Forms.TextBox()
        Me.txtNumCapAlarm_CH5 = New System.Windows.Forms.TextBox()
        Me.txtLastLAlarm_CH5 = New System.Windows.Forms.TextBox()
        Me.txtLastHAlarm_CH5 = New System.Windows.Forms.TextBox()
        Me.txtLastAlarm_CH5 = New System.Windows.Forms.TextBox()
        Me.txtLowLoad_CH5 = New System.Windows.Forms.TextBox()
        Me.txtHighLoad_CH5 = New System.Windows.Forms.TextBox()
        Me.txtNumRevAlarm_CH6 = New System.Windows.Forms.TextBox()
        Me.txtNumLowAlarm_CH6 = New System.Windows.Forms.TextBox()
        Me.txtNumHighAlarm_CH6 = New System.Windows.Forms.TextBox()
        Me.txtNumCCMAlarm_CH6 = New System.Windows.Forms.TextBox()
        Me.txtNumCapAlarm_CH6 = New System.Windows.Forms.TextBox()
        Me.txtLastLAlarm_CH6 = New System.Windows.Forms.TextBox()
        Me.txtLastHAlarm_CH6 = New System.Windows.Forms.TextBox()
        Me.txtLastAlarm_CH6 = New System.Windows.Forms.TextBox()
        Me.txtLowLoad_CH6 = New System.Windows.Forms.TextBox()
        Me.txtHighLoad_CH6 = New System.Windows.Forms.TextBox()
        Me.txtHighLoad_CH7 = New System.Windows.Forms.TextBox()
        Me.lblCH5 = New System.Windows.Forms.Label()
        Me.txtLowLoad_CH7 = New System.Windows.Forms.TextBox()
        Me.txtLastAlarm_CH7 = New System.Windows.Forms.TextBox()
        Me.txtLastHAlarm_CH7 = New System.Windows.Forms.TextBox()
        Me.txtLastLAlarm_CH7 = New System.Windows.Forms.TextBox()
        Me.txtNumCapAlarm_CH7 = New System.Windows.Forms.TextBox()
        Me.txtNumCCMAlarm_CH7 = New System.Windows.Forms.TextBox()
        Me.txtNumHighAlarm_CH7 = New System.Windows.Forms.TextBox()
        Me.txtNumLowAlarm_CH7 = New System.Windows.Forms.TextBox()
        Me.txtNumRevAlarm_CH7 = New System.Windows.Forms.TextBox()
        Me.txtNumRevAlarm_CH8 = New System.Windows.Forms.TextBox()
        Me.lblCH7 = New System.Windows.Forms.Label()
        Me.lblCH6 = New System.Windows.Forms.Label()
        Me.txtNumLowAlarm_CH8 = New System.Windows.Forms.TextBox()
        Me.txtNumHighAlarm_CH8 = New System.Windows.Forms.TextBox()
        Me.txtNumCCMAlarm_CH8 = New System.Windows.Forms.TextBox()
        Me.txtNumCapAlarm_CH8 = New System.Windows.Forms.TextBox()
        Me.txtLastLAlarm_CH8 = New System.Windows.Forms.TextBox()
        Me.txtLastHAlarm_CH8 = New System.Windows.Forms.TextBox()
        Me.txtLastAlarm_CH8 = New System.Windows.Forms.TextBox()
        Me.txtLowLoad_CH8 = New System.Windows.Forms.TextBox()
        Me.txtHighLoad_CH8 = New System.Windows.Forms.TextBox()
        Me.txtHighLoad_CH9 = New System.Windows.Forms.TextBox()
        Me.txtLowLoad_CH9 = New System.Windows.Forms.TextBox()
        Me.txtLastAlarm_CH9 = New System.Windows.Forms.TextBox()
        Me.txtLastHAlarm_CH9 = New System.Windows.Forms.TextBox()
        Me.txtLastLAlarm_CH9 = New System.Windows.Forms.TextBox()
        Me.txtNumCapAlarm_CH9 = New System.Windows.Forms.TextBox()
        Me.txtNumCCMAlarm_CH9 = New System.Windows.Forms.TextBox()
        Me.txtNumHighAlarm_CH9 = New System.Windows.Forms.TextBox()
        Me.txtNumLowAlarm_CH9 = New System.Windows.Forms.TextBox()
        Me.txtNumRevAlarm_CH9 = New System.Windows.Forms.TextBox()
        Me.lblCH9 = New System.Windows.Forms.Label()
        Me.lblCH8 = New System.Windows.Forms.Label()
        Me.btnClear_Inner_NumCapAlarms = New System.Windows.Forms.Button()
        Me.btnClear_Inner_NumCCMAlarms = New System.Windows.Forms.Button()
        Me.btnClear_Inner_NumHighAlarms = New System.Windows.Forms.Button()
        Me.btnClear_Inner_NumLowAlarms = New System.Windows.Forms.Button()
        Me.btnClear_Inner_NumRevAlarms = New System.Windows.Forms.Button()
        Me.btnClear_Inner_LowestLoad = New System.Windows.Forms.Button()
        Me.btnClear_Inner_HighLoad = New System.Windows.Forms.Button()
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
        'txtHighLoad_RF
        '
        Me.txtHighLoad_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighLoad_RF.Location = New System.Drawing.Point(573, 46)
        Me.txtHighLoad_RF.Name = "txtHighLoad_RF"
        Me.txtHighLoad_RF.ReadOnly = True
        Me.txtHighLoad_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtHighLoad_RF.TabIndex = 0
        Me.txtHighLoad_RF.TabStop = False
        Me.txtHighLoad_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighLoad_RR
        '
        Me.txtHighLoad_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighLoad_RR.Location = New System.Drawing.Point(381, 46)
        Me.txtHighLoad_RR.Name = "txtHighLoad_RR"
        Me.txtHighLoad_RR.ReadOnly = True
        Me.txtHighLoad_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtHighLoad_RR.TabIndex = 0
        Me.txtHighLoad_RR.TabStop = False
        Me.txtHighLoad_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighLoad_LR
        '
        Me.txtHighLoad_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighLoad_LR.Location = New System.Drawing.Point(283, 46)
        Me.txtHighLoad_LR.Name = "txtHighLoad_LR"
        Me.txtHighLoad_LR.ReadOnly = True
        Me.txtHighLoad_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtHighLoad_LR.TabIndex = 0
        Me.txtHighLoad_LR.TabStop = False
        Me.txtHighLoad_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighLoad_Total
        '
        Me.txtHighLoad_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighLoad_Total.Location = New System.Drawing.Point(185, 46)
        Me.txtHighLoad_Total.Name = "txtHighLoad_Total"
        Me.txtHighLoad_Total.ReadOnly = True
        Me.txtHighLoad_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtHighLoad_Total.TabIndex = 0
        Me.txtHighLoad_Total.TabStop = False
        Me.txtHighLoad_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'lblRF
        '
        Me.lblRF.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRF.Location = New System.Drawing.Point(571, 4)
        Me.lblRF.Name = "lblRF"
        Me.lblRF.Size = New System.Drawing.Size(83, 36)
        Me.lblRF.TabIndex = 0
        Me.lblRF.Text = "RF (4)"
        Me.lblRF.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblRF.UseCompatibleTextRendering = True
        '
        'lblLF
        '
        Me.lblLF.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLF.Location = New System.Drawing.Point(477, 4)
        Me.lblLF.Name = "lblLF"
        Me.lblLF.Size = New System.Drawing.Size(83, 36)
        Me.lblLF.TabIndex = 0
        Me.lblLF.Text = "LF (3)"
        Me.lblLF.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblLF.UseCompatibleTextRendering = True
        '
        'lblRR
        '
        Me.lblRR.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRR.Location = New System.Drawing.Point(380, 4)
        Me.lblRR.Name = "lblRR"
        Me.lblRR.Size = New System.Drawing.Size(83, 36)
        Me.lblRR.TabIndex = 0
        Me.lblRR.Text = "RR (2)"
        Me.lblRR.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblRR.UseCompatibleTextRendering = True
        '
        'lblLR
        '
        Me.lblLR.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLR.Location = New System.Drawing.Point(282, 4)
        Me.lblLR.Name = "lblLR"
        Me.lblLR.Size = New System.Drawing.Size(83, 36)
        Me.lblLR.TabIndex = 0
        Me.lblLR.Text = "LR (1)"
        Me.lblLR.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblLR.UseCompatibleTextRendering = True
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(184, 4)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(83, 36)
        Me.lblTotal.TabIndex = 0
        Me.lblTotal.Text = "Total (0)"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblTotal.UseCompatibleTextRendering = True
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
        'txtNumHigh_RF
        '
        Me.txtNumHigh_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumHigh_RF.Location = New System.Drawing.Point(574, 357)
        Me.txtNumHigh_RF.Name = "txtNumHigh_RF"
        Me.txtNumHigh_RF.ReadOnly = True
        Me.txtNumHigh_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtNumHigh_RF.TabIndex = 0
        Me.txtNumHigh_RF.TabStop = False
        Me.txtNumHigh_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumHigh_RR
        '
        Me.txtNumHigh_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumHigh_RR.Location = New System.Drawing.Point(381, 357)
        Me.txtNumHigh_RR.Name = "txtNumHigh_RR"
        Me.txtNumHigh_RR.ReadOnly = True
        Me.txtNumHigh_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtNumHigh_RR.TabIndex = 0
        Me.txtNumHigh_RR.TabStop = False
        Me.txtNumHigh_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumHigh_LR
        '
        Me.txtNumHigh_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumHigh_LR.Location = New System.Drawing.Point(283, 357)
        Me.txtNumHigh_LR.Name = "txtNumHigh_LR"
        Me.txtNumHigh_LR.ReadOnly = True
        Me.txtNumHigh_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtNumHigh_LR.TabIndex = 0
        Me.txtNumHigh_LR.TabStop = False
        Me.txtNumHigh_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumHigh_Total
        '
        Me.txtNumHigh_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumHigh_Total.Location = New System.Drawing.Point(185, 357)
        Me.txtNumHigh_Total.Name = "txtNumHigh_Total"
        Me.txtNumHigh_Total.ReadOnly = True
        Me.txtNumHigh_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtNumHigh_Total.TabIndex = 0
        Me.txtNumHigh_Total.TabStop = False
        Me.txtNumHigh_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'txtLastHAlarm_RF
        '
        Me.txtLastHAlarm_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastHAlarm_RF.Location = New System.Drawing.Point(574, 174)
        Me.txtLastHAlarm_RF.Name = "txtLastHAlarm_RF"
        Me.txtLastHAlarm_RF.ReadOnly = True
        Me.txtLastHAlarm_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtLastHAlarm_RF.TabIndex = 0
        Me.txtLastHAlarm_RF.TabStop = False
        Me.txtLastHAlarm_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastHAlarm_RR
        '
        Me.txtLastHAlarm_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastHAlarm_RR.Location = New System.Drawing.Point(381, 174)
        Me.txtLastHAlarm_RR.Name = "txtLastHAlarm_RR"
        Me.txtLastHAlarm_RR.ReadOnly = True
        Me.txtLastHAlarm_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtLastHAlarm_RR.TabIndex = 0
        Me.txtLastHAlarm_RR.TabStop = False
        Me.txtLastHAlarm_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastHAlarm_LR
        '
        Me.txtLastHAlarm_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastHAlarm_LR.Location = New System.Drawing.Point(283, 174)
        Me.txtLastHAlarm_LR.Name = "txtLastHAlarm_LR"
        Me.txtLastHAlarm_LR.ReadOnly = True
        Me.txtLastHAlarm_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtLastHAlarm_LR.TabIndex = 0
        Me.txtLastHAlarm_LR.TabStop = False
        Me.txtLastHAlarm_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastHAlarm_Total
        '
        Me.txtLastHAlarm_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastHAlarm_Total.Location = New System.Drawing.Point(185, 174)
        Me.txtLastHAlarm_Total.Name = "txtLastHAlarm_Total"
        Me.txtLastHAlarm_Total.ReadOnly = True
        Me.txtLastHAlarm_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtLastHAlarm_Total.TabIndex = 0
        Me.txtLastHAlarm_Total.TabStop = False
        Me.txtLastHAlarm_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'txtLastAlarm_RF
        '
        Me.txtLastAlarm_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastAlarm_RF.Location = New System.Drawing.Point(574, 130)
        Me.txtLastAlarm_RF.Name = "txtLastAlarm_RF"
        Me.txtLastAlarm_RF.ReadOnly = True
        Me.txtLastAlarm_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtLastAlarm_RF.TabIndex = 0
        Me.txtLastAlarm_RF.TabStop = False
        Me.txtLastAlarm_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastAlarm_RR
        '
        Me.txtLastAlarm_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastAlarm_RR.Location = New System.Drawing.Point(381, 130)
        Me.txtLastAlarm_RR.Name = "txtLastAlarm_RR"
        Me.txtLastAlarm_RR.ReadOnly = True
        Me.txtLastAlarm_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtLastAlarm_RR.TabIndex = 0
        Me.txtLastAlarm_RR.TabStop = False
        Me.txtLastAlarm_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastAlarm_LR
        '
        Me.txtLastAlarm_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastAlarm_LR.Location = New System.Drawing.Point(283, 130)
        Me.txtLastAlarm_LR.Name = "txtLastAlarm_LR"
        Me.txtLastAlarm_LR.ReadOnly = True
        Me.txtLastAlarm_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtLastAlarm_LR.TabIndex = 0
        Me.txtLastAlarm_LR.TabStop = False
        Me.txtLastAlarm_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastAlarm_Total
        '
        Me.txtLastAlarm_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastAlarm_Total.Location = New System.Drawing.Point(185, 130)
        Me.txtLastAlarm_Total.Name = "txtLastAlarm_Total"
        Me.txtLastAlarm_Total.ReadOnly = True
        Me.txtLastAlarm_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtLastAlarm_Total.TabIndex = 0
        Me.txtLastAlarm_Total.TabStop = False
        Me.txtLastAlarm_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'txtLastLAlarm_RF
        '
        Me.txtLastLAlarm_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastLAlarm_RF.Location = New System.Drawing.Point(574, 218)
        Me.txtLastLAlarm_RF.Name = "txtLastLAlarm_RF"
        Me.txtLastLAlarm_RF.ReadOnly = True
        Me.txtLastLAlarm_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtLastLAlarm_RF.TabIndex = 0
        Me.txtLastLAlarm_RF.TabStop = False
        Me.txtLastLAlarm_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastLAlarm_RR
        '
        Me.txtLastLAlarm_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastLAlarm_RR.Location = New System.Drawing.Point(381, 218)
        Me.txtLastLAlarm_RR.Name = "txtLastLAlarm_RR"
        Me.txtLastLAlarm_RR.ReadOnly = True
        Me.txtLastLAlarm_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtLastLAlarm_RR.TabIndex = 0
        Me.txtLastLAlarm_RR.TabStop = False
        Me.txtLastLAlarm_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastLAlarm_LR
        '
        Me.txtLastLAlarm_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastLAlarm_LR.Location = New System.Drawing.Point(283, 218)
        Me.txtLastLAlarm_LR.Name = "txtLastLAlarm_LR"
        Me.txtLastLAlarm_LR.ReadOnly = True
        Me.txtLastLAlarm_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtLastLAlarm_LR.TabIndex = 0
        Me.txtLastLAlarm_LR.TabStop = False
        Me.txtLastLAlarm_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastLAlarm_Total
        '
        Me.txtLastLAlarm_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastLAlarm_Total.Location = New System.Drawing.Point(185, 218)
        Me.txtLastLAlarm_Total.Name = "txtLastLAlarm_Total"
        Me.txtLastLAlarm_Total.ReadOnly = True
        Me.txtLastLAlarm_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtLastLAlarm_Total.TabIndex = 0
        Me.txtLastLAlarm_Total.TabStop = False
        Me.txtLastLAlarm_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'txtNumLow_RF
        '
        Me.txtNumLow_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLow_RF.Location = New System.Drawing.Point(574, 404)
        Me.txtNumLow_RF.Name = "txtNumLow_RF"
        Me.txtNumLow_RF.ReadOnly = True
        Me.txtNumLow_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtNumLow_RF.TabIndex = 0
        Me.txtNumLow_RF.TabStop = False
        Me.txtNumLow_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumLow_RR
        '
        Me.txtNumLow_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLow_RR.Location = New System.Drawing.Point(381, 404)
        Me.txtNumLow_RR.Name = "txtNumLow_RR"
        Me.txtNumLow_RR.ReadOnly = True
        Me.txtNumLow_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtNumLow_RR.TabIndex = 0
        Me.txtNumLow_RR.TabStop = False
        Me.txtNumLow_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumLow_LR
        '
        Me.txtNumLow_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLow_LR.Location = New System.Drawing.Point(283, 404)
        Me.txtNumLow_LR.Name = "txtNumLow_LR"
        Me.txtNumLow_LR.ReadOnly = True
        Me.txtNumLow_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtNumLow_LR.TabIndex = 0
        Me.txtNumLow_LR.TabStop = False
        Me.txtNumLow_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumLow_Total
        '
        Me.txtNumLow_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLow_Total.Location = New System.Drawing.Point(185, 404)
        Me.txtNumLow_Total.Name = "txtNumLow_Total"
        Me.txtNumLow_Total.ReadOnly = True
        Me.txtNumLow_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtNumLow_Total.TabIndex = 0
        Me.txtNumLow_Total.TabStop = False
        Me.txtNumLow_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'txtLowLoad_RF
        '
        Me.txtLowLoad_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowLoad_RF.Location = New System.Drawing.Point(574, 87)
        Me.txtLowLoad_RF.Name = "txtLowLoad_RF"
        Me.txtLowLoad_RF.ReadOnly = True
        Me.txtLowLoad_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtLowLoad_RF.TabIndex = 0
        Me.txtLowLoad_RF.TabStop = False
        Me.txtLowLoad_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowLoad_RR
        '
        Me.txtLowLoad_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowLoad_RR.Location = New System.Drawing.Point(381, 87)
        Me.txtLowLoad_RR.Name = "txtLowLoad_RR"
        Me.txtLowLoad_RR.ReadOnly = True
        Me.txtLowLoad_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtLowLoad_RR.TabIndex = 0
        Me.txtLowLoad_RR.TabStop = False
        Me.txtLowLoad_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowLoad_LR
        '
        Me.txtLowLoad_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowLoad_LR.Location = New System.Drawing.Point(283, 87)
        Me.txtLowLoad_LR.Name = "txtLowLoad_LR"
        Me.txtLowLoad_LR.ReadOnly = True
        Me.txtLowLoad_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtLowLoad_LR.TabIndex = 0
        Me.txtLowLoad_LR.TabStop = False
        Me.txtLowLoad_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowLoad_Total
        '
        Me.txtLowLoad_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowLoad_Total.Location = New System.Drawing.Point(185, 87)
        Me.txtLowLoad_Total.Name = "txtLowLoad_Total"
        Me.txtLowLoad_Total.ReadOnly = True
        Me.txtLowLoad_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtLowLoad_Total.TabIndex = 0
        Me.txtLowLoad_Total.TabStop = False
        Me.txtLowLoad_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'txtNumCapAlarm_RF
        '
        Me.txtNumCapAlarm_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCapAlarm_RF.Location = New System.Drawing.Point(574, 262)
        Me.txtNumCapAlarm_RF.Name = "txtNumCapAlarm_RF"
        Me.txtNumCapAlarm_RF.ReadOnly = True
        Me.txtNumCapAlarm_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCapAlarm_RF.TabIndex = 0
        Me.txtNumCapAlarm_RF.TabStop = False
        Me.txtNumCapAlarm_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCapAlarm_RR
        '
        Me.txtNumCapAlarm_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCapAlarm_RR.Location = New System.Drawing.Point(381, 262)
        Me.txtNumCapAlarm_RR.Name = "txtNumCapAlarm_RR"
        Me.txtNumCapAlarm_RR.ReadOnly = True
        Me.txtNumCapAlarm_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCapAlarm_RR.TabIndex = 0
        Me.txtNumCapAlarm_RR.TabStop = False
        Me.txtNumCapAlarm_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCapAlarm_LR
        '
        Me.txtNumCapAlarm_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCapAlarm_LR.Location = New System.Drawing.Point(283, 262)
        Me.txtNumCapAlarm_LR.Name = "txtNumCapAlarm_LR"
        Me.txtNumCapAlarm_LR.ReadOnly = True
        Me.txtNumCapAlarm_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCapAlarm_LR.TabIndex = 0
        Me.txtNumCapAlarm_LR.TabStop = False
        Me.txtNumCapAlarm_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCapAlarm_Total
        '
        Me.txtNumCapAlarm_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCapAlarm_Total.Location = New System.Drawing.Point(185, 262)
        Me.txtNumCapAlarm_Total.Name = "txtNumCapAlarm_Total"
        Me.txtNumCapAlarm_Total.ReadOnly = True
        Me.txtNumCapAlarm_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCapAlarm_Total.TabIndex = 0
        Me.txtNumCapAlarm_Total.TabStop = False
        Me.txtNumCapAlarm_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'txtNumRev_RF
        '
        Me.txtNumRev_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRev_RF.Location = New System.Drawing.Point(574, 450)
        Me.txtNumRev_RF.Name = "txtNumRev_RF"
        Me.txtNumRev_RF.ReadOnly = True
        Me.txtNumRev_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtNumRev_RF.TabIndex = 0
        Me.txtNumRev_RF.TabStop = False
        Me.txtNumRev_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumRev_RR
        '
        Me.txtNumRev_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRev_RR.Location = New System.Drawing.Point(381, 450)
        Me.txtNumRev_RR.Name = "txtNumRev_RR"
        Me.txtNumRev_RR.ReadOnly = True
        Me.txtNumRev_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtNumRev_RR.TabIndex = 0
        Me.txtNumRev_RR.TabStop = False
        Me.txtNumRev_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumRev_LR
        '
        Me.txtNumRev_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRev_LR.Location = New System.Drawing.Point(283, 450)
        Me.txtNumRev_LR.Name = "txtNumRev_LR"
        Me.txtNumRev_LR.ReadOnly = True
        Me.txtNumRev_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtNumRev_LR.TabIndex = 0
        Me.txtNumRev_LR.TabStop = False
        Me.txtNumRev_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumRev_Total
        '
        Me.txtNumRev_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRev_Total.Location = New System.Drawing.Point(185, 450)
        Me.txtNumRev_Total.Name = "txtNumRev_Total"
        Me.txtNumRev_Total.ReadOnly = True
        Me.txtNumRev_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtNumRev_Total.TabIndex = 0
        Me.txtNumRev_Total.TabStop = False
        Me.txtNumRev_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        'txtCCMAlarm_RF
        '
        Me.txtCCMAlarm_RF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCMAlarm_RF.Location = New System.Drawing.Point(574, 310)
        Me.txtCCMAlarm_RF.Name = "txtCCMAlarm_RF"
        Me.txtCCMAlarm_RF.ReadOnly = True
        Me.txtCCMAlarm_RF.Size = New System.Drawing.Size(80, 26)
        Me.txtCCMAlarm_RF.TabIndex = 0
        Me.txtCCMAlarm_RF.TabStop = False
        Me.txtCCMAlarm_RF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCCMAlarm_RR
        '
        Me.txtCCMAlarm_RR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCMAlarm_RR.Location = New System.Drawing.Point(381, 310)
        Me.txtCCMAlarm_RR.Name = "txtCCMAlarm_RR"
        Me.txtCCMAlarm_RR.ReadOnly = True
        Me.txtCCMAlarm_RR.Size = New System.Drawing.Size(80, 26)
        Me.txtCCMAlarm_RR.TabIndex = 0
        Me.txtCCMAlarm_RR.TabStop = False
        Me.txtCCMAlarm_RR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCCMAlarm_LR
        '
        Me.txtCCMAlarm_LR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCMAlarm_LR.Location = New System.Drawing.Point(283, 310)
        Me.txtCCMAlarm_LR.Name = "txtCCMAlarm_LR"
        Me.txtCCMAlarm_LR.ReadOnly = True
        Me.txtCCMAlarm_LR.Size = New System.Drawing.Size(80, 26)
        Me.txtCCMAlarm_LR.TabIndex = 0
        Me.txtCCMAlarm_LR.TabStop = False
        Me.txtCCMAlarm_LR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCCMAlarm_Total
        '
        Me.txtCCMAlarm_Total.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCMAlarm_Total.Location = New System.Drawing.Point(185, 310)
        Me.txtCCMAlarm_Total.Name = "txtCCMAlarm_Total"
        Me.txtCCMAlarm_Total.ReadOnly = True
        Me.txtCCMAlarm_Total.Size = New System.Drawing.Size(80, 26)
        Me.txtCCMAlarm_Total.TabIndex = 0
        Me.txtCCMAlarm_Total.TabStop = False
        Me.txtCCMAlarm_Total.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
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
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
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
        Me.TabPage1.Controls.Add(Me.txtNumRev_Total)
        Me.TabPage1.Controls.Add(Me.txtNumLow_Total)
        Me.TabPage1.Controls.Add(Me.txtNumHigh_Total)
        Me.TabPage1.Controls.Add(Me.txtCCMAlarm_Total)
        Me.TabPage1.Controls.Add(Me.txtNumCapAlarm_Total)
        Me.TabPage1.Controls.Add(Me.txtLastLAlarm_Total)
        Me.TabPage1.Controls.Add(Me.txtLastHAlarm_Total)
        Me.TabPage1.Controls.Add(Me.txtLastAlarm_Total)
        Me.TabPage1.Controls.Add(Me.txtLowLoad_Total)
        Me.TabPage1.Controls.Add(Me.txtHighLoad_Total)
        Me.TabPage1.Controls.Add(Me.txtNumRev_LR)
        Me.TabPage1.Controls.Add(Me.txtNumLow_LR)
        Me.TabPage1.Controls.Add(Me.txtNumHigh_LR)
        Me.TabPage1.Controls.Add(Me.txtCCMAlarm_LR)
        Me.TabPage1.Controls.Add(Me.txtNumCapAlarm_LR)
        Me.TabPage1.Controls.Add(Me.txtLastLAlarm_LR)
        Me.TabPage1.Controls.Add(Me.txtLastHAlarm_LR)
        Me.TabPage1.Controls.Add(Me.txtLastAlarm_LR)
        Me.TabPage1.Controls.Add(Me.txtLowLoad_LR)
        Me.TabPage1.Controls.Add(Me.txtHighLoad_LR)
        Me.TabPage1.Controls.Add(Me.txtHighLoad_RR)
        Me.TabPage1.Controls.Add(Me.lblTotal)
        Me.TabPage1.Controls.Add(Me.txtLowLoad_RR)
        Me.TabPage1.Controls.Add(Me.txtLastAlarm_RR)
        Me.TabPage1.Controls.Add(Me.txtLastHAlarm_RR)
        Me.TabPage1.Controls.Add(Me.txtLastLAlarm_RR)
        Me.TabPage1.Controls.Add(Me.txtNumCapAlarm_RR)
        Me.TabPage1.Controls.Add(Me.txtCCMAlarm_RR)
        Me.TabPage1.Controls.Add(Me.txtNumHigh_RR)
        Me.TabPage1.Controls.Add(Me.txtNumLow_RR)
        Me.TabPage1.Controls.Add(Me.txtNumRev_RR)
        Me.TabPage1.Controls.Add(Me.txtNumRev_LF)
        Me.TabPage1.Controls.Add(Me.lblRR)
        Me.TabPage1.Controls.Add(Me.lblLR)
        Me.TabPage1.Controls.Add(Me.txtNumLow_LF)
        Me.TabPage1.Controls.Add(Me.txtNumHigh_LF)
        Me.TabPage1.Controls.Add(Me.txtCCMAlarm_LF)
        Me.TabPage1.Controls.Add(Me.txtNumCapAlarm_LF)
        Me.TabPage1.Controls.Add(Me.txtLastLAlarm_LF)
        Me.TabPage1.Controls.Add(Me.txtLastHAlarm_LF)
        Me.TabPage1.Controls.Add(Me.txtLastAlarm_LF)
        Me.TabPage1.Controls.Add(Me.txtLowLoad_LF)
        Me.TabPage1.Controls.Add(Me.txtHighLoad_LF)
        Me.TabPage1.Controls.Add(Me.txtHighLoad_RF)
        Me.TabPage1.Controls.Add(Me.txtLowLoad_RF)
        Me.TabPage1.Controls.Add(Me.txtLastAlarm_RF)
        Me.TabPage1.Controls.Add(Me.txtLastHAlarm_RF)
        Me.TabPage1.Controls.Add(Me.txtLastLAlarm_RF)
        Me.TabPage1.Controls.Add(Me.txtNumCapAlarm_RF)
        Me.TabPage1.Controls.Add(Me.txtCCMAlarm_RF)
        Me.TabPage1.Controls.Add(Me.txtNumHigh_RF)
        Me.TabPage1.Controls.Add(Me.txtNumLow_RF)
        Me.TabPage1.Controls.Add(Me.txtNumRev_RF)
        Me.TabPage1.Controls.Add(Me.lblRF)
        Me.TabPage1.Controls.Add(Me.lblLF)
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
        'txtNumRev_LF
        '
        Me.txtNumRev_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumRev_LF.Location = New System.Drawing.Point(478, 450)
        Me.txtNumRev_LF.Name = "txtNumRev_LF"
        Me.txtNumRev_LF.ReadOnly = True
        Me.txtNumRev_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtNumRev_LF.TabIndex = 0
        Me.txtNumRev_LF.TabStop = False
        Me.txtNumRev_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumLow_LF
        '
        Me.txtNumLow_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumLow_LF.Location = New System.Drawing.Point(478, 404)
        Me.txtNumLow_LF.Name = "txtNumLow_LF"
        Me.txtNumLow_LF.ReadOnly = True
        Me.txtNumLow_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtNumLow_LF.TabIndex = 0
        Me.txtNumLow_LF.TabStop = False
        Me.txtNumLow_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumHigh_LF
        '
        Me.txtNumHigh_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumHigh_LF.Location = New System.Drawing.Point(478, 357)
        Me.txtNumHigh_LF.Name = "txtNumHigh_LF"
        Me.txtNumHigh_LF.ReadOnly = True
        Me.txtNumHigh_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtNumHigh_LF.TabIndex = 0
        Me.txtNumHigh_LF.TabStop = False
        Me.txtNumHigh_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCCMAlarm_LF
        '
        Me.txtCCMAlarm_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCCMAlarm_LF.Location = New System.Drawing.Point(478, 310)
        Me.txtCCMAlarm_LF.Name = "txtCCMAlarm_LF"
        Me.txtCCMAlarm_LF.ReadOnly = True
        Me.txtCCMAlarm_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtCCMAlarm_LF.TabIndex = 0
        Me.txtCCMAlarm_LF.TabStop = False
        Me.txtCCMAlarm_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtNumCapAlarm_LF
        '
        Me.txtNumCapAlarm_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumCapAlarm_LF.Location = New System.Drawing.Point(478, 262)
        Me.txtNumCapAlarm_LF.Name = "txtNumCapAlarm_LF"
        Me.txtNumCapAlarm_LF.ReadOnly = True
        Me.txtNumCapAlarm_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtNumCapAlarm_LF.TabIndex = 0
        Me.txtNumCapAlarm_LF.TabStop = False
        Me.txtNumCapAlarm_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastLAlarm_LF
        '
        Me.txtLastLAlarm_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastLAlarm_LF.Location = New System.Drawing.Point(478, 218)
        Me.txtLastLAlarm_LF.Name = "txtLastLAlarm_LF"
        Me.txtLastLAlarm_LF.ReadOnly = True
        Me.txtLastLAlarm_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtLastLAlarm_LF.TabIndex = 0
        Me.txtLastLAlarm_LF.TabStop = False
        Me.txtLastLAlarm_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastHAlarm_LF
        '
        Me.txtLastHAlarm_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastHAlarm_LF.Location = New System.Drawing.Point(478, 174)
        Me.txtLastHAlarm_LF.Name = "txtLastHAlarm_LF"
        Me.txtLastHAlarm_LF.ReadOnly = True
        Me.txtLastHAlarm_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtLastHAlarm_LF.TabIndex = 0
        Me.txtLastHAlarm_LF.TabStop = False
        Me.txtLastHAlarm_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLastAlarm_LF
        '
        Me.txtLastAlarm_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastAlarm_LF.Location = New System.Drawing.Point(478, 130)
        Me.txtLastAlarm_LF.Name = "txtLastAlarm_LF"
        Me.txtLastAlarm_LF.ReadOnly = True
        Me.txtLastAlarm_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtLastAlarm_LF.TabIndex = 0
        Me.txtLastAlarm_LF.TabStop = False
        Me.txtLastAlarm_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLowLoad_LF
        '
        Me.txtLowLoad_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLowLoad_LF.Location = New System.Drawing.Point(478, 87)
        Me.txtLowLoad_LF.Name = "txtLowLoad_LF"
        Me.txtLowLoad_LF.ReadOnly = True
        Me.txtLowLoad_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtLowLoad_LF.TabIndex = 0
        Me.txtLowLoad_LF.TabStop = False
        Me.txtLowLoad_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtHighLoad_LF
        '
        Me.txtHighLoad_LF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHighLoad_LF.Location = New System.Drawing.Point(478, 46)
        Me.txtHighLoad_LF.Name = "txtHighLoad_LF"
        Me.txtHighLoad_LF.ReadOnly = True
        Me.txtHighLoad_LF.Size = New System.Drawing.Size(80, 26)
        Me.txtHighLoad_LF.TabIndex = 0
        Me.txtHighLoad_LF.TabStop = False
        Me.txtHighLoad_LF.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.SystemColors.Control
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
