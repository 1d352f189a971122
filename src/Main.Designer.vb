Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.SendTimer = New System.Windows.Forms.Timer(Me.components)
        Me.tmrNetWatch = New System.Windows.Forms.Timer(Me.components)
        Me.tmrAlarm = New System.Windows.Forms.Timer(Me.components)
        Me.tmrINICheck = New System.Windows.Forms.Timer(Me.components)
        Me.tmrModeDelay = New System.Windows.Forms.Timer(Me.components)
        Me.tmrStatDB = New System.Windows.Forms.Timer(Me.components)
        Me.tmrAutoSigDelay = New System.Windows.Forms.Timer(Me.components)
        Me.tmrLogout = New System.Windows.Forms.Timer(Me.components)
        Me.tmrDaily = New System.Windows.Forms.Timer(Me.components)
        Me.tmrMaintenance_CSV = New System.Windows.Forms.Timer(Me.components)
        Me.tmrMaintenance_SWSX = New System.Windows.Forms.Timer(Me.components)
        Me.Serial = New MonoSerialPort(Me.components)
        Me.BkgndWorker_CSV_Maint = New System.ComponentModel.BackgroundWorker()
        Me.BkgndWorker_SWSX_Maint = New System.ComponentModel.BackgroundWorker()
        Me.DataSet1 = New System.Data.DataSet()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.imgTransmit = New System.Windows.Forms.PictureBox()
        Me.imgReceive = New System.Windows.Forms.PictureBox()
        Me.btnMinimize = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnTonnage = New System.Windows.Forms.Button()
        Me.btnSignature = New System.Windows.Forms.Button()
        Me.btnStatistics = New System.Windows.Forms.Button()
        Me.btnSetpoints = New System.Windows.Forms.Button()
        Me.btnConfigure = New System.Windows.Forms.Button()
        Me.btnMaximizer = New System.Windows.Forms.Button()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.Main_Panel = New System.Windows.Forms.Panel()
        Me.SLIM_Monitoring_Window = New System.Windows.Forms.RichTextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtJobNumber = New System.Windows.Forms.Label()
        Me.txtJobName = New System.Windows.Forms.Label()
        Me.txtJobDescription = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblResolverAngle = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSPM = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgTransmit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgReceive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'SendTimer (enabled and re-timed by the comms start-up)
        '
        Me.SendTimer.Interval = 100
        '
        'tmrNetWatch
        '
        Me.tmrNetWatch.Interval = 5000
        '
        'tmrAlarm (status bar flash period)
        '
        Me.tmrAlarm.Interval = 500
        '
        'tmrINICheck
        '
        Me.tmrINICheck.Interval = 1000
        '
        'tmrStatDB
        '
        Me.tmrStatDB.Interval = 1000
        '
        'tmrAutoSigDelay (nothing else starts it)
        '
        Me.tmrAutoSigDelay.Enabled = True
        Me.tmrAutoSigDelay.Interval = 1000
        '
        'tmrDaily
        '
        Me.tmrDaily.Interval = 86400000
        '
        'tmrMaintenance_CSV (re-enabled only after a worker run)
        '
        Me.tmrMaintenance_CSV.Enabled = True
        Me.tmrMaintenance_CSV.Interval = 60000
        '
        'tmrMaintenance_SWSX
        '
        Me.tmrMaintenance_SWSX.Enabled = True
        Me.tmrMaintenance_SWSX.Interval = 60000
        '
        'DataSet1
        '
        Me.DataSet1.DataSetName = "NewDataSet"
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.Color.LimeGreen
        Me.lblStatus.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.Color.Black
        Me.lblStatus.Location = New System.Drawing.Point(0, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(796, 42)
        Me.lblStatus.TabIndex = 0
        Me.lblStatus.Text = "No Faults Present"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'imgTransmit
        '
        Me.imgTransmit.Location = New System.Drawing.Point(806, 11)
        Me.imgTransmit.Name = "imgTransmit"
        Me.imgTransmit.Size = New System.Drawing.Size(20, 20)
        Me.imgTransmit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgTransmit.TabIndex = 1
        Me.imgTransmit.TabStop = False
        '
        'imgReceive
        '
        Me.imgReceive.Location = New System.Drawing.Point(832, 11)
        Me.imgReceive.Name = "imgReceive"
        Me.imgReceive.Size = New System.Drawing.Size(20, 20)
        Me.imgReceive.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.imgReceive.TabIndex = 2
        Me.imgReceive.TabStop = False
        '
        'btnMinimize (shown only by the Fixed and FullScreen appearances)
        '
        Me.btnMinimize.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMinimize.Location = New System.Drawing.Point(930, 3)
        Me.btnMinimize.Name = "btnMinimize"
        Me.btnMinimize.Size = New System.Drawing.Size(42, 36)
        Me.btnMinimize.TabIndex = 3
        Me.btnMinimize.Text = "_"
        Me.btnMinimize.UseVisualStyleBackColor = True
        Me.btnMinimize.Visible = False
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(976, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(42, 36)
        Me.btnExit.TabIndex = 4
        Me.btnExit.Text = "X"
        Me.btnExit.UseVisualStyleBackColor = True
        Me.btnExit.Visible = False
        '
        'btnTonnage
        '
        Me.btnTonnage.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnTonnage.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTonnage.Location = New System.Drawing.Point(804, 48)
        Me.btnTonnage.Name = "btnTonnage"
        Me.btnTonnage.Size = New System.Drawing.Size(216, 70)
        Me.btnTonnage.TabIndex = 5
        Me.btnTonnage.Text = "Tonnage"
        Me.btnTonnage.UseVisualStyleBackColor = False
        '
        'btnSignature
        '
        Me.btnSignature.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSignature.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSignature.Location = New System.Drawing.Point(804, 124)
        Me.btnSignature.Name = "btnSignature"
        Me.btnSignature.Size = New System.Drawing.Size(216, 70)
        Me.btnSignature.TabIndex = 6
        Me.btnSignature.Text = "Signatures"
        Me.btnSignature.UseVisualStyleBackColor = False
        '
        'btnStatistics
        '
        Me.btnStatistics.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnStatistics.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStatistics.Location = New System.Drawing.Point(804, 200)
        Me.btnStatistics.Name = "btnStatistics"
        Me.btnStatistics.Size = New System.Drawing.Size(216, 70)
        Me.btnStatistics.TabIndex = 7
        Me.btnStatistics.Text = "Statistics"
        Me.btnStatistics.UseVisualStyleBackColor = False
        '
        'btnSetpoints
        '
        Me.btnSetpoints.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnSetpoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetpoints.Location = New System.Drawing.Point(804, 276)
        Me.btnSetpoints.Name = "btnSetpoints"
        Me.btnSetpoints.Size = New System.Drawing.Size(216, 70)
        Me.btnSetpoints.TabIndex = 8
        Me.btnSetpoints.Text = "Setpoints"
        Me.btnSetpoints.UseVisualStyleBackColor = False
        '
        'btnConfigure (enabled by a Master login)
        '
        Me.btnConfigure.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnConfigure.Enabled = False
        Me.btnConfigure.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfigure.Location = New System.Drawing.Point(804, 352)
        Me.btnConfigure.Name = "btnConfigure"
        Me.btnConfigure.Size = New System.Drawing.Size(216, 70)
        Me.btnConfigure.TabIndex = 9
        Me.btnConfigure.Text = "Configure"
        Me.btnConfigure.UseVisualStyleBackColor = False
        '
        'btnMaximizer (external application)
        '
        Me.btnMaximizer.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnMaximizer.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnMaximizer.Location = New System.Drawing.Point(804, 428)
        Me.btnMaximizer.Name = "btnMaximizer"
        Me.btnMaximizer.Size = New System.Drawing.Size(216, 70)
        Me.btnMaximizer.TabIndex = 10
        Me.btnMaximizer.Text = "External App"
        Me.btnMaximizer.UseVisualStyleBackColor = False
        '
        'btnLogin
        '
        Me.btnLogin.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.btnLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogin.Location = New System.Drawing.Point(804, 504)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(216, 70)
        Me.btnLogin.TabIndex = 11
        Me.btnLogin.Text = "Login"
        Me.btnLogin.UseVisualStyleBackColor = False
        '
        'Main_Panel (placeholder only: the child screens are MDI children placed at its
        'position, so it stays hidden and must not cover them)
        '
        Me.Main_Panel.Location = New System.Drawing.Point(0, 44)
        Me.Main_Panel.Name = "Main_Panel"
        Me.Main_Panel.Size = New System.Drawing.Size(796, 548)
        Me.Main_Panel.TabIndex = 12
        Me.Main_Panel.Visible = False
        '
        'SLIM_Monitoring_Window
        '
        Me.SLIM_Monitoring_Window.BackColor = System.Drawing.Color.Black
        Me.SLIM_Monitoring_Window.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SLIM_Monitoring_Window.ForeColor = System.Drawing.Color.LimeGreen
        Me.SLIM_Monitoring_Window.Location = New System.Drawing.Point(4, 596)
        Me.SLIM_Monitoring_Window.Name = "SLIM_Monitoring_Window"
        Me.SLIM_Monitoring_Window.ReadOnly = True
        Me.SLIM_Monitoring_Window.Size = New System.Drawing.Size(450, 100)
        Me.SLIM_Monitoring_Window.TabIndex = 13
        Me.SLIM_Monitoring_Window.Text = ""
        '
        'Panel1 (job box)
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.txtJobNumber)
        Me.Panel1.Controls.Add(Me.txtJobName)
        Me.Panel1.Controls.Add(Me.txtJobDescription)
        Me.Panel1.Location = New System.Drawing.Point(458, 596)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(338, 100)
        Me.Panel1.TabIndex = 14
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 4)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 26)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Job:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(4, 37)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 26)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 26)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Desc:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJobNumber
        '
        Me.txtJobNumber.BackColor = System.Drawing.Color.White
        Me.txtJobNumber.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtJobNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobNumber.Location = New System.Drawing.Point(82, 4)
        Me.txtJobNumber.Name = "txtJobNumber"
        Me.txtJobNumber.Size = New System.Drawing.Size(246, 26)
        Me.txtJobNumber.TabIndex = 3
        Me.txtJobNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtJobName
        '
        Me.txtJobName.BackColor = System.Drawing.Color.White
        Me.txtJobName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtJobName.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobName.Location = New System.Drawing.Point(82, 37)
        Me.txtJobName.Name = "txtJobName"
        Me.txtJobName.Size = New System.Drawing.Size(246, 26)
        Me.txtJobName.TabIndex = 4
        Me.txtJobName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtJobDescription
        '
        Me.txtJobDescription.BackColor = System.Drawing.Color.White
        Me.txtJobDescription.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.txtJobDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobDescription.Location = New System.Drawing.Point(82, 70)
        Me.txtJobDescription.Name = "txtJobDescription"
        Me.txtJobDescription.Size = New System.Drawing.Size(246, 26)
        Me.txtJobDescription.TabIndex = 5
        Me.txtJobDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel2 (press angle and SPM)
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.lblResolverAngle)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.lblSPM)
        Me.Panel2.Location = New System.Drawing.Point(804, 596)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(216, 100)
        Me.Panel2.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(2, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(124, 26)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Press Angle:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblResolverAngle
        '
        Me.lblResolverAngle.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResolverAngle.Location = New System.Drawing.Point(130, 16)
        Me.lblResolverAngle.Name = "lblResolverAngle"
        Me.lblResolverAngle.Size = New System.Drawing.Size(80, 26)
        Me.lblResolverAngle.TabIndex = 1
        Me.lblResolverAngle.Text = "---"
        Me.lblResolverAngle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(2, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(124, 26)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "SPM:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSPM
        '
        Me.lblSPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSPM.Location = New System.Drawing.Point(130, 60)
        Me.lblSPM.Name = "lblSPM"
        Me.lblSPM.Size = New System.Drawing.Size(80, 26)
        Me.lblSPM.TabIndex = 3
        Me.lblSPM.Text = "---"
        Me.lblSPM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3 (empty header strip behind the transmit/receive lights)
        '
        Me.Panel3.Location = New System.Drawing.Point(800, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(224, 42)
        Me.Panel3.TabIndex = 16
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1024, 698)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.imgTransmit)
        Me.Controls.Add(Me.imgReceive)
        Me.Controls.Add(Me.btnMinimize)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnTonnage)
        Me.Controls.Add(Me.btnSignature)
        Me.Controls.Add(Me.btnStatistics)
        Me.Controls.Add(Me.btnSetpoints)
        Me.Controls.Add(Me.btnConfigure)
        Me.Controls.Add(Me.btnMaximizer)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.Main_Panel)
        Me.Controls.Add(Me.SLIM_Monitoring_Window)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.IsMdiContainer = True
        Me.Name = "Main"
        Me.Text = "TalsaRo"
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgTransmit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgReceive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.ResumeLayout(False)

        'Resize_Screen scales from the 6x13 design size. Under Mono the 8.25pt font measures 7x14, and
        'AutoScaleMode.Font would enlarge Main and each child screen first, so Main is not font-scaled
        'and the child screens are put back to their design size (a no-op where the font is 6x13).
        For Each Child As Form In New Form() {Child_Tonnage, Child_Signature, Child_Setpoints, Child_Statistics, Child_Configure, Child_Job, Child_Checkout}
            Child.Scale(New System.Drawing.SizeF(6.0! / Child.AutoScaleDimensions.Width, 13.0! / Child.AutoScaleDimensions.Height))
        Next

        'Handlers that carry no Handles clause
        AddHandler Me.btnLogin.Click, AddressOf Me.btnLogin_Click
        AddHandler Me.btnTonnage.Click, AddressOf Me.btnTonnage_Click
        AddHandler Me.btnSignature.Click, AddressOf Me.btnSignature_Click
        AddHandler Me.btnSetpoints.Click, AddressOf Me.btnSetpoints_Click
        AddHandler Me.Label1.MouseDown, AddressOf Me.Label1_MouseDown
        AddHandler Me.Label2.MouseDown, AddressOf Me.Label2_MouseDown
        AddHandler Me.Panel1.MouseDown, AddressOf Me.Panel1_MouseDown

    End Sub

End Class
