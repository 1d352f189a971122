Partial Public Class Main
    Inherits Form


    ''' <summary>
    ''' Maps the keypad field code y to one text box on the setpoints screen and writes z into it
    ''' unchanged. No numeric or range check happens here. Codes 1-60 cover channels 0-4, and codes
    ''' 61-120 repeat the same layout for channels 5-9. A code outside 1-120 matches no case, so the
    ''' call changes nothing and raises no error.
    ''' </summary>
    Public Sub Percentpad_Update(ByVal y As Integer, ByVal z As String)
        ' Setting Text raises the text box's TextChanged event before the assignment returns. Any
        ' exception from a handler on the setpoints screen therefore ends up in this Catch, along
        ' with a null Child_Setpoints.
        Try
            Select Case y
                Case 1
                    Child_Setpoints.txtHighP_CH0.Text = z
                Case 2
                    Child_Setpoints.txtHighP_CH1.Text = z
                Case 3
                    Child_Setpoints.txtHighP_CH2.Text = z
                Case 4
                    Child_Setpoints.txtHighP_CH3.Text = z
                Case 5
                    Child_Setpoints.txtHighP_CH4.Text = z
                Case 6
                    Child_Setpoints.txtLowP_CH0.Text = z
                Case 7
                    Child_Setpoints.txtLowP_CH1.Text = z
                Case 8
                    Child_Setpoints.txtLowP_CH2.Text = z
                Case 9
                    Child_Setpoints.txtLowP_CH3.Text = z
                Case 10
                    Child_Setpoints.txtLowP_CH4.Text = z
                ' Zone codes come in blocks of ten per zone: five high fields, then five low
                ' fields. For channel index c in 0-4 and zone n, high = 10*n + c + 1 and low =
                ' 10*n + c + 6. For example, channel index 2 in zone 3 gives high 33 and low 38.
                ' The comments count channels from 1, but the control names count from 0, so
                ' "Channel 1" is txtChannel0.
                Case 11 'High Pressure Channel 1 Zone 1
                    Child_Setpoints.txtChannel0_High_Zone1.Text = z
                Case 12 'High Pressure Channel 2 Zone 1
                    Child_Setpoints.txtChannel1_High_Zone1.Text = z
                Case 13 'High Pressure Channel 3 Zone 1
                    Child_Setpoints.txtChannel2_High_Zone1.Text = z
                Case 14 'High Pressure Channel 4 Zone 1
                    Child_Setpoints.txtChannel3_High_Zone1.Text = z
                Case 15 'High Pressure Channel 5 Zone 1
                    Child_Setpoints.txtChannel4_High_Zone1.Text = z
                Case 16 'Low Pressure Channel 1 Zone 1
                    Child_Setpoints.txtChannel0_Low_Zone1.Text = z
                Case 17 'Low Pressure Channel 2 Zone 1
                    Child_Setpoints.txtChannel1_Low_Zone1.Text = z
                Case 18 'Low Pressure Channel 3 Zone 1
                    Child_Setpoints.txtChannel2_Low_Zone1.Text = z
                Case 19 'Low Pressure Channel 4 Zone 1
                    Child_Setpoints.txtChannel3_Low_Zone1.Text = z
                Case 20 'Low Pressure Channel 5 Zone 1
                    Child_Setpoints.txtChannel4_Low_Zone1.Text = z
                Case 21 'High Pressure Channel 1 Zone 2
                    Child_Setpoints.txtChannel0_High_Zone2.Text = z
                Case 22 'High Pressure Channel 2 Zone 2
                    Child_Setpoints.txtChannel1_High_Zone2.Text = z
                Case 23 'High Pressure Channel 3 Zone 2
                    Child_Setpoints.txtChannel2_High_Zone2.Text = z
                Case 24 'High Pressure Channel 4 Zone 2
                    Child_Setpoints.txtChannel3_High_Zone2.Text = z
                Case 25 'High Pressure Channel 5 Zone 2
                    Child_Setpoints.txtChannel4_High_Zone2.Text = z
                Case 26 'Low Pressure Channel 1 Zone 2
                    Child_Setpoints.txtChannel0_Low_Zone2.Text = z
                Case 27 'Low Pressure Channel 2 Zone 2
                    Child_Setpoints.txtChannel1_Low_Zone2.Text = z
                Case 28 'Low Pressure Channel 3 Zone 2
                    Child_Setpoints.txtChannel2_Low_Zone2.Text = z
                Case 29 'Low Pressure Channel 4 Zone 2
                    Child_Setpoints.txtChannel3_Low_Zone2.Text = z
                Case 30 'Low Pressure Channel 5 Zone 2
                    Child_Setpoints.txtChannel4_Low_Zone2.Text = z
                Case 31 'High Pressure Channel 1 Zone 3
                    Child_Setpoints.txtChannel0_High_Zone3.Text = z
                Case 32 'High Pressure Channel 2 Zone 3
                    Child_Setpoints.txtChannel1_High_Zone3.Text = z
                Case 33 'High Pressure Channel 3 Zone 3
                    Child_Setpoints.txtChannel2_High_Zone3.Text = z
                Case 34 'High Pressure Channel 4 Zone 3
                    Child_Setpoints.txtChannel3_High_Zone3.Text = z
                Case 35 'High Pressure Channel 5 Zone 3
                    Child_Setpoints.txtChannel4_High_Zone3.Text = z
                Case 36 'Low Pressure Channel 1 Zone 3
                    Child_Setpoints.txtChannel0_Low_Zone3.Text = z
                Case 37 'Low Pressure Channel 2 Zone 3
                    Child_Setpoints.txtChannel1_Low_Zone3.Text = z
                Case 38 'Low Pressure Channel 3 Zone 3
                    Child_Setpoints.txtChannel2_Low_Zone3.Text = z
                Case 39 'Low Pressure Channel 4 Zone 3
                    Child_Setpoints.txtChannel3_Low_Zone3.Text = z
                Case 40 'Low Pressure Channel 5 Zone 3
                    Child_Setpoints.txtChannel4_Low_Zone3.Text = z
                Case 41 'High Pressure Channel 1 Zone 4
                    Child_Setpoints.txtChannel0_High_Zone4.Text = z
                Case 42 'High Pressure Channel 2 Zone 4
                    Child_Setpoints.txtChannel1_High_Zone4.Text = z
                Case 43 'High Pressure Channel 3 Zone 4
                    Child_Setpoints.txtChannel2_High_Zone4.Text = z
                Case 44 'High Pressure Channel 4 Zone 4
                    Child_Setpoints.txtChannel3_High_Zone4.Text = z
                Case 45 'High Pressure Channel 5 Zone 4
                    Child_Setpoints.txtChannel4_High_Zone4.Text = z
                Case 46 'Low Pressure Channel 1 Zone 4
                    Child_Setpoints.txtChannel0_Low_Zone4.Text = z
                Case 47 'Low Pressure Channel 2 Zone 4
                    Child_Setpoints.txtChannel1_Low_Zone4.Text = z
                Case 48 'Low Pressure Channel 3 Zone 4
                    Child_Setpoints.txtChannel2_Low_Zone4.Text = z
                Case 49 'Low Pressure Channel 4 Zone 4
                    Child_Setpoints.txtChannel3_Low_Zone4.Text = z
                Case 50 'Low Pressure Channel 5 Zone 4
                    Child_Setpoints.txtChannel4_Low_Zone4.Text = z
                Case 51 'High Pressure Channel 1 Zone 5
                    Child_Setpoints.txtChannel0_High_Zone5.Text = z
                Case 52 'High Pressure Channel 2 Zone 5
                    Child_Setpoints.txtChannel1_High_Zone5.Text = z
                Case 53 'High Pressure Channel 3 Zone 5
                    Child_Setpoints.txtChannel2_High_Zone5.Text = z
                Case 54 'High Pressure Channel 4 Zone 5
                    Child_Setpoints.txtChannel3_High_Zone5.Text = z
                Case 55 'High Pressure Channel 5 Zone 5
                    Child_Setpoints.txtChannel4_High_Zone5.Text = z
                Case 56 'Low Pressure Channel 1 Zone 5
                    Child_Setpoints.txtChannel0_Low_Zone5.Text = z
                Case 57 'Low Pressure Channel 2 Zone 5
                    Child_Setpoints.txtChannel1_Low_Zone5.Text = z
                Case 58 'Low Pressure Channel 3 Zone 5
                    Child_Setpoints.txtChannel2_Low_Zone5.Text = z
                Case 59 'Low Pressure Channel 4 Zone 5
                    Child_Setpoints.txtChannel3_Low_Zone5.Text = z
                Case 60 'Low Pressure Channel 5 Zone 5
                    Child_Setpoints.txtChannel4_Low_Zone5.Text = z
                ' Codes 61-70 mirror codes 1-10 for the upper five channels. Code k here is the
                ' same field as code k - 60, five channel indexes higher. For example, 63 is
                ' txtHighP_CH7 and 3 is txtHighP_CH2.
                Case 61
                    Child_Setpoints.txtHighP_CH5.Text = z
                Case 62
                    Child_Setpoints.txtHighP_CH6.Text = z
                Case 63
                    Child_Setpoints.txtHighP_CH7.Text = z
                Case 64
                    Child_Setpoints.txtHighP_CH8.Text = z
                Case 65
                    Child_Setpoints.txtHighP_CH9.Text = z
                Case 66
                    Child_Setpoints.txtLowP_CH5.Text = z
                Case 67
                    Child_Setpoints.txtLowP_CH6.Text = z
                Case 68
                    Child_Setpoints.txtLowP_CH7.Text = z
                Case 69
                    Child_Setpoints.txtLowP_CH8.Text = z
                Case 70
                    Child_Setpoints.txtLowP_CH9.Text = z
                ' For channel index c in 5-9 and zone n, high = 10*n + c + 56 and low = 10*n + c +
                ' 61. For example, channel index 7 in zone 5 gives low = 50 + 7 + 61 = 118.
                Case 71 'High Pressure Channel 6 Zone 1
                    Child_Setpoints.txtChannel5_High_Zone1.Text = z
                Case 72 'High Pressure Channel 7 Zone 1
                    Child_Setpoints.txtChannel6_High_Zone1.Text = z
                Case 73 'High Pressure Channel 8 Zone 1
                    Child_Setpoints.txtChannel7_High_Zone1.Text = z
                Case 74 'High Pressure Channel 9 Zone 1
                    Child_Setpoints.txtChannel8_High_Zone1.Text = z
                Case 75 'High Pressure Channel 10 Zone 1
                    Child_Setpoints.txtChannel9_High_Zone1.Text = z
                Case 76 'Low Pressure Channel 6 Zone 1
                    Child_Setpoints.txtChannel5_Low_Zone1.Text = z
                Case 77 'Low Pressure Channel 7 Zone 1
                    Child_Setpoints.txtChannel6_Low_Zone1.Text = z
                Case 78 'Low Pressure Channel 8 Zone 1
                    Child_Setpoints.txtChannel7_Low_Zone1.Text = z
                Case 79 'Low Pressure Channel 9 Zone 1
                    Child_Setpoints.txtChannel8_Low_Zone1.Text = z
                Case 80 'Low Pressure Channel 10 Zone 1
                    Child_Setpoints.txtChannel9_Low_Zone1.Text = z
                Case 81 'High Pressure Channel 6 Zone 2
                    Child_Setpoints.txtChannel5_High_Zone2.Text = z
                Case 82 'High Pressure Channel 7 Zone 2
                    Child_Setpoints.txtChannel6_High_Zone2.Text = z
                Case 83 'High Pressure Channel 8 Zone 2
                    Child_Setpoints.txtChannel7_High_Zone2.Text = z
                Case 84 'High Pressure Channel 9 Zone 2
                    Child_Setpoints.txtChannel8_High_Zone2.Text = z
                Case 85 'High Pressure Channel 10 Zone 2
                    Child_Setpoints.txtChannel9_High_Zone2.Text = z
                Case 86 'Low Pressure Channel 6 Zone 2
                    Child_Setpoints.txtChannel5_Low_Zone2.Text = z
                Case 87 'Low Pressure Channel 7 Zone 2
                    Child_Setpoints.txtChannel6_Low_Zone2.Text = z
                Case 88 'Low Pressure Channel 8 Zone 2
                    Child_Setpoints.txtChannel7_Low_Zone2.Text = z
                Case 89 'Low Pressure Channel 9 Zone 2
                    Child_Setpoints.txtChannel8_Low_Zone2.Text = z
                Case 90 'Low Pressure Channel 10 Zone 2
                    Child_Setpoints.txtChannel9_Low_Zone2.Text = z
                Case 91 'High Pressure Channel 6 Zone 3
                    Child_Setpoints.txtChannel5_High_Zone3.Text = z
                Case 92 'High Pressure Channel 7 Zone 3
                    Child_Setpoints.txtChannel6_High_Zone3.Text = z
                Case 93 'High Pressure Channel 8 Zone 3
                    Child_Setpoints.txtChannel7_High_Zone3.Text = z
                Case 94 'High Pressure Channel 9 Zone 3
                    Child_Setpoints.txtChannel8_High_Zone3.Text = z
                Case 95 'High Pressure Channel 10 Zone 3
                    Child_Setpoints.txtChannel9_High_Zone3.Text = z
                Case 96 'Low Pressure Channel 6 Zone 3
                    Child_Setpoints.txtChannel5_Low_Zone3.Text = z
                Case 97 'Low Pressure Channel 7 Zone 3
                    Child_Setpoints.txtChannel6_Low_Zone3.Text = z
                Case 98 'Low Pressure Channel 8 Zone 3
                    Child_Setpoints.txtChannel7_Low_Zone3.Text = z
                Case 99 'Low Pressure Channel 9 Zone 3
                    Child_Setpoints.txtChannel8_Low_Zone3.Text = z
                Case 100 'Low Pressure Channel 10 Zone 3
                    Child_Setpoints.txtChannel9_Low_Zone3.Text = z
                Case 101 'High Pressure Channel 6 Zone 4
                    Child_Setpoints.txtChannel5_High_Zone4.Text = z
                Case 102 'High Pressure Channel 7 Zone 4
                    Child_Setpoints.txtChannel6_High_Zone4.Text = z
                Case 103 'High Pressure Channel 8 Zone 4
                    Child_Setpoints.txtChannel7_High_Zone4.Text = z
                Case 104 'High Pressure Channel 9 Zone 4
                    Child_Setpoints.txtChannel8_High_Zone4.Text = z
                Case 105 'High Pressure Channel 10 Zone 4
                    Child_Setpoints.txtChannel9_High_Zone4.Text = z
                Case 106 'Low Pressure Channel 6 Zone 4
                    Child_Setpoints.txtChannel5_Low_Zone4.Text = z
                Case 107 'Low Pressure Channel 7 Zone 4
                    Child_Setpoints.txtChannel6_Low_Zone4.Text = z
                Case 108 'Low Pressure Channel 8 Zone 4
                    Child_Setpoints.txtChannel7_Low_Zone4.Text = z
                Case 109 'Low Pressure Channel 9 Zone 4
                    Child_Setpoints.txtChannel8_Low_Zone4.Text = z
                Case 110 'Low Pressure Channel 10 Zone 4
                    Child_Setpoints.txtChannel9_Low_Zone4.Text = z
                Case 111 'High Pressure Channel 6 Zone 5
                    Child_Setpoints.txtChannel5_High_Zone5.Text = z
                Case 112 'High Pressure Channel 7 Zone 5
                    Child_Setpoints.txtChannel6_High_Zone5.Text = z
                Case 113 'High Pressure Channel 8 Zone 5
                    Child_Setpoints.txtChannel7_High_Zone5.Text = z
                Case 114 'High Pressure Channel 9 Zone 5
                    Child_Setpoints.txtChannel8_High_Zone5.Text = z
                Case 115 'High Pressure Channel 10 Zone 5
                    Child_Setpoints.txtChannel9_High_Zone5.Text = z
                Case 116 'Low Pressure Channel 6 Zone 5
                    Child_Setpoints.txtChannel5_Low_Zone5.Text = z
                Case 117 'Low Pressure Channel 7 Zone 5
                    Child_Setpoints.txtChannel6_Low_Zone5.Text = z
                Case 118 'Low Pressure Channel 8 Zone 5
                    Child_Setpoints.txtChannel7_Low_Zone5.Text = z
                Case 119 'Low Pressure Channel 9 Zone 5
                    Child_Setpoints.txtChannel8_Low_Zone5.Text = z
                Case 120 'Low Pressure Channel 10 Zone 5
                    Child_Setpoints.txtChannel9_Low_Zone5.Text = z
            End Select
        Catch ex As System.Exception
            ' Every failure is shown to the operator and then swallowed, so the caller cannot tell
            ' that the field was not updated. ex.ToString shows the exception type and stack
            ' trace, not only the message. MsgBox is modal, so the method returns only after the
            ' operator closes the box.
            MsgBox(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Uses the same pattern for the per-zone stop-degree fields. Here y is the zone number itself,
    ''' and only values 1-4 select a field. Any other y does nothing. Errors are handled the same
    ''' way as in Percentpad_Update.
    ''' </summary>
    Sub EnvPerPAd_Update(ByVal y As Integer, ByVal z As String)
        Try
            Select Case y
                Case 1
                    Child_Setpoints.txtStopDeg_Zone1.Text = z
                Case 2
                    Child_Setpoints.txtStopDeg_Zone2.Text = z
                Case 3
                    Child_Setpoints.txtStopDeg_Zone3.Text = z
                Case 4
                    Child_Setpoints.txtStopDeg_Zone4.Text = z
            End Select
        Catch ex As System.Exception
            ' As above, the error goes to a modal message box and the caller is not told that the
            ' update failed.
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
