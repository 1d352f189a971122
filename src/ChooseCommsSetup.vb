Public Class ChooseCommsSetup

    ' Octet boxes in NumPad code order: 265-268 IP, 269-272 subnet, 273-276 gateway.
    Private OctetBoxes() As System.Windows.Forms.TextBox

    ''' <summary>
    ''' The start-up copy of Configure's TCP/IP group. It shows the values just read from the
    ''' hardware ini; the three hidden boxes hold the whole addresses as in Configure.
    ''' </summary>
    Private Sub ChooseCommsSetup_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        OctetBoxes = {txtSlimIP_Oct1, txtSlimIP_Oct2, txtSlimIP_Oct3, txtSlimIP_Oct4, _
                      txtSubMsk_Oct1, txtSubMsk_Oct2, txtSubMsk_Oct3, txtSubMsk_Oct4, _
                      txtGateway_Oct1, txtGateway_Oct2, txtGateway_Oct3, txtGateway_Oct4}

        txtRemoteIPAddr.Text = Hardware_Remote_IP
        txtRemoteSubnet.Text = Hardware_Remote_SubNet
        txtGatewayAddr.Text = Hardware_Gateway_IP
        txtTCPport.Text = CStr(Hardware_TCP_Port)
        For i As Integer = 0 To 3
            OctetBoxes(i).Text = Hardware_Rem_IP_Oct(i).ToString
            OctetBoxes(i + 4).Text = Hardware_Rem_SM_Oct(i).ToString
            OctetBoxes(i + 8).Text = Hardware_Rem_GW_Oct(i).ToString
        Next
    End Sub

    ''' <summary>
    ''' Opens the keypad on a box; Main.Keypad_Update codes 245 and 265-276 write the entry back.
    ''' Yellow marks the box being edited, as in Configure.
    ''' </summary>
    Private Sub Box_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles _
        txtSlimIP_Oct1.MouseDown, txtSlimIP_Oct2.MouseDown, txtSlimIP_Oct3.MouseDown, txtSlimIP_Oct4.MouseDown, _
        txtSubMsk_Oct1.MouseDown, txtSubMsk_Oct2.MouseDown, txtSubMsk_Oct3.MouseDown, txtSubMsk_Oct4.MouseDown, _
        txtGateway_Oct1.MouseDown, txtGateway_Oct2.MouseDown, txtGateway_Oct3.MouseDown, txtGateway_Oct4.MouseDown, _
        txtTCPport.MouseDown

        Dim txtBox As System.Windows.Forms.TextBox = sender

        If Software_Keypad = True Then
            NumPad.Show()
            If txtBox Is txtTCPport Then
                NumPad.Tag = 245
            Else
                NumPad.Tag = 265 + Array.IndexOf(OctetBoxes, txtBox)
            End If
            NumPad.txtNumericEntry.Text = txtBox.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()
        End If
        txtBox.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' The "..." buttons edit a whole address (codes 244, 246, 247) and open the keypad even
    ''' when Software_Keypad is off, as Configure's buttons do.
    ''' </summary>
    Private Sub btnAddress_Click(sender As System.Object, e As System.EventArgs) Handles btnRemoteIPAddr.Click, btnRemoteSubnet.Click, btnGatewayAddr.Click
        Dim iFirst As Integer

        NumPad.Show()
        If sender Is btnRemoteIPAddr Then
            NumPad.Tag = 244
            iFirst = 0
        ElseIf sender Is btnRemoteSubnet Then
            NumPad.Tag = 246
            iFirst = 4
        Else
            NumPad.Tag = 247
            iFirst = 8
        End If
        NumPad.txtNumericEntry.Text = OctetBoxes(iFirst).Text & "." & OctetBoxes(iFirst + 1).Text & "." & OctetBoxes(iFirst + 2).Text & "." & OctetBoxes(iFirst + 3).Text
        NumPad.txtNumericEntry.SelectAll()
        NumPad.BringToFront()
    End Sub

    ''' <summary>
    ''' Stores the settings as Configure.btnTCPupdate_Click does and writes the hardware ini. The
    ''' monitor is not connected yet, so nothing is queued for it.
    ''' </summary>
    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Dim sIP_Test As String

        Hardware_Remote_IP = txtRemoteIPAddr.Text
        Hardware_Remote_SubNet = txtRemoteSubnet.Text

        ' A rejected address keeps the value of the hidden box, as in Configure.
        sIP_Test = txtSlimIP_Oct1.Text & "." & txtSlimIP_Oct2.Text & "." & txtSlimIP_Oct3.Text & "." & txtSlimIP_Oct4.Text
        If sIP_Test = "0.0.0.0" Or sIP_Test = "127.0.0.1" Then
            MsgBox(sIP_Test & " is not a valid address.", , "Input Error")
        Else
            Hardware_Remote_IP = sIP_Test
        End If
        Hardware_Rem_IP_Oct = Hardware_Remote_IP.Split(".")

        sIP_Test = txtSubMsk_Oct1.Text & "." & txtSubMsk_Oct2.Text & "." & txtSubMsk_Oct3.Text & "." & txtSubMsk_Oct4.Text
        If sIP_Test = "0.0.0.0" Or sIP_Test = "127.0.0.1" Then
            MsgBox(sIP_Test & " is not a valid subnet mask.", , "Input Error")
        Else
            Hardware_Remote_SubNet = sIP_Test
        End If
        Hardware_Rem_SM_Oct = Hardware_Remote_SubNet.Split(".")

        ' Empty gateway octets count as 0.
        For i As Integer = 8 To 11
            If OctetBoxes(i).Text = Nothing Then OctetBoxes(i).Text = "0"
        Next
        Hardware_Gateway_IP = txtGateway_Oct1.Text & "." & txtGateway_Oct2.Text & "." & txtGateway_Oct3.Text & "." & txtGateway_Oct4.Text
        Hardware_Rem_GW_Oct = Hardware_Gateway_IP.Split(".")

        Configure.Read_TCP_Port(txtTCPport)

        Configure.WriteHardwareINI(True)

        Write_Monitor_Window("Remote IP address changed to " & Hardware_Remote_IP & " @TCP Port " & txtTCPport.Text)
        Write_Log("Remote IP address changed to " & Hardware_Remote_IP & " @TCP Port " & txtTCPport.Text)

        Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Main_Load waits for bStartupCommsUpdated, so every way of closing sets it.
    ''' </summary>
    Private Sub ChooseCommsSetup_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        bStartupCommsUpdated = True
    End Sub

End Class
