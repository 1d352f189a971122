' Drives the alarm display of the main form from a timer. Each tick flashes the status label. On
' the first tick after bInitialRun is set, or while bRetryAlarm is set, it also works out which
' alarm to show. A communication error outranks a resolver alarm, which outranks the per-channel
' alarm scan, and the scan runs only when Monitor_Mode element 13 or 14 is set. The scan reads the
' shared Alarm_Status array, colours and labels the channel panels on Child_Tonnage, logs the
' labels once per bInitialAlarmPass, picks one message for lblStatus and, when networked, calls
' Update_Hardhit_Database; bInitialRun is cleared at the end of every tick.
Option Strict Off
Option Explicit On

Imports ZenleTro.Global_Variables
Imports ZenleTro.Global_Functions
Imports MySql.Data.MySqlClient
Imports System.Math
Partial Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When Commerror and Resolver_Status element 8 are both False and neither bInitialRun nor
    ''' bRetryAlarm is set, a tick only swaps the colours of lblStatus and leaves its text as an
    ''' earlier pass wrote it.
    ''' </summary>
    Private Sub tmrAlarm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAlarm.Tick

     ' Any runtime error, such as an index past the end of Software_Corner_Name, makes execution
     ' go on with the next statement instead of leaving the handler. One failing line therefore
     ' does not stop the rest of the pass or the final clearing of bInitialRun.
     On Error Resume Next

            ' Cleared on every tick. Only the status-bar loop further down sets it, and its value
            ' then decides between "Unknown Alarm" and the database update.
            bFoundAlarm = False

        ' flash_white keeps its value between ticks and flips each time, so the label alternates
        ' red-on-white and white-on-red, one full flash taking two timer intervals.
        If flash_white = True Then
            lblStatus.ForeColor = Color.Red
            lblStatus.BackColor = Color.White
            flash_white = False
                Else
            lblStatus.ForeColor = Color.White
            lblStatus.BackColor = Color.Red
            flash_white = True
                End If
        ' This block runs only on the first tick after bInitialRun is set, because the last
        ' statement of this handler clears it again.
        If bInitialRun = True Then
            ' Setting TopMost to True and straight back to False raises the form above other
            ' windows once without leaving it pinned on top.
            Me.TopMost = True
            Me.Show()
            Me.BringToFront()
            Me.TopMost = False
            ' bRetryAlarm is cleared only here in this handler. If it is set while bInitialRun is
            ' False, the alarm scan below repeats on every tick until other code clears it.
            bRetryAlarm = False
            ' When Overview is enabled, its launch button turns red and Overview is brought in
            ' front, which places it above the main form raised just before.
            If Overview.Enabled = True Then
                Overview.btnLaunch.BackColor = Color.Red
                Overview.btnLaunch.ForeColor = Color.White
                Overview.BringToFront()
            End If
        End If
        ' The branches are checked in order, so a communication error hides any resolver or
        ' channel alarm, and a resolver alarm hides the channel alarms; only one of them reaches
        ' lblStatus. The communication error text is rewritten on every tick while Commerror stays
        ' True.
        If Commerror = True Then
            lblStatus.Text = StatBar_lbl_CommError
            bInitialRun = False
        ElseIf Resolver_Status(1 * 5 + 3) = True Then
            lblStatus.Text = StatBar_lbl_ResolverAlarm
            ' Only the tick on which bInitialRun is still True writes the message, so a resolver
            ' alarm that stays set is logged once rather than once per tick.
            If bInitialRun = True Then
                ' Language picks the text. Any value other than "English" or "Espanol" falls
                ' through to the English text in the Else branch.
                If Language = "English" Then
                    Write_Monitor_Window("Resolver Alarm")
                    Write_Log("Resolver Alarm")
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Alarma de resolver")
                    Write_Log("Alarma de resolver")
                Else
                    Write_Monitor_Window("Resolver Alarm")
                    Write_Log("Resolver Alarm")
                End If
            End If
            bInitialRun = False
        ElseIf Monitor_Mode(2 * 5 + 3) = True Or Monitor_Mode(2 * 5 + 4) = True Then
            ' The End If closing this test sits just before the End If of the Commerror chain. So
            ' the status-label loop, the logging, the status-bar loop and the database update all
            ' sit inside it, despite their indentation, and are skipped on ticks where neither
            ' flag is set.
            If bInitialRun = True Or bRetryAlarm = True Then
                If bInitialRun = True Then 'Initialize Alarm Signature When Starting Software And Load Settings Into Database
                    ' Element 59 of Write_bits and Alarm_Signature_To_Be_Saved are set only on the
                    ' initial run, never on a retry, and this handler does not read them back.
                    Write_bits(59) = True
                    Alarm_Signature_To_Be_Saved = True
                End If
                ' Called on the initial run and on every retry, before any Alarm_Status element is
                ' read in this pass.
                Load_Bypass_Settings()
                ' ColumnIndexer sets the last channel scanned. The Select below has cases for
                ' channels 0 to 9 only, so a higher channel matches no case and changes no panel.
                ' All four rows are checked, so either flagged bit in any row turns the channel's
                ' panel red.
                For channel_count = 0 To ColumnIndexer
                    For row_count = 0 To 3
                        'Multiply By 2 Because There Are 2 BitsPerChannel
                        If Alarm_Status(channel_count, row_count, 1 * 2) = True Or Alarm_Status(channel_count, row_count, 5 * 2) = True Then

                            ' Panels are only ever set to red here and are not reset in this
                            ' handler, so a panel stays red after its alarm bits clear unless
                            ' other code restores it.
                            Select Case channel_count
                                Case 0
                                    ' With fewer than five channels, channels 0 to 4 are drawn on
                                    ' the Total, LR, RR, LF and RF panels; with five or more, they
                                    ' use the numbered CH0 to CH4 panels. For example,
                                    ' iNum_Channels = 4 with channel 2 in alarm turns pnlRR red,
                                    ' while iNum_Channels = 8 turns pnlCH2 red.
                                    If iNum_Channels < 5 Then
                                        Child_Tonnage.pnlTotal.BackColor = Color.Red
                                        Child_Tonnage.lblTotal_Tonnage.ForeColor = Color.White
                                    Else
                                        Child_Tonnage.pnlCH0.BackColor = Color.Red
                                        Child_Tonnage.lblCH0_Tonnage.ForeColor = Color.White
                                    End If
                                Case 1
                                    If iNum_Channels < 5 Then
                                        Child_Tonnage.pnlLR.BackColor = Color.Red
                                        Child_Tonnage.lblLR_Tonnage.ForeColor = Color.White
                                    Else
                                        Child_Tonnage.pnlCH1.BackColor = Color.Red
                                        Child_Tonnage.lblCH1_Tonnage.ForeColor = Color.White
                                    End If
                                Case 2
                                    If iNum_Channels < 5 Then
                                        Child_Tonnage.pnlRR.BackColor = Color.Red
                                        Child_Tonnage.lblRR_Tonnage.ForeColor = Color.White
                                    Else
                                        Child_Tonnage.pnlCH2.BackColor = Color.Red
                                        Child_Tonnage.lblCH2_Tonnage.ForeColor = Color.White
                                    End If
                                Case 3
                                    If iNum_Channels < 5 Then
                                        Child_Tonnage.pnlLF.BackColor = Color.Red
                                        Child_Tonnage.lblLF_Tonnage.ForeColor = Color.White
                                    Else
                                        Child_Tonnage.pnlCH3.BackColor = Color.Red
                                        Child_Tonnage.lblCH3_Tonnage.ForeColor = Color.White
                                    End If
                                Case 4
                                    If iNum_Channels < 5 Then
                                        Child_Tonnage.pnlRF.BackColor = Color.Red
                                        Child_Tonnage.lblRF_Tonnage.ForeColor = Color.White
                                    Else
                                        Child_Tonnage.pnlCH4.BackColor = Color.Red
                                        Child_Tonnage.lblCH4_Tonnage.ForeColor = Color.White
                                    End If
                                ' Channels 5 to 9 have no iNum_Channels test and always use the
                                ' numbered panels.
                                Case 5
                                    Child_Tonnage.pnlCH5.BackColor = Color.Red
                                    Child_Tonnage.lblCH5_Tonnage.ForeColor = Color.White
                                Case 6
                                    Child_Tonnage.pnlCH6.BackColor = Color.Red
                                    Child_Tonnage.lblCH6_Tonnage.ForeColor = Color.White
                                Case 7
                                    Child_Tonnage.pnlCH7.BackColor = Color.Red
                                    Child_Tonnage.lblCH7_Tonnage.ForeColor = Color.White
                                Case 8
                                    Child_Tonnage.pnlCH8.BackColor = Color.Red
                                    Child_Tonnage.lblCH8_Tonnage.ForeColor = Color.White
                                Case 9
                                    Child_Tonnage.pnlCH9.BackColor = Color.Red
                                    Child_Tonnage.lblCH9_Tonnage.ForeColor = Color.White
                            End Select
                        End If
                    Next
                Next

            ' This second pass writes one status text per channel. For each channel the checks run
            ' in a fixed order and each match overwrites the label, so the last match wins:
            ' capacity, then CCM, high, low, reverse, high envelope and low envelope, in falling
            ' precedence. For example, a channel with both row 1 bit 2 and row 0 bit 10 set ends
            ' with Main_lbl_CapacityAlarm. Labels are only written here, never cleared, so a
            ' channel with no bit set keeps its earlier text.
            For channel_count = 0 To ColumnIndexer
                ' Row 3 with bit 2 gives the low envelope alarm. Its text is fixed English rather
                ' than one of the Main_lbl_ strings used for most other kinds.
                If Alarm_Status(channel_count, 3, 1 * 2) = True Then
                    If iNum_Channels < 5 Then
                        Select Case channel_count
                            Case 0
                                Child_Tonnage.lblTotal_Status.Text = "Low Env. Alarm"
                            Case 1
                                Child_Tonnage.lblLR_Status.Text = "Low Env. Alarm"
                            Case 2
                                Child_Tonnage.lblRR_Status.Text = "Low Env. Alarm"
                            Case 3
                                Child_Tonnage.lblLF_Status.Text = "Low Env. Alarm"
                            Case 4
                                Child_Tonnage.lblRF_Status.Text = "Low Env. Alarm"
                        End Select
                    Else
                        Select Case channel_count
                            Case 0
                                Child_Tonnage.lblCH0_Status.Text = "Low Env. Alarm"
                            Case 1
                                Child_Tonnage.lblCH1_Status.Text = "Low Env. Alarm"
                            Case 2
                                Child_Tonnage.lblCH2_Status.Text = "Low Env. Alarm"
                            Case 3
                                Child_Tonnage.lblCH3_Status.Text = "Low Env. Alarm"
                            Case 4
                                Child_Tonnage.lblCH4_Status.Text = "Low Env. Alarm"
                            Case 5
                                Child_Tonnage.lblCH5_Status.Text = "Low Env. Alarm"
                            Case 6
                                Child_Tonnage.lblCH6_Status.Text = "Low Env. Alarm"
                            Case 7
                                Child_Tonnage.lblCH7_Status.Text = "Low Env. Alarm"
                            Case 8
                                Child_Tonnage.lblCH8_Status.Text = "Low Env. Alarm"
                            Case 9
                                Child_Tonnage.lblCH9_Status.Text = "Low Env. Alarm"
                        End Select
                    End If
                End If
                ' Row 3 with bit 10 gives the high envelope alarm and replaces a low envelope text
                ' set just above on the same channel.
                If Alarm_Status(channel_count, 3, 5 * 2) = True Then
                    If iNum_Channels < 5 Then
                        Select Case channel_count
                            Case 0
                                Child_Tonnage.lblTotal_Status.Text = "High Env. Alarm"
                            Case 1
                                Child_Tonnage.lblLR_Status.Text = "High Env. Alarm"
                            Case 2
                                Child_Tonnage.lblRR_Status.Text = "High Env. Alarm"
                            Case 3
                                Child_Tonnage.lblLF_Status.Text = "High Env. Alarm"
                            Case 4
                                Child_Tonnage.lblRF_Status.Text = "High Env. Alarm"

                        End Select
                    Else
                        Select Case channel_count
                            Case 0
                                Child_Tonnage.lblCH0_Status.Text = "High Env. Alarm"
                            Case 1
                                Child_Tonnage.lblCH1_Status.Text = "High Env. Alarm"
                            Case 2
                                Child_Tonnage.lblCH2_Status.Text = "High Env. Alarm"
                            Case 3
                                Child_Tonnage.lblCH3_Status.Text = "High Env. Alarm"
                            Case 4
                                Child_Tonnage.lblCH4_Status.Text = "High Env. Alarm"
                            Case 5
                                Child_Tonnage.lblCH5_Status.Text = "High Env. Alarm"
                            Case 6
                                Child_Tonnage.lblCH6_Status.Text = "High Env. Alarm"
                            Case 7
                                Child_Tonnage.lblCH7_Status.Text = "High Env. Alarm"
                            Case 8
                                Child_Tonnage.lblCH8_Status.Text = "High Env. Alarm"
                            Case 9
                                Child_Tonnage.lblCH9_Status.Text = "High Env. Alarm"

                        End Select

                    End If
                End If
                ' Row 0 with bit 2 gives the reverse alarm. Row 2 with bit 2 turns the panel red
                ' in the first pass but sets no status text anywhere in this loop.
                If Alarm_Status(channel_count, 0, 1 * 2) = True Then
                    If iNum_Channels < 5 Then
                        Select Case channel_count
                            Case 0
                                Child_Tonnage.lblTotal_Status.Text = Main_lbl_ReverseAlarm
                            Case 1
                                Child_Tonnage.lblLR_Status.Text = Main_lbl_ReverseAlarm
                            Case 2
                                Child_Tonnage.lblRR_Status.Text = Main_lbl_ReverseAlarm
                            Case 3
                                Child_Tonnage.lblLF_Status.Text = Main_lbl_ReverseAlarm
                            Case 4
                                Child_Tonnage.lblRF_Status.Text = Main_lbl_ReverseAlarm
                        End Select
                    Else
                        Select Case channel_count
                            Case 0
                                Child_Tonnage.lblCH0_Status.Text = Main_lbl_ReverseAlarm
                            Case 1
                                Child_Tonnage.lblCH1_Status.Text = Main_lbl_ReverseAlarm
                            Case 2
                                Child_Tonnage.lblCH2_Status.Text = Main_lbl_ReverseAlarm
                            Case 3
                                Child_Tonnage.lblCH3_Status.Text = Main_lbl_ReverseAlarm
                            Case 4
                                Child_Tonnage.lblCH4_Status.Text = Main_lbl_ReverseAlarm
                            Case 5
                                Child_Tonnage.lblCH5_Status.Text = Main_lbl_ReverseAlarm
                            Case 6
                                Child_Tonnage.lblCH6_Status.Text = Main_lbl_ReverseAlarm
                            Case 7
                                Child_Tonnage.lblCH7_Status.Text = Main_lbl_ReverseAlarm
                            Case 8
                                Child_Tonnage.lblCH8_Status.Text = Main_lbl_ReverseAlarm
                            Case 9
                                Child_Tonnage.lblCH9_Status.Text = Main_lbl_ReverseAlarm
                        End Select
                    End If
                End If
                ' Row 1 with bit 2 gives the low setpoint alarm text, replacing any reverse or
                ' envelope text on the same channel.
                If Alarm_Status(channel_count, 1, 1 * 2) = True Then
                    If iNum_Channels < 5 Then
                        Select Case channel_count
                            Case 0
                                Child_Tonnage.lblTotal_Status.Text = Main_lbl_LowAlarm
                            Case 1
                                Child_Tonnage.lblLR_Status.Text = Main_lbl_LowAlarm
                            Case 2
                                Child_Tonnage.lblRR_Status.Text = Main_lbl_LowAlarm
                            Case 3
                                Child_Tonnage.lblLF_Status.Text = Main_lbl_LowAlarm
                            Case 4
                                Child_Tonnage.lblRF_Status.Text = Main_lbl_LowAlarm
                        End Select
                    Else
                        Select Case channel_count
                            Case 0
                                Child_Tonnage.lblCH0_Status.Text = Main_lbl_LowAlarm
                            Case 1
                                Child_Tonnage.lblCH1_Status.Text = Main_lbl_LowAlarm
                            Case 2
                                Child_Tonnage.lblCH2_Status.Text = Main_lbl_LowAlarm
                            Case 3
                                Child_Tonnage.lblCH3_Status.Text = Main_lbl_LowAlarm
                            Case 4
                                Child_Tonnage.lblCH4_Status.Text = Main_lbl_LowAlarm
                            Case 5
                                Child_Tonnage.lblCH5_Status.Text = Main_lbl_LowAlarm
                            Case 6
                                Child_Tonnage.lblCH6_Status.Text = Main_lbl_LowAlarm
                            Case 7
                                Child_Tonnage.lblCH7_Status.Text = Main_lbl_LowAlarm
                            Case 8
                                Child_Tonnage.lblCH8_Status.Text = Main_lbl_LowAlarm
                            Case 9
                                Child_Tonnage.lblCH9_Status.Text = Main_lbl_LowAlarm
                        End Select
                    End If
                End If
                ' Row 1 with bit 10 gives the high setpoint alarm text and replaces a low setpoint
                ' text on the same channel.
                If Alarm_Status(channel_count, 1, 5 * 2) = True Then
                    If iNum_Channels < 5 Then
                        Select Case channel_count
                            Case 0
                                Child_Tonnage.lblTotal_Status.Text = Main_lbl_HighAlarm
                            Case 1
                                Child_Tonnage.lblLR_Status.Text = Main_lbl_HighAlarm
                            Case 2
                                Child_Tonnage.lblRR_Status.Text = Main_lbl_HighAlarm
                            Case 3
                                Child_Tonnage.lblLF_Status.Text = Main_lbl_HighAlarm
                            Case 4
                                Child_Tonnage.lblRF_Status.Text = Main_lbl_HighAlarm
                        End Select
                    Else
                        Select Case channel_count
                            Case 0
                                Child_Tonnage.lblCH0_Status.Text = Main_lbl_HighAlarm
                            Case 1
                                Child_Tonnage.lblCH1_Status.Text = Main_lbl_HighAlarm
                            Case 2
                                Child_Tonnage.lblCH2_Status.Text = Main_lbl_HighAlarm
                            Case 3
                                Child_Tonnage.lblCH3_Status.Text = Main_lbl_HighAlarm
                            Case 4
                                Child_Tonnage.lblCH4_Status.Text = Main_lbl_HighAlarm
                            Case 5
                                Child_Tonnage.lblCH5_Status.Text = Main_lbl_HighAlarm
                            Case 6
                                Child_Tonnage.lblCH6_Status.Text = Main_lbl_HighAlarm
                            Case 7
                                Child_Tonnage.lblCH7_Status.Text = Main_lbl_HighAlarm
                            Case 8
                                Child_Tonnage.lblCH8_Status.Text = Main_lbl_HighAlarm
                            Case 9
                                Child_Tonnage.lblCH9_Status.Text = Main_lbl_HighAlarm
                        End Select
                    End If
                End If
                ' Row 2 with bit 10 gives the CCM alarm text, replacing every earlier match on
                ' that channel except capacity, which follows.
                If Alarm_Status(channel_count, 2, 5 * 2) = True Then
                    If iNum_Channels < 5 Then
                        Select Case channel_count
                            Case 0
                                Child_Tonnage.lblTotal_Status.Text = Main_lbl_CCMAlarm
                            Case 1
                                Child_Tonnage.lblLR_Status.Text = Main_lbl_CCMAlarm
                            Case 2
                                Child_Tonnage.lblRR_Status.Text = Main_lbl_CCMAlarm
                            Case 3
                                Child_Tonnage.lblLF_Status.Text = Main_lbl_CCMAlarm
                            Case 4
                                Child_Tonnage.lblRF_Status.Text = Main_lbl_CCMAlarm
                        End Select
                    Else
                        Select Case channel_count
                            Case 0
                                Child_Tonnage.lblCH0_Status.Text = Main_lbl_CCMAlarm
                            Case 1
                                Child_Tonnage.lblCH1_Status.Text = Main_lbl_CCMAlarm
                            Case 2
                                Child_Tonnage.lblCH2_Status.Text = Main_lbl_CCMAlarm
                            Case 3
                                Child_Tonnage.lblCH3_Status.Text = Main_lbl_CCMAlarm
                            Case 4
                                Child_Tonnage.lblCH4_Status.Text = Main_lbl_CCMAlarm
                            Case 5
                                Child_Tonnage.lblCH5_Status.Text = Main_lbl_CCMAlarm
                            Case 6
                                Child_Tonnage.lblCH6_Status.Text = Main_lbl_CCMAlarm
                            Case 7
                                Child_Tonnage.lblCH7_Status.Text = Main_lbl_CCMAlarm
                            Case 8
                                Child_Tonnage.lblCH8_Status.Text = Main_lbl_CCMAlarm
                            Case 9
                                Child_Tonnage.lblCH9_Status.Text = Main_lbl_CCMAlarm
                        End Select
                    End If
                End If
                ' Row 0 with bit 10 is checked last, so a capacity alarm replaces every other
                ' status text on that channel.
                If Alarm_Status(channel_count, 0, 5 * 2) = True Then
                    If iNum_Channels < 5 Then
                        Select Case channel_count
                            Case 0
                                Child_Tonnage.lblTotal_Status.Text = Main_lbl_CapacityAlarm
                            Case 1
                                Child_Tonnage.lblLR_Status.Text = Main_lbl_CapacityAlarm
                            Case 2
                                Child_Tonnage.lblRR_Status.Text = Main_lbl_CapacityAlarm
                            Case 3
                                Child_Tonnage.lblLF_Status.Text = Main_lbl_CapacityAlarm
                            Case 4
                                Child_Tonnage.lblRF_Status.Text = Main_lbl_CapacityAlarm
                        End Select
                    Else
                        Select Case channel_count
                            Case 0
                                Child_Tonnage.lblCH0_Status.Text = Main_lbl_CapacityAlarm
                            Case 1
                                Child_Tonnage.lblCH1_Status.Text = Main_lbl_CapacityAlarm
                            Case 2
                                Child_Tonnage.lblCH2_Status.Text = Main_lbl_CapacityAlarm
                            Case 3
                                Child_Tonnage.lblCH3_Status.Text = Main_lbl_CapacityAlarm
                            Case 4
                                Child_Tonnage.lblCH4_Status.Text = Main_lbl_CapacityAlarm
                            Case 5
                                Child_Tonnage.lblCH5_Status.Text = Main_lbl_CapacityAlarm
                            Case 6
                                Child_Tonnage.lblCH6_Status.Text = Main_lbl_CapacityAlarm
                            Case 7
                                Child_Tonnage.lblCH7_Status.Text = Main_lbl_CapacityAlarm
                            Case 8
                                Child_Tonnage.lblCH8_Status.Text = Main_lbl_CapacityAlarm
                            Case 9
                                Child_Tonnage.lblCH9_Status.Text = Main_lbl_CapacityAlarm
                        End Select
                    End If
                End If

            Next

            ' bInitialAlarmPass is cleared after one pass, so the labels are logged once, while
            ' later retries still update the panels and lblStatus without logging. This handler
            ' never sets the flag back to True.
            If bInitialAlarmPass = True Then
                ' Uses the same layout split as the panels: with fewer than five channels only the
                ' five named labels are logged, so text on channels 5 to 9 is not logged in that
                ' layout.
                If iNum_Channels < 5 Then
                    ' Any non-empty label is logged, including text left over from an earlier
                    ' pass. It is prefixed with the Software_Corner_Name entry of the same index,
                    ' for example element 2 for the RR label.
                    If Child_Tonnage.lblTotal_Status.Text <> "" Then
                        Write_Monitor_Window(Software_Corner_Name(0) & " " & Child_Tonnage.lblTotal_Status.Text)
                        Write_Log(Software_Corner_Name(0) & " " & Child_Tonnage.lblTotal_Status.Text)
                    End If
                    If Child_Tonnage.lblLR_Status.Text <> "" Then
                        Write_Monitor_Window(Software_Corner_Name(1) & " " & Child_Tonnage.lblLR_Status.Text)
                        Write_Log(Software_Corner_Name(1) & " " & Child_Tonnage.lblLR_Status.Text)
                    End If
                    If Child_Tonnage.lblRR_Status.Text <> "" Then
                        Write_Monitor_Window(Software_Corner_Name(2) & " " & Child_Tonnage.lblRR_Status.Text)
                        Write_Log(Software_Corner_Name(2) & " " & Child_Tonnage.lblRR_Status.Text)
                    End If
                    If Child_Tonnage.lblLF_Status.Text <> "" Then
                        Write_Monitor_Window(Software_Corner_Name(3) & " " & Child_Tonnage.lblLF_Status.Text)
                        Write_Log(Software_Corner_Name(3) & " " & Child_Tonnage.lblLF_Status.Text)
                    End If
                    If Child_Tonnage.lblRF_Status.Text <> "" Then
                        Write_Monitor_Window(Software_Corner_Name(4) & " " & Child_Tonnage.lblRF_Status.Text)
                        Write_Log(Software_Corner_Name(4) & " " & Child_Tonnage.lblRF_Status.Text)
                    End If
                Else
                    If Child_Tonnage.lblCH0_Status.Text <> "" Then
                        Write_Monitor_Window(Software_Corner_Name(0) & " " & Child_Tonnage.lblCH0_Status.Text)
                        Write_Log(Software_Corner_Name(0) & " " & Child_Tonnage.lblCH0_Status.Text)
                    End If
                    If Child_Tonnage.lblCH1_Status.Text <> "" Then
                        Write_Monitor_Window(Software_Corner_Name(1) & " " & Child_Tonnage.lblCH1_Status.Text)
                        Write_Log(Software_Corner_Name(1) & " " & Child_Tonnage.lblCH1_Status.Text)
                    End If
                    If Child_Tonnage.lblCH2_Status.Text <> "" Then
                        Write_Monitor_Window(Software_Corner_Name(2) & " " & Child_Tonnage.lblCH2_Status.Text)
                        Write_Log(Software_Corner_Name(2) & " " & Child_Tonnage.lblCH2_Status.Text)
                    End If
                    If Child_Tonnage.lblCH3_Status.Text <> "" Then
                        Write_Monitor_Window(Software_Corner_Name(3) & " " & Child_Tonnage.lblCH3_Status.Text)
                        Write_Log(Software_Corner_Name(3) & " " & Child_Tonnage.lblCH3_Status.Text)
                    End If
                    If Child_Tonnage.lblCH4_Status.Text <> "" Then
                        Write_Monitor_Window(Software_Corner_Name(4) & " " & Child_Tonnage.lblCH4_Status.Text)
                        Write_Log(Software_Corner_Name(4) & " " & Child_Tonnage.lblCH4_Status.Text)
                    End If
                    If Child_Tonnage.lblCH5_Status.Text <> "" Then
                        Write_Monitor_Window(Software_Corner_Name(5) & " " & Child_Tonnage.lblCH5_Status.Text)
                        Write_Log(Software_Corner_Name(5) & " " & Child_Tonnage.lblCH5_Status.Text)
                    End If
                    If Child_Tonnage.lblCH6_Status.Text <> "" Then
                        Write_Monitor_Window(Software_Corner_Name(6) & " " & Child_Tonnage.lblCH6_Status.Text)
                        Write_Log(Software_Corner_Name(6) & " " & Child_Tonnage.lblCH6_Status.Text)
                    End If
                    If Child_Tonnage.lblCH7_Status.Text <> "" Then
                        Write_Monitor_Window(Software_Corner_Name(7) & " " & Child_Tonnage.lblCH7_Status.Text)
                        Write_Log(Software_Corner_Name(7) & " " & Child_Tonnage.lblCH7_Status.Text)
                    End If
                    If Child_Tonnage.lblCH8_Status.Text <> "" Then
                        Write_Monitor_Window(Software_Corner_Name(8) & " " & Child_Tonnage.lblCH8_Status.Text)
                        Write_Log(Software_Corner_Name(8) & " " & Child_Tonnage.lblCH8_Status.Text)
                    End If
                    If Child_Tonnage.lblCH9_Status.Text <> "" Then
                        Write_Monitor_Window(Software_Corner_Name(9) & " " & Child_Tonnage.lblCH9_Status.Text)
                        Write_Log(Software_Corner_Name(9) & " " & Child_Tonnage.lblCH9_Status.Text)
                    End If
                End If
                    bInitialAlarmPass = False
                End If

            ' The status bar shows a single alarm. Channels are scanned from 0 upward and the
            ' first channel with any alarm wins, so channel order outranks alarm kind. For
            ' example, a low setpoint alarm on channel 1 and a capacity alarm on channel 3 show
            ' the channel 1 low setpoint message.
            For channel_count = 0 To ColumnIndexer
                ' Within one channel the ElseIf order is capacity, CCM, high setpoint, low
                ' setpoint, reverse, high envelope and low envelope, the same precedence the
                ' status labels end up with in the loop above.
                If Alarm_Status(channel_count, 0, 5 * 2) = True Then
                    lblStatus.Text = Software_Corner_Name(channel_count) & " " & Main_lbl_CapacityAlarm
                    bFoundAlarm = True
                    Exit For
                ElseIf Alarm_Status(channel_count, 2, 5 * 2) = True Then
                    lblStatus.Text = Software_Corner_Name(channel_count) & " " & Main_lbl_CCMAlarm
                    bFoundAlarm = True
                    Exit For
                ElseIf Alarm_Status(channel_count, 1, 5 * 2) = True Then
                    ' Setpoint and envelope messages here use fixed English text, while capacity,
                    ' CCM and reverse use the Main_lbl_ strings.
                    lblStatus.Text = Software_Corner_Name(channel_count) & " High Setpoint Alarm"
                    bFoundAlarm = True
                    Exit For
                ElseIf Alarm_Status(channel_count, 1, 1 * 2) = True Then
                    lblStatus.Text = Software_Corner_Name(channel_count) & " Low Setpoint Alarm"
                    bFoundAlarm = True
                    Exit For
                ElseIf Alarm_Status(channel_count, 0, 1 * 2) = True Then
                    lblStatus.Text = Software_Corner_Name(channel_count) & " " & Main_lbl_ReverseAlarm
                    bFoundAlarm = True
                    Exit For
                ElseIf Alarm_Status(channel_count, 3, 5 * 2) = True Then
                    lblStatus.Text = Software_Corner_Name(channel_count) & " High Envelope Alarm"
                    bFoundAlarm = True
                    Exit For
                ElseIf Alarm_Status(channel_count, 3, 1 * 2) = True Then
                    lblStatus.Text = Software_Corner_Name(channel_count) & " Low Envelope Alarm"
                    bFoundAlarm = True
                    Exit For
                End If
            Next channel_count
                ' Reached with bFoundAlarm False when a monitor-mode bit is set but none of the
                ' seven checked bit combinations is set on any scanned channel. For instance, this
                ' happens when only row 2 bit 2 is set, which still turns that channel's panel
                ' red.
                If bFoundAlarm = False Then
                    lblStatus.Text = "Unknown Alarm"
            End If
            ' The database update needs both Software_Network and an identified channel alarm,
            ' and, lying inside the flag test above, runs only on the initial run or a retry.
            If Software_Network = True And bFoundAlarm = True Then
                    Update_Hardhit_Database()
                End If
        End If
        End If
            ' Cleared on every tick, whichever branch ran. The initial-run steps above therefore
            ' happen on at most one tick each time other code sets bInitialRun.
            bInitialRun = False

    End Sub

End Class
