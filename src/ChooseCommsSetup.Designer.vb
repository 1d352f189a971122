<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChooseCommsSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPrompt = New System.Windows.Forms.Label()
        Me.lblIP = New System.Windows.Forms.Label()
        Me.txtSlimIP_Oct1 = New System.Windows.Forms.TextBox()
        Me.lblDot1 = New System.Windows.Forms.Label()
        Me.txtSlimIP_Oct2 = New System.Windows.Forms.TextBox()
        Me.lblDot2 = New System.Windows.Forms.Label()
        Me.txtSlimIP_Oct3 = New System.Windows.Forms.TextBox()
        Me.lblDot3 = New System.Windows.Forms.Label()
        Me.txtSlimIP_Oct4 = New System.Windows.Forms.TextBox()
        Me.btnRemoteIPAddr = New System.Windows.Forms.Button()
        Me.lblSubnet = New System.Windows.Forms.Label()
        Me.txtSubMsk_Oct1 = New System.Windows.Forms.TextBox()
        Me.lblDot4 = New System.Windows.Forms.Label()
        Me.txtSubMsk_Oct2 = New System.Windows.Forms.TextBox()
        Me.lblDot5 = New System.Windows.Forms.Label()
        Me.txtSubMsk_Oct3 = New System.Windows.Forms.TextBox()
        Me.lblDot6 = New System.Windows.Forms.Label()
        Me.txtSubMsk_Oct4 = New System.Windows.Forms.TextBox()
        Me.btnRemoteSubnet = New System.Windows.Forms.Button()
        Me.lblGateway = New System.Windows.Forms.Label()
        Me.txtGateway_Oct1 = New System.Windows.Forms.TextBox()
        Me.lblDot7 = New System.Windows.Forms.Label()
        Me.txtGateway_Oct2 = New System.Windows.Forms.TextBox()
        Me.lblDot8 = New System.Windows.Forms.Label()
        Me.txtGateway_Oct3 = New System.Windows.Forms.TextBox()
        Me.lblDot9 = New System.Windows.Forms.Label()
        Me.txtGateway_Oct4 = New System.Windows.Forms.TextBox()
        Me.btnGatewayAddr = New System.Windows.Forms.Button()
        Me.lblTCPport = New System.Windows.Forms.Label()
        Me.txtTCPport = New System.Windows.Forms.TextBox()
        Me.txtRemoteIPAddr = New System.Windows.Forms.TextBox()
        Me.txtRemoteSubnet = New System.Windows.Forms.TextBox()
        Me.txtGatewayAddr = New System.Windows.Forms.TextBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblPrompt
        '
        Me.lblPrompt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrompt.Location = New System.Drawing.Point(12, 9)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.Size = New System.Drawing.Size(390, 26)
        Me.lblPrompt.TabIndex = 0
        Me.lblPrompt.Text = "Check the network settings of the tonnage monitor:"
        '
        'lblIP
        '
        Me.lblIP.AutoSize = True
        Me.lblIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIP.Location = New System.Drawing.Point(12, 47)
        Me.lblIP.Name = "lblIP"
        Me.lblIP.TabIndex = 1
        Me.lblIP.Text = "IP Address:"
        '
        'txtSlimIP_Oct1
        '
        Me.txtSlimIP_Oct1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSlimIP_Oct1.Location = New System.Drawing.Point(110, 44)
        Me.txtSlimIP_Oct1.MaxLength = 3
        Me.txtSlimIP_Oct1.Name = "txtSlimIP_Oct1"
        Me.txtSlimIP_Oct1.Size = New System.Drawing.Size(49, 22)
        Me.txtSlimIP_Oct1.TabIndex = 2
        Me.txtSlimIP_Oct1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDot1
        '
        Me.lblDot1.AutoSize = True
        Me.lblDot1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDot1.Location = New System.Drawing.Point(160, 42)
        Me.lblDot1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDot1.Name = "lblDot1"
        Me.lblDot1.TabIndex = 3
        Me.lblDot1.Text = "."
        '
        'txtSlimIP_Oct2
        '
        Me.txtSlimIP_Oct2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSlimIP_Oct2.Location = New System.Drawing.Point(174, 44)
        Me.txtSlimIP_Oct2.MaxLength = 3
        Me.txtSlimIP_Oct2.Name = "txtSlimIP_Oct2"
        Me.txtSlimIP_Oct2.Size = New System.Drawing.Size(49, 22)
        Me.txtSlimIP_Oct2.TabIndex = 4
        Me.txtSlimIP_Oct2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDot2
        '
        Me.lblDot2.AutoSize = True
        Me.lblDot2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDot2.Location = New System.Drawing.Point(224, 42)
        Me.lblDot2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDot2.Name = "lblDot2"
        Me.lblDot2.TabIndex = 5
        Me.lblDot2.Text = "."
        '
        'txtSlimIP_Oct3
        '
        Me.txtSlimIP_Oct3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSlimIP_Oct3.Location = New System.Drawing.Point(238, 44)
        Me.txtSlimIP_Oct3.MaxLength = 3
        Me.txtSlimIP_Oct3.Name = "txtSlimIP_Oct3"
        Me.txtSlimIP_Oct3.Size = New System.Drawing.Size(49, 22)
        Me.txtSlimIP_Oct3.TabIndex = 6
        Me.txtSlimIP_Oct3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDot3
        '
        Me.lblDot3.AutoSize = True
        Me.lblDot3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDot3.Location = New System.Drawing.Point(288, 42)
        Me.lblDot3.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDot3.Name = "lblDot3"
        Me.lblDot3.TabIndex = 7
        Me.lblDot3.Text = "."
        '
        'txtSlimIP_Oct4
        '
        Me.txtSlimIP_Oct4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSlimIP_Oct4.Location = New System.Drawing.Point(302, 44)
        Me.txtSlimIP_Oct4.MaxLength = 3
        Me.txtSlimIP_Oct4.Name = "txtSlimIP_Oct4"
        Me.txtSlimIP_Oct4.Size = New System.Drawing.Size(49, 22)
        Me.txtSlimIP_Oct4.TabIndex = 8
        Me.txtSlimIP_Oct4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnRemoteIPAddr
        '
        Me.btnRemoteIPAddr.Location = New System.Drawing.Point(370, 42)
        Me.btnRemoteIPAddr.Name = "btnRemoteIPAddr"
        Me.btnRemoteIPAddr.Size = New System.Drawing.Size(32, 26)
        Me.btnRemoteIPAddr.TabIndex = 9
        Me.btnRemoteIPAddr.Text = "..."
        Me.btnRemoteIPAddr.UseVisualStyleBackColor = True
        '
        'lblSubnet
        '
        Me.lblSubnet.AutoSize = True
        Me.lblSubnet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubnet.Location = New System.Drawing.Point(12, 83)
        Me.lblSubnet.Name = "lblSubnet"
        Me.lblSubnet.TabIndex = 10
        Me.lblSubnet.Text = "Subnet Mask:"
        '
        'txtSubMsk_Oct1
        '
        Me.txtSubMsk_Oct1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubMsk_Oct1.Location = New System.Drawing.Point(110, 80)
        Me.txtSubMsk_Oct1.MaxLength = 3
        Me.txtSubMsk_Oct1.Name = "txtSubMsk_Oct1"
        Me.txtSubMsk_Oct1.Size = New System.Drawing.Size(49, 22)
        Me.txtSubMsk_Oct1.TabIndex = 11
        Me.txtSubMsk_Oct1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDot4
        '
        Me.lblDot4.AutoSize = True
        Me.lblDot4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDot4.Location = New System.Drawing.Point(160, 78)
        Me.lblDot4.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDot4.Name = "lblDot4"
        Me.lblDot4.TabIndex = 12
        Me.lblDot4.Text = "."
        '
        'txtSubMsk_Oct2
        '
        Me.txtSubMsk_Oct2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubMsk_Oct2.Location = New System.Drawing.Point(174, 80)
        Me.txtSubMsk_Oct2.MaxLength = 3
        Me.txtSubMsk_Oct2.Name = "txtSubMsk_Oct2"
        Me.txtSubMsk_Oct2.Size = New System.Drawing.Size(49, 22)
        Me.txtSubMsk_Oct2.TabIndex = 13
        Me.txtSubMsk_Oct2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDot5
        '
        Me.lblDot5.AutoSize = True
        Me.lblDot5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDot5.Location = New System.Drawing.Point(224, 78)
        Me.lblDot5.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDot5.Name = "lblDot5"
        Me.lblDot5.TabIndex = 14
        Me.lblDot5.Text = "."
        '
        'txtSubMsk_Oct3
        '
        Me.txtSubMsk_Oct3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubMsk_Oct3.Location = New System.Drawing.Point(238, 80)
        Me.txtSubMsk_Oct3.MaxLength = 3
        Me.txtSubMsk_Oct3.Name = "txtSubMsk_Oct3"
        Me.txtSubMsk_Oct3.Size = New System.Drawing.Size(49, 22)
        Me.txtSubMsk_Oct3.TabIndex = 15
        Me.txtSubMsk_Oct3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDot6
        '
        Me.lblDot6.AutoSize = True
        Me.lblDot6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDot6.Location = New System.Drawing.Point(288, 78)
        Me.lblDot6.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDot6.Name = "lblDot6"
        Me.lblDot6.TabIndex = 16
        Me.lblDot6.Text = "."
        '
        'txtSubMsk_Oct4
        '
        Me.txtSubMsk_Oct4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSubMsk_Oct4.Location = New System.Drawing.Point(302, 80)
        Me.txtSubMsk_Oct4.MaxLength = 3
        Me.txtSubMsk_Oct4.Name = "txtSubMsk_Oct4"
        Me.txtSubMsk_Oct4.Size = New System.Drawing.Size(49, 22)
        Me.txtSubMsk_Oct4.TabIndex = 17
        Me.txtSubMsk_Oct4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnRemoteSubnet
        '
        Me.btnRemoteSubnet.Location = New System.Drawing.Point(370, 78)
        Me.btnRemoteSubnet.Name = "btnRemoteSubnet"
        Me.btnRemoteSubnet.Size = New System.Drawing.Size(32, 26)
        Me.btnRemoteSubnet.TabIndex = 18
        Me.btnRemoteSubnet.Text = "..."
        Me.btnRemoteSubnet.UseVisualStyleBackColor = True
        '
        'lblGateway
        '
        Me.lblGateway.AutoSize = True
        Me.lblGateway.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGateway.Location = New System.Drawing.Point(12, 119)
        Me.lblGateway.Name = "lblGateway"
        Me.lblGateway.TabIndex = 19
        Me.lblGateway.Text = "Gateway:"
        '
        'txtGateway_Oct1
        '
        Me.txtGateway_Oct1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGateway_Oct1.Location = New System.Drawing.Point(110, 116)
        Me.txtGateway_Oct1.MaxLength = 3
        Me.txtGateway_Oct1.Name = "txtGateway_Oct1"
        Me.txtGateway_Oct1.Size = New System.Drawing.Size(49, 22)
        Me.txtGateway_Oct1.TabIndex = 20
        Me.txtGateway_Oct1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDot7
        '
        Me.lblDot7.AutoSize = True
        Me.lblDot7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDot7.Location = New System.Drawing.Point(160, 114)
        Me.lblDot7.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDot7.Name = "lblDot7"
        Me.lblDot7.TabIndex = 21
        Me.lblDot7.Text = "."
        '
        'txtGateway_Oct2
        '
        Me.txtGateway_Oct2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGateway_Oct2.Location = New System.Drawing.Point(174, 116)
        Me.txtGateway_Oct2.MaxLength = 3
        Me.txtGateway_Oct2.Name = "txtGateway_Oct2"
        Me.txtGateway_Oct2.Size = New System.Drawing.Size(49, 22)
        Me.txtGateway_Oct2.TabIndex = 22
        Me.txtGateway_Oct2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDot8
        '
        Me.lblDot8.AutoSize = True
        Me.lblDot8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDot8.Location = New System.Drawing.Point(224, 114)
        Me.lblDot8.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDot8.Name = "lblDot8"
        Me.lblDot8.TabIndex = 23
        Me.lblDot8.Text = "."
        '
        'txtGateway_Oct3
        '
        Me.txtGateway_Oct3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGateway_Oct3.Location = New System.Drawing.Point(238, 116)
        Me.txtGateway_Oct3.MaxLength = 3
        Me.txtGateway_Oct3.Name = "txtGateway_Oct3"
        Me.txtGateway_Oct3.Size = New System.Drawing.Size(49, 22)
        Me.txtGateway_Oct3.TabIndex = 24
        Me.txtGateway_Oct3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDot9
        '
        Me.lblDot9.AutoSize = True
        Me.lblDot9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDot9.Location = New System.Drawing.Point(288, 114)
        Me.lblDot9.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDot9.Name = "lblDot9"
        Me.lblDot9.TabIndex = 25
        Me.lblDot9.Text = "."
        '
        'txtGateway_Oct4
        '
        Me.txtGateway_Oct4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGateway_Oct4.Location = New System.Drawing.Point(302, 116)
        Me.txtGateway_Oct4.MaxLength = 3
        Me.txtGateway_Oct4.Name = "txtGateway_Oct4"
        Me.txtGateway_Oct4.Size = New System.Drawing.Size(49, 22)
        Me.txtGateway_Oct4.TabIndex = 26
        Me.txtGateway_Oct4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnGatewayAddr
        '
        Me.btnGatewayAddr.Location = New System.Drawing.Point(370, 114)
        Me.btnGatewayAddr.Name = "btnGatewayAddr"
        Me.btnGatewayAddr.Size = New System.Drawing.Size(32, 26)
        Me.btnGatewayAddr.TabIndex = 27
        Me.btnGatewayAddr.Text = "..."
        Me.btnGatewayAddr.UseVisualStyleBackColor = True
        '
        'lblTCPport
        '
        Me.lblTCPport.AutoSize = True
        Me.lblTCPport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTCPport.Location = New System.Drawing.Point(12, 155)
        Me.lblTCPport.Name = "lblTCPport"
        Me.lblTCPport.TabIndex = 28
        Me.lblTCPport.Text = "TCP Port:"
        '
        'txtTCPport
        '
        Me.txtTCPport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTCPport.Location = New System.Drawing.Point(110, 152)
        Me.txtTCPport.Name = "txtTCPport"
        Me.txtTCPport.Size = New System.Drawing.Size(113, 22)
        Me.txtTCPport.TabIndex = 29
        '
        'txtRemoteIPAddr
        '
        Me.txtRemoteIPAddr.Location = New System.Drawing.Point(410, 44)
        Me.txtRemoteIPAddr.Name = "txtRemoteIPAddr"
        Me.txtRemoteIPAddr.Size = New System.Drawing.Size(30, 20)
        Me.txtRemoteIPAddr.TabIndex = 30
        Me.txtRemoteIPAddr.Visible = False
        '
        'txtRemoteSubnet
        '
        Me.txtRemoteSubnet.Location = New System.Drawing.Point(410, 80)
        Me.txtRemoteSubnet.Name = "txtRemoteSubnet"
        Me.txtRemoteSubnet.Size = New System.Drawing.Size(30, 20)
        Me.txtRemoteSubnet.TabIndex = 31
        Me.txtRemoteSubnet.Visible = False
        '
        'txtGatewayAddr
        '
        Me.txtGatewayAddr.Location = New System.Drawing.Point(410, 116)
        Me.txtGatewayAddr.Name = "txtGatewayAddr"
        Me.txtGatewayAddr.Size = New System.Drawing.Size(30, 20)
        Me.txtGatewayAddr.TabIndex = 32
        Me.txtGatewayAddr.Visible = False
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(110, 192)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(113, 36)
        Me.btnOK.TabIndex = 33
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(238, 192)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(164, 36)
        Me.btnCancel.TabIndex = 34
        Me.btnCancel.Text = "Keep Saved Settings"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ChooseCommsSetup
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(414, 242)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.txtGatewayAddr)
        Me.Controls.Add(Me.txtRemoteSubnet)
        Me.Controls.Add(Me.txtRemoteIPAddr)
        Me.Controls.Add(Me.txtTCPport)
        Me.Controls.Add(Me.lblTCPport)
        Me.Controls.Add(Me.btnGatewayAddr)
        Me.Controls.Add(Me.txtGateway_Oct4)
        Me.Controls.Add(Me.lblDot9)
        Me.Controls.Add(Me.txtGateway_Oct3)
        Me.Controls.Add(Me.lblDot8)
        Me.Controls.Add(Me.txtGateway_Oct2)
        Me.Controls.Add(Me.lblDot7)
        Me.Controls.Add(Me.txtGateway_Oct1)
        Me.Controls.Add(Me.lblGateway)
        Me.Controls.Add(Me.btnRemoteSubnet)
        Me.Controls.Add(Me.txtSubMsk_Oct4)
        Me.Controls.Add(Me.lblDot6)
        Me.Controls.Add(Me.txtSubMsk_Oct3)
        Me.Controls.Add(Me.lblDot5)
        Me.Controls.Add(Me.txtSubMsk_Oct2)
        Me.Controls.Add(Me.lblDot4)
        Me.Controls.Add(Me.txtSubMsk_Oct1)
        Me.Controls.Add(Me.lblSubnet)
        Me.Controls.Add(Me.btnRemoteIPAddr)
        Me.Controls.Add(Me.txtSlimIP_Oct4)
        Me.Controls.Add(Me.lblDot3)
        Me.Controls.Add(Me.txtSlimIP_Oct3)
        Me.Controls.Add(Me.lblDot2)
        Me.Controls.Add(Me.txtSlimIP_Oct2)
        Me.Controls.Add(Me.lblDot1)
        Me.Controls.Add(Me.txtSlimIP_Oct1)
        Me.Controls.Add(Me.lblIP)
        Me.Controls.Add(Me.lblPrompt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChooseCommsSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Connection Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPrompt As System.Windows.Forms.Label
    Friend WithEvents lblIP As System.Windows.Forms.Label
    Friend WithEvents txtSlimIP_Oct1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDot1 As System.Windows.Forms.Label
    Friend WithEvents txtSlimIP_Oct2 As System.Windows.Forms.TextBox
    Friend WithEvents lblDot2 As System.Windows.Forms.Label
    Friend WithEvents txtSlimIP_Oct3 As System.Windows.Forms.TextBox
    Friend WithEvents lblDot3 As System.Windows.Forms.Label
    Friend WithEvents txtSlimIP_Oct4 As System.Windows.Forms.TextBox
    Friend WithEvents btnRemoteIPAddr As System.Windows.Forms.Button
    Friend WithEvents lblSubnet As System.Windows.Forms.Label
    Friend WithEvents txtSubMsk_Oct1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDot4 As System.Windows.Forms.Label
    Friend WithEvents txtSubMsk_Oct2 As System.Windows.Forms.TextBox
    Friend WithEvents lblDot5 As System.Windows.Forms.Label
    Friend WithEvents txtSubMsk_Oct3 As System.Windows.Forms.TextBox
    Friend WithEvents lblDot6 As System.Windows.Forms.Label
    Friend WithEvents txtSubMsk_Oct4 As System.Windows.Forms.TextBox
    Friend WithEvents btnRemoteSubnet As System.Windows.Forms.Button
    Friend WithEvents lblGateway As System.Windows.Forms.Label
    Friend WithEvents txtGateway_Oct1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDot7 As System.Windows.Forms.Label
    Friend WithEvents txtGateway_Oct2 As System.Windows.Forms.TextBox
    Friend WithEvents lblDot8 As System.Windows.Forms.Label
    Friend WithEvents txtGateway_Oct3 As System.Windows.Forms.TextBox
    Friend WithEvents lblDot9 As System.Windows.Forms.Label
    Friend WithEvents txtGateway_Oct4 As System.Windows.Forms.TextBox
    Friend WithEvents btnGatewayAddr As System.Windows.Forms.Button
    Friend WithEvents lblTCPport As System.Windows.Forms.Label
    Friend WithEvents txtTCPport As System.Windows.Forms.TextBox
    Friend WithEvents txtRemoteIPAddr As System.Windows.Forms.TextBox
    Friend WithEvents txtRemoteSubnet As System.Windows.Forms.TextBox
    Friend WithEvents txtGatewayAddr As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
