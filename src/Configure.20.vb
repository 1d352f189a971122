' Handles the Configure form's settings edits: logout timer, PressNet TCP port, Bluetooth alias
' and pairing, signature folder, calibration gains and mode, gain voltage, resolver offset and the
' external app option. Most handlers follow one path. A value goes into a Write_Map cell or a
' module setting, a numbered Write_bits flag is raised to mark the change, and the change is
' reported through Write_Monitor_Window and Write_Log. Settings kept in the software INI are saved
' through WriteSoftwareINI instead of a flag. Edited boxes turn yellow while a change is pending
' and several go back to white once it is taken or refused, and with Software_Keypad on, tapping a
' box opens AlphaPad or NumPad with a Tag number naming the target.
Imports System.IO
Imports System.Math
Imports System.Runtime.InteropServices.Marshal



Partial Public Class Configure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every keystroke marks the box as pending, and only Enter (character 13) commits it. Enter
    ''' turns the box white and is swallowed, so no further handling or beep follows.
    ''' </summary>
    Private Sub txtLogoutMinutes_KeyPress(ByVal sender As Object, ByVal e As Windows.Forms.KeyPressEventArgs) Handles txtLogoutMinutes.KeyPress
        Me.txtLogoutMinutes.BackColor = Color.Yellow

        If (Asc(e.KeyChar) = 13) Then
            Me.txtLogoutMinutes.BackColor = Color.White
            e.Handled = True
            If IsNothing(Val(Me.txtLogoutMinutes.Text)) Then
                Main.tmrLogout.Enabled = False
                Me.txtLogoutMinutes.Text = "0"
                Write_Monitor_Window("Logout timer disabled")
                Write_Log("Logout timer disabled")
            Else
                ' Val returns 0 for empty or non-numeric text, so such entries disable the timer
                ' just like an explicit 0, as do negative minutes. More than 35791 minutes does not
                ' fit the Integer interval, so it is refused, the saved value is put back and
                ' nothing is saved.
                If 60000 * Val(Me.txtLogoutMinutes.Text) > Integer.MaxValue Then
                    MessageBox.Show("Logout Minutes Must Be Less Than 35792.", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Software_Logout_Timer holds the last accepted minutes, so an oversized entry
                    ' such as 40000 is replaced by it.
                    Me.txtLogoutMinutes.Text = Software_Logout_Timer.ToString
                    Exit Sub
                ElseIf 60000 * Val(Me.txtLogoutMinutes.Text) < 1 Then
                    ' Only the timer is stopped here, and the entered text stays in the box, so a
                    ' typed 0 or -3 is saved as is by WriteSoftwareINI below.
                    Main.tmrLogout.Enabled = False
                    Write_Monitor_Window("Logout timer disabled")
                    Write_Log("Logout timer disabled")

                Else
                    Main.tmrLogout.Enabled = True
                    ' Minutes are converted to milliseconds, so 5 gives 300000 and 1.5 gives
                    ' 90000. Interval is an Integer and must be at least 1, so entries outside that
                    ' range are handled above instead.
                    Main.tmrLogout.Interval = 60000 * Val(Me.txtLogoutMinutes.Text)
                    Write_Monitor_Window("Logout timer changed to " & Me.txtLogoutMinutes.Text & " minutes")
                    Write_Log("Logout timer changed to " & Me.txtLogoutMinutes.Text & " minutes")

                End If
            End If
            ' This runs after both the disable and the change branches, but not after an oversized
            ' entry, because that branch leaves through Exit Sub first.
            WriteSoftwareINI()
        End If
    End Sub

    Private Sub btnPNTCPupdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPNTCPupdate.Click
        ' CInt rounds the port text. Empty or non-numeric text is refused before anything is
        ' written or the write bit is set.
        If Not IsNumeric(Me.txtPNTCPport.Text) Then
            MessageBox.Show("TCP Port Must Be A Number.", "Invalid Port Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Both the outgoing Write_Map cell and the Map copy get the same port, so code reading
        ' Map(5, 6) sees the new value at once. Text such as 502.4 is rounded by CInt to 502.
        Write_Map(5, 6) = CInt(Me.txtPNTCPport.Text)
        Map(5, 6) = CInt(Me.txtPNTCPport.Text)
        txtPNTCPport.BackColor = Color.White
        ' Flag 74 marks the port cell as changed.
        Write_bits(74) = True

        Write_Monitor_Window("PressNet TCP Port changed to " & Me.txtPNTCPport.Text)
        Write_Log("PressNet TCP Port changed to " & Me.txtPNTCPport.Text)
    End Sub

    ''' <summary>
    ''' Rebuilds Com_lbl_BTname from Map(10, 8) through Map(10, 15). Each word carries two
    ''' characters, high byte first, so &amp;H4142 yields "AB". Reading stops at the first control
    ''' character, such as a zero byte, which gives at most 16 characters, the same limit
    ''' txtDiscoverAs_KeyPress enforces.
    ''' </summary>
    Sub getBlueToothAlias()
        Dim cTemp As Char
        Dim iTemp As Integer

        'Display Alias
        Com_lbl_BTname = ""

        For iTemp = 0 To 7
            cTemp = Convert.ToChar(Map(10, 8 + iTemp) >> 8)
            ' Exit For leaves the whole loop, so a terminator in either half of a word ends the
            ' alias there.
            If Char.IsControl(cTemp) Then Exit For
            Com_lbl_BTname &= cTemp
            cTemp = Convert.ToChar(Map(10, 8 + iTemp) And &HFF)
            If Char.IsControl(cTemp) Then Exit For
            Com_lbl_BTname &= cTemp
        Next
    End Sub

    Private Sub btnBTDiscoverUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBTDiscoverUpdate.Click
        ' The text box is logged as it stands and flag 76 is raised. The alias characters are not
        ' put into Write_Map by this method.
        Write_Monitor_Window("Bluetooth Alias changed to " & Me.txtDiscoverAs.Text)
        Write_Log("Bluetooth Alias changed to " & Me.txtDiscoverAs.Text)
        Write_bits(76) = True
    End Sub

    Private Sub btnBTPair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBTPair.Click
        Write_Monitor_Window("Bluetooth pairing started. Device is discoverable for 60 seconds.")
        Write_Log("Bluetooth pairing started.")
        ' Flag 77 requests pairing. This handler only logs and flags.
        Write_bits(77) = True
    End Sub

    Private Sub btnBTClearDevices_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btBTClearDevices.Click
        Write_Monitor_Window("All Bluetooth device pairings cleared.")
        Write_Log("All Bluetooth device pairings cleared.")
        ' Flag 78 requests that all pairings be cleared, with no confirmation asked first.
        Write_bits(78) = True
    End Sub

    ''' <summary>
    ''' Tag 30 tells AlphaPad which box the entry belongs to. The current text is preloaded and
    ''' selected, so typing on the pad replaces it.
    ''' </summary>
    Private Sub txtDiscoverAs_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDiscoverAs.MouseDown
        If Software_Keypad Then
            AlphaPad.Show()   ' Make entry with software keypad
            AlphaPad.Tag = 30
            AlphaPad.txtEntry.Text = txtDiscoverAs.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        Me.txtDiscoverAs.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' On Enter the alias must be 1 to 16 characters. A refused entry is replaced with
    ''' Com_lbl_BTname, the last accepted alias, and an accepted one becomes the new Com_lbl_BTname.
    ''' </summary>
    Private Sub txtDiscoverAs_KeyPress(ByVal sender As Object, ByVal e As Windows.Forms.KeyPressEventArgs) Handles txtDiscoverAs.KeyPress
        txtDiscoverAs.BackColor = Color.Yellow
        If (Asc(e.KeyChar) = 13) Then
            If txtDiscoverAs.Text = vbNullString Or txtDiscoverAs.Text.Length > 16 Then
                MessageBox.Show(" Bluetooth Alias Must Be Between 1 and 16 Characters.", "Invalid Name Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtDiscoverAs.Text = Com_lbl_BTname
            Else
                Com_lbl_BTname = txtDiscoverAs.Text
            End If
            txtDiscoverAs.BackColor = Color.White
            e.Handled = True
        End If
    End Sub

    Private Sub btnBrowseSigSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowseSigSave.Click
        ' The dialog opens at the current folder. Cancel leaves the box, log and INI untouched.
        FolderBrowserDialog2.SelectedPath = txtSigSaveDirectory.Text
        If FolderBrowserDialog2.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The box takes the new path before the Try, so it keeps that path even if logging or
            ' WriteSoftwareINI fails and the error is shown.
            txtSigSaveDirectory.Text = FolderBrowserDialog2.SelectedPath
            Try
                Write_Monitor_Window("Signature storage path name changed to " & txtSigSaveDirectory.Text)
                Write_Log("Signature storage path name changed to " & txtSigSaveDirectory.Text)
                WriteSoftwareINI()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If
    End Sub

    Private Sub txtSigSaveDirectory_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtSigSaveDirectory.MouseDown
        If Software_Keypad Then
            AlphaPad.Show()   ' Make entry with software keypad
            ' Tag 31 routes the AlphaPad entry to the signature folder box.
            AlphaPad.Tag = 31
            AlphaPad.txtEntry.Text = txtSigSaveDirectory.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        Me.txtSigSaveDirectory.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Computes a gain from typed load cell weights for each channel group. Vpeak = peak * 1.25 /
    ''' 1024 * 2.5, and gain = Vpeak / 10 * 32767 / total weight. The gain is rounded to one decimal
    ''' and stored times ten. For example, a peak of 1024 gives Vpeak 3.125, and with 100 total
    ''' weight the gain is 102.396875. That formats as "102.4", so 1024 is written. Every exception,
    ''' including the zero-weight throws, ends in the message box.
    ''' </summary>
    Private Sub btnApplyPPT_Click(sender As Object, e As System.EventArgs) Handles btnApplyPPT.Click

        Try
            Dim Vpeak As Double
            Dim NewGain As Double
            Dim strTemp As String
            Dim TotalWeight As Double

            ' iNum_Channels picks the rows written. With 2 channels it writes rows 0 to 2, with 4
            ' it writes rows 0 to 4, with 7 it writes rows 0 to 7, and any other count writes rows
            ' 0 to 9. Only rows 0 and 5 get computed gains, and the others copy their NewGainCh
            ' box times ten.
            Select Case iNum_Channels
                Case 2
                    Vpeak = map_PeakTons(0) * 1.25 / 1024 * 2.5
                    ' Val reads empty boxes as 0. If the total is zero, the apply stops before
                    ' dividing and nothing is committed.
                    TotalWeight = Val(txtLRLoad_Cell.Text) + Val(txtRRLoad_Cell.Text)
                    If TotalWeight = 0 Then Throw New DivideByZeroException("Total load cell weight must not be zero.")
                    NewGain = Vpeak / 10 * 32767 / TotalWeight
                    strTemp = Format(NewGain, "0.0")
                    Write_Map(0, 9) = CInt(Val(strTemp) * 10)
                    ' Val of an empty or non-numeric gain box is 0, so such a box writes 0 to its
                    ' row.
                    Write_Map(1, 9) = CInt(Val(NewGainCh1.Text) * 10)
                    Write_Map(2, 9) = CInt(Val(NewGainCh2.Text) * 10)
                    ' Flag 6 is raised only after every row of the group is written, and the boxes
                    ' are cleared only after that.
                    Write_bits(6) = True

                    'Now clean up
                    NewGainCh1.BackColor = Color.White
                    NewGainCh2.BackColor = Color.White
                    txtLRLoad_Cell.Clear()
                    txtRRLoad_Cell.Clear()
                Case 4
                    Vpeak = map_PeakTons(0) * 1.25 / 1024 * 2.5
                    TotalWeight = Val(txtLRLoad_Cell.Text) + Val(txtRRLoad_Cell.Text) + Val(txtLFLoad_Cell.Text) + Val(txtRFLoad_Cell.Text)
                    If TotalWeight = 0 Then Throw New DivideByZeroException("Total load cell weight must not be zero.")
                    NewGain = Vpeak / 10 * 32767 / TotalWeight
                    strTemp = Format(NewGain, "0.0")
                    Write_Map(0, 9) = CInt(Val(strTemp) * 10)
                    Write_Map(1, 9) = CInt(Val(NewGainCh1.Text) * 10)
                    Write_Map(2, 9) = CInt(Val(NewGainCh2.Text) * 10)
                    Write_Map(3, 9) = CInt(Val(NewGainCh3.Text) * 10)
                    Write_Map(4, 9) = CInt(Val(NewGainCh4.Text) * 10)
                    Write_bits(6) = True

                    'Now clean up
                    NewGainCh1.BackColor = Color.White
                    NewGainCh2.BackColor = Color.White
                    NewGainCh3.BackColor = Color.White
                    NewGainCh4.BackColor = Color.White
                    txtLRLoad_Cell.Clear()
                    txtRRLoad_Cell.Clear()
                    txtLFLoad_Cell.Clear()
                    txtRFLoad_Cell.Clear()
                Case 7
                    Vpeak = map_PeakTons(0) * 1.25 / 1024 * 2.5
                    TotalWeight = Val(txtLRLoad_Cell.Text) + Val(txtRRLoad_Cell.Text) + Val(txtLFLoad_Cell.Text) + Val(txtRFLoad_Cell.Text)
                    If TotalWeight = 0 Then Throw New DivideByZeroException("Total load cell weight must not be zero.")
                    NewGain = Vpeak / 10 * 32767 / TotalWeight
                    strTemp = Format(NewGain, "0.0")
                    Write_Map(0, 9) = CInt(Val(strTemp) * 10)
                    Write_Map(1, 9) = CInt(Val(NewGainCh1.Text) * 10)
                    Write_Map(2, 9) = CInt(Val(NewGainCh2.Text) * 10)
                    Write_Map(3, 9) = CInt(Val(NewGainCh3.Text) * 10)
                    Write_Map(4, 9) = CInt(Val(NewGainCh4.Text) * 10)

                    ' The second group's peak comes from Map(5, 25) in this case, while the Case
                    ' Else path uses map_PeakTons(5).
                    Vpeak = Map(5, 25) * 1.25 / 1024 * 2.5
                    TotalWeight = Val(txtCH6Load_Cell.Text) + Val(txtCH7Load_Cell.Text)
                    ' If this second total is zero, rows 0 to 4 of Write_Map were already written
                    ' above. Flag 6 stays unset and none of the boxes are cleared.
                    If TotalWeight = 0 Then Throw New DivideByZeroException("Total load cell weight must not be zero.")
                    NewGain = Vpeak / 10 * 32767 / TotalWeight
                    strTemp = Format(NewGain, "0.0")
                    Write_Map(5, 9) = CInt(Val(strTemp) * 10)
                    Write_Map(6, 9) = CInt(Val(NewGainCh6.Text) * 10)
                    Write_Map(7, 9) = CInt(Val(NewGainCh7.Text) * 10)
                    Write_bits(6) = True

                    'Now clean up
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
                Case Else

                    Vpeak = map_PeakTons(0) * 1.25 / 1024 * 2.5
                    TotalWeight = Val(txtLRLoad_Cell.Text) + Val(txtRRLoad_Cell.Text) + Val(txtLFLoad_Cell.Text) + Val(txtRFLoad_Cell.Text)
                    If TotalWeight = 0 Then Throw New DivideByZeroException("Total load cell weight must not be zero.")
                    NewGain = Vpeak / 10 * 32767 / TotalWeight
                    strTemp = Format(NewGain, "0.0")
                    Write_Map(0, 9) = CInt(Val(strTemp) * 10)
                    Write_Map(1, 9) = CInt(Val(NewGainCh1.Text) * 10)
                    Write_Map(2, 9) = CInt(Val(NewGainCh2.Text) * 10)
                    Write_Map(3, 9) = CInt(Val(NewGainCh3.Text) * 10)
                    Write_Map(4, 9) = CInt(Val(NewGainCh4.Text) * 10)

                    Vpeak = map_PeakTons(5) * 1.25 / 1024 * 2.5
                    TotalWeight = Val(txtCH6Load_Cell.Text) + Val(txtCH7Load_Cell.Text) + Val(txtCH8Load_Cell.Text) + Val(txtCH9Load_Cell.Text)
                    ' As with 7 channels, a zero total here comes after rows 0 to 4 are written,
                    ' and flag 6 and the clean-up are skipped.
                    If TotalWeight = 0 Then Throw New DivideByZeroException("Total load cell weight must not be zero.")
                    NewGain = Vpeak / 10 * 32767 / TotalWeight
                    strTemp = Format(NewGain, "0.0")
                    Write_Map(5, 9) = CInt(Val(strTemp) * 10)
                    Write_Map(6, 9) = CInt(Val(NewGainCh6.Text) * 10)
                    Write_Map(7, 9) = CInt(Val(NewGainCh7.Text) * 10)
                    Write_Map(8, 9) = CInt(Val(NewGainCh8.Text) * 10)
                    Write_Map(9, 9) = CInt(Val(NewGainCh9.Text) * 10)
                    Write_bits(6) = True

                    'Now clean up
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
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Acts as a one-shot, since the timer is disabled before anything is shown. The high byte of
    ''' Map(11, 8) gives the gain voltage target: 0 is 2.0V, 1 is 2.5V, 2 is 4.0V, and any other
    ''' value is shown as "???".
    ''' </summary>
    Private Sub AZErrorTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrAZError.Tick
        Dim strTemp As String
        Select Case Map(11, 8) >> 8
            Case 0
                strTemp = "2.0V"
            Case 1
                strTemp = "2.5V"
            Case 2
                strTemp = "4.0V"
            Case Else
                strTemp = "???"
        End Select

        tmrAZError.Enabled = False
        ' The message shows only while bCaptureMode(0) is set. bCaptureMode(3) then picks the gain
        ' text over the zero text.
        If bCaptureMode(0) = True Then
            If bCaptureMode(3) = True Then
                MessageBox.Show("Could not complete Gain Adjustment. One or more" & vbCrLf & "channels were too far out of range of target voltage." & vbCrLf & _
                                "Adjust the LED bargraph to " & strTemp & " by using the" & vbCrLf & "gain pots and try again.", _
                                "Attention!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("Could not complete Zero Adjustment. One or more" & vbCrLf & "channels were too far out of balance." & vbCrLf & _
                                "Adjust the LED bargraph to 0.0V by using the" & vbCrLf & "zero pots and try again.", _
                                "Attention!", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            ' Flag 83 is raised only when a message was shown. A tick with bCaptureMode(0) clear
            ' just stops the timer.
            Write_bits(83) = True   'Reset uP cal flag
        End If
    End Sub

    ''' <summary>
    ''' Runs when the list closes, not on every index change. Nothing is logged or flagged if the
    ''' chosen index already equals the high byte of Map(11, 8), so closing the list without a new
    ''' choice does nothing.
    ''' </summary>
    Private Sub cbCalVoltage_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbCalVoltage.DropDownClosed
        If cbCalVoltage.SelectedIndex <> (Map(11, 8) >> 8) Then
            Dim strTemp As String = Nothing

            Select Case cbCalVoltage.SelectedIndex
                Case 0
                    strTemp = "2.0V"
                Case 1
                    strTemp = "2.5V"
                Case 2
                    strTemp = "4.0V"
                Case Else
                    strTemp = "Unknown"
            End Select
            Write_Monitor_Window("Gain Voltage changed to " & strTemp)
            Write_Log("Gain Voltage changed to " & strTemp)
            ' Flag 80 marks the voltage change. The new index itself is not written to Write_Map
            ' here.
            Write_bits(80) = True
        End If
    End Sub

    ''' <summary>
    ''' Acts only when leaving Cal# mode, so clicking PPT while already in PPT does nothing. Flag 84
    ''' is raised and the grid is redrawn for PPT. The English text is also the fallback for other
    ''' languages.
    ''' </summary>
    Private Sub rbCalMethodPPT_Click(sender As Object, e As EventArgs) Handles rbCalMethodPPT.Click
        If bStandardCal = True Then
            bStandardCal = False
            Write_bits(84) = True
            If rbCalMethodPPT.Checked Then
                If Language = "English" Then
                    Write_Monitor_Window("Calibration mode changed to PPT")
                    Write_Log("Calibration mode changed to PPT")
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Modo de calibración cambiado a PPT")
                    Write_Log("Modo de calibración cambiado a PPT")
                Else
                    Write_Monitor_Window("Calibration mode changed to PPT")
                    Write_Log("Calibration mode changed to PPT")
                End If
            End If
            UpdateForCalModeChg()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the PPT handler. It acts only when leaving PPT mode and raises flag 85 instead.
    ''' </summary>
    Private Sub rbCalMethodGain_Click(sender As Object, e As EventArgs) Handles rbCalMethodGain.Click
        If bStandardCal = False Then
            bStandardCal = True
            Write_bits(85) = True
            If rbCalMethodGain.Checked Then
                If Language = "English" Then
                    Write_Monitor_Window("Calibration mode changed to Cal#")
                    Write_Log("Calibration mode changed to Cal#")
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Modo de calibración cambiado a Cal#")
                    Write_Log("Modo de calibración cambiado a Cal#")
                Else
                    Write_Monitor_Window("Calibration mode changed to Cal#")
                    Write_Log("Calibration mode changed to Cal#")
                End If
            End If
            UpdateForCalModeChg()
        End If
    End Sub

    ''' <summary>
    ''' Redraws the calibration grid for the current bStandardCal mode, filling channels 1 to 4, and
    ''' 6 to 9 when iNum_Channels is above 4.
    ''' </summary>
    Private Sub UpdateForCalModeChg()
        Dim dblTemp(9) As Double
        Dim iTemp(9) As Integer

        If bStandardCal = True Then
            For j As Integer = 1 To 4
                ' Cal# value = Map(j, 9) * Map(j, 21) / 1024 / 10^Hardware_DP_Int. One extra
                ' decimal place is used when that value divided by Map(j, 21) is under 0.2. For
                ' example, with Hardware_DP_Int 1, Map(j, 9) 1000 and Map(j, 21) 500, the value is
                ' 48.828125 and the ratio about 0.098, so it shows as 48.83. A zero Map(j, 21)
                ' gives 0 / 0 = NaN, which fails the test and keeps the normal places.
                dblTemp(j) = (Map(j, 9) * Map(j, 21)) / 1024 / (10 ^ Hardware_DP_Int)
                If (dblTemp(j) / Map(j, 21)) < 0.2 Then
                    iTemp(j) = Hardware_DP_Int + 1
                Else
                    iTemp(j) = Hardware_DP_Int 'Decimal places to print out
                End If
            Next
            NewGainCh1.Text = Math.Round(dblTemp(1), iTemp(1))
            NewGainCh2.Text = Math.Round(dblTemp(2), iTemp(2))
            NewGainCh3.Text = Math.Round(dblTemp(3), iTemp(3))
            NewGainCh4.Text = Math.Round(dblTemp(4), iTemp(4))
            If iNum_Channels > 4 Then
                For j As Integer = 6 To 9
                    dblTemp(j) = (Map(j, 9) * Map(j, 21)) / 1024 / (10 ^ Hardware_DP_Int)
                    If (dblTemp(j) / Map(j, 21)) < 0.2 Then
                        iTemp(j) = Hardware_DP_Int + 1
                    Else
                        iTemp(j) = Hardware_DP_Int 'Decimal places to print out
                    End If
                Next
                NewGainCh6.Text = Math.Round(dblTemp(6), iTemp(6))
                NewGainCh7.Text = Math.Round(dblTemp(7), iTemp(7))
                NewGainCh8.Text = Math.Round(dblTemp(8), iTemp(8))
                NewGainCh9.Text = Math.Round(dblTemp(9), iTemp(9))
            End If

            calEnableNewGainColumn(False)
            calEnableLoadCellColumn(False)
            ' In Cal# mode the balance gain column is enabled only when bit value 2 of map_TonMode
            ' is set.
            If (map_TonMode And 2) Then
                calEnableBalGainColumn(True)
            Else
                calEnableBalGainColumn(False)
            End If

            tbCalNewGainHeading.Text = Cal_lbl_NewGain
            btnApplyPPT.Visible = False
            cbCalVoltage.Visible = False
            txtShuntOrGainMsg.Visible = True
            txtShuntOrGainMsg.Enabled = False
            txtShuntOrGainMsg.Text = "Gain must be selected to calculate the Desired Gain."
            txtAdjustZeroMsg.Visible = True
            txtAdjustZeroMsg.Enabled = False
            txtAdjustZeroMsg.Text = "Adjust outputs to 0VDC then click if Balance is not zero."
        Else
            For j As Integer = 1 To 4
                ' PPT mode shows the stored tenths as a gain. This reverses the times-ten storage
                ' in btnApplyPPT, so 1024 shows as "102.4".
                dblTemp(j) = Map(j, 9) / 10
            Next
            NewGainCh1.Text = Format(dblTemp(1), "0.0")
            NewGainCh2.Text = Format(dblTemp(2), "0.0")
            NewGainCh3.Text = Format(dblTemp(3), "0.0")
            NewGainCh4.Text = Format(dblTemp(4), "0.0")
            If iNum_Channels > 4 Then
                For j As Integer = 6 To 9
                    dblTemp(j) = Map(j, 9) / 10
                Next
                NewGainCh6.Text = Format(dblTemp(6), "0.0")
                NewGainCh7.Text = Format(dblTemp(7), "0.0")
                NewGainCh8.Text = Format(dblTemp(8), "0.0")
                NewGainCh9.Text = Format(dblTemp(9), "0.0")
            End If
            calEnableNewGainColumn(True)
            calEnableLoadCellColumn(True)
            calEnableBalGainColumn(True)
            tbCalNewGainHeading.Text = Cal_lbl_PPT
            ' Setting SelectedIndex from code does not close a drop-down, so
            ' cbCalVoltage_SelectedIndexChanged does not log or flag this.
            cbCalVoltage.SelectedIndex = Map(11, 8) >> 8
            btnApplyPPT.Visible = True
            cbCalVoltage.Visible = True
            txtShuntOrGainMsg.Visible = False
        End If
    End Sub

    Private Sub txtDesiredAngle_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtDesiredAngle.MouseDown
        If (Software_Keypad) Then
            NumPad.Show()                     'Make entry with software keypad
            ' Tag 248 routes the NumPad entry to the desired angle. Unlike AlphaPad, no text is
            ' preloaded.
            NumPad.Tag = 248
            NumPad.BringToFront()
        End If
        Me.txtDesiredAngle.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Sets the resolver offset so the current reading becomes the desired angle. map_RsvrPos is
    ''' read into resolverFault, and 999 there is refused as a fault. Val followed by CInt turns
    ''' empty text into 0 and rounds fractions. The angle must be 0 to 359.
    ''' </summary>
    Private Sub btnSetAngle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSetAngle.Click
        Dim resolverOffset As Integer
        Dim resolverAngle As Integer
        Dim subTotal As Integer
        Dim newOffset As Integer
        Dim resolverFault As Integer

        resolverFault = map_RsvrPos
        resolverAngle = CInt(Val(Me.txtDesiredAngle.Text))
        resolverOffset = CInt(Val(Me.txtOffset.Text))

        If resolverFault = 999 Then
            MsgBox("Cannot calculate new offset while resolver is faulted.", 0, "Error")
            Me.txtDesiredAngle.BackColor = Color.White
            Me.txtDesiredAngle.Clear()
        ElseIf resolverAngle < 0 Or resolverAngle > 359 Then
            MsgBox("Your Entry Must Be Between '0' and '359'", 0, "Input Error")
            Me.txtDesiredAngle.BackColor = Color.White
            Me.txtDesiredAngle.Clear()
        Else
            subTotal = resolverAngle - resolverFault
            ' Adding 360 keeps the result non-negative when the desired angle is below the current
            ' reading, and the remainder by 360 then wraps it. For example, offset 10, reading 350 and
            ' desired 0 give 10 + (0 - 350) + 360 = 20.
            newOffset = resolverOffset + subTotal + 360
            If newOffset >= 360 Then
                newOffset = newOffset Mod 360
            End If
            ' bRev2 selects which Write_Map cell holds the offset. In both cases flag 36 marks the
            ' change.
            If bRev2 = True Then
                Write_Map(4, 4) = newOffset
            Else
                Write_Map(5, 4) = newOffset
            End If

            Write_bits(36) = True
            Me.txtDesiredAngle.BackColor = Color.White
            Me.txtDesiredAngle.Clear()
            ' Polling is re-enabled only on this success path. The refused branches leave
            ' bBypass_Poll as it is.
            bBypass_Poll = False    'Allow polling again

            ' All three language branches write the same English text.
            If Language = "English" Then
                Write_Monitor_Window("Resolver offset changed to " & newOffset.ToString)
                Write_Log("Resolver offset changed to " & newOffset.ToString)
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Resolver offset changed to " & newOffset.ToString)
                Write_Log("Resolver offset changed to " & newOffset.ToString)
            Else
                Write_Monitor_Window("Resolver offset changed to " & newOffset.ToString)
                Write_Log("Resolver offset changed to " & newOffset.ToString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Checking the box sets the service name to "Minimized", saves it through WriteSoftwareINI and
    ''' locks the app fields. Unchecking only unlocks them, so the name stays "Minimized" and
    ''' nothing is saved until it is edited elsewhere.
    ''' </summary>
    Private Sub chkExtAppMinimized_Click(sender As Object, e As System.EventArgs) Handles chkExtAppMinimized.Click
        If chkExtAppMinimized.Checked = True Then
            txtServiceName.Text = "Minimized"
            Software_App_Service_Name = txtServiceName.Text
            WriteSoftwareINI()
            txtServiceName.Enabled = False
            txtService.Enabled = False
            txtMaximizerApp.Enabled = False
            btnBrowseAppPath.Enabled = False
        Else
            txtServiceName.Enabled = True
            txtService.Enabled = True
            txtMaximizerApp.Enabled = True
            btnBrowseAppPath.Enabled = True
        End If
    End Sub

End Class
