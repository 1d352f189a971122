' Tonnage form that sets its captions and panel colors on load, lets clicks on the corner, total
' and channel displays reset the monitor, and toggles setup mode. Every reset path except the
' Reset button goes through the same gate. The gate acts only while Main.tmrAlarm is enabled, then
' decides from Software_Reset_Without_Pass, User_Logged_Level and Software_Operator_Reset whether
' Reset_Monitor runs. The setup button reads Monitor_Mode(8) and writes the opposite state into
' Write_bits(1) and Write_bits(2). It logs the change and recolors the launch button on Overview
' according to Alarm_Mode.
Partial Public Class Tonnage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads. It first attaches MouseDownHandling to the form's own
    ''' MouseDown and passes the form to MouseDownSetting, then sets the captions and colors. The
    ''' form-level handler is added with AddHandler rather than a Handles clause, so loading the
    ''' same instance twice would attach it twice.
    ''' </summary>
    Private Sub Main_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        AddHandler Me.MouseDown, AddressOf MouseDownHandling
        MouseDownSetting(Me)

        ' The button and label captions are copied from the Ton_* strings right after
        ' Load_Language runs, and only here. A language change made later will not reach this
        ' form's captions unless this load code runs again.
        Load_Language()
        btnSetup.Text = Ton_btn_SetupMode
        btnLearn.Text = Ton_btn_LearnMode
        btnReverse.Text = Ton_btn_RevTonnage
        btnZeroDisplay.Text = Ton_btn_ZeroDisplay
        btnReset.Text = Ton_btn_ResetMon
        lblOuter_Slide.Text = Ton_lbl_Outer
        lblInner_Slide.Text = Ton_lbl_Inner

        ' Every corner panel, the total panel, the mode panel, both slide labels and the channel
        ' panels CH0 through CH9 start with the same normal background color. A display panel
        ' added to the form needs its own line here, or it keeps the color set in the designer.
        pnlTonMode.BackColor = TonCornerNormalBackgndColor
        pnlTotal.BackColor = TonCornerNormalBackgndColor
        pnlLR.BackColor = TonCornerNormalBackgndColor
        pnlRR.BackColor = TonCornerNormalBackgndColor
        pnlLF.BackColor = TonCornerNormalBackgndColor
        pnlRF.BackColor = TonCornerNormalBackgndColor
        lblOuter_Slide.BackColor = TonCornerNormalBackgndColor
        lblInner_Slide.BackColor = TonCornerNormalBackgndColor
        pnlCH0.BackColor = TonCornerNormalBackgndColor
        pnlCH1.BackColor = TonCornerNormalBackgndColor
        pnlCH2.BackColor = TonCornerNormalBackgndColor
        pnlCH3.BackColor = TonCornerNormalBackgndColor
        pnlCH4.BackColor = TonCornerNormalBackgndColor
        pnlCH5.BackColor = TonCornerNormalBackgndColor
        pnlCH6.BackColor = TonCornerNormalBackgndColor
        pnlCH7.BackColor = TonCornerNormalBackgndColor
        pnlCH8.BackColor = TonCornerNormalBackgndColor
        pnlCH9.BackColor = TonCornerNormalBackgndColor

    End Sub

    ''' <summary>
    ''' Resets unconditionally: unlike the MouseDown handlers below, the button skips both the
    ''' alarm-timer check and the user-level check. It also has no Try block, so an exception from
    ''' Reset_Monitor is not caught here.
    ''' </summary>
    Private Sub btnReset_Click(sender As Object, e As EventArgs) Handles btnReset.Click
        Reset_Monitor()
    End Sub
    ''' <summary>
    ''' A single handler serves 40 controls, the panel and its status, name and tonnage labels for
    ''' each of channels 0 to 9. A click on any part of a channel display resets the monitor under
    ''' the same rules, so a new control joins in only by adding it to this Handles list.
    ''' </summary>
    Private Sub ResetMonitor(sender As Object, e As MouseEventArgs) Handles pnlCH4.MouseDown, lblCH4_Status.MouseDown, lbl_CH4.MouseDown, lblCH4_Tonnage.MouseDown, pnlCH3.MouseDown, lblCH3_Status.MouseDown, lbl_CH3.MouseDown, lblCH3_Tonnage.MouseDown, pnlCH2.MouseDown, lblCH2_Status.MouseDown, lbl_CH2.MouseDown, lblCH2_Tonnage.MouseDown, pnlCH0.MouseDown, lblCH0_Status.MouseDown, lbl_CH0.MouseDown, lblCH0_Tonnage.MouseDown, pnlCH1.MouseDown, lblCH1_Status.MouseDown, lbl_CH1.MouseDown, lblCH1_Tonnage.MouseDown, pnlCH9.MouseDown, lblCH9_Status.MouseDown, lbl_CH9.MouseDown, lblCH9_Tonnage.MouseDown, pnlCH8.MouseDown, lblCH8_Status.MouseDown, lbl_CH8.MouseDown, lblCH8_Tonnage.MouseDown, pnlCH7.MouseDown, lblCH7_Status.MouseDown, lbl_CH7.MouseDown, lblCH7_Tonnage.MouseDown, pnlCH5.MouseDown, lblCH5_Status.MouseDown, lbl_CH5.MouseDown, lblCH5_Tonnage.MouseDown, pnlCH6.MouseDown, lblCH6_Status.MouseDown, lbl_CH6.MouseDown, lblCH6_Tonnage.MouseDown
        ' Clicks do nothing unless the alarm timer on Main is running. With the timer stopped, the
        ' handler falls straight through to End Sub, whatever the user level is.
        If Main.tmrAlarm.Enabled = True Then
            Try
                ' When the no-password setting is on, the reset happens for any user, including
                ' level 0. The level checks below are skipped entirely.
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    ' Level 0 never resets. Level 1 resets only if Software_Operator_Reset is set.
                    ' Any other value, such as 2 or a negative number, resets. For example, at
                    ' level 1 with Software_Operator_Reset False, the click returns without
                    ' calling Reset_Monitor.
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                ' Any exception from the checks or from Reset_Monitor is shown with its full
                ' ToString text, which includes the stack trace. It is then swallowed, so the
                ' click event ends normally.
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The left-rear corner has four separate handlers for its panel, name label, tonnage label and
    ''' status label, each a copy of the gate in ResetMonitor. A change to the reset rules has to be
    ''' repeated in every copy, or the controls will behave differently.
    ''' </summary>
    Private Sub pnlLR_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlLR.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Name label of the left-rear corner. It uses the same timer check and user-level gate as the
    ''' panel, so a click on the text acts like a click on the panel.
    ''' </summary>
    Private Sub lblLR_MouseDown(sender As Object, e As MouseEventArgs) Handles lblLR.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Tonnage value label of the left-rear corner, gated exactly as the panel. Level 0 users see
    ''' no effect, and level 1 users see one only when operator reset is allowed.
    ''' </summary>
    Private Sub lblLR_Tonnage_MouseDown(sender As Object, e As MouseEventArgs) Handles lblLR_Tonnage.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Status label of the left-rear corner. It completes the set of four controls so that a click
    ''' anywhere on that corner behaves the same way.
    ''' </summary>
    Private Sub lblLR_Status_MouseDown(sender As Object, e As MouseEventArgs) Handles lblLR_Status.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Right-rear corner panel. It repeats the same gate: the alarm timer must be enabled, then the
    ''' no-password flag or the user level decides whether Reset_Monitor runs.
    ''' </summary>
    Private Sub pnlRR_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlRR.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Right-rear name label, a copy of the panel's gate. It is kept separate because a label
    ''' placed on a panel receives the mouse press itself rather than passing it to the panel.
    ''' </summary>
    Private Sub lblRR_MouseDown(sender As Object, e As MouseEventArgs) Handles lblRR.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Right-rear tonnage label. Clicking the number resets under the same rules as clicking the
    ''' panel around it.
    ''' </summary>
    Private Sub lblRR_Tonnage_MouseDown(sender As Object, e As MouseEventArgs) Handles lblRR_Tonnage.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Right-rear status label, the last of the four right-rear controls that share the reset gate.
    ''' </summary>
    Private Sub lblRR_Status_MouseDown(sender As Object, e As MouseEventArgs) Handles lblRR_Status.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Left-front corner panel, gated the same way. At level 1 with Software_Operator_Reset False,
    ''' the click returns without resetting, just as on the other corners.
    ''' </summary>
    Private Sub pnlLF_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlLF.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Left-front name label, an identical copy of the gate.
    ''' </summary>
    Private Sub lblLF_MouseDown(sender As Object, e As MouseEventArgs) Handles lblLF.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Left-front tonnage label, an identical copy of the gate.
    ''' </summary>
    Private Sub lblLF_Tonnage_MouseDown(sender As Object, e As MouseEventArgs) Handles lblLF_Tonnage.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Left-front status label. Exceptions here are also shown in a message box and not rethrown.
    ''' </summary>
    Private Sub lblLF_Status_MouseDown(sender As Object, e As MouseEventArgs) Handles lblLF_Status.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Right-front corner panel. It is the fourth corner with its own four copied handlers, while
    ''' channels 0 to 9 share the single ResetMonitor handler.
    ''' </summary>
    Private Sub pnlRF_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlRF.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Right-front name label, an identical copy of the gate.
    ''' </summary>
    Private Sub lblRF_MouseDown(sender As Object, e As MouseEventArgs) Handles lblRF.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Right-front tonnage label, an identical copy of the gate.
    ''' </summary>
    Private Sub lblRF_Tonnage_MouseDown(sender As Object, e As MouseEventArgs) Handles lblRF_Tonnage.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Right-front status label, an identical copy of the gate.
    ''' </summary>
    Private Sub lblRF_Status_MouseDown(sender As Object, e As MouseEventArgs) Handles lblRF_Status.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Total panel. Clicking the combined reading resets the monitor under the same timer and
    ''' user-level rules as the corners.
    ''' </summary>
    Private Sub pnlTotal_MouseDown(sender As Object, e As MouseEventArgs) Handles pnlTotal.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Total name label, an identical copy of the gate.
    ''' </summary>
    Private Sub lblTotal_MouseDown(sender As Object, e As MouseEventArgs) Handles lblTotal.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Total tonnage label, an identical copy of the gate.
    ''' </summary>
    Private Sub lblTotal_Tonnage_MouseDown(sender As Object, e As MouseEventArgs) Handles lblTotal_Tonnage.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Total status label, the last of the copied gate handlers.
    ''' </summary>
    Private Sub lblTotal_Status_MouseDown(sender As Object, e As MouseEventArgs) Handles lblTotal_Status.MouseDown
        If Main.tmrAlarm.Enabled = True Then
            Try
                If Software_Reset_Without_Pass = True Then
                    Reset_Monitor()
                Else
                    Select Case User_Logged_Level
                        Case 0
                            Return
                        Case 1
                            If Software_Operator_Reset Then
                                Reset_Monitor()
                            End If
                            Return
                        Case Else
                            Reset_Monitor()
                    End Select
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Toggles setup mode. Monitor_Mode(8) decides which way, and the handler writes the opposite
    ''' state into Write_bits. The handler does not change Monitor_Mode(8) itself, so a second click
    ''' before that value changes elsewhere takes the same branch again.
    ''' </summary>
    Private Sub btnSetup_Click(sender As Object, e As EventArgs) Handles btnSetup.Click
        Try
            ' When this reads True, setup is being turned off: bit 1 is cleared and bit 2 is set.
            ' The other branch writes the reverse pair, so this handler always leaves the two bits
            ' as opposites.
            If Monitor_Mode(8) Then '"Setup Mode Disabled"
                ' The same text goes both to the on-screen monitor window and to the log, so each
                ' toggle is recorded twice.
                Write_Monitor_Window("Setup Mode Disabled...")
                Write_Log("Setup Mode Disabled...")
                Write_bits(1) = False
                Write_bits(2) = True
                ' The launch button on Overview is recolored only while Overview is enabled. An
                ' active alarm takes priority and shows red with white text. Otherwise green with
                ' black text marks the return to normal running.
                If Overview.Enabled Then
                    If Alarm_Mode Then
                        Overview.btnLaunch.BackColor = Color.Red
                        Overview.btnLaunch.ForeColor = Color.White
                    Else
                        Overview.btnLaunch.BackColor = Color.LimeGreen
                        Overview.btnLaunch.ForeColor = Color.Black
                    End If
                End If
            Else
                ' Enabling branch. It mirrors the disabling branch with the opposite messages and
                ' bit values.
                Write_Monitor_Window("Setup Mode Enabled...")
                Write_Log("Setup Mode Enabled...")

                ' Bit 1 is set and bit 2 is cleared, the reverse of the disabling branch.
                Write_bits(1) = True
                Write_bits(2) = False

                ' As in the disabling branch, Alarm_Mode overrides the color. Without an alarm,
                ' yellow with black text marks setup mode on the launch button.
                If Overview.Enabled Then
                    If Alarm_Mode Then
                        Overview.btnLaunch.BackColor = Color.Red
                        Overview.btnLaunch.ForeColor = Color.White
                    Else
                        Overview.btnLaunch.BackColor = Color.Yellow
                        Overview.btnLaunch.ForeColor = Color.Black
                    End If
                End If
            End If
        Catch ex As Exception
            ' Failures from logging, the bit writes or the Overview access are shown with full
            ' ToString text. The toggle then stops, so a failure partway through can leave the
            ' messages written but the bits or colors unchanged.
            MsgBox(ex.ToString)
        End Try

    End Sub

End Class
