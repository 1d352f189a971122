' Enables or disables, as a group, the editable controls on the statistics and setpoints child
' forms from one Boolean argument. The method runs top to bottom. First every listed clear button
' and setpoint text box takes the passed value. Then, only when enabling and bAutoSet(9) is True,
' the high- and low-speed limit boxes are switched back off. Because that override runs last,
' those speed fields stay locked while the rest open up. Any exception raised while touching the
' child forms is caught and shown in a message box rather than passed to the caller.
Imports System.IO.Ports
Imports MySql.Data.MySqlClient
Partial Public Class Main
    Inherits System.Windows.Forms.Form
#Region "---------------------------------------------GLOBAL VARIABLES======================================================================================================================================"

    '----------------------------------------------------------------------Child Window Functions (Enable Disable)--------------------------------------------------------------

    Public Sub Child_Window_Enable(ByVal Bool As Boolean)
        ' One Try covers every assignment. If a control access throws partway, the controls set
        ' before it keep their new state, the ones after it are left as they were, and the caller
        ' sees only the message box.
        Try

            'Statistics
            Child_Statistics.btnClear_HighLoad.Enabled = Bool        'CLEAR BUTTONS
            Child_Statistics.btnClear_LowestLoad.Enabled = Bool        'CLEAR BUTTONS
            Child_Statistics.btnClear_NumCapAlarms.Enabled = Bool        'CLEAR BUTTONS
            Child_Statistics.btnClear_NumCCMAlarms.Enabled = Bool        'CLEAR BUTTONS
            Child_Statistics.btnClear_NumHighAlarms.Enabled = Bool        'CLEAR BUTTONS
            Child_Statistics.btnClear_NumLowAlarms.Enabled = Bool        'CLEAR BUTTONS
            Child_Statistics.btnClear_NumRevAlarms.Enabled = Bool        'CLEAR BUTTONS

            ' The Inner_ buttons mirror the seven above one for one. A new statistics counter
            ' needs a line in both blocks so the two sets stay in step.
            Child_Statistics.btnClear_Inner_HighLoad.Enabled = Bool        'CLEAR BUTTONS
            Child_Statistics.btnClear_Inner_LowestLoad.Enabled = Bool        'CLEAR BUTTONS
            Child_Statistics.btnClear_Inner_NumCapAlarms.Enabled = Bool        'CLEAR BUTTONS
            Child_Statistics.btnClear_Inner_NumCCMAlarms.Enabled = Bool        'CLEAR BUTTONS
            Child_Statistics.btnClear_Inner_NumHighAlarms.Enabled = Bool        'CLEAR BUTTONS
            Child_Statistics.btnClear_Inner_NumLowAlarms.Enabled = Bool        'CLEAR BUTTONS
            Child_Statistics.btnClear_Inner_NumRevAlarms.Enabled = Bool        'CLEAR BUTTONS


            ' Each limit type has five boxes, Total, LR, RR, LF and RF. This high-speed group is
            ' also set again in the autoset block at the end, so its final state depends on
            ' bAutoSet(9) as well as Bool.
            Child_Setpoints.txtHS_Total.Enabled = Bool        'Max High Speed Limit 
            Child_Setpoints.txtHS_LR.Enabled = Bool        'Max High Speed Limit 
            Child_Setpoints.txtHS_RR.Enabled = Bool        'Max High Speed Limit 
            Child_Setpoints.txtHS_LF.Enabled = Bool        'Max High Speed Limit 
            Child_Setpoints.txtHS_RF.Enabled = Bool        'Max High Speed Limit 


            ' Like the high-speed group, these low-speed boxes are overridden later when autoset
            ' applies. A low-speed box added here must also be added there, or it would stay
            ' editable under autoset.
            Child_Setpoints.txtLS_Total.Enabled = Bool        'Max Low Speed Limit 
            Child_Setpoints.txtLS_LR.Enabled = Bool        'Max Low Speed Limit 
            Child_Setpoints.txtLS_RR.Enabled = Bool        'Max Low Speed Limit 
            Child_Setpoints.txtLS_LF.Enabled = Bool        'Max Low Speed Limit 
            Child_Setpoints.txtLS_RF.Enabled = Bool        'Max Low Speed Limit 

            ' The pressure groups are set only here and never touched by the autoset block. With
            ' Bool True and bAutoSet(9) True, txtHighP_LR ends Enabled while txtHS_LR ends
            ' disabled.
            Child_Setpoints.txtHighP_Total.Enabled = Bool        'Max High Pressure Limit 
            Child_Setpoints.txtHighP_LR.Enabled = Bool        'Max High Pressure Limit 
            Child_Setpoints.txtHighP_RR.Enabled = Bool        'Max High Pressure Limit 
            Child_Setpoints.txtHighP_LF.Enabled = Bool        'Max High Pressure Limit 
            Child_Setpoints.txtHighP_RF.Enabled = Bool        'Max High Pressure Limit 


            ' Low-pressure boxes follow the same five-box pattern and, like high pressure, always
            ' end with exactly the value of Bool.
            Child_Setpoints.txtLowP_Total.Enabled = Bool        'Max Low Pressure Limit 
            Child_Setpoints.txtLowP_LR.Enabled = Bool        'Max Low Pressure Limit 
            Child_Setpoints.txtLowP_RR.Enabled = Bool        'Max Low Pressure Limit 
            Child_Setpoints.txtLowP_LF.Enabled = Bool        'Max Low Pressure Limit 
            Child_Setpoints.txtLowP_RF.Enabled = Bool        'Max Low Pressure Limit 


            ' Reverse-speed limits are also outside the autoset override, so they always follow
            ' Bool.
            Child_Setpoints.txtRevS_Total.Enabled = Bool        'Max Reverse Speed Limit 
            Child_Setpoints.txtRevS_LR.Enabled = Bool        'Max Reverse Speed Limit 
            Child_Setpoints.txtRevS_RR.Enabled = Bool        'Max Reverse Speed Limit 
            Child_Setpoints.txtRevS_LF.Enabled = Bool        'Max Reverse Speed Limit 
            Child_Setpoints.txtRevS_RF.Enabled = Bool        'Max Reverse Speed Limit 


            ' Channels CH5 to CH9 repeat the five limit types of the Total/LR/RR/LF/RF set. Their
            ' high-speed boxes are disabled again under autoset, just like txtHS_Total to
            ' txtHS_RF.
            Child_Setpoints.txtHS_CH5.Enabled = Bool        'Max High Speed Limit 
            Child_Setpoints.txtHS_CH6.Enabled = Bool        'Max High Speed Limit 
            Child_Setpoints.txtHS_CH7.Enabled = Bool        'Max High Speed Limit 
            Child_Setpoints.txtHS_CH8.Enabled = Bool        'Max High Speed Limit 
            Child_Setpoints.txtHS_CH9.Enabled = Bool        'Max High Speed Limit 

            ' CH5 to CH9 low-speed boxes are overridden under autoset too, matching the later
            ' block.
            Child_Setpoints.txtLS_CH5.Enabled = Bool        'Max Low Speed Limit 
            Child_Setpoints.txtLS_CH6.Enabled = Bool        'Max Low Speed Limit 
            Child_Setpoints.txtLS_CH7.Enabled = Bool        'Max Low Speed Limit 
            Child_Setpoints.txtLS_CH8.Enabled = Bool        'Max Low Speed Limit 
            Child_Setpoints.txtLS_CH9.Enabled = Bool        'Max Low Speed Limit 

            ' CH5 to CH9 high-pressure boxes always follow Bool because the autoset block does not
            ' list them.
            Child_Setpoints.txtHighP_CH5.Enabled = Bool        'Max High Pressure Limit 
            Child_Setpoints.txtHighP_CH6.Enabled = Bool        'Max High Pressure Limit 
            Child_Setpoints.txtHighP_CH7.Enabled = Bool        'Max High Pressure Limit 
            Child_Setpoints.txtHighP_CH8.Enabled = Bool        'Max High Pressure Limit 
            Child_Setpoints.txtHighP_CH9.Enabled = Bool        'Max High Pressure Limit 


            ' CH5 to CH9 low-pressure boxes always follow Bool as well.
            Child_Setpoints.txtLowP_CH5.Enabled = Bool        'Max Low Pressure Limit 
            Child_Setpoints.txtLowP_CH6.Enabled = Bool        'Max Low Pressure Limit 
            Child_Setpoints.txtLowP_CH7.Enabled = Bool        'Max Low Pressure Limit 
            Child_Setpoints.txtLowP_CH8.Enabled = Bool        'Max Low Pressure Limit 
            Child_Setpoints.txtLowP_CH9.Enabled = Bool        'Max Low Pressure Limit 


            ' CH5 to CH9 reverse-speed boxes always follow Bool, completing the second five-limit
            ' set.
            Child_Setpoints.txtRevS_CH5.Enabled = Bool        'Max Reverse Speed Limit 
            Child_Setpoints.txtRevS_CH6.Enabled = Bool        'Max Reverse Speed Limit 
            Child_Setpoints.txtRevS_CH7.Enabled = Bool        'Max Reverse Speed Limit 
            Child_Setpoints.txtRevS_CH8.Enabled = Bool        'Max Reverse Speed Limit 
            Child_Setpoints.txtRevS_CH9.Enabled = Bool        'Max Reverse Speed Limit 

            'Zone Sensors
            Child_Setpoints.txtChannel0_High_Zone1.Enabled = Bool
            ' Zone thresholds form a grid of channels 0 to 4 by zones 1 to 5, with a High and a
            ' Low box per pair, which is 50 boxes in this half. None of them is affected by
            ' autoset.
            Child_Setpoints.txtChannel1_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel2_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel3_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel4_High_Zone1.Enabled = Bool

            ' Low boxes for zone 1 sit beside the High boxes above. The pattern repeats for each
            ' zone, High first and then Low.
            Child_Setpoints.txtChannel0_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel1_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel2_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel3_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel4_Low_Zone1.Enabled = Bool

            ' Zone 2 repeats the same five-channel High/Low pairing.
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

            ' Zone 3, same pairing.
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

            ' Zone 4, same pairing.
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

            ' Zone 5 is the last zone for channels 0 to 4.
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
            '--------
            Child_Setpoints.txtChannel5_High_Zone1.Enabled = Bool
            ' Channels 5 to 9 get their own grid across the same five zones, another 50 boxes in
            ' the same High-then-Low order per zone.
            Child_Setpoints.txtChannel6_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel7_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel8_High_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel9_High_Zone1.Enabled = Bool

            Child_Setpoints.txtChannel5_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel6_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel7_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel8_Low_Zone1.Enabled = Bool
            Child_Setpoints.txtChannel9_Low_Zone1.Enabled = Bool

            ' Zone 2 for channels 5 to 9.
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

            ' Zone 3 for channels 5 to 9.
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

            ' Zone 4 for channels 5 to 9.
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

            ' Zone 5 closes the channel 5 to 9 grid. Every zone threshold box therefore ends with
            ' exactly the value of Bool.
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

            'Zone Stop Degrees
            Child_Setpoints.txtStopDeg_Zone1.Enabled = Bool
            ' Stop-degree boxes exist for zones 1 to 4 only, four in all, even though the
            ' threshold grids above run to zone 5.
            Child_Setpoints.txtStopDeg_Zone2.Enabled = Bool
            Child_Setpoints.txtStopDeg_Zone3.Enabled = Bool
            Child_Setpoints.txtStopDeg_Zone4.Enabled = Bool


            'Autoset
            If bAutoSet(9) = True And Bool = True Then

                ' The override runs only when both conditions hold. With Bool False everything is
                ' already disabled, so nothing needs changing. With Bool True and bAutoSet(9)
                ' False the blanket enable stands. The block has to come after the assignments
                ' above, or they would re-enable these boxes.
                Child_Setpoints.txtHS_Total.Enabled = False
                Child_Setpoints.txtHS_LR.Enabled = False
                Child_Setpoints.txtHS_RR.Enabled = False
                Child_Setpoints.txtHS_LF.Enabled = False
                Child_Setpoints.txtHS_RF.Enabled = False

                ' The low-speed boxes for Total, LR, RR, LF and RF are forced off alongside the
                ' high-speed ones. Pressure and reverse-speed boxes are not listed, so they stay
                ' enabled.
                Child_Setpoints.txtLS_Total.Enabled = False
                Child_Setpoints.txtLS_LR.Enabled = False
                Child_Setpoints.txtLS_RR.Enabled = False
                Child_Setpoints.txtLS_LF.Enabled = False
                Child_Setpoints.txtLS_RF.Enabled = False


                ' The same speed override for CH5 to CH9 high-speed limits keeps the two five-box
                ' sets consistent under autoset.
                Child_Setpoints.txtHS_CH5.Enabled = False
                Child_Setpoints.txtHS_CH6.Enabled = False
                Child_Setpoints.txtHS_CH7.Enabled = False
                Child_Setpoints.txtHS_CH8.Enabled = False
                Child_Setpoints.txtHS_CH9.Enabled = False

                ' CH5 to CH9 low-speed limits complete the override. Twenty speed boxes in all end
                ' disabled when Bool and bAutoSet(9) are both True.
                Child_Setpoints.txtLS_CH5.Enabled = False
                Child_Setpoints.txtLS_CH6.Enabled = False
                Child_Setpoints.txtLS_CH7.Enabled = False
                Child_Setpoints.txtLS_CH8.Enabled = False
                Child_Setpoints.txtLS_CH9.Enabled = False

            End If
        Catch ex As Exception
            ' ex.ToString puts the exception type, message and stack trace in the box. Nothing is
            ' rethrown, so the caller carries on as if the call had finished.
            MsgBox(ex.ToString)
        End Try

    End Sub


#End Region


End Class
