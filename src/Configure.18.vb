Partial Public Class Configure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates one subnet-mask octet when the operator ends the entry, and moves focus to the
    ''' next octet.
    ''' </summary>
    Private Sub txtSubMsk_OctX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSubMsk_Oct1.KeyPress, txtSubMsk_Oct2.KeyPress, txtSubMsk_Oct3.KeyPress, txtSubMsk_Oct4.KeyPress
        Dim kc As Char
        Dim x As Integer
        Dim sControlName As String

        'Only numeric values between 0 and 255 are allowed.

        Dim entry As TextBox = CType(sender, TextBox) 'sender is object. Must define as TextBox to access properties.

        sControlName = entry.Name 'Get the name of the textbox

        x = 0

        ' Yellow marks an unsaved edit. btnTCPupdate_Click resets it to white.
        entry.BackColor = Color.Yellow ' Make text box background yellow
        kc = e.KeyChar
        ' KeyAscii values:
        ' 46=. 13=enter 32=space 27=esc 127=del 8=BS
        If Asc(e.KeyChar) = Keys.Return Or Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Tab Then
            'CR or DOT pressed

            Select Case Asc(e.KeyChar)
                Case 46 'Dot
                    ' Any dot already in the text is dropped before the numeric checks run.
                    entry.Text = entry.Text.TrimEnd(".")
            End Select

            ' Names other than Oct1 to Oct3 map to index 3. The index selects the saved octet to
            ' restore.
            If sControlName.Contains("Oct1") Then
                x = 0
            ElseIf sControlName.Contains("Oct2") Then
                x = 1
            ElseIf sControlName.Contains("Oct3") Then
                x = 2
            Else
                x = 3
            End If
            ' IsNumeric runs first, so Val only sees numeric text.
            If Not IsNumeric(entry.Text) Then
                MsgBox("Invalid value. Must be 0 - 255.", , "Input Error")
                ' A rejected entry goes back to the last saved octet and loses its yellow mark. A
                ' valid entry stays yellow until btnTCPupdate saves it.
                entry.Text = Hardware_Rem_SM_Oct(x).ToString
                entry.BackColor = Color.White
            ElseIf Val(entry.Text) > 255 Then
                MsgBox("Invalid value. Must be 0 - 255.", , "Input Error")
                entry.Text = Hardware_Rem_SM_Oct(x).ToString
                entry.BackColor = Color.White
            ElseIf entry.Text = Nothing Then
                MsgBox("Value cannot be nothing.", , "Input Error")
                entry.Text = Hardware_Rem_SM_Oct(x).ToString
                entry.BackColor = Color.White
            ElseIf x = 0 Then
                ' Focus only moves on to the next box after a valid entry. Oct4 keeps focus.
                txtSubMsk_Oct2.Select()
            ElseIf x = 1 Then
                txtSubMsk_Oct3.Select()
            ElseIf x = 2 Then
                txtSubMsk_Oct4.Select()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same pattern as the subnet-mask handler, for the gateway octets.
    ''' </summary>
    Private Sub txtGW_IP_OctX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGateway_Oct1.KeyPress, txtGateway_Oct2.KeyPress, txtGateway_Oct3.KeyPress, txtGateway_Oct4.KeyPress
        Dim kc As Char
        Dim x As Integer
        Dim sControlName As String

        'Only numeric values between 0 and 255 are allowed.

        Dim entry As TextBox = CType(sender, TextBox) 'sender is object. Must define as TextBox to access properties.

        sControlName = entry.Name 'Get the name of the textbox

        x = 0

        entry.BackColor = Color.Yellow ' Make text box background yellow
        kc = e.KeyChar
        ' KeyAscii values:
        ' 46=. 13=enter 32=space 27=esc 127=del 8=BS
        If Asc(e.KeyChar) = Keys.Return Or Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Tab Then
            'CR or DOT pressed

            Select Case Asc(e.KeyChar)
                Case 46 'Dot
                    entry.Text = entry.Text.TrimEnd(".")
            End Select

            If sControlName.Contains("Oct1") Then
                x = 0
            ElseIf sControlName.Contains("Oct2") Then
                x = 1
            ElseIf sControlName.Contains("Oct3") Then
                x = 2
            Else
                x = 3
            End If
            ' Unlike the other octet boxes, an empty gateway octet is taken as 0 and not reported
            ' as an error.
            If entry.Text = Nothing Then
                entry.Text = "0"
            End If
            If Not IsNumeric(entry.Text) Then
                MsgBox("Invalid value. Must be 0 - 255.", , "Input Error")
                entry.Text = Hardware_Rem_GW_Oct(x).ToString
                entry.BackColor = Color.White
            ElseIf Val(entry.Text) > 255 Then
                MsgBox("Invalid value. Must be 0 - 255.", , "Input Error")
                entry.Text = Hardware_Rem_GW_Oct(x).ToString
                entry.BackColor = Color.White
            ElseIf x = 0 Then
                txtGateway_Oct2.Select()
            ElseIf x = 1 Then
                txtGateway_Oct3.Select()
            ElseIf x = 2 Then
                txtGateway_Oct4.Select()
            End If
        End If

    End Sub

    'Limit the user input of the IP addresses to 0-255 & delineate by dots
    Private Sub txtPLCIP_OctX_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPLCIP_Oct1.KeyPress, txtPLCIP_Oct2.KeyPress, txtPLCIP_Oct3.KeyPress, txtPLCIP_Oct4.KeyPress
        Dim kc As Char
        Dim x As Integer
        Dim sControlName As String

        'Only numeric values between 0 and 255 are allowed.

        Dim entry As TextBox = CType(sender, TextBox) 'sender is object. Must define as TextBox to access properties.

        sControlName = entry.Name 'Get the name of the textbox

        x = 0

        entry.BackColor = Color.Yellow ' Make text box background yellow
        kc = e.KeyChar
        ' KeyAscii values:
        ' 46=. 13=enter 32=space 27=esc 127=del 8=BS
        If Asc(e.KeyChar) = Keys.Return Or Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = Keys.Tab Then
            'CR or DOT pressed

            Select Case Asc(e.KeyChar)
                Case 46 'Dot
                    entry.Text = entry.Text.TrimEnd(".")
            End Select

            If sControlName.Contains("Oct1") Then
                x = 0
            ElseIf sControlName.Contains("Oct2") Then
                x = 1
            ElseIf sControlName.Contains("Oct3") Then
                x = 2
            Else
                x = 3
            End If
            If Not IsNumeric(entry.Text) Then
                MsgBox("Invalid value. Must be 0 - 255.", , "Input Error")
                entry.Text = iPLC_Address(x).ToString 'Retrieve most recent address
                entry.BackColor = Color.White
            ElseIf Val(entry.Text) > 255 Then
                MsgBox("Invalid value. Must be 0 - 255.", , "Input Error")
                entry.Text = iPLC_Address(x).ToString 'Retrieve most recent address
                entry.BackColor = Color.White
            ElseIf entry.Text = Nothing Then
                MsgBox("Value cannot be nothing.", , "Input Error")
                entry.Text = iPLC_Address(x).ToString 'Retrieve most recent address
                entry.BackColor = Color.White
            ElseIf x = 0 Then
                txtPLCIP_Oct2.Select()
            ElseIf x = 1 Then
                txtPLCIP_Oct3.Select()
            ElseIf x = 2 Then
                txtPLCIP_Oct4.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared by all sixteen octet boxes.
    ''' </summary>
    Private Sub IP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSlimIP_Oct4.TextChanged, txtSlimIP_Oct3.TextChanged, txtSlimIP_Oct2.TextChanged, txtSlimIP_Oct1.TextChanged, txtSubMsk_Oct1.TextChanged, txtSubMsk_Oct2.TextChanged, txtSubMsk_Oct3.TextChanged, txtSubMsk_Oct4.TextChanged, txtGateway_Oct1.TextChanged, txtGateway_Oct2.TextChanged, txtGateway_Oct3.TextChanged, txtGateway_Oct4.TextChanged, txtPLCIP_Oct1.TextChanged, txtPLCIP_Oct2.TextChanged, txtPLCIP_Oct3.TextChanged, txtPLCIP_Oct4.TextChanged
        Dim entry As TextBox = CType(sender, TextBox)
        Dim allow As String = "1234567890" ' Allowed elements
        Dim ptr As Integer
        Dim nonvalidpos As Integer
        Dim text As String
        Dim ch As String
        text = entry.Text
        ptr = entry.SelectionStart
        For i As Integer = 0 To entry.Text.Length - 1
            ch = entry.Text.Substring(i, 1)
            ' Every non-digit is stripped, including a dot typed after an octet, so these boxes
            ' only ever hold digits.
            If (True And Not allow.Contains(ch)) Then
                text = text.Replace(ch, String.Empty)
                nonvalidpos = 1
            End If
        Next
        ' Setting Text raises TextChanged again. That pass finds only digits, so it changes
        ' nothing and stops.
        entry.Text = text
        ' The caret moves back one place when any character was removed, whatever the count, and
        ' stays put otherwise.
        entry.Select(ptr - nonvalidpos, 0)
    End Sub

    Private Sub txtTCPport_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTCPport.KeyPress
        txtTCPport.BackColor = Color.Yellow
    End Sub

    Private Sub txtPNTCPport_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPNTCPport.KeyPress
        txtPNTCPport.BackColor = Color.Yellow
    End Sub


    Private Sub txtRemoteSubnet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRemoteSubnet.KeyPress
        txtRemoteSubnet.BackColor = Color.Yellow
    End Sub

    'TCP CommPort Click
    Private Sub btnTCPconnect_Click(sender As System.Object, e As System.EventArgs) Handles btnTCPconnect.Click
        TCPBytesRead = 0 'Clear the bytes read counter
        ' IPAddress.Parse throws if GetIpV4 does not return a valid dotted address.
        Main.localAddr = Net.IPAddress.Parse(Main.GetIpV4)

        If Main.Connected Then
            If Not Main.netServerStart() Then
                Main.bTCPconnected = False
                Main.bRestartNetwork = True ' Let Net_Monitor thread run to get IP address.
                Main.bNetworkConnected = False
            End If
            ' Shown both when the connect could not start and when it did not complete in its
            ' wait; a completed connect replaces it with "Connected." below.
            lblTCP_Status.Text = "Connection failed."
        Else
            lblTCP_Status.Text = "No Network Interface."
        End If

        ' The outcome shown and logged depends only on Main.bTCPconnected, not on the label text
        ' set above.
        If Main.bTCPconnected Then
            Main.SendTimer.Enabled = True
            ComStartStop = True
            DataReceived = True
            lblTCP_Status.Text = "Connected."
            ' The button stays disabled while connected, so a second connect cannot start on top
            ' of this one.
            btnTCPconnect.Enabled = False
            If Language = "English" Then
                Write_Monitor_Window("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                Write_Log("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                Write_Log("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
            Else
                Write_Monitor_Window("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                Write_Log("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
            End If
        Else
            btnTCPconnect.Enabled = True
            If Language = "English" Then
                Write_Monitor_Window("TCP connection failed.")
                Write_Log("TCP connection failed.")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("TCP connection failed.")
                Write_Log("TCP connection failed.")
            Else
                Write_Monitor_Window("TCP connection failed.")
                Write_Log("TCP connection failed.")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the address, mask, gateway and port, packs them into the PLC maps and writes the INI
    ''' file.
    ''' </summary>
    Private Sub btnTCPupdate_Click(sender As System.Object, e As System.EventArgs) Handles btnTCPupdate.Click
        Dim sName_arr As String
        Dim oct_arr As Object
        Dim sIP_Test As String

        'Read the values and assign to parameter variable in case no change is made
        Hardware_Remote_IP = txtRemoteIPAddr.Text
        Hardware_Remote_SubNet = txtRemoteSubnet.Text
        Hardware_Gateway_IP = txtGatewayAddr.Text

        'Verify Gateway IP, else pass 0.0.0.0
        If Hardware_Gateway_IP = "" Then
            Hardware_Gateway_IP = "0.0.0.0"
        End If

        'Assign TalsaRo IP address to array
        sIP_Test = txtSlimIP_Oct1.Text & "." & txtSlimIP_Oct2.Text & "." & txtSlimIP_Oct3.Text & "." & txtSlimIP_Oct4.Text
        ' A rejected address restores the boxes from the saved octets. Hardware_Remote_IP then
        ' keeps the value read from txtRemoteIPAddr.
        If sIP_Test = "0.0.0.0" Or sIP_Test = "127.0.0.1" Or Not OctetsValid(sIP_Test) Then
            MsgBox(sIP_Test & " is not a valid address.", , "Input Error")
            txtSlimIP_Oct1.Text = Hardware_Rem_IP_Oct(0)
            txtSlimIP_Oct2.Text = Hardware_Rem_IP_Oct(1)
            txtSlimIP_Oct3.Text = Hardware_Rem_IP_Oct(2)
            txtSlimIP_Oct4.Text = Hardware_Rem_IP_Oct(3)
            txtSlimIP_Oct1.BackColor = Color.White
            txtSlimIP_Oct2.BackColor = Color.White
            txtSlimIP_Oct3.BackColor = Color.White
            txtSlimIP_Oct4.BackColor = Color.White
        Else
            Hardware_Remote_IP = sIP_Test
            Hardware_Rem_IP_Oct = Hardware_Remote_IP.Split(".")
        End If

        'Verify TalsaRo Sub Mask
        sIP_Test = txtSubMsk_Oct1.Text & "." & txtSubMsk_Oct2.Text & "." & txtSubMsk_Oct3.Text & "." & txtSubMsk_Oct4.Text
        ' Same rejection rule as the device address. A rejected mask keeps the value from
        ' txtRemoteSubnet.
        If sIP_Test = "0.0.0.0" Or sIP_Test = "127.0.0.1" Or Not OctetsValid(sIP_Test) Then
            MsgBox(sIP_Test & " is not a valid subnet mask.", , "Input Error")
            txtSubMsk_Oct1.Text = Hardware_Rem_SM_Oct(0)
            txtSubMsk_Oct2.Text = Hardware_Rem_SM_Oct(1)
            txtSubMsk_Oct3.Text = Hardware_Rem_SM_Oct(2)
            txtSubMsk_Oct4.Text = Hardware_Rem_SM_Oct(3)
            txtSubMsk_Oct1.BackColor = Color.White
            txtSubMsk_Oct2.BackColor = Color.White
            txtSubMsk_Oct3.BackColor = Color.White
            txtSubMsk_Oct4.BackColor = Color.White
        Else
            Hardware_Remote_SubNet = sIP_Test
            Hardware_Rem_SM_Oct = Hardware_Remote_SubNet.Split(".")
        End If

        'Verify Gateway address
        If txtGateway_Oct1.Text = Nothing Then
            txtGateway_Oct1.Text = "0"
        End If
        If txtGateway_Oct2.Text = Nothing Then
            txtGateway_Oct2.Text = "0"
        End If
        If txtGateway_Oct3.Text = Nothing Then
            txtGateway_Oct3.Text = "0"
        End If
        If txtGateway_Oct4.Text = Nothing Then
            txtGateway_Oct4.Text = "0"
        End If

        sIP_Test = txtGateway_Oct1.Text & "." & txtGateway_Oct2.Text & "." & txtGateway_Oct3.Text & "." & txtGateway_Oct4.Text
        ' A rejected gateway keeps the value from txtGatewayAddr.
        If Not OctetsValid(sIP_Test) Then
            MsgBox(sIP_Test & " is not a valid gateway address.", , "Input Error")
            sIP_Test = Hardware_Gateway_IP
        End If
        Hardware_Gateway_IP = sIP_Test
        Hardware_Rem_GW_Oct = Hardware_Gateway_IP.Split(".")

        'Save Remote TCP port to parameter variable
        Read_TCP_Port(txtTCPport)

        'Assign Remote IP octets to map for writing to PLC
        sName_arr = Hardware_Remote_IP
        ' Indexes 0 to 3 need at least four dotted parts, so Hardware_Remote_IP must be a full
        ' dotted address here.
        oct_arr = sName_arr.Split(".")
        Write_Map(6, 4) = (CInt(oct_arr(0)) << 8) + CInt(oct_arr(1))
        ' Map gets the same word as Write_Map so the local copy matches what is queued for the
        ' PLC.
        Map(6, 4) = (CInt(oct_arr(0)) << 8) + CInt(oct_arr(1))
        Write_Map(6, 5) = (CInt(oct_arr(2)) << 8) + CInt(oct_arr(3))
        Map(6, 5) = (CInt(oct_arr(2)) << 8) + CInt(oct_arr(3))

        'Assign Remote Subnet to map for writing to PLC
        sName_arr = Hardware_Remote_SubNet
        oct_arr = sName_arr.Split(".")
        Write_Map(7, 4) = (CInt(oct_arr(0)) << 8) + CInt(oct_arr(1)) 'Pack 2 octets into IO Area
        Map(7, 4) = (CInt(oct_arr(0)) << 8) + CInt(oct_arr(1)) 'Pack 2 octets into IO Array
        Write_Map(7, 5) = (CInt(oct_arr(2)) << 8) + CInt(oct_arr(3)) 'Pack 2 octets into IO Area
        Map(7, 5) = (CInt(oct_arr(2)) << 8) + CInt(oct_arr(3)) 'Pack 2 octets into IO Array

        'Assign Remote Gateway to map for writing to PLC
        sName_arr = Hardware_Gateway_IP
        oct_arr = sName_arr.Split(".")
        ' Gateway words go in rows 6 and 7 of column 6, unlike the IP and subnet, which each fill
        ' one row.
        Write_Map(6, 6) = (CInt(oct_arr(0)) << 8) + CInt(oct_arr(1)) 'Pack 2 octets into IO Area
        Map(6, 6) = (CInt(oct_arr(0)) << 8) + CInt(oct_arr(1)) 'Pack 2 octets into IO Array
        Write_Map(7, 6) = (CInt(oct_arr(2)) << 8) + CInt(oct_arr(3)) 'Pack 2 octets into IO Area
        Map(7, 6) = (CInt(oct_arr(2)) << 8) + CInt(oct_arr(3)) 'Pack 2 octets into IO Array

        ' The port is stored whole in one map cell.
        Write_Map(5, 5) = Hardware_TCP_Port
        Map(5, 5) = Hardware_TCP_Port

        ' The INI file is written only after every map word is set.
        WriteHardwareINI(True)

        'Reset to their normal colors
        txtRemoteIPAddr.BackColor = Color.White
        txtRemoteSubnet.BackColor = Color.White
        txtGatewayAddr.BackColor = Color.White
        txtSlimIP_Oct1.BackColor = Color.White
        txtSlimIP_Oct2.BackColor = Color.White
        txtSlimIP_Oct3.BackColor = Color.White
        txtSlimIP_Oct4.BackColor = Color.White
        txtSubMsk_Oct1.BackColor = Color.White
        txtSubMsk_Oct2.BackColor = Color.White
        txtSubMsk_Oct3.BackColor = Color.White
        txtSubMsk_Oct4.BackColor = Color.White
        txtGateway_Oct1.BackColor = Color.White
        txtGateway_Oct2.BackColor = Color.White
        txtGateway_Oct3.BackColor = Color.White
        txtGateway_Oct4.BackColor = Color.White
        txtTCPport.BackColor = Color.White

        ' These flags are set last, after Map and Write_Map already hold the new words.
        Write_bits(70) = True
        Write_Monitor_Window("Remote IP address changed to " & Hardware_Remote_IP & " @TCP Port " & txtTCPport.Text)
        Write_Log("Remote IP address changed to " & Hardware_Remote_IP & " @TCP Port " & txtTCPport.Text)
        bIPAddr_Changed = True
    End Sub

    ''' <summary>
    ''' Takes the port in box as Hardware_TCP_Port. Text that is not a whole number is refused,
    ''' and the box shows the kept port again.
    ''' </summary>
    Friend Shared Sub Read_TCP_Port(ByVal box As TextBox)
        Dim iPort As Integer
        If Integer.TryParse(box.Text, iPort) Then
            Hardware_TCP_Port = iPort
        Else
            MsgBox(box.Text & " is not a valid port.", , "Input Error")
            box.Text = Hardware_TCP_Port.ToString
        End If
    End Sub

    Private Function OctetsValid(ByVal sAddr As String) As Boolean
        Dim parts() As String = sAddr.Split("."c)
        If parts.Length <> 4 Then Return False
        For Each p As String In parts
            Dim n As Integer
            If Not Integer.TryParse(p, n) OrElse n < 0 OrElse n > 255 Then Return False
        Next
        Return True
    End Function

    Private Sub btnFindAddrTCP_Click(sender As System.Object, e As System.EventArgs) Handles btnFindAddrTCP.Click
        ' Counters are cleared before bit 38 is raised, so the search starts from zero.
        FindTry = 0
        TryCounts = 0
        Write_bits(38) = True
    End Sub

End Class
