' Button and input handlers for the Configure form that push settings to the PLC. Most of them
' stage new values in the shared Write_Map array and set a numbered entry in Write_bits; several
' also report the change through Write_Monitor_Window and Write_Log. The two tonnage-mode handlers
' read the current word from Map(1,7) before they build the new one, so Map must already hold the
' controller's value when they run. They also share the scratch fields Hex_Value, Parse_Return and
' Result. The job-save step depends on Job_Settings and on Job_Setpoints(199) being filled in.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Math
Imports SoftwareToolbox
Imports System.IO.Ports
Imports System.Globalization
Imports System.Windows.Forms


Partial Public Class Configure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Any runtime error jumps to Update_PLC_err and leaves silently, with no message. Octet text
    ''' that is not a whole number from 0 to 255 is reported like an invalid address, and the boxes
    ''' are reset before the stored address is changed.
    ''' </summary>
    Private Sub btnPLCupdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPLCupdate.Click
        '
        'Updates and validates the PLC IP Address
        'assumes that #332(OP_0900) Control Word 3 bit 7 is set to 0
        'And there is an ethernet connection to the PLC
        '
        On Error GoTo Update_PLC_err

Validate_addr:
        'To blank address
        If txtPLCIP_Oct1.Text = Nothing Then txtPLCIP_Oct1.Text = "0"
        If txtPLCIP_Oct2.Text = Nothing Then txtPLCIP_Oct2.Text = "0"
        If txtPLCIP_Oct3.Text = Nothing Then txtPLCIP_Oct3.Text = "0"
        If txtPLCIP_Oct4.Text = Nothing Then txtPLCIP_Oct4.Text = "0"
        Dim Address As String = txtPLCIP_Oct1.Text & "." & txtPLCIP_Oct2.Text & "." & txtPLCIP_Oct3.Text & "." & txtPLCIP_Oct4.Text
        Dim Address_Array
        'Invalid address
        If Address = "0.0.0.0" Or Address = "127.0.0.1" Or Not OctetsValid(Address) Then
            ' Or does not short-circuit, so OctetsValid runs even when the address already matched
            ' one of the two refused literals.
            MsgBox(Address & " is not a valid address.", , "Input Error")
            'Reset Address
            txtPLCIP_Oct1.Text = iPLC_Address(0)
            txtPLCIP_Oct2.Text = iPLC_Address(1)
            txtPLCIP_Oct3.Text = iPLC_Address(2)
            txtPLCIP_Oct4.Text = iPLC_Address(3)
            txtPLCIP_Oct1.BackColor = Color.White
            txtPLCIP_Oct2.BackColor = Color.White
            txtPLCIP_Oct3.BackColor = Color.White
            txtPLCIP_Oct4.BackColor = Color.White
            Exit Sub
        End If
        'Address is valid so Set new IP Address
        iPLC_Address(0) = CInt(Val(txtPLCIP_Oct1.Text))
        ' Val then CInt turn the validated box text into the four integers kept in iPLC_Address,
        ' with octet 1 stored at index 0.
        iPLC_Address(1) = CInt(Val(txtPLCIP_Oct2.Text))
        iPLC_Address(2) = CInt(Val(txtPLCIP_Oct3.Text))
        iPLC_Address(3) = CInt(Val(txtPLCIP_Oct4.Text))
        ' The boxes go back to white only after the address has been accepted.
        txtPLCIP_Oct1.BackColor = Color.White
        txtPLCIP_Oct2.BackColor = Color.White
        txtPLCIP_Oct3.BackColor = Color.White
        txtPLCIP_Oct4.BackColor = Color.White



        '
        'Write Data to PLC_Data Array
        '
        Address_Array = Address.Split(".")
        Write_Map(14, 4) = CInt(Address_Array(0)) * 256 + CInt(Address_Array(1))
        ' Map gets the same word as Write_Map, so code that reads Map sees the new address at
        ' once.
        Map(14, 4) = CInt(Address_Array(0)) * 256 + CInt(Address_Array(1))
        Write_Map(14, 5) = CInt(Address_Array(2)) * 256 + CInt(Address_Array(3))
        Map(14, 5) = CInt(Address_Array(2)) * 256 + CInt(Address_Array(3))
        ' txtPLCIPAddr shows the full dotted address only after it has been staged for writing.
        txtPLCIPAddr.Text = Address
        ' Flag 72 marks the staged address words for the write.
        Write_bits(72) = True
        ' The device number is only reported here, taken from the combo's selected index. This
        ' handler does not write it.
        Write_Monitor_Window("PLC IP address changed to " & txtPLCIPAddr.Text & " and Device # set to " & cbPLCDeviceNo.SelectedIndex.ToString)
        Write_Log("PLC IP address changed to " & txtPLCIPAddr.Text & " and Device # set to " & cbPLCDeviceNo.SelectedIndex.ToString)
        Exit Sub

' This label is reached only on a runtime error. Anything assigned before the error stays
' assigned. For example, iPLC_Address can already hold the new octets while Write_Map does not.
Update_PLC_err:
    End Sub


    ''' <summary>
    ''' Selects the mode that is logged and saved as Pendulum. It rewrites the high byte of the
    ''' tonnage word, stages a second word, turns off the envelope and may save the mode to the
    ''' loaded job.
    ''' </summary>
    Private Sub btnServo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnServo.Click
        Try
            'Toggle Other buttons
            btnStandard.BackColor = Color.WhiteSmoke
            btnSTI.BackColor = Color.WhiteSmoke
            btnTFP.BackColor = Color.WhiteSmoke
            btnFirstLevel.BackColor = Color.WhiteSmoke
            ' Orange marks the selected mode button and WhiteSmoke marks the others, so every mode
            ' handler must reset all six buttons.
            btnServo.BackColor = Color.Orange
            btnMultiStrike.BackColor = Color.WhiteSmoke
            ' The channel group is enabled for this mode.
            gbChannels.Enabled = True

            'Set tonnage Mode
            Write_Map(1, 7) = Map(1, 7)
            ' Write_Map(1,7) is first seeded from Map(1,7), so the low byte of the current word is
            ' carried over.
            Parse_Return = Map(1, 7)
            Hex_Value(0) = Hex(Parse_Return)


            ' Left-pads the hex text to four digits. For example, Map(1,7) = 1298 gives "512",
            ' which becomes "0512". Text longer than four digits is left as it is.
            Select Case Hex_Value(0).Length
                Case 4
                Case 3
                    Hex_Value(0) = "0" & Hex_Value(0)
                Case 2
                    Hex_Value(0) = "00" & Hex_Value(0)
                Case 1
                    Hex_Value(0) = "000" & Hex_Value(0)
                Case 0
                    Hex_Value(0) = "0000"
            End Select

            ' Characters 3 and 4 of the padded text are the low byte, so "0512" gives "12".
            Hex_Value(1) = Mid(Hex_Value(0), 3, 2)
            ' The high byte is replaced by 03 and the low byte is kept, so "12" becomes "0312".
            Hex_Value(2) = "03" & Hex_Value(1)

            Write_Monitor_Window("Tonnage Mode set to Pendulum")
            Write_Log("Tonnage Mode set to Pendulum")
            ' Parsing "0312" as hex stores 786. Flag 25 marks the changed tonnage word.
            Write_Map(1, 7) = Int32.Parse(Hex_Value(2), NumberStyles.HexNumber)
            Write_bits(25) = True

            ' The second word, flagged by bit 23, is set to a fixed value for this mode.
            Write_Map(2, 7) = 16384 'Pendulum is priority 2
            Write_bits(23) = True
            ' Unchecking the box in code and setting flag 34 turns the envelope off as part of the
            ' mode change. Nothing is written when the envelope was already off.
            If chkEnableEnv.Checked Then
                chkEnableEnv.Checked = False
                Write_bits(34) = True 'Turn off envelope if it is active
            End If

            ' Job_Settings(1) sets the save policy. "Prompt" asks first, "Always" saves without
            ' asking, and any other value skips saving.
            If Job_Settings(1) = "Prompt" Then
                ' A non-empty Job_Setpoints(199) is taken to mean that a job is loaded. Otherwise
                ' only the error box is shown, and the PLC writes above still stand.
                If Len(Job_Setpoints(199)) > 0 Then
                    ' Job_Settings(0) chooses whether the prompt names the job by its number or by
                    ' its name from the Main form.
                    If Job_Settings(0) = "Number" Then
                        Result = MessageBox.Show("Do you want to save these settings to current job " & Main.txtJobNumber.Text, "Save Job Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Else
                        Result = MessageBox.Show("Do you want to save these settings to current job " & Main.txtJobName.Text, "Save Job Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If
                    If Result = DialogResult.Yes Then
                        Job_Update_Job_Setting("Tonnage_Mode", "PENDULUM")
                    End If
                Else
                    MessageBox.Show("Can't update setpoints. No job loaded.", "Can't update setpoints.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            ElseIf Job_Settings(1) = "Always" Then
                ' The "Always" policy uses the same loaded-job test, but saves without a prompt.
                If Len(Job_Setpoints(199)) > 0 Then
                    Job_Update_Job_Setting("Tonnage_Mode", "PENDULUM")
                Else
                    MessageBox.Show("Can't update setpoints. No job loaded.", "Can't update setpoints.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            ' Any exception shows its full text. Writes staged before the failure are not undone.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same steps as btnServo_Click and differs only in the fixed second word, the log
    ''' text and the saved value "MULTI-STRIKE". A change to one of these two handlers usually needs
    ''' the same change in the other.
    ''' </summary>
    Private Sub btnMultiStrike_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMultiStrike.Click
        Try
            'Toggle Other buttons
            btnStandard.BackColor = Color.WhiteSmoke
            btnSTI.BackColor = Color.WhiteSmoke
            btnTFP.BackColor = Color.WhiteSmoke
            btnFirstLevel.BackColor = Color.WhiteSmoke
            btnServo.BackColor = Color.WhiteSmoke
            btnMultiStrike.BackColor = Color.Orange
            gbChannels.Enabled = True

            'Set tonnage Mode
            Write_Map(1, 7) = Map(1, 7)
            Parse_Return = Map(1, 7)
            Hex_Value(0) = Hex(Parse_Return)


            Select Case Hex_Value(0).Length
                Case 4
                Case 3
                    Hex_Value(0) = "0" & Hex_Value(0)
                Case 2
                    Hex_Value(0) = "00" & Hex_Value(0)
                Case 1
                    Hex_Value(0) = "000" & Hex_Value(0)
                Case 0
                    Hex_Value(0) = "0000"
            End Select


            ' The low byte of the current tonnage word is kept and the high byte becomes 03, the
            ' same result as in the Pendulum handler.
            Hex_Value(1) = Mid(Hex_Value(0), 3, 2)
            Hex_Value(2) = "03" & Hex_Value(1)

            Write_Monitor_Window("Tonnage Mode set to Multi-Strike")
            Write_Log("Tonnage Mode set to Multi-Strike")
            Write_Map(1, 7) = Int32.Parse(Hex_Value(2), NumberStyles.HexNumber)
            Write_bits(25) = True

            ' Only this value, rather than the Pendulum one, is staged in Write_Map(2,7) under
            ' flag 23.
            Write_Map(2, 7) = 20480 'Multi-Strike is priority 2
            Write_bits(23) = True
            If chkEnableEnv.Checked Then
                chkEnableEnv.Checked = False
                Write_bits(34) = True 'Turn off envelope if it is active
            End If

            If Job_Settings(1) = "Prompt" Then
                If Len(Job_Setpoints(199)) > 0 Then
                    If Job_Settings(0) = "Number" Then
                        Result = MessageBox.Show("Do you want to save these settings to current job " & Main.txtJobNumber.Text, "Save Job Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Else
                        Result = MessageBox.Show("Do you want to save these settings to current job " & Main.txtJobName.Text, "Save Job Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If
                    If Result = DialogResult.Yes Then
                        Job_Update_Job_Setting("Tonnage_Mode", "MULTI-STRIKE")
                    End If
                Else
                    MessageBox.Show("Can't update setpoints. No job loaded.", "Can't update setpoints.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            ElseIf Job_Settings(1) = "Always" Then
                If Len(Job_Setpoints(199)) > 0 Then
                    Job_Update_Job_Setting("Tonnage_Mode", "MULTI-STRIKE")
                Else
                    MessageBox.Show("Can't update setpoints. No job loaded.", "Can't update setpoints.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Selects Gray Code as the position device. It highlights its own button among the five device
    ''' buttons and stages the device word.
    ''' </summary>
    Private Sub btnGrayCode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGrayCode.Click
        Try
            'Toggle buttons
            btnThreshold.BackColor = Color.WhiteSmoke
            btnProbe.BackColor = Color.WhiteSmoke
            btnResolver.BackColor = Color.WhiteSmoke
            btnEncoder.BackColor = Color.WhiteSmoke
            btnGrayCode.BackColor = Color.Orange

            'Set Output Resolution
            txtThreshold.Enabled = False
            ' For this device only the angle box stays editable, while the threshold and offset
            ' boxes are disabled.
            txtAngle.Enabled = True
            txtOffset.Enabled = False

            ' The fixed device word for Gray Code is staged and marked with flag 24.
            Write_Map(8, 7) = 1024
            Write_bits(24) = True
            ' Every language branch logs English text, and the Espanol branch differs only by a
            ' trailing period.
            If Language = "English" Then
                Write_Monitor_Window("Position device set to Gray Code")
                Write_Log("Position device set to Gray Code")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Position device set to Gray Code.")
                Write_Log("Position device set to Gray Code.")
            Else
                Write_Monitor_Window("Position device set to Gray Code")
                Write_Log("Position device set to Gray Code")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The action depends on the calibration state. It can request a zero, apply typed gains, or
    ''' request a zero without starting the error timer.
    ''' </summary>
    Private Sub bntAutozero_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAutozero.Click
        ' When bStandardCal is off, bCaptureMode(2) selects flag 12 instead of flag 11.
        If Not bStandardCal Then
            If bCaptureMode(2) Then
                Write_bits(12) = True 'Slowpete Autozero
            Else
                Write_bits(11) = True 'Zero all channels
            End If
            ' tmrAZError is started only in this branch, not in the zero request at the end of the
            ' handler.
            tmrAZError.Enabled = True


        ElseIf bCaptureMode(1) And bCaptureMode(3) Then
            'New Gain, doesn't select a channel and it checks to see if it's a digital drive    
            Try
                ' iNum_Channels decides which gain boxes are read. It must match the boxes on the
                ' form, because every listed box is parsed.
                Select Case iNum_Channels
                    Case 2
                        'Sets New Gain
                        Write_Map(1, 9) = Round(CDbl(NewGainCh1.Text) * 1024 / Map(1, 21) * 10 ^ Hardware_DP_Int)
                        ' Gain word = Round(typed gain * 1024 / Map(ch,21) * 10^Hardware_DP_Int).
                        ' For example, a typed 2.5 with Map(1,21) = 512 and Hardware_DP_Int = 1
                        ' gives 2.5*1024/512*10 = 50.
                        Write_Map(2, 9) = Round(CDbl(NewGainCh2.Text) * 1024 / Map(2, 21) * 10 ^ Hardware_DP_Int)
                        ' Flag 6 is set once, after all gains for the channel count are staged.
                        Write_bits(6) = True

                        'Clear the text box
                        NewGainCh1.BackColor = Color.White
                        NewGainCh2.BackColor = Color.White
                        ' After staging, the gain boxes lose their highlight and the load-cell
                        ' boxes are emptied.
                        txtLRLoad_Cell.Clear()
                        txtRRLoad_Cell.Clear()
                    Case 4
                        'Sets New Gain
                        Write_Map(1, 9) = Round(CDbl(NewGainCh1.Text) * 1024 / Map(1, 21) * 10 ^ Hardware_DP_Int)
                        Write_Map(2, 9) = Round(CDbl(NewGainCh2.Text) * 1024 / Map(2, 21) * 10 ^ Hardware_DP_Int)
                        Write_Map(3, 9) = Round(CDbl(NewGainCh3.Text) * 1024 / Map(3, 21) * 10 ^ Hardware_DP_Int)
                        Write_Map(4, 9) = Round(CDbl(NewGainCh4.Text) * 1024 / Map(4, 21) * 10 ^ Hardware_DP_Int)

                        Write_bits(6) = True

                        'Clear the text box
                        NewGainCh1.BackColor = Color.White
                        NewGainCh2.BackColor = Color.White
                        NewGainCh3.BackColor = Color.White
                        NewGainCh4.BackColor = Color.White

                        txtLRLoad_Cell.Clear()
                        txtRRLoad_Cell.Clear()
                        txtLFLoad_Cell.Clear()
                        txtRFLoad_Cell.Clear()
                    ' Seven channels write channels 1 to 4, 6 and 7. Channel 5 is never written by
                    ' any case.
                    Case 7
                        'Sets New Gain
                        Write_Map(1, 9) = Round(CDbl(NewGainCh1.Text) * 1024 / Map(1, 21) * 10 ^ Hardware_DP_Int)
                        Write_Map(2, 9) = Round(CDbl(NewGainCh2.Text) * 1024 / Map(2, 21) * 10 ^ Hardware_DP_Int)
                        Write_Map(3, 9) = Round(CDbl(NewGainCh3.Text) * 1024 / Map(3, 21) * 10 ^ Hardware_DP_Int)
                        Write_Map(4, 9) = Round(CDbl(NewGainCh4.Text) * 1024 / Map(4, 21) * 10 ^ Hardware_DP_Int)
                        Write_Map(6, 9) = Round(CDbl(NewGainCh6.Text) * 1024 / Map(6, 21) * 10 ^ Hardware_DP_Int)
                        Write_Map(7, 9) = Round(CDbl(NewGainCh7.Text) * 1024 / Map(7, 21) * 10 ^ Hardware_DP_Int)

                        Write_bits(6) = True

                        'Clear the text box
                        NewGainCh1.BackColor = Color.White
                        NewGainCh2.BackColor = Color.White
                        NewGainCh3.BackColor = Color.White
                        NewGainCh4.BackColor = Color.White
                        NewGainCh6.BackColor = Color.White
                        NewGainCh7.BackColor = Color.White

                        txtLRLoad_Cell.Clear()
                        txtRRLoad_Cell.Clear()
                        txtLFLoad_Cell.Clear()
                        txtRFLoad_Cell.Clear()
                        txtCH6Load_Cell.Clear()
                        txtCH7Load_Cell.Clear()
                    ' Any other count, including 0 or counts between the listed cases, writes all
                    ' eight channels 1 to 4 and 6 to 9.
                    Case Else
                        'Sets New Gain
                        Write_Map(1, 9) = Round(CDbl(NewGainCh1.Text) * 1024 / Map(1, 21) * 10 ^ Hardware_DP_Int)
                        Write_Map(2, 9) = Round(CDbl(NewGainCh2.Text) * 1024 / Map(2, 21) * 10 ^ Hardware_DP_Int)
                        Write_Map(3, 9) = Round(CDbl(NewGainCh3.Text) * 1024 / Map(3, 21) * 10 ^ Hardware_DP_Int)
                        Write_Map(4, 9) = Round(CDbl(NewGainCh4.Text) * 1024 / Map(4, 21) * 10 ^ Hardware_DP_Int)
                        Write_Map(6, 9) = Round(CDbl(NewGainCh6.Text) * 1024 / Map(6, 21) * 10 ^ Hardware_DP_Int)
                        Write_Map(7, 9) = Round(CDbl(NewGainCh7.Text) * 1024 / Map(7, 21) * 10 ^ Hardware_DP_Int)
                        Write_Map(8, 9) = Round(CDbl(NewGainCh8.Text) * 1024 / Map(8, 21) * 10 ^ Hardware_DP_Int)
                        Write_Map(9, 9) = Round(CDbl(NewGainCh9.Text) * 1024 / Map(9, 21) * 10 ^ Hardware_DP_Int)


                        Write_bits(6) = True

                        'Clear the text box
                        NewGainCh1.BackColor = Color.White
                        NewGainCh2.BackColor = Color.White
                        NewGainCh3.BackColor = Color.White
                        NewGainCh4.BackColor = Color.White
                        NewGainCh6.BackColor = Color.White
                        NewGainCh7.BackColor = Color.White
                        NewGainCh8.BackColor = Color.White
                        NewGainCh9.BackColor = Color.White

                        txtLRLoad_Cell.Clear()
                        txtRRLoad_Cell.Clear()
                        txtLFLoad_Cell.Clear()
                        txtRFLoad_Cell.Clear()
                        txtCH6Load_Cell.Clear()
                        txtCH7Load_Cell.Clear()
                        txtCH8Load_Cell.Clear()
                        txtCH9Load_Cell.Clear()

                End Select
            Catch ex As Exception
                ' If CDbl fails on box text, the gains staged before that box stay in Write_Map,
                ' but flag 6 and the clearing steps are skipped.
                MsgBox(ex.ToString)
            End Try

        Else
            ' Reached when bStandardCal is on but bCaptureMode(1) and bCaptureMode(3) are not both
            ' set. It sends the same zero request as the first branch but does not start
            ' tmrAZError.
            If bCaptureMode(2) Then
                Write_bits(12) = True 'Slowpete Autozero
            Else
                Write_bits(11) = True 'Zero all channels
            End If
        End If

    End Sub

    ''' <summary>
    ''' On a mouse press, the logout-minutes box can open the shared NumPad form and is always
    ''' marked for editing.
    ''' </summary>
    Private Sub txtLogoutMinutes_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles txtLogoutMinutes.MouseDown
        If Software_Keypad = True Then
            NumPad.Show()
            ' The Tag is set to 239 on each press, after Show, and marks this box as the one being
            ' edited on the NumPad.
            NumPad.Tag = 239
            NumPad.BringToFront()
        End If
        ' The box turns yellow even when the software keypad is off.
        Me.txtLogoutMinutes.BackColor = Color.Yellow
    End Sub
End Class
