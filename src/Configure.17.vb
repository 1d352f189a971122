' Event handlers for the Configure form's communication settings. Choosing "none" as the comm mode
' clears the Ethernet and serial hardware flags, saves them with WriteHardwareINI, logs the
' change, stops the net-watch timer, network comms and serial port, and then greys out the
' settings groups and the related controls on Main. The mouse-down handlers for the address and
' port boxes open the NumPad form when Software_Keypad is on. Each one fills NumPad with the
' current text, gives it a per-field Tag number and turns the box yellow, and key presses turn the
' box yellow as well. The PLC check box and radio buttons flip global PLC flags, log in the
' selected language, and raise entries in Global_Variables.Write_bits. The octet key-press handler
' checks each remote IP octet against 0–255 and moves the focus to the next box.
Partial Class Configure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clicking the "none" option tears down every comm path. The early exit when both hardware
    ''' flags are already False means a repeated click does not log again, save again or show the
    ''' restart message again.
    ''' </summary>
    Private Sub rbCommModeNone_Click(sender As System.Object, e As System.EventArgs) Handles rbCommModeNone.Click
        'stop ethernet and serial communications
        'turn off the timer

        If Global_Variables.Hardware_Enet = False And Global_Variables.Hardware_Serial = False Then Exit Sub 'exit sub if nothing to disable

        ' The TCP/IP, com-port and baud groups are locked first, before any state changes, so they
        ' cannot be edited while the links are being shut down.
        gbBaudSettings.Enabled = False
        gbComportSettings.Enabled = False
        gbTCPIPsettings.Enabled = False

        ' Both flags are cleared before WriteHardwareINI runs, so the saved hardware settings
        ' record that neither Ethernet nor serial is in use.
        Global_Variables.Hardware_Enet = False 'set hardware bools
        Global_Variables.Hardware_Serial = False
        WriteHardwareINI(True)                 'always call a write after changes made

        'log
        Global_Functions.Write_Monitor_Window("Comm Mode disabled.")
        Global_Functions.Write_Log("Comm Mode disabled.")

        ' The net-watch timer is turned off and ComStartStop is cleared before StopNetComms runs.
        Main.tmrNetWatch.Enabled = False
        Global_Variables.ComStartStop = False
        Main.StopNetComms()
        ' The port is closed only when IsOpen reports True, so a port that is already closed is
        ' left alone.
        If Main.Serial.IsOpen Then Main.Serial.Close()

        'warn user to restart program or reapply hardware settings
        Dim themsg As String = "It Is Recommended That You Restart TalsaRo Now"
        ' MessageBox.Show is modal. It comes once the timer and links are stopped, so no poll runs
        ' while it is up.
        MessageBox.Show(themsg, "Communication Mode Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' After the message is dismissed, every comm-related group, including PLC, address and
        ' pairing, is disabled so that none of them can be changed while no comm mode is set.
        gbTCPIPsettings.Enabled = False
        gbPNTCPsettings.Enabled = False
        gbComportSettings.Enabled = False
        gbBaudSettings.Enabled = False
        gbComportSettings.Enabled = False
        gbPLCconfig.Enabled = False
        gbAddress.Enabled = False
        GroupBox9.Enabled = False
        GroupBox6.Enabled = False
        gbBTDeviceName.Enabled = False
        gbBTPairing.Enabled = False

        btnFindAddrTCP.Visible = False


        ' Controls on this form and on Main that depend on live data are disabled as well.
        btnAlarm.Enabled = False
        btnBypass.Enabled = False
        btnCalibrate.Enabled = False
        Main.btnTonnage.Enabled = False
        Main.btnStatistics.Enabled = False
        Main.btnSetpoints.Enabled = False
        Main.Panel1.Enabled = False
        ' The angle and SPM readouts on Main are set to "---" so they do not keep showing the last
        ' values received.
        Main.lblResolverAngle.Text = "---"
        Main.lblSPM.Text = "---"


        ' Both indicators are loaded from the images folder under the application directory, and
        ' both use transmit_off.gif.
        Main.imgTransmit.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_off.gif"
        Main.imgReceive.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_off.gif"

    End Sub

    ''' <summary>
    ''' This is the pattern shared by every MouseDown handler below. With the software keypad on,
    ''' NumPad is shown, tagged with a number for this field and given the current text fully
    ''' selected so typing replaces it. The box turns yellow whether or not the keypad is on.
    ''' </summary>
    Private Sub txtRemoteIPAddr_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRemoteIPAddr.MouseDown

        If Global_Variables.Software_Keypad = True Then

            NumPad.Show()
            ' The Tag is set to 235, the same value btnRemoteIPAddr_Click uses, so the text box
            ' and its button open NumPad with the same tag.
            NumPad.Tag = 235
            NumPad.txtNumericEntry.Text = txtRemoteIPAddr.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()
        End If
        ' Yellow marks the box as edited. The octet handler below sets it back to white when it
        ' rejects a value.
        txtRemoteIPAddr.BackColor = Color.Yellow
    End Sub

    Private Sub btnRemoteIPAddr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoteIPAddr.Click
        NumPad.Show()
        NumPad.Tag = 235
        NumPad.txtNumericEntry.Text = txtSlimIP_Oct1.Text & "." & txtSlimIP_Oct2.Text & "." & txtSlimIP_Oct3.Text & "." & txtSlimIP_Oct4.Text
        NumPad.txtNumericEntry.SelectAll()
        NumPad.BringToFront()
    End Sub

    ''' <summary>
    ''' This opens NumPad for the first remote IP octet with Tag 249. The other three octets use
    ''' 250, 251 and 252 in order.
    ''' </summary>
    Private Sub txtSlimIP_Oct1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSlimIP_Oct1.MouseDown

        If Global_Variables.Software_Keypad = True Then

            NumPad.Show()
            NumPad.Tag = 249

            NumPad.txtNumericEntry.Text = txtSlimIP_Oct1.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()

        End If
        txtSlimIP_Oct1.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' The second remote IP octet uses Tag 250, following the 249–252 sequence.
    ''' </summary>
    Private Sub txtSlimIP_Oct2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSlimIP_Oct2.MouseDown

        If Global_Variables.Software_Keypad = True Then


            NumPad.Show()
            NumPad.Tag = 250

            NumPad.txtNumericEntry.Text = txtSlimIP_Oct2.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtSlimIP_Oct2.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' The third remote IP octet uses Tag 251.
    ''' </summary>
    Private Sub txtSlimIP_Oct3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSlimIP_Oct3.MouseDown

        If Global_Variables.Software_Keypad = True Then


            NumPad.Show()
            NumPad.Tag = 251

            NumPad.txtNumericEntry.Text = txtSlimIP_Oct3.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()

        End If
        txtSlimIP_Oct3.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' The fourth remote IP octet uses Tag 252, the last in the sequence.
    ''' </summary>
    Private Sub txtSlimIP_Oct4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSlimIP_Oct4.MouseDown
        If Global_Variables.Software_Keypad = True Then

            NumPad.Show()
            NumPad.Tag = 252

            NumPad.txtNumericEntry.Text = txtSlimIP_Oct4.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtSlimIP_Oct4.BackColor = Color.Yellow
    End Sub


    ''' <summary>
    ''' The subnet text box uses Tag 237, the same value as btnRemoteSubnet_Click.
    ''' </summary>
    Private Sub txtRemoteSubnet_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRemoteSubnet.MouseDown

        If Global_Variables.Software_Keypad = True Then


            NumPad.Show()
            NumPad.Tag = 237
            NumPad.txtNumericEntry.Text = txtRemoteSubnet.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()
        End If
        txtRemoteSubnet.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Like the remote IP button, this joins the four subnet octet boxes with periods and opens
    ''' NumPad whether or not the software keypad is on.
    ''' </summary>
    Private Sub btnRemoteSubnet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemoteSubnet.Click
        NumPad.Show()
        NumPad.Tag = 237
        NumPad.txtNumericEntry.Text = txtSubMsk_Oct1.Text & "." & txtSubMsk_Oct2.Text & "." & txtSubMsk_Oct3.Text & "." & txtSubMsk_Oct4.Text
        NumPad.txtNumericEntry.SelectAll()
        NumPad.BringToFront()
    End Sub
    ''' <summary>
    ''' The subnet octets use Tags 253 to 256, first octet to fourth.
    ''' </summary>
    Private Sub txtSubMsk_Oct1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSubMsk_Oct1.MouseDown

        If Global_Variables.Software_Keypad = True Then


            NumPad.Show()
            NumPad.Tag = 253

            NumPad.txtNumericEntry.Text = txtSubMsk_Oct1.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtSubMsk_Oct1.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' The second subnet octet uses Tag 254.
    ''' </summary>
    Private Sub txtSubMsk_Oct2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSubMsk_Oct2.MouseDown

        If Global_Variables.Software_Keypad = True Then

            NumPad.Show()
            NumPad.Tag = 254

            NumPad.txtNumericEntry.Text = txtSubMsk_Oct2.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtSubMsk_Oct2.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' The third subnet octet uses Tag 255.
    ''' </summary>
    Private Sub txtSubMsk_Oct3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSubMsk_Oct3.MouseDown

        If Global_Variables.Software_Keypad = True Then

            NumPad.Show()
            NumPad.Tag = 255


            NumPad.txtNumericEntry.Text = txtSubMsk_Oct3.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtSubMsk_Oct3.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' The fourth subnet octet uses Tag 256.
    ''' </summary>
    Private Sub txtSubMsk_Oct4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSubMsk_Oct4.MouseDown

        If Global_Variables.Software_Keypad = True Then


            NumPad.Show()
            NumPad.Tag = 256


            NumPad.txtNumericEntry.Text = txtSubMsk_Oct4.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtSubMsk_Oct4.BackColor = Color.Yellow
    End Sub


    ''' <summary>
    ''' The gateway text box uses Tag 242, the same value as btnGatewayAddr_Click.
    ''' </summary>
    Private Sub txtGatewayAddr_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtGatewayAddr.MouseDown

        If Global_Variables.Software_Keypad = True Then

            NumPad.Show()
            NumPad.Tag = 242
            NumPad.txtNumericEntry.Text = txtGatewayAddr.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtGatewayAddr.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' Typing only marks the box yellow. No value is checked here.
    ''' </summary>
    Private Sub txtGatewayAddr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtGatewayAddr.KeyPress


        txtGatewayAddr.BackColor = Color.Yellow
    End Sub
    Private Sub btnGatewayAddr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGatewayAddr.Click
        NumPad.Show()
        NumPad.Tag = 242
        NumPad.txtNumericEntry.Text = txtGateway_Oct1.Text & "." & txtGateway_Oct2.Text & "." & txtGateway_Oct3.Text & "." & txtGateway_Oct4.Text
        NumPad.txtNumericEntry.SelectAll()
        NumPad.BringToFront()
    End Sub
    ''' <summary>
    ''' The gateway octets use Tags 257 to 260, first octet to fourth.
    ''' </summary>
    Private Sub txtGateway_Oct1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtGateway_Oct1.MouseDown

        If Global_Variables.Software_Keypad = True Then


            NumPad.Show()
            NumPad.Tag = 257

            NumPad.txtNumericEntry.Text = txtGateway_Oct1.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtGateway_Oct1.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' The second gateway octet uses Tag 258.
    ''' </summary>
    Private Sub txtGateway_Oct2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtGateway_Oct2.MouseDown
        If Global_Variables.Software_Keypad = True Then


            NumPad.Show()
            NumPad.Tag = 258

            NumPad.txtNumericEntry.Text = txtGateway_Oct2.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtGateway_Oct2.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' The third gateway octet uses Tag 259.
    ''' </summary>
    Private Sub txtGateway_Oct3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtGateway_Oct3.MouseDown

        If Global_Variables.Software_Keypad = True Then

            NumPad.Show()
            NumPad.Tag = 259


            NumPad.txtNumericEntry.Text = txtGateway_Oct3.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtGateway_Oct3.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' The fourth gateway octet uses Tag 260.
    ''' </summary>
    Private Sub txtGateway_Oct4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtGateway_Oct4.MouseDown

        If Global_Variables.Software_Keypad = True Then


            NumPad.Show()
            NumPad.Tag = 260


            NumPad.txtNumericEntry.Text = txtGateway_Oct4.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtGateway_Oct4.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' The PLC IP octets use Tags 261 to 264, first octet to fourth.
    ''' </summary>
    Private Sub txtPLCIP_Oct1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPLCIP_Oct1.MouseDown

        If Global_Variables.Software_Keypad = True Then


            NumPad.Show()
            NumPad.Tag = 261

            NumPad.txtNumericEntry.Text = txtPLCIP_Oct1.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtPLCIP_Oct1.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' The second PLC IP octet uses Tag 262.
    ''' </summary>
    Private Sub txtPLCIP_Oct2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPLCIP_Oct2.MouseDown

        If Global_Variables.Software_Keypad = True Then


            NumPad.Show()
            NumPad.Tag = 262

            NumPad.txtNumericEntry.Text = txtPLCIP_Oct2.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtPLCIP_Oct2.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' The third PLC IP octet uses Tag 263.
    ''' </summary>
    Private Sub txtPLCIP_Oct3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPLCIP_Oct3.MouseDown

        If Global_Variables.Software_Keypad = True Then


            NumPad.Show()
            NumPad.Tag = 263

            NumPad.txtNumericEntry.Text = txtPLCIP_Oct3.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtPLCIP_Oct3.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' The fourth PLC IP octet uses Tag 264.
    ''' </summary>
    Private Sub txtPLCIP_Oct4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPLCIP_Oct4.MouseDown

        If Global_Variables.Software_Keypad = True Then


            NumPad.Show()
            NumPad.Tag = 264


            NumPad.txtNumericEntry.Text = txtPLCIP_Oct4.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtPLCIP_Oct4.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' The TCP port box uses Tag 236.
    ''' </summary>
    Private Sub txtTCPport_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTCPport.MouseDown

        If Global_Variables.Software_Keypad = True Then


            NumPad.Show()
            NumPad.Tag = 236
            NumPad.txtNumericEntry.Text = txtTCPport.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtTCPport.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' The second port box, txtPNTCPport, uses Tag 240.
    ''' </summary>
    Private Sub txtPNTCPport_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPNTCPport.MouseDown


        If Global_Variables.Software_Keypad = True Then


            NumPad.Show()
            NumPad.Tag = 240
            NumPad.txtNumericEntry.Text = txtPNTCPport.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtPNTCPport.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' When Click is raised, Checked already holds the new state, so the logged message matches
    ''' what the user just chose.
    ''' </summary>
    Private Sub chkPromptForEnet_Click(sender As System.Object, e As System.EventArgs) Handles chkPromptForEnet.Click
        If chkPromptForEnet.Checked = True Then
            Global_Functions.Write_Monitor_Window("Prompt for connection settings at startup enabled")
            Global_Functions.Write_Log("Prompt for connection settings at startup enabled")

        Else
            Global_Functions.Write_Monitor_Window("Prompt for connection settings at startup disabled")
            Global_Functions.Write_Log("Prompt for connection settings at startup disabled")

        End If

        ' The setting is written out right away, in either state, so the choice is saved without a
        ' separate save step.
        WriteSoftwareINI()
    End Sub

    ''' <summary>
    ''' Enabling or disabling PLC comms sets bPLC_Comms_On, logs the change and raises
    ''' Write_bits(71). Any exception is shown in a message box instead of being passed on.
    ''' </summary>
    Private Sub chkEnablePLC_Click(sender As System.Object, e As System.EventArgs) Handles chkEnablePLC.Click
        Try
            If chkEnablePLC.Checked = True Then
                Global_Variables.bPLC_Comms_On = True

                ' Only "Espanol" gets Spanish text. Any other language value falls through to the
                ' English message.
                If Global_Variables.Language = "English" Then
                    Global_Functions.Write_Monitor_Window("PLC Communication Enabled")
                    Global_Functions.Write_Log("PLC Communication Enabled")
                ElseIf Global_Variables.Language = "Espanol" Then
                    Global_Functions.Write_Monitor_Window("PLC comunicación habilitado")
                    Global_Functions.Write_Log("PLC comunicación habilitado")
                Else
                    Global_Functions.Write_Monitor_Window("PLC Communication Enabled")
                    Global_Functions.Write_Log("PLC Communication Enabled")
                End If

                ' In partial mode, enabling PLC comms locks the login button and shows the Master
                ' (PLC) caption.
                If Not Global_Variables.bPLC_Full_Comms Then
                    Main.btnLogin.Enabled = False
                    Main.btnLogin.Text = "Logged In As" & vbNewLine & "Master (PLC)"
                End If

            Else
                Global_Variables.bPLC_Comms_On = False


                If Global_Variables.Language = "English" Then
                    Global_Functions.Write_Monitor_Window("PLC Communication Disabled")
                    Global_Functions.Write_Log("PLC Communication Disabled")
                ElseIf Global_Variables.Language = "Espanol" Then
                    Global_Functions.Write_Monitor_Window("PLC comunicación deshabilitado")
                    Global_Functions.Write_Log("PLC comunicación deshabilitado")
                Else
                    Global_Functions.Write_Monitor_Window("PLC Communication Disabled")
                    Global_Functions.Write_Log("PLC Communication Disabled")
                End If

                ' Restores the normal login button in partial mode, or whenever the lock set when
                ' enabling is still shown.
                If Not Global_Variables.bPLC_Full_Comms OrElse Main.btnLogin.Text = "Logged In As" & vbNewLine & "Master (PLC)" Then
                    Main.btnLogin.Enabled = True
                    Main.btnLogin.Text = Global_Variables.Main_btn_Logout
                End If

            End If

            ' Entry 71 is raised after either branch runs, so it is set on every click of the
            ' check box.
            Global_Variables.Write_bits(71) = True

        Catch ex As Exception

            ' ex.ToString includes the stack trace, so the message box shows the full exception
            ' text.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The guard makes a repeated click on an already-selected Full option do nothing, so
    ''' Write_bits(82) and the log are not raised again.
    ''' </summary>
    Private Sub rbFullPLCcomms_Click(sender As System.Object, e As System.EventArgs) Handles rbFullPLCcomms.Click
        If Not Global_Variables.bPLC_Full_Comms Then
            Global_Variables.bPLC_Full_Comms = True

            ' The extra PLC message label is hidden in full mode, and rbPartialPLCcomms_Click
            ' shows it again.
            lblPLCMssg2.Visible = False

            ' Entry 82 is raised by both this handler and the partial-mode handler whenever the
            ' mode actually changes.
            Global_Variables.Write_bits(82) = True

            Global_Functions.Write_Monitor_Window("PLC Communications Set to Full")
            Global_Functions.Write_Log("PLC Communications Set to Full")
        End If
    End Sub

    ''' <summary>
    ''' The handler acts only when switching away from full mode, so a repeated click on Partial
    ''' does nothing.
    ''' </summary>
    Private Sub rbPartialPLCcomms_Click(sender As System.Object, e As System.EventArgs) Handles rbPartialPLCcomms.Click
        If Global_Variables.bPLC_Full_Comms Then
            Global_Variables.bPLC_Full_Comms = False

            lblPLCMssg2.Visible = True

            ' If serial job loading is off, the serial job box is ticked and the software settings
            ' are saved in the same step.
            If Not Global_Variables.Software_Serial_Job_Load Then
                chkSerialJob.Checked = True
                WriteSoftwareINI()
            End If

            Global_Variables.Write_bits(82) = True

            Global_Functions.Write_Monitor_Window("PLC Communications Set to Job and Login Only")
            Global_Functions.Write_Log("PLC Communications Set to Job and Login Only")

        End If
    End Sub

    ''' <summary>
    ''' The PLC IP text box uses Tag 238, the same value as btnPLCIPAddr_Click.
    ''' </summary>
    Private Sub txtPLCIPAddr_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtPLCIPAddr.MouseDown

        If Global_Variables.Software_Keypad = True Then


            NumPad.Show()
            NumPad.Tag = 238

            NumPad.txtNumericEntry.Text = txtPLCIPAddr.Text
            NumPad.txtNumericEntry.SelectAll()
            NumPad.BringToFront()


        End If
        txtPLCIPAddr.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' A key press only marks the box yellow.
    ''' </summary>
    Private Sub txtPLCIPAddr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPLCIPAddr.KeyPress


        txtPLCIPAddr.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' This joins the four PLC IP octet boxes with periods and opens NumPad with Tag 238, whether
    ''' or not the keypad is on.
    ''' </summary>
    Private Sub btnPLCIPAddr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPLCIPAddr.Click
        NumPad.Show()
        NumPad.Tag = 238
        NumPad.txtNumericEntry.Text = txtPLCIP_Oct1.Text & "." & txtPLCIP_Oct2.Text & "." & txtPLCIP_Oct3.Text & "." & txtPLCIP_Oct4.Text
        NumPad.txtNumericEntry.SelectAll()
        NumPad.BringToFront()
    End Sub
    ''' <summary>
    ''' Typing only marks the box yellow. The octet boxes are checked separately by the handler
    ''' below.
    ''' </summary>
    Private Sub txtRemoteIPAddr_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRemoteIPAddr.KeyPress

        txtRemoteIPAddr.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' This one handler serves all four remote IP octet boxes. It finds which octet fired from the
    ''' box name and acts only on Enter (13), period (46) or Tab (9), so ordinary digits pass
    ''' through unchecked.
    ''' </summary>
    Private Sub txtSlimIP_OctX_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtSlimIP_Oct4.KeyPress, txtSlimIP_Oct3.KeyPress, txtSlimIP_Oct2.KeyPress, txtSlimIP_Oct1.KeyPress
        Dim sel_box As TextBox = DirectCast(sender, TextBox)
        Dim box_name As String = sel_box.Name
        Dim hardware_array_indicator As Integer = 0
        sel_box.BackColor = Color.Yellow
        Dim ch As Char = e.KeyChar
        'check if enter, period or tab was pressed
        If Asc(e.KeyChar) = 13 Or Asc(e.KeyChar) = 46 Or Asc(e.KeyChar) = 9 Then
            ' On a period key, any periods already at the end of the text are trimmed before the
            ' value is checked.
            If Asc(e.KeyChar) = 46 Then sel_box.Text = sel_box.Text.TrimEnd(".")
            ' The octet index comes from the box name: "Oct1" gives 0, "Oct2" gives 1, "Oct3"
            ' gives 2, and anything else gives 3.
            If box_name.Contains("Oct1") Then
                hardware_array_indicator = 0
            ElseIf box_name.Contains("Oct2") Then
                hardware_array_indicator = 1
            ElseIf box_name.Contains("Oct3") Then
                hardware_array_indicator = 2
            Else
                hardware_array_indicator = 3
            End If

            ' Text that is not numeric, including an empty box, fails this test. The box is then
            ' reset to the stored Hardware_Rem_IP_Oct value for that index and turned white.
            If Not IsNumeric(sel_box.Text) Then
                MsgBox("Invalid value. Must be 0 - 255.", vbOKOnly, "Input Error")
                sel_box.Text = Global_Variables.Hardware_Rem_IP_Oct(hardware_array_indicator).ToString
                sel_box.BackColor = Color.White

            ElseIf Val(sel_box.Text) > 255 Then
                ' A numeric value over 255 is handled the same way. For example, "300" fails, and
                ' the box is reset to the stored octet and turned white.
                MsgBox("Invalid value. Must be 0 - 255.", vbOKOnly, "Input Error")
                sel_box.Text = Global_Variables.Hardware_Rem_IP_Oct(hardware_array_indicator).ToString
                sel_box.BackColor = Color.White

            ElseIf sel_box.Text = Nothing Then
                ' Here too, a rejected entry is replaced with the stored octet for this index, and
                ' the box turns white.
                MsgBox("Value cannot be nothing.", vbOKOnly, "Input Error")
                sel_box.Text = Global_Variables.Hardware_Rem_IP_Oct(hardware_array_indicator).ToString
                sel_box.BackColor = Color.White

            Else
                ' A valid value moves the focus to the next octet, so "12" entered in Oct2 (index
                ' 1) moves it to Oct3. Oct4 (index 3) has no next box, so the focus stays where it
                ' is.
                If hardware_array_indicator = 0 Then
                    txtSlimIP_Oct2.Select()
                ElseIf hardware_array_indicator = 1 Then
                    txtSlimIP_Oct3.Select()
                ElseIf hardware_array_indicator = 2 Then
                    txtSlimIP_Oct4.Select()
                End If
            End If
        End If

    End Sub

End Class
