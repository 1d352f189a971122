Partial Class Signature
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenOverlaySig = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmdInner = New System.Windows.Forms.Button()
        Me.cmdOuter = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cmdCorner = New System.Windows.Forms.Button()
        Me.cmdRF = New System.Windows.Forms.Button()
        Me.cmdLF = New System.Windows.Forms.Button()
        Me.cmdRR = New System.Windows.Forms.Button()
        Me.cmdLR = New System.Windows.Forms.Button()
        Me.cmdAll = New System.Windows.Forms.Button()
        Me.cmdTotal = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnRecallAlarmSig = New System.Windows.Forms.Button()
        Me.btnPrint = New System.Windows.Forms.Button()
        Me.btnOpenSigFile = New System.Windows.Forms.Button()
        Me.btnRecallSig = New System.Windows.Forms.Button()
        Me.btnSaveSig = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.btnHideSigOverlay = New System.Windows.Forms.Button()
        Me.btnOpenSigOverlay = New System.Windows.Forms.Button()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.btnDetail_CCM = New System.Windows.Forms.Button()
        Me.btnDetail_Signal = New System.Windows.Forms.Button()
        Me.btnDetail_LowEnv = New System.Windows.Forms.Button()
        Me.btnDetail_HiEnv = New System.Windows.Forms.Button()
        Me.tblSignatureDetail = New System.Windows.Forms.TableLayoutPanel()
        Me.lblOverlay_Load = New System.Windows.Forms.Label()
        Me.lblOverlay = New System.Windows.Forms.Label()
        Me.lblCCM_Signal = New System.Windows.Forms.Label()
        Me.lblOverlay_HiEnv = New System.Windows.Forms.Label()
        Me.lblLoad_Signal = New System.Windows.Forms.Label()
        Me.lblOverlay_CCM = New System.Windows.Forms.Label()
        Me.lblDeg_Signal = New System.Windows.Forms.Label()
        Me.lblCCM = New System.Windows.Forms.Label()
        Me.lblLoad = New System.Windows.Forms.Label()
        Me.lblDeg = New System.Windows.Forms.Label()
        Me.lblDeg_Overlay = New System.Windows.Forms.Label()
        Me.lblSignal = New System.Windows.Forms.Label()
        Me.lblOverlay_LowEnv = New System.Windows.Forms.Label()
        Me.lblHiEnv = New System.Windows.Forms.Label()
        Me.lblHiEnv_Signal = New System.Windows.Forms.Label()
        Me.lblLowEnv_Signal = New System.Windows.Forms.Label()
        Me.lblLowEnv = New System.Windows.Forms.Label()
        Me.btnDegreePlus10 = New System.Windows.Forms.Button()
        Me.btnDegreePlus1 = New System.Windows.Forms.Button()
        Me.btnDegreeMinus1 = New System.Windows.Forms.Button()
        Me.btnDegreeMinus10 = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.btnEnvelope = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.pbxSignature = New System.Windows.Forms.PictureBox()
        Me.btnPause = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.tblSignatureDetail.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.pbxSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.DefaultExt = "sws"
        Me.SaveFileDialog1.DereferenceLinks = False
        Me.SaveFileDialog1.Filter = "Talsaro files (*.swsx;)|*.swsx;"
        Me.SaveFileDialog1.Title = "Save Signature File"
        '
        'OpenOverlaySig
        '
        Me.OpenOverlaySig.DefaultExt = "sws"
        Me.OpenOverlaySig.Filter = "Signature Files (*.swsx)|*.swsx|Pre-2009 Signature Files (*.sws; *.sig)|*.sws; *." &
            "sig"
        '
        'OpenFile
        '
        Me.OpenFile.DefaultExt = "sws"
        Me.OpenFile.Filter = "Signature Files (*.swsx)|*.swsx|Pre-2009 Signature Files (*.sws; *.sig)|*.sws; *.sig"
        Me.OpenFile.InitialDirectory = "C:\Program Files\BranoLia\Signature Viewer\Samples"
        Me.OpenFile.ReadOnlyChecked = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmdInner)
        Me.GroupBox2.Controls.Add(Me.cmdOuter)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(6, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(97, 91)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Slide"
        '
        'cmdInner
        '
        Me.cmdInner.AutoEllipsis = True
        Me.cmdInner.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdInner.Location = New System.Drawing.Point(7, 54)
        Me.cmdInner.Name = "cmdInner"
        Me.cmdInner.Size = New System.Drawing.Size(84, 31)
        Me.cmdInner.TabIndex = 3
        Me.cmdInner.Text = "Inner"
        Me.cmdInner.UseCompatibleTextRendering = True
        Me.cmdInner.UseVisualStyleBackColor = False
        '
        'cmdOuter
        '
        Me.cmdOuter.AutoEllipsis = True
        Me.cmdOuter.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdOuter.Location = New System.Drawing.Point(7, 20)
        Me.cmdOuter.Name = "cmdOuter"
        Me.cmdOuter.Size = New System.Drawing.Size(84, 31)
        Me.cmdOuter.TabIndex = 2
        Me.cmdOuter.Text = "Outer"
        Me.cmdOuter.UseCompatibleTextRendering = True
        Me.cmdOuter.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmdCorner)
        Me.GroupBox4.Controls.Add(Me.cmdRF)
        Me.GroupBox4.Controls.Add(Me.cmdLF)
        Me.GroupBox4.Controls.Add(Me.cmdRR)
        Me.GroupBox4.Controls.Add(Me.cmdLR)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(849, 78)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(103, 308)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "View"
        '
        'cmdCorner
        '
        Me.cmdCorner.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdCorner.Location = New System.Drawing.Point(7, 22)
        Me.cmdCorner.Name = "cmdCorner"
        Me.cmdCorner.Size = New System.Drawing.Size(90, 35)
        Me.cmdCorner.TabIndex = 0
        Me.cmdCorner.TabStop = False
        Me.cmdCorner.Text = "Corners"
        Me.cmdCorner.UseVisualStyleBackColor = False
        '
        'cmdRF
        '
        Me.cmdRF.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdRF.Location = New System.Drawing.Point(7, 264)
        Me.cmdRF.Name = "cmdRF"
        Me.cmdRF.Size = New System.Drawing.Size(90, 35)
        Me.cmdRF.TabIndex = 0
        Me.cmdRF.TabStop = False
        Me.cmdRF.Text = "RF"
        Me.cmdRF.UseVisualStyleBackColor = False
        '
        'cmdLF
        '
        Me.cmdLF.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdLF.Location = New System.Drawing.Point(7, 224)
        Me.cmdLF.Name = "cmdLF"
        Me.cmdLF.Size = New System.Drawing.Size(90, 35)
        Me.cmdLF.TabIndex = 0
        Me.cmdLF.TabStop = False
        Me.cmdLF.Text = "LF"
        Me.cmdLF.UseVisualStyleBackColor = False
        '
        'cmdRR
        '
        Me.cmdRR.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdRR.Location = New System.Drawing.Point(6, 183)
        Me.cmdRR.Name = "cmdRR"
        Me.cmdRR.Size = New System.Drawing.Size(90, 35)
        Me.cmdRR.TabIndex = 0
        Me.cmdRR.TabStop = False
        Me.cmdRR.Text = "RR"
        Me.cmdRR.UseVisualStyleBackColor = False
        '
        'cmdLR
        '
        Me.cmdLR.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdLR.Location = New System.Drawing.Point(7, 143)
        Me.cmdLR.Name = "cmdLR"
        Me.cmdLR.Size = New System.Drawing.Size(90, 35)
        Me.cmdLR.TabIndex = 0
        Me.cmdLR.TabStop = False
        Me.cmdLR.Text = "LR"
        Me.cmdLR.UseVisualStyleBackColor = False
        '
        'cmdAll
        '
        Me.cmdAll.AutoEllipsis = True
        Me.cmdAll.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdAll.Location = New System.Drawing.Point(7, 21)
        Me.cmdAll.Name = "cmdAll"
        Me.cmdAll.Size = New System.Drawing.Size(84, 31)
        Me.cmdAll.TabIndex = 5
        Me.cmdAll.Text = "All"
        Me.cmdAll.UseCompatibleTextRendering = True
        Me.cmdAll.UseVisualStyleBackColor = False
        '
        'cmdTotal
        '
        Me.cmdTotal.AutoEllipsis = True
        Me.cmdTotal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.cmdTotal.Location = New System.Drawing.Point(7, 55)
        Me.cmdTotal.Name = "cmdTotal"
        Me.cmdTotal.Size = New System.Drawing.Size(84, 31)
        Me.cmdTotal.TabIndex = 6
        Me.cmdTotal.Text = "Total"
        Me.cmdTotal.UseCompatibleTextRendering = True
        Me.cmdTotal.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnRecallAlarmSig)
        Me.GroupBox1.Controls.Add(Me.btnPrint)
        Me.GroupBox1.Controls.Add(Me.btnOpenSigFile)
        Me.GroupBox1.Controls.Add(Me.btnRecallSig)
        Me.GroupBox1.Controls.Add(Me.btnSaveSig)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(6, 188)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(97, 197)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Signature"
        '
        'btnRecallAlarmSig
        '
        Me.btnRecallAlarmSig.AutoEllipsis = True
        Me.btnRecallAlarmSig.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnRecallAlarmSig.Enabled = False
        Me.btnRecallAlarmSig.Location = New System.Drawing.Point(7, 55)
        Me.btnRecallAlarmSig.Name = "btnRecallAlarmSig"
        Me.btnRecallAlarmSig.Size = New System.Drawing.Size(84, 31)
        Me.btnRecallAlarmSig.TabIndex = 9
        Me.btnRecallAlarmSig.Text = "Alarm"
        Me.btnRecallAlarmSig.UseCompatibleTextRendering = True
        Me.btnRecallAlarmSig.UseVisualStyleBackColor = False
        '
        'btnPrint
        '
        Me.btnPrint.AutoEllipsis = True
        Me.btnPrint.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPrint.Enabled = False
        Me.btnPrint.Location = New System.Drawing.Point(7, 157)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(84, 31)
        Me.btnPrint.TabIndex = 12
        Me.btnPrint.Text = "Print"
        Me.btnPrint.UseCompatibleTextRendering = True
        Me.btnPrint.UseVisualStyleBackColor = False
        '
        'btnOpenSigFile
        '
        Me.btnOpenSigFile.AutoEllipsis = True
        Me.btnOpenSigFile.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnOpenSigFile.Location = New System.Drawing.Point(7, 89)
        Me.btnOpenSigFile.Name = "btnOpenSigFile"
        Me.btnOpenSigFile.Size = New System.Drawing.Size(84, 31)
        Me.btnOpenSigFile.TabIndex = 10
        Me.btnOpenSigFile.Text = "File"
        Me.btnOpenSigFile.UseCompatibleTextRendering = True
        Me.btnOpenSigFile.UseVisualStyleBackColor = False
        '
        'btnRecallSig
        '
        Me.btnRecallSig.AutoEllipsis = True
        Me.btnRecallSig.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnRecallSig.Location = New System.Drawing.Point(7, 21)
        Me.btnRecallSig.Name = "btnRecallSig"
        Me.btnRecallSig.Size = New System.Drawing.Size(84, 31)
        Me.btnRecallSig.TabIndex = 8
        Me.btnRecallSig.Text = "Monitor"
        Me.btnRecallSig.UseCompatibleTextRendering = True
        Me.btnRecallSig.UseVisualStyleBackColor = False
        '
        'btnSaveSig
        '
        Me.btnSaveSig.AutoEllipsis = True
        Me.btnSaveSig.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnSaveSig.Enabled = False
        Me.btnSaveSig.Location = New System.Drawing.Point(7, 123)
        Me.btnSaveSig.Name = "btnSaveSig"
        Me.btnSaveSig.Size = New System.Drawing.Size(84, 31)
        Me.btnSaveSig.TabIndex = 11
        Me.btnSaveSig.Text = "Save"
        Me.btnSaveSig.UseCompatibleTextRendering = True
        Me.btnSaveSig.UseVisualStyleBackColor = False
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnHideSigOverlay)
        Me.GroupBox6.Controls.Add(Me.btnOpenSigOverlay)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(6, 448)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(97, 92)
        Me.GroupBox6.TabIndex = 15
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Overlay"
        '
        'btnHideSigOverlay
        '
        Me.btnHideSigOverlay.AutoEllipsis = True
        Me.btnHideSigOverlay.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnHideSigOverlay.Enabled = False
        Me.btnHideSigOverlay.Location = New System.Drawing.Point(7, 55)
        Me.btnHideSigOverlay.Name = "btnHideSigOverlay"
        Me.btnHideSigOverlay.Size = New System.Drawing.Size(84, 31)
        Me.btnHideSigOverlay.TabIndex = 17
        Me.btnHideSigOverlay.Text = "Hide"
        Me.btnHideSigOverlay.UseCompatibleTextRendering = True
        Me.btnHideSigOverlay.UseVisualStyleBackColor = False
        '
        'btnOpenSigOverlay
        '
        Me.btnOpenSigOverlay.AutoEllipsis = True
        Me.btnOpenSigOverlay.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnOpenSigOverlay.Enabled = False
        Me.btnOpenSigOverlay.Location = New System.Drawing.Point(7, 20)
        Me.btnOpenSigOverlay.Name = "btnOpenSigOverlay"
        Me.btnOpenSigOverlay.Size = New System.Drawing.Size(84, 31)
        Me.btnOpenSigOverlay.TabIndex = 16
        Me.btnOpenSigOverlay.Text = "Open"
        Me.btnOpenSigOverlay.UseCompatibleTextRendering = True
        Me.btnOpenSigOverlay.UseVisualStyleBackColor = False
        '
        'lblFileName
        '
        Me.lblFileName.AutoSize = True
        Me.lblFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileName.Location = New System.Drawing.Point(109, 4)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(30, 17)
        Me.lblFileName.TabIndex = 0
        Me.lblFileName.Text = "File"
        '
        'btnDetail_CCM
        '
        Me.btnDetail_CCM.AutoEllipsis = True
        Me.btnDetail_CCM.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDetail_CCM.Location = New System.Drawing.Point(566, 505)
        Me.btnDetail_CCM.Name = "btnDetail_CCM"
        Me.btnDetail_CCM.Size = New System.Drawing.Size(66, 35)
        Me.btnDetail_CCM.TabIndex = 24
        Me.btnDetail_CCM.Text = "CCM"
        Me.btnDetail_CCM.UseCompatibleTextRendering = True
        Me.btnDetail_CCM.UseVisualStyleBackColor = False
        '
        'btnDetail_Signal
        '
        Me.btnDetail_Signal.AutoEllipsis = True
        Me.btnDetail_Signal.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDetail_Signal.Location = New System.Drawing.Point(493, 505)
        Me.btnDetail_Signal.Name = "btnDetail_Signal"
        Me.btnDetail_Signal.Size = New System.Drawing.Size(68, 35)
        Me.btnDetail_Signal.TabIndex = 23
        Me.btnDetail_Signal.Text = "Signal"
        Me.btnDetail_Signal.UseCompatibleTextRendering = True
        Me.btnDetail_Signal.UseVisualStyleBackColor = False
        '
        'btnDetail_LowEnv
        '
        Me.btnDetail_LowEnv.AutoEllipsis = True
        Me.btnDetail_LowEnv.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDetail_LowEnv.Location = New System.Drawing.Point(712, 505)
        Me.btnDetail_LowEnv.Name = "btnDetail_LowEnv"
        Me.btnDetail_LowEnv.Size = New System.Drawing.Size(66, 35)
        Me.btnDetail_LowEnv.TabIndex = 26
        Me.btnDetail_LowEnv.Text = "Low Env"
        Me.btnDetail_LowEnv.UseCompatibleTextRendering = True
        Me.btnDetail_LowEnv.UseVisualStyleBackColor = False
        '
        'btnDetail_HiEnv
        '
        Me.btnDetail_HiEnv.AutoEllipsis = True
        Me.btnDetail_HiEnv.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDetail_HiEnv.Location = New System.Drawing.Point(637, 505)
        Me.btnDetail_HiEnv.Name = "btnDetail_HiEnv"
        Me.btnDetail_HiEnv.Size = New System.Drawing.Size(70, 35)
        Me.btnDetail_HiEnv.TabIndex = 25
        Me.btnDetail_HiEnv.Text = "High Env"
        Me.btnDetail_HiEnv.UseCompatibleTextRendering = True
        Me.btnDetail_HiEnv.UseVisualStyleBackColor = False
        '
        'tblSignatureDetail
        '
        Me.tblSignatureDetail.BackColor = System.Drawing.Color.DarkKhaki
        Me.tblSignatureDetail.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.InsetDouble
        Me.tblSignatureDetail.ColumnCount = 6
        Me.tblSignatureDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 17.27701!))
        Me.tblSignatureDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.54292!))
        Me.tblSignatureDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.54292!))
        Me.tblSignatureDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.54292!))
        Me.tblSignatureDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.5458!))
        Me.tblSignatureDetail.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 16.54844!))
        Me.tblSignatureDetail.Controls.Add(Me.lblOverlay_Load, 2, 2)
        Me.tblSignatureDetail.Controls.Add(Me.lblOverlay, 0, 2)
        Me.tblSignatureDetail.Controls.Add(Me.lblCCM_Signal, 3, 1)
        Me.tblSignatureDetail.Controls.Add(Me.lblOverlay_HiEnv, 4, 2)
        Me.tblSignatureDetail.Controls.Add(Me.lblLoad_Signal, 2, 1)
        Me.tblSignatureDetail.Controls.Add(Me.lblOverlay_CCM, 3, 2)
        Me.tblSignatureDetail.Controls.Add(Me.lblDeg_Signal, 1, 1)
        Me.tblSignatureDetail.Controls.Add(Me.lblCCM, 3, 0)
        Me.tblSignatureDetail.Controls.Add(Me.lblLoad, 2, 0)
        Me.tblSignatureDetail.Controls.Add(Me.lblDeg, 1, 0)
        Me.tblSignatureDetail.Controls.Add(Me.lblDeg_Overlay, 1, 2)
        Me.tblSignatureDetail.Controls.Add(Me.lblSignal, 0, 1)
        Me.tblSignatureDetail.Controls.Add(Me.lblOverlay_LowEnv, 5, 2)
        Me.tblSignatureDetail.Controls.Add(Me.lblHiEnv, 4, 0)
        Me.tblSignatureDetail.Controls.Add(Me.lblHiEnv_Signal, 4, 1)
        Me.tblSignatureDetail.Controls.Add(Me.lblLowEnv_Signal, 5, 1)
        Me.tblSignatureDetail.Controls.Add(Me.lblLowEnv, 5, 0)
        Me.tblSignatureDetail.Location = New System.Drawing.Point(109, 435)
        Me.tblSignatureDetail.Name = "tblSignatureDetail"
        Me.tblSignatureDetail.RowCount = 3
        Me.tblSignatureDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tblSignatureDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tblSignatureDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.tblSignatureDetail.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblSignatureDetail.Size = New System.Drawing.Size(670, 66)
        Me.tblSignatureDetail.TabIndex = 0
        '
        'lblOverlay_Load
        '
        Me.lblOverlay_Load.AutoSize = True
        Me.lblOverlay_Load.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOverlay_Load.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOverlay_Load.Location = New System.Drawing.Point(231, 45)
        Me.lblOverlay_Load.Name = "lblOverlay_Load"
        Me.lblOverlay_Load.Size = New System.Drawing.Size(101, 18)
        Me.lblOverlay_Load.TabIndex = 0
        Me.lblOverlay_Load.Text = "000.0"
        Me.lblOverlay_Load.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOverlay
        '
        Me.lblOverlay.AutoSize = True
        Me.lblOverlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOverlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOverlay.Location = New System.Drawing.Point(6, 45)
        Me.lblOverlay.Name = "lblOverlay"
        Me.lblOverlay.Size = New System.Drawing.Size(106, 18)
        Me.lblOverlay.TabIndex = 0
        Me.lblOverlay.Text = "Overlay"
        Me.lblOverlay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCCM_Signal
        '
        Me.lblCCM_Signal.AutoSize = True
        Me.lblCCM_Signal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCCM_Signal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCM_Signal.Location = New System.Drawing.Point(341, 24)
        Me.lblCCM_Signal.Name = "lblCCM_Signal"
        Me.lblCCM_Signal.Size = New System.Drawing.Size(101, 18)
        Me.lblCCM_Signal.TabIndex = 0
        Me.lblCCM_Signal.Text = "000.0"
        Me.lblCCM_Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOverlay_HiEnv
        '
        Me.lblOverlay_HiEnv.AutoSize = True
        Me.lblOverlay_HiEnv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOverlay_HiEnv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOverlay_HiEnv.Location = New System.Drawing.Point(451, 45)
        Me.lblOverlay_HiEnv.Name = "lblOverlay_HiEnv"
        Me.lblOverlay_HiEnv.Size = New System.Drawing.Size(101, 18)
        Me.lblOverlay_HiEnv.TabIndex = 0
        Me.lblOverlay_HiEnv.Text = "000.0"
        Me.lblOverlay_HiEnv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLoad_Signal
        '
        Me.lblLoad_Signal.AutoSize = True
        Me.lblLoad_Signal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLoad_Signal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoad_Signal.Location = New System.Drawing.Point(231, 24)
        Me.lblLoad_Signal.Name = "lblLoad_Signal"
        Me.lblLoad_Signal.Size = New System.Drawing.Size(101, 18)
        Me.lblLoad_Signal.TabIndex = 0
        Me.lblLoad_Signal.Text = "000.0"
        Me.lblLoad_Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOverlay_CCM
        '
        Me.lblOverlay_CCM.AutoSize = True
        Me.lblOverlay_CCM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOverlay_CCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOverlay_CCM.Location = New System.Drawing.Point(341, 45)
        Me.lblOverlay_CCM.Name = "lblOverlay_CCM"
        Me.lblOverlay_CCM.Size = New System.Drawing.Size(101, 18)
        Me.lblOverlay_CCM.TabIndex = 0
        Me.lblOverlay_CCM.Text = "000.0"
        Me.lblOverlay_CCM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeg_Signal
        '
        Me.lblDeg_Signal.AutoSize = True
        Me.lblDeg_Signal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeg_Signal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg_Signal.Location = New System.Drawing.Point(121, 24)
        Me.lblDeg_Signal.Name = "lblDeg_Signal"
        Me.lblDeg_Signal.Size = New System.Drawing.Size(101, 18)
        Me.lblDeg_Signal.TabIndex = 0
        Me.lblDeg_Signal.Text = "180"
        Me.lblDeg_Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCCM
        '
        Me.lblCCM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblCCM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCCM.Location = New System.Drawing.Point(341, 3)
        Me.lblCCM.Name = "lblCCM"
        Me.lblCCM.Size = New System.Drawing.Size(101, 18)
        Me.lblCCM.TabIndex = 0
        Me.lblCCM.Text = "CCM"
        Me.lblCCM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLoad
        '
        Me.lblLoad.AutoSize = True
        Me.lblLoad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLoad.Location = New System.Drawing.Point(231, 3)
        Me.lblLoad.Name = "lblLoad"
        Me.lblLoad.Size = New System.Drawing.Size(101, 18)
        Me.lblLoad.TabIndex = 0
        Me.lblLoad.Text = "Load"
        Me.lblLoad.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeg
        '
        Me.lblDeg.AutoSize = True
        Me.lblDeg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg.Location = New System.Drawing.Point(121, 3)
        Me.lblDeg.Name = "lblDeg"
        Me.lblDeg.Size = New System.Drawing.Size(101, 18)
        Me.lblDeg.TabIndex = 0
        Me.lblDeg.Text = "Deg"
        Me.lblDeg.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDeg_Overlay
        '
        Me.lblDeg_Overlay.AutoSize = True
        Me.lblDeg_Overlay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblDeg_Overlay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeg_Overlay.Location = New System.Drawing.Point(121, 45)
        Me.lblDeg_Overlay.Name = "lblDeg_Overlay"
        Me.lblDeg_Overlay.Size = New System.Drawing.Size(101, 18)
        Me.lblDeg_Overlay.TabIndex = 0
        Me.lblDeg_Overlay.Text = "180"
        Me.lblDeg_Overlay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSignal
        '
        Me.lblSignal.AutoSize = True
        Me.lblSignal.BackColor = System.Drawing.Color.Transparent
        Me.lblSignal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSignal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSignal.Location = New System.Drawing.Point(6, 24)
        Me.lblSignal.Name = "lblSignal"
        Me.lblSignal.Size = New System.Drawing.Size(106, 18)
        Me.lblSignal.TabIndex = 0
        Me.lblSignal.Text = "Signal"
        Me.lblSignal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblOverlay_LowEnv
        '
        Me.lblOverlay_LowEnv.AutoSize = True
        Me.lblOverlay_LowEnv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblOverlay_LowEnv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOverlay_LowEnv.Location = New System.Drawing.Point(561, 45)
        Me.lblOverlay_LowEnv.Name = "lblOverlay_LowEnv"
        Me.lblOverlay_LowEnv.Size = New System.Drawing.Size(103, 18)
        Me.lblOverlay_LowEnv.TabIndex = 0
        Me.lblOverlay_LowEnv.Text = "000.0"
        Me.lblOverlay_LowEnv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHiEnv
        '
        Me.lblHiEnv.Location = New System.Drawing.Point(451, 3)
        Me.lblHiEnv.Name = "lblHiEnv"
        Me.lblHiEnv.Size = New System.Drawing.Size(101, 18)
        Me.lblHiEnv.TabIndex = 0
        Me.lblHiEnv.Text = "High Env"
        Me.lblHiEnv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHiEnv_Signal
        '
        Me.lblHiEnv_Signal.AutoSize = True
        Me.lblHiEnv_Signal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblHiEnv_Signal.Location = New System.Drawing.Point(451, 24)
        Me.lblHiEnv_Signal.Name = "lblHiEnv_Signal"
        Me.lblHiEnv_Signal.Size = New System.Drawing.Size(101, 18)
        Me.lblHiEnv_Signal.TabIndex = 0
        Me.lblHiEnv_Signal.Text = "000.0"
        Me.lblHiEnv_Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLowEnv_Signal
        '
        Me.lblLowEnv_Signal.AutoSize = True
        Me.lblLowEnv_Signal.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblLowEnv_Signal.Location = New System.Drawing.Point(561, 24)
        Me.lblLowEnv_Signal.Name = "lblLowEnv_Signal"
        Me.lblLowEnv_Signal.Size = New System.Drawing.Size(103, 18)
        Me.lblLowEnv_Signal.TabIndex = 0
        Me.lblLowEnv_Signal.Text = "000.0"
        Me.lblLowEnv_Signal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblLowEnv
        '
        Me.lblLowEnv.Location = New System.Drawing.Point(561, 3)
        Me.lblLowEnv.Name = "lblLowEnv"
        Me.lblLowEnv.Size = New System.Drawing.Size(103, 18)
        Me.lblLowEnv.TabIndex = 0
        Me.lblLowEnv.Text = "Low Env"
        Me.lblLowEnv.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnDegreePlus10
        '
        Me.btnDegreePlus10.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDegreePlus10.Location = New System.Drawing.Point(312, 505)
        Me.btnDegreePlus10.Name = "btnDegreePlus10"
        Me.btnDegreePlus10.Size = New System.Drawing.Size(62, 35)
        Me.btnDegreePlus10.TabIndex = 21
        Me.btnDegreePlus10.Text = ">>"
        Me.btnDegreePlus10.UseVisualStyleBackColor = False
        '
        'btnDegreePlus1
        '
        Me.btnDegreePlus1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDegreePlus1.Location = New System.Drawing.Point(244, 505)
        Me.btnDegreePlus1.Name = "btnDegreePlus1"
        Me.btnDegreePlus1.Size = New System.Drawing.Size(62, 35)
        Me.btnDegreePlus1.TabIndex = 20
        Me.btnDegreePlus1.Text = ">"
        Me.btnDegreePlus1.UseVisualStyleBackColor = False
        '
        'btnDegreeMinus1
        '
        Me.btnDegreeMinus1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDegreeMinus1.Location = New System.Drawing.Point(176, 505)
        Me.btnDegreeMinus1.Name = "btnDegreeMinus1"
        Me.btnDegreeMinus1.Size = New System.Drawing.Size(62, 35)
        Me.btnDegreeMinus1.TabIndex = 19
        Me.btnDegreeMinus1.Text = "<"
        Me.btnDegreeMinus1.UseVisualStyleBackColor = False
        '
        'btnDegreeMinus10
        '
        Me.btnDegreeMinus10.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnDegreeMinus10.Location = New System.Drawing.Point(108, 505)
        Me.btnDegreeMinus10.Name = "btnDegreeMinus10"
        Me.btnDegreeMinus10.Size = New System.Drawing.Size(62, 35)
        Me.btnDegreeMinus10.TabIndex = 18
        Me.btnDegreeMinus10.Text = "<<"
        Me.btnDegreeMinus10.UseVisualStyleBackColor = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.btnEnvelope)
        Me.GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox5.Location = New System.Drawing.Point(6, 387)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(97, 57)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Envelope"
        '
        'btnEnvelope
        '
        Me.btnEnvelope.AutoEllipsis = True
        Me.btnEnvelope.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnEnvelope.Location = New System.Drawing.Point(7, 19)
        Me.btnEnvelope.Name = "btnEnvelope"
        Me.btnEnvelope.Size = New System.Drawing.Size(84, 31)
        Me.btnEnvelope.TabIndex = 14
        Me.btnEnvelope.Text = "Show"
        Me.btnEnvelope.UseCompatibleTextRendering = True
        Me.btnEnvelope.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdAll)
        Me.GroupBox3.Controls.Add(Me.cmdTotal)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(6, 97)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(97, 91)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Views"
        '
        'pbxSignature
        '
        Me.pbxSignature.BackColor = System.Drawing.Color.Black
        Me.pbxSignature.Location = New System.Drawing.Point(109, 22)
        Me.pbxSignature.Name = "pbxSignature"
        Me.pbxSignature.Size = New System.Drawing.Size(670, 410)
        Me.pbxSignature.TabIndex = 11
        Me.pbxSignature.TabStop = False
        '
        'btnPause
        '
        Me.btnPause.AutoEllipsis = True
        Me.btnPause.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnPause.Location = New System.Drawing.Point(402, 505)
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Size = New System.Drawing.Size(68, 35)
        Me.btnPause.TabIndex = 22
        Me.btnPause.Text = "Pause"
        Me.btnPause.UseCompatibleTextRendering = True
        Me.btnPause.UseVisualStyleBackColor = False
        '
        'Signature
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(790, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnPause)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.btnDetail_LowEnv)
        Me.Controls.Add(Me.btnDetail_CCM)
        Me.Controls.Add(Me.btnDetail_HiEnv)
        Me.Controls.Add(Me.btnDetail_Signal)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.btnDegreeMinus10)
        Me.Controls.Add(Me.btnDegreeMinus1)
        Me.Controls.Add(Me.btnDegreePlus1)
        Me.Controls.Add(Me.btnDegreePlus10)
        Me.Controls.Add(Me.tblSignatureDetail)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.pbxSignature)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Signature"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.tblSignatureDetail.ResumeLayout(False)
        Me.tblSignatureDetail.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.pbxSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
