Partial Class Configure
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()


        Me.TableLayoutPanel20.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel20.Size = New System.Drawing.Size(343, 78)
        Me.TableLayoutPanel20.TabIndex = 20
        '
        'AddressOfSlimtxt
        '
        Me.AddressOfSlimtxt.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AddressOfSlimtxt.Location = New System.Drawing.Point(105, 8)
        Me.AddressOfSlimtxt.Name = "AddressOfSlimtxt"
        Me.AddressOfSlimtxt.Size = New System.Drawing.Size(62, 23)
        Me.AddressOfSlimtxt.TabIndex = 21
        Me.AddressOfSlimtxt.TabStop = False
        '
        'Label10
        '
        Me.Label10.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 11)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 17)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Slim Address:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel19)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(348, 83)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "TalsaRo Communication Mode"
        '
        'TableLayoutPanel19
        '
        Me.TableLayoutPanel19.ColumnCount = 1
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel19.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel19.Controls.Add(Me.rbCommModeSerial, 0, 0)
        Me.TableLayoutPanel19.Controls.Add(Me.rbCommModeEnet, 0, 1)
        Me.TableLayoutPanel19.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel19.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel19.Name = "TableLayoutPanel19"
        Me.TableLayoutPanel19.RowCount = 2
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel19.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel19.Size = New System.Drawing.Size(342, 61)
        Me.TableLayoutPanel19.TabIndex = 2
        '
        'rbCommModeSerial
        '
        Me.rbCommModeSerial.AutoSize = True
        Me.rbCommModeSerial.Location = New System.Drawing.Point(15, 3)
        Me.rbCommModeSerial.Margin = New System.Windows.Forms.Padding(15, 3, 3, 0)
        Me.rbCommModeSerial.Name = "rbCommModeSerial"
        Me.rbCommModeSerial.Size = New System.Drawing.Size(62, 21)
        Me.rbCommModeSerial.TabIndex = 11
        Me.rbCommModeSerial.TabStop = True
        Me.rbCommModeSerial.Text = "Serial"
        Me.rbCommModeSerial.UseVisualStyleBackColor = True
        '
        'rbCommModeEnet
        '
        Me.rbCommModeEnet.AutoSize = True
        Me.rbCommModeEnet.Location = New System.Drawing.Point(15, 33)
        Me.rbCommModeEnet.Margin = New System.Windows.Forms.Padding(15, 3, 3, 0)
        Me.rbCommModeEnet.Name = "rbCommModeEnet"
        Me.rbCommModeEnet.Size = New System.Drawing.Size(80, 21)
        Me.rbCommModeEnet.TabIndex = 12
        Me.rbCommModeEnet.TabStop = True
        Me.rbCommModeEnet.Text = "Ethernet"
        Me.rbCommModeEnet.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.TableLayoutPanel22)
        Me.GroupBox9.Location = New System.Drawing.Point(14, 216)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(714, 183)
        Me.GroupBox9.TabIndex = 30
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "Remote HardHit Log"
        '
        'TableLayoutPanel22
        '
        Me.TableLayoutPanel22.ColumnCount = 7
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel22.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel22.Controls.Add(Me.chkNetwork, 0, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.txtNetwork_Pressname, 5, 2)
        Me.TableLayoutPanel22.Controls.Add(Me.btnNetwork_TestConnection, 4, 3)
        Me.TableLayoutPanel22.Controls.Add(Me.Label17, 4, 2)
        Me.TableLayoutPanel22.Controls.Add(Me.Label14, 0, 1)
        Me.TableLayoutPanel22.Controls.Add(Me.txtNetwork_DBPassword, 5, 1)
        Me.TableLayoutPanel22.Controls.Add(Me.txtNetwork_IP, 1, 1)
        Me.TableLayoutPanel22.Controls.Add(Me.txtNetwork_DBUsername, 5, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.Label11, 0, 2)
        Me.TableLayoutPanel22.Controls.Add(Me.txtNetwork_Pathname, 1, 2)
        Me.TableLayoutPanel22.Controls.Add(Me.Label15, 4, 0)
        Me.TableLayoutPanel22.Controls.Add(Me.Label16, 4, 1)
        Me.TableLayoutPanel22.Controls.Add(Me.lblNetwork_Status, 4, 4)
        Me.TableLayoutPanel22.Controls.Add(Me.btnBrowseNetworkFolder, 2, 2)
        Me.TableLayoutPanel22.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel22.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel22.Name = "TableLayoutPanel22"
        Me.TableLayoutPanel22.RowCount = 5
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel22.Size = New System.Drawing.Size(708, 161)
        Me.TableLayoutPanel22.TabIndex = 16
        '
        'chkNetwork
        '
        Me.chkNetwork.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkNetwork.AutoSize = True
        Me.chkNetwork.Location = New System.Drawing.Point(8, 5)
        Me.chkNetwork.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.chkNetwork.Name = "chkNetwork"
        Me.chkNetwork.Size = New System.Drawing.Size(71, 21)
        Me.chkNetwork.TabIndex = 31
        Me.chkNetwork.Text = "Enable"
        Me.chkNetwork.UseVisualStyleBackColor = True
        '
        'txtNetwork_Pressname
        '
        Me.txtNetwork_Pressname.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetwork_Pressname.Location = New System.Drawing.Point(566, 68)
        Me.txtNetwork_Pressname.Name = "txtNetwork_Pressname"
        Me.txtNetwork_Pressname.Size = New System.Drawing.Size(100, 23)
        Me.txtNetwork_Pressname.TabIndex = 37
        '
        'btnNetwork_TestConnection
        '
        Me.btnNetwork_TestConnection.AutoSize = True
        Me.btnNetwork_TestConnection.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel22.SetColumnSpan(Me.btnNetwork_TestConnection, 2)
        Me.btnNetwork_TestConnection.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnNetwork_TestConnection.Location = New System.Drawing.Point(531, 96)
        Me.btnNetwork_TestConnection.Margin = New System.Windows.Forms.Padding(0)
        Me.btnNetwork_TestConnection.Name = "btnNetwork_TestConnection"
        Me.btnNetwork_TestConnection.Size = New System.Drawing.Size(138, 32)
        Me.btnNetwork_TestConnection.TabIndex = 38
        Me.btnNetwork_TestConnection.TabStop = False
        Me.btnNetwork_TestConnection.Text = "Test DB Connection"
        Me.btnNetwork_TestConnection.UseCompatibleTextRendering = True
        Me.btnNetwork_TestConnection.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(471, 71)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(89, 17)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "Press Name:"
        '
        'Label14
        '
        Me.Label14.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(68, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 17)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Server IP:"
        '
        'txtNetwork_DBPassword
        '
        Me.txtNetwork_DBPassword.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetwork_DBPassword.Location = New System.Drawing.Point(566, 36)
        Me.txtNetwork_DBPassword.Name = "txtNetwork_DBPassword"
        Me.txtNetwork_DBPassword.Size = New System.Drawing.Size(100, 23)
        Me.txtNetwork_DBPassword.TabIndex = 36
        '
        'txtNetwork_IP
        '
        Me.txtNetwork_IP.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetwork_IP.Location = New System.Drawing.Point(144, 36)
        Me.txtNetwork_IP.Name = "txtNetwork_IP"
        Me.txtNetwork_IP.Size = New System.Drawing.Size(135, 23)
        Me.txtNetwork_IP.TabIndex = 32
        '
        'txtNetwork_DBUsername
        '
        Me.txtNetwork_DBUsername.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetwork_DBUsername.Location = New System.Drawing.Point(566, 4)
        Me.txtNetwork_DBUsername.Name = "txtNetwork_DBUsername"
        Me.txtNetwork_DBUsername.Size = New System.Drawing.Size(100, 23)
        Me.txtNetwork_DBUsername.TabIndex = 35
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(97, 71)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(41, 17)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "Path:"
        '
        'txtNetwork_Pathname
        '
        Me.txtNetwork_Pathname.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNetwork_Pathname.Location = New System.Drawing.Point(144, 68)
        Me.txtNetwork_Pathname.Name = "txtNetwork_Pathname"
        Me.txtNetwork_Pathname.Size = New System.Drawing.Size(135, 23)
        Me.txtNetwork_Pathname.TabIndex = 33
        '
        'Label15
        '
        Me.Label15.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(460, 7)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(100, 17)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "DB Username:"
        '
        'Label16
        '
        Me.Label16.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(464, 39)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(96, 17)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "DB Password:"
        '
        'lblNetwork_Status
        '
        Me.lblNetwork_Status.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblNetwork_Status.AutoSize = True
        Me.TableLayoutPanel22.SetColumnSpan(Me.lblNetwork_Status, 2)
        Me.lblNetwork_Status.Location = New System.Drawing.Point(543, 136)
        Me.lblNetwork_Status.Name = "lblNetwork_Status"
        Me.lblNetwork_Status.Size = New System.Drawing.Size(123, 17)
        Me.lblNetwork_Status.TabIndex = 0
        Me.lblNetwork_Status.Text = "Connection Status"
        '
        'btnBrowseNetworkFolder
        '
        Me.btnBrowseNetworkFolder.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.btnBrowseNetworkFolder.AutoSize = True
        Me.btnBrowseNetworkFolder.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel22.SetColumnSpan(Me.btnBrowseNetworkFolder, 2)
        Me.btnBrowseNetworkFolder.Location = New System.Drawing.Point(282, 66)
        Me.btnBrowseNetworkFolder.Margin = New System.Windows.Forms.Padding(0)
        Me.btnBrowseNetworkFolder.Name = "btnBrowseNetworkFolder"
        Me.btnBrowseNetworkFolder.Size = New System.Drawing.Size(61, 27)
        Me.btnBrowseNetworkFolder.TabIndex = 34
        Me.btnBrowseNetworkFolder.Text = "Browse"
        Me.btnBrowseNetworkFolder.UseCompatibleTextRendering = True
        Me.btnBrowseNetworkFolder.UseVisualStyleBackColor = True
        '
        'tabCommTCP
        '
        Me.tabCommTCP.BackColor = System.Drawing.SystemColors.Control
        Me.tabCommTCP.Controls.Add(Me.gbPNTCPsettings)
        Me.tabCommTCP.Controls.Add(Me.gbTCPIPsettings)
        Me.tabCommTCP.Location = New System.Drawing.Point(4, 25)
        Me.tabCommTCP.Name = "tabCommTCP"
        Me.tabCommTCP.Padding = New System.Windows.Forms.Padding(3)
        Me.tabCommTCP.Size = New System.Drawing.Size(737, 405)
        Me.tabCommTCP.TabIndex = 1
        Me.tabCommTCP.Text = "Ethernet"
        '
        'gbPNTCPsettings
        '
        Me.gbPNTCPsettings.Controls.Add(Me.TableLayoutPanel27)
        Me.gbPNTCPsettings.Location = New System.Drawing.Point(15, 296)
        Me.gbPNTCPsettings.Name = "gbPNTCPsettings"
        Me.gbPNTCPsettings.Size = New System.Drawing.Size(401, 100)
        Me.gbPNTCPsettings.TabIndex = 2
        Me.gbPNTCPsettings.TabStop = False
        Me.gbPNTCPsettings.Text = "PressNet TCP/IP Settings"
        '
        'TableLayoutPanel27
        '
        Me.TableLayoutPanel27.ColumnCount = 4
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel27.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel27.Controls.Add(Me.Label70, 0, 1)
        Me.TableLayoutPanel27.Controls.Add(Me.Label69, 0, 0)
        Me.TableLayoutPanel27.Controls.Add(Me.txtPNTCPport, 1, 0)
        Me.TableLayoutPanel27.Controls.Add(Me.btnPNTCPupdate, 2, 0)
        Me.TableLayoutPanel27.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel27.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel27.Name = "TableLayoutPanel27"
        Me.TableLayoutPanel27.RowCount = 2
        Me.TableLayoutPanel27.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel27.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel27.Size = New System.Drawing.Size(395, 78)
        Me.TableLayoutPanel27.TabIndex = 0
        '
        'Label70
        '
        Me.Label70.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label70.AutoSize = True
        Me.TableLayoutPanel27.SetColumnSpan(Me.Label70, 4)
        Me.Label70.Location = New System.Drawing.Point(3, 50)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(280, 17)
        Me.Label70.TabIndex = 20
        Me.Label70.Text = "Note: Must be different than SLIM TCP Port"
        Me.Label70.Visible = False
        '
        'Label69
        '
        Me.Label69.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(46, 11)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(69, 17)
        Me.Label69.TabIndex = 12
        Me.Label69.Text = "TCP Port:"
        '
        'txtPNTCPport
        '
        Me.txtPNTCPport.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPNTCPport.Location = New System.Drawing.Point(121, 8)
        Me.txtPNTCPport.Name = "txtPNTCPport"
        Me.txtPNTCPport.Size = New System.Drawing.Size(112, 23)
        Me.txtPNTCPport.TabIndex = 13
        '
        'btnPNTCPupdate
        '
        Me.btnPNTCPupdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPNTCPupdate.AutoSize = True
        Me.btnPNTCPupdate.Location = New System.Drawing.Point(239, 3)
        Me.btnPNTCPupdate.Name = "btnPNTCPupdate"
        Me.btnPNTCPupdate.Size = New System.Drawing.Size(112, 33)
        Me.btnPNTCPupdate.TabIndex = 14
        Me.btnPNTCPupdate.Text = "Update"
        Me.btnPNTCPupdate.UseVisualStyleBackColor = True
        '
        'gbTCPIPsettings
        '
        Me.gbTCPIPsettings.Controls.Add(Me.TableLayoutPanel23)
        Me.gbTCPIPsettings.Location = New System.Drawing.Point(15, 12)
        Me.gbTCPIPsettings.Name = "gbTCPIPsettings"
        Me.gbTCPIPsettings.Size = New System.Drawing.Size(401, 271)
        Me.gbTCPIPsettings.TabIndex = 1
        Me.gbTCPIPsettings.TabStop = False
        Me.gbTCPIPsettings.Text = "SLIM TCP/IP Settings"
        '
        'TableLayoutPanel23
        '
        Me.TableLayoutPanel23.ColumnCount = 4
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel23.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel23.Controls.Add(Me.Label37, 0, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.txtRemoteIPAddr, 1, 0)
        Me.TableLayoutPanel23.Controls.Add(Me.btnTCPupdate, 2, 3)
        Me.TableLayoutPanel23.Controls.Add(Me.txtTCPport, 1, 3)
        Me.TableLayoutPanel23.Controls.Add(Me.Label44, 0, 3)
        Me.TableLayoutPanel23.Controls.Add(Me.Label45, 0, 1)
        Me.TableLayoutPanel23.Controls.Add(Me.txtRemoteSubnet, 1, 1)
        Me.TableLayoutPanel23.Controls.Add(Me.btnTCPconnect, 2, 4)
        Me.TableLayoutPanel23.Controls.Add(Me.lblTCP_Status, 1, 4)
        Me.TableLayoutPanel23.Controls.Add(Me.Label53, 0, 4)
        Me.TableLayoutPanel23.Controls.Add(Me.btnFindAddrTCP, 2, 5)
        Me.TableLayoutPanel23.Controls.Add(Me.lblFindStatus, 1, 5)
        Me.TableLayoutPanel23.Controls.Add(Me.Label79, 0, 2)
        Me.TableLayoutPanel23.Controls.Add(Me.txtGatewayAddr, 1, 2)
        Me.TableLayoutPanel23.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel23.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel23.Name = "TableLayoutPanel23"
        Me.TableLayoutPanel23.RowCount = 6
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel23.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.66667!))
        Me.TableLayoutPanel23.Size = New System.Drawing.Size(395, 249)
        Me.TableLayoutPanel23.TabIndex = 15
        '
        'Label37
        '
        Me.Label37.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(35, 12)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(80, 17)
        Me.Label37.TabIndex = 9
        Me.Label37.Text = "IP Address:"
        '
        'txtRemoteIPAddr
        '
        Me.txtRemoteIPAddr.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel23.SetColumnSpan(Me.txtRemoteIPAddr, 2)
        Me.txtRemoteIPAddr.Location = New System.Drawing.Point(121, 9)
        Me.txtRemoteIPAddr.Name = "txtRemoteIPAddr"
        Me.txtRemoteIPAddr.Size = New System.Drawing.Size(230, 23)
        Me.txtRemoteIPAddr.TabIndex = 2
        '
        'btnTCPupdate
        '
        Me.btnTCPupdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTCPupdate.AutoSize = True
        Me.btnTCPupdate.Location = New System.Drawing.Point(239, 127)
        Me.btnTCPupdate.Name = "btnTCPupdate"
        Me.btnTCPupdate.Size = New System.Drawing.Size(112, 33)
        Me.btnTCPupdate.TabIndex = 5
        Me.btnTCPupdate.Text = "Update"
        Me.btnTCPupdate.UseVisualStyleBackColor = True
        '
        'txtTCPport
        '
        Me.txtTCPport.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTCPport.Location = New System.Drawing.Point(121, 132)
        Me.txtTCPport.Name = "txtTCPport"
        Me.txtTCPport.Size = New System.Drawing.Size(112, 23)
        Me.txtTCPport.TabIndex = 4
        '
        'Label44
        '
        Me.Label44.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(46, 135)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(69, 17)
        Me.Label44.TabIndex = 11
        Me.Label44.Text = "TCP Port:"
        '
        'Label45
        '
        Me.Label45.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(21, 53)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(94, 17)
        Me.Label45.TabIndex = 16
        Me.Label45.Text = "Subnet Mask:"
        '
        'txtRemoteSubnet
        '
        Me.txtRemoteSubnet.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel23.SetColumnSpan(Me.txtRemoteSubnet, 2)
        Me.txtRemoteSubnet.Location = New System.Drawing.Point(121, 50)
        Me.txtRemoteSubnet.Name = "txtRemoteSubnet"
        Me.txtRemoteSubnet.Size = New System.Drawing.Size(230, 23)
        Me.txtRemoteSubnet.TabIndex = 3
        '
        'btnTCPconnect
        '
        Me.btnTCPconnect.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTCPconnect.AutoSize = True
        Me.btnTCPconnect.Location = New System.Drawing.Point(239, 168)
        Me.btnTCPconnect.Name = "btnTCPconnect"
        Me.btnTCPconnect.Size = New System.Drawing.Size(112, 33)
        Me.btnTCPconnect.TabIndex = 6
        Me.btnTCPconnect.Text = "Connect"
        Me.btnTCPconnect.UseVisualStyleBackColor = True
        '
        'lblTCP_Status
        '
        Me.lblTCP_Status.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTCP_Status.AutoSize = True
        Me.lblTCP_Status.Location = New System.Drawing.Point(121, 176)
        Me.lblTCP_Status.Name = "lblTCP_Status"
        Me.lblTCP_Status.Size = New System.Drawing.Size(76, 17)
        Me.lblTCP_Status.TabIndex = 14
        Me.lblTCP_Status.Text = "Connected"
        '
        'Label53
        '
        Me.Label53.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(63, 176)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(52, 17)
        Me.Label53.TabIndex = 18
        Me.Label53.Text = "Status:"
        '
        'btnFindAddrTCP
        '
        Me.btnFindAddrTCP.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFindAddrTCP.AutoSize = True
        Me.btnFindAddrTCP.Location = New System.Drawing.Point(239, 210)
        Me.btnFindAddrTCP.Name = "btnFindAddrTCP"
        Me.btnFindAddrTCP.Size = New System.Drawing.Size(112, 33)
        Me.btnFindAddrTCP.TabIndex = 7
        Me.btnFindAddrTCP.Text = "Find Slim"
        Me.btnFindAddrTCP.UseVisualStyleBackColor = True
        '
        'lblFindStatus
        '
        Me.lblFindStatus.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFindStatus.AutoSize = True
        Me.lblFindStatus.Location = New System.Drawing.Point(121, 218)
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
        Me.Label79.Location = New System.Drawing.Point(48, 94)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(67, 17)
        Me.Label79.TabIndex = 22
        Me.Label79.Text = "Gateway:"
        '
        'txtGatewayAddr
        '
        Me.txtGatewayAddr.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel23.SetColumnSpan(Me.txtGatewayAddr, 2)
        Me.txtGatewayAddr.Location = New System.Drawing.Point(121, 91)
        Me.txtGatewayAddr.Name = "txtGatewayAddr"
        Me.txtGatewayAddr.Size = New System.Drawing.Size(230, 23)
        Me.txtGatewayAddr.TabIndex = 23
        '
        'tabCommSerial
        '
        Me.tabCommSerial.BackColor = System.Drawing.SystemColors.Control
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
        Me.gbComportSettings.Size = New System.Drawing.Size(498, 211)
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
        Me.GroupBox38.Size = New System.Drawing.Size(492, 189)
        Me.GroupBox38.TabIndex = 23
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Text = "Available Communication Ports"
        '
        'TableLayoutPanel24
        '
        Me.TableLayoutPanel24.ColumnCount = 5
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.TableLayoutPanel24.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 5.0!))
        Me.TableLayoutPanel24.Controls.Add(Me.Label13, 1, 4)
        Me.TableLayoutPanel24.Controls.Add(Me.Label9, 1, 3)
        Me.TableLayoutPanel24.Controls.Add(Me.ListBox1, 3, 1)
        Me.TableLayoutPanel24.Controls.Add(Me.Label8, 3, 0)
        Me.TableLayoutPanel24.Controls.Add(Me.Comstartbutton, 1, 2)
        Me.TableLayoutPanel24.Controls.Add(Me.Button1, 1, 1)
        Me.TableLayoutPanel24.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel24.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel24.Name = "TableLayoutPanel24"
        Me.TableLayoutPanel24.RowCount = 5
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel24.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel24.Size = New System.Drawing.Size(486, 167)
        Me.TableLayoutPanel24.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label13.AutoSize = True
        Me.TableLayoutPanel24.SetColumnSpan(Me.Label13, 3)
        Me.Label13.Location = New System.Drawing.Point(27, 141)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(213, 17)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "Checking For Slim At Baud Rate:"
        Me.Label13.Visible = False
        '
        'Label9
        '
        Me.Label9.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label9.AutoSize = True
        Me.TableLayoutPanel24.SetColumnSpan(Me.Label9, 3)
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(27, 105)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(319, 20)
        Me.Label9.TabIndex = 14
        Me.Label9.Text = "Communication Must Be Stopped To Change Ports"
        Me.Label9.UseCompatibleTextRendering = True
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.ItemHeight = 16
        Me.ListBox1.Location = New System.Drawing.Point(269, 36)
        Me.ListBox1.Name = "ListBox1"
        Me.TableLayoutPanel24.SetRowSpan(Me.ListBox1, 2)
        Me.ListBox1.Size = New System.Drawing.Size(188, 60)
        Me.ListBox1.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(297, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 20)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Available Com Ports"
        Me.Label8.UseCompatibleTextRendering = True
        '
        'Comstartbutton
        '
        Me.Comstartbutton.AutoSize = True
        Me.Comstartbutton.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Comstartbutton.Location = New System.Drawing.Point(24, 66)
        Me.Comstartbutton.Margin = New System.Windows.Forms.Padding(0)
        Me.Comstartbutton.Name = "Comstartbutton"
        Me.Comstartbutton.Size = New System.Drawing.Size(194, 33)
        Me.Comstartbutton.TabIndex = 3
        Me.Comstartbutton.Text = "Button1"
        Me.Comstartbutton.UseCompatibleTextRendering = True
        Me.Comstartbutton.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button1.Location = New System.Drawing.Point(24, 33)
        Me.Button1.Margin = New System.Windows.Forms.Padding(0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(194, 33)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "Find Slim"
        Me.Button1.UseCompatibleTextRendering = True
        Me.Button1.UseVisualStyleBackColor = True
        '
        'gbBaudSettings
        '
        Me.gbBaudSettings.Controls.Add(Me.GroupBox30)
        Me.gbBaudSettings.Location = New System.Drawing.Point(517, 15)
        Me.gbBaudSettings.Name = "gbBaudSettings"
        Me.gbBaudSettings.Size = New System.Drawing.Size(208, 211)
        Me.gbBaudSettings.TabIndex = 2
        Me.gbBaudSettings.TabStop = False
        Me.gbBaudSettings.Text = "Slim Baud Settings"
        '
        'GroupBox30
        '
        Me.GroupBox30.AutoSize = True
        Me.GroupBox30.Controls.Add(Me.TableLayoutPanel25)
        Me.GroupBox30.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox30.Location = New System.Drawing.Point(3, 19)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(202, 189)
        Me.GroupBox30.TabIndex = 11
        Me.GroupBox30.TabStop = False
        Me.GroupBox30.Text = "Port #1"
        '
        'TableLayoutPanel25
        '
        Me.TableLayoutPanel25.ColumnCount = 1
        Me.TableLayoutPanel25.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel25.Controls.Add(Me.Radio460, 0, 4)
        Me.TableLayoutPanel25.Controls.Add(Me.Radio38400, 0, 0)
        Me.TableLayoutPanel25.Controls.Add(Me.Radio57600, 0, 1)
        Me.TableLayoutPanel25.Controls.Add(Me.Radio230, 0, 3)
        Me.TableLayoutPanel25.Controls.Add(Me.Radio115, 0, 2)
        Me.TableLayoutPanel25.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel25.Location = New System.Drawing.Point(3, 19)
        Me.TableLayoutPanel25.Name = "TableLayoutPanel25"
        Me.TableLayoutPanel25.RowCount = 5
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel25.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel25.Size = New System.Drawing.Size(196, 167)
        Me.TableLayoutPanel25.TabIndex = 0
        '
        'Radio460
        '
        Me.Radio460.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Radio460.AutoSize = True
        Me.Radio460.Location = New System.Drawing.Point(8, 139)
        Me.Radio460.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Radio460.Name = "Radio460"
        Me.Radio460.Size = New System.Drawing.Size(74, 21)
        Me.Radio460.TabIndex = 6
        Me.Radio460.TabStop = True
        Me.Radio460.Text = "460800"
        Me.Radio460.UseVisualStyleBackColor = True
        '
        'Radio38400
        '
        Me.Radio38400.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Radio38400.AutoSize = True
        Me.Radio38400.Location = New System.Drawing.Point(8, 6)
        Me.Radio38400.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Radio38400.Name = "Radio38400"
        Me.Radio38400.Size = New System.Drawing.Size(66, 21)
        Me.Radio38400.TabIndex = 2
        Me.Radio38400.TabStop = True
        Me.Radio38400.Text = "38400"
        Me.Radio38400.UseVisualStyleBackColor = True
        '
        'Radio57600
        '
        Me.Radio57600.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Radio57600.AutoSize = True
        Me.Radio57600.Location = New System.Drawing.Point(8, 39)
        Me.Radio57600.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Radio57600.Name = "Radio57600"
        Me.Radio57600.Size = New System.Drawing.Size(66, 21)
        Me.Radio57600.TabIndex = 3
        Me.Radio57600.TabStop = True
        Me.Radio57600.Text = "57600"
        Me.Radio57600.UseVisualStyleBackColor = True
        '
        'Radio230
        '
        Me.Radio230.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Radio230.AutoSize = True
        Me.Radio230.Location = New System.Drawing.Point(8, 105)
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
        Me.Radio115.Location = New System.Drawing.Point(8, 72)
        Me.Radio115.Margin = New System.Windows.Forms.Padding(8, 3, 3, 3)
        Me.Radio115.Name = "Radio115"
        Me.Radio115.Size = New System.Drawing.Size(74, 21)
        Me.Radio115.TabIndex = 4
        Me.Radio115.TabStop = True
        Me.Radio115.Text = "115200"
        Me.Radio115.UseVisualStyleBackColor = True
        '
        'tabCommPLC
        '
        Me.tabCommPLC.BackColor = System.Drawing.SystemColors.Control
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
        Me.GroupBox6.Location = New System.Drawing.Point(9, 203)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(400, 193)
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
        Me.TableLayoutPanel21.RowCount = 5
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel21.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel21.Size = New System.Drawing.Size(394, 171)
        Me.TableLayoutPanel21.TabIndex = 22
        '
        'chkOPC
        '
        Me.chkOPC.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkOPC.AutoSize = True
        Me.TableLayoutPanel21.SetColumnSpan(Me.chkOPC, 2)
        Me.chkOPC.Location = New System.Drawing.Point(8, 6)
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
        Me.lblOPC_LoginValue.Location = New System.Drawing.Point(357, 145)
        Me.lblOPC_LoginValue.Name = "lblOPC_LoginValue"
        Me.lblOPC_LoginValue.Size = New System.Drawing.Size(13, 17)
        Me.lblOPC_LoginValue.TabIndex = 17
        Me.lblOPC_LoginValue.Text = "X"
        '
        'txtOPC_ServerIP
        '
        Me.txtOPC_ServerIP.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel21.SetColumnSpan(Me.txtOPC_ServerIP, 2)
        Me.txtOPC_ServerIP.Location = New System.Drawing.Point(121, 73)
        Me.txtOPC_ServerIP.Name = "txtOPC_ServerIP"
        Me.txtOPC_ServerIP.Size = New System.Drawing.Size(230, 23)
        Me.txtOPC_ServerIP.TabIndex = 4
        '
        'txtOPC_LoginTag
        '
        Me.txtOPC_LoginTag.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel21.SetColumnSpan(Me.txtOPC_LoginTag, 2)
        Me.txtOPC_LoginTag.Location = New System.Drawing.Point(121, 142)
        Me.txtOPC_LoginTag.Name = "txtOPC_LoginTag"
        Me.txtOPC_LoginTag.Size = New System.Drawing.Size(230, 23)
        Me.txtOPC_LoginTag.TabIndex = 6
        '
        'lblOPC_JobValue
        '
        Me.lblOPC_JobValue.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblOPC_JobValue.AutoSize = True
        Me.lblOPC_JobValue.Location = New System.Drawing.Point(357, 110)
        Me.lblOPC_JobValue.Name = "lblOPC_JobValue"
        Me.lblOPC_JobValue.Size = New System.Drawing.Size(13, 17)
        Me.lblOPC_JobValue.TabIndex = 16
        Me.lblOPC_JobValue.Text = "X"
        '
        'Label54
        '
        Me.Label54.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(39, 145)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(76, 17)
        Me.Label54.TabIndex = 11
        Me.Label54.Text = "Login Tag:"
        '
        'txtOPC_ServerName
        '
        Me.txtOPC_ServerName.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel21.SetColumnSpan(Me.txtOPC_ServerName, 2)
        Me.txtOPC_ServerName.Location = New System.Drawing.Point(121, 39)
        Me.txtOPC_ServerName.Name = "txtOPC_ServerName"
        Me.txtOPC_ServerName.Size = New System.Drawing.Size(230, 23)
        Me.txtOPC_ServerName.TabIndex = 3
        '
        'Label56
        '
        Me.Label56.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(45, 76)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(70, 17)
        Me.Label56.TabIndex = 18
        Me.Label56.Text = "Server IP:"
        '
        'txtOPC_JobTag
        '
        Me.txtOPC_JobTag.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel21.SetColumnSpan(Me.txtOPC_JobTag, 2)
        Me.txtOPC_JobTag.Location = New System.Drawing.Point(121, 107)
        Me.txtOPC_JobTag.Name = "txtOPC_JobTag"
        Me.txtOPC_JobTag.Size = New System.Drawing.Size(230, 23)
        Me.txtOPC_JobTag.TabIndex = 5
        '
        'Label55
        '
        Me.Label55.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(51, 110)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(64, 17)
        Me.Label55.TabIndex = 10
        Me.Label55.Text = "Job Tag:"
        '
        'Label57
        '
        Me.Label57.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(20, 42)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(95, 17)
        Me.Label57.TabIndex = 20
        Me.Label57.Text = "Server Name:"
        '
        'lblOPCStatus
        '
        Me.lblOPCStatus.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblOPCStatus.AutoSize = True
        Me.TableLayoutPanel21.SetColumnSpan(Me.lblOPCStatus, 2)
        Me.lblOPCStatus.Location = New System.Drawing.Point(307, 8)
        Me.lblOPCStatus.Name = "lblOPCStatus"
        Me.lblOPCStatus.Size = New System.Drawing.Size(63, 17)
        Me.lblOPCStatus.TabIndex = 15
        Me.lblOPCStatus.Text = "Disabled"
        '
        'gbPLCconfig
        '
        Me.gbPLCconfig.Controls.Add(Me.TableLayoutPanel26)
        Me.gbPLCconfig.Location = New System.Drawing.Point(9, 12)
        Me.gbPLCconfig.Name = "gbPLCconfig"
        Me.gbPLCconfig.Size = New System.Drawing.Size(401, 189)
        Me.gbPLCconfig.TabIndex = 1
        Me.gbPLCconfig.TabStop = False
        Me.gbPLCconfig.Text = "PLC Settings"
        '
        'TableLayoutPanel26
        '
        Me.TableLayoutPanel26.ColumnCount = 4
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel26.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel26.Controls.Add(Me.txtPLCIPAddr, 1, 1)
        Me.TableLayoutPanel26.Controls.Add(Me.Label60, 0, 1)
    End Sub

End Class
