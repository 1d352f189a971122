Partial Class Tonnage
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlTotal = New System.Windows.Forms.Panel()
        Me.lblTotal_Status = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblTotal_Tonnage = New System.Windows.Forms.Label()
        Me.pnlLR = New System.Windows.Forms.Panel()
        Me.lblLR_Status = New System.Windows.Forms.Label()
        Me.lblLR = New System.Windows.Forms.Label()
        Me.lblLR_Tonnage = New System.Windows.Forms.Label()
        Me.pnlLF = New System.Windows.Forms.Panel()
        Me.lblLF_Status = New System.Windows.Forms.Label()
        Me.lblLF = New System.Windows.Forms.Label()
        Me.lblLF_Tonnage = New System.Windows.Forms.Label()
        Me.pnlRF = New System.Windows.Forms.Panel()
        Me.lblRF_Status = New System.Windows.Forms.Label()
        Me.lblRF = New System.Windows.Forms.Label()
        Me.lblRF_Tonnage = New System.Windows.Forms.Label()
        Me.pnlRR = New System.Windows.Forms.Panel()
        Me.lblRR_Status = New System.Windows.Forms.Label()
        Me.lblRR = New System.Windows.Forms.Label()
        Me.lblRR_Tonnage = New System.Windows.Forms.Label()
        Me.btnSetup = New System.Windows.Forms.Button()
        Me.btnLearn = New System.Windows.Forms.Button()
        Me.btnReverse = New System.Windows.Forms.Button()
        Me.btnZeroDisplay = New System.Windows.Forms.Button()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.barTonnage_RR = New System.Windows.Forms.Panel()
        Me.barCap_RR = New System.Windows.Forms.Panel()
        Me.barWindow_RR = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.barTonnage_LR = New System.Windows.Forms.Panel()
        Me.barCap_LR = New System.Windows.Forms.Panel()
        Me.barWindow_LR = New System.Windows.Forms.Panel()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.barTonnage_LF = New System.Windows.Forms.Panel()
        Me.barCap_LF = New System.Windows.Forms.Panel()
        Me.barWindow_LF = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.barTonnage_RF = New System.Windows.Forms.Panel()
        Me.barCap_RF = New System.Windows.Forms.Panel()
        Me.barWindow_RF = New System.Windows.Forms.Panel()
        Me.pnlTonMode = New System.Windows.Forms.Panel()
        Me.lblMonitorMode = New System.Windows.Forms.Label()
        Me.pnl4 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtWclient = New System.Windows.Forms.TextBox()
        Me.txtHclient = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtWstart = New System.Windows.Forms.TextBox()
        Me.txtHstart = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtMeWidth = New System.Windows.Forms.TextBox()
        Me.txtMeHeight = New System.Windows.Forms.TextBox()
        Me.LBLHeight2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtWidth2 = New System.Windows.Forms.TextBox()
        Me.txtHeight2 = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtResizex = New System.Windows.Forms.TextBox()
        Me.txtResizey = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtWidth1 = New System.Windows.Forms.TextBox()
        Me.txtHeight1 = New System.Windows.Forms.TextBox()
        Me.pnl8 = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.barCH9 = New System.Windows.Forms.Panel()
        Me.barTonnage_CH9 = New System.Windows.Forms.Panel()
        Me.barCap_CH9 = New System.Windows.Forms.Panel()
        Me.barWindow_CH9 = New System.Windows.Forms.Panel()
        Me.barCH7 = New System.Windows.Forms.Panel()
        Me.barTonnage_CH7 = New System.Windows.Forms.Panel()
        Me.barCap_CH7 = New System.Windows.Forms.Panel()
        Me.barWindow_CH7 = New System.Windows.Forms.Panel()
        Me.pnlCH9 = New System.Windows.Forms.Panel()
        Me.lblCH9_Status = New System.Windows.Forms.Label()
        Me.lbl_CH9 = New System.Windows.Forms.Label()
        Me.lblCH9_Tonnage = New System.Windows.Forms.Label()
        Me.pnlCH8 = New System.Windows.Forms.Panel()
        Me.lblCH8_Status = New System.Windows.Forms.Label()
        Me.lbl_CH8 = New System.Windows.Forms.Label()
        Me.lblCH8_Tonnage = New System.Windows.Forms.Label()
        Me.pnlCH7 = New System.Windows.Forms.Panel()
        Me.lblCH7_Status = New System.Windows.Forms.Label()
        Me.lbl_CH7 = New System.Windows.Forms.Label()
        Me.lblCH7_Tonnage = New System.Windows.Forms.Label()
        Me.lblInner_Slide = New System.Windows.Forms.Label()
        Me.pnlCH5 = New System.Windows.Forms.Panel()
        Me.lblCH5_Status = New System.Windows.Forms.Label()
        Me.lbl_CH5 = New System.Windows.Forms.Label()
        Me.lblCH5_Tonnage = New System.Windows.Forms.Label()
        Me.pnlCH6 = New System.Windows.Forms.Panel()
        Me.lblCH6_Status = New System.Windows.Forms.Label()
        Me.lbl_CH6 = New System.Windows.Forms.Label()
        Me.lblCH6_Tonnage = New System.Windows.Forms.Label()
        Me.barCH8 = New System.Windows.Forms.Panel()
        Me.barTonnage_CH8 = New System.Windows.Forms.Panel()
        Me.barCap_CH8 = New System.Windows.Forms.Panel()
        Me.barWindow_CH8 = New System.Windows.Forms.Panel()
        Me.barCH6 = New System.Windows.Forms.Panel()
        Me.barTonnage_CH6 = New System.Windows.Forms.Panel()
        Me.barCap_CH6 = New System.Windows.Forms.Panel()
        Me.barWindow_CH6 = New System.Windows.Forms.Panel()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.barCH4 = New System.Windows.Forms.Panel()
        Me.barTonnage_CH4 = New System.Windows.Forms.Panel()
        Me.barCap_CH4 = New System.Windows.Forms.Panel()
        Me.barWindow_CH4 = New System.Windows.Forms.Panel()
        Me.barCH2 = New System.Windows.Forms.Panel()
        Me.barTonnage_CH2 = New System.Windows.Forms.Panel()
        Me.barCap_CH2 = New System.Windows.Forms.Panel()
        Me.barWindow_CH2 = New System.Windows.Forms.Panel()
        Me.pnlCH4 = New System.Windows.Forms.Panel()
        Me.lblCH4_Status = New System.Windows.Forms.Label()
        Me.lbl_CH4 = New System.Windows.Forms.Label()
        Me.lblCH4_Tonnage = New System.Windows.Forms.Label()
        Me.pnlCH3 = New System.Windows.Forms.Panel()
        Me.lblCH3_Status = New System.Windows.Forms.Label()
        Me.lbl_CH3 = New System.Windows.Forms.Label()
        Me.lblCH3_Tonnage = New System.Windows.Forms.Label()
        Me.pnlCH2 = New System.Windows.Forms.Panel()
        Me.lblCH2_Status = New System.Windows.Forms.Label()
        Me.lbl_CH2 = New System.Windows.Forms.Label()
        Me.lblCH2_Tonnage = New System.Windows.Forms.Label()
        Me.lblOuter_Slide = New System.Windows.Forms.Label()
        Me.pnlCH0 = New System.Windows.Forms.Panel()
        Me.lblCH0_Status = New System.Windows.Forms.Label()
        Me.lbl_CH0 = New System.Windows.Forms.Label()
        Me.lblCH0_Tonnage = New System.Windows.Forms.Label()
        Me.pnlCH1 = New System.Windows.Forms.Panel()
        Me.lblCH1_Status = New System.Windows.Forms.Label()
        Me.lbl_CH1 = New System.Windows.Forms.Label()
        Me.lblCH1_Tonnage = New System.Windows.Forms.Label()
        Me.barCH3 = New System.Windows.Forms.Panel()
        Me.barTonnage_CH3 = New System.Windows.Forms.Panel()
        Me.barCap_CH3 = New System.Windows.Forms.Panel()
        Me.barWindow_CH3 = New System.Windows.Forms.Panel()
        Me.barCH1 = New System.Windows.Forms.Panel()
        Me.barTonnage_CH1 = New System.Windows.Forms.Panel()
        Me.barCap_CH1 = New System.Windows.Forms.Panel()
        Me.barWindow_CH1 = New System.Windows.Forms.Panel()
        Me.pnlTotal.SuspendLayout()
        Me.pnlLR.SuspendLayout()
        Me.pnlLF.SuspendLayout()
        Me.pnlRF.SuspendLayout()
        Me.pnlRR.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.pnlTonMode.SuspendLayout()
        Me.pnl4.SuspendLayout()
        Me.pnl8.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.barCH9.SuspendLayout()
        Me.barCH7.SuspendLayout()
        Me.pnlCH9.SuspendLayout()
        Me.pnlCH8.SuspendLayout()
        Me.pnlCH7.SuspendLayout()
        Me.pnlCH5.SuspendLayout()
        Me.pnlCH6.SuspendLayout()
        Me.barCH8.SuspendLayout()
        Me.barCH6.SuspendLayout()
        Me.Panel29.SuspendLayout()
        Me.barCH4.SuspendLayout()
        Me.barCH2.SuspendLayout()
        Me.pnlCH4.SuspendLayout()
        Me.pnlCH3.SuspendLayout()
        Me.pnlCH2.SuspendLayout()
        Me.pnlCH0.SuspendLayout()
        Me.pnlCH1.SuspendLayout()
        Me.barCH3.SuspendLayout()
        Me.barCH1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlTotal
        '
        Me.pnlTotal.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlTotal.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTotal.Controls.Add(Me.lblTotal_Status)
        Me.pnlTotal.Controls.Add(Me.lblTotal)
        Me.pnlTotal.Controls.Add(Me.lblTotal_Tonnage)
        Me.pnlTotal.Location = New System.Drawing.Point(276, 153)
        Me.pnlTotal.Name = "pnlTotal"
        Me.pnlTotal.Size = New System.Drawing.Size(240, 165)
        Me.pnlTotal.TabIndex = 0
        '
        'lblTotal_Status
        '
        Me.lblTotal_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal_Status.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTotal_Status.Location = New System.Drawing.Point(1, 125)
        Me.lblTotal_Status.Name = "lblTotal_Status"
        Me.lblTotal_Status.Size = New System.Drawing.Size(234, 30)
        Me.lblTotal_Status.TabIndex = 0
        Me.lblTotal_Status.Text = "OK"
        Me.lblTotal_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblTotal.Location = New System.Drawing.Point(1, 2)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(234, 35)
        Me.lblTotal.TabIndex = 0
        Me.lblTotal.Text = "TOTAL"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTotal_Tonnage
        '
        Me.lblTotal_Tonnage.Font = New System.Drawing.Font("Arial", 44.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal_Tonnage.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblTotal_Tonnage.Location = New System.Drawing.Point(1, 50)
        Me.lblTotal_Tonnage.Name = "lblTotal_Tonnage"
        Me.lblTotal_Tonnage.Size = New System.Drawing.Size(234, 63)
        Me.lblTotal_Tonnage.TabIndex = 0
        Me.lblTotal_Tonnage.Text = "0.00"
        Me.lblTotal_Tonnage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlLR
        '
        Me.pnlLR.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlLR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlLR.Controls.Add(Me.lblLR_Status)
        Me.pnlLR.Controls.Add(Me.lblLR)
        Me.pnlLR.Controls.Add(Me.lblLR_Tonnage)
        Me.pnlLR.Location = New System.Drawing.Point(60, 9)
        Me.pnlLR.Name = "pnlLR"
        Me.pnlLR.Size = New System.Drawing.Size(200, 165)
        Me.pnlLR.TabIndex = 0
        '
        'lblLR_Status
        '
        Me.lblLR_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLR_Status.ForeColor = System.Drawing.Color.LightGray
        Me.lblLR_Status.Location = New System.Drawing.Point(3, 125)
        Me.lblLR_Status.Name = "lblLR_Status"
        Me.lblLR_Status.Size = New System.Drawing.Size(191, 30)
        Me.lblLR_Status.TabIndex = 0
        Me.lblLR_Status.Text = "OK"
        Me.lblLR_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLR
        '
        Me.lblLR.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLR.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblLR.Location = New System.Drawing.Point(0, 2)
        Me.lblLR.Name = "lblLR"
        Me.lblLR.Size = New System.Drawing.Size(194, 35)
        Me.lblLR.TabIndex = 0
        Me.lblLR.Text = "LEFT REAR"
        Me.lblLR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLR_Tonnage
        '
        Me.lblLR_Tonnage.Font = New System.Drawing.Font("Arial", 44.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLR_Tonnage.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblLR_Tonnage.Location = New System.Drawing.Point(1, 50)
        Me.lblLR_Tonnage.Name = "lblLR_Tonnage"
        Me.lblLR_Tonnage.Size = New System.Drawing.Size(194, 63)
        Me.lblLR_Tonnage.TabIndex = 0
        Me.lblLR_Tonnage.Text = "0.00"
        Me.lblLR_Tonnage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlLF
        '
        Me.pnlLF.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlLF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlLF.Controls.Add(Me.lblLF_Status)
        Me.pnlLF.Controls.Add(Me.lblLF)
        Me.pnlLF.Controls.Add(Me.lblLF_Tonnage)
        Me.pnlLF.Location = New System.Drawing.Point(60, 286)
        Me.pnlLF.Name = "pnlLF"
        Me.pnlLF.Size = New System.Drawing.Size(200, 165)
        Me.pnlLF.TabIndex = 0
        '
        'lblLF_Status
        '
        Me.lblLF_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLF_Status.ForeColor = System.Drawing.Color.LightGray
        Me.lblLF_Status.Location = New System.Drawing.Point(3, 125)
        Me.lblLF_Status.Name = "lblLF_Status"
        Me.lblLF_Status.Size = New System.Drawing.Size(191, 30)
        Me.lblLF_Status.TabIndex = 0
        Me.lblLF_Status.Text = "OK"
        Me.lblLF_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLF
        '
        Me.lblLF.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLF.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblLF.Location = New System.Drawing.Point(0, 2)
        Me.lblLF.Name = "lblLF"
        Me.lblLF.Size = New System.Drawing.Size(194, 35)
        Me.lblLF.TabIndex = 0
        Me.lblLF.Text = "LEFT FRONT"
        Me.lblLF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLF_Tonnage
        '
        Me.lblLF_Tonnage.Font = New System.Drawing.Font("Arial", 44.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLF_Tonnage.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblLF_Tonnage.Location = New System.Drawing.Point(1, 50)
        Me.lblLF_Tonnage.Name = "lblLF_Tonnage"
        Me.lblLF_Tonnage.Size = New System.Drawing.Size(194, 63)
        Me.lblLF_Tonnage.TabIndex = 0
        Me.lblLF_Tonnage.Text = "0.00"
        Me.lblLF_Tonnage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlRF
        '
        Me.pnlRF.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlRF.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRF.Controls.Add(Me.lblRF_Status)
        Me.pnlRF.Controls.Add(Me.lblRF)
        Me.pnlRF.Controls.Add(Me.lblRF_Tonnage)
        Me.pnlRF.Location = New System.Drawing.Point(532, 286)
        Me.pnlRF.Name = "pnlRF"
        Me.pnlRF.Size = New System.Drawing.Size(200, 165)
        Me.pnlRF.TabIndex = 5
        '
        'lblRF_Status
        '
        Me.lblRF_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRF_Status.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblRF_Status.Location = New System.Drawing.Point(3, 125)
        Me.lblRF_Status.Name = "lblRF_Status"
        Me.lblRF_Status.Size = New System.Drawing.Size(191, 30)
        Me.lblRF_Status.TabIndex = 2
        Me.lblRF_Status.Text = "OK"
        Me.lblRF_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRF
        '
        Me.lblRF.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRF.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblRF.Location = New System.Drawing.Point(0, 2)
        Me.lblRF.Name = "lblRF"
        Me.lblRF.Size = New System.Drawing.Size(194, 35)
        Me.lblRF.TabIndex = 1
        Me.lblRF.Text = "RIGHT FRONT"
        Me.lblRF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRF_Tonnage
        '
        Me.lblRF_Tonnage.Font = New System.Drawing.Font("Arial", 44.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRF_Tonnage.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblRF_Tonnage.Location = New System.Drawing.Point(1, 50)
        Me.lblRF_Tonnage.Name = "lblRF_Tonnage"
        Me.lblRF_Tonnage.Size = New System.Drawing.Size(194, 63)
        Me.lblRF_Tonnage.TabIndex = 0
        Me.lblRF_Tonnage.Text = "0.00"
        Me.lblRF_Tonnage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlRR
        '
        Me.pnlRR.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlRR.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlRR.Controls.Add(Me.lblRR_Status)
        Me.pnlRR.Controls.Add(Me.lblRR)
        Me.pnlRR.Controls.Add(Me.lblRR_Tonnage)
        Me.pnlRR.Location = New System.Drawing.Point(532, 9)
        Me.pnlRR.Name = "pnlRR"
        Me.pnlRR.Size = New System.Drawing.Size(200, 165)
        Me.pnlRR.TabIndex = 0
        '
        'lblRR_Status
        '
        Me.lblRR_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRR_Status.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblRR_Status.Location = New System.Drawing.Point(3, 125)
        Me.lblRR_Status.Name = "lblRR_Status"
        Me.lblRR_Status.Size = New System.Drawing.Size(191, 30)
        Me.lblRR_Status.TabIndex = 0
        Me.lblRR_Status.Text = "OK"
        Me.lblRR_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRR
        '
        Me.lblRR.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRR.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblRR.Location = New System.Drawing.Point(0, 2)
        Me.lblRR.Name = "lblRR"
        Me.lblRR.Size = New System.Drawing.Size(194, 35)
        Me.lblRR.TabIndex = 0
        Me.lblRR.Text = "RIGHT REAR"
        Me.lblRR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRR_Tonnage
        '
        Me.lblRR_Tonnage.Font = New System.Drawing.Font("Arial", 44.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRR_Tonnage.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblRR_Tonnage.Location = New System.Drawing.Point(1, 50)
        Me.lblRR_Tonnage.Name = "lblRR_Tonnage"
        Me.lblRR_Tonnage.Size = New System.Drawing.Size(194, 63)
        Me.lblRR_Tonnage.TabIndex = 0
        Me.lblRR_Tonnage.Text = "0.00"
        Me.lblRR_Tonnage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSetup
        '
        Me.btnSetup.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetup.Location = New System.Drawing.Point(11, 476)
        Me.btnSetup.Name = "btnSetup"
        Me.btnSetup.Size = New System.Drawing.Size(149, 53)
        Me.btnSetup.TabIndex = 6
        Me.btnSetup.Text = "Setup Mode"
        Me.btnSetup.UseVisualStyleBackColor = False
        '
        'btnLearn
        '
        Me.btnLearn.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnLearn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLearn.Location = New System.Drawing.Point(166, 476)
        Me.btnLearn.Name = "btnLearn"
        Me.btnLearn.Size = New System.Drawing.Size(149, 53)
        Me.btnLearn.TabIndex = 7
        Me.btnLearn.Text = "Learn Mode"
        Me.btnLearn.UseVisualStyleBackColor = False
        '
        'btnReverse
        '
        Me.btnReverse.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnReverse.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReverse.Location = New System.Drawing.Point(321, 476)
        Me.btnReverse.Name = "btnReverse"
        Me.btnReverse.Size = New System.Drawing.Size(149, 53)
        Me.btnReverse.TabIndex = 8
        Me.btnReverse.Text = "Reverse Tonnage"
        Me.btnReverse.UseVisualStyleBackColor = False
        '
        'btnZeroDisplay
        '
        Me.btnZeroDisplay.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnZeroDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZeroDisplay.Location = New System.Drawing.Point(476, 476)
        Me.btnZeroDisplay.Name = "btnZeroDisplay"
        Me.btnZeroDisplay.Size = New System.Drawing.Size(149, 53)
        Me.btnZeroDisplay.TabIndex = 9
        Me.btnZeroDisplay.Text = "Zero Display"
        Me.btnZeroDisplay.UseVisualStyleBackColor = False
        '
        'btnReset
        '
        Me.btnReset.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.Location = New System.Drawing.Point(631, 476)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(149, 53)
        Me.btnReset.TabIndex = 10
        Me.btnReset.Text = "Reset Monitor"
        Me.btnReset.UseVisualStyleBackColor = False
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.MistyRose
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel6.Controls.Add(Me.barTonnage_RR)
        Me.Panel6.Controls.Add(Me.barCap_RR)
        Me.Panel6.Controls.Add(Me.barWindow_RR)
        Me.Panel6.Location = New System.Drawing.Point(743, 9)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(35, 165)
        Me.Panel6.TabIndex = 11
        '
        'barTonnage_RR
        '
        Me.barTonnage_RR.BackColor = System.Drawing.Color.Blue
        Me.barTonnage_RR.Location = New System.Drawing.Point(0, 91)
        Me.barTonnage_RR.Name = "barTonnage_RR"
        Me.barTonnage_RR.Size = New System.Drawing.Size(35, 10)
        Me.barTonnage_RR.TabIndex = 19
        '
        'barCap_RR
        '
        Me.barCap_RR.BackColor = System.Drawing.Color.Red
        Me.barCap_RR.Location = New System.Drawing.Point(0, 0)
        Me.barCap_RR.Name = "barCap_RR"
        Me.barCap_RR.Size = New System.Drawing.Size(35, 20)
        Me.barCap_RR.TabIndex = 18
        '
        'barWindow_RR
        '
        Me.barWindow_RR.BackColor = System.Drawing.Color.LimeGreen
        Me.barWindow_RR.Location = New System.Drawing.Point(0, 85)
        Me.barWindow_RR.Name = "barWindow_RR"
        Me.barWindow_RR.Size = New System.Drawing.Size(35, 74)
        Me.barWindow_RR.TabIndex = 20
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.MistyRose
        Me.Panel7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel7.Controls.Add(Me.barTonnage_LR)
        Me.Panel7.Controls.Add(Me.barCap_LR)
        Me.Panel7.Controls.Add(Me.barWindow_LR)
        Me.Panel7.Location = New System.Drawing.Point(15, 9)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(35, 165)
        Me.Panel7.TabIndex = 12
        '
        'barTonnage_LR
        '
        Me.barTonnage_LR.BackColor = System.Drawing.Color.Blue
        Me.barTonnage_LR.Location = New System.Drawing.Point(0, 91)
        Me.barTonnage_LR.Name = "barTonnage_LR"
        Me.barTonnage_LR.Size = New System.Drawing.Size(35, 10)
        Me.barTonnage_LR.TabIndex = 16
        '
        'barCap_LR
        '
        Me.barCap_LR.BackColor = System.Drawing.Color.Red
        Me.barCap_LR.Location = New System.Drawing.Point(0, 0)
        Me.barCap_LR.Name = "barCap_LR"
        Me.barCap_LR.Size = New System.Drawing.Size(35, 20)
        Me.barCap_LR.TabIndex = 15
        '
        'barWindow_LR
        '
        Me.barWindow_LR.BackColor = System.Drawing.Color.LimeGreen
        Me.barWindow_LR.Location = New System.Drawing.Point(0, 85)
        Me.barWindow_LR.Name = "barWindow_LR"
        Me.barWindow_LR.Size = New System.Drawing.Size(35, 74)
        Me.barWindow_LR.TabIndex = 17
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.MistyRose
        Me.Panel8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel8.Controls.Add(Me.barTonnage_LF)
        Me.Panel8.Controls.Add(Me.barCap_LF)
        Me.Panel8.Controls.Add(Me.barWindow_LF)
        Me.Panel8.Location = New System.Drawing.Point(15, 286)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(35, 165)
        Me.Panel8.TabIndex = 14
        '
        'barTonnage_LF
        '
        Me.barTonnage_LF.BackColor = System.Drawing.Color.Blue
        Me.barTonnage_LF.Location = New System.Drawing.Point(0, 91)
        Me.barTonnage_LF.Name = "barTonnage_LF"
        Me.barTonnage_LF.Size = New System.Drawing.Size(35, 10)
        Me.barTonnage_LF.TabIndex = 19
        '
        'barCap_LF
        '
        Me.barCap_LF.BackColor = System.Drawing.Color.Red
        Me.barCap_LF.Location = New System.Drawing.Point(0, 0)
        Me.barCap_LF.Name = "barCap_LF"
        Me.barCap_LF.Size = New System.Drawing.Size(35, 20)
        Me.barCap_LF.TabIndex = 18
        '
        'barWindow_LF
        '
        Me.barWindow_LF.BackColor = System.Drawing.Color.LimeGreen
        Me.barWindow_LF.Location = New System.Drawing.Point(0, 85)
        Me.barWindow_LF.Name = "barWindow_LF"
        Me.barWindow_LF.Size = New System.Drawing.Size(35, 74)
        Me.barWindow_LF.TabIndex = 20
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.MistyRose
        Me.Panel9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel9.Controls.Add(Me.barTonnage_RF)
        Me.Panel9.Controls.Add(Me.barCap_RF)
        Me.Panel9.Controls.Add(Me.barWindow_RF)
        Me.Panel9.Location = New System.Drawing.Point(743, 286)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(35, 165)
        Me.Panel9.TabIndex = 13
        '
        'barTonnage_RF
        '
        Me.barTonnage_RF.BackColor = System.Drawing.Color.Blue
        Me.barTonnage_RF.Location = New System.Drawing.Point(0, 91)
        Me.barTonnage_RF.Name = "barTonnage_RF"
        Me.barTonnage_RF.Size = New System.Drawing.Size(35, 10)
        Me.barTonnage_RF.TabIndex = 19
        '
        'barCap_RF
        '
        Me.barCap_RF.BackColor = System.Drawing.Color.Red
        Me.barCap_RF.Location = New System.Drawing.Point(0, 0)
        Me.barCap_RF.Name = "barCap_RF"
        Me.barCap_RF.Size = New System.Drawing.Size(35, 20)
        Me.barCap_RF.TabIndex = 18
        '
        'barWindow_RF
        '
        Me.barWindow_RF.BackColor = System.Drawing.Color.LimeGreen
        Me.barWindow_RF.Location = New System.Drawing.Point(0, 85)
        Me.barWindow_RF.Name = "barWindow_RF"
        Me.barWindow_RF.Size = New System.Drawing.Size(35, 74)
        Me.barWindow_RF.TabIndex = 20
        '
        'pnlTonMode
        '
        Me.pnlTonMode.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlTonMode.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlTonMode.Controls.Add(Me.lblMonitorMode)
        Me.pnlTonMode.Location = New System.Drawing.Point(276, 22)
        Me.pnlTonMode.Name = "pnlTonMode"
        Me.pnlTonMode.Size = New System.Drawing.Size(240, 43)
        Me.pnlTonMode.TabIndex = 5
        '
        'lblMonitorMode
        '
        Me.lblMonitorMode.BackColor = System.Drawing.Color.Transparent
        Me.lblMonitorMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonitorMode.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblMonitorMode.Location = New System.Drawing.Point(1, 3)
        Me.lblMonitorMode.Name = "lblMonitorMode"
        Me.lblMonitorMode.Size = New System.Drawing.Size(234, 32)
        Me.lblMonitorMode.TabIndex = 0
        Me.lblMonitorMode.Text = "NORMAL PEAK"
        Me.lblMonitorMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnl4
        '
        Me.pnl4.BackColor = System.Drawing.Color.SlateGray
        Me.pnl4.Controls.Add(Me.Label8)
        Me.pnl4.Controls.Add(Me.Label9)
        Me.pnl4.Controls.Add(Me.txtWclient)
        Me.pnl4.Controls.Add(Me.txtHclient)
        Me.pnl4.Controls.Add(Me.Label6)
        Me.pnl4.Controls.Add(Me.Label7)
        Me.pnl4.Controls.Add(Me.txtWstart)
        Me.pnl4.Controls.Add(Me.txtHstart)
        Me.pnl4.Controls.Add(Me.Label3)
        Me.pnl4.Controls.Add(Me.Label5)
        Me.pnl4.Controls.Add(Me.txtMeWidth)
        Me.pnl4.Controls.Add(Me.txtMeHeight)
        Me.pnl4.Controls.Add(Me.LBLHeight2)
        Me.pnl4.Controls.Add(Me.Label4)
        Me.pnl4.Controls.Add(Me.txtWidth2)
        Me.pnl4.Controls.Add(Me.txtHeight2)
        Me.pnl4.Controls.Add(Me.Label1)
        Me.pnl4.Controls.Add(Me.Label2)
        Me.pnl4.Controls.Add(Me.txtResizex)
        Me.pnl4.Controls.Add(Me.txtResizey)
        Me.pnl4.Controls.Add(Me.Label65)
        Me.pnl4.Controls.Add(Me.Label64)
        Me.pnl4.Controls.Add(Me.txtWidth1)
        Me.pnl4.Controls.Add(Me.txtHeight1)
        Me.pnl4.Controls.Add(Me.Panel9)
        Me.pnl4.Controls.Add(Me.Panel8)
        Me.pnl4.Controls.Add(Me.pnlTonMode)
        Me.pnl4.Controls.Add(Me.Panel7)
        Me.pnl4.Controls.Add(Me.Panel6)
        Me.pnl4.Controls.Add(Me.pnlRR)
        Me.pnl4.Controls.Add(Me.pnlRF)
        Me.pnl4.Controls.Add(Me.pnlTotal)
        Me.pnl4.Controls.Add(Me.pnlLF)
        Me.pnl4.Controls.Add(Me.pnlLR)
        Me.pnl4.Location = New System.Drawing.Point(0, 0)
        Me.pnl4.Name = "pnl4"
        Me.pnl4.Size = New System.Drawing.Size(790, 470)
        Me.pnl4.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(400, 102)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 13)
        Me.Label8.TabIndex = 54
        Me.Label8.Text = "H_Client"
        Me.Label8.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(268, 102)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 13)
        Me.Label9.TabIndex = 53
        Me.Label9.Text = "W_Client"
        Me.Label9.Visible = False
        '
        'txtWclient
        '
        Me.txtWclient.Location = New System.Drawing.Point(321, 99)
        Me.txtWclient.Name = "txtWclient"
        Me.txtWclient.Size = New System.Drawing.Size(60, 20)
        Me.txtWclient.TabIndex = 52
        Me.txtWclient.Visible = False
        '
        'txtHclient
        '
        Me.txtHclient.Location = New System.Drawing.Point(455, 99)
        Me.txtHclient.Name = "txtHclient"
        Me.txtHclient.Size = New System.Drawing.Size(60, 20)
        Me.txtHclient.TabIndex = 51
        Me.txtHclient.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(400, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 50
        Me.Label6.Text = "H_Start"
        Me.Label6.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(268, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(46, 13)
        Me.Label7.TabIndex = 49
        Me.Label7.Text = "W_Start"
        Me.Label7.Visible = False
        '
        'txtWstart
        '
        Me.txtWstart.Location = New System.Drawing.Point(321, 71)
        Me.txtWstart.Name = "txtWstart"
        Me.txtWstart.Size = New System.Drawing.Size(60, 20)
        Me.txtWstart.TabIndex = 48
        Me.txtWstart.Visible = False
        '
        'txtHstart
        '
        Me.txtHstart.Location = New System.Drawing.Point(455, 71)
        Me.txtHstart.Name = "txtHstart"
        Me.txtHstart.Size = New System.Drawing.Size(60, 20)
        Me.txtHstart.TabIndex = 47
        Me.txtHstart.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(135, 210)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Me.Height"
        Me.Label3.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(3, 210)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 45
        Me.Label5.Text = "Me.Width"
        Me.Label5.Visible = False
        '
        'txtMeWidth
        '
        Me.txtMeWidth.Location = New System.Drawing.Point(63, 207)
        Me.txtMeWidth.Name = "txtMeWidth"
        Me.txtMeWidth.Size = New System.Drawing.Size(60, 20)
        Me.txtMeWidth.TabIndex = 44
        Me.txtMeWidth.Visible = False
        '
        'txtMeHeight
        '
        Me.txtMeHeight.Location = New System.Drawing.Point(197, 207)
        Me.txtMeHeight.Name = "txtMeHeight"
        Me.txtMeHeight.Size = New System.Drawing.Size(60, 20)
        Me.txtMeHeight.TabIndex = 43
        Me.txtMeHeight.Visible = False
        '
        'LBLHeight2
        '
        Me.LBLHeight2.AutoSize = True
        Me.LBLHeight2.Location = New System.Drawing.Point(142, 258)
        Me.LBLHeight2.Name = "LBLHeight2"
        Me.LBLHeight2.Size = New System.Drawing.Size(44, 13)
        Me.LBLHeight2.TabIndex = 42
        Me.LBLHeight2.Text = "Height2"
        Me.LBLHeight2.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 258)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "Width2"
        Me.Label4.Visible = False
        '
        'txtWidth2
        '
        Me.txtWidth2.Location = New System.Drawing.Point(63, 255)
        Me.txtWidth2.Name = "txtWidth2"
        Me.txtWidth2.Size = New System.Drawing.Size(60, 20)
        Me.txtWidth2.TabIndex = 40
        Me.txtWidth2.Visible = False
        '
        'txtHeight2
        '
        Me.txtHeight2.Location = New System.Drawing.Point(197, 255)
        Me.txtHeight2.Name = "txtHeight2"
        Me.txtHeight2.Size = New System.Drawing.Size(60, 20)
        Me.txtHeight2.TabIndex = 39
        Me.txtHeight2.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(142, 185)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "yResize"
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 185)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 37
        Me.Label2.Text = "xResize"
        Me.Label2.Visible = False
        '
        'txtResizex
        '
        Me.txtResizex.Location = New System.Drawing.Point(63, 182)
        Me.txtResizex.Name = "txtResizex"
        Me.txtResizex.Size = New System.Drawing.Size(60, 20)
        Me.txtResizex.TabIndex = 36
        Me.txtResizex.Visible = False
        '
        'txtResizey
        '
        Me.txtResizey.Location = New System.Drawing.Point(197, 182)
        Me.txtResizey.Name = "txtResizey"
        Me.txtResizey.Size = New System.Drawing.Size(60, 20)
        Me.txtResizey.TabIndex = 35
        Me.txtResizey.Visible = False
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(142, 233)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(44, 13)
        Me.Label65.TabIndex = 34
        Me.Label65.Text = "Height1"
        Me.Label65.Visible = False
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(10, 233)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(41, 13)
        Me.Label64.TabIndex = 33
        Me.Label64.Text = "Width1"
        Me.Label64.Visible = False
        '
        'txtWidth1
        '
        Me.txtWidth1.Location = New System.Drawing.Point(63, 230)
        Me.txtWidth1.Name = "txtWidth1"
        Me.txtWidth1.Size = New System.Drawing.Size(60, 20)
        Me.txtWidth1.TabIndex = 32
        Me.txtWidth1.Visible = False
        '
        'txtHeight1
        '
        Me.txtHeight1.Location = New System.Drawing.Point(197, 230)
        Me.txtHeight1.Name = "txtHeight1"
        Me.txtHeight1.Size = New System.Drawing.Size(60, 20)
        Me.txtHeight1.TabIndex = 31
        Me.txtHeight1.Visible = False
        '
        'pnl8
        '
        Me.pnl8.Controls.Add(Me.Panel1)
        Me.pnl8.Controls.Add(Me.Panel29)
        Me.pnl8.Location = New System.Drawing.Point(0, 0)
        Me.pnl8.Name = "pnl8"
        Me.pnl8.Size = New System.Drawing.Size(790, 470)
        Me.pnl8.TabIndex = 16
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.SlateGray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.barCH9)
        Me.Panel1.Controls.Add(Me.barCH7)
        Me.Panel1.Controls.Add(Me.pnlCH9)
        Me.Panel1.Controls.Add(Me.pnlCH8)
        Me.Panel1.Controls.Add(Me.pnlCH7)
        Me.Panel1.Controls.Add(Me.lblInner_Slide)
        Me.Panel1.Controls.Add(Me.pnlCH5)
        Me.Panel1.Controls.Add(Me.pnlCH6)
        Me.Panel1.Controls.Add(Me.barCH8)
        Me.Panel1.Controls.Add(Me.barCH6)
        Me.Panel1.Location = New System.Drawing.Point(6, 240)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(781, 226)
        Me.Panel1.TabIndex = 0
        '
        'barCH9
        '
        Me.barCH9.BackColor = System.Drawing.Color.MistyRose
        Me.barCH9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.barCH9.Controls.Add(Me.barTonnage_CH9)
        Me.barCH9.Controls.Add(Me.barCap_CH9)
        Me.barCH9.Controls.Add(Me.barWindow_CH9)
        Me.barCH9.Location = New System.Drawing.Point(738, 119)
        Me.barCH9.Name = "barCH9"
        Me.barCH9.Size = New System.Drawing.Size(35, 102)
        Me.barCH9.TabIndex = 0
        '
        'barTonnage_CH9
        '
        Me.barTonnage_CH9.BackColor = System.Drawing.Color.Blue
        Me.barTonnage_CH9.Location = New System.Drawing.Point(0, 24)
        Me.barTonnage_CH9.Name = "barTonnage_CH9"
        Me.barTonnage_CH9.Size = New System.Drawing.Size(35, 10)
        Me.barTonnage_CH9.TabIndex = 0
        '
        'barCap_CH9
        '
        Me.barCap_CH9.BackColor = System.Drawing.Color.Red
        Me.barCap_CH9.Location = New System.Drawing.Point(0, 0)
        Me.barCap_CH9.Name = "barCap_CH9"
        Me.barCap_CH9.Size = New System.Drawing.Size(35, 10)
        Me.barCap_CH9.TabIndex = 0
        '
        'barWindow_CH9
        '
        Me.barWindow_CH9.BackColor = System.Drawing.Color.LimeGreen
        Me.barWindow_CH9.Location = New System.Drawing.Point(0, 18)
        Me.barWindow_CH9.Name = "barWindow_CH9"
        Me.barWindow_CH9.Size = New System.Drawing.Size(35, 30)
        Me.barWindow_CH9.TabIndex = 0
        '
        'barCH7
        '
        Me.barCH7.BackColor = System.Drawing.Color.MistyRose
        Me.barCH7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.barCH7.Controls.Add(Me.barTonnage_CH7)
        Me.barCH7.Controls.Add(Me.barCap_CH7)
        Me.barCH7.Controls.Add(Me.barWindow_CH7)
        Me.barCH7.Location = New System.Drawing.Point(738, 3)
        Me.barCH7.Name = "barCH7"
        Me.barCH7.Size = New System.Drawing.Size(35, 102)
        Me.barCH7.TabIndex = 0
        '
        'barTonnage_CH7
        '
        Me.barTonnage_CH7.BackColor = System.Drawing.Color.Blue
        Me.barTonnage_CH7.Location = New System.Drawing.Point(0, 24)
        Me.barTonnage_CH7.Name = "barTonnage_CH7"
        Me.barTonnage_CH7.Size = New System.Drawing.Size(35, 10)
        Me.barTonnage_CH7.TabIndex = 0
        '
        'barCap_CH7
        '
        Me.barCap_CH7.BackColor = System.Drawing.Color.Red
        Me.barCap_CH7.Location = New System.Drawing.Point(0, 0)
        Me.barCap_CH7.Name = "barCap_CH7"
        Me.barCap_CH7.Size = New System.Drawing.Size(35, 10)
        Me.barCap_CH7.TabIndex = 0
        '
        'barWindow_CH7
        '
        Me.barWindow_CH7.BackColor = System.Drawing.Color.LimeGreen
        Me.barWindow_CH7.Location = New System.Drawing.Point(0, 18)
        Me.barWindow_CH7.Name = "barWindow_CH7"
        Me.barWindow_CH7.Size = New System.Drawing.Size(35, 30)
        Me.barWindow_CH7.TabIndex = 0
        '
        'pnlCH9
        '
        Me.pnlCH9.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlCH9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCH9.Controls.Add(Me.lblCH9_Status)
        Me.pnlCH9.Controls.Add(Me.lbl_CH9)
        Me.pnlCH9.Controls.Add(Me.lblCH9_Tonnage)
        Me.pnlCH9.Location = New System.Drawing.Point(529, 119)
        Me.pnlCH9.Name = "pnlCH9"
        Me.pnlCH9.Size = New System.Drawing.Size(200, 102)
        Me.pnlCH9.TabIndex = 0
        '
        'lblCH9_Status
        '
        Me.lblCH9_Status.BackColor = System.Drawing.Color.Transparent
        Me.lblCH9_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH9_Status.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCH9_Status.Location = New System.Drawing.Point(3, 72)
        Me.lblCH9_Status.Name = "lblCH9_Status"
        Me.lblCH9_Status.Size = New System.Drawing.Size(191, 25)
        Me.lblCH9_Status.TabIndex = 0
        Me.lblCH9_Status.Text = "OK"
        Me.lblCH9_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_CH9
        '
        Me.lbl_CH9.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CH9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CH9.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_CH9.Location = New System.Drawing.Point(0, 2)
        Me.lbl_CH9.Name = "lbl_CH9"
        Me.lbl_CH9.Size = New System.Drawing.Size(194, 25)
        Me.lbl_CH9.TabIndex = 0
        Me.lbl_CH9.Text = "LEFT REAR"
        Me.lbl_CH9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCH9_Tonnage
        '
        Me.lblCH9_Tonnage.BackColor = System.Drawing.Color.Transparent
        Me.lblCH9_Tonnage.Font = New System.Drawing.Font("Arial", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH9_Tonnage.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblCH9_Tonnage.Location = New System.Drawing.Point(1, 26)
        Me.lblCH9_Tonnage.Name = "lblCH9_Tonnage"
        Me.lblCH9_Tonnage.Size = New System.Drawing.Size(194, 44)
        Me.lblCH9_Tonnage.TabIndex = 0
        Me.lblCH9_Tonnage.Text = "0.00"
        Me.lblCH9_Tonnage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCH8
        '
        Me.pnlCH8.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlCH8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCH8.Controls.Add(Me.lblCH8_Status)
        Me.pnlCH8.Controls.Add(Me.lbl_CH8)
        Me.pnlCH8.Controls.Add(Me.lblCH8_Tonnage)
        Me.pnlCH8.Location = New System.Drawing.Point(55, 119)
        Me.pnlCH8.Name = "pnlCH8"
        Me.pnlCH8.Size = New System.Drawing.Size(200, 102)
        Me.pnlCH8.TabIndex = 0
        '
        'lblCH8_Status
        '
        Me.lblCH8_Status.BackColor = System.Drawing.Color.Transparent
        Me.lblCH8_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH8_Status.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCH8_Status.Location = New System.Drawing.Point(3, 72)
        Me.lblCH8_Status.Name = "lblCH8_Status"
        Me.lblCH8_Status.Size = New System.Drawing.Size(191, 25)
        Me.lblCH8_Status.TabIndex = 0
        Me.lblCH8_Status.Text = "OK"
        Me.lblCH8_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_CH8
        '
        Me.lbl_CH8.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CH8.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_CH8.Location = New System.Drawing.Point(0, 2)
        Me.lbl_CH8.Name = "lbl_CH8"
        Me.lbl_CH8.Size = New System.Drawing.Size(194, 25)
        Me.lbl_CH8.TabIndex = 0
        Me.lbl_CH8.Text = "LEFT REAR"
        Me.lbl_CH8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCH8_Tonnage
        '
        Me.lblCH8_Tonnage.BackColor = System.Drawing.Color.Transparent
        Me.lblCH8_Tonnage.Font = New System.Drawing.Font("Arial", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH8_Tonnage.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblCH8_Tonnage.Location = New System.Drawing.Point(1, 26)
        Me.lblCH8_Tonnage.Name = "lblCH8_Tonnage"
        Me.lblCH8_Tonnage.Size = New System.Drawing.Size(194, 44)
        Me.lblCH8_Tonnage.TabIndex = 0
        Me.lblCH8_Tonnage.Text = "0.00"
        Me.lblCH8_Tonnage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCH7
        '
        Me.pnlCH7.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlCH7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCH7.Controls.Add(Me.lblCH7_Status)
        Me.pnlCH7.Controls.Add(Me.lbl_CH7)
        Me.pnlCH7.Controls.Add(Me.lblCH7_Tonnage)
        Me.pnlCH7.Location = New System.Drawing.Point(529, 3)
        Me.pnlCH7.Name = "pnlCH7"
        Me.pnlCH7.Size = New System.Drawing.Size(200, 102)
        Me.pnlCH7.TabIndex = 0
        '
        'lblCH7_Status
        '
        Me.lblCH7_Status.BackColor = System.Drawing.Color.Transparent
        Me.lblCH7_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH7_Status.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCH7_Status.Location = New System.Drawing.Point(3, 72)
        Me.lblCH7_Status.Name = "lblCH7_Status"
        Me.lblCH7_Status.Size = New System.Drawing.Size(191, 25)
        Me.lblCH7_Status.TabIndex = 0
        Me.lblCH7_Status.Text = "OK"
        Me.lblCH7_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_CH7
        '
        Me.lbl_CH7.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CH7.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_CH7.Location = New System.Drawing.Point(0, 2)
        Me.lbl_CH7.Name = "lbl_CH7"
        Me.lbl_CH7.Size = New System.Drawing.Size(194, 25)
        Me.lbl_CH7.TabIndex = 0
        Me.lbl_CH7.Text = "LEFT REAR"
        Me.lbl_CH7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCH7_Tonnage
        '
        Me.lblCH7_Tonnage.BackColor = System.Drawing.Color.Transparent
        Me.lblCH7_Tonnage.Font = New System.Drawing.Font("Arial", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH7_Tonnage.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblCH7_Tonnage.Location = New System.Drawing.Point(1, 26)
        Me.lblCH7_Tonnage.Name = "lblCH7_Tonnage"
        Me.lblCH7_Tonnage.Size = New System.Drawing.Size(194, 44)
        Me.lblCH7_Tonnage.TabIndex = 0
        Me.lblCH7_Tonnage.Text = "0.00"
        Me.lblCH7_Tonnage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInner_Slide
        '
        Me.lblInner_Slide.BackColor = System.Drawing.Color.DarkSlateGray
        Me.lblInner_Slide.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInner_Slide.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInner_Slide.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblInner_Slide.Location = New System.Drawing.Point(273, 17)
        Me.lblInner_Slide.Name = "lblInner_Slide"
        Me.lblInner_Slide.Size = New System.Drawing.Size(240, 29)
        Me.lblInner_Slide.TabIndex = 0
        Me.lblInner_Slide.Text = "Inner Slide"
        Me.lblInner_Slide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCH5
        '
        Me.pnlCH5.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlCH5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCH5.Controls.Add(Me.lblCH5_Status)
        Me.pnlCH5.Controls.Add(Me.lbl_CH5)
        Me.pnlCH5.Controls.Add(Me.lblCH5_Tonnage)
        Me.pnlCH5.Location = New System.Drawing.Point(273, 62)
        Me.pnlCH5.Name = "pnlCH5"
        Me.pnlCH5.Size = New System.Drawing.Size(240, 133)
        Me.pnlCH5.TabIndex = 0
        '
        'lblCH5_Status
        '
        Me.lblCH5_Status.BackColor = System.Drawing.Color.Transparent
        Me.lblCH5_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH5_Status.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCH5_Status.Location = New System.Drawing.Point(1, 94)
        Me.lblCH5_Status.Name = "lblCH5_Status"
        Me.lblCH5_Status.Size = New System.Drawing.Size(234, 25)
        Me.lblCH5_Status.TabIndex = 0
        Me.lblCH5_Status.Text = "OK"
        Me.lblCH5_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_CH5
        '
        Me.lbl_CH5.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CH5.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_CH5.Location = New System.Drawing.Point(1, 4)
        Me.lbl_CH5.Name = "lbl_CH5"
        Me.lbl_CH5.Size = New System.Drawing.Size(234, 25)
        Me.lbl_CH5.TabIndex = 0
        Me.lbl_CH5.Text = "TOTAL"
        Me.lbl_CH5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCH5_Tonnage
        '
        Me.lblCH5_Tonnage.BackColor = System.Drawing.Color.Transparent
        Me.lblCH5_Tonnage.Font = New System.Drawing.Font("Arial", 44.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH5_Tonnage.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblCH5_Tonnage.Location = New System.Drawing.Point(1, 31)
        Me.lblCH5_Tonnage.Name = "lblCH5_Tonnage"
        Me.lblCH5_Tonnage.Size = New System.Drawing.Size(234, 63)
        Me.lblCH5_Tonnage.TabIndex = 0
        Me.lblCH5_Tonnage.Text = "0.00"
        Me.lblCH5_Tonnage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCH6
        '
        Me.pnlCH6.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlCH6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCH6.Controls.Add(Me.lblCH6_Status)
        Me.pnlCH6.Controls.Add(Me.lbl_CH6)
        Me.pnlCH6.Controls.Add(Me.lblCH6_Tonnage)
        Me.pnlCH6.Location = New System.Drawing.Point(55, 4)
        Me.pnlCH6.Name = "pnlCH6"
        Me.pnlCH6.Size = New System.Drawing.Size(200, 102)
        Me.pnlCH6.TabIndex = 0
        '
        'lblCH6_Status
        '
        Me.lblCH6_Status.BackColor = System.Drawing.Color.Transparent
        Me.lblCH6_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH6_Status.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCH6_Status.Location = New System.Drawing.Point(3, 72)
        Me.lblCH6_Status.Name = "lblCH6_Status"
        Me.lblCH6_Status.Size = New System.Drawing.Size(191, 25)
        Me.lblCH6_Status.TabIndex = 0
        Me.lblCH6_Status.Text = "OK"
        Me.lblCH6_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_CH6
        '
        Me.lbl_CH6.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CH6.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_CH6.Location = New System.Drawing.Point(0, 2)
        Me.lbl_CH6.Name = "lbl_CH6"
        Me.lbl_CH6.Size = New System.Drawing.Size(194, 25)
        Me.lbl_CH6.TabIndex = 0
        Me.lbl_CH6.Text = "LEFT REAR"
        Me.lbl_CH6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCH6_Tonnage
        '
        Me.lblCH6_Tonnage.BackColor = System.Drawing.Color.Transparent
        Me.lblCH6_Tonnage.Font = New System.Drawing.Font("Arial", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH6_Tonnage.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblCH6_Tonnage.Location = New System.Drawing.Point(1, 26)
        Me.lblCH6_Tonnage.Name = "lblCH6_Tonnage"
        Me.lblCH6_Tonnage.Size = New System.Drawing.Size(194, 44)
        Me.lblCH6_Tonnage.TabIndex = 0
        Me.lblCH6_Tonnage.Text = "0.00"
        Me.lblCH6_Tonnage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'barCH8
        '
        Me.barCH8.BackColor = System.Drawing.Color.MistyRose
        Me.barCH8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.barCH8.Controls.Add(Me.barTonnage_CH8)
        Me.barCH8.Controls.Add(Me.barCap_CH8)
        Me.barCH8.Controls.Add(Me.barWindow_CH8)
        Me.barCH8.Location = New System.Drawing.Point(9, 119)
        Me.barCH8.Name = "barCH8"
        Me.barCH8.Size = New System.Drawing.Size(35, 102)
        Me.barCH8.TabIndex = 0
        '
        'barTonnage_CH8
        '
        Me.barTonnage_CH8.BackColor = System.Drawing.Color.Blue
        Me.barTonnage_CH8.Location = New System.Drawing.Point(0, 24)
        Me.barTonnage_CH8.Name = "barTonnage_CH8"
        Me.barTonnage_CH8.Size = New System.Drawing.Size(35, 10)
        Me.barTonnage_CH8.TabIndex = 0
        '
        'barCap_CH8
        '
        Me.barCap_CH8.BackColor = System.Drawing.Color.Red
        Me.barCap_CH8.Location = New System.Drawing.Point(0, 0)
        Me.barCap_CH8.Name = "barCap_CH8"
        Me.barCap_CH8.Size = New System.Drawing.Size(35, 10)
        Me.barCap_CH8.TabIndex = 0
        '
        'barWindow_CH8
        '
        Me.barWindow_CH8.BackColor = System.Drawing.Color.LimeGreen
        Me.barWindow_CH8.Location = New System.Drawing.Point(0, 18)
        Me.barWindow_CH8.Name = "barWindow_CH8"
        Me.barWindow_CH8.Size = New System.Drawing.Size(35, 30)
        Me.barWindow_CH8.TabIndex = 0
        '
        'barCH6
        '
        Me.barCH6.BackColor = System.Drawing.Color.MistyRose
        Me.barCH6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.barCH6.Controls.Add(Me.barTonnage_CH6)
        Me.barCH6.Controls.Add(Me.barCap_CH6)
        Me.barCH6.Controls.Add(Me.barWindow_CH6)
        Me.barCH6.Location = New System.Drawing.Point(9, 4)
        Me.barCH6.Name = "barCH6"
        Me.barCH6.Size = New System.Drawing.Size(35, 102)
        Me.barCH6.TabIndex = 0
        '
        'barTonnage_CH6
        '
        Me.barTonnage_CH6.BackColor = System.Drawing.Color.Blue
        Me.barTonnage_CH6.Location = New System.Drawing.Point(0, 24)
        Me.barTonnage_CH6.Name = "barTonnage_CH6"
        Me.barTonnage_CH6.Size = New System.Drawing.Size(35, 10)
        Me.barTonnage_CH6.TabIndex = 0
        '
        'barCap_CH6
        '
        Me.barCap_CH6.BackColor = System.Drawing.Color.Red
        Me.barCap_CH6.Location = New System.Drawing.Point(0, 0)
        Me.barCap_CH6.Name = "barCap_CH6"
        Me.barCap_CH6.Size = New System.Drawing.Size(35, 10)
        Me.barCap_CH6.TabIndex = 0
        '
        'barWindow_CH6
        '
        Me.barWindow_CH6.BackColor = System.Drawing.Color.LimeGreen
        Me.barWindow_CH6.Location = New System.Drawing.Point(0, 18)
        Me.barWindow_CH6.Name = "barWindow_CH6"
        Me.barWindow_CH6.Size = New System.Drawing.Size(35, 30)
        Me.barWindow_CH6.TabIndex = 0
        '
        'Panel29
        '
        Me.Panel29.BackColor = System.Drawing.Color.SlateGray
        Me.Panel29.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel29.Controls.Add(Me.barCH4)
        Me.Panel29.Controls.Add(Me.barCH2)
        Me.Panel29.Controls.Add(Me.pnlCH4)
        Me.Panel29.Controls.Add(Me.pnlCH3)
        Me.Panel29.Controls.Add(Me.pnlCH2)
        Me.Panel29.Controls.Add(Me.lblOuter_Slide)
        Me.Panel29.Controls.Add(Me.pnlCH0)
        Me.Panel29.Controls.Add(Me.pnlCH1)
        Me.Panel29.Controls.Add(Me.barCH3)
        Me.Panel29.Controls.Add(Me.barCH1)
        Me.Panel29.Location = New System.Drawing.Point(6, 9)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(781, 226)
        Me.Panel29.TabIndex = 0
        '
        'barCH4
        '
        Me.barCH4.BackColor = System.Drawing.Color.MistyRose
        Me.barCH4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.barCH4.Controls.Add(Me.barTonnage_CH4)
        Me.barCH4.Controls.Add(Me.barCap_CH4)
        Me.barCH4.Controls.Add(Me.barWindow_CH4)
        Me.barCH4.Location = New System.Drawing.Point(738, 119)
        Me.barCH4.Name = "barCH4"
        Me.barCH4.Size = New System.Drawing.Size(35, 102)
        Me.barCH4.TabIndex = 0
        '
        'barTonnage_CH4
        '
        Me.barTonnage_CH4.BackColor = System.Drawing.Color.Blue
        Me.barTonnage_CH4.Location = New System.Drawing.Point(0, 24)
        Me.barTonnage_CH4.Name = "barTonnage_CH4"
        Me.barTonnage_CH4.Size = New System.Drawing.Size(35, 10)
        Me.barTonnage_CH4.TabIndex = 0
        '
        'barCap_CH4
        '
        Me.barCap_CH4.BackColor = System.Drawing.Color.Red
        Me.barCap_CH4.Location = New System.Drawing.Point(0, 0)
        Me.barCap_CH4.Name = "barCap_CH4"
        Me.barCap_CH4.Size = New System.Drawing.Size(35, 10)
        Me.barCap_CH4.TabIndex = 0
        '
        'barWindow_CH4
        '
        Me.barWindow_CH4.BackColor = System.Drawing.Color.LimeGreen
        Me.barWindow_CH4.Location = New System.Drawing.Point(0, 18)
        Me.barWindow_CH4.Name = "barWindow_CH4"
        Me.barWindow_CH4.Size = New System.Drawing.Size(35, 30)
        Me.barWindow_CH4.TabIndex = 0
        '
        'barCH2
        '
        Me.barCH2.BackColor = System.Drawing.Color.MistyRose
        Me.barCH2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.barCH2.Controls.Add(Me.barTonnage_CH2)
        Me.barCH2.Controls.Add(Me.barCap_CH2)
        Me.barCH2.Controls.Add(Me.barWindow_CH2)
        Me.barCH2.Location = New System.Drawing.Point(738, 3)
        Me.barCH2.Name = "barCH2"
        Me.barCH2.Size = New System.Drawing.Size(35, 102)
        Me.barCH2.TabIndex = 0
        '
        'barTonnage_CH2
        '
        Me.barTonnage_CH2.BackColor = System.Drawing.Color.Blue
        Me.barTonnage_CH2.Location = New System.Drawing.Point(0, 24)
        Me.barTonnage_CH2.Name = "barTonnage_CH2"
        Me.barTonnage_CH2.Size = New System.Drawing.Size(35, 10)
        Me.barTonnage_CH2.TabIndex = 0
        '
        'barCap_CH2
        '
        Me.barCap_CH2.BackColor = System.Drawing.Color.Red
        Me.barCap_CH2.Location = New System.Drawing.Point(0, 0)
        Me.barCap_CH2.Name = "barCap_CH2"
        Me.barCap_CH2.Size = New System.Drawing.Size(35, 10)
        Me.barCap_CH2.TabIndex = 0
        '
        'barWindow_CH2
        '
        Me.barWindow_CH2.BackColor = System.Drawing.Color.LimeGreen
        Me.barWindow_CH2.Location = New System.Drawing.Point(0, 18)
        Me.barWindow_CH2.Name = "barWindow_CH2"
        Me.barWindow_CH2.Size = New System.Drawing.Size(35, 30)
        Me.barWindow_CH2.TabIndex = 0
        '
        'pnlCH4
        '
        Me.pnlCH4.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlCH4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCH4.Controls.Add(Me.lblCH4_Status)
        Me.pnlCH4.Controls.Add(Me.lbl_CH4)
        Me.pnlCH4.Controls.Add(Me.lblCH4_Tonnage)
        Me.pnlCH4.Location = New System.Drawing.Point(529, 119)
        Me.pnlCH4.Name = "pnlCH4"
        Me.pnlCH4.Size = New System.Drawing.Size(200, 102)
        Me.pnlCH4.TabIndex = 0
        '
        'lblCH4_Status
        '
        Me.lblCH4_Status.BackColor = System.Drawing.Color.Transparent
        Me.lblCH4_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH4_Status.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCH4_Status.Location = New System.Drawing.Point(3, 72)
        Me.lblCH4_Status.Name = "lblCH4_Status"
        Me.lblCH4_Status.Size = New System.Drawing.Size(191, 25)
        Me.lblCH4_Status.TabIndex = 0
        Me.lblCH4_Status.Text = "OK"
        Me.lblCH4_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_CH4
        '
        Me.lbl_CH4.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CH4.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_CH4.Location = New System.Drawing.Point(0, 2)
        Me.lbl_CH4.Name = "lbl_CH4"
        Me.lbl_CH4.Size = New System.Drawing.Size(194, 25)
        Me.lbl_CH4.TabIndex = 0
        Me.lbl_CH4.Text = "LEFT REAR"
        Me.lbl_CH4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCH4_Tonnage
        '
        Me.lblCH4_Tonnage.BackColor = System.Drawing.Color.Transparent
        Me.lblCH4_Tonnage.Font = New System.Drawing.Font("Arial", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH4_Tonnage.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblCH4_Tonnage.Location = New System.Drawing.Point(1, 26)
        Me.lblCH4_Tonnage.Name = "lblCH4_Tonnage"
        Me.lblCH4_Tonnage.Size = New System.Drawing.Size(194, 44)
        Me.lblCH4_Tonnage.TabIndex = 0
        Me.lblCH4_Tonnage.Text = "0.00"
        Me.lblCH4_Tonnage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCH3
        '
        Me.pnlCH3.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlCH3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCH3.Controls.Add(Me.lblCH3_Status)
        Me.pnlCH3.Controls.Add(Me.lbl_CH3)
        Me.pnlCH3.Controls.Add(Me.lblCH3_Tonnage)
        Me.pnlCH3.Location = New System.Drawing.Point(55, 119)
        Me.pnlCH3.Name = "pnlCH3"
        Me.pnlCH3.Size = New System.Drawing.Size(200, 102)
        Me.pnlCH3.TabIndex = 0
        '
        'lblCH3_Status
        '
        Me.lblCH3_Status.BackColor = System.Drawing.Color.Transparent
        Me.lblCH3_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH3_Status.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCH3_Status.Location = New System.Drawing.Point(3, 72)
        Me.lblCH3_Status.Name = "lblCH3_Status"
        Me.lblCH3_Status.Size = New System.Drawing.Size(191, 25)
        Me.lblCH3_Status.TabIndex = 0
        Me.lblCH3_Status.Text = "OK"
        Me.lblCH3_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_CH3
        '
        Me.lbl_CH3.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CH3.ForeColor = System.Drawing.Color.White
        Me.lbl_CH3.Location = New System.Drawing.Point(0, 2)
        Me.lbl_CH3.Name = "lbl_CH3"
        Me.lbl_CH3.Size = New System.Drawing.Size(194, 25)
        Me.lbl_CH3.TabIndex = 0
        Me.lbl_CH3.Text = "LEFT REAR"
        Me.lbl_CH3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCH3_Tonnage
        '
        Me.lblCH3_Tonnage.BackColor = System.Drawing.Color.Transparent
        Me.lblCH3_Tonnage.Font = New System.Drawing.Font("Arial", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH3_Tonnage.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblCH3_Tonnage.Location = New System.Drawing.Point(1, 26)
        Me.lblCH3_Tonnage.Name = "lblCH3_Tonnage"
        Me.lblCH3_Tonnage.Size = New System.Drawing.Size(194, 44)
        Me.lblCH3_Tonnage.TabIndex = 0
        Me.lblCH3_Tonnage.Text = "0.00"
        Me.lblCH3_Tonnage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCH2
        '
        Me.pnlCH2.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlCH2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCH2.Controls.Add(Me.lblCH2_Status)
        Me.pnlCH2.Controls.Add(Me.lbl_CH2)
        Me.pnlCH2.Controls.Add(Me.lblCH2_Tonnage)
        Me.pnlCH2.Location = New System.Drawing.Point(529, 3)
        Me.pnlCH2.Name = "pnlCH2"
        Me.pnlCH2.Size = New System.Drawing.Size(200, 102)
        Me.pnlCH2.TabIndex = 0
        '
        'lblCH2_Status
        '
        Me.lblCH2_Status.BackColor = System.Drawing.Color.Transparent
        Me.lblCH2_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH2_Status.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCH2_Status.Location = New System.Drawing.Point(3, 72)
        Me.lblCH2_Status.Name = "lblCH2_Status"
        Me.lblCH2_Status.Size = New System.Drawing.Size(191, 25)
        Me.lblCH2_Status.TabIndex = 0
        Me.lblCH2_Status.Text = "OK"
        Me.lblCH2_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_CH2
        '
        Me.lbl_CH2.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CH2.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_CH2.Location = New System.Drawing.Point(0, 2)
        Me.lbl_CH2.Name = "lbl_CH2"
        Me.lbl_CH2.Size = New System.Drawing.Size(194, 25)
        Me.lbl_CH2.TabIndex = 0
        Me.lbl_CH2.Text = "LEFT REAR"
        Me.lbl_CH2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCH2_Tonnage
        '
        Me.lblCH2_Tonnage.BackColor = System.Drawing.Color.Transparent
        Me.lblCH2_Tonnage.Font = New System.Drawing.Font("Arial", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH2_Tonnage.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblCH2_Tonnage.Location = New System.Drawing.Point(1, 26)
        Me.lblCH2_Tonnage.Name = "lblCH2_Tonnage"
        Me.lblCH2_Tonnage.Size = New System.Drawing.Size(194, 44)
        Me.lblCH2_Tonnage.TabIndex = 0
        Me.lblCH2_Tonnage.Text = "0.00"
        Me.lblCH2_Tonnage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOuter_Slide
        '
        Me.lblOuter_Slide.BackColor = System.Drawing.Color.DarkSlateGray
        Me.lblOuter_Slide.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblOuter_Slide.Font = New System.Drawing.Font("Arial", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOuter_Slide.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblOuter_Slide.Location = New System.Drawing.Point(273, 17)
        Me.lblOuter_Slide.Name = "lblOuter_Slide"
        Me.lblOuter_Slide.Size = New System.Drawing.Size(240, 29)
        Me.lblOuter_Slide.TabIndex = 0
        Me.lblOuter_Slide.Text = "Outer Slide"
        Me.lblOuter_Slide.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCH0
        '
        Me.pnlCH0.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlCH0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCH0.Controls.Add(Me.lblCH0_Status)
        Me.pnlCH0.Controls.Add(Me.lbl_CH0)
        Me.pnlCH0.Controls.Add(Me.lblCH0_Tonnage)
        Me.pnlCH0.Location = New System.Drawing.Point(273, 62)
        Me.pnlCH0.Name = "pnlCH0"
        Me.pnlCH0.Size = New System.Drawing.Size(240, 133)
        Me.pnlCH0.TabIndex = 0
        '
        'lblCH0_Status
        '
        Me.lblCH0_Status.BackColor = System.Drawing.Color.Transparent
        Me.lblCH0_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH0_Status.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCH0_Status.Location = New System.Drawing.Point(1, 94)
        Me.lblCH0_Status.Name = "lblCH0_Status"
        Me.lblCH0_Status.Size = New System.Drawing.Size(234, 25)
        Me.lblCH0_Status.TabIndex = 0
        Me.lblCH0_Status.Text = "OK"
        Me.lblCH0_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_CH0
        '
        Me.lbl_CH0.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CH0.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CH0.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_CH0.Location = New System.Drawing.Point(1, 4)
        Me.lbl_CH0.Name = "lbl_CH0"
        Me.lbl_CH0.Size = New System.Drawing.Size(234, 25)
        Me.lbl_CH0.TabIndex = 0
        Me.lbl_CH0.Text = "TOTAL"
        Me.lbl_CH0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCH0_Tonnage
        '
        Me.lblCH0_Tonnage.BackColor = System.Drawing.Color.Transparent
        Me.lblCH0_Tonnage.Font = New System.Drawing.Font("Arial", 44.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH0_Tonnage.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblCH0_Tonnage.Location = New System.Drawing.Point(1, 31)
        Me.lblCH0_Tonnage.Name = "lblCH0_Tonnage"
        Me.lblCH0_Tonnage.Size = New System.Drawing.Size(234, 63)
        Me.lblCH0_Tonnage.TabIndex = 0
        Me.lblCH0_Tonnage.Text = "0.00"
        Me.lblCH0_Tonnage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'pnlCH1
        '
        Me.pnlCH1.BackColor = System.Drawing.Color.DarkSlateGray
        Me.pnlCH1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlCH1.Controls.Add(Me.lblCH1_Status)
        Me.pnlCH1.Controls.Add(Me.lbl_CH1)
        Me.pnlCH1.Controls.Add(Me.lblCH1_Tonnage)
        Me.pnlCH1.Location = New System.Drawing.Point(55, 4)
        Me.pnlCH1.Name = "pnlCH1"
        Me.pnlCH1.Size = New System.Drawing.Size(200, 102)
        Me.pnlCH1.TabIndex = 0
        '
        'lblCH1_Status
        '
        Me.lblCH1_Status.BackColor = System.Drawing.Color.Transparent
        Me.lblCH1_Status.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH1_Status.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lblCH1_Status.Location = New System.Drawing.Point(3, 72)
        Me.lblCH1_Status.Name = "lblCH1_Status"
        Me.lblCH1_Status.Size = New System.Drawing.Size(191, 25)
        Me.lblCH1_Status.TabIndex = 0
        Me.lblCH1_Status.Text = "OK"
        Me.lblCH1_Status.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbl_CH1
        '
        Me.lbl_CH1.BackColor = System.Drawing.Color.Transparent
        Me.lbl_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CH1.ForeColor = System.Drawing.Color.WhiteSmoke
        Me.lbl_CH1.Location = New System.Drawing.Point(0, 2)
        Me.lbl_CH1.Name = "lbl_CH1"
        Me.lbl_CH1.Size = New System.Drawing.Size(194, 25)
        Me.lbl_CH1.TabIndex = 0
        Me.lbl_CH1.Text = "LEFT REAR"
        Me.lbl_CH1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCH1_Tonnage
        '
        Me.lblCH1_Tonnage.BackColor = System.Drawing.Color.Transparent
        Me.lblCH1_Tonnage.Font = New System.Drawing.Font("Arial", 32.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCH1_Tonnage.ForeColor = System.Drawing.Color.LimeGreen
        Me.lblCH1_Tonnage.Location = New System.Drawing.Point(1, 26)
        Me.lblCH1_Tonnage.Name = "lblCH1_Tonnage"
        Me.lblCH1_Tonnage.Size = New System.Drawing.Size(194, 44)
        Me.lblCH1_Tonnage.TabIndex = 0
        Me.lblCH1_Tonnage.Text = "0.00"
        Me.lblCH1_Tonnage.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'barCH3
        '
        Me.barCH3.BackColor = System.Drawing.Color.MistyRose
        Me.barCH3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.barCH3.Controls.Add(Me.barTonnage_CH3)
        Me.barCH3.Controls.Add(Me.barCap_CH3)
        Me.barCH3.Controls.Add(Me.barWindow_CH3)
        Me.barCH3.Location = New System.Drawing.Point(9, 119)
        Me.barCH3.Name = "barCH3"
        Me.barCH3.Size = New System.Drawing.Size(35, 102)
        Me.barCH3.TabIndex = 0
        '
        'barTonnage_CH3
        '
        Me.barTonnage_CH3.BackColor = System.Drawing.Color.Blue
        Me.barTonnage_CH3.Location = New System.Drawing.Point(0, 24)
        Me.barTonnage_CH3.Name = "barTonnage_CH3"
        Me.barTonnage_CH3.Size = New System.Drawing.Size(35, 10)
        Me.barTonnage_CH3.TabIndex = 0
        '
        'barCap_CH3
        '
        Me.barCap_CH3.BackColor = System.Drawing.Color.Red
        Me.barCap_CH3.Location = New System.Drawing.Point(0, 0)
        Me.barCap_CH3.Name = "barCap_CH3"
        Me.barCap_CH3.Size = New System.Drawing.Size(35, 10)
        Me.barCap_CH3.TabIndex = 0
        '
        'barWindow_CH3
        '
        Me.barWindow_CH3.BackColor = System.Drawing.Color.LimeGreen
        Me.barWindow_CH3.Location = New System.Drawing.Point(0, 18)
        Me.barWindow_CH3.Name = "barWindow_CH3"
        Me.barWindow_CH3.Size = New System.Drawing.Size(35, 30)
        Me.barWindow_CH3.TabIndex = 0
        '
        'barCH1
        '
        Me.barCH1.BackColor = System.Drawing.Color.MistyRose
        Me.barCH1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.barCH1.Controls.Add(Me.barTonnage_CH1)
        Me.barCH1.Controls.Add(Me.barCap_CH1)
        Me.barCH1.Controls.Add(Me.barWindow_CH1)
        Me.barCH1.Location = New System.Drawing.Point(9, 4)
        Me.barCH1.Name = "barCH1"
        Me.barCH1.Size = New System.Drawing.Size(35, 102)
        Me.barCH1.TabIndex = 0
        '
        'barTonnage_CH1
        '
        Me.barTonnage_CH1.BackColor = System.Drawing.Color.Blue
        Me.barTonnage_CH1.Location = New System.Drawing.Point(0, 24)
        Me.barTonnage_CH1.Name = "barTonnage_CH1"
        Me.barTonnage_CH1.Size = New System.Drawing.Size(35, 10)
        Me.barTonnage_CH1.TabIndex = 0
        '
        'barCap_CH1
        '
        Me.barCap_CH1.BackColor = System.Drawing.Color.Red
        Me.barCap_CH1.Location = New System.Drawing.Point(0, 0)
        Me.barCap_CH1.Name = "barCap_CH1"
        Me.barCap_CH1.Size = New System.Drawing.Size(35, 10)
        Me.barCap_CH1.TabIndex = 0
        '
        'barWindow_CH1
        '
        Me.barWindow_CH1.BackColor = System.Drawing.Color.LimeGreen
        Me.barWindow_CH1.Location = New System.Drawing.Point(0, 18)
        Me.barWindow_CH1.Name = "barWindow_CH1"
        Me.barWindow_CH1.Size = New System.Drawing.Size(35, 30)
        Me.barWindow_CH1.TabIndex = 0
        '
        'Tonnage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.ClientSize = New System.Drawing.Size(790, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnReset)
        Me.Controls.Add(Me.btnZeroDisplay)
        Me.Controls.Add(Me.btnReverse)
        Me.Controls.Add(Me.btnLearn)
        Me.Controls.Add(Me.btnSetup)
        Me.Controls.Add(Me.pnl4)
        Me.Controls.Add(Me.pnl8)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Tonnage"
        Me.pnlTotal.ResumeLayout(False)
        Me.pnlLR.ResumeLayout(False)
        Me.pnlLF.ResumeLayout(False)
        Me.pnlRF.ResumeLayout(False)
        Me.pnlRR.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.pnlTonMode.ResumeLayout(False)
        Me.pnl4.ResumeLayout(False)
        Me.pnl4.PerformLayout()
        Me.pnl8.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.barCH9.ResumeLayout(False)
        Me.barCH7.ResumeLayout(False)
        Me.pnlCH9.ResumeLayout(False)
        Me.pnlCH8.ResumeLayout(False)
        Me.pnlCH7.ResumeLayout(False)
        Me.pnlCH5.ResumeLayout(False)
        Me.pnlCH6.ResumeLayout(False)
        Me.barCH8.ResumeLayout(False)
        Me.barCH6.ResumeLayout(False)
        Me.Panel29.ResumeLayout(False)
        Me.barCH4.ResumeLayout(False)
        Me.barCH2.ResumeLayout(False)
        Me.pnlCH4.ResumeLayout(False)
        Me.pnlCH3.ResumeLayout(False)
        Me.pnlCH2.ResumeLayout(False)
        Me.pnlCH0.ResumeLayout(False)
        Me.pnlCH1.ResumeLayout(False)
        Me.barCH3.ResumeLayout(False)
        Me.barCH1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
