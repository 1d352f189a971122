Partial Class Configure
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()
        Me.TableLayoutPanel14.Controls.Add(Me.lblCap9, 0, 4)
        Me.TableLayoutPanel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel14.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel14.Name = "TableLayoutPanel14"
        Me.TableLayoutPanel14.RowCount = 5
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel14.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel14.Size = New System.Drawing.Size(190, 175)
        Me.TableLayoutPanel14.TabIndex = 0
        '
        'lblCap5
        '
        Me.lblCap5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap5.AutoSize = True
        Me.lblCap5.Location = New System.Drawing.Point(9, 9)
        Me.lblCap5.Name = "lblCap5"
        Me.lblCap5.Size = New System.Drawing.Size(105, 17)
        Me.lblCap5.TabIndex = 40
        Me.lblCap5.Text = "Channel 5 Cap:"
        Me.lblCap5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCap9
        '
        Me.txtCap9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap9.Location = New System.Drawing.Point(120, 146)
        Me.txtCap9.Name = "txtCap9"
        Me.txtCap9.Size = New System.Drawing.Size(67, 23)
        Me.txtCap9.TabIndex = 49
        '
        'txtCap5
        '
        Me.txtCap5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap5.Location = New System.Drawing.Point(120, 6)
        Me.txtCap5.Name = "txtCap5"
        Me.txtCap5.Size = New System.Drawing.Size(67, 23)
        Me.txtCap5.TabIndex = 41
        '
        'lblCap6
        '
        Me.lblCap6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap6.AutoSize = True
        Me.lblCap6.Location = New System.Drawing.Point(9, 44)
        Me.lblCap6.Name = "lblCap6"
        Me.lblCap6.Size = New System.Drawing.Size(105, 17)
        Me.lblCap6.TabIndex = 42
        Me.lblCap6.Text = "Channel 6 Cap:"
        Me.lblCap6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCap8
        '
        Me.txtCap8.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap8.Location = New System.Drawing.Point(120, 111)
        Me.txtCap8.Name = "txtCap8"
        Me.txtCap8.Size = New System.Drawing.Size(67, 23)
        Me.txtCap8.TabIndex = 47
        '
        'txtCap7
        '
        Me.txtCap7.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap7.Location = New System.Drawing.Point(120, 76)
        Me.txtCap7.Name = "txtCap7"
        Me.txtCap7.Size = New System.Drawing.Size(67, 23)
        Me.txtCap7.TabIndex = 45
        '
        'lblCap7
        '
        Me.lblCap7.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap7.AutoSize = True
        Me.lblCap7.Location = New System.Drawing.Point(9, 79)
        Me.lblCap7.Name = "lblCap7"
        Me.lblCap7.Size = New System.Drawing.Size(105, 17)
        Me.lblCap7.TabIndex = 44
        Me.lblCap7.Text = "Channel 7 Cap:"
        Me.lblCap7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCap6
        '
        Me.txtCap6.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap6.Location = New System.Drawing.Point(120, 41)
        Me.txtCap6.Name = "txtCap6"
        Me.txtCap6.Size = New System.Drawing.Size(67, 23)
        Me.txtCap6.TabIndex = 43
        '
        'lblCap8
        '
        Me.lblCap8.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap8.AutoSize = True
        Me.lblCap8.Location = New System.Drawing.Point(9, 114)
        Me.lblCap8.Name = "lblCap8"
        Me.lblCap8.Size = New System.Drawing.Size(105, 17)
        Me.lblCap8.TabIndex = 46
        Me.lblCap8.Text = "Channel 8 Cap:"
        Me.lblCap8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCap9
        '
        Me.lblCap9.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap9.AutoSize = True
        Me.lblCap9.Location = New System.Drawing.Point(9, 149)
        Me.lblCap9.Name = "lblCap9"
        Me.lblCap9.Size = New System.Drawing.Size(105, 17)
        Me.lblCap9.TabIndex = 48
        Me.lblCap9.Text = "Channel 9 Cap:"
        Me.lblCap9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grpCap_Outer
        '
        Me.grpCap_Outer.Controls.Add(Me.TableLayoutPanel15)
        Me.grpCap_Outer.Location = New System.Drawing.Point(8, 7)
        Me.grpCap_Outer.Name = "grpCap_Outer"
        Me.grpCap_Outer.Size = New System.Drawing.Size(196, 197)
        Me.grpCap_Outer.TabIndex = 22
        Me.grpCap_Outer.TabStop = False
        Me.grpCap_Outer.Text = "Outer"
        '
        'TableLayoutPanel15
        '
        Me.TableLayoutPanel15.ColumnCount = 2
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.0!))
        Me.TableLayoutPanel15.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.0!))
        Me.TableLayoutPanel15.Controls.Add(Me.lblCap0, 0, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.txtCap4, 1, 4)
        Me.TableLayoutPanel15.Controls.Add(Me.txtCap0, 1, 0)
        Me.TableLayoutPanel15.Controls.Add(Me.lblCap1, 0, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.txtCap3, 1, 3)
        Me.TableLayoutPanel15.Controls.Add(Me.txtCap2, 1, 2)
        Me.TableLayoutPanel15.Controls.Add(Me.lblCap2, 0, 2)
        Me.TableLayoutPanel15.Controls.Add(Me.txtCap1, 1, 1)
        Me.TableLayoutPanel15.Controls.Add(Me.lblCap3, 0, 3)
        Me.TableLayoutPanel15.Controls.Add(Me.lblCap4, 0, 4)
        Me.TableLayoutPanel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel15.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel15.Name = "TableLayoutPanel15"
        Me.TableLayoutPanel15.RowCount = 5
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel15.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel15.Size = New System.Drawing.Size(190, 175)
        Me.TableLayoutPanel15.TabIndex = 0
        '
        'lblCap0
        '
        Me.lblCap0.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap0.AutoSize = True
        Me.lblCap0.Location = New System.Drawing.Point(9, 9)
        Me.lblCap0.Name = "lblCap0"
        Me.lblCap0.Size = New System.Drawing.Size(105, 17)
        Me.lblCap0.TabIndex = 4
        Me.lblCap0.Text = "Channel 0 Cap:"
        Me.lblCap0.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCap4
        '
        Me.txtCap4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap4.Location = New System.Drawing.Point(120, 146)
        Me.txtCap4.Name = "txtCap4"
        Me.txtCap4.Size = New System.Drawing.Size(67, 23)
        Me.txtCap4.TabIndex = 29
        '
        'txtCap0
        '
        Me.txtCap0.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap0.Location = New System.Drawing.Point(120, 6)
        Me.txtCap0.Name = "txtCap0"
        Me.txtCap0.Size = New System.Drawing.Size(67, 23)
        Me.txtCap0.TabIndex = 5
        '
        'lblCap1
        '
        Me.lblCap1.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap1.AutoSize = True
        Me.lblCap1.Location = New System.Drawing.Point(9, 44)
        Me.lblCap1.Name = "lblCap1"
        Me.lblCap1.Size = New System.Drawing.Size(105, 17)
        Me.lblCap1.TabIndex = 22
        Me.lblCap1.Text = "Channel 1 Cap:"
        Me.lblCap1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCap3
        '
        Me.txtCap3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap3.Location = New System.Drawing.Point(120, 111)
        Me.txtCap3.Name = "txtCap3"
        Me.txtCap3.Size = New System.Drawing.Size(67, 23)
        Me.txtCap3.TabIndex = 27
        '
        'txtCap2
        '
        Me.txtCap2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap2.Location = New System.Drawing.Point(120, 76)
        Me.txtCap2.Name = "txtCap2"
        Me.txtCap2.Size = New System.Drawing.Size(67, 23)
        Me.txtCap2.TabIndex = 25
        '
        'lblCap2
        '
        Me.lblCap2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap2.AutoSize = True
        Me.lblCap2.Location = New System.Drawing.Point(9, 79)
        Me.lblCap2.Name = "lblCap2"
        Me.lblCap2.Size = New System.Drawing.Size(105, 17)
        Me.lblCap2.TabIndex = 24
        Me.lblCap2.Text = "Channel 2 Cap:"
        Me.lblCap2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtCap1
        '
        Me.txtCap1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.txtCap1.Location = New System.Drawing.Point(120, 41)
        Me.txtCap1.Name = "txtCap1"
        Me.txtCap1.Size = New System.Drawing.Size(67, 23)
        Me.txtCap1.TabIndex = 23
        '
        'lblCap3
        '
        Me.lblCap3.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap3.AutoSize = True
        Me.lblCap3.Location = New System.Drawing.Point(9, 114)
        Me.lblCap3.Name = "lblCap3"
        Me.lblCap3.Size = New System.Drawing.Size(105, 17)
        Me.lblCap3.TabIndex = 26
        Me.lblCap3.Text = "Channel 3 Cap:"
        Me.lblCap3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCap4
        '
        Me.lblCap4.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblCap4.AutoSize = True
        Me.lblCap4.Location = New System.Drawing.Point(9, 149)
        Me.lblCap4.Name = "lblCap4"
        Me.lblCap4.Size = New System.Drawing.Size(105, 17)
        Me.lblCap4.TabIndex = 28
        Me.lblCap4.Text = "Channel 4 Cap:"
        Me.lblCap4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage5.Controls.Add(Me.GroupBox13)
        Me.TabPage5.Controls.Add(Me.GroupBox20)
        Me.TabPage5.Controls.Add(Me.GroupBox18)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage5.Size = New System.Drawing.Size(745, 354)
        Me.TabPage5.TabIndex = 2
        Me.TabPage5.Text = "Trigger"
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.TableLayoutPanel18)
        Me.GroupBox13.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(153, 237)
        Me.GroupBox13.TabIndex = 44
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Trigger Method"
        '
        'TableLayoutPanel18
        '
        Me.TableLayoutPanel18.ColumnCount = 1
        Me.TableLayoutPanel18.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel18.Controls.Add(Me.btnGrayCode, 0, 4)
        Me.TableLayoutPanel18.Controls.Add(Me.btnThreshold, 0, 0)
        Me.TableLayoutPanel18.Controls.Add(Me.btnEncoder, 0, 3)
        Me.TableLayoutPanel18.Controls.Add(Me.btnResolver, 0, 1)
        Me.TableLayoutPanel18.Controls.Add(Me.btnProbe, 0, 2)
        Me.TableLayoutPanel18.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel18.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel18.Name = "TableLayoutPanel18"
        Me.TableLayoutPanel18.RowCount = 5
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel18.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel18.Size = New System.Drawing.Size(147, 215)
        Me.TableLayoutPanel18.TabIndex = 0
        '
        'btnGrayCode
        '
        Me.btnGrayCode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnGrayCode.Location = New System.Drawing.Point(3, 175)
        Me.btnGrayCode.Name = "btnGrayCode"
        Me.btnGrayCode.Size = New System.Drawing.Size(141, 37)
        Me.btnGrayCode.TabIndex = 44
        Me.btnGrayCode.Text = "Gray Code"
        Me.btnGrayCode.UseVisualStyleBackColor = True
        '
        'btnThreshold
        '
        Me.btnThreshold.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnThreshold.Location = New System.Drawing.Point(3, 3)
        Me.btnThreshold.Name = "btnThreshold"
        Me.btnThreshold.Size = New System.Drawing.Size(141, 37)
        Me.btnThreshold.TabIndex = 39
        Me.btnThreshold.Text = "Threshold"
        Me.btnThreshold.UseVisualStyleBackColor = True
        '
        'btnEncoder
        '
        Me.btnEncoder.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnEncoder.Location = New System.Drawing.Point(3, 132)
        Me.btnEncoder.Name = "btnEncoder"
        Me.btnEncoder.Size = New System.Drawing.Size(141, 37)
        Me.btnEncoder.TabIndex = 43
        Me.btnEncoder.Text = "Encoder"
        Me.btnEncoder.UseVisualStyleBackColor = True
        '
        'btnResolver
        '
        Me.btnResolver.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnResolver.Location = New System.Drawing.Point(3, 46)
        Me.btnResolver.Name = "btnResolver"
        Me.btnResolver.Size = New System.Drawing.Size(141, 37)
        Me.btnResolver.TabIndex = 40
        Me.btnResolver.Text = "Resolver"
        Me.btnResolver.UseVisualStyleBackColor = True
        '
        'btnProbe
        '
        Me.btnProbe.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnProbe.Location = New System.Drawing.Point(3, 89)
        Me.btnProbe.Name = "btnProbe"
        Me.btnProbe.Size = New System.Drawing.Size(141, 37)
        Me.btnProbe.TabIndex = 41
        Me.btnProbe.Text = "Probe"
        Me.btnProbe.UseVisualStyleBackColor = True
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.TableLayoutPanel17)
        Me.GroupBox20.Location = New System.Drawing.Point(167, 69)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(246, 128)
        Me.GroupBox20.TabIndex = 42
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "Resolver"
        '
        'TableLayoutPanel17
        '
        Me.TableLayoutPanel17.ColumnCount = 3
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 35.0!))
        Me.TableLayoutPanel17.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel17.Controls.Add(Me.lblTurnsRatio, 0, 2)
        Me.TableLayoutPanel17.Controls.Add(Me.txtOffset, 1, 1)
        Me.TableLayoutPanel17.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.Label7, 0, 1)
        Me.TableLayoutPanel17.Controls.Add(Me.txtAngle, 1, 0)
        Me.TableLayoutPanel17.Controls.Add(Me.txtTurnsRatio, 1, 2)
        Me.TableLayoutPanel17.Controls.Add(Me.Label80, 2, 2)
        Me.TableLayoutPanel17.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel17.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel17.Name = "TableLayoutPanel17"
        Me.TableLayoutPanel17.RowCount = 3
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel17.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel17.Size = New System.Drawing.Size(240, 106)
        Me.TableLayoutPanel17.TabIndex = 0
        '
        'lblTurnsRatio
        '
        Me.lblTurnsRatio.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTurnsRatio.AutoSize = True
        Me.lblTurnsRatio.Location = New System.Drawing.Point(31, 79)
        Me.lblTurnsRatio.Name = "lblTurnsRatio"
        Me.lblTurnsRatio.Size = New System.Drawing.Size(86, 17)
        Me.lblTurnsRatio.TabIndex = 5
        Me.lblTurnsRatio.Text = "Turns Ratio:"
        Me.lblTurnsRatio.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtOffset
        '
        Me.txtOffset.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOffset.Location = New System.Drawing.Point(123, 41)
        Me.txtOffset.Name = "txtOffset"
        Me.txtOffset.Size = New System.Drawing.Size(78, 23)
        Me.txtOffset.TabIndex = 3
        '
        'Label6
        '
        Me.Label6.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(69, 9)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 17)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Angle:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(67, 44)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 17)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Offset:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAngle
        '
        Me.txtAngle.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAngle.Location = New System.Drawing.Point(123, 6)
        Me.txtAngle.Name = "txtAngle"
        Me.txtAngle.ReadOnly = True
        Me.txtAngle.Size = New System.Drawing.Size(78, 23)
        Me.txtAngle.TabIndex = 1
        '
        'txtTurnsRatio
        '
        Me.txtTurnsRatio.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTurnsRatio.Location = New System.Drawing.Point(123, 76)
        Me.txtTurnsRatio.Name = "txtTurnsRatio"
        Me.txtTurnsRatio.Size = New System.Drawing.Size(78, 23)
        Me.txtTurnsRatio.TabIndex = 7
        Me.txtTurnsRatio.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label80
        '
        Me.Label80.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(207, 79)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(24, 17)
        Me.Label80.TabIndex = 8
        Me.Label80.Text = ": 1"
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.TableLayoutPanel16)
        Me.GroupBox18.Location = New System.Drawing.Point(167, 7)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(246, 56)
        Me.GroupBox18.TabIndex = 38
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "Threshold"
        '
        'TableLayoutPanel16
        '
        Me.TableLayoutPanel16.ColumnCount = 2
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 55.0!))
        Me.TableLayoutPanel16.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.0!))
        Me.TableLayoutPanel16.Controls.Add(Me.txtThreshold, 1, 0)
        Me.TableLayoutPanel16.Controls.Add(Me.Label5, 0, 0)
        Me.TableLayoutPanel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel16.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel16.Name = "TableLayoutPanel16"
        Me.TableLayoutPanel16.RowCount = 1
        Me.TableLayoutPanel16.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel16.Size = New System.Drawing.Size(240, 34)
        Me.TableLayoutPanel16.TabIndex = 0
        '
        'txtThreshold
        '
        Me.txtThreshold.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtThreshold.Location = New System.Drawing.Point(135, 5)
        Me.txtThreshold.Name = "txtThreshold"
        Me.txtThreshold.Size = New System.Drawing.Size(102, 23)
        Me.txtThreshold.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(53, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 17)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Threshold:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnChangePass
        '
        Me.btnChangePass.AutoSize = True
        Me.btnChangePass.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnChangePass.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangePass.Location = New System.Drawing.Point(12, 427)
        Me.btnChangePass.Name = "btnChangePass"
        Me.btnChangePass.Size = New System.Drawing.Size(159, 33)
        Me.btnChangePass.TabIndex = 7
        Me.btnChangePass.Text = "Change Password"
        Me.btnChangePass.UseVisualStyleBackColor = False
        '
        'OpenAppDialog
        '
        Me.OpenAppDialog.FileName = "OpenFileDialog1"
        '
        'btnComms
        '
        Me.btnComms.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnComms.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComms.Location = New System.Drawing.Point(342, 481)
        Me.btnComms.Name = "btnComms"
        Me.btnComms.Size = New System.Drawing.Size(105, 57)
        Me.btnComms.TabIndex = 4
        Me.btnComms.Text = "Comms / Network"
        Me.btnComms.UseCompatibleTextRendering = True
        Me.btnComms.UseVisualStyleBackColor = False
        '
        'btnBypass
        '
        Me.btnBypass.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btnBypass.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBypass.Location = New System.Drawing.Point(231, 481)
        Me.btnBypass.Name = "btnBypass"
        Me.btnBypass.Size = New System.Drawing.Size(105, 57)
        Me.btnBypass.TabIndex = 3
        Me.btnBypass.Text = "Alarm Settings"
        Me.btnBypass.UseCompatibleTextRendering = True
        Me.btnBypass.UseVisualStyleBackColor = False
        '
        'grpBypass
        '
        Me.grpBypass.Controls.Add(Me.TBCNTRL_Bypass)
        Me.grpBypass.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBypass.Location = New System.Drawing.Point(12, 1)
        Me.grpBypass.Name = "grpBypass"
        Me.grpBypass.Size = New System.Drawing.Size(769, 475)
        Me.grpBypass.TabIndex = 33
        Me.grpBypass.TabStop = False
        Me.grpBypass.Text = "Alarm Configuration"
        '
        'TBCNTRL_Bypass
        '
        Me.TBCNTRL_Bypass.Controls.Add(Me.TabPage1)
        Me.TBCNTRL_Bypass.Controls.Add(Me.TabPage2)
        Me.TBCNTRL_Bypass.Location = New System.Drawing.Point(11, 22)
        Me.TBCNTRL_Bypass.Name = "TBCNTRL_Bypass"
        Me.TBCNTRL_Bypass.SelectedIndex = 0
        Me.TBCNTRL_Bypass.Size = New System.Drawing.Size(752, 447)
        Me.TBCNTRL_Bypass.TabIndex = 49
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.SystemColors.Control
        Me.TabPage1.Controls.Add(Me.btnRev4_Byp)
        Me.TabPage1.Controls.Add(Me.Label32)
        Me.TabPage1.Controls.Add(Me.btnLowS4_Byp)
        Me.TabPage1.Controls.Add(Me.lblRF)
        Me.TabPage1.Controls.Add(Me.btnHighS4_Byp)
        Me.TabPage1.Controls.Add(Me.lblLF)
        Me.TabPage1.Controls.Add(Me.btnRev3_Byp)
        Me.TabPage1.Controls.Add(Me.lblRR)
        Me.TabPage1.Controls.Add(Me.btnLowS3_Byp)
        Me.TabPage1.Controls.Add(Me.lblTotal)
        Me.TabPage1.Controls.Add(Me.lblLR)
        Me.TabPage1.Controls.Add(Me.btnHighEnv4_Byp)
        Me.TabPage1.Controls.Add(Me.btnRev2_Byp)
        Me.TabPage1.Controls.Add(Me.btnLowS2_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighS3_Byp)
        Me.TabPage1.Controls.Add(Me.btnCCM4_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighS2_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighEnv3_Byp)
        Me.TabPage1.Controls.Add(Me.btnCap4_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighEnv2_Byp)
        Me.TabPage1.Controls.Add(Me.btnCCM3_Byp)
        Me.TabPage1.Controls.Add(Me.btnCap_Stop)
        Me.TabPage1.Controls.Add(Me.btnCCM2_Byp)
        Me.TabPage1.Controls.Add(Me.btnCap3_Byp)
        Me.TabPage1.Controls.Add(Me.btnCCM_Stop)
        Me.TabPage1.Controls.Add(Me.btnCap2_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighS_Stop)
        Me.TabPage1.Controls.Add(Me.btnHighEnv1_Byp)
        Me.TabPage1.Controls.Add(Me.btnRev1_Byp)
        Me.TabPage1.Controls.Add(Me.btnLowS1_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighS1_Byp)
        Me.TabPage1.Controls.Add(Me.btnCCM1_Byp)
        Me.TabPage1.Controls.Add(Me.btnCap1_Byp)
        Me.TabPage1.Controls.Add(Me.btnLowS_Stop)
        Me.TabPage1.Controls.Add(Me.btnReverse_Stop)
        Me.TabPage1.Controls.Add(Me.btnHighEnv_Stop)
        Me.TabPage1.Controls.Add(Me.btnLowEnv_Stop)
        Me.TabPage1.Controls.Add(Me.Label30)
        Me.TabPage1.Controls.Add(Me.btnLowEnv4_Byp)
        Me.TabPage1.Controls.Add(Me.Label25)
        Me.TabPage1.Controls.Add(Me.btnLowEnv3_Byp)
        Me.TabPage1.Controls.Add(Me.Label26)
        Me.TabPage1.Controls.Add(Me.btnLowEnv2_Byp)
        Me.TabPage1.Controls.Add(Me.Label27)
        Me.TabPage1.Controls.Add(Me.btnLowEnv1_Byp)
        Me.TabPage1.Controls.Add(Me.Label28)
        Me.TabPage1.Controls.Add(Me.btnLowEnv0_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighEnv0_Byp)
        Me.TabPage1.Controls.Add(Me.btnRev0_Byp)
        Me.TabPage1.Controls.Add(Me.btnLowS0_Byp)
        Me.TabPage1.Controls.Add(Me.btnHighS0_Byp)
        Me.TabPage1.Controls.Add(Me.btnCCM0_Byp)
        Me.TabPage1.Controls.Add(Me.btnCap0_Byp)
        Me.TabPage1.Controls.Add(Me.Label29)
        Me.TabPage1.Controls.Add(Me.Label31)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(744, 418)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Channel 0-4"
        '
        'btnRev4_Byp
        '
        Me.btnRev4_Byp.AutoEllipsis = True
        Me.btnRev4_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnRev4_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnRev4_Byp.Location = New System.Drawing.Point(548, 264)
        Me.btnRev4_Byp.Name = "btnRev4_Byp"
        Me.btnRev4_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnRev4_Byp.TabIndex = 41
        Me.btnRev4_Byp.Text = "Monitor"
        Me.btnRev4_Byp.UseCompatibleTextRendering = True
        Me.btnRev4_Byp.UseVisualStyleBackColor = False
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(646, 3)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(83, 36)
        Me.Label32.TabIndex = 48
        Me.Label32.Text = "Stop Type"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label32.UseCompatibleTextRendering = True
        '
        'btnLowS4_Byp
        '
        Me.btnLowS4_Byp.AutoEllipsis = True
        Me.btnLowS4_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowS4_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowS4_Byp.Location = New System.Drawing.Point(548, 212)
        Me.btnLowS4_Byp.Name = "btnLowS4_Byp"
        Me.btnLowS4_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS4_Byp.TabIndex = 41
        Me.btnLowS4_Byp.Text = "Monitor"
        Me.btnLowS4_Byp.UseCompatibleTextRendering = True
        Me.btnLowS4_Byp.UseVisualStyleBackColor = False
        '
        'lblRF
        '
        Me.lblRF.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRF.Location = New System.Drawing.Point(543, 5)
        Me.lblRF.Name = "lblRF"
        Me.lblRF.Size = New System.Drawing.Size(83, 36)
        Me.lblRF.TabIndex = 39
        Me.lblRF.Text = "RF"
        Me.lblRF.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblRF.UseCompatibleTextRendering = True
        '
        'btnHighS4_Byp
        '
        Me.btnHighS4_Byp.AutoEllipsis = True
        Me.btnHighS4_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighS4_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighS4_Byp.Location = New System.Drawing.Point(548, 159)
        Me.btnHighS4_Byp.Name = "btnHighS4_Byp"
        Me.btnHighS4_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS4_Byp.TabIndex = 41
        Me.btnHighS4_Byp.Text = "Monitor"
        Me.btnHighS4_Byp.UseCompatibleTextRendering = True
        Me.btnHighS4_Byp.UseVisualStyleBackColor = False
        '
        'lblLF
        '
        Me.lblLF.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLF.Location = New System.Drawing.Point(443, 3)
        Me.lblLF.Name = "lblLF"
        Me.lblLF.Size = New System.Drawing.Size(83, 36)
        Me.lblLF.TabIndex = 38
        Me.lblLF.Text = "LF"
        Me.lblLF.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblLF.UseCompatibleTextRendering = True
        '
        'btnRev3_Byp
        '
        Me.btnRev3_Byp.AutoEllipsis = True
        Me.btnRev3_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnRev3_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnRev3_Byp.Location = New System.Drawing.Point(446, 264)
        Me.btnRev3_Byp.Name = "btnRev3_Byp"
        Me.btnRev3_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnRev3_Byp.TabIndex = 41
        Me.btnRev3_Byp.Text = "Monitor"
        Me.btnRev3_Byp.UseCompatibleTextRendering = True
        Me.btnRev3_Byp.UseVisualStyleBackColor = False
        '
        'lblRR
        '
        Me.lblRR.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRR.Location = New System.Drawing.Point(338, 4)
        Me.lblRR.Name = "lblRR"
        Me.lblRR.Size = New System.Drawing.Size(83, 36)
        Me.lblRR.TabIndex = 37
        Me.lblRR.Text = "RR"
        Me.lblRR.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblRR.UseCompatibleTextRendering = True
        '
        'btnLowS3_Byp
        '
        Me.btnLowS3_Byp.AutoEllipsis = True
        Me.btnLowS3_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowS3_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowS3_Byp.Location = New System.Drawing.Point(446, 212)
        Me.btnLowS3_Byp.Name = "btnLowS3_Byp"
        Me.btnLowS3_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS3_Byp.TabIndex = 41
        Me.btnLowS3_Byp.Text = "Monitor"
        Me.btnLowS3_Byp.UseCompatibleTextRendering = True
        Me.btnLowS3_Byp.UseVisualStyleBackColor = False
        '
        'lblTotal
        '
        Me.lblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTotal.Location = New System.Drawing.Point(137, 3)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(83, 36)
        Me.lblTotal.TabIndex = 35
        Me.lblTotal.Text = "Total"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblTotal.UseCompatibleTextRendering = True
        '
        'lblLR
        '
        Me.lblLR.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLR.Location = New System.Drawing.Point(237, 3)
        Me.lblLR.Name = "lblLR"
        Me.lblLR.Size = New System.Drawing.Size(83, 36)
        Me.lblLR.TabIndex = 36
        Me.lblLR.Text = "LR"
        Me.lblLR.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.lblLR.UseCompatibleTextRendering = True
        '
        'btnHighEnv4_Byp
        '
        Me.btnHighEnv4_Byp.AutoEllipsis = True
        Me.btnHighEnv4_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighEnv4_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv4_Byp.Location = New System.Drawing.Point(548, 315)
        Me.btnHighEnv4_Byp.Name = "btnHighEnv4_Byp"
        Me.btnHighEnv4_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv4_Byp.TabIndex = 41
        Me.btnHighEnv4_Byp.Text = "Monitor"
        Me.btnHighEnv4_Byp.UseCompatibleTextRendering = True
        Me.btnHighEnv4_Byp.UseVisualStyleBackColor = False
        '
        'btnRev2_Byp
        '
        Me.btnRev2_Byp.AutoEllipsis = True
        Me.btnRev2_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnRev2_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnRev2_Byp.Location = New System.Drawing.Point(341, 264)
        Me.btnRev2_Byp.Name = "btnRev2_Byp"
        Me.btnRev2_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnRev2_Byp.TabIndex = 3
        Me.btnRev2_Byp.Text = "Monitor"
        Me.btnRev2_Byp.UseCompatibleTextRendering = True
        Me.btnRev2_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS2_Byp
        '
        Me.btnLowS2_Byp.AutoEllipsis = True
        Me.btnLowS2_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowS2_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowS2_Byp.Location = New System.Drawing.Point(341, 212)
        Me.btnLowS2_Byp.Name = "btnLowS2_Byp"
        Me.btnLowS2_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS2_Byp.TabIndex = 3
        Me.btnLowS2_Byp.Text = "Monitor"
        Me.btnLowS2_Byp.UseCompatibleTextRendering = True
        Me.btnLowS2_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS3_Byp
        '
        Me.btnHighS3_Byp.AutoEllipsis = True
        Me.btnHighS3_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighS3_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighS3_Byp.Location = New System.Drawing.Point(446, 159)
        Me.btnHighS3_Byp.Name = "btnHighS3_Byp"
        Me.btnHighS3_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS3_Byp.TabIndex = 41
        Me.btnHighS3_Byp.Text = "Monitor"
        Me.btnHighS3_Byp.UseCompatibleTextRendering = True
        Me.btnHighS3_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM4_Byp
        '
        Me.btnCCM4_Byp.AutoEllipsis = True
        Me.btnCCM4_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCCM4_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCCM4_Byp.Location = New System.Drawing.Point(548, 107)
        Me.btnCCM4_Byp.Name = "btnCCM4_Byp"
        Me.btnCCM4_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM4_Byp.TabIndex = 41
        Me.btnCCM4_Byp.Text = "Monitor"
        Me.btnCCM4_Byp.UseCompatibleTextRendering = True
        Me.btnCCM4_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS2_Byp
        '
        Me.btnHighS2_Byp.AutoEllipsis = True
        Me.btnHighS2_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighS2_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighS2_Byp.Location = New System.Drawing.Point(341, 159)
        Me.btnHighS2_Byp.Name = "btnHighS2_Byp"
        Me.btnHighS2_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS2_Byp.TabIndex = 3
        Me.btnHighS2_Byp.Text = "Monitor"
        Me.btnHighS2_Byp.UseCompatibleTextRendering = True
        Me.btnHighS2_Byp.UseVisualStyleBackColor = False
        '
        'btnHighEnv3_Byp
        '
        Me.btnHighEnv3_Byp.AutoEllipsis = True
        Me.btnHighEnv3_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighEnv3_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv3_Byp.Location = New System.Drawing.Point(446, 315)
        Me.btnHighEnv3_Byp.Name = "btnHighEnv3_Byp"
        Me.btnHighEnv3_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv3_Byp.TabIndex = 41
        Me.btnHighEnv3_Byp.Text = "Monitor"
        Me.btnHighEnv3_Byp.UseCompatibleTextRendering = True
        Me.btnHighEnv3_Byp.UseVisualStyleBackColor = False
        '
        'btnCap4_Byp
        '
        Me.btnCap4_Byp.AutoEllipsis = True
        Me.btnCap4_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCap4_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCap4_Byp.Location = New System.Drawing.Point(548, 56)
        Me.btnCap4_Byp.Name = "btnCap4_Byp"
        Me.btnCap4_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCap4_Byp.TabIndex = 41
        Me.btnCap4_Byp.Text = "Monitor"
        Me.btnCap4_Byp.UseCompatibleTextRendering = True
        Me.btnCap4_Byp.UseVisualStyleBackColor = False
        '
        'btnHighEnv2_Byp
        '
        Me.btnHighEnv2_Byp.AutoEllipsis = True
        Me.btnHighEnv2_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighEnv2_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv2_Byp.Location = New System.Drawing.Point(341, 315)
        Me.btnHighEnv2_Byp.Name = "btnHighEnv2_Byp"
        Me.btnHighEnv2_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv2_Byp.TabIndex = 3
        Me.btnHighEnv2_Byp.Text = "Monitor"
        Me.btnHighEnv2_Byp.UseCompatibleTextRendering = True
        Me.btnHighEnv2_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM3_Byp
        '
        Me.btnCCM3_Byp.AutoEllipsis = True
        Me.btnCCM3_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCCM3_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCCM3_Byp.Location = New System.Drawing.Point(446, 107)
        Me.btnCCM3_Byp.Name = "btnCCM3_Byp"
        Me.btnCCM3_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM3_Byp.TabIndex = 41
        Me.btnCCM3_Byp.Text = "Monitor"
        Me.btnCCM3_Byp.UseCompatibleTextRendering = True
        Me.btnCCM3_Byp.UseVisualStyleBackColor = False
        '
        'btnCap_Stop
        '
        Me.btnCap_Stop.AutoEllipsis = True
        Me.btnCap_Stop.BackColor = System.Drawing.Color.Yellow
        Me.btnCap_Stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCap_Stop.ForeColor = System.Drawing.Color.Black
        Me.btnCap_Stop.Location = New System.Drawing.Point(650, 56)
        Me.btnCap_Stop.Name = "btnCap_Stop"
        Me.btnCap_Stop.Size = New System.Drawing.Size(78, 35)
        Me.btnCap_Stop.TabIndex = 42
        Me.btnCap_Stop.Text = "Top"
        Me.btnCap_Stop.UseCompatibleTextRendering = True
        Me.btnCap_Stop.UseVisualStyleBackColor = False
        '
        'btnCCM2_Byp
        '
        Me.btnCCM2_Byp.AutoEllipsis = True
        Me.btnCCM2_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCCM2_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCCM2_Byp.Location = New System.Drawing.Point(341, 107)
        Me.btnCCM2_Byp.Name = "btnCCM2_Byp"
        Me.btnCCM2_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM2_Byp.TabIndex = 3
        Me.btnCCM2_Byp.Text = "Monitor"
        Me.btnCCM2_Byp.UseCompatibleTextRendering = True
        Me.btnCCM2_Byp.UseVisualStyleBackColor = False
        '
        'btnCap3_Byp
        '
        Me.btnCap3_Byp.AutoEllipsis = True
        Me.btnCap3_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCap3_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCap3_Byp.Location = New System.Drawing.Point(446, 56)
        Me.btnCap3_Byp.Name = "btnCap3_Byp"
        Me.btnCap3_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCap3_Byp.TabIndex = 41
        Me.btnCap3_Byp.Text = "Monitor"
        Me.btnCap3_Byp.UseCompatibleTextRendering = True
        Me.btnCap3_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM_Stop
        '
        Me.btnCCM_Stop.AutoEllipsis = True
        Me.btnCCM_Stop.BackColor = System.Drawing.Color.Yellow
        Me.btnCCM_Stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCCM_Stop.ForeColor = System.Drawing.Color.Black
        Me.btnCCM_Stop.Location = New System.Drawing.Point(650, 107)
        Me.btnCCM_Stop.Name = "btnCCM_Stop"
        Me.btnCCM_Stop.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM_Stop.TabIndex = 43
        Me.btnCCM_Stop.Text = "Top"
        Me.btnCCM_Stop.UseCompatibleTextRendering = True
        Me.btnCCM_Stop.UseVisualStyleBackColor = False
        '
        'btnCap2_Byp
        '
        Me.btnCap2_Byp.AutoEllipsis = True
        Me.btnCap2_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCap2_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCap2_Byp.Location = New System.Drawing.Point(341, 56)
        Me.btnCap2_Byp.Name = "btnCap2_Byp"
        Me.btnCap2_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCap2_Byp.TabIndex = 3
        Me.btnCap2_Byp.Text = "Monitor"
        Me.btnCap2_Byp.UseCompatibleTextRendering = True
        Me.btnCap2_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS_Stop
        '
        Me.btnHighS_Stop.AutoEllipsis = True
        Me.btnHighS_Stop.BackColor = System.Drawing.Color.Yellow
        Me.btnHighS_Stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHighS_Stop.ForeColor = System.Drawing.Color.Black
        Me.btnHighS_Stop.Location = New System.Drawing.Point(650, 159)
        Me.btnHighS_Stop.Name = "btnHighS_Stop"
        Me.btnHighS_Stop.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS_Stop.TabIndex = 44
        Me.btnHighS_Stop.Text = "Top"
        Me.btnHighS_Stop.UseCompatibleTextRendering = True
        Me.btnHighS_Stop.UseVisualStyleBackColor = False
        '
        'btnHighEnv1_Byp
        '
        Me.btnHighEnv1_Byp.AutoEllipsis = True
        Me.btnHighEnv1_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighEnv1_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighEnv1_Byp.Location = New System.Drawing.Point(240, 315)
        Me.btnHighEnv1_Byp.Name = "btnHighEnv1_Byp"
        Me.btnHighEnv1_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighEnv1_Byp.TabIndex = 2
        Me.btnHighEnv1_Byp.Text = "Monitor"
        Me.btnHighEnv1_Byp.UseCompatibleTextRendering = True
        Me.btnHighEnv1_Byp.UseVisualStyleBackColor = False
        '
        'btnRev1_Byp
        '
        Me.btnRev1_Byp.AutoEllipsis = True
        Me.btnRev1_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnRev1_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnRev1_Byp.Location = New System.Drawing.Point(240, 264)
        Me.btnRev1_Byp.Name = "btnRev1_Byp"
        Me.btnRev1_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnRev1_Byp.TabIndex = 2
        Me.btnRev1_Byp.Text = "Monitor"
        Me.btnRev1_Byp.UseCompatibleTextRendering = True
        Me.btnRev1_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS1_Byp
        '
        Me.btnLowS1_Byp.AutoEllipsis = True
        Me.btnLowS1_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnLowS1_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnLowS1_Byp.Location = New System.Drawing.Point(240, 212)
        Me.btnLowS1_Byp.Name = "btnLowS1_Byp"
        Me.btnLowS1_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS1_Byp.TabIndex = 2
        Me.btnLowS1_Byp.Text = "Monitor"
        Me.btnLowS1_Byp.UseCompatibleTextRendering = True
        Me.btnLowS1_Byp.UseVisualStyleBackColor = False
        '
        'btnHighS1_Byp
        '
        Me.btnHighS1_Byp.AutoEllipsis = True
        Me.btnHighS1_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnHighS1_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnHighS1_Byp.Location = New System.Drawing.Point(240, 159)
        Me.btnHighS1_Byp.Name = "btnHighS1_Byp"
        Me.btnHighS1_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnHighS1_Byp.TabIndex = 2
        Me.btnHighS1_Byp.Text = "Monitor"
        Me.btnHighS1_Byp.UseCompatibleTextRendering = True
        Me.btnHighS1_Byp.UseVisualStyleBackColor = False
        '
        'btnCCM1_Byp
        '
        Me.btnCCM1_Byp.AutoEllipsis = True
        Me.btnCCM1_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCCM1_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCCM1_Byp.Location = New System.Drawing.Point(240, 107)
        Me.btnCCM1_Byp.Name = "btnCCM1_Byp"
        Me.btnCCM1_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCCM1_Byp.TabIndex = 2
        Me.btnCCM1_Byp.Text = "Monitor"
        Me.btnCCM1_Byp.UseCompatibleTextRendering = True
        Me.btnCCM1_Byp.UseVisualStyleBackColor = False
        '
        'btnCap1_Byp
        '
        Me.btnCap1_Byp.AutoEllipsis = True
        Me.btnCap1_Byp.BackColor = System.Drawing.Color.Lime
        Me.btnCap1_Byp.ForeColor = System.Drawing.Color.Black
        Me.btnCap1_Byp.Location = New System.Drawing.Point(240, 56)
        Me.btnCap1_Byp.Name = "btnCap1_Byp"
        Me.btnCap1_Byp.Size = New System.Drawing.Size(78, 35)
        Me.btnCap1_Byp.TabIndex = 2
        Me.btnCap1_Byp.Text = "Monitor"
        Me.btnCap1_Byp.UseCompatibleTextRendering = True
        Me.btnCap1_Byp.UseVisualStyleBackColor = False
        '
        'btnLowS_Stop
        '
        Me.btnLowS_Stop.AutoEllipsis = True
        Me.btnLowS_Stop.BackColor = System.Drawing.Color.Yellow
        Me.btnLowS_Stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLowS_Stop.ForeColor = System.Drawing.Color.Black
        Me.btnLowS_Stop.Location = New System.Drawing.Point(650, 212)
        Me.btnLowS_Stop.Name = "btnLowS_Stop"
        Me.btnLowS_Stop.Size = New System.Drawing.Size(78, 35)
        Me.btnLowS_Stop.TabIndex = 45
        Me.btnLowS_Stop.Text = "Top"
        Me.btnLowS_Stop.UseCompatibleTextRendering = True
        Me.btnLowS_Stop.UseVisualStyleBackColor = False
        '
        'btnReverse_Stop
        '
        Me.btnReverse_Stop.AutoEllipsis = True
        Me.btnReverse_Stop.BackColor = System.Drawing.Color.Yellow
        Me.btnReverse_Stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReverse_Stop.ForeColor = System.Drawing.Color.Black
        Me.btnReverse_Stop.Location = New System.Drawing.Point(650, 264)
        Me.btnReverse_Stop.Name = "btnReverse_Stop"
        Me.btnReverse_Stop.Size = New System.Drawing.Size(78, 35)
        Me.btnReverse_Stop.TabIndex = 46
        Me.btnReverse_Stop.Text = "Top"
        Me.btnReverse_Stop.UseCompatibleTextRendering = True
        Me.btnReverse_Stop.UseVisualStyleBackColor = False
        '
        'btnHighEnv_Stop
        '
        Me.btnHighEnv_Stop.AutoEllipsis = True
        Me.btnHighEnv_Stop.BackColor = System.Drawing.Color.Yellow
    End Sub

End Class
