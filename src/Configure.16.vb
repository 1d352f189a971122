' Event handlers for the configuration form that take operator edits (press label, language,
' monitor model, STI value, shunt choice, load-cell entries and communication mode), store them in
' shared globals, persist them through WriteSoftwareINI or WriteHardwareINI, and report each
' change to both Write_Monitor_Window and Write_Log. Text fields commit only when Enter (character
' 13) arrives in KeyPress. A MouseDown first turns a field yellow and, when Software_Keypad is
' True, opens AlphaPad or NumPad over it. Changes meant for the hardware set entries of Write_bits
' and Write_Map. The calEnable helpers toggle calibration grid columns, gated by iNum_Channels and
' bStandardCal, and the communication-mode handlers stop the current link on Main before starting
' the other.
Imports System.Drawing.Color
Imports ZenleTro.Global_Variables
Imports ZenleTro.Global_Functions
Imports MySql.Data.MySqlClient


Partial Public Class Configure
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' When Software_Keypad is True, the keypad opens with its entry box preloaded and fully
    ''' selected, so typing replaces the current label, and the Tag value 28 is handed to it
    ''' unchanged. The yellow back color is set in every case and marks the field as being edited
    ''' until KeyPress restores white.
    ''' </summary>
    Private Sub txtPress_Label_MouseDown(sender As Object, e As MouseEventArgs) Handles txtPress_Label.MouseDown
        If Software_Keypad = True Then
            AlphaPad.Show()
            AlphaPad.Tag = 28
            AlphaPad.txtEntry.Text = Me.txtPress_Label.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        Me.txtPress_Label.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Commits the press label on Enter. Every keystroke paints the box yellow, and anything other
    ''' than character 13 returns with the box still yellow, so the edit stays pending until Enter.
    ''' </summary>
    Private Sub txtPress_Label_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPress_Label.KeyPress
        Me.txtPress_Label.BackColor = Color.Yellow
        If Asc(e.KeyChar) <> 13 Then Exit Sub  'Need only the Enter key be pressed.

        ' Main.DBNameValid checks the name only when bLocalDBConnection is True. With no local
        ' database connection, any text is accepted and written.
        If bLocalDBConnection = True Then
            If Not Main.DBNameValid(Slim_Address, Me.txtPress_Label.Text) Then ' Database name can not contain spaces, dashes...
                MsgBox("The entered name: " & Me.txtPress_Label.Text & vbNewLine & "contains invalid characters." & vbNewLine _
                       & "Please choose a different name.", vbOKOnly + vbExclamation)
                ' On a rejected name the box goes back to white and its text reverts to
                ' Software_Press_Label, so nothing is written and the previous label is shown
                ' again.
                Me.txtPress_Label.BackColor = White ' Restore the color to white.
                e.Handled = True ' exit this keypress event
                Me.txtPress_Label.Text = Software_Press_Label
                Exit Sub    '"do not send the data."
            End If
        End If

        ' Reached only after validation passes or is skipped. Setting e.Handled keeps the Enter
        ' character from being processed further by the text box.
        WriteSoftwareINI()
        Me.txtPress_Label.BackColor = White ' Restore the color to white.
        e.Handled = True ' exit this keypress event
        Write_Monitor_Window("Press label changed to " & Me.txtPress_Label.Text)
        Write_Log("Press label changed to " & Me.txtPress_Label.Text)
    End Sub

    Private Sub btnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAbout.Click
        AboutBox.Show()
    End Sub

    ''' <summary>
    ''' Enable/Disable certain controls
    ''' </summary>
    Private Sub calEnableTonnageColumn(ByVal colEnable As Boolean)
        ' Unlike the other column helpers, this one changes only Enabled and never Visible. The
        ' four base boxes always follow colEnable, while CH6 to CH9 are touched only when
        ' iNum_Channels exceeds 4 and otherwise keep their earlier state.
        Me.tbCalTonHeading.Enabled = colEnable
        Me.txtLRtonnage.Enabled = colEnable
        Me.txtRRtonnage.Enabled = colEnable
        Me.txtLFtonnage.Enabled = colEnable
        Me.txtRFtonnage.Enabled = colEnable
        If iNum_Channels > 4 Then
            Me.txtCH6tonnage.Enabled = colEnable
            Me.txtCH7tonnage.Enabled = colEnable
            Me.txtCH8tonnage.Enabled = colEnable
            Me.txtCH9tonnage.Enabled = colEnable
        End If
    End Sub

    ''' <summary>
    ''' Enabled follows colEnable for every box in range, but Visible changes only when bStandardCal
    ''' is True, in steps set by the channel count. With iNum_Channels = 6 and bStandardCal True,
    ''' LR, RR, LF and RF are shown (6 &gt; 2), and CH6 and CH7 are enabled and shown (6 &gt; 4).
    ''' CH8 and CH9 are enabled but keep their old visibility, because 6 is not above 7.
    ''' </summary>
    Private Sub calEnableLoadCellColumn(ByVal colEnable As Boolean)
        Me.tbCalLoadCellHeading.Enabled = colEnable
        Me.txtLRLoad_Cell.Enabled = colEnable
        Me.txtRRLoad_Cell.Enabled = colEnable
        Me.txtLFLoad_Cell.Enabled = colEnable
        Me.txtRFLoad_Cell.Enabled = colEnable

        ' With bStandardCal False the Visible flags are left alone, so hiding done by an earlier
        ' call stays in effect.
        If bStandardCal Then
            Me.txtLRLoad_Cell.Visible = colEnable
            Me.txtRRLoad_Cell.Visible = colEnable
            If iNum_Channels > 2 Then
                Me.txtLFLoad_Cell.Visible = colEnable
                Me.txtRFLoad_Cell.Visible = colEnable
            End If
        End If

        If iNum_Channels > 4 Then
            Me.txtCH6Load_Cell.Enabled = colEnable
            Me.txtCH7Load_Cell.Enabled = colEnable
            Me.txtCH8Load_Cell.Enabled = colEnable
            Me.txtCH9Load_Cell.Enabled = colEnable
            If bStandardCal Then
                Me.txtCH6Load_Cell.Visible = colEnable
                Me.txtCH7Load_Cell.Visible = colEnable
                If iNum_Channels > 7 Then
                    Me.txtCH8Load_Cell.Visible = colEnable
                    Me.txtCH9Load_Cell.Visible = colEnable
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Applies the same channel gating as calEnableLoadCellColumn to the balance-gain boxes. LF and
    ''' RF visibility needs more than 2 channels, and CH8 and CH9 visibility needs more than 7.
    ''' </summary>
    Private Sub calEnableBalGainColumn(ByVal colEnable As Boolean)
        Me.tbCalGainHeading.Enabled = colEnable
        Me.txtLRGain.Enabled = colEnable
        Me.txtRRGain.Enabled = colEnable
        Me.txtLFGain.Enabled = colEnable
        Me.txtRFGain.Enabled = colEnable

        If bStandardCal Then
            Me.txtLRGain.Visible = colEnable
            Me.txtRRGain.Visible = colEnable

            If iNum_Channels > 2 Then
                Me.txtLFGain.Visible = colEnable
                Me.txtRFGain.Visible = colEnable
            End If
        End If

        If iNum_Channels > 4 Then
            Me.txtCH6Gain.Enabled = colEnable
            Me.txtCH7Gain.Enabled = colEnable
            Me.txtCH8Gain.Enabled = colEnable
            Me.txtCH9Gain.Enabled = colEnable
            If bStandardCal Then
                Me.txtCH6Gain.Visible = colEnable
                Me.txtCH7Gain.Visible = colEnable
                If iNum_Channels > 7 Then
                    Me.txtCH8Gain.Visible = colEnable
                    Me.txtCH9Gain.Visible = colEnable
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gates the new-gain boxes like the other columns, and also resets their back color to white
    ''' whether the column is being enabled or disabled, which clears any edit highlight. CH6 to CH9
    ''' are reset only when iNum_Channels exceeds 4.
    ''' </summary>
    Private Sub calEnableNewGainColumn(ByVal colEnable As Boolean)
        Me.tbCalNewGainHeading.Enabled = colEnable
        Me.NewGainCh1.Enabled = colEnable
        Me.NewGainCh2.Enabled = colEnable
        Me.NewGainCh3.Enabled = colEnable
        Me.NewGainCh4.Enabled = colEnable

        If bStandardCal Then
            Me.NewGainCh1.Visible = colEnable
            Me.NewGainCh2.Visible = colEnable
            If iNum_Channels > 2 Then
                Me.NewGainCh3.Visible = colEnable
                Me.NewGainCh4.Visible = colEnable
            End If
        End If

        Me.NewGainCh1.BackColor = White
        Me.NewGainCh2.BackColor = White
        Me.NewGainCh3.BackColor = White
        Me.NewGainCh4.BackColor = White

        If iNum_Channels > 4 Then
            Me.NewGainCh6.Enabled = colEnable
            Me.NewGainCh7.Enabled = colEnable
            Me.NewGainCh8.Enabled = colEnable
            Me.NewGainCh9.Enabled = colEnable
            If bStandardCal Then
                Me.NewGainCh6.Visible = colEnable
                Me.NewGainCh7.Visible = colEnable
                If iNum_Channels > 7 Then
                    Me.NewGainCh8.Visible = colEnable
                    Me.NewGainCh9.Visible = colEnable
                End If
            End If
            Me.NewGainCh6.BackColor = White
            Me.NewGainCh7.BackColor = White
            Me.NewGainCh8.BackColor = White
            Me.NewGainCh9.BackColor = White
        End If
    End Sub

    ''' <summary>
    ''' Returns early when the 1M shunt is already selected, so repeated clicks neither raise
    ''' Write_bits(67) again nor add log lines. Both shunt handlers raise the same Write_bits entry,
    ''' and only b1MegShunt records which resistor was chosen.
    ''' </summary>
    Private Sub rdShunt1M_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdShunt1M.Click
        If b1MegShunt = True Then Exit Sub
        b1MegShunt = True
        Write_bits(67) = True
        Write_Monitor_Window("1M shunt enabled")
        Write_Log("1M shunt enabled")
    End Sub

    ''' <summary>
    ''' Mirror of rdShunt1M_Click: acts only while b1MegShunt is True, and clears it.
    ''' </summary>
    Private Sub rdShunt200K_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdShunt200K.Click
        If b1MegShunt = False Then Exit Sub
        b1MegShunt = False
        Write_bits(67) = True
        Write_Monitor_Window("200K shunt enabled")
        Write_Log("200K shunt enabled")
    End Sub

    ''' <summary>
    ''' Enter forwards the raw text to Main.Keypad_Update with code 25, with no number or range
    ''' check here and e.Handled left unset. The RR, LF and RF boxes use 26, 27 and 28, and CH6 to
    ''' CH9 use 130 to 133.
    ''' </summary>
    Private Sub txtLRLoad_Cell_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLRLoad_Cell.KeyPress
        If Asc(e.KeyChar) = 13 Then
            'Need only the Enter key be pressed.
            Main.Keypad_Update(25, Me.txtLRLoad_Cell.Text)
        End If
    End Sub


    Private Sub txtRRLoad_Cell_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRRLoad_Cell.KeyPress
        If Asc(e.KeyChar) = 13 Then
            'Need only the Enter key be pressed.
            Main.Keypad_Update(26, Me.txtRRLoad_Cell.Text)
        End If
    End Sub


    Private Sub txtLFLoad_Cell_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLFLoad_Cell.KeyPress
        If Asc(e.KeyChar) = 13 Then
            'Need only the Enter key be pressed.
            Main.Keypad_Update(27, Me.txtLFLoad_Cell.Text)
        End If
    End Sub


    Private Sub txtRFLoad_Cell_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRFLoad_Cell.KeyPress
        If Asc(e.KeyChar) = 13 Then
            'Need only the Enter key be pressed.
            Main.Keypad_Update(28, Me.txtRFLoad_Cell.Text)
        End If
    End Sub

    ''' <summary>
    ''' These extra-channel boxes are enabled by calEnableLoadCellColumn only when iNum_Channels
    ''' exceeds 4, so this handler cannot fire from a disabled box.
    ''' </summary>
    Private Sub txtCH6Load_Cell_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCH6Load_Cell.KeyPress
        If Asc(e.KeyChar) = 13 Then
            'Need only the Enter key be pressed.
            Main.Keypad_Update(130, Me.txtCH6Load_Cell.Text)
        End If
    End Sub

    Private Sub txtCH7Load_Cell_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCH7Load_Cell.KeyPress
        If Asc(e.KeyChar) = 13 Then
            'Need only the Enter key be pressed.
            Main.Keypad_Update(131, Me.txtCH7Load_Cell.Text)
        End If
    End Sub

    Private Sub txtCH8Load_Cell_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCH8Load_Cell.KeyPress
        If Asc(e.KeyChar) = 13 Then
            'Need only the Enter key be pressed.
            Main.Keypad_Update(132, Me.txtCH8Load_Cell.Text)
        End If
    End Sub

    Private Sub txtCH9Load_Cell_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCH9Load_Cell.KeyPress
        If Asc(e.KeyChar) = 13 Then
            'Need only the Enter key be pressed.
            Main.Keypad_Update(133, Me.txtCH9Load_Cell.Text)
            Me.txtCH9Load_Cell.BackColor = White ' Restore the color to white.
        End If
    End Sub

    ''' <summary>
    ''' Returns early when the selection equals the global Language, so re-selecting the current
    ''' language writes nothing.
    ''' </summary>
    Private Sub cb_Language_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cb_Language.SelectedIndexChanged
        'User wants a different language
        If Me.cb_Language.Text = Language Then Exit Sub
        ' A restart notice appears in the chosen language for the three listed entries. Any other
        ' entry shows no message but still reaches WriteSoftwareINI.
        If Me.cb_Language.Text = "English" Then
            System.Windows.Forms.MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Language Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Me.cb_Language.Text = "Espanol" Then
            System.Windows.Forms.MessageBox.Show("Se recomienda reestrablecer TalsaRo ahora", "Idioma Cambiado", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Me.cb_Language.Text = "中文（简体）" Then
            System.Windows.Forms.MessageBox.Show("建议您立即重新启动TalsaRo", "语言改变", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        WriteSoftwareINI()
    End Sub

    ''' <summary>
    ''' Nothing happens while strMonModel is empty. Otherwise, a selection that differs from
    ''' strMonModel saves the settings, sets bMonModel_Changed and closes Main.
    ''' </summary>
    Private Sub cbMonitorModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbMonitorModel.SelectedIndexChanged
        If strMonModel = "" Then Exit Sub
        If Me.cbMonitorModel.SelectedItem <> strMonModel Then
            WriteSoftwareINI()
            bMonModel_Changed = True
            ' The transport flags are chosen from strMonModel, not from the combo's SelectedItem.
            ' ZT-SLIM and LS-ZT select Ethernet and every other value selects serial, so exactly
            ' one of Hardware_Serial and Hardware_Enet ends True.
            Select Case strMonModel
                Case "ZT-SLIM"
                    Hardware_Serial = False
                    Hardware_Enet = True
                Case "LS-ZT"
                    Hardware_Serial = False
                    Hardware_Enet = True
                Case Else
                    Hardware_Serial = True
                    Hardware_Enet = False
            End Select
            ' Both INI writes run before Main.Close, so the model and transport settings are
            ' written out before the main form closes.
            WriteHardwareINI(False)
            Main.Close()
        End If
    End Sub

    ''' <summary>
    ''' Opens NumPad with Tag 234 but, unlike the AlphaPad handlers, does not preload its entry text
    ''' or color the field.
    ''' </summary>
    Private Sub STItxt_MouseDown(sender As Object, e As MouseEventArgs) Handles STItxt.MouseDown
        If Software_Keypad = True Then
            NumPad.Show()
            NumPad.Tag = 234
            NumPad.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' Rejects non-numeric text and anything above 255. There is no lower-bound check, and CLng
    ''' rounds a fractional entry to a whole number before the bits are split.
    ''' </summary>
    Private Sub Apply_STI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Apply_STI.Click
        If Not IsNumeric(Me.STItxt.Text) Then
            MessageBox.Show("STI Value must be a number.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
        ElseIf CDbl(Me.STItxt.Text) > 255 Then
            MessageBox.Show("STI Value can not be greater than 255.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' The byte is split into nibbles and recombined, with the high nibble moved down to
            ' bits 0-3 and the low nibble up to bits 8-11. For 90 (&H5A): (90 And &HF0) >> 4 = 5
            ' and (90 And &HF) << 8 = 2560, so Write_Map(5, 14) and map_STINo both get 2565
            ' (&HA05).
            STI_Course = (CLng(Me.STItxt.Text) And &HF0) >> 4
            STI_Fine = (CLng(Me.STItxt.Text) And &HF) << 8
            Write_Map(5, 14) = STI_Course + STI_Fine
            ' map_STINo keeps the packed value so that Cancel_STI_Click can rebuild the displayed
            ' number later. Write_bits(68) is raised only after the map entry is set.
            map_STINo = STI_Course + STI_Fine
            STI_Value = Me.STItxt.Text
            Me.STItxt.BackColor = White
            Write_bits(68) = True
            Write_Monitor_Window("STI Value changed to " & Me.STItxt.Text)
            Write_Log("STI Value changed to " & Me.STItxt.Text)
        End If
    End Sub

    Private Sub Cancel_STI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_STI.Click
        ' Reverses the packing done in Apply_STI_Click, starting from map_STINo. With 2565: (2565
        ' And &HFF00) >> 8 = 10 and (2565 And &HFF) << 4 = 80, which gives 90 again, so the box
        ' shows the last applied value and unapplied edits are discarded.
        STI_Fine = (map_STINo And &HFF00) >> 8
        STI_Course = (map_STINo And &HFF) << 4
        STI_Value = STI_Course + STI_Fine
        Me.STItxt.Text = STI_Value
        Me.STItxt.BackColor = White
    End Sub

    ''' <summary>
    ''' Same pattern as the press label: AlphaPad opens with Tag 29 and the current text preselected
    ''' when Software_Keypad is True, then the box turns yellow to mark a pending edit.
    ''' </summary>
    Private Sub txtMaximizerApp_MouseDown(sender As Object, e As MouseEventArgs) Handles txtMaximizerApp.MouseDown
        If Software_Keypad = True Then
            AlphaPad.Show()
            AlphaPad.Tag = 29
            AlphaPad.txtEntry.Text = Me.txtMaximizerApp.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        Me.txtMaximizerApp.BackColor = Color.Yellow
    End Sub

    Private Sub rbCommModeSerial_Click(sender As Object, e As EventArgs) Handles rbCommModeSerial.Click
        ' Only do this on changing from ENET to SERIAL
        If Hardware_Serial = True Then Exit Sub
        Me.gbBaudSettings.Enabled = True
        Me.gbComportSettings.Enabled = True
        Me.btnTCPconnect.Enabled = False
        ' Hardware_Serial is already known to be False here, so this block runs only when
        ' Hardware_Enet is also False, meaning no mode was set. Only then are the dependent groups
        ' and Main's buttons re-enabled and the restart notice shown.
        If Not Hardware_Enet And Not Hardware_Serial Then
            ' The second and third serial port groups appear only for iMonModel 8 or 9.
            If iMonModel = 8 Or iMonModel = 9 Then
                Me.gbSerialPort2.Visible = True
                Me.gbSerialPort3.Visible = True
            Else
                Me.gbSerialPort2.Visible = False
                Me.gbSerialPort3.Visible = False
            End If
            Me.gbPNTCPsettings.Enabled = False
            Me.gbPLCconfig.Enabled = False
            Me.gbBTDeviceName.Enabled = False
            Me.gbBTPairing.Enabled = False
            Me.gbAddress.Enabled = True
            Me.GroupBox9.Enabled = True
            Me.GroupBox6.Enabled = True
            Me.btnFindAddrTCP.Visible = False  'Deactivate the Auto TCP app search
            Me.btnAlarm.Enabled = True
            Me.btnBypass.Enabled = True
            ' For iMonModel 7, btnCalibrate keeps whatever state it had.
            If iMonModel <> 7 Then Me.btnCalibrate.Enabled = True
            Main.btnTonnage.Enabled = True
            Main.btnStatistics.Enabled = True
            Main.btnSetpoints.Enabled = True
            Main.Panel1.Enabled = True
            System.Windows.Forms.MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Communication Mode Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' The flags change before WriteHardwareINI(True) and before the comms restart that
        ' follows.
        Hardware_Enet = False
        Hardware_Serial = True
        WriteHardwareINI(True)
        Write_Monitor_Window("Comm Mode changed to Serial.")
        Write_Log("Comm Mode changed to Serial.")

        ' Order matters here. tmrNetWatch is disabled and ComStartStop cleared before
        ' StopNetComms, and serial comms start only after the network side has been stopped.
        Main.tmrNetWatch.Enabled = False
        ComStartStop = False
        Main.StopNetComms()
        Main.StartSerialComms()

    End Sub

    Private Sub rbCommModeEnet_Click(sender As Object, e As EventArgs) Handles rbCommModeEnet.Click
        ' Only do this on changing from SERIAL to ENET
        If Hardware_Enet = True Then Exit Sub
        Me.btnTCPconnect.Enabled = True
        Me.gbBaudSettings.Enabled = True
        Me.gbTCPIPsettings.Enabled = True
        ' Hardware_Enet is known to be False here, so this runs only when Hardware_Serial is also
        ' False. It fills the address boxes from the Hardware_* globals, re-enables controls on
        ' this form and on Main, and shows the restart notice.
        If Not Hardware_Enet And Not Hardware_Serial Then
            Me.gbBaudSettings.Enabled = True
            Me.gbSerialPort2.Visible = False
            Me.gbSerialPort3.Visible = False
            Me.gbComportSettings.Enabled = False
            Me.gbPNTCPsettings.Enabled = True
            Me.gbPLCconfig.Enabled = True
            Me.gbAddress.Enabled = True
            Me.GroupBox9.Enabled = True
            Me.GroupBox6.Enabled = True
            Me.gbBTDeviceName.Enabled = True
            Me.gbBTPairing.Enabled = True
            Me.btnFindAddrTCP.Visible = False 'Deactivate the Auto TCP app search
            ' set the Slim IP address and Gateway text boxes
            Me.txtRemoteIPAddr.Text = Hardware_Remote_IP
            Me.txtRemoteSubnet.Text = Hardware_Remote_SubNet
            Me.txtGatewayAddr.Text = Hardware_Gateway_IP
            Me.txtTCPport.Text = Hardware_TCP_Port
            Me.txtSlimIP_Oct1.Text = Hardware_Rem_IP_Oct(0).ToString
            Me.txtSlimIP_Oct2.Text = Hardware_Rem_IP_Oct(1).ToString
            Me.txtSlimIP_Oct3.Text = Hardware_Rem_IP_Oct(2).ToString
            Me.txtSlimIP_Oct4.Text = Hardware_Rem_IP_Oct(3).ToString
            Me.txtSubMsk_Oct1.Text = Hardware_Rem_SM_Oct(0).ToString
            Me.txtSubMsk_Oct2.Text = Hardware_Rem_SM_Oct(1).ToString
            Me.txtSubMsk_Oct3.Text = Hardware_Rem_SM_Oct(2).ToString
            Me.txtSubMsk_Oct4.Text = Hardware_Rem_SM_Oct(3).ToString
            Me.txtGateway_Oct1.Text = Hardware_Rem_GW_Oct(0).ToString
            Me.txtGateway_Oct2.Text = Hardware_Rem_GW_Oct(1).ToString
            Me.txtGateway_Oct3.Text = Hardware_Rem_GW_Oct(2).ToString
            Me.txtGateway_Oct4.Text = Hardware_Rem_GW_Oct(3).ToString
            Me.btnAlarm.Enabled = True
            Me.btnBypass.Enabled = True
            Me.btnCalibrate.Enabled = True
            Main.btnTonnage.Enabled = True
            Main.btnStatistics.Enabled = True
            Main.btnSetpoints.Enabled = True
            Main.Panel1.Enabled = True
            System.Windows.Forms.MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Communication Mode Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        ' After the flags flip and WriteHardwareINI(True) runs, the IP, subnet, port and octet
        ' boxes are reloaded from the Hardware_* globals. This way they show the stored values on
        ' every path, not only the no-mode one.
        Hardware_Enet = True
        Hardware_Serial = False
        WriteHardwareINI(True)

        ' redisplay values
        Me.txtRemoteIPAddr.Text = Hardware_Remote_IP
        Me.txtRemoteSubnet.Text = Hardware_Remote_SubNet
        Me.txtTCPport.Text = Hardware_TCP_Port
        Me.txtSlimIP_Oct1.Text = Hardware_Rem_IP_Oct(0).ToString
        Me.txtSlimIP_Oct2.Text = Hardware_Rem_IP_Oct(1).ToString
        Me.txtSlimIP_Oct3.Text = Hardware_Rem_IP_Oct(2).ToString
        Me.txtSlimIP_Oct4.Text = Hardware_Rem_IP_Oct(3).ToString
        Me.txtSubMsk_Oct1.Text = Hardware_Rem_SM_Oct(0).ToString
        Me.txtSubMsk_Oct2.Text = Hardware_Rem_SM_Oct(1).ToString
        Me.txtSubMsk_Oct3.Text = Hardware_Rem_SM_Oct(2).ToString
        Me.txtSubMsk_Oct4.Text = Hardware_Rem_SM_Oct(3).ToString
        Me.txtGateway_Oct1.Text = Hardware_Rem_GW_Oct(0).ToString
        Me.txtGateway_Oct2.Text = Hardware_Rem_GW_Oct(1).ToString
        Me.txtGateway_Oct3.Text = Hardware_Rem_GW_Oct(2).ToString
        Me.txtGateway_Oct4.Text = Hardware_Rem_GW_Oct(3).ToString

        Write_Monitor_Window("Comm Mode changed to TCP/IP Ethernet.")
        Write_Log("Comm Mode changed to TCP/IP Ethernet.")

        ' tmrNetWatch is enabled and ComStartStop cleared, and the serial port is closed (only if
        ' it is open) before StartEthernetComms. This shuts the serial link down before Ethernet
        ' starts.
        Main.tmrNetWatch.Enabled = True
        ComStartStop = False
        If Main.Serial.IsOpen = True Then Main.Serial.Close()
        Main.StartEthernetComms()
    End Sub

End Class
