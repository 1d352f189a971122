' Restricts what can be typed into the setpoint form's numeric text boxes: the per-channel high
' and low zone limits for channels 0 to 9, the stop-degree zone boxes, and the per-channel HighP,
' LowP, HS, RevS and LS boxes all share one KeyPress handler. Each keystroke's character code goes
' to TrapKey, and its Boolean result becomes e.Handled, so True discards the character before the
' box sees it. An accepted keystroke then marks the box and calls Setpoints_Apply_Or_Cancel. That
' makes TrapKey the only place that decides which characters are allowed.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class Setpoints
    Inherits System.Windows.Forms.Form
    '***************************************** Start Control Code ******************************


    Private Function TrapKey(ByVal KCode As String) As Boolean
        ' Allow only digits, backspace and the decimal point in the textbox
        If ((KCode >= 48 And KCode <= 57) Or KCode = 8 Or KCode = 46) Then
            ' False leaves e.Handled unset, so WinForms passes the key to the box. For example,
            ' '5' has code 53, which falls within 48 to 57 and gets here. The decimal point is
            ' allowed on every keystroke, so this check alone does not limit a box to one point.
            TrapKey = False
        Else
            ' True swallows the keystroke. A minus sign (code 45) and a letter such as 'a' (code
            ' 97) are both outside the allowed set, so negative values cannot be typed. Because
            ' KCode is a String, each comparison above converts it back to a number at run time,
            ' so "53" is compared numerically with 48.
            TrapKey = True
        End If
    End Function

    ' *************** TEXT BOX TRAP ALL KEY STROKES EXCEPT NUMBERS ***************
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChannel4_High_Zone1.KeyPress, txtChannel4_High_Zone2.KeyPress, txtChannel4_High_Zone3.KeyPress, txtChannel4_High_Zone4.KeyPress, txtChannel4_High_Zone5.KeyPress, txtChannel4_Low_Zone1.KeyPress, txtChannel4_Low_Zone2.KeyPress, txtChannel4_Low_Zone3.KeyPress, txtChannel4_Low_Zone4.KeyPress, txtChannel4_Low_Zone5.KeyPress, txtChannel3_High_Zone1.KeyPress, txtChannel3_High_Zone2.KeyPress, txtChannel3_High_Zone3.KeyPress, txtChannel3_High_Zone4.KeyPress, txtChannel3_High_Zone5.KeyPress, txtChannel3_Low_Zone1.KeyPress, txtChannel3_Low_Zone2.KeyPress, txtChannel3_Low_Zone3.KeyPress, txtChannel3_Low_Zone4.KeyPress, txtChannel3_Low_Zone5.KeyPress, txtChannel2_High_Zone1.KeyPress, txtChannel2_High_Zone2.KeyPress, txtChannel2_High_Zone3.KeyPress, txtChannel2_High_Zone4.KeyPress, txtChannel2_High_Zone5.KeyPress, txtChannel2_Low_Zone1.KeyPress, txtChannel2_Low_Zone2.KeyPress, txtChannel2_Low_Zone3.KeyPress, txtChannel2_Low_Zone4.KeyPress, txtChannel2_Low_Zone5.KeyPress, txtChannel1_High_Zone1.KeyPress, txtChannel1_High_Zone2.KeyPress, txtChannel1_High_Zone3.KeyPress, txtChannel1_High_Zone4.KeyPress, txtChannel1_High_Zone5.KeyPress, txtChannel1_Low_Zone1.KeyPress, txtChannel1_Low_Zone2.KeyPress, txtChannel1_Low_Zone3.KeyPress, txtChannel1_Low_Zone4.KeyPress, txtChannel1_Low_Zone5.KeyPress, txtChannel0_High_Zone1.KeyPress, txtChannel0_High_Zone2.KeyPress, txtChannel0_High_Zone3.KeyPress, txtChannel0_High_Zone4.KeyPress, txtChannel0_High_Zone5.KeyPress, txtChannel0_Low_Zone5.KeyPress, txtChannel0_Low_Zone4.KeyPress, txtChannel0_Low_Zone3.KeyPress, txtChannel0_Low_Zone2.KeyPress, txtChannel0_Low_Zone1.KeyPress, txtChannel9_High_Zone1.KeyPress, txtChannel9_High_Zone2.KeyPress, txtChannel9_High_Zone3.KeyPress, txtChannel9_High_Zone4.KeyPress, txtChannel9_High_Zone5.KeyPress, txtChannel9_Low_Zone1.KeyPress, txtChannel9_Low_Zone2.KeyPress, txtChannel9_Low_Zone3.KeyPress, txtChannel9_Low_Zone4.KeyPress, txtChannel9_Low_Zone5.KeyPress, txtChannel8_High_Zone1.KeyPress, txtChannel8_High_Zone2.KeyPress, txtChannel8_High_Zone3.KeyPress, txtChannel8_High_Zone4.KeyPress, txtChannel8_High_Zone5.KeyPress, txtChannel8_Low_Zone1.KeyPress, txtChannel8_Low_Zone2.KeyPress, txtChannel8_Low_Zone3.KeyPress, txtChannel8_Low_Zone4.KeyPress, txtChannel8_Low_Zone5.KeyPress, txtChannel7_High_Zone1.KeyPress, txtChannel7_High_Zone2.KeyPress, txtChannel7_High_Zone3.KeyPress, txtChannel7_High_Zone4.KeyPress, txtChannel7_High_Zone5.KeyPress, txtChannel7_Low_Zone1.KeyPress, txtChannel7_Low_Zone2.KeyPress, txtChannel7_Low_Zone3.KeyPress, txtChannel7_Low_Zone4.KeyPress, txtChannel7_Low_Zone5.KeyPress, txtChannel6_High_Zone1.KeyPress, txtChannel6_High_Zone2.KeyPress, txtChannel6_High_Zone3.KeyPress, txtChannel6_High_Zone4.KeyPress, txtChannel6_High_Zone5.KeyPress, txtChannel6_Low_Zone1.KeyPress, txtChannel6_Low_Zone2.KeyPress, txtChannel6_Low_Zone3.KeyPress, txtChannel6_Low_Zone4.KeyPress, txtChannel6_Low_Zone5.KeyPress, txtChannel5_High_Zone1.KeyPress, txtChannel5_High_Zone2.KeyPress, txtChannel5_High_Zone3.KeyPress, txtChannel5_High_Zone4.KeyPress, txtChannel5_High_Zone5.KeyPress, txtChannel5_Low_Zone1.KeyPress, txtChannel5_Low_Zone2.KeyPress, txtChannel5_Low_Zone3.KeyPress, txtChannel5_Low_Zone4.KeyPress, txtChannel5_Low_Zone5.KeyPress, txtStopDeg_Zone1.KeyPress, txtStopDeg_Zone2.KeyPress, txtStopDeg_Zone3.KeyPress, txtStopDeg_Zone4.KeyPress, txtHighP_CH9.KeyPress, txtHighP_CH8.KeyPress, txtHighP_CH7.KeyPress, txtHighP_CH6.KeyPress, txtHighP_CH5.KeyPress, txtHighP_CH4.KeyPress, txtHighP_CH3.KeyPress, txtHighP_CH2.KeyPress, txtHighP_CH1.KeyPress, txtHighP_CH0.KeyPress, txtLowP_CH9.KeyPress, txtLowP_CH8.KeyPress, txtLowP_CH7.KeyPress, txtLowP_CH6.KeyPress, txtLowP_CH5.KeyPress, txtLowP_CH4.KeyPress, txtLowP_CH3.KeyPress, txtLowP_CH2.KeyPress, txtLowP_CH1.KeyPress, txtLowP_CH0.KeyPress, txtHS_CH9.KeyPress, txtHS_CH8.KeyPress, txtHS_CH7.KeyPress, txtHS_CH6.KeyPress, txtHS_CH5.KeyPress, txtHS_CH4.KeyPress, txtHS_CH3.KeyPress, txtHS_CH2.KeyPress, txtHS_CH1.KeyPress, txtHS_CH0.KeyPress, txtRevS_CH9.KeyPress, txtRevS_CH8.KeyPress, txtRevS_CH7.KeyPress, txtRevS_CH6.KeyPress, txtRevS_CH5.KeyPress, txtRevS_CH4.KeyPress, txtRevS_CH3.KeyPress, txtRevS_CH2.KeyPress, txtRevS_CH1.KeyPress, txtRevS_CH0.KeyPress, txtLS_CH9.KeyPress, txtLS_CH8.KeyPress, txtLS_CH7.KeyPress, txtLS_CH6.KeyPress, txtLS_CH5.KeyPress, txtLS_CH4.KeyPress, txtLS_CH3.KeyPress, txtLS_CH2.KeyPress, txtLS_CH1.KeyPress, txtLS_CH0.KeyPress

        ' Asc returns the character code as an Integer, and it is implicitly converted to a String
        ' to fit TrapKey's parameter. The numeric comparisons inside TrapKey reverse that
        ' conversion. Backspace arrives here as code 8 and is accepted, so users can still delete
        ' characters.
        e.Handled = TrapKey(Asc(e.KeyChar))
        ' Backspace also passes the filter, so deleting a character colours the box and starts the
        ' apply-or-cancel prompt just as typing a digit does.
        If Not e.Handled Then
            ' This runs only for accepted keystrokes, so the box turns yellow only when a
            ' character reaches it. sender is an Object, so backcolor is resolved at run
            ' time and needs Option Strict Off.
            sender.backcolor = Color.Yellow
            ' This is also called on every accepted keystroke, so any new box added to the
            ' Handles list starts the apply-or-cancel prompt.
            Call Setpoints_Apply_Or_Cancel()
        End If

    End Sub
    '***************************************** End Control Code ********************************

End Class
