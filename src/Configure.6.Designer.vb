Partial Class Configure
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        '
        'txtSlimIP_Oct3
        '
        Me.txtSlimIP_Oct3.MaxLength = 3
        Me.txtSlimIP_Oct3.Name = "txtSlimIP_Oct3"
        Me.txtSlimIP_Oct3.Size = New System.Drawing.Size(49, 23)
        Me.txtSlimIP_Oct3.TabIndex = 33
        Me.txtSlimIP_Oct3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSlimIP_Oct2
        '
        Me.txtSlimIP_Oct2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSlimIP_Oct2.Location = New System.Drawing.Point(175, 6)
        Me.txtSlimIP_Oct2.MaxLength = 3
        Me.txtSlimIP_Oct2.Name = "txtSlimIP_Oct2"
        Me.txtSlimIP_Oct2.Size = New System.Drawing.Size(49, 23)
        Me.txtSlimIP_Oct2.TabIndex = 32
        Me.txtSlimIP_Oct2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkPromptForEnet
        '
        Me.chkPromptForEnet.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkPromptForEnet.AutoSize = True
        Me.TableLayoutPanel23.SetColumnSpan(Me.chkPromptForEnet, 8)
        Me.chkPromptForEnet.Location = New System.Drawing.Point(3, 226)
        Me.chkPromptForEnet.Name = "chkPromptForEnet"
        Me.chkPromptForEnet.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.chkPromptForEnet.Size = New System.Drawing.Size(293, 21)
        Me.chkPromptForEnet.TabIndex = 27
        Me.chkPromptForEnet.Text = "Prompt for connection settings at startup"
        Me.chkPromptForEnet.UseVisualStyleBackColor = True
        '
        'Label37
        '
        Me.Label37.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(23, 9)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(80, 17)
        Me.Label37.TabIndex = 9
        Me.Label37.Text = "IP Address:"
        '
        'btnTCPupdate
        '
        Me.btnTCPupdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTCPupdate.AutoSize = True
        Me.TableLayoutPanel23.SetColumnSpan(Me.btnTCPupdate, 3)
        Me.btnTCPupdate.Location = New System.Drawing.Point(241, 111)
        Me.btnTCPupdate.Name = "btnTCPupdate"
        Me.btnTCPupdate.Size = New System.Drawing.Size(115, 30)
        Me.btnTCPupdate.TabIndex = 5
        Me.btnTCPupdate.Text = "Update"
        Me.btnTCPupdate.UseVisualStyleBackColor = True
        '
        'txtTCPport
        '
        Me.txtTCPport.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel23.SetColumnSpan(Me.txtTCPport, 3)
        Me.txtTCPport.Location = New System.Drawing.Point(109, 114)
        Me.txtTCPport.Name = "txtTCPport"
        Me.txtTCPport.Size = New System.Drawing.Size(115, 23)
        Me.txtTCPport.TabIndex = 4
        '
        'Label44
        '
        Me.Label44.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(34, 117)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(69, 17)
        Me.Label44.TabIndex = 11
        Me.Label44.Text = "TCP Port:"
        '
        'Label45
        '
        Me.Label45.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(9, 45)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(94, 17)
        Me.Label45.TabIndex = 16
        Me.Label45.Text = "Subnet Mask:"
        '
        'btnTCPconnect
        '
        Me.btnTCPconnect.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTCPconnect.AutoSize = True
        Me.TableLayoutPanel23.SetColumnSpan(Me.btnTCPconnect, 3)
        Me.btnTCPconnect.Location = New System.Drawing.Point(241, 147)
        Me.btnTCPconnect.Name = "btnTCPconnect"
        Me.btnTCPconnect.Size = New System.Drawing.Size(115, 30)
        Me.btnTCPconnect.TabIndex = 6
        Me.btnTCPconnect.Text = "Connect"
        Me.btnTCPconnect.UseVisualStyleBackColor = True
        '
        'lblTCP_Status
        '
        Me.lblTCP_Status.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTCP_Status.AutoSize = True
        Me.TableLayoutPanel23.SetColumnSpan(Me.lblTCP_Status, 3)
        Me.lblTCP_Status.Location = New System.Drawing.Point(109, 153)
        Me.lblTCP_Status.Name = "lblTCP_Status"
        Me.lblTCP_Status.Size = New System.Drawing.Size(76, 17)
        Me.lblTCP_Status.TabIndex = 14
        Me.lblTCP_Status.Text = "Connected"
        '
        'Label53
        '
        Me.Label53.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(51, 153)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(52, 17)
        Me.Label53.TabIndex = 18
        Me.Label53.Text = "Status:"
        '
        'btnFindAddrTCP
        '
        Me.btnFindAddrTCP.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindAddrTCP.AutoSize = True
        Me.TableLayoutPanel23.SetColumnSpan(Me.btnFindAddrTCP, 3)
        Me.btnFindAddrTCP.Location = New System.Drawing.Point(241, 183)
        Me.btnFindAddrTCP.Name = "btnFindAddrTCP"
        Me.btnFindAddrTCP.Size = New System.Drawing.Size(115, 30)
        Me.btnFindAddrTCP.TabIndex = 7
        Me.btnFindAddrTCP.Text = "Find Slim"
        Me.btnFindAddrTCP.UseVisualStyleBackColor = True
        '
        'lblFindStatus
        '
        Me.lblFindStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFindStatus.AutoSize = True
        Me.TableLayoutPanel23.SetColumnSpan(Me.lblFindStatus, 3)
        Me.lblFindStatus.Location = New System.Drawing.Point(109, 189)
        Me.lblFindStatus.Name = "lblFindStatus"
        Me.lblFindStatus.Size = New System.Drawing.Size(84, 17)
        Me.lblFindStatus.TabIndex = 20
        Me.lblFindStatus.Text = "Searching..."
        Me.lblFindStatus.Visible = False
        '
        'Label79
        '
        Me.Label79.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(36, 81)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(67, 17)
        Me.Label79.TabIndex = 24
        Me.Label79.Text = "Gateway:"
        '
        'Label25
        '
        Me.Label25.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(161, 6)
        Me.Label25.Margin = New System.Windows.Forms.Padding(0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(11, 24)
        Me.Label25.TabIndex = 28
        Me.Label25.Text = "."
        '
        'Label27
        '
        Me.Label27.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(227, 6)
        Me.Label27.Margin = New System.Windows.Forms.Padding(0)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(11, 24)
        Me.Label27.TabIndex = 29
        Me.Label27.Text = "."
        '
        'Label28
        '
        Me.Label28.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(293, 6)
        Me.Label28.Margin = New System.Windows.Forms.Padding(0)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(11, 24)
        Me.Label28.TabIndex = 30
        Me.Label28.Text = "."
        '
        'txtSlimIP_Oct1
        '
        Me.txtSlimIP_Oct1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSlimIP_Oct1.Location = New System.Drawing.Point(109, 6)
        Me.txtSlimIP_Oct1.MaxLength = 3
        Me.txtSlimIP_Oct1.Name = "txtSlimIP_Oct1"
        Me.txtSlimIP_Oct1.Size = New System.Drawing.Size(49, 23)
        Me.txtSlimIP_Oct1.TabIndex = 31
        Me.txtSlimIP_Oct1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtSubMsk_Oct1
        '
        Me.txtSubMsk_Oct1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubMsk_Oct1.Location = New System.Drawing.Point(109, 42)
        Me.txtSubMsk_Oct1.MaxLength = 3
        Me.txtSubMsk_Oct1.Name = "txtSubMsk_Oct1"
        Me.txtSubMsk_Oct1.Size = New System.Drawing.Size(49, 23)
        Me.txtSubMsk_Oct1.TabIndex = 35
        Me.txtSubMsk_Oct1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label30
        '
        Me.Label30.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(161, 42)
        Me.Label30.Margin = New System.Windows.Forms.Padding(0)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(11, 24)
        Me.Label30.TabIndex = 36
        Me.Label30.Text = "."
        '
        'txtSubMsk_Oct2
        '
        Me.txtSubMsk_Oct2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubMsk_Oct2.Location = New System.Drawing.Point(175, 42)
        Me.txtSubMsk_Oct2.MaxLength = 3
        Me.txtSubMsk_Oct2.Name = "txtSubMsk_Oct2"
        Me.txtSubMsk_Oct2.Size = New System.Drawing.Size(49, 23)
        Me.txtSubMsk_Oct2.TabIndex = 37
        Me.txtSubMsk_Oct2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label46
        '
        Me.Label46.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(227, 42)
        Me.Label46.Margin = New System.Windows.Forms.Padding(0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(11, 24)
        Me.Label46.TabIndex = 38
        Me.Label46.Text = "."
        '
        'txtSubMsk_Oct3
        '
        Me.txtSubMsk_Oct3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubMsk_Oct3.Location = New System.Drawing.Point(241, 42)
        Me.txtSubMsk_Oct3.MaxLength = 3
        Me.txtSubMsk_Oct3.Name = "txtSubMsk_Oct3"
        Me.txtSubMsk_Oct3.Size = New System.Drawing.Size(49, 23)
        Me.txtSubMsk_Oct3.TabIndex = 39
        Me.txtSubMsk_Oct3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label47
        '
        Me.Label47.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label47.AutoSize = True
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(293, 42)
        Me.Label47.Margin = New System.Windows.Forms.Padding(0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(11, 24)
        Me.Label47.TabIndex = 40
        Me.Label47.Text = "."
        '
        'txtSubMsk_Oct4
        '
        Me.txtSubMsk_Oct4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSubMsk_Oct4.Location = New System.Drawing.Point(307, 42)
        Me.txtSubMsk_Oct4.MaxLength = 3
        Me.txtSubMsk_Oct4.Name = "txtSubMsk_Oct4"
        Me.txtSubMsk_Oct4.Size = New System.Drawing.Size(49, 23)
        Me.txtSubMsk_Oct4.TabIndex = 41
        Me.txtSubMsk_Oct4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGateway_Oct1
        '
        Me.txtGateway_Oct1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGateway_Oct1.Location = New System.Drawing.Point(109, 78)
        Me.txtGateway_Oct1.MaxLength = 3
        Me.txtGateway_Oct1.Name = "txtGateway_Oct1"
        Me.txtGateway_Oct1.Size = New System.Drawing.Size(49, 23)
        Me.txtGateway_Oct1.TabIndex = 42
        Me.txtGateway_Oct1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label48
        '
        Me.Label48.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label48.AutoSize = True
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(161, 78)
        Me.Label48.Margin = New System.Windows.Forms.Padding(0)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(11, 24)
        Me.Label48.TabIndex = 43
        Me.Label48.Text = "."
        '
        'txtGateway_Oct2
        '
        Me.txtGateway_Oct2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGateway_Oct2.Location = New System.Drawing.Point(175, 78)
        Me.txtGateway_Oct2.MaxLength = 3
        Me.txtGateway_Oct2.Name = "txtGateway_Oct2"
        Me.txtGateway_Oct2.Size = New System.Drawing.Size(49, 23)
        Me.txtGateway_Oct2.TabIndex = 44
        Me.txtGateway_Oct2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label49
        '
        Me.Label49.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(227, 78)
        Me.Label49.Margin = New System.Windows.Forms.Padding(0)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(11, 24)
        Me.Label49.TabIndex = 45
        Me.Label49.Text = "."
        '
        'txtGateway_Oct3
        '
        Me.txtGateway_Oct3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGateway_Oct3.Location = New System.Drawing.Point(241, 78)
        Me.txtGateway_Oct3.MaxLength = 3
        Me.txtGateway_Oct3.Name = "txtGateway_Oct3"
        Me.txtGateway_Oct3.Size = New System.Drawing.Size(49, 23)
        Me.txtGateway_Oct3.TabIndex = 46
        Me.txtGateway_Oct3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label50
        '
        Me.Label50.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(293, 78)
        Me.Label50.Margin = New System.Windows.Forms.Padding(0)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(11, 24)
        Me.Label50.TabIndex = 47
        Me.Label50.Text = "."
        '
        'txtGateway_Oct4
        '
        Me.txtGateway_Oct4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGateway_Oct4.Location = New System.Drawing.Point(307, 78)
        Me.txtGateway_Oct4.MaxLength = 3
        Me.txtGateway_Oct4.Name = "txtGateway_Oct4"
        Me.txtGateway_Oct4.Size = New System.Drawing.Size(49, 23)
        Me.txtGateway_Oct4.TabIndex = 48
        Me.txtGateway_Oct4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRemoteIPAddr
        '
        Me.txtRemoteIPAddr.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRemoteIPAddr.Location = New System.Drawing.Point(362, 114)
        Me.txtRemoteIPAddr.Name = "txtRemoteIPAddr"
        Me.txtRemoteIPAddr.Size = New System.Drawing.Size(30, 23)
        Me.txtRemoteIPAddr.TabIndex = 2
        Me.txtRemoteIPAddr.Visible = False
        '
        'txtRemoteSubnet
        '
        Me.txtRemoteSubnet.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRemoteSubnet.Location = New System.Drawing.Point(362, 150)
        Me.txtRemoteSubnet.Name = "txtRemoteSubnet"
        Me.txtRemoteSubnet.Size = New System.Drawing.Size(30, 23)
        Me.txtRemoteSubnet.TabIndex = 3
        Me.txtRemoteSubnet.Visible = False
        '
        'txtGatewayAddr
        '
        Me.txtGatewayAddr.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGatewayAddr.Location = New System.Drawing.Point(362, 186)
        Me.txtGatewayAddr.Name = "txtGatewayAddr"
        Me.txtGatewayAddr.Size = New System.Drawing.Size(30, 23)
        Me.txtGatewayAddr.TabIndex = 25
        Me.txtGatewayAddr.Visible = False
        '
        'btnRemoteIPAddr
        '
        Me.btnRemoteIPAddr.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoteIPAddr.AutoSize = True
        Me.btnRemoteIPAddr.Location = New System.Drawing.Point(362, 4)
        Me.btnRemoteIPAddr.Name = "btnRemoteIPAddr"
        Me.btnRemoteIPAddr.Size = New System.Drawing.Size(30, 27)
        Me.btnRemoteIPAddr.TabIndex = 49
        Me.btnRemoteIPAddr.Text = "..."
        Me.btnRemoteIPAddr.UseVisualStyleBackColor = True
        '
        'tabCommSerial
        '
        Me.tabCommSerial.BackColor = System.Drawing.Color.LightSlateGray
        Me.tabCommSerial.Controls.Add(Me.gbComportSettings)
        Me.tabCommSerial.Controls.Add(Me.gbBaudSettings)
        Me.tabCommSerial.Location = New System.Drawing.Point(4, 25)
        Me.tabCommSerial.Name = "tabCommSerial"
        Me.tabCommSerial.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCommSerial.Size = New System.Drawing.Size(737, 405)
        Me.tabCommSerial.TabIndex = 2
        Me.tabCommSerial.Text = "Serial"
        '
        'gbComportSettings
        '
        Me.gbComportSettings.Controls.Add(Me.GroupBox38)
        Me.gbComportSettings.Location = New System.Drawing.Point(10, 15)
        Me.gbComportSettings.Name = "gbComportSettings"
        Me.gbComportSettings.Size = New System.Drawing.Size(300, 376)
        Me.gbComportSettings.TabIndex = 1
        Me.gbComportSettings.TabStop = False
        Me.gbComportSettings.Text = "Slim Comport Settings"
        '
        'GroupBox38
        '
        Me.GroupBox38.AutoSize = True
        Me.GroupBox38.Controls.Add(Me.TableLayoutPanel24)
        Me.GroupBox38.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox38.Location = New System.Drawing.Point(3, 19)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(294, 354)
        Me.GroupBox38.TabIndex = 23
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "Available Communication Ports"
        '
        'TableLayoutPanel24
        '
        Me.TableLayoutPanel24.ColumnCount = 3
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 80.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel24.Controls.Add(Me.ProgressBarSearch, 1, 6)
        Me.TableLayoutPanel24.Controls.Add(Me.Label9, 1, 3)
        Me.TableLayoutPanel24.Controls.Add(Me.Comstartbutton, 1, 2)
        Me.TableLayoutPanel24.Controls.Add(Me.Button1, 1, 1)
        Me.TableLayoutPanel24.Controls.Add(Me.ListBox1, 1, 8)
        Me.TableLayoutPanel24.Controls.Add(Me.Label8, 1, 7)
        Me.TableLayoutPanel24.Controls.Add(Me.Label13, 1, 5)
        Me.TableLayoutPanel24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel24.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel24.Name = "TableLayoutPanel24"
        Me.TableLayoutPanel24.RowCount = 10
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel24.Size = New System.Drawing.Size(288, 332)
        Me.TableLayoutPanel24.TabIndex = 0
        '
        'ProgressBarSearch
        '
        Me.ProgressBarSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBarSearch.Location = New System.Drawing.Point(31, 203)
        Me.ProgressBarSearch.Maximum = 32
        Me.ProgressBarSearch.Name = "ProgressBarSearch"
        Me.ProgressBarSearch.Size = New System.Drawing.Size(224, 23)
        Me.ProgressBarSearch.Step = 1
        Me.ProgressBarSearch.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBarSearch.TabIndex = 3
        Me.ProgressBarSearch.Visible = False
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(31, 114)
        Me.Label9.Name = "Label9"
        Me.TableLayoutPanel24.SetRowSpan(Me.Label9, 2)
        Me.Label9.Size = New System.Drawing.Size(214, 35)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Communication Must Be Stopped To Change Ports"
        Me.Label9.UseCompatibleTextRendering = True
        '
        'Comstartbutton
        '
        Me.Comstartbutton.AutoSize = True
        Me.Comstartbutton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Comstartbutton.Location = New System.Drawing.Point(28, 66)
        Me.Comstartbutton.Margin = New System.Windows.Forms.Padding(0)
        Me.Comstartbutton.Name = "Comstartbutton"
        Me.Comstartbutton.Size = New System.Drawing.Size(230, 33)
        Me.Comstartbutton.TabIndex = 3
        Me.Comstartbutton.Text = "Button1"
        Me.Comstartbutton.UseCompatibleTextRendering = True
        Me.Comstartbutton.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.Location = New System.Drawing.Point(28, 33)
        Me.Button1.Margin = New System.Windows.Forms.Padding(0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(230, 33)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Find Slim"
        Me.Button1.UseCompatibleTextRendering = True
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(31, 267)
        Me.ListBox1.Name = "ListBox1"
        Me.TableLayoutPanel24.SetRowSpan(Me.ListBox1, 2)
        Me.ListBox1.Size = New System.Drawing.Size(224, 62)
        Me.ListBox1.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(77, 244)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 20)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Available Com Ports"
        Me.Label8.UseCompatibleTextRendering = True
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(31, 173)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(213, 17)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Checking For Slim At Baud Rate:"
        Me.Label13.Visible = False
        '
        'gbBaudSettings
        '
        Me.gbBaudSettings.Controls.Add(Me.TableLayoutPanel31)
        Me.gbBaudSettings.Location = New System.Drawing.Point(316, 15)
        Me.gbBaudSettings.Name = "gbBaudSettings"
        Me.gbBaudSettings.Size = New System.Drawing.Size(414, 280)
        Me.gbBaudSettings.TabIndex = 2
        Me.gbBaudSettings.TabStop = False
        Me.gbBaudSettings.Text = "Baud Settings"
        '
        'TableLayoutPanel31
        '
        Me.TableLayoutPanel31.ColumnCount = 3
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel31.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel31.Controls.Add(Me.gbSerialPort3, 2, 0)
        Me.TableLayoutPanel31.Controls.Add(Me.gbSerialPort2, 1, 0)
        Me.TableLayoutPanel31.Controls.Add(Me.gbSerialPort1, 0, 0)
        Me.TableLayoutPanel31.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel31.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel31.Name = "TableLayoutPanel31"
        Me.TableLayoutPanel31.RowCount = 1
        Me.TableLayoutPanel31.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel31.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 258.0!))
        Me.TableLayoutPanel31.Size = New System.Drawing.Size(408, 258)
        Me.TableLayoutPanel31.TabIndex = 12
        '
        'gbSerialPort3
        '
        Me.gbSerialPort3.AutoSize = True
        Me.gbSerialPort3.Controls.Add(Me.TableLayoutPanel33)
        Me.gbSerialPort3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSerialPort3.Location = New System.Drawing.Point(275, 3)
        Me.gbSerialPort3.Name = "gbSerialPort3"
        Me.gbSerialPort3.Size = New System.Drawing.Size(130, 252)
        Me.gbSerialPort3.TabIndex = 13
        Me.gbSerialPort3.TabStop = False
        Me.gbSerialPort3.Text = "Port #3"
        '
        'TableLayoutPanel33
        '
        Me.TableLayoutPanel33.ColumnCount = 1
        Me.TableLayoutPanel33.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel33.Controls.Add(Me.Port338400, 0, 0)
        Me.TableLayoutPanel33.Controls.Add(Me.Port57600, 0, 1)
        Me.TableLayoutPanel33.Controls.Add(Me.Port3115, 0, 2)
        Me.TableLayoutPanel33.Controls.Add(Me.Port3230, 0, 3)
        Me.TableLayoutPanel33.Controls.Add(Me.Port3460, 0, 4)
        Me.TableLayoutPanel33.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel33.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel33.Name = "TableLayoutPanel33"
        Me.TableLayoutPanel33.RowCount = 6
        Me.TableLayoutPanel33.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel33.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel33.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel33.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel33.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel33.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel33.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel33.Size = New System.Drawing.Size(124, 230)
        Me.TableLayoutPanel33.TabIndex = 0
        '
        'Port338400
        '
        Me.Port338400.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Port338400.AutoSize = True
        Me.Port338400.Location = New System.Drawing.Point(8, 8)
        Me.Port338400.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Port338400.Name = "Port338400"
        Me.Port338400.Size = New System.Drawing.Size(66, 21)
        Me.Port338400.TabIndex = 6
        Me.Port338400.TabStop = True
        Me.Port338400.Text = "38400"
        Me.Port338400.UseVisualStyleBackColor = True
        '
        'Port57600
        '
        Me.Port57600.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Port57600.AutoSize = True
        Me.Port57600.Location = New System.Drawing.Point(8, 46)
        Me.Port57600.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Port57600.Name = "Port57600"
        Me.Port57600.Size = New System.Drawing.Size(66, 21)
        Me.Port57600.TabIndex = 7
        Me.Port57600.TabStop = True
        Me.Port57600.Text = "57600"
        Me.Port57600.UseVisualStyleBackColor = True
        '
        'Port3115
        '
        Me.Port3115.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Port3115.AutoSize = True
        Me.Port3115.Location = New System.Drawing.Point(8, 84)
        Me.Port3115.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Port3115.Name = "Port3115"
        Me.Port3115.Size = New System.Drawing.Size(74, 21)
        Me.Port3115.TabIndex = 9
        Me.Port3115.TabStop = True
        Me.Port3115.Text = "115200"
        Me.Port3115.UseVisualStyleBackColor = True
        '
        'Port3230
        '
        Me.Port3230.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Port3230.AutoSize = True
        Me.Port3230.Location = New System.Drawing.Point(8, 122)
        Me.Port3230.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Port3230.Name = "Port3230"
        Me.Port3230.Size = New System.Drawing.Size(74, 21)
        Me.Port3230.TabIndex = 10
        Me.Port3230.TabStop = True
        Me.Port3230.Text = "230400"
        Me.Port3230.UseVisualStyleBackColor = True
        '
        'Port3460
        '
        Me.Port3460.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Port3460.AutoSize = True
        Me.Port3460.Location = New System.Drawing.Point(8, 160)
        Me.Port3460.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Port3460.Name = "Port3460"
        Me.Port3460.Size = New System.Drawing.Size(74, 21)
        Me.Port3460.TabIndex = 11
        Me.Port3460.TabStop = True
        Me.Port3460.Text = "460800"
        Me.Port3460.UseVisualStyleBackColor = True
        '
        'gbSerialPort2
        '
        Me.gbSerialPort2.AutoSize = True
        Me.gbSerialPort2.Controls.Add(Me.TableLayoutPanel32)
        Me.gbSerialPort2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSerialPort2.Location = New System.Drawing.Point(139, 3)
        Me.gbSerialPort2.Name = "gbSerialPort2"
        Me.gbSerialPort2.Size = New System.Drawing.Size(130, 252)
        Me.gbSerialPort2.TabIndex = 12
        Me.gbSerialPort2.TabStop = False
        Me.gbSerialPort2.Text = "Port #2"
        '
        'TableLayoutPanel32
        '
        Me.TableLayoutPanel32.ColumnCount = 1
        Me.TableLayoutPanel32.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel32.Controls.Add(Me.Port29600, 0, 0)
        Me.TableLayoutPanel32.Controls.Add(Me.Port238400, 0, 1)
        Me.TableLayoutPanel32.Controls.Add(Me.Port276800, 0, 2)
        Me.TableLayoutPanel32.Controls.Add(Me.Port2115, 0, 3)
        Me.TableLayoutPanel32.Controls.Add(Me.Port2230, 0, 4)
        Me.TableLayoutPanel32.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel32.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel32.Name = "TableLayoutPanel32"
        Me.TableLayoutPanel32.RowCount = 6
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel32.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel32.Size = New System.Drawing.Size(124, 230)
        Me.TableLayoutPanel32.TabIndex = 0
        '
        'Port29600
        '
        Me.Port29600.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Port29600.AutoSize = True
        Me.Port29600.Location = New System.Drawing.Point(8, 8)
        Me.Port29600.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Port29600.Name = "Port29600"
        Me.Port29600.Size = New System.Drawing.Size(58, 21)
        Me.Port29600.TabIndex = 6
        Me.Port29600.TabStop = True
        Me.Port29600.Text = "9600"
        Me.Port29600.UseVisualStyleBackColor = True
        '
        'Port238400
        '
        Me.Port238400.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Port238400.AutoSize = True
        Me.Port238400.Location = New System.Drawing.Point(8, 46)
        Me.Port238400.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Port238400.Name = "Port238400"
        Me.Port238400.Size = New System.Drawing.Size(66, 21)
        Me.Port238400.TabIndex = 7
        Me.Port238400.TabStop = True
        Me.Port238400.Text = "38400"
        Me.Port238400.UseVisualStyleBackColor = True
        '
        'Port276800
        '
        Me.Port276800.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Port276800.AutoSize = True
        Me.Port276800.Location = New System.Drawing.Point(8, 84)
        Me.Port276800.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Port276800.Name = "Port276800"
        Me.Port276800.Size = New System.Drawing.Size(66, 21)
        Me.Port276800.TabIndex = 11
        Me.Port276800.TabStop = True
        Me.Port276800.Text = "76800"
        Me.Port276800.UseVisualStyleBackColor = True
        '
        'Port2115
        '
        Me.Port2115.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Port2115.AutoSize = True
        Me.Port2115.Location = New System.Drawing.Point(8, 122)
        Me.Port2115.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Port2115.Name = "Port2115"
        Me.Port2115.Size = New System.Drawing.Size(74, 21)
        Me.Port2115.TabIndex = 12
        Me.Port2115.TabStop = True
        Me.Port2115.Text = "115200"
        Me.Port2115.UseVisualStyleBackColor = True
        '
        'Port2230
        '
        Me.Port2230.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Port2230.AutoSize = True
        Me.Port2230.Location = New System.Drawing.Point(8, 160)
        Me.Port2230.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Port2230.Name = "Port2230"
        Me.Port2230.Size = New System.Drawing.Size(74, 21)
        Me.Port2230.TabIndex = 13
        Me.Port2230.TabStop = True
        Me.Port2230.Text = "230400"
        Me.Port2230.UseVisualStyleBackColor = True
        '
        'gbSerialPort1
        '
        Me.gbSerialPort1.AutoSize = True
        Me.gbSerialPort1.Controls.Add(Me.TableLayoutPanel25)
        Me.gbSerialPort1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbSerialPort1.Location = New System.Drawing.Point(3, 3)
        Me.gbSerialPort1.Name = "gbSerialPort1"
        Me.gbSerialPort1.Size = New System.Drawing.Size(130, 252)
        Me.gbSerialPort1.TabIndex = 11
        Me.gbSerialPort1.TabStop = False
        Me.gbSerialPort1.Text = "Port #1"
        '
        'TableLayoutPanel25
        '
        Me.TableLayoutPanel25.ColumnCount = 1
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel25.Controls.Add(Me.Radio460, 0, 5)
        Me.TableLayoutPanel25.Controls.Add(Me.Radio230, 0, 4)
        Me.TableLayoutPanel25.Controls.Add(Me.Radio115, 0, 3)
        Me.TableLayoutPanel25.Controls.Add(Me.Radio38400, 0, 1)
        Me.TableLayoutPanel25.Controls.Add(Me.Radio9600, 0, 0)
        Me.TableLayoutPanel25.Controls.Add(Me.Radio57600, 0, 1)
        Me.TableLayoutPanel25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel25.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel25.Name = "TableLayoutPanel25"
        Me.TableLayoutPanel25.RowCount = 6
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel25.Size = New System.Drawing.Size(124, 230)
        Me.TableLayoutPanel25.TabIndex = 0
        '
        'Radio460
        '
        Me.Radio460.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Radio460.AutoSize = True
        Me.Radio460.Location = New System.Drawing.Point(8, 199)
        Me.Radio460.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Radio460.Name = "Radio460"
        Me.Radio460.Size = New System.Drawing.Size(74, 21)
        Me.Radio460.TabIndex = 6
        Me.Radio460.TabStop = True
        Me.Radio460.Text = "460800"
        Me.Radio460.UseVisualStyleBackColor = True
        '
        'Radio230
        '
        Me.Radio230.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Radio230.AutoSize = True
        Me.Radio230.Location = New System.Drawing.Point(8, 160)
        Me.Radio230.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Radio230.Name = "Radio230"
        Me.Radio230.Size = New System.Drawing.Size(74, 21)
        Me.Radio230.TabIndex = 5
        Me.Radio230.TabStop = True
        Me.Radio230.Text = "230400"
        Me.Radio230.UseVisualStyleBackColor = True
        '
        'Radio115
        '
        Me.Radio115.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Radio115.AutoSize = True
        Me.Radio115.Location = New System.Drawing.Point(8, 122)
        Me.Radio115.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Radio115.Name = "Radio115"
        Me.Radio115.Size = New System.Drawing.Size(74, 21)
        Me.Radio115.TabIndex = 4
        Me.Radio115.TabStop = True
        Me.Radio115.Text = "115200"
        Me.Radio115.UseVisualStyleBackColor = True
        '
        'Radio38400
        '
        Me.Radio38400.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Radio38400.AutoSize = True
        Me.Radio38400.Location = New System.Drawing.Point(8, 46)
        Me.Radio38400.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Radio38400.Name = "Radio38400"
        Me.Radio38400.Size = New System.Drawing.Size(66, 21)
        Me.Radio38400.TabIndex = 2
        Me.Radio38400.TabStop = True
        Me.Radio38400.Text = "38400"
        Me.Radio38400.UseVisualStyleBackColor = True
        '
        'Radio9600
        '
        Me.Radio9600.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Radio9600.AutoSize = True
        Me.Radio9600.Location = New System.Drawing.Point(8, 8)
        Me.Radio9600.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Radio9600.Name = "Radio9600"
        Me.Radio9600.Size = New System.Drawing.Size(58, 21)
        Me.Radio9600.TabIndex = 7
        Me.Radio9600.TabStop = True
        Me.Radio9600.Text = "9600"
        Me.Radio9600.UseVisualStyleBackColor = True
        '
        'Radio57600
        '
        Me.Radio57600.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Radio57600.AutoSize = True
        Me.Radio57600.Location = New System.Drawing.Point(8, 84)
        Me.Radio57600.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Radio57600.Name = "Radio57600"
        Me.Radio57600.Size = New System.Drawing.Size(66, 21)
        Me.Radio57600.TabIndex = 3
        Me.Radio57600.TabStop = True
        Me.Radio57600.Text = "57600"
        Me.Radio57600.UseVisualStyleBackColor = True
        '
        'tabCommPLC
        '
        Me.tabCommPLC.BackColor = System.Drawing.Color.LightSlateGray
        Me.tabCommPLC.Controls.Add(Me.GroupBox6)
        Me.tabCommPLC.Controls.Add(Me.gbPLCconfig)
        Me.tabCommPLC.Location = New System.Drawing.Point(4, 25)
        Me.tabCommPLC.Name = "tabCommPLC"
        Me.tabCommPLC.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCommPLC.Size = New System.Drawing.Size(737, 405)
        Me.tabCommPLC.TabIndex = 3
        Me.tabCommPLC.Text = "PLC"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TableLayoutPanel21)
        Me.GroupBox6.Location = New System.Drawing.Point(405, 12)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(320, 384)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "OPC"
        '
        'TableLayoutPanel21
        '
        Me.TableLayoutPanel21.ColumnCount = 5
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel21.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel21.Controls.Add(Me.chkOPC, 0, 0)
        Me.TableLayoutPanel21.Controls.Add(Me.lblOPC_LoginValue, 3, 4)
        Me.TableLayoutPanel21.Controls.Add(Me.txtOPC_ServerIP, 1, 2)
        Me.TableLayoutPanel21.Controls.Add(Me.txtOPC_LoginTag, 1, 4)
        Me.TableLayoutPanel21.Controls.Add(Me.lblOPC_JobValue, 3, 3)
        Me.TableLayoutPanel21.Controls.Add(Me.Label54, 0, 4)
        Me.TableLayoutPanel21.Controls.Add(Me.txtOPC_ServerName, 1, 1)
        Me.TableLayoutPanel21.Controls.Add(Me.Label56, 0, 2)
        Me.TableLayoutPanel21.Controls.Add(Me.txtOPC_JobTag, 1, 3)
        Me.TableLayoutPanel21.Controls.Add(Me.Label55, 0, 3)
        Me.TableLayoutPanel21.Controls.Add(Me.Label57, 0, 1)
        Me.TableLayoutPanel21.Controls.Add(Me.lblOPCStatus, 1, 0)
        Me.TableLayoutPanel21.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel21.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel21.Name = "TableLayoutPanel21"
        Me.TableLayoutPanel21.RowCount = 7
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.TableLayoutPanel21.Size = New System.Drawing.Size(314, 362)
        Me.TableLayoutPanel21.TabIndex = 22
        '
        'chkOPC
        '
        Me.chkOPC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkOPC.AutoSize = True
        Me.TableLayoutPanel21.SetColumnSpan(Me.chkOPC, 2)
        Me.chkOPC.Location = New System.Drawing.Point(8, 7)
        Me.chkOPC.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.chkOPC.Name = "chkOPC"
        Me.chkOPC.Size = New System.Drawing.Size(104, 21)
        Me.chkOPC.TabIndex = 2
        Me.chkOPC.Text = "Enable OPC"
        Me.chkOPC.UseVisualStyleBackColor = True
        '
        'lblOPC_LoginValue
        '
        Me.lblOPC_LoginValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblOPC_LoginValue.AutoSize = True
        Me.lblOPC_LoginValue.Location = New System.Drawing.Point(285, 153)
        Me.lblOPC_LoginValue.Name = "lblOPC_LoginValue"
        Me.lblOPC_LoginValue.Size = New System.Drawing.Size(9, 17)
        Me.lblOPC_LoginValue.TabIndex = 17
        Me.lblOPC_LoginValue.Text = "X"
        '
        'txtOPC_ServerIP
        '
        Me.txtOPC_ServerIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel21.SetColumnSpan(Me.txtOPC_ServerIP, 2)
    End Sub

End Class
