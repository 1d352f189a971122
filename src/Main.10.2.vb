' Copies a text value into one of the setpoint text boxes on Child_Setpoints, choosing the box by
' a small integer index. Percentpad_Update covers indexes 1 to 120, spread over totals, the
' LR/RR/LF/RF entries, channels and zones, while EnvPerPAd_Update covers indexes 1 to 4 for the
' StopDeg boxes. Neither method keeps state of its own; the only thing either one changes is the
' Text of the chosen control, so a caller must know the index layout to reach the intended box. An
' index with no matching case is ignored without error, and any exception raised while writing is
' shown in a message box instead of reaching the caller.
Imports SoftwareToolbox
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Update % Settings"
    ''' <summary>
    ''' Takes y as the index of the target box and z as the text to place in it. The method does not
    ''' parse z or check its range, so whatever string arrives is shown exactly as passed. The index
    ''' space is laid out in four runs: 1-10 and 61-70 are the HighP/LowP boxes, 11-60 are channels
    ''' 0-4 per zone, and 71-120 are channels 5-9 per zone. Any y below 1 or above 120 falls through
    ''' the Select Case with no effect and no error.
    ''' </summary>
    Public Sub Percentpad_Update(ByVal y As Integer, ByVal z As String)
        ' Wraps the whole dispatch so that a failure while touching Child_Setpoints, such as a
        ' NullReferenceException if it is Nothing, ends in the message box below instead of
        ' propagating to the caller.
        Try

            Select Case y
                ' Indexes 1-5 are the HighP boxes and 6-10 are the LowP boxes, each run in the
                ' order Total, LR, RR, LF, RF. This puts the LowP box for an entry exactly five
                ' above its HighP box, so y = 2 writes HighP_LR and y = 7 writes LowP_LR.
                Case 1
                    Child_Setpoints.txtHighP_Total.Text = z
                Case 2
                    Child_Setpoints.txtHighP_LR.Text = z
                Case 3
                    Child_Setpoints.txtHighP_RR.Text = z
                Case 4
                    Child_Setpoints.txtHighP_LF.Text = z
                Case 5
                    Child_Setpoints.txtHighP_RF.Text = z
                Case 6
                    Child_Setpoints.txtLowP_Total.Text = z
                Case 7
                    Child_Setpoints.txtLowP_LR.Text = z
                Case 8
                    Child_Setpoints.txtLowP_RR.Text = z
                Case 9
                    Child_Setpoints.txtLowP_LF.Text = z
                Case 10
                    Child_Setpoints.txtLowP_RF.Text = z
                ' From here to 60 each zone owns a block of ten. The block for zone n starts at 11
                ' + 10*(n-1); its first five slots are High for channels 0-4 and its last five are
                ' Low for channels 0-4. For y = 37: 37 - 11 = 26, and 26 \ 10 = 2 gives Zone3. The
                ' remainder 6 is at least 5, so the box is Low, and 6 - 5 = 1 gives channel 1,
                ' matching txtChannel1_Low_Zone3 below.
                Case 11
                    Child_Setpoints.txtChannel0_High_Zone1.Text = z
                Case 12
                    Child_Setpoints.txtChannel1_High_Zone1.Text = z
                Case 13
                    Child_Setpoints.txtChannel2_High_Zone1.Text = z
                Case 14
                    Child_Setpoints.txtChannel3_High_Zone1.Text = z
                Case 15
                    Child_Setpoints.txtChannel4_High_Zone1.Text = z
                Case 16
                    Child_Setpoints.txtChannel0_Low_Zone1.Text = z
                Case 17
                    Child_Setpoints.txtChannel1_Low_Zone1.Text = z
                Case 18
                    Child_Setpoints.txtChannel2_Low_Zone1.Text = z
                Case 19
                    Child_Setpoints.txtChannel3_Low_Zone1.Text = z
                Case 20
                    Child_Setpoints.txtChannel4_Low_Zone1.Text = z
                Case 21
                    Child_Setpoints.txtChannel0_High_Zone2.Text = z
                Case 22
                    Child_Setpoints.txtChannel1_High_Zone2.Text = z
                Case 23
                    Child_Setpoints.txtChannel2_High_Zone2.Text = z
                Case 24
                    Child_Setpoints.txtChannel3_High_Zone2.Text = z
                Case 25
                    Child_Setpoints.txtChannel4_High_Zone2.Text = z
                Case 26
                    Child_Setpoints.txtChannel0_Low_Zone2.Text = z
                Case 27
                    Child_Setpoints.txtChannel1_Low_Zone2.Text = z
                Case 28
                    Child_Setpoints.txtChannel2_Low_Zone2.Text = z
                Case 29
                    Child_Setpoints.txtChannel3_Low_Zone2.Text = z
                Case 30
                    Child_Setpoints.txtChannel4_Low_Zone2.Text = z
                Case 31
                    Child_Setpoints.txtChannel0_High_Zone3.Text = z
                Case 32
                    Child_Setpoints.txtChannel1_High_Zone3.Text = z
                Case 33
                    Child_Setpoints.txtChannel2_High_Zone3.Text = z
                Case 34
                    Child_Setpoints.txtChannel3_High_Zone3.Text = z
                Case 35
                    Child_Setpoints.txtChannel4_High_Zone3.Text = z
                Case 36
                    Child_Setpoints.txtChannel0_Low_Zone3.Text = z
                Case 37
                    Child_Setpoints.txtChannel1_Low_Zone3.Text = z
                Case 38
                    Child_Setpoints.txtChannel2_Low_Zone3.Text = z
                Case 39
                    Child_Setpoints.txtChannel3_Low_Zone3.Text = z
                Case 40
                    Child_Setpoints.txtChannel4_Low_Zone3.Text = z
                Case 41
                    Child_Setpoints.txtChannel0_High_Zone4.Text = z
                Case 42
                    Child_Setpoints.txtChannel1_High_Zone4.Text = z
                Case 43
                    Child_Setpoints.txtChannel2_High_Zone4.Text = z
                Case 44
                    Child_Setpoints.txtChannel3_High_Zone4.Text = z
                Case 45
                    Child_Setpoints.txtChannel4_High_Zone4.Text = z
                Case 46
                    Child_Setpoints.txtChannel0_Low_Zone4.Text = z
                Case 47
                    Child_Setpoints.txtChannel1_Low_Zone4.Text = z
                Case 48
                    Child_Setpoints.txtChannel2_Low_Zone4.Text = z
                Case 49
                    Child_Setpoints.txtChannel3_Low_Zone4.Text = z
                Case 50
                    Child_Setpoints.txtChannel4_Low_Zone4.Text = z
                Case 51
                    Child_Setpoints.txtChannel0_High_Zone5.Text = z
                Case 52
                    Child_Setpoints.txtChannel1_High_Zone5.Text = z
                Case 53
                    Child_Setpoints.txtChannel2_High_Zone5.Text = z
                Case 54
                    Child_Setpoints.txtChannel3_High_Zone5.Text = z
                Case 55
                    Child_Setpoints.txtChannel4_High_Zone5.Text = z
                Case 56
                    Child_Setpoints.txtChannel0_Low_Zone5.Text = z
                Case 57
                    Child_Setpoints.txtChannel1_Low_Zone5.Text = z
                Case 58
                    Child_Setpoints.txtChannel2_Low_Zone5.Text = z
                Case 59
                    Child_Setpoints.txtChannel3_Low_Zone5.Text = z
                Case 60
                    Child_Setpoints.txtChannel4_Low_Zone5.Text = z
                ' Indexes 61-70 repeat the HighP/LowP pattern of 1-10, but for CH5 through CH9
                ' instead of Total and the LR/RR/LF/RF entries: 61-65 are High and 66-70 are Low,
                ' each run in channel order.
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
                ' Indexes 71-120 repeat the ten-per-zone layout of 11-60, shifted up by 60 and
                ' applied to channels 5-9, so zone n starts at 71 + 10*(n-1). For y = 104: 104 -
                ' 71 = 33, and 33 \ 10 = 3 gives Zone4. The remainder 3 is below 5, so the box is
                ' High, and 5 + 3 = 8 gives channel 8, matching txtChannel8_High_Zone4.
                Case 71
                    Child_Setpoints.txtChannel5_High_Zone1.Text = z
                Case 72
                    Child_Setpoints.txtChannel6_High_Zone1.Text = z
                Case 73
                    Child_Setpoints.txtChannel7_High_Zone1.Text = z
                Case 74
                    Child_Setpoints.txtChannel8_High_Zone1.Text = z
                Case 75
                    Child_Setpoints.txtChannel9_High_Zone1.Text = z
                Case 76
                    Child_Setpoints.txtChannel5_Low_Zone1.Text = z
                Case 77
                    Child_Setpoints.txtChannel6_Low_Zone1.Text = z
                Case 78
                    Child_Setpoints.txtChannel7_Low_Zone1.Text = z
                Case 79
                    Child_Setpoints.txtChannel8_Low_Zone1.Text = z
                Case 80
                    Child_Setpoints.txtChannel9_Low_Zone1.Text = z
                Case 81
                    Child_Setpoints.txtChannel5_High_Zone2.Text = z
                Case 82
                    Child_Setpoints.txtChannel6_High_Zone2.Text = z
                Case 83
                    Child_Setpoints.txtChannel7_High_Zone2.Text = z
                Case 84
                    Child_Setpoints.txtChannel8_High_Zone2.Text = z
                Case 85
                    Child_Setpoints.txtChannel9_High_Zone2.Text = z
                Case 86
                    Child_Setpoints.txtChannel5_Low_Zone2.Text = z
                Case 87
                    Child_Setpoints.txtChannel6_Low_Zone2.Text = z
                Case 88
                    Child_Setpoints.txtChannel7_Low_Zone2.Text = z
                Case 89
                    Child_Setpoints.txtChannel8_Low_Zone2.Text = z
                Case 90
                    Child_Setpoints.txtChannel9_Low_Zone2.Text = z
                Case 91
                    Child_Setpoints.txtChannel5_High_Zone3.Text = z
                Case 92
                    Child_Setpoints.txtChannel6_High_Zone3.Text = z
                Case 93
                    Child_Setpoints.txtChannel7_High_Zone3.Text = z
                Case 94
                    Child_Setpoints.txtChannel8_High_Zone3.Text = z
                Case 95
                    Child_Setpoints.txtChannel9_High_Zone3.Text = z
                Case 96
                    Child_Setpoints.txtChannel5_Low_Zone3.Text = z
                Case 97
                    Child_Setpoints.txtChannel6_Low_Zone3.Text = z
                Case 98
                    Child_Setpoints.txtChannel7_Low_Zone3.Text = z
                Case 99
                    Child_Setpoints.txtChannel8_Low_Zone3.Text = z
                Case 100
                    Child_Setpoints.txtChannel9_Low_Zone3.Text = z
                Case 101
                    Child_Setpoints.txtChannel5_High_Zone4.Text = z
                Case 102
                    Child_Setpoints.txtChannel6_High_Zone4.Text = z
                Case 103
                    Child_Setpoints.txtChannel7_High_Zone4.Text = z
                Case 104
                    Child_Setpoints.txtChannel8_High_Zone4.Text = z
                Case 105
                    Child_Setpoints.txtChannel9_High_Zone4.Text = z
                Case 106
                    Child_Setpoints.txtChannel5_Low_Zone4.Text = z
                Case 107
                    Child_Setpoints.txtChannel6_Low_Zone4.Text = z
                Case 108
                    Child_Setpoints.txtChannel7_Low_Zone4.Text = z
                Case 109
                    Child_Setpoints.txtChannel8_Low_Zone4.Text = z
                Case 110
                    Child_Setpoints.txtChannel9_Low_Zone4.Text = z
                Case 111
                    Child_Setpoints.txtChannel5_High_Zone5.Text = z
                Case 112
                    Child_Setpoints.txtChannel6_High_Zone5.Text = z
                Case 113
                    Child_Setpoints.txtChannel7_High_Zone5.Text = z
                Case 114
                    Child_Setpoints.txtChannel8_High_Zone5.Text = z
                Case 115
                    Child_Setpoints.txtChannel9_High_Zone5.Text = z
                Case 116
                    Child_Setpoints.txtChannel5_Low_Zone5.Text = z
                Case 117
                    Child_Setpoints.txtChannel6_Low_Zone5.Text = z
                Case 118
                    Child_Setpoints.txtChannel7_Low_Zone5.Text = z
                Case 119
                    Child_Setpoints.txtChannel8_Low_Zone5.Text = z
                Case 120
                    Child_Setpoints.txtChannel9_Low_Zone5.Text = z
            End Select

        Catch ex As Exception
            ' ex.ToString includes the exception type, the message and the stack trace. The
            ' exception is not rethrown, so the caller returns normally and gets no signal that
            ' the box was not updated.
            MsgBox(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Update Env Per Pad"
    ''' <summary>
    ''' Uses the same index-to-box dispatch as Percentpad_Update, but for the StopDeg boxes, with y
    ''' = 1 to 4 selecting Zone1 to Zone4 in order. Any y outside 1-4, including 5, matches no case
    ''' and leaves every box unchanged.
    ''' </summary>
    Public Sub EnvPerPAd_Update(ByVal y As Integer, ByVal z As String)
        Try
            ' The index maps straight to the zone number, so no offset arithmetic is needed here:
            ' y = 3 writes z into txtStopDeg_Zone3.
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
        Catch ex As Exception
            ' Handled the same way as in Percentpad_Update. The full exception text is shown and
            ' the method returns normally, so the caller cannot tell the write failed.
            MsgBox(ex.ToString)
        End Try

    End Sub
#End Region

End Class
