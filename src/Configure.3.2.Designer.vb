Partial Class Configure
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'NewGainCh1
        '
        Me.NewGainCh1.Location = New System.Drawing.Point(484, 18)
        Me.NewGainCh1.Name = "NewGainCh1"
        Me.NewGainCh1.Size = New System.Drawing.Size(110, 30)
        Me.NewGainCh1.TabIndex = 10
        Me.NewGainCh1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblRR_Cal
        '
        Me.lblRR_Cal.Location = New System.Drawing.Point(5, 58)
        Me.lblRR_Cal.Name = "lblRR_Cal"
        Me.lblRR_Cal.Size = New System.Drawing.Size(110, 30)
        Me.lblRR_Cal.TabIndex = 5
        Me.lblRR_Cal.Text = "Channel 2"
        Me.lblRR_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtRRGain
        '
        Me.txtRRGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRRGain.Location = New System.Drawing.Point(364, 58)
        Me.txtRRGain.Name = "txtRRGain"
        Me.txtRRGain.ReadOnly = True
        Me.txtRRGain.Size = New System.Drawing.Size(110, 30)
        Me.txtRRGain.TabIndex = 0
        Me.txtRRGain.TabStop = False
        Me.txtRRGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLRLoad_Cell
        '
        Me.txtLRLoad_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLRLoad_Cell.Location = New System.Drawing.Point(244, 18)
        Me.txtLRLoad_Cell.Name = "txtLRLoad_Cell"
        Me.txtLRLoad_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtLRLoad_Cell.TabIndex = 6
        Me.txtLRLoad_Cell.Text = "0"
        Me.txtLRLoad_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NewGainCh3
        '
        Me.NewGainCh3.Enabled = False
        Me.NewGainCh3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewGainCh3.Location = New System.Drawing.Point(484, 98)
        Me.NewGainCh3.Name = "NewGainCh3"
        Me.NewGainCh3.Size = New System.Drawing.Size(110, 30)
        Me.NewGainCh3.TabIndex = 12
        Me.NewGainCh3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRRLoad_Cell
        '
        Me.txtRRLoad_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRRLoad_Cell.Location = New System.Drawing.Point(244, 58)
        Me.txtRRLoad_Cell.Name = "txtRRLoad_Cell"
        Me.txtRRLoad_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtRRLoad_Cell.TabIndex = 7
        Me.txtRRLoad_Cell.Text = "0"
        Me.txtRRLoad_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLRGain
        '
        Me.txtLRGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLRGain.Location = New System.Drawing.Point(364, 18)
        Me.txtLRGain.Name = "txtLRGain"
        Me.txtLRGain.ReadOnly = True
        Me.txtLRGain.Size = New System.Drawing.Size(110, 30)
        Me.txtLRGain.TabIndex = 0
        Me.txtLRGain.TabStop = False
        Me.txtLRGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtLFLoad_Cell
        '
        Me.txtLFLoad_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLFLoad_Cell.Location = New System.Drawing.Point(244, 98)
        Me.txtLFLoad_Cell.Name = "txtLFLoad_Cell"
        Me.txtLFLoad_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtLFLoad_Cell.TabIndex = 8
        Me.txtLFLoad_Cell.Text = "0"
        Me.txtLFLoad_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NewGainCh2
        '
        Me.NewGainCh2.Enabled = False
        Me.NewGainCh2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewGainCh2.Location = New System.Drawing.Point(484, 58)
        Me.NewGainCh2.Name = "NewGainCh2"
        Me.NewGainCh2.Size = New System.Drawing.Size(110, 30)
        Me.NewGainCh2.TabIndex = 11
        Me.NewGainCh2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRFLoad_Cell
        '
        Me.txtRFLoad_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRFLoad_Cell.Location = New System.Drawing.Point(244, 139)
        Me.txtRFLoad_Cell.Name = "txtRFLoad_Cell"
        Me.txtRFLoad_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtRFLoad_Cell.TabIndex = 9
        Me.txtRFLoad_Cell.Text = "0"
        Me.txtRFLoad_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grpCal_Inner
        '
        Me.grpCal_Inner.Controls.Add(Me.txtCH9Gain)
        Me.grpCal_Inner.Controls.Add(Me.lblCH6_Cal)
        Me.grpCal_Inner.Controls.Add(Me.NewGainCh9)
        Me.grpCal_Inner.Controls.Add(Me.txtCH6tonnage)
        Me.grpCal_Inner.Controls.Add(Me.txtCH8Gain)
        Me.grpCal_Inner.Controls.Add(Me.txtCH9tonnage)
        Me.grpCal_Inner.Controls.Add(Me.txtCH6Gain)
        Me.grpCal_Inner.Controls.Add(Me.NewGainCh8)
        Me.grpCal_Inner.Controls.Add(Me.lblCH9_Cal)
        Me.grpCal_Inner.Controls.Add(Me.txtCH7Gain)
        Me.grpCal_Inner.Controls.Add(Me.txtCH6Load_Cell)
        Me.grpCal_Inner.Controls.Add(Me.NewGainCh6)
        Me.grpCal_Inner.Controls.Add(Me.txtCH8Load_Cell)
        Me.grpCal_Inner.Controls.Add(Me.NewGainCh7)
        Me.grpCal_Inner.Controls.Add(Me.txtCH8tonnage)
        Me.grpCal_Inner.Controls.Add(Me.txtCH9Load_Cell)
        Me.grpCal_Inner.Controls.Add(Me.lblCH8_Cal)
        Me.grpCal_Inner.Controls.Add(Me.txtCH7Load_Cell)
        Me.grpCal_Inner.Controls.Add(Me.txtCH7tonnage)
        Me.grpCal_Inner.Controls.Add(Me.lblCH7_Cal)
        Me.grpCal_Inner.Location = New System.Drawing.Point(6, 209)
        Me.grpCal_Inner.Name = "grpCal_Inner"
        Me.grpCal_Inner.Size = New System.Drawing.Size(600, 179)
        Me.grpCal_Inner.TabIndex = 56
        Me.grpCal_Inner.TabStop = False
        Me.grpCal_Inner.Text = "Inner Slide"
        '
        'txtCH9Gain
        '
        Me.txtCH9Gain.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH9Gain.Location = New System.Drawing.Point(364, 137)
        Me.txtCH9Gain.Name = "txtCH9Gain"
        Me.txtCH9Gain.ReadOnly = True
        Me.txtCH9Gain.Size = New System.Drawing.Size(110, 30)
        Me.txtCH9Gain.TabIndex = 0
        Me.txtCH9Gain.TabStop = False
        Me.txtCH9Gain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCH6_Cal
        '
        Me.lblCH6_Cal.Location = New System.Drawing.Point(5, 18)
        Me.lblCH6_Cal.Name = "lblCH6_Cal"
        Me.lblCH6_Cal.Size = New System.Drawing.Size(110, 30)
        Me.lblCH6_Cal.TabIndex = 41
        Me.lblCH6_Cal.Text = "Channel 6"
        Me.lblCH6_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NewGainCh9
        '
        Me.NewGainCh9.Enabled = False
        Me.NewGainCh9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewGainCh9.Location = New System.Drawing.Point(484, 137)
        Me.NewGainCh9.Name = "NewGainCh9"
        Me.NewGainCh9.Size = New System.Drawing.Size(110, 30)
        Me.NewGainCh9.TabIndex = 21
        Me.NewGainCh9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH6tonnage
        '
        Me.txtCH6tonnage.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH6tonnage.Location = New System.Drawing.Point(124, 18)
        Me.txtCH6tonnage.Name = "txtCH6tonnage"
        Me.txtCH6tonnage.ReadOnly = True
        Me.txtCH6tonnage.Size = New System.Drawing.Size(110, 30)
        Me.txtCH6tonnage.TabIndex = 0
        Me.txtCH6tonnage.TabStop = False
        Me.txtCH6tonnage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH8Gain
        '
        Me.txtCH8Gain.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH8Gain.Location = New System.Drawing.Point(364, 98)
        Me.txtCH8Gain.Name = "txtCH8Gain"
        Me.txtCH8Gain.ReadOnly = True
        Me.txtCH8Gain.Size = New System.Drawing.Size(110, 30)
        Me.txtCH8Gain.TabIndex = 0
        Me.txtCH8Gain.TabStop = False
        Me.txtCH8Gain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH9tonnage
        '
        Me.txtCH9tonnage.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH9tonnage.Location = New System.Drawing.Point(124, 137)
        Me.txtCH9tonnage.Name = "txtCH9tonnage"
        Me.txtCH9tonnage.ReadOnly = True
        Me.txtCH9tonnage.Size = New System.Drawing.Size(110, 30)
        Me.txtCH9tonnage.TabIndex = 0
        Me.txtCH9tonnage.TabStop = False
        Me.txtCH9tonnage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH6Gain
        '
        Me.txtCH6Gain.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH6Gain.Location = New System.Drawing.Point(364, 18)
        Me.txtCH6Gain.Name = "txtCH6Gain"
        Me.txtCH6Gain.ReadOnly = True
        Me.txtCH6Gain.Size = New System.Drawing.Size(110, 30)
        Me.txtCH6Gain.TabIndex = 0
        Me.txtCH6Gain.TabStop = False
        Me.txtCH6Gain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NewGainCh8
        '
        Me.NewGainCh8.Enabled = False
        Me.NewGainCh8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewGainCh8.Location = New System.Drawing.Point(484, 98)
        Me.NewGainCh8.Name = "NewGainCh8"
        Me.NewGainCh8.Size = New System.Drawing.Size(110, 30)
        Me.NewGainCh8.TabIndex = 20
        Me.NewGainCh8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCH9_Cal
        '
        Me.lblCH9_Cal.Location = New System.Drawing.Point(5, 139)
        Me.lblCH9_Cal.Name = "lblCH9_Cal"
        Me.lblCH9_Cal.Size = New System.Drawing.Size(110, 30)
        Me.lblCH9_Cal.TabIndex = 47
        Me.lblCH9_Cal.Text = "Channel 9"
        Me.lblCH9_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCH7Gain
        '
        Me.txtCH7Gain.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH7Gain.Location = New System.Drawing.Point(364, 58)
        Me.txtCH7Gain.Name = "txtCH7Gain"
        Me.txtCH7Gain.ReadOnly = True
        Me.txtCH7Gain.Size = New System.Drawing.Size(110, 30)
        Me.txtCH7Gain.TabIndex = 0
        Me.txtCH7Gain.TabStop = False
        Me.txtCH7Gain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH6Load_Cell
        '
        Me.txtCH6Load_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH6Load_Cell.Location = New System.Drawing.Point(244, 18)
        Me.txtCH6Load_Cell.Name = "txtCH6Load_Cell"
        Me.txtCH6Load_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtCH6Load_Cell.TabIndex = 14
        Me.txtCH6Load_Cell.Text = "0"
        Me.txtCH6Load_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NewGainCh6
        '
        Me.NewGainCh6.Enabled = False
        Me.NewGainCh6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewGainCh6.Location = New System.Drawing.Point(484, 18)
        Me.NewGainCh6.Name = "NewGainCh6"
        Me.NewGainCh6.Size = New System.Drawing.Size(110, 30)
        Me.NewGainCh6.TabIndex = 18
        Me.NewGainCh6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH8Load_Cell
        '
        Me.txtCH8Load_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH8Load_Cell.Location = New System.Drawing.Point(244, 98)
        Me.txtCH8Load_Cell.Name = "txtCH8Load_Cell"
        Me.txtCH8Load_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtCH8Load_Cell.TabIndex = 16
        Me.txtCH8Load_Cell.Text = "0"
        Me.txtCH8Load_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'NewGainCh7
        '
        Me.NewGainCh7.Enabled = False
        Me.NewGainCh7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NewGainCh7.Location = New System.Drawing.Point(484, 58)
        Me.NewGainCh7.Name = "NewGainCh7"
        Me.NewGainCh7.Size = New System.Drawing.Size(110, 30)
        Me.NewGainCh7.TabIndex = 19
        Me.NewGainCh7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH8tonnage
        '
        Me.txtCH8tonnage.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH8tonnage.Location = New System.Drawing.Point(124, 98)
        Me.txtCH8tonnage.Name = "txtCH8tonnage"
        Me.txtCH8tonnage.ReadOnly = True
        Me.txtCH8tonnage.Size = New System.Drawing.Size(110, 30)
        Me.txtCH8tonnage.TabIndex = 0
        Me.txtCH8tonnage.TabStop = False
        Me.txtCH8tonnage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH9Load_Cell
        '
        Me.txtCH9Load_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH9Load_Cell.Location = New System.Drawing.Point(244, 137)
        Me.txtCH9Load_Cell.Name = "txtCH9Load_Cell"
        Me.txtCH9Load_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtCH9Load_Cell.TabIndex = 17
        Me.txtCH9Load_Cell.Text = "0"
        Me.txtCH9Load_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCH8_Cal
        '
        Me.lblCH8_Cal.Location = New System.Drawing.Point(5, 98)
        Me.lblCH8_Cal.Name = "lblCH8_Cal"
        Me.lblCH8_Cal.Size = New System.Drawing.Size(110, 30)
        Me.lblCH8_Cal.TabIndex = 45
        Me.lblCH8_Cal.Text = "Channel 8"
        Me.lblCH8_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCH7Load_Cell
        '
        Me.txtCH7Load_Cell.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH7Load_Cell.Location = New System.Drawing.Point(244, 58)
        Me.txtCH7Load_Cell.Name = "txtCH7Load_Cell"
        Me.txtCH7Load_Cell.Size = New System.Drawing.Size(110, 30)
        Me.txtCH7Load_Cell.TabIndex = 15
        Me.txtCH7Load_Cell.Text = "0"
        Me.txtCH7Load_Cell.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCH7tonnage
        '
        Me.txtCH7tonnage.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCH7tonnage.Location = New System.Drawing.Point(124, 58)
        Me.txtCH7tonnage.Name = "txtCH7tonnage"
        Me.txtCH7tonnage.ReadOnly = True
        Me.txtCH7tonnage.Size = New System.Drawing.Size(110, 30)
        Me.txtCH7tonnage.TabIndex = 0
        Me.txtCH7tonnage.TabStop = False
        Me.txtCH7tonnage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCH7_Cal
        '
        Me.lblCH7_Cal.Location = New System.Drawing.Point(5, 58)
        Me.lblCH7_Cal.Name = "lblCH7_Cal"
        Me.lblCH7_Cal.Size = New System.Drawing.Size(110, 30)
        Me.lblCH7_Cal.TabIndex = 43
        Me.lblCH7_Cal.Text = "Channel 7"
        Me.lblCH7_Cal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'MyGroupBox4
        '
        Me.MyGroupBox4.ActualBackColor = System.Drawing.Color.Gainsboro
        Me.MyGroupBox4.BackColor = System.Drawing.Color.Transparent
        Me.MyGroupBox4.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyGroupBox4.Controls.Add(Me.btnShowGain)
        Me.MyGroupBox4.Controls.Add(Me.TextBox1)
        Me.MyGroupBox4.Controls.Add(Me.btnShowBalance)
        Me.MyGroupBox4.Location = New System.Drawing.Point(639, 102)
        Me.MyGroupBox4.Name = "MyGroupBox4"
        Me.MyGroupBox4.Size = New System.Drawing.Size(118, 195)
        Me.MyGroupBox4.TabIndex = 55
        Me.MyGroupBox4.TabStop = False
        '
        'btnShowGain
        '
        Me.btnShowGain.AutoEllipsis = True
        Me.btnShowGain.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnShowGain.Enabled = False
        Me.btnShowGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowGain.Location = New System.Drawing.Point(9, 60)
        Me.btnShowGain.Name = "btnShowGain"
        Me.btnShowGain.Size = New System.Drawing.Size(100, 46)
        Me.btnShowGain.TabIndex = 4
        Me.btnShowGain.Text = "Display Gain"
        Me.btnShowGain.UseCompatibleTextRendering = True
        Me.btnShowGain.UseVisualStyleBackColor = False
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Window
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(9, 113)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(99, 73)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "Gain must be selected to calculate the Desired Gain."
        '
        'btnShowBalance
        '
        Me.btnShowBalance.AutoEllipsis = True
        Me.btnShowBalance.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnShowBalance.Enabled = False
        Me.btnShowBalance.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnShowBalance.Location = New System.Drawing.Point(9, 10)
        Me.btnShowBalance.Name = "btnShowBalance"
        Me.btnShowBalance.Size = New System.Drawing.Size(100, 46)
        Me.btnShowBalance.TabIndex = 2
        Me.btnShowBalance.Text = "Display Balance"
        Me.btnShowBalance.UseCompatibleTextRendering = True
        Me.btnShowBalance.UseVisualStyleBackColor = False
        '
        'MyGroupBox1
        '
        Me.MyGroupBox1.ActualBackColor = System.Drawing.Color.Gainsboro
        Me.MyGroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.MyGroupBox1.BorderColor = System.Drawing.SystemColors.WindowFrame
        Me.MyGroupBox1.Controls.Add(Me.btnCaptureLoad)
        Me.MyGroupBox1.Location = New System.Drawing.Point(639, 25)
        Me.MyGroupBox1.Name = "MyGroupBox1"
        Me.MyGroupBox1.Size = New System.Drawing.Size(118, 65)
        Me.MyGroupBox1.TabIndex = 52
        Me.MyGroupBox1.TabStop = False
        '
        'btnCaptureLoad
        '
        Me.btnCaptureLoad.AutoEllipsis = True
        Me.btnCaptureLoad.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnCaptureLoad.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCaptureLoad.Location = New System.Drawing.Point(9, 9)
        Me.btnCaptureLoad.Name = "btnCaptureLoad"
        Me.btnCaptureLoad.Size = New System.Drawing.Size(100, 46)
        Me.btnCaptureLoad.TabIndex = 1
        Me.btnCaptureLoad.Text = "Capture Tonnage"
        Me.btnCaptureLoad.UseCompatibleTextRendering = True
        Me.btnCaptureLoad.UseMnemonic = False
        Me.btnCaptureLoad.UseVisualStyleBackColor = False
        '
        'btnCheckout
        '
        Me.btnCheckout.AutoEllipsis = True
        Me.btnCheckout.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.btnCheckout.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCheckout.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.btnCheckout.Location = New System.Drawing.Point(225, 420)
        Me.btnCheckout.Name = "btnCheckout"
        Me.btnCheckout.Size = New System.Drawing.Size(95, 46)
        Me.btnCheckout.TabIndex = 49
        Me.btnCheckout.Text = "Alnolor Checkout"
        Me.btnCheckout.UseCompatibleTextRendering = True
        Me.btnCheckout.UseVisualStyleBackColor = False
        Me.btnCheckout.Visible = False
        '
        'grpAlarms
        '
        Me.grpAlarms.Controls.Add(Me.TabControl1)
        Me.grpAlarms.Controls.Add(Me.btnCheckout)
        Me.grpAlarms.Controls.Add(Me.btnChangePass)
        Me.grpAlarms.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAlarms.Location = New System.Drawing.Point(12, 1)
        Me.grpAlarms.Name = "grpAlarms"
        Me.grpAlarms.Size = New System.Drawing.Size(769, 475)
        Me.grpAlarms.TabIndex = 30
        Me.grpAlarms.TabStop = False
        Me.grpAlarms.Text = "Hardware Configuration"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage4)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Location = New System.Drawing.Point(6, 26)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(753, 383)
        Me.TabControl1.TabIndex = 50
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage3.Controls.Add(Me.gbTonFiltering)
        Me.TabPage3.Controls.Add(Me.GroupBox14)
        Me.TabPage3.Controls.Add(Me.GroupBox17)
        Me.TabPage3.Controls.Add(Me.GroupBox36)
        Me.TabPage3.Controls.Add(Me.GroupBox21)
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.GroupBox3)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(745, 354)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Hardware Configuration"
        '
        'gbTonFiltering
        '
        Me.gbTonFiltering.Controls.Add(Me.TableLayoutPanel28)
        Me.gbTonFiltering.Location = New System.Drawing.Point(219, 223)
        Me.gbTonFiltering.Name = "gbTonFiltering"
        Me.gbTonFiltering.Size = New System.Drawing.Size(202, 119)
        Me.gbTonFiltering.TabIndex = 44
        Me.gbTonFiltering.TabStop = False
        Me.gbTonFiltering.Text = "Tonnage Filtering"
        '
        'TableLayoutPanel28
        '
        Me.TableLayoutPanel28.ColumnCount = 1
        Me.TableLayoutPanel28.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel28.Controls.Add(Me.rdTonFilterNone, 0, 2)
        Me.TableLayoutPanel28.Controls.Add(Me.rdTonFilterNormal, 0, 0)
        Me.TableLayoutPanel28.Controls.Add(Me.rdTonFilterMedium, 0, 1)
        Me.TableLayoutPanel28.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel28.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel28.Name = "TableLayoutPanel28"
        Me.TableLayoutPanel28.RowCount = 3
        Me.TableLayoutPanel28.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel28.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel28.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel28.Size = New System.Drawing.Size(196, 97)
        Me.TableLayoutPanel28.TabIndex = 0
        '
        'rdTonFilterNone
        '
        Me.rdTonFilterNone.AutoSize = True
        Me.rdTonFilterNone.Location = New System.Drawing.Point(3, 67)
        Me.rdTonFilterNone.Name = "rdTonFilterNone"
        Me.rdTonFilterNone.Size = New System.Drawing.Size(60, 21)
        Me.rdTonFilterNone.TabIndex = 5
        Me.rdTonFilterNone.Text = "None"
        Me.rdTonFilterNone.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rdTonFilterNone.UseVisualStyleBackColor = True
        '
        'rdTonFilterNormal
        '
        Me.rdTonFilterNormal.AutoSize = True
        Me.rdTonFilterNormal.Checked = True
        Me.rdTonFilterNormal.Location = New System.Drawing.Point(3, 3)
        Me.rdTonFilterNormal.Name = "rdTonFilterNormal"
        Me.rdTonFilterNormal.Size = New System.Drawing.Size(71, 21)
        Me.rdTonFilterNormal.TabIndex = 3
        Me.rdTonFilterNormal.TabStop = True
        Me.rdTonFilterNormal.Text = "Normal"
        Me.rdTonFilterNormal.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rdTonFilterNormal.UseVisualStyleBackColor = True
        '
        'rdTonFilterMedium
        '
        Me.rdTonFilterMedium.AutoSize = True
        Me.rdTonFilterMedium.Location = New System.Drawing.Point(3, 35)
        Me.rdTonFilterMedium.Name = "rdTonFilterMedium"
        Me.rdTonFilterMedium.Size = New System.Drawing.Size(75, 21)
        Me.rdTonFilterMedium.TabIndex = 4
        Me.rdTonFilterMedium.Text = "Medium"
        Me.rdTonFilterMedium.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rdTonFilterMedium.UseVisualStyleBackColor = True
        '
        'GroupBox14
        '
        Me.GroupBox14.Controls.Add(Me.TableLayoutPanel12)
        Me.GroupBox14.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(205, 335)
        Me.GroupBox14.TabIndex = 43
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Tonnage Mode"
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.ColumnCount = 1
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.btnTFP, 0, 3)
        Me.TableLayoutPanel12.Controls.Add(Me.btnStandard, 0, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.btnFirstLevel, 0, 1)
        Me.TableLayoutPanel12.Controls.Add(Me.btnSTI, 0, 2)
        Me.TableLayoutPanel12.Controls.Add(Me.btnServo, 0, 4)
        Me.TableLayoutPanel12.Controls.Add(Me.btnMultiStrike, 0, 5)
        Me.TableLayoutPanel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 6
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(199, 313)
        Me.TableLayoutPanel12.TabIndex = 0
        '
        'btnTFP
        '
        Me.btnTFP.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnTFP.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTFP.Location = New System.Drawing.Point(3, 159)
        Me.btnTFP.Name = "btnTFP"
        Me.btnTFP.Size = New System.Drawing.Size(193, 46)
        Me.btnTFP.TabIndex = 12
        Me.btnTFP.Text = "TFP"
        Me.btnTFP.UseVisualStyleBackColor = True
        '
        'btnStandard
        '
        Me.btnStandard.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnStandard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnStandard.Location = New System.Drawing.Point(3, 3)
        Me.btnStandard.Name = "btnStandard"
        Me.btnStandard.Size = New System.Drawing.Size(193, 46)
        Me.btnStandard.TabIndex = 10
        Me.btnStandard.Text = "Standard"
        Me.btnStandard.UseVisualStyleBackColor = True
        '
        'btnFirstLevel
        '
        Me.btnFirstLevel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnFirstLevel.Location = New System.Drawing.Point(3, 55)
        Me.btnFirstLevel.Name = "btnFirstLevel"
        Me.btnFirstLevel.Size = New System.Drawing.Size(193, 46)
        Me.btnFirstLevel.TabIndex = 35
        Me.btnFirstLevel.Text = "First Level"
        Me.btnFirstLevel.UseVisualStyleBackColor = True
        '
        'btnSTI
        '
        Me.btnSTI.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnSTI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSTI.Location = New System.Drawing.Point(3, 107)
        Me.btnSTI.Name = "btnSTI"
        Me.btnSTI.Size = New System.Drawing.Size(193, 46)
        Me.btnSTI.TabIndex = 11
        Me.btnSTI.Text = "STI"
        Me.btnSTI.UseVisualStyleBackColor = True
        '
        'btnServo
        '
        Me.btnServo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnServo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnServo.Location = New System.Drawing.Point(3, 211)
        Me.btnServo.Name = "btnServo"
        Me.btnServo.Size = New System.Drawing.Size(193, 46)
        Me.btnServo.TabIndex = 36
        Me.btnServo.Text = "Pendulum"
        Me.btnServo.UseVisualStyleBackColor = True
        '
        'btnMultiStrike
        '
        Me.btnMultiStrike.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnMultiStrike.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMultiStrike.Location = New System.Drawing.Point(3, 263)
        Me.btnMultiStrike.Name = "btnMultiStrike"
        Me.btnMultiStrike.Size = New System.Drawing.Size(193, 47)
        Me.btnMultiStrike.TabIndex = 37
        Me.btnMultiStrike.Text = "Multi-Strike"
        Me.btnMultiStrike.UseVisualStyleBackColor = True
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.TableLayoutPanel13)
        Me.GroupBox17.Location = New System.Drawing.Point(518, 7)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(211, 110)
        Me.GroupBox17.TabIndex = 8
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "Autoset"
        '
        'TableLayoutPanel13
        '
        Me.TableLayoutPanel13.ColumnCount = 1
        Me.TableLayoutPanel13.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel13.Controls.Add(Me.rdAutosetBench, 0, 2)
        Me.TableLayoutPanel13.Controls.Add(Me.chkEnableAutoset, 0, 0)
        Me.TableLayoutPanel13.Controls.Add(Me.rdAutoSetCap, 0, 1)
        Me.TableLayoutPanel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel13.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel13.Name = "TableLayoutPanel13"
        Me.TableLayoutPanel13.RowCount = 3
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel13.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33334!))
        Me.TableLayoutPanel13.Size = New System.Drawing.Size(205, 88)
        Me.TableLayoutPanel13.TabIndex = 0
        '
        'rdAutosetBench
        '
        Me.rdAutosetBench.AutoSize = True
        Me.rdAutosetBench.Location = New System.Drawing.Point(3, 61)
        Me.rdAutosetBench.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.rdAutosetBench.Name = "rdAutosetBench"
        Me.rdAutosetBench.Size = New System.Drawing.Size(113, 21)
        Me.rdAutosetBench.TabIndex = 4
        Me.rdAutosetBench.Text = "% Benchmark"
        Me.rdAutosetBench.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rdAutosetBench.UseVisualStyleBackColor = True
        '
        'chkEnableAutoset
        '
        Me.chkEnableAutoset.AutoSize = True
        Me.chkEnableAutoset.Location = New System.Drawing.Point(3, 3)
        Me.chkEnableAutoset.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.chkEnableAutoset.Name = "chkEnableAutoset"
        Me.chkEnableAutoset.Size = New System.Drawing.Size(123, 21)
        Me.chkEnableAutoset.TabIndex = 0
        Me.chkEnableAutoset.Text = "Enable Autoset"
        Me.chkEnableAutoset.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.chkEnableAutoset.UseVisualStyleBackColor = True
        '
        'rdAutoSetCap
        '
        Me.rdAutoSetCap.AutoSize = True
        Me.rdAutoSetCap.Checked = True
        Me.rdAutoSetCap.Location = New System.Drawing.Point(3, 32)
        Me.rdAutoSetCap.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.rdAutoSetCap.Name = "rdAutoSetCap"
        Me.rdAutoSetCap.Size = New System.Drawing.Size(96, 21)
        Me.rdAutoSetCap.TabIndex = 3
        Me.rdAutoSetCap.TabStop = True
        Me.rdAutoSetCap.Text = "% Capacity"
        Me.rdAutoSetCap.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.rdAutoSetCap.UseVisualStyleBackColor = True
        '
        'GroupBox36
        '
        Me.GroupBox36.Controls.Add(Me.TableLayoutPanel9)
        Me.GroupBox36.Location = New System.Drawing.Point(219, 123)
        Me.GroupBox36.Name = "GroupBox36"
        Me.GroupBox36.Size = New System.Drawing.Size(291, 91)
        Me.GroupBox36.TabIndex = 42
        Me.GroupBox36.TabStop = False
        Me.GroupBox36.Text = "Capture Settings (First Level and STI)"
        Me.GroupBox36.UseCompatibleTextRendering = True
        '
        'TableLayoutPanel9
        '
        Me.TableLayoutPanel9.ColumnCount = 3
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel9.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel9.Controls.Add(Me.Label18, 0, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.txtCapturePosition, 1, 0)
        Me.TableLayoutPanel9.Controls.Add(Me.Label19, 0, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.txtCapturTime, 1, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.Label43, 2, 1)
        Me.TableLayoutPanel9.Controls.Add(Me.Label71, 2, 0)
        Me.TableLayoutPanel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel9.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel9.Name = "TableLayoutPanel9"
        Me.TableLayoutPanel9.RowCount = 2
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel9.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel9.Size = New System.Drawing.Size(285, 69)
        Me.TableLayoutPanel9.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(20, 8)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(62, 17)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Position:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCapturePosition
        '
        Me.txtCapturePosition.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCapturePosition.Location = New System.Drawing.Point(88, 5)
        Me.txtCapturePosition.Name = "txtCapturePosition"
        Me.txtCapturePosition.Size = New System.Drawing.Size(79, 23)
        Me.txtCapturePosition.TabIndex = 1
        '
        'Label19
        '
        Me.Label19.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(39, 43)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 17)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Time:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtCapturTime
        '
        Me.txtCapturTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtCapturTime.Location = New System.Drawing.Point(88, 40)
        Me.txtCapturTime.Name = "txtCapturTime"
        Me.txtCapturTime.Size = New System.Drawing.Size(79, 23)
        Me.txtCapturTime.TabIndex = 3
        '
        'Label43
        '
        Me.Label43.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(173, 43)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(26, 17)
        Me.Label43.TabIndex = 4
        Me.Label43.Text = "ms"
        '
        'Label71
        '
        Me.Label71.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(173, 8)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(32, 17)
        Me.Label71.TabIndex = 5
        Me.Label71.Text = "deg"
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Panel2)
        Me.GroupBox21.Location = New System.Drawing.Point(518, 123)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(211, 91)
        Me.GroupBox21.TabIndex = 9
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Text = "Enveloping"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chkEnableEnv)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 19)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(205, 69)
        Me.Panel2.TabIndex = 0
        '
        'chkEnableEnv
        '
        Me.chkEnableEnv.AutoSize = True
        Me.chkEnableEnv.Location = New System.Drawing.Point(5, 5)
        Me.chkEnableEnv.Name = "chkEnableEnv"
        Me.chkEnableEnv.Size = New System.Drawing.Size(145, 21)
        Me.chkEnableEnv.TabIndex = 2
        Me.chkEnableEnv.Text = "Enable Enveloping"
        Me.chkEnableEnv.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel11)
        Me.GroupBox2.Location = New System.Drawing.Point(365, 7)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(145, 110)
        Me.GroupBox2.TabIndex = 41
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Decimal Point"
        Me.GroupBox2.UseCompatibleTextRendering = True
        '
        'TableLayoutPanel11
        '
        Me.TableLayoutPanel11.ColumnCount = 2
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.Controls.Add(Me.btnDP3, 1, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.btnDP0, 0, 0)
        Me.TableLayoutPanel11.Controls.Add(Me.btnDP2, 0, 1)
        Me.TableLayoutPanel11.Controls.Add(Me.btnDP1, 1, 0)
        Me.TableLayoutPanel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel11.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel11.Name = "TableLayoutPanel11"
        Me.TableLayoutPanel11.RowCount = 2
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel11.Size = New System.Drawing.Size(139, 88)
        Me.TableLayoutPanel11.TabIndex = 0
        '
        'btnDP3
        '
        Me.btnDP3.AutoSize = True
        Me.btnDP3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnDP3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDP3.Location = New System.Drawing.Point(72, 47)
        Me.btnDP3.Name = "btnDP3"
        Me.btnDP3.Size = New System.Drawing.Size(64, 38)
        Me.btnDP3.TabIndex = 17
        Me.btnDP3.Text = "3"
        Me.btnDP3.UseVisualStyleBackColor = False
        '
        'btnDP0
        '
        Me.btnDP0.AutoSize = True
        Me.btnDP0.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnDP0.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDP0.Location = New System.Drawing.Point(3, 3)
        Me.btnDP0.Name = "btnDP0"
        Me.btnDP0.Size = New System.Drawing.Size(63, 38)
        Me.btnDP0.TabIndex = 14
        Me.btnDP0.Text = "0"
        Me.btnDP0.UseVisualStyleBackColor = False
        '
        'btnDP2
        '
        Me.btnDP2.AutoSize = True
        Me.btnDP2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnDP2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDP2.Location = New System.Drawing.Point(3, 47)
        Me.btnDP2.Name = "btnDP2"
        Me.btnDP2.Size = New System.Drawing.Size(63, 38)
        Me.btnDP2.TabIndex = 16
        Me.btnDP2.Text = "2"
        Me.btnDP2.UseVisualStyleBackColor = False
        '
        'btnDP1
        '
        Me.btnDP1.AutoSize = True
        Me.btnDP1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnDP1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDP1.Location = New System.Drawing.Point(72, 3)
        Me.btnDP1.Name = "btnDP1"
        Me.btnDP1.Size = New System.Drawing.Size(64, 38)
        Me.btnDP1.TabIndex = 15
        Me.btnDP1.Text = "1"
        Me.btnDP1.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel10)
        Me.GroupBox3.Location = New System.Drawing.Point(219, 7)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(140, 110)
        Me.GroupBox3.TabIndex = 40
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Channels"
        '
        'TableLayoutPanel10
        '
        Me.TableLayoutPanel10.ColumnCount = 2
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.Controls.Add(Me.btnChannels8, 1, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.btnChannels2, 0, 0)
        Me.TableLayoutPanel10.Controls.Add(Me.btnChannels6, 0, 1)
        Me.TableLayoutPanel10.Controls.Add(Me.btnChannels4, 1, 0)
        Me.TableLayoutPanel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel10.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel10.Name = "TableLayoutPanel10"
        Me.TableLayoutPanel10.RowCount = 2
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel10.Size = New System.Drawing.Size(134, 88)
        Me.TableLayoutPanel10.TabIndex = 0
        '
        'btnChannels8
        '
        Me.btnChannels8.AutoSize = True
        Me.btnChannels8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnChannels8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnChannels8.Location = New System.Drawing.Point(70, 47)
        Me.btnChannels8.Name = "btnChannels8"
        Me.btnChannels8.Size = New System.Drawing.Size(61, 38)
        Me.btnChannels8.TabIndex = 14
        Me.btnChannels8.Text = "8"
        Me.btnChannels8.UseVisualStyleBackColor = False
        '
        'btnChannels2
        '
        Me.btnChannels2.AutoSize = True
        Me.btnChannels2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnChannels2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnChannels2.Location = New System.Drawing.Point(3, 3)
        Me.btnChannels2.Name = "btnChannels2"
        Me.btnChannels2.Size = New System.Drawing.Size(61, 38)
        Me.btnChannels2.TabIndex = 10
        Me.btnChannels2.Text = "2"
        Me.btnChannels2.UseVisualStyleBackColor = False
        '
        'btnChannels6
        '
        Me.btnChannels6.AutoSize = True
        Me.btnChannels6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnChannels6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnChannels6.Location = New System.Drawing.Point(3, 47)
        Me.btnChannels6.Name = "btnChannels6"
        Me.btnChannels6.Size = New System.Drawing.Size(61, 38)
        Me.btnChannels6.TabIndex = 13
        Me.btnChannels6.Text = "6"
        Me.btnChannels6.UseVisualStyleBackColor = False
        '
        'btnChannels4
        '
        Me.btnChannels4.AutoSize = True
        Me.btnChannels4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnChannels4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnChannels4.Location = New System.Drawing.Point(70, 3)
        Me.btnChannels4.Name = "btnChannels4"
        Me.btnChannels4.Size = New System.Drawing.Size(61, 38)
        Me.btnChannels4.TabIndex = 12
        Me.btnChannels4.Text = "4"
        Me.btnChannels4.UseVisualStyleBackColor = False
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage4.Controls.Add(Me.grpCap_Inner)
        Me.TabPage4.Controls.Add(Me.grpCap_Outer)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(745, 354)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "Capacity"
        '
        'grpCap_Inner
        '
        Me.grpCap_Inner.Controls.Add(Me.TableLayoutPanel14)
        Me.grpCap_Inner.Location = New System.Drawing.Point(210, 7)
        Me.grpCap_Inner.Name = "grpCap_Inner"
        Me.grpCap_Inner.Size = New System.Drawing.Size(196, 197)
        Me.grpCap_Inner.TabIndex = 23
        Me.grpCap_Inner.TabStop = False
        Me.grpCap_Inner.Text = "Inner"
        '
        'TableLayoutPanel14
        '
        Me.TableLayoutPanel14.ColumnCount = 2
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.0!))
        Me.TableLayoutPanel14.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.0!))
        Me.TableLayoutPanel14.Controls.Add(Me.lblCap5, 0, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.txtCap9, 1, 4)
        Me.TableLayoutPanel14.Controls.Add(Me.txtCap5, 1, 0)
        Me.TableLayoutPanel14.Controls.Add(Me.lblCap6, 0, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.txtCap8, 1, 3)
        Me.TableLayoutPanel14.Controls.Add(Me.txtCap7, 1, 2)
        Me.TableLayoutPanel14.Controls.Add(Me.lblCap7, 0, 2)
        Me.TableLayoutPanel14.Controls.Add(Me.txtCap6, 1, 1)
        Me.TableLayoutPanel14.Controls.Add(Me.lblCap8, 0, 3)
    End Sub

End Class
