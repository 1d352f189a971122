' Drives the main form's alarm display from a timer. Each tick blinks the status label, and on the
' first tick after an alarm is raised it brings the window forward and marks the Overview launch
' button. A communication error or a resolver alarm takes over the status label and ends the tick
' before any channel is examined. Otherwise, when monitor mode 13 or 14 is on and the tick is the
' first one or a retry, it reads the shared Alarm_Status array to do four things: color each
' channel's tonnage panel, fill its status label, log those labels once, and pick a single
' headline for the status bar. The flags bInitialRun, bRetryAlarm and bInitialAlarmPass are shared
' with other code in Main. This handler clears bInitialRun on every path and clears
' bInitialAlarmPass after logging.
Imports System.Data.SqlServerCe
Imports MySql.Data.MySqlClient
Imports SoftwareToolbox.OPCDataControl
Imports SoftwareToolbox.OPCTagData
Imports System.Net.Mail
Partial Public Class Main
    ''' <summary>
    ''' Runs on every tmrAlarm tick and applies a fixed precedence: communication error first, then
    ''' resolver alarm, then channel alarms. Only the first two end the tick early. Channel alarm
    ''' work happens only while monitor mode 13 or 14 is set and the tick is the initial run or a
    ''' retry. Later ticks with neither flag set only blink the label, unless a communication error
    ''' or resolver alarm rewrites its text.
    ''' </summary>
    Private Sub tmrAlarm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrAlarm.Tick
        ' A failing statement is skipped and execution continues with the next one. A form that
        ' cannot be reached or an index past the end of an array therefore leaves that single
        ' update undone instead of stopping the tick.
        On Error Resume Next
        ' Cleared on every tick so a value from an earlier tick never counts; only the headline
        ' search further down sets it True.
        bFoundAlarm = False
        ' Toggling flash_white on each tick swaps the label between red-on-white and white-on-red,
        ' so the status bar blinks at the timer's interval. The blink runs on every tick,
        ' including ticks that exit early for a communication or resolver fault.
        If flash_white Then
            lblStatus.ForeColor = Color.Red
            lblStatus.BackColor = Color.White
            flash_white = False
        Else
            lblStatus.ForeColor = Color.White
            lblStatus.BackColor = Color.Red
            flash_white = True
        End If

        ' Only on the first tick after bInitialRun is set. Raising TopMost and then dropping it
        ' pulls the form above other windows once without pinning it there.
        If bInitialRun Then
            Me.TopMost = True
            Me.Show()
            Me.BringToFront()
            Me.TopMost = False
            ' Cleared here so a pending retry is absorbed into this initial pass instead of
            ' causing another pass on the next tick.
            bRetryAlarm = False
            ' The Overview launch button is recolored only while that form is enabled.
            ' Overview.BringToFront runs after Me.BringToFront, so Overview ends up in front of
            ' Main.
            If Overview.Enabled Then
                Overview.btnLaunch.BackColor = System.Drawing.Color.Red
                Overview.btnLaunch.ForeColor = System.Drawing.Color.White
                Overview.BringToFront()

            End If

        End If


        ' A communication error outranks every other alarm: the label shows the comm-error text
        ' and the tick ends before the resolver or channel checks. bInitialRun is cleared so the
        ' bring-to-front above is not repeated. As a result, an initial run that meets a comm
        ' error never performs the first-pass channel work below.
        If Commerror Then
            lblStatus.Text = StatBar_lbl_CommError
            bInitialRun = False
            Exit Sub
        End If

        ' Element 8 of Resolver_Status drives the resolver alarm text. It outranks channel alarms
        ' and also ends the tick.
        If Resolver_Status(8) Then
            lblStatus.Text = StatBar_lbl_ResolverAlarm
            ' The entry is written only on the initial run, so a resolver alarm that persists
            ' across ticks is logged once. Any Language value other than English or Espanol falls
            ' back to the English text.
            If bInitialRun Then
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
            ' Cleared before the early exit for the same reason as the comm-error path: later
            ' ticks must not raise the window or log again.
            bInitialRun = False
            Exit Sub
        End If


        ' Channel alarm handling applies only when Monitor_Mode element 13 or 14 is True. With
        ' both False, the status label keeps whatever text it had and only blinks.
        If (Monitor_Mode(13) = True) Or (Monitor_Mode(14) = True) Then

            ' The channel work runs on the initial run, or on any tick where bRetryAlarm is True.
            ' bRetryAlarm is cleared above only during an initial run, so a retry set elsewhere
            ' keeps this block running on each tick for as long as it stays True.
            If (bInitialRun = True) Or (bRetryAlarm = True) Then

                ' Write_bits(39) and Alarm_Signature_To_Be_Saved are raised only on the initial
                ' run, not on retries.
                If bInitialRun Then
                    Write_bits(39) = True
                    Alarm_Signature_To_Be_Saved = True
                End If

                ' Bypass settings are reloaded on every initial or retry pass, before any
                ' Alarm_Status bits are read.
                Load_Bypass_Settings()

                ' Colors every alarmed channel's panel red. The channel index runs 0 to
                ' ColumnIndexer and the row index 0 to 3. A channel counts as alarmed when, for
                ' any row, element 2 or element 10 of the third index is True. This test is wider
                ' than the status-label pass below, which reads only seven of these eight
                ' row/element pairs: row 2 element 2 colors a panel but gives it no status text.
                ' Panels are only set red here and never reset.
                For channel_count = 0 To ColumnIndexer
                    For row_count = 0 To 3
                        If (Alarm_Status(channel_count, row_count, 2) = True) Or (Alarm_Status(channel_count, row_count, 10) = True) Then
                            ' An iNum_Channels value below 5 selects the named Total, LR, RR, LF
                            ' and RF controls for channels 0 to 4; otherwise the numbered CH0 to
                            ' CH4 controls are used. Channels 5 to 9 always use their numbered
                            ' controls. A channel index above 9 matches no case and is skipped.
                            Select Case channel_count
                                Case 0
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

                ' Writes one status text per channel. The checks run in a fixed order and each
                ' match overwrites the label, so the last match wins. The resulting priority is
                ' Capacity, then CCM, High, Low, Reverse, High Envelope and Low Envelope. For
                ' example, a channel with both row 1 element 2 (low) and row 0 element 10
                ' (capacity) set ends up showing the capacity text. A channel with no matching bit
                ' keeps whatever text its label already had, because nothing here clears it.
                For channel_count = 0 To ColumnIndexer

                    ' Row 3 holds the envelope bits. Element 2 shows the low envelope text and
                    ' element 10 the high envelope text; both texts are fixed English strings.
                    If Alarm_Status(channel_count, 3, 2) Then
                        ' Uses the same layout switch as the coloring loop. In the named layout,
                        ' channels 5 to 9 match no case, so their labels are not written.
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
                    ' Checked after the low envelope bit, so when both envelope bits are set the
                    ' high envelope text replaces the low one.
                    If Alarm_Status(channel_count, 3, 10) Then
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
                    ' Row 0 element 2 maps to the reverse alarm text. Row 0 element 10, checked
                    ' last, maps to the capacity text.
                    If Alarm_Status(channel_count, 0, 2) Then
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
                    ' Row 1 holds the setpoint bits: element 2 gives the low alarm text and
                    ' element 10 the high alarm text.
                    If Alarm_Status(channel_count, 1, 2) Then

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
                    If Alarm_Status(channel_count, 1, 10) Then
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
                    ' Row 2 is read here only at element 10, which gives the CCM text.
                    If Alarm_Status(channel_count, 2, 10) Then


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

                    ' Checked last, so the capacity text replaces any other status written to this
                    ' channel's label in this pass.
                    If Alarm_Status(channel_count, 0, 10) Then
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

                Next channel_count

                ' Logs each non-empty status label once, prefixed by that channel's
                ' Software_Corner_Name entry and a space, then clears bInitialAlarmPass so later
                ' retry passes skip logging while it stays False. The check reads the label text,
                ' so a label still holding text from an earlier pass is logged too.
                If bInitialAlarmPass Then

                    ' The named layout logs five labels and the numbered layout all ten,
                    ' regardless of ColumnIndexer. The label text decides what is written, not the
                    ' Alarm_Status bits directly.
                    If iNum_Channels < 5 Then

                        If Child_Tonnage.lblTotal_Status.Text <> "" Then
                            Write_Monitor_Window(Software_Corner_Name(0) + " " + Child_Tonnage.lblTotal_Status.Text)
                            Write_Log(Software_Corner_Name(0) + " " + Child_Tonnage.lblTotal_Status.Text)
                        End If
                        If Child_Tonnage.lblLR_Status.Text <> "" Then
                            Write_Monitor_Window(Software_Corner_Name(1) + " " + Child_Tonnage.lblLR_Status.Text)
                            Write_Log(Software_Corner_Name(1) + " " + Child_Tonnage.lblLR_Status.Text)
                        End If

                        If Child_Tonnage.lblRR_Status.Text <> "" Then
                            Write_Monitor_Window(Software_Corner_Name(2) + " " + Child_Tonnage.lblRR_Status.Text)
                            Write_Log(Software_Corner_Name(2) + " " + Child_Tonnage.lblRR_Status.Text)
                        End If
                        If Child_Tonnage.lblLF_Status.Text <> "" Then
                            Write_Monitor_Window(Software_Corner_Name(3) + " " + Child_Tonnage.lblLF_Status.Text)
                            Write_Log(Software_Corner_Name(3) + " " + Child_Tonnage.lblLF_Status.Text)
                        End If

                        If Child_Tonnage.lblRF_Status.Text <> "" Then
                            Write_Monitor_Window(Software_Corner_Name(4) + " " + Child_Tonnage.lblRF_Status.Text)
                            Write_Log(Software_Corner_Name(4) + " " + Child_Tonnage.lblRF_Status.Text)
                        End If
                    Else

                        ' Corner names are indexed by channel number. In the numbered layout,
                        ' Software_Corner_Name must therefore have entries up to index 9 for every
                        ' label to be logged.
                        If Child_Tonnage.lblCH0_Status.Text <> "" Then
                            Write_Monitor_Window(Software_Corner_Name(0) + " " + Child_Tonnage.lblCH0_Status.Text)
                            Write_Log(Software_Corner_Name(0) + " " + Child_Tonnage.lblCH0_Status.Text)
                        End If
                        If Child_Tonnage.lblCH1_Status.Text <> "" Then
                            Write_Monitor_Window(Software_Corner_Name(1) + " " + Child_Tonnage.lblCH1_Status.Text)
                            Write_Log(Software_Corner_Name(1) + " " + Child_Tonnage.lblCH1_Status.Text)
                        End If

                        If Child_Tonnage.lblCH2_Status.Text <> "" Then
                            Write_Monitor_Window(Software_Corner_Name(2) + " " + Child_Tonnage.lblCH2_Status.Text)
                            Write_Log(Software_Corner_Name(2) + " " + Child_Tonnage.lblCH2_Status.Text)
                        End If
                        If Child_Tonnage.lblCH3_Status.Text <> "" Then
                            Write_Monitor_Window(Software_Corner_Name(3) + " " + Child_Tonnage.lblCH3_Status.Text)
                            Write_Log(Software_Corner_Name(3) + " " + Child_Tonnage.lblCH3_Status.Text)
                        End If

                        If Child_Tonnage.lblCH4_Status.Text <> "" Then
                            Write_Monitor_Window(Software_Corner_Name(4) + " " + Child_Tonnage.lblCH4_Status.Text)
                            Write_Log(Software_Corner_Name(4) + " " + Child_Tonnage.lblCH4_Status.Text)
                        End If
                        If Child_Tonnage.lblCH5_Status.Text <> "" Then
                            Write_Monitor_Window(Software_Corner_Name(5) + " " + Child_Tonnage.lblCH5_Status.Text)
                            Write_Log(Software_Corner_Name(5) + " " + Child_Tonnage.lblCH5_Status.Text)
                        End If

                        If Child_Tonnage.lblCH6_Status.Text <> "" Then
                            Write_Monitor_Window(Software_Corner_Name(6) + " " + Child_Tonnage.lblCH6_Status.Text)
                            Write_Log(Software_Corner_Name(6) + " " + Child_Tonnage.lblCH6_Status.Text)
                        End If

                        If Child_Tonnage.lblCH7_Status.Text <> "" Then
                            Write_Monitor_Window(Software_Corner_Name(7) + " " + Child_Tonnage.lblCH7_Status.Text)
                            Write_Log(Software_Corner_Name(7) + " " + Child_Tonnage.lblCH7_Status.Text)
                        End If

                        If Child_Tonnage.lblCH8_Status.Text <> "" Then
                            Write_Monitor_Window(Software_Corner_Name(8) + " " + Child_Tonnage.lblCH8_Status.Text)
                            Write_Log(Software_Corner_Name(8) + " " + Child_Tonnage.lblCH8_Status.Text)
                        End If

                        If Child_Tonnage.lblCH9_Status.Text <> "" Then
                            Write_Monitor_Window(Software_Corner_Name(9) + " " + Child_Tonnage.lblCH9_Status.Text)
                            Write_Log(Software_Corner_Name(9) + " " + Child_Tonnage.lblCH9_Status.Text)
                        End If
                    End If
                    bInitialAlarmPass = False
                End If


                ' Picks one headline for the status bar. Channels are scanned from 0. Within a
                ' channel the checks run Capacity, CCM, High setpoint, Low setpoint, Reverse, High
                ' Envelope, Low Envelope; the first hit sets the text and Exit For leaves the
                ' channel loop. The order matches the label pass above, but channel number
                ' outranks severity. With a low envelope alarm on channel 1 and a capacity alarm
                ' on channel 3, the headline names channel 1's low envelope alarm.
                For channel_count = 0 To ColumnIndexer
                    If Alarm_Status(channel_count, 0, 10) = True Then
                        lblStatus.Text = Software_Corner_Name(channel_count) + " " + Main_lbl_CapacityAlarm
                        bFoundAlarm = True
                        Exit For
                    End If

                    If Alarm_Status(channel_count, 2, 10) = True Then
                        lblStatus.Text = Software_Corner_Name(channel_count) + " " + Main_lbl_CCMAlarm
                        bFoundAlarm = True
                        Exit For
                    End If

                    If Alarm_Status(channel_count, 1, 10) = True Then
                        ' The setpoint and envelope headlines use fixed English text, while the
                        ' other headlines use the Main_lbl strings that also appear on the channel
                        ' labels.
                        lblStatus.Text = Software_Corner_Name(channel_count) + " High Setpoint Alarm"
                        bFoundAlarm = True
                        Exit For
                    End If
                    If Alarm_Status(channel_count, 1, 2) = True Then
                        lblStatus.Text = Software_Corner_Name(channel_count) + " Low Setpoint Alarm"
                        bFoundAlarm = True
                        Exit For
                    End If
                    If Alarm_Status(channel_count, 0, 2) = True Then
                        lblStatus.Text = Software_Corner_Name(channel_count) + " " + Main_lbl_ReverseAlarm
                        bFoundAlarm = True
                        Exit For
                    End If

                    If Alarm_Status(channel_count, 3, 10) = True Then
                        lblStatus.Text = Software_Corner_Name(channel_count) + " High Envelope Alarm"
                        bFoundAlarm = True
                        Exit For
                    End If
                    If Alarm_Status(channel_count, 3, 2) = True Then
                        lblStatus.Text = Software_Corner_Name(channel_count) + " Low Envelope Alarm"
                        bFoundAlarm = True
                        Exit For
                    End If

                Next channel_count

                ' Shown whenever none of the seven headline checks matched. One example is row 2
                ' element 2 as the only bit set, which colors a panel red but has no matching
                ' text.
                If Not bFoundAlarm Then
                    lblStatus.Text = "Unknown Alarm"
                End If

                ' The database update runs only on networked installs and only when a headline
                ' alarm was found. It runs on each armed pass, so an initial run followed by
                ' retries can call it more than once.
                If Software_Network And bFoundAlarm Then Update_Hardhit_Database()

            End If

        End If
        ' Cleared on every path that reaches the end. Window raising, the Write_bits flag and
        ' resolver logging therefore happen only on the first tick after bInitialRun is set.
        bInitialRun = False


    End Sub

End Class
