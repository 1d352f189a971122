' Turns editing on or off for the Statistics and Setpoints child forms, driven by one Boolean that
' later checks can only narrow, never widen. The flag is first forced False for a level-2 user
' when Software_Setup_Data is false, and every block after that uses the adjusted value. The
' statistics clear buttons and the zone and stop-degree boxes follow the flag directly. The
' per-channel setpoint boxes also depend on tonMonitor's bSetPointsConfigurable and
' bRevSetptSupported flags. A final bAutoSet(9) pass runs last, so its disables win over anything
' set earlier in the call.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports SoftwareToolbox
Imports System.Timers
Imports Microsoft.VisualBasic

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Callers pass True to allow editing and False to lock the screens. The method holds no state
    ''' of its own, so each call sets every listed control again from the current login level, setup
    ''' state, monitor flags and bAutoSet(9). Calling it again after any of those change is enough
    ''' to bring the controls back in line.
    ''' </summary>
    Public Sub Child_Window_Enable(ByVal Bool As Boolean)
        ' If an exception is thrown partway through, the assignments already made stay in effect
        ' and the rest are skipped. The full exception text goes to a message box instead of
        ' propagating, so callers never see a failure.
        Try
            ' Statistics form controls
            If Bool And User_Logged_Level = 2 And Not Software_Setup_Data Then Bool = False
            ' The override above runs before any control is touched, so a level-2 user without
            ' setup data gets every editable control here and below disabled, even when the caller
            ' passed True. Example: Bool=True, User_Logged_Level=2, Software_Setup_Data=False
            ' gives Bool=False. Any other level, or setup data present, leaves Bool unchanged. It
            ' can only turn True into False. VB's And does not short-circuit, so all three
            ' operands are evaluated on every call.
            Child_Statistics.btnClear_HighLoad.Enabled = Bool
            Child_Statistics.btnClear_LowestLoad.Enabled = Bool
            Child_Statistics.btnClear_NumCapAlarms.Enabled = Bool
            Child_Statistics.btnClear_NumCCMAlarms.Enabled = Bool
            Child_Statistics.btnClear_NumHighAlarms.Enabled = Bool
            Child_Statistics.btnClear_NumLowAlarms.Enabled = Bool
            Child_Statistics.btnClear_NumRevAlarms.Enabled = Bool
            ' The Inner clear buttons mirror the seven outer ones one-for-one and take the same
            ' adjusted flag. Adding a new statistic means adding both its outer and Inner button
            ' here.
            Child_Statistics.btnClear_Inner_HighLoad.Enabled = Bool
            Child_Statistics.btnClear_Inner_LowestLoad.Enabled = Bool
            Child_Statistics.btnClear_Inner_NumCapAlarms.Enabled = Bool
            Child_Statistics.btnClear_Inner_NumCCMAlarms.Enabled = Bool
            Child_Statistics.btnClear_Inner_NumHighAlarms.Enabled = Bool
            Child_Statistics.btnClear_Inner_NumLowAlarms.Enabled = Bool
            Child_Statistics.btnClear_Inner_NumRevAlarms.Enabled = Bool

            ' Setpoints form control
            If tonMonitor.bSetPointsConfigurable Then
                ' Channels 0 to 4 use the caller's flag only when the monitor reports setpoints as
                ' configurable. In that case the HS, LS, HighP and LowP boxes, five channels each,
                ' follow Bool.
                Child_Setpoints.txtHS_CH0.Enabled = Bool
                Child_Setpoints.txtHS_CH1.Enabled = Bool
                Child_Setpoints.txtHS_CH2.Enabled = Bool
                Child_Setpoints.txtHS_CH3.Enabled = Bool
                Child_Setpoints.txtHS_CH4.Enabled = Bool
                Child_Setpoints.txtLS_CH0.Enabled = Bool
                Child_Setpoints.txtLS_CH1.Enabled = Bool
                Child_Setpoints.txtLS_CH2.Enabled = Bool
                Child_Setpoints.txtLS_CH3.Enabled = Bool
                Child_Setpoints.txtLS_CH4.Enabled = Bool
                Child_Setpoints.txtHighP_CH0.Enabled = Bool
                Child_Setpoints.txtHighP_CH1.Enabled = Bool
                Child_Setpoints.txtHighP_CH2.Enabled = Bool
                Child_Setpoints.txtHighP_CH3.Enabled = Bool
                Child_Setpoints.txtHighP_CH4.Enabled = Bool
                Child_Setpoints.txtLowP_CH0.Enabled = Bool
                Child_Setpoints.txtLowP_CH1.Enabled = Bool
                Child_Setpoints.txtLowP_CH2.Enabled = Bool
                Child_Setpoints.txtLowP_CH3.Enabled = Bool
                Child_Setpoints.txtLowP_CH4.Enabled = Bool
                ' The reverse setpoint boxes need both monitor flags. With configurable True but
                ' reverse unsupported, the RevS boxes stay disabled while the other four rows
                ' follow Bool.
                If tonMonitor.bRevSetptSupported Then
                    Child_Setpoints.txtRevS_CH0.Enabled = Bool
                    Child_Setpoints.txtRevS_CH1.Enabled = Bool
                    Child_Setpoints.txtRevS_CH2.Enabled = Bool
                    Child_Setpoints.txtRevS_CH3.Enabled = Bool
                    Child_Setpoints.txtRevS_CH4.Enabled = Bool
                Else
                    ' This is forced False rather than set to Bool, so a call with True cannot
                    ' enable reverse setpoints on a monitor that does not support them.
                    Child_Setpoints.txtRevS_CH0.Enabled = False
                    Child_Setpoints.txtRevS_CH1.Enabled = False
                    Child_Setpoints.txtRevS_CH2.Enabled = False
                    Child_Setpoints.txtRevS_CH3.Enabled = False
                    Child_Setpoints.txtRevS_CH4.Enabled = False
                End If
            Else
                ' When setpoints are not configurable, all 25 channel 0 to 4 boxes, RevS included,
                ' are disabled whatever value the caller passed. Example: Bool=True with
                ' bSetPointsConfigurable=False still leaves every one of them disabled.
                Child_Setpoints.txtHS_CH0.Enabled = False
                Child_Setpoints.txtHS_CH1.Enabled = False
                Child_Setpoints.txtHS_CH2.Enabled = False
                Child_Setpoints.txtHS_CH3.Enabled = False
                Child_Setpoints.txtHS_CH4.Enabled = False
                Child_Setpoints.txtLS_CH0.Enabled = False
                Child_Setpoints.txtLS_CH1.Enabled = False
                Child_Setpoints.txtLS_CH2.Enabled = False
                Child_Setpoints.txtLS_CH3.Enabled = False
                Child_Setpoints.txtLS_CH4.Enabled = False
                Child_Setpoints.txtHighP_CH0.Enabled = False
                Child_Setpoints.txtHighP_CH1.Enabled = False
                Child_Setpoints.txtHighP_CH2.Enabled = False
                Child_Setpoints.txtHighP_CH3.Enabled = False
                Child_Setpoints.txtHighP_CH4.Enabled = False
                Child_Setpoints.txtLowP_CH0.Enabled = False
                Child_Setpoints.txtLowP_CH1.Enabled = False
                Child_Setpoints.txtLowP_CH2.Enabled = False
                Child_Setpoints.txtLowP_CH3.Enabled = False
                Child_Setpoints.txtLowP_CH4.Enabled = False
                Child_Setpoints.txtRevS_CH0.Enabled = False
                Child_Setpoints.txtRevS_CH1.Enabled = False
                Child_Setpoints.txtRevS_CH2.Enabled = False
                Child_Setpoints.txtRevS_CH3.Enabled = False
                Child_Setpoints.txtRevS_CH4.Enabled = False
            End If
            ' This repeats the channel 0 to 4 logic for channels 5 to 9 with the same two monitor
            ' flags. Any change to the rule for one channel group has to be copied into the other,
            ' or the two halves of the form will disagree.
            If tonMonitor.bSetPointsConfigurable Then
                Child_Setpoints.txtHS_CH5.Enabled = Bool
                Child_Setpoints.txtHS_CH6.Enabled = Bool
                Child_Setpoints.txtHS_CH7.Enabled = Bool
                Child_Setpoints.txtHS_CH8.Enabled = Bool
                Child_Setpoints.txtHS_CH9.Enabled = Bool
                Child_Setpoints.txtLS_CH5.Enabled = Bool
                Child_Setpoints.txtLS_CH6.Enabled = Bool
                Child_Setpoints.txtLS_CH7.Enabled = Bool
                Child_Setpoints.txtLS_CH8.Enabled = Bool
                Child_Setpoints.txtLS_CH9.Enabled = Bool
                Child_Setpoints.txtHighP_CH5.Enabled = Bool
                Child_Setpoints.txtHighP_CH6.Enabled = Bool
                Child_Setpoints.txtHighP_CH7.Enabled = Bool
                Child_Setpoints.txtHighP_CH8.Enabled = Bool
                Child_Setpoints.txtHighP_CH9.Enabled = Bool
                Child_Setpoints.txtLowP_CH5.Enabled = Bool
                Child_Setpoints.txtLowP_CH6.Enabled = Bool
                Child_Setpoints.txtLowP_CH7.Enabled = Bool
                Child_Setpoints.txtLowP_CH8.Enabled = Bool
                Child_Setpoints.txtLowP_CH9.Enabled = Bool
                If tonMonitor.bRevSetptSupported Then
                    Child_Setpoints.txtRevS_CH5.Enabled = Bool
                    Child_Setpoints.txtRevS_CH6.Enabled = Bool
                    Child_Setpoints.txtRevS_CH7.Enabled = Bool
                    Child_Setpoints.txtRevS_CH8.Enabled = Bool
                    Child_Setpoints.txtRevS_CH9.Enabled = Bool
                Else
                    Child_Setpoints.txtRevS_CH5.Enabled = False
                    Child_Setpoints.txtRevS_CH6.Enabled = False
                    Child_Setpoints.txtRevS_CH7.Enabled = False
                    Child_Setpoints.txtRevS_CH8.Enabled = False
                    Child_Setpoints.txtRevS_CH9.Enabled = False
                End If
            Else
                Child_Setpoints.txtHS_CH5.Enabled = False
                Child_Setpoints.txtHS_CH6.Enabled = False
                Child_Setpoints.txtHS_CH7.Enabled = False
                Child_Setpoints.txtHS_CH8.Enabled = False
                Child_Setpoints.txtHS_CH9.Enabled = False
                Child_Setpoints.txtLS_CH5.Enabled = False
                Child_Setpoints.txtLS_CH6.Enabled = False
                Child_Setpoints.txtLS_CH7.Enabled = False
                Child_Setpoints.txtLS_CH8.Enabled = False
                Child_Setpoints.txtLS_CH9.Enabled = False
                Child_Setpoints.txtHighP_CH5.Enabled = False
                Child_Setpoints.txtHighP_CH6.Enabled = False
                Child_Setpoints.txtHighP_CH7.Enabled = False
                Child_Setpoints.txtHighP_CH8.Enabled = False
                Child_Setpoints.txtHighP_CH9.Enabled = False
                Child_Setpoints.txtLowP_CH5.Enabled = False
                Child_Setpoints.txtLowP_CH6.Enabled = False
                Child_Setpoints.txtLowP_CH7.Enabled = False
                Child_Setpoints.txtLowP_CH8.Enabled = False
                Child_Setpoints.txtLowP_CH9.Enabled = False
                Child_Setpoints.txtRevS_CH5.Enabled = False
                Child_Setpoints.txtRevS_CH6.Enabled = False
                Child_Setpoints.txtRevS_CH7.Enabled = False
                Child_Setpoints.txtRevS_CH8.Enabled = False
                Child_Setpoints.txtRevS_CH9.Enabled = False
            End If


            ' The zone high/low boxes for channels 0 to 4 follow Bool with no
            ' bSetPointsConfigurable check. Example: configurable=False, Bool=True leaves the
            ' per-channel HS/LS boxes disabled but these zone boxes enabled.
            Child_Setpoints.txtChannel0_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel1_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel2_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel3_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel4_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel0_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel1_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel2_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel3_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel4_Low_Zone1.Enabled = Bool

            ' Zone 2 uses the same pattern as zone 1: five High boxes, then five Low boxes, all
            ' set to the adjusted flag.
            Child_Setpoints.txtChannel0_High_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel1_High_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel2_High_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel3_High_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel4_High_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel0_Low_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel1_Low_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel2_Low_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel3_Low_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel4_Low_Zone2.Enabled = Bool

            ' Zone 3 for channels 0 to 4 follows the same flag as the other zones.
            Child_Setpoints.txtChannel0_High_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel1_High_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel2_High_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel3_High_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel4_High_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel0_Low_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel1_Low_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel2_Low_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel3_Low_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel4_Low_Zone3.Enabled = Bool

            ' Zone 4 for channels 0 to 4 follows the same flag as the other zones.
            Child_Setpoints.txtChannel0_High_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel1_High_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel2_High_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel3_High_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel4_High_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel0_Low_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel1_Low_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel2_Low_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel3_Low_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel4_Low_Zone4.Enabled = Bool

            ' Zone 5 completes the channel 0 to 4 zone grid, 50 boxes in all across five zones.
            Child_Setpoints.txtChannel0_High_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel1_High_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel2_High_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel3_High_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel4_High_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel0_Low_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel1_Low_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel2_Low_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel3_Low_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel4_Low_Zone5.Enabled = Bool


            ' Channels 5 to 9 get their own zone grid with the same layout. Like the 0 to 4 grid,
            ' it ignores the monitor's configurable and reverse flags.
            Child_Setpoints.txtChannel5_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel6_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel7_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel8_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel9_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel5_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel6_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel7_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel8_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel9_Low_Zone1.Enabled = Bool

            ' Zone 2 for channels 5 to 9 follows the adjusted flag, the same as zone 1.
            Child_Setpoints.txtChannel5_High_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel6_High_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel7_High_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel8_High_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel9_High_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel5_Low_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel6_Low_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel7_Low_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel8_Low_Zone2.Enabled = Bool
            Child_Setpoints.txtChannel9_Low_Zone2.Enabled = Bool

            ' Zone 3 for channels 5 to 9 follows the adjusted flag.
            Child_Setpoints.txtChannel5_High_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel6_High_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel7_High_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel8_High_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel9_High_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel5_Low_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel6_Low_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel7_Low_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel8_Low_Zone3.Enabled = Bool
            Child_Setpoints.txtChannel9_Low_Zone3.Enabled = Bool

            ' Zone 4 for channels 5 to 9 follows the adjusted flag.
            Child_Setpoints.txtChannel5_High_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel6_High_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel7_High_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel8_High_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel9_High_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel5_Low_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel6_Low_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel7_Low_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel8_Low_Zone4.Enabled = Bool
            Child_Setpoints.txtChannel9_Low_Zone4.Enabled = Bool

            ' Zone 5 completes the channel 5 to 9 zone grid, giving 100 zone boxes across both
            ' channel groups.
            Child_Setpoints.txtChannel5_High_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel6_High_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel7_High_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel8_High_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel9_High_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel5_Low_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel6_Low_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel7_Low_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel8_Low_Zone5.Enabled = Bool
            Child_Setpoints.txtChannel9_Low_Zone5.Enabled = Bool

            ' The stop-degree boxes cover zones 1 to 4, one box per zone rather than one per
            ' channel, and follow the adjusted flag.
            Child_Setpoints.txtStopDeg_Zone1.Enabled = Bool
            Child_Setpoints.txtStopDeg_Zone2.Enabled = Bool
            Child_Setpoints.txtStopDeg_Zone3.Enabled = Bool
            Child_Setpoints.txtStopDeg_Zone4.Enabled = Bool


            ' This runs last so it overrides the earlier per-channel settings. When element 9 of
            ' bAutoSet is set and editing is allowed, all 20 HS and LS boxes are turned off again.
            ' HighP, LowP and RevS keep whatever the branches above gave them. Example: Bool=True,
            ' configurable=True, bAutoSet(9)=True leaves HS/LS disabled and HighP/LowP enabled.
            ' When Bool is False, earlier branches have already disabled these boxes, so the Bool
            ' test here only skips redundant work.
            If bAutoSet(9) And Bool Then
                Child_Setpoints.txtHS_CH0.Enabled = False
                Child_Setpoints.txtHS_CH1.Enabled = False
                Child_Setpoints.txtHS_CH2.Enabled = False
                Child_Setpoints.txtHS_CH3.Enabled = False
                Child_Setpoints.txtHS_CH4.Enabled = False
                Child_Setpoints.txtLS_CH0.Enabled = False
                Child_Setpoints.txtLS_CH1.Enabled = False
                Child_Setpoints.txtLS_CH2.Enabled = False
                Child_Setpoints.txtLS_CH3.Enabled = False
                Child_Setpoints.txtLS_CH4.Enabled = False
                Child_Setpoints.txtHS_CH5.Enabled = False
                Child_Setpoints.txtHS_CH6.Enabled = False
                Child_Setpoints.txtHS_CH7.Enabled = False
                Child_Setpoints.txtHS_CH8.Enabled = False
                Child_Setpoints.txtHS_CH9.Enabled = False
                Child_Setpoints.txtLS_CH5.Enabled = False
                Child_Setpoints.txtLS_CH6.Enabled = False
                Child_Setpoints.txtLS_CH7.Enabled = False
                Child_Setpoints.txtLS_CH8.Enabled = False
                Child_Setpoints.txtLS_CH9.Enabled = False
            End If


        Catch ex As Exception : MsgBox(ex.ToString)
        End Try
    End Sub

End Class
