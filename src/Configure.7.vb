' Handles the Apply button of a multi-page configuration form and acts on whichever page Page_ID
' selects. On the setup-options page it clears the edit highlight of each control whose Tag is 1,
' copies the maximizer label to the main form's button, and writes the software INI once if
' anything changed. On the alarm-blanking page it packs three-bit groups of the shared
' Alarm_Status array into 16-bit words of the shared Write_Map array for rows 0 to 9, then sets
' bSend_Data. On every page it then calls Configure_Apply_Or_Cancel_Done, reloads options from the
' INI and clears bBypass_Poll, in that order. Any exception along the way is shown in a message
' box.
Imports MySql.Data.MySqlClient
Imports System.Drawing.Color

Partial Public Class Configure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Treats a control's Tag value of 1 as a pending change and 0 as applied. All work sits in one
    ''' Try, so a failure ends in the message box instead of escaping the click handler.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click

        ' Gathers whether any page-5 control had a pending change, so WriteSoftwareINI runs at
        ' most once per Apply rather than once per changed control.
        Dim bWriteINI As Boolean = False
        ' Scratch strings for the upper and lower digit of each packed word. Both are overwritten
        ' before every parse, so no value carries over from one row to the next.
        Dim sAlarm(4) As String

        ' The Try spans both the page work and the three closing calls, so a failure anywhere
        ' skips every step after it.
        Try

            ' Page_ID picks the page. Any value other than 5 or 8 matches no case and changes
            ' nothing here, but it still reaches the closing calls after End Select.
            Select Case Page_ID

                ' Each block below follows one pattern: if Tag is 1, restore the normal
                ' background, set Tag back to 0 so a second Apply does nothing for that control,
                ' and flag the INI for writing. There are six text boxes and eight check boxes,
                ' each checked on its own.
                Case 5  ' *** Setup Options Config Screen 1 ***

                    ' Text boxes go back to White, while the check boxes further down go back to
                    ' the system Control color. These are the two background colors this method
                    ' restores.
                    If txtMaximizerLabel.Tag = 1 Then
                        txtMaximizerLabel.BackColor = White
                        txtMaximizerLabel.Tag = 0
                        ' The maximizer label is the only setting here that is pushed to the
                        ' running UI at once. The main form's button text changes before the INI
                        ' is written, so the button shows the new text even if the write later
                        ' fails.
                        Main.btnMaximizer.Text = txtMaximizerLabel.Text
                        bWriteINI = True
                    End If

                    ' The five channel labels are only cleared of their highlight and persisted
                    ' through the INI write. Nothing on the main form is updated for them in this
                    ' method.
                    If txtChannel0_Label.Tag = 1 Then
                        txtChannel0_Label.BackColor = White
                        txtChannel0_Label.Tag = 0
                        bWriteINI = True
                    End If

                    If txtChannel1_Label.Tag = 1 Then
                        txtChannel1_Label.BackColor = White
                        txtChannel1_Label.Tag = 0
                        bWriteINI = True
                    End If

                    If txtChannel2_Label.Tag = 1 Then
                        txtChannel2_Label.BackColor = White
                        txtChannel2_Label.Tag = 0
                        bWriteINI = True
                    End If

                    If txtChannel3_Label.Tag = 1 Then
                        txtChannel3_Label.BackColor = White
                        txtChannel3_Label.Tag = 0
                        bWriteINI = True
                    End If

                    If txtChannel4_Label.Tag = 1 Then
                        txtChannel4_Label.BackColor = White
                        txtChannel4_Label.Tag = 0
                        bWriteINI = True
                    End If

                    ' From here on the controls are check boxes. Only their highlight and Tag are
                    ' reset; their checked state is not touched in this method.
                    If chkEnableVirtualKeypad.Tag = 1 Then
                        chkEnableVirtualKeypad.BackColor = FromKnownColor(KnownColor.Control)
                        chkEnableVirtualKeypad.Tag = 0
                        bWriteINI = True
                    End If

                    If chkDataLogging.Tag = 1 Then
                        chkDataLogging.BackColor = FromKnownColor(KnownColor.Control)
                        chkDataLogging.Tag = 0
                        bWriteINI = True
                    End If

                    If chkSetupDataEntry.Tag = 1 Then
                        chkSetupDataEntry.BackColor = FromKnownColor(KnownColor.Control)
                        chkSetupDataEntry.Tag = 0
                        bWriteINI = True
                    End If

                    ' The operator-reset and reset-password options are separate controls with
                    ' separate Tags, so applying one does not clear the other's highlight.
                    If chkOperatorResetAlarms.Tag = 1 Then
                        chkOperatorResetAlarms.BackColor = FromKnownColor(KnownColor.Control)
                        chkOperatorResetAlarms.Tag = 0
                        bWriteINI = True
                    End If

                    If chkResetAlarmsPass.Tag = 1 Then
                        chkResetAlarmsPass.BackColor = FromKnownColor(KnownColor.Control)
                        chkResetAlarmsPass.Tag = 0
                        bWriteINI = True
                    End If

                    If chkExitWoutPwd.Tag = 1 Then
                        chkExitWoutPwd.BackColor = FromKnownColor(KnownColor.Control)
                        chkExitWoutPwd.Tag = 0
                        bWriteINI = True
                    End If

                    If chkExternalJob.Tag = 1 Then
                        chkExternalJob.BackColor = FromKnownColor(KnownColor.Control)
                        chkExternalJob.Tag = 0
                        bWriteINI = True
                    End If

                    If chkExternalApp.Tag = 1 Then
                        chkExternalApp.BackColor = FromKnownColor(KnownColor.Control)
                        chkExternalApp.Tag = 0
                        bWriteINI = True
                    End If

                    ' A single write covers all page-5 changes, and if no Tag was 1 the INI is not
                    ' written. The flag is local, so resetting it has no effect past this point.
                    If bWriteINI Then
                        WriteSoftwareINI()
                        bWriteINI = False
                    End If

                ' Fills Write_Map columns 18, 19, 46 and 47 for rows 0 to 9. Alarm_Status second
                ' index 0 goes to column 18, 1 to column 19, 2 to column 46 and 3 to column 47.
                ' Each word holds bits 10, 9 and 8 in its upper byte and bits 2, 1 and 0 in its
                ' lower byte.
                Case 8  ' *** Alarm Blanking - Cntrl Status ***

                    ' If Alarm_Status holds VB Booleans, CInt turns True into -1, and Math.Abs
                    ' makes that 1. The three terms then join into a string of 0s and 1s with bit
                    ' 10 leftmost: True, False, True gives "101".
                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(0, 0, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 0, 9))) & _
                        Math.Abs(CInt(Alarm_Status(0, 0, 8))))
                    ' Same conversion for bits 2, 1 and 0, which gives the digit for the lower
                    ' byte.
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(0, 0, 2))) & _
                        Math.Abs(CInt(Alarm_Status(0, 0, 1))) & _
                        Math.Abs(CInt(Alarm_Status(0, 0, 0))))
                    ' Each digit gets a "0" prefix and the string is parsed as hex, so the upper
                    ' digit lands in bits 8 to 11 and the lower in bits 0 to 3. Example, if
                    ' Bin_To_Dec returns the value of the binary string: bits 10, 9, 8 = 1, 0, 1
                    ' give 5, and bits 2, 1, 0 = 0, 1, 1 give 3. Then "0503" is 0x0503 = 1283,
                    ' which has bits 10, 8, 1 and 0 set, the same positions as the source bits.
                    ' Convert.ToInt32 throws FormatException on a non-hex character.
                    Write_Map(0, 18) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    ' Row 1 reuses the same two scratch strings, and both are reassigned before
                    ' the parse.
                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(1, 0, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 0, 9))) & _
                        Math.Abs(CInt(Alarm_Status(1, 0, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(1, 0, 2))) & _
                        Math.Abs(CInt(Alarm_Status(0, 0, 1))) & _
                        Math.Abs(CInt(Alarm_Status(1, 0, 0))))
                    ' The first Write_Map index equals the first Alarm_Status index used for bits
                    ' 10, 8, 2 and 0. That way each of rows 0 to 9 owns exactly one word per
                    ' column.
                    Write_Map(1, 18) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(2, 0, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 0, 9))) & _
                        Math.Abs(CInt(Alarm_Status(2, 0, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(2, 0, 2))) & _
                        Math.Abs(CInt(Alarm_Status(0, 0, 1))) & _
                        Math.Abs(CInt(Alarm_Status(2, 0, 0))))
                    Write_Map(2, 18) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(3, 0, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 0, 9))) & _
                        Math.Abs(CInt(Alarm_Status(3, 0, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(3, 0, 2))) & _
                        Math.Abs(CInt(Alarm_Status(0, 0, 1))) & _
                        Math.Abs(CInt(Alarm_Status(3, 0, 0))))
                    Write_Map(3, 18) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(4, 0, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 0, 9))) & _
                        Math.Abs(CInt(Alarm_Status(4, 0, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(4, 0, 2))) & _
                        Math.Abs(CInt(Alarm_Status(0, 0, 1))) & _
                        Math.Abs(CInt(Alarm_Status(4, 0, 0))))
                    Write_Map(4, 18) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(5, 0, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 0, 9))) & _
                        Math.Abs(CInt(Alarm_Status(5, 0, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(5, 0, 2))) & _
                        Math.Abs(CInt(Alarm_Status(5, 0, 1))) & _
                        Math.Abs(CInt(Alarm_Status(5, 0, 0))))
                    ' Example for row 5 with every bit set: "111" and "111" give 7 and 7 (if
                    ' Bin_To_Dec returns the binary value). The string "0707" is 0x0707 = 1799,
                    ' the largest such word when each digit stays within 0 to 7.
                    Write_Map(5, 18) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(6, 0, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 0, 9))) & _
                        Math.Abs(CInt(Alarm_Status(6, 0, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(6, 0, 2))) & _
                        Math.Abs(CInt(Alarm_Status(5, 0, 1))) & _
                        Math.Abs(CInt(Alarm_Status(6, 0, 0))))
                    Write_Map(6, 18) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(7, 0, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 0, 9))) & _
                        Math.Abs(CInt(Alarm_Status(7, 0, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(7, 0, 2))) & _
                        Math.Abs(CInt(Alarm_Status(5, 0, 1))) & _
                        Math.Abs(CInt(Alarm_Status(7, 0, 0))))
                    Write_Map(7, 18) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(8, 0, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 0, 9))) & _
                        Math.Abs(CInt(Alarm_Status(8, 0, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(8, 0, 2))) & _
                        Math.Abs(CInt(Alarm_Status(5, 0, 1))) & _
                        Math.Abs(CInt(Alarm_Status(8, 0, 0))))
                    Write_Map(8, 18) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(9, 0, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 0, 9))) & _
                        Math.Abs(CInt(Alarm_Status(9, 0, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(9, 0, 2))) & _
                        Math.Abs(CInt(Alarm_Status(5, 0, 1))) & _
                        Math.Abs(CInt(Alarm_Status(9, 0, 0))))
                    Write_Map(9, 18) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    ' Second block, Alarm_Status second index 1, packed the same way into column
                    ' 19 for rows 0 to 9.
                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(0, 1, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 1, 9))) & _
                        Math.Abs(CInt(Alarm_Status(0, 1, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(0, 1, 2))) & _
                        Math.Abs(CInt(Alarm_Status(0, 1, 1))) & _
                        Math.Abs(CInt(Alarm_Status(0, 1, 0))))
                    Write_Map(0, 19) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(1, 1, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 1, 9))) & _
                        Math.Abs(CInt(Alarm_Status(1, 1, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(1, 1, 2))) & _
                        Math.Abs(CInt(Alarm_Status(0, 1, 1))) & _
                        Math.Abs(CInt(Alarm_Status(1, 1, 0))))
                    Write_Map(1, 19) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(2, 1, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 1, 9))) & _
                        Math.Abs(CInt(Alarm_Status(2, 1, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(2, 1, 2))) & _
                        Math.Abs(CInt(Alarm_Status(0, 1, 1))) & _
                        Math.Abs(CInt(Alarm_Status(2, 1, 0))))
                    Write_Map(2, 19) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(3, 1, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 1, 9))) & _
                        Math.Abs(CInt(Alarm_Status(3, 1, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(3, 1, 2))) & _
                        Math.Abs(CInt(Alarm_Status(0, 1, 1))) & _
                        Math.Abs(CInt(Alarm_Status(3, 1, 0))))
                    Write_Map(3, 19) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(4, 1, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 1, 9))) & _
                        Math.Abs(CInt(Alarm_Status(4, 1, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(4, 1, 2))) & _
                        Math.Abs(CInt(Alarm_Status(0, 1, 1))) & _
                        Math.Abs(CInt(Alarm_Status(4, 1, 0))))
                    Write_Map(4, 19) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(5, 1, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 1, 9))) & _
                        Math.Abs(CInt(Alarm_Status(5, 1, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(5, 1, 2))) & _
                        Math.Abs(CInt(Alarm_Status(5, 1, 1))) & _
                        Math.Abs(CInt(Alarm_Status(5, 1, 0))))
                    Write_Map(5, 19) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(6, 1, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 1, 9))) & _
                        Math.Abs(CInt(Alarm_Status(6, 1, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(6, 1, 2))) & _
                        Math.Abs(CInt(Alarm_Status(5, 1, 1))) & _
                        Math.Abs(CInt(Alarm_Status(6, 1, 0))))
                    Write_Map(6, 19) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(7, 1, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 1, 9))) & _
                        Math.Abs(CInt(Alarm_Status(7, 1, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(7, 1, 2))) & _
                        Math.Abs(CInt(Alarm_Status(5, 1, 1))) & _
                        Math.Abs(CInt(Alarm_Status(7, 1, 0))))
                    Write_Map(7, 19) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(8, 1, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 1, 9))) & _
                        Math.Abs(CInt(Alarm_Status(8, 1, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(8, 1, 2))) & _
                        Math.Abs(CInt(Alarm_Status(5, 1, 1))) & _
                        Math.Abs(CInt(Alarm_Status(8, 1, 0))))
                    Write_Map(8, 19) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(9, 1, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 1, 9))) & _
                        Math.Abs(CInt(Alarm_Status(9, 1, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(9, 1, 2))) & _
                        Math.Abs(CInt(Alarm_Status(5, 1, 1))) & _
                        Math.Abs(CInt(Alarm_Status(9, 1, 0))))
                    Write_Map(9, 19) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    ' Third block, second index 2, column 46. Only bits 10, 9 and 8 are packed,
                    ' and the lower byte is always written as zero.
                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(0, 2, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 2, 9))) & _
                        Math.Abs(CInt(Alarm_Status(0, 2, 8))))
                    ' With the "00" suffix the result is the upper digit times 256. For example,
                    ' bits 1, 1, 0 give 6 (if Bin_To_Dec returns the binary value), and "0600" is
                    ' 0x0600 = 1536, so bits 0 to 7 of these words always come out clear.
                    Write_Map(0, 46) = [Convert].ToInt32("0" & sAlarm(0) & "00", 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(1, 2, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 2, 9))) & _
                        Math.Abs(CInt(Alarm_Status(1, 2, 8))))
                    Write_Map(1, 46) = [Convert].ToInt32("0" & sAlarm(0) & "00", 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(2, 2, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 2, 9))) & _
                        Math.Abs(CInt(Alarm_Status(2, 2, 8))))
                    Write_Map(2, 46) = [Convert].ToInt32("0" & sAlarm(0) & "00", 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(3, 2, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 2, 9))) & _
                        Math.Abs(CInt(Alarm_Status(3, 2, 8))))
                    Write_Map(3, 46) = [Convert].ToInt32("0" & sAlarm(0) & "00", 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(4, 2, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 2, 9))) & _
                        Math.Abs(CInt(Alarm_Status(4, 2, 8))))
                    Write_Map(4, 46) = [Convert].ToInt32("0" & sAlarm(0) & "00", 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(5, 2, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 2, 9))) & _
                        Math.Abs(CInt(Alarm_Status(5, 2, 8))))
                    ' With row 5 all clear, "000" gives 0 and "0000" parses to 0. A word with no
                    ' packed bits is still written as zero, not skipped, so older contents of that
                    ' cell are replaced.
                    Write_Map(5, 46) = [Convert].ToInt32("0" & sAlarm(0) & "00", 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(6, 2, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 2, 9))) & _
                        Math.Abs(CInt(Alarm_Status(6, 2, 8))))
                    Write_Map(6, 46) = [Convert].ToInt32("0" & sAlarm(0) & "00", 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(7, 2, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 2, 9))) & _
                        Math.Abs(CInt(Alarm_Status(7, 2, 8))))
                    Write_Map(7, 46) = [Convert].ToInt32("0" & sAlarm(0) & "00", 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(8, 2, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 2, 9))) & _
                        Math.Abs(CInt(Alarm_Status(8, 2, 8))))
                    Write_Map(8, 46) = [Convert].ToInt32("0" & sAlarm(0) & "00", 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(9, 2, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 2, 9))) & _
                        Math.Abs(CInt(Alarm_Status(9, 2, 8))))
                    Write_Map(9, 46) = [Convert].ToInt32("0" & sAlarm(0) & "00", 16)

                    ' Fourth block, second index 3, column 47. It uses the full upper and lower
                    ' packing, as for columns 18 and 19.
                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(0, 3, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 3, 9))) & _
                        Math.Abs(CInt(Alarm_Status(0, 3, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(0, 3, 2))) & _
                        Math.Abs(CInt(Alarm_Status(0, 3, 1))) & _
                        Math.Abs(CInt(Alarm_Status(0, 3, 0))))
                    Write_Map(0, 47) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(1, 3, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 3, 9))) & _
                        Math.Abs(CInt(Alarm_Status(1, 3, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(1, 3, 2))) & _
                        Math.Abs(CInt(Alarm_Status(0, 3, 1))) & _
                        Math.Abs(CInt(Alarm_Status(1, 3, 0))))
                    Write_Map(1, 47) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(2, 3, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 3, 9))) & _
                        Math.Abs(CInt(Alarm_Status(2, 3, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(2, 3, 2))) & _
                        Math.Abs(CInt(Alarm_Status(0, 3, 1))) & _
                        Math.Abs(CInt(Alarm_Status(2, 3, 0))))
                    Write_Map(2, 47) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(3, 3, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 3, 9))) & _
                        Math.Abs(CInt(Alarm_Status(3, 3, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(3, 3, 2))) & _
                        Math.Abs(CInt(Alarm_Status(0, 3, 1))) & _
                        Math.Abs(CInt(Alarm_Status(3, 3, 0))))
                    Write_Map(3, 47) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(4, 3, 10))) & _
                        Math.Abs(CInt(Alarm_Status(0, 3, 9))) & _
                        Math.Abs(CInt(Alarm_Status(4, 3, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(4, 3, 2))) & _
                        Math.Abs(CInt(Alarm_Status(0, 3, 1))) & _
                        Math.Abs(CInt(Alarm_Status(4, 3, 0))))
                    Write_Map(4, 47) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(5, 3, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 3, 9))) & _
                        Math.Abs(CInt(Alarm_Status(5, 3, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(5, 3, 2))) & _
                        Math.Abs(CInt(Alarm_Status(5, 3, 1))) & _
                        Math.Abs(CInt(Alarm_Status(5, 3, 0))))
                    Write_Map(5, 47) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(6, 3, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 3, 9))) & _
                        Math.Abs(CInt(Alarm_Status(6, 3, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(6, 3, 2))) & _
                        Math.Abs(CInt(Alarm_Status(5, 3, 1))) & _
                        Math.Abs(CInt(Alarm_Status(6, 3, 0))))
                    Write_Map(6, 47) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(7, 3, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 3, 9))) & _
                        Math.Abs(CInt(Alarm_Status(7, 3, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(7, 3, 2))) & _
                        Math.Abs(CInt(Alarm_Status(5, 3, 1))) & _
                        Math.Abs(CInt(Alarm_Status(7, 3, 0))))
                    Write_Map(7, 47) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(8, 3, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 3, 9))) & _
                        Math.Abs(CInt(Alarm_Status(8, 3, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(8, 3, 2))) & _
                        Math.Abs(CInt(Alarm_Status(5, 3, 1))) & _
                        Math.Abs(CInt(Alarm_Status(8, 3, 0))))
                    Write_Map(8, 47) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    sAlarm(0) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(9, 3, 10))) & _
                        Math.Abs(CInt(Alarm_Status(5, 3, 9))) & _
                        Math.Abs(CInt(Alarm_Status(9, 3, 8))))
                    sAlarm(1) = Bin_To_Dec( _
                        Math.Abs(CInt(Alarm_Status(9, 3, 2))) & _
                        Math.Abs(CInt(Alarm_Status(5, 3, 1))) & _
                        Math.Abs(CInt(Alarm_Status(9, 3, 0))))
                    ' This is the last of the forty words (ten rows by four columns). Each word
                    ' reads only Alarm_Status and writes its own Write_Map cell, so the order of
                    ' the assignments does not change the results.
                    Write_Map(9, 47) = [Convert].ToInt32("0" & sAlarm(0) & "0" & sAlarm(1), 16)

                    ' Set only after all forty words are assigned. A parse exception in any block
                    ' jumps to the Catch first. In that case bSend_Data is not set, but the
                    ' Write_Map entries already assigned keep their new values.
                    bSend_Data = True

            End Select

            ' Runs after the Select for every Page_ID, including pages with no case above, and
            ' before the options are reloaded.
            Configure_Apply_Or_Cancel_Done()

            ' Called on every Apply, whatever the page. On page 5 it runs after WriteSoftwareINI
            ' has returned, so the write is complete before any options are reloaded.
            Load_Config_Options_INI()

            ' Reset to False as the last step of every Apply that gets this far. An exception in
            ' any earlier step skips this line and leaves bBypass_Poll at its previous value.
            bBypass_Poll = False

        Catch ex As Exception
            ' ex.ToString includes the exception type, message and stack trace, shown in a modal
            ' box. The exception is not rethrown, so the click handler returns normally.
            MsgBox(ex.ToString)
        End Try

    End Sub

End Class
