Imports Microsoft.VisualBasic.ControlChars
Imports System.Math
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32

Partial Public Class Setpoints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared MouseDown handler for every setpoint field on the screen. It covers the HS, LS,
    ''' HighP, LowP and RevS fields for channels 0 to 9, the High and Low fields of zones 1 to 5 for
    ''' each channel, and the four zone stop fields. A new field must be added both to this Handles
    ''' list and to the Select Case below; with only one of the two, either the field opens no pad
    ''' or its case never runs. MouseDown is raised only by a pointer press, for any button. Moving
    ''' into a field with the keyboard does not raise it, so no pad opens that way.
    ''' </summary>
    Private Sub ChangeBackcolorYellow(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtHS_CH0.MouseDown, txtHS_CH1.MouseDown, txtHS_CH2.MouseDown, txtHS_CH3.MouseDown, txtHS_CH4.MouseDown, txtHS_CH5.MouseDown, _
                                                                                                                             txtHS_CH6.MouseDown, txtHS_CH7.MouseDown, txtHS_CH8.MouseDown, txtHS_CH9.MouseDown, _
                                                                                                                                             txtLS_CH0.MouseDown, txtLS_CH1.MouseDown, txtLS_CH2.MouseDown, txtLS_CH3.MouseDown, txtLS_CH4.MouseDown, txtLS_CH5.MouseDown, _
                                                                                                                                             txtLS_CH6.MouseDown, txtLS_CH7.MouseDown, txtLS_CH8.MouseDown, txtLS_CH9.MouseDown, _
                                                                                                                                             txtHighP_CH0.MouseDown, txtHighP_CH1.MouseDown, txtHighP_CH2.MouseDown, txtHighP_CH3.MouseDown, txtHighP_CH4.MouseDown, txtHighP_CH5.MouseDown, _
                                                                                                                                             txtHighP_CH6.MouseDown, txtHighP_CH7.MouseDown, txtHighP_CH8.MouseDown, txtHighP_CH9.MouseDown, _
                                                                                                                                           txtLowP_CH0.MouseDown, txtLowP_CH1.MouseDown, txtLowP_CH2.MouseDown, txtLowP_CH3.MouseDown, txtLowP_CH4.MouseDown, txtLowP_CH5.MouseDown, _
                                                                                                                                           txtLowP_CH6.MouseDown, txtLowP_CH7.MouseDown, txtLowP_CH8.MouseDown, txtLowP_CH9.MouseDown, _
                                                                                                                                                    txtRevS_CH0.MouseDown, txtRevS_CH1.MouseDown, txtRevS_CH2.MouseDown, txtRevS_CH3.MouseDown, txtRevS_CH4.MouseDown, txtRevS_CH5.MouseDown, _
                                                                                                                                                    txtRevS_CH6.MouseDown, txtRevS_CH7.MouseDown, txtRevS_CH8.MouseDown, txtRevS_CH9.MouseDown, _
                                                                                                                                                    txtChannel0_High_Zone1.MouseDown, txtChannel1_High_Zone1.MouseDown, txtChannel2_High_Zone1.MouseDown, txtChannel3_High_Zone1.MouseDown, txtChannel4_High_Zone1.MouseDown, txtChannel5_High_Zone1.MouseDown, _
                                                                                                                                                    txtChannel6_High_Zone1.MouseDown, txtChannel7_High_Zone1.MouseDown, txtChannel8_High_Zone1.MouseDown, txtChannel9_High_Zone1.MouseDown, _
                                                                                                                                       txtChannel0_Low_Zone1.MouseDown, txtChannel1_Low_Zone1.MouseDown, txtChannel2_Low_Zone1.MouseDown, txtChannel3_Low_Zone1.MouseDown, txtChannel4_Low_Zone1.MouseDown, txtChannel5_Low_Zone1.MouseDown, _
                                                                                                                                       txtChannel6_Low_Zone1.MouseDown, txtChannel7_Low_Zone1.MouseDown, txtChannel8_Low_Zone1.MouseDown, txtChannel9_Low_Zone1.MouseDown, _
                                                                                                                                       txtChannel0_High_Zone2.MouseDown, txtChannel1_High_Zone2.MouseDown, txtChannel2_High_Zone2.MouseDown, txtChannel3_High_Zone2.MouseDown, txtChannel4_High_Zone2.MouseDown, txtChannel5_High_Zone2.MouseDown, _
                                                                                                                                       txtChannel6_High_Zone2.MouseDown, txtChannel7_High_Zone2.MouseDown, txtChannel8_High_Zone2.MouseDown, txtChannel9_High_Zone2.MouseDown, _
                                                                                                                                       txtChannel0_Low_Zone2.MouseDown, txtChannel1_Low_Zone2.MouseDown, txtChannel2_Low_Zone2.MouseDown, txtChannel3_Low_Zone2.MouseDown, txtChannel4_Low_Zone2.MouseDown, txtChannel5_Low_Zone2.MouseDown, _
                                                                                                                                       txtChannel6_Low_Zone2.MouseDown, txtChannel7_Low_Zone2.MouseDown, txtChannel8_Low_Zone2.MouseDown, txtChannel9_Low_Zone2.MouseDown, _
                                                                                                                                txtChannel0_High_Zone3.MouseDown, txtChannel1_High_Zone3.MouseDown, txtChannel2_High_Zone3.MouseDown, txtChannel3_High_Zone3.MouseDown, txtChannel4_High_Zone3.MouseDown, txtChannel5_High_Zone3.MouseDown, _
                                                                                                                                       txtChannel6_High_Zone3.MouseDown, txtChannel7_High_Zone3.MouseDown, txtChannel8_High_Zone3.MouseDown, txtChannel9_High_Zone3.MouseDown, _
                                                                                                                                       txtChannel0_Low_Zone3.MouseDown, txtChannel1_Low_Zone3.MouseDown, txtChannel2_Low_Zone3.MouseDown, txtChannel3_Low_Zone3.MouseDown, txtChannel4_Low_Zone3.MouseDown, txtChannel5_Low_Zone3.MouseDown, _
                                                                                                                                       txtChannel6_Low_Zone3.MouseDown, txtChannel7_Low_Zone3.MouseDown, txtChannel8_Low_Zone3.MouseDown, txtChannel9_Low_Zone3.MouseDown, _
                                                                                                                         txtChannel0_High_Zone4.MouseDown, txtChannel1_High_Zone4.MouseDown, txtChannel2_High_Zone4.MouseDown, txtChannel3_High_Zone4.MouseDown, txtChannel4_High_Zone4.MouseDown, txtChannel5_High_Zone4.MouseDown, _
                                                                                                                                        txtChannel6_High_Zone4.MouseDown, txtChannel7_High_Zone4.MouseDown, txtChannel8_High_Zone4.MouseDown, txtChannel9_High_Zone4.MouseDown, _
                                                                                                                                        txtChannel0_Low_Zone4.MouseDown, txtChannel1_Low_Zone4.MouseDown, txtChannel2_Low_Zone4.MouseDown, txtChannel3_Low_Zone4.MouseDown, txtChannel4_Low_Zone4.MouseDown, txtChannel5_Low_Zone4.MouseDown, _
                                                                                                                                        txtChannel6_Low_Zone4.MouseDown, txtChannel7_Low_Zone4.MouseDown, txtChannel8_Low_Zone4.MouseDown, txtChannel9_Low_Zone4.MouseDown, _
                                                                                                                                        txtChannel0_High_Zone5.MouseDown, txtChannel1_High_Zone5.MouseDown, txtChannel2_High_Zone5.MouseDown, txtChannel3_High_Zone5.MouseDown, txtChannel4_High_Zone5.MouseDown, txtChannel5_High_Zone5.MouseDown, _
                                                                                                                                        txtChannel6_High_Zone5.MouseDown, txtChannel7_High_Zone5.MouseDown, txtChannel8_High_Zone5.MouseDown, txtChannel9_High_Zone5.MouseDown, _
                                                                                                                                        txtChannel0_Low_Zone5.MouseDown, txtChannel1_Low_Zone5.MouseDown, txtChannel2_Low_Zone5.MouseDown, txtChannel3_Low_Zone5.MouseDown, txtChannel4_Low_Zone5.MouseDown, txtChannel5_Low_Zone5.MouseDown, _
                                                                                                                                        txtChannel6_Low_Zone5.MouseDown, txtChannel7_Low_Zone5.MouseDown, txtChannel8_Low_Zone5.MouseDown, txtChannel9_Low_Zone5.MouseDown, _
                                                                                                                                        txtStopDeg_Zone1.MouseDown, txtStopDeg_Zone2.MouseDown, txtStopDeg_Zone3.MouseDown, txtStopDeg_Zone4.MouseDown


        ' sender is typed Object, so BackColor here and Name below are late bound. This needs
        ' Option Strict Off. It fails at run time, not at compile time, if a control lacking these
        ' members is ever added to the Handles list. The highlight is set before the keypad check,
        ' so fields turn yellow whether or not the on-screen keypad is in use. This handler never
        ' sets any colour back.
        sender.backcolor = Color.Yellow

        ' With Software_Keypad False, only the highlight and the apply/cancel update run, and no
        ' pad is opened.
        If (Software_Keypad = True) Then
            ' Dispatch is by the control's name string. Renaming a field in the designer therefore
            ' stops its pad from opening without any error. There is no Case Else, so an unmatched
            ' name still turns the field yellow and falls through to the apply/cancel update.
            Select Case sender.name.ToString
                ' The Case strings are matched against each control's Name as set in the designer,
                ' so the text here must equal that name exactly. Under Option Compare Binary the
                ' match is also case-sensitive, so "txths_ch0" would not reach this case. The
                ' steps of each case are repeated below, with only the pad, the code and the
                ' source field changing from one case to the next.
                Case "txtHS_CH0"
                    ' NumPad codes on this screen run in blocks of five. Channels 0 to 4 use 6 to
                    ' 10 for HS, 11 to 15 for LS and 16 to 20 for RevS. Channels 5 to 9 use 138 to
                    ' 152 in the same order. The code for a channel n from 5 to 9 is the channel
                    ' n-5 code plus 132, e.g. LS CH7 = LS CH2 (13) + 132 = 145. Each code must
                    ' stay unique within NumPad, because the code is what tells one field from
                    ' another while the pad is open. NumPad gets its Tag before Show, so anything
                    ' it does during Show already sees the new code.
                    NumPad.Tag = 6
                    ' The same NumPad instance is reused for every field. Tapping another field
                    ' while the pad is open re-targets it, overwriting its Tag and its text.
                    NumPad.Show()
                    ' The field's raw text is copied, not a parsed number, so the pad starts with
                    ' exactly what the field shows, including an empty string. A second tap on the
                    ' same field reloads this text and discards anything typed into the pad since
                    ' the last tap.
                    NumPad.txtNumericEntry.Text = txtHS_CH0.Text
                    ' This must follow the Text assignment. Setting Text replaces the content, so
                    ' a selection made before it would not cover the new value.
                    NumPad.txtNumericEntry.SelectAll()
                    ' This is called after Show and after the text is set, so the pad ends up
                    ' above this form with its prefilled value already in place.
                    NumPad.BringToFront()


                ' Every NumPad code in this handler follows code = 6 + 5 × f + (ch Mod 5) + 132 ×
                ' (ch \ 5), where f is 0 for HS, 1 for LS and 2 for RevS. For HS CH1, f = 0 and ch
                ' = 1 give 6 + 0 + 1 + 0 = 7. The same formula gives 152 for RevS CH9 (6 + 10 + 4
                ' + 132), which is the largest NumPad code set here. A new NumPad field that needs
                ' its own code can use it as a check against the codes already taken in this
                ' handler.
                Case "txtHS_CH1"
                    NumPad.Tag = 7
                    NumPad.Show()
                    ' The source field is named directly here rather than taken from sender. When
                    ' a case is copied to make a new one, the Case string, the Tag and this field
                    ' name must all be changed together. If this name is missed, the pad opens
                    ' under the new field's code but shows another field's value.
                    NumPad.txtNumericEntry.Text = txtHS_CH1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                ' For HS CH2, f = 0 and ch = 2 give 6 + 2 = 8. In the lower HS block the code
                ' rises by one for each channel, so the code minus 6 is the channel number for HS
                ' CH0 to CH4.
                Case "txtHS_CH2"
                    NumPad.Tag = 8
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtHS_CH2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                ' For HS CH3, f = 0 and ch = 3 give 6 + 3 = 9.
                Case "txtHS_CH3"
                    NumPad.Tag = 9
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtHS_CH3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                ' HS CH4 takes 10, the last of the five lower HS codes. The next code, 11, already
                ' belongs to LS CH0, so no further HS channel can continue this run without
                ' sharing a code with an LS field. The separate block that channels 5 to 9 use
                ' avoids that clash.
                Case "txtHS_CH4"
                    NumPad.Tag = 10
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtHS_CH4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()


                Case "txtHS_CH5"
                    ' Channels 5 to 9 jump to the 138 block instead of continuing after 20. No
                    ' NumPad field in this handler uses the codes 21 to 137 or the codes 1 to 5.
                    NumPad.Tag = 138
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtHS_CH5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' For HS CH6, ch Mod 5 is 1 and ch \ 5 is 1, so the code is 6 + 0 + 1 + 132 = 139.
                Case "txtHS_CH6"
                    NumPad.Tag = 139
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtHS_CH6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txtHS_CH7"
                    NumPad.Tag = 140
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtHS_CH7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' For HS CH8, the code is 6 + 0 + 3 + 132 = 141.
                Case "txtHS_CH8"
                    NumPad.Tag = 141
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtHS_CH8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' HS CH9 takes 142, which is 6 + 0 + 4 + 132. That fills the upper HS block, whose
                ' next code, 143, is LS CH5.
                Case "txtHS_CH9"
                    NumPad.Tag = 142
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtHS_CH9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                Case "txtLS_CH0"
                    ' The LS block uses 11 to 15 for channels 0 to 4 and 143 to 147 for channels 5
                    ' to 9. Each upper code is the lower code plus 132.
                    NumPad.Tag = 11
                    NumPad.Show()
                    ' NumPad has a single entry box, txtNumericEntry, that HS, LS and RevS all
                    ' share. While the pad is open, Tag is therefore the only thing that tells
                    ' these fields apart.
                    NumPad.txtNumericEntry.Text = txtLS_CH0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                ' For LS CH1, f = 1 and ch = 1 give 6 + 5 + 1 = 12.
                Case "txtLS_CH1"
                    NumPad.Tag = 12
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtLS_CH1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                Case "txtLS_CH2"
                    NumPad.Tag = 13
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtLS_CH2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                Case "txtLS_CH3"
                    NumPad.Tag = 14
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtLS_CH3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                ' LS CH4 takes 15, which is 6 + 5 + 4. The next code, 16, is RevS CH0, so the
                ' lower LS block ends here.
                Case "txtLS_CH4"
                    NumPad.Tag = 15
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtLS_CH4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                ' For LS CH5, the code is 6 + 5 + 0 + 132 = 143, the first code of the upper LS
                ' block.
                Case "txtLS_CH5"
                    NumPad.Tag = 143
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtLS_CH5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                Case "txtLS_CH6"
                    NumPad.Tag = 144
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtLS_CH6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                Case "txtLS_CH7"
                    NumPad.Tag = 145
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtLS_CH7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                ' For LS CH8, the code is 6 + 5 + 3 + 132 = 146.
                Case "txtLS_CH8"
                    NumPad.Tag = 146
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtLS_CH8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                ' LS CH9 takes 147, which is 6 + 5 + 4 + 132. Code 148 comes next and belongs to
                ' RevS CH5.
                Case "txtLS_CH9"
                    NumPad.Tag = 147
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtLS_CH9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                Case "txtHighP_CH0"
                    ' PercentPad is shown before its Tag is set, the reverse of the NumPad cases
                    ' above. Anything PercentPad runs while showing, such as its Load on first
                    ' display, sees the code of the field tapped before this one. Keep this order
                    ' in mind before moving any use of Tag into the pad's show or load path.
                    PercentPad.Show()
                    ' PercentPad codes cover 1 to 120 with no overlap. Channels 0 to 4 take twelve
                    ' groups of five: HighP 1 to 5, LowP 6 to 10, then High and Low for zones 1 to
                    ' 5 from 11 to 60. The same twelve groups repeat from 61 to 120 for channels 5
                    ' to 9. A channel 5 to 9 code is the channel n-5 code plus 60, e.g. HighP CH6
                    ' = HighP CH1 (2) + 60 = 62.
                    PercentPad.Tag = 1
                    ' PercentPad's entry box is named txtPercentEntry, while NumPad and EnvZonePad
                    ' each use txtNumericEntry. To move a field to another pad, change the pad
                    ' name on all five lines of its case and change this box name as well.
                    PercentPad.txtPercentEntry.Text = txtHighP_CH0.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' Every PercentPad code in this handler follows code = 60 × (ch \ 5) + 10 × z + 5
                ' × L + (ch Mod 5) + 1. Here z is 0 for HighP and LowP and the zone number for
                ' zone fields, and L is 1 for LowP or a zone Low field and 0 otherwise. For HighP
                ' CH1, the code is 0 + 0 + 0 + 1 + 1 = 2.
                Case "txtHighP_CH1"
                    PercentPad.Show()
                    PercentPad.Tag = 2
                    PercentPad.txtPercentEntry.Text = txtHighP_CH1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtHighP_CH2"
                    PercentPad.Show()
                    PercentPad.Tag = 3
                    PercentPad.txtPercentEntry.Text = txtHighP_CH2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtHighP_CH3"
                    PercentPad.Show()
                    PercentPad.Tag = 4
                    PercentPad.txtPercentEntry.Text = txtHighP_CH3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For HighP CH4, the code is 0 + 0 + 0 + 4 + 1 = 5. Code 6 follows and opens the
                ' LowP block.
                Case "txtHighP_CH4"
                    PercentPad.Show()
                    PercentPad.Tag = 5
                    PercentPad.txtPercentEntry.Text = txtHighP_CH4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtHighP_CH5"
                    PercentPad.Show()
                    ' HighP channels 5 to 9 start the second run of PercentPad codes at 61. That
                    ' is HighP CH0 (1) plus 60.
                    PercentPad.Tag = 61
                    PercentPad.txtPercentEntry.Text = txtHighP_CH5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtHighP_CH6"
                    PercentPad.Show()
                    PercentPad.Tag = 62
                    PercentPad.txtPercentEntry.Text = txtHighP_CH6.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtHighP_CH7"
                    PercentPad.Show()
                    PercentPad.Tag = 63
                    PercentPad.txtPercentEntry.Text = txtHighP_CH7.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtHighP_CH8"
                    PercentPad.Show()
                    PercentPad.Tag = 64
                    PercentPad.txtPercentEntry.Text = txtHighP_CH8.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For HighP CH9, the code is 60 + 0 + 0 + 4 + 1 = 65. That is the last HighP code,
                ' and 66 begins LowP CH5.
                Case "txtHighP_CH9"
                    PercentPad.Show()
                    PercentPad.Tag = 65
                    PercentPad.txtPercentEntry.Text = txtHighP_CH9.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtLowP_CH0"
                    PercentPad.Show()
                    ' The PercentPad and NumPad code ranges overlap, so a code only has meaning
                    ' together with the pad it was given to. For example, 6 is LowP CH0 here but
                    ' HS CH0 on NumPad, and 16 is zone 1 Low CH0 here but RevS CH0 on NumPad.
                    PercentPad.Tag = 6
                    PercentPad.txtPercentEntry.Text = txtLowP_CH0.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For LowP CH1, L = 1 adds 5, so the code is 0 + 0 + 5 + 1 + 1 = 7.
                Case "txtLowP_CH1"
                    PercentPad.Show()
                    PercentPad.Tag = 7
                    PercentPad.txtPercentEntry.Text = txtLowP_CH1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtLowP_CH2"
                    PercentPad.Show()
                    PercentPad.Tag = 8
                    PercentPad.txtPercentEntry.Text = txtLowP_CH2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtLowP_CH3"
                    PercentPad.Show()
                    PercentPad.Tag = 9
                    PercentPad.txtPercentEntry.Text = txtLowP_CH3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For LowP CH4, the code is 0 + 0 + 5 + 4 + 1 = 10. Zone 1 High CH0 takes the next
                ' code, 11.
                Case "txtLowP_CH4"
                    PercentPad.Show()
                    PercentPad.Tag = 10
                    PercentPad.txtPercentEntry.Text = txtLowP_CH4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtLowP_CH5"
                    PercentPad.Show()
                    ' LowP channels 5 to 9 use 66 to 70, which is the LowP CH0 to CH4 codes plus
                    ' 60.
                    PercentPad.Tag = 66
                    PercentPad.txtPercentEntry.Text = txtLowP_CH5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For LowP CH6, the code is 60 + 0 + 5 + 1 + 1 = 67.
                Case "txtLowP_CH6"
                    PercentPad.Show()
                    PercentPad.Tag = 67
                    PercentPad.txtPercentEntry.Text = txtLowP_CH6.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtLowP_CH7"
                    PercentPad.Show()
                    PercentPad.Tag = 68
                    PercentPad.txtPercentEntry.Text = txtLowP_CH7.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtLowP_CH8"
                    PercentPad.Show()
                    PercentPad.Tag = 69
                    PercentPad.txtPercentEntry.Text = txtLowP_CH8.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For LowP CH9, the code is 60 + 0 + 5 + 4 + 1 = 70. Zone 1 High CH5 starts the
                ' next run at 71.
                Case "txtLowP_CH9"
                    PercentPad.Show()
                    PercentPad.Tag = 70
                    PercentPad.txtPercentEntry.Text = txtLowP_CH9.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtRevS_CH0"
                    ' The RevS block uses 16 to 20 for channels 0 to 4. These are the last NumPad
                    ' codes below the 138 block.
                    NumPad.Tag = 16
                    NumPad.Show()
                    ' RevS fields open NumPad, as HS and LS do, and not PercentPad, even though
                    ' RevS sits after HighP and LowP in the Handles list. Which pad a field gets
                    ' depends only on the code in its case block and never on the order of the
                    ' Handles list.
                    NumPad.txtNumericEntry.Text = txtRevS_CH0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                ' For RevS CH1, f = 2 adds 10, so the code is 6 + 10 + 1 = 17.
                Case "txtRevS_CH1"
                    NumPad.Tag = 17
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtRevS_CH1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                Case "txtRevS_CH2"
                    NumPad.Tag = 18
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtRevS_CH2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                Case "txtRevS_CH3"
                    NumPad.Tag = 19
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtRevS_CH3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                ' RevS CH4 takes 20, which is 6 + 10 + 4. The lower NumPad codes 6 to 20 are
                ' fifteen codes for fifteen fields: HS, LS and RevS, each for channels 0 to 4,
                ' with no gaps.
                Case "txtRevS_CH4"
                    NumPad.Tag = 20
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtRevS_CH4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                Case "txtRevS_CH5"
                    ' RevS channels 5 to 9 use 148 to 152, which is the RevS CH0 code 16 plus 132
                    ' plus the channel offset. For example, RevS CH5 = 16 + 132 = 148.
                    NumPad.Tag = 148
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtRevS_CH5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                ' For RevS CH6, the code is 6 + 10 + 1 + 132 = 149.
                Case "txtRevS_CH6"
                    NumPad.Tag = 149
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtRevS_CH6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                Case "txtRevS_CH7"
                    NumPad.Tag = 150
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtRevS_CH7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                Case "txtRevS_CH8"
                    NumPad.Tag = 151
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtRevS_CH8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                ' RevS CH9 takes 152, which is 6 + 10 + 4 + 132. No NumPad case in this handler
                ' sets a higher code.
                Case "txtRevS_CH9"
                    NumPad.Tag = 152
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txtRevS_CH9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()

                Case "txtChannel0_High_Zone1"
                    PercentPad.Show()
                    ' For channels 0 to 4, zone z High starts at 1 + 10z and zone z Low starts at
                    ' 6 + 10z. For example, zone 1 High CH0 = 11, zone 1 Low CH0 = 16, and zone 3
                    ' Low CH2 = 36 + 2 = 38.
                    PercentPad.Tag = 11
                    ' Zone fields use the same PercentPad and the same txtPercentEntry box as
                    ' HighP and LowP. A zone limit and a HighP or LowP value can therefore be told
                    ' apart only by their Tag.
                    PercentPad.txtPercentEntry.Text = txtChannel0_High_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 1 High CH1, z = 1 adds 10, so the code is 0 + 10 + 0 + 1 + 1 = 12.
                Case "txtChannel1_High_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 12
                    PercentPad.txtPercentEntry.Text = txtChannel1_High_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel2_High_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 13
                    PercentPad.txtPercentEntry.Text = txtChannel2_High_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel3_High_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 14
                    PercentPad.txtPercentEntry.Text = txtChannel3_High_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel4_High_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 15
                    PercentPad.txtPercentEntry.Text = txtChannel4_High_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel5_High_Zone1"
                    PercentPad.Show()
                    ' For channels 5 to 9, zone z High starts at 61 + 10z and zone z Low starts at
                    ' 66 + 10z. For example, zone 1 High CH5 = 71 and zone 2 High CH5 = 81.
                    PercentPad.Tag = 71
                    PercentPad.txtPercentEntry.Text = txtChannel5_High_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 1 High CH6, the code is 60 + 10 + 0 + 1 + 1 = 72.
                Case "txtChannel6_High_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 72
                    PercentPad.txtPercentEntry.Text = txtChannel6_High_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel7_High_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 73
                    PercentPad.txtPercentEntry.Text = txtChannel7_High_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel8_High_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 74
                    PercentPad.txtPercentEntry.Text = txtChannel8_High_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel9_High_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 75
                    PercentPad.txtPercentEntry.Text = txtChannel9_High_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 1 Low CH0, the Low term adds 5, so the code is 0 + 10 + 5 + 0 + 1 = 16.
                ' Each zone's Low run sits five codes above its High run.
                Case "txtChannel0_Low_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 16
                    PercentPad.txtPercentEntry.Text = txtChannel0_Low_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel1_Low_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 17
                    PercentPad.txtPercentEntry.Text = txtChannel1_Low_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel2_Low_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 18
                    PercentPad.txtPercentEntry.Text = txtChannel2_Low_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel3_Low_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 19
                    PercentPad.txtPercentEntry.Text = txtChannel3_Low_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel4_Low_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 20
                    PercentPad.txtPercentEntry.Text = txtChannel4_Low_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 1 Low CH5, the code is 60 + 10 + 5 + 0 + 1 = 76.
                Case "txtChannel5_Low_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 76
                    PercentPad.txtPercentEntry.Text = txtChannel5_Low_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel6_Low_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 77
                    PercentPad.txtPercentEntry.Text = txtChannel6_Low_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel7_Low_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 78
                    PercentPad.txtPercentEntry.Text = txtChannel7_Low_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel8_Low_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 79
                    PercentPad.txtPercentEntry.Text = txtChannel8_Low_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 1 Low CH9, the code is 60 + 10 + 5 + 4 + 1 = 80. That closes the ten
                ' codes from 71 to 80 that zone 1 uses for channels 5 to 9.
                Case "txtChannel9_Low_Zone1"
                    PercentPad.Show()
                    PercentPad.Tag = 80
                    PercentPad.txtPercentEntry.Text = txtChannel9_Low_Zone1.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel0_High_Zone2"
                    PercentPad.Show()
                    ' Zone 2 uses 21 to 30 for channels 0 to 4, with High at 21 to 25 and Low at
                    ' 26 to 30. It uses 81 to 90 for channels 5 to 9.
                    PercentPad.Tag = 21
                    PercentPad.txtPercentEntry.Text = txtChannel0_High_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 2 High CH1, z = 2 adds 20, so the code is 0 + 20 + 0 + 1 + 1 = 22.
                Case "txtChannel1_High_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 22
                    PercentPad.txtPercentEntry.Text = txtChannel1_High_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel2_High_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 23
                    PercentPad.txtPercentEntry.Text = txtChannel2_High_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel3_High_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 24
                    PercentPad.txtPercentEntry.Text = txtChannel3_High_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel4_High_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 25
                    PercentPad.txtPercentEntry.Text = txtChannel4_High_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 2 High CH5, the code is 60 + 20 + 0 + 0 + 1 = 81.
                Case "txtChannel5_High_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 81
                    PercentPad.txtPercentEntry.Text = txtChannel5_High_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel6_High_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 82
                    PercentPad.txtPercentEntry.Text = txtChannel6_High_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel7_High_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 83
                    PercentPad.txtPercentEntry.Text = txtChannel7_High_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel8_High_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 84
                    PercentPad.txtPercentEntry.Text = txtChannel8_High_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel9_High_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 85
                    PercentPad.txtPercentEntry.Text = txtChannel9_High_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 2 Low CH0, the code is 0 + 20 + 5 + 0 + 1 = 26.
                Case "txtChannel0_Low_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 26
                    PercentPad.txtPercentEntry.Text = txtChannel0_Low_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel1_Low_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 27
                    PercentPad.txtPercentEntry.Text = txtChannel1_Low_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel2_Low_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 28
                    PercentPad.txtPercentEntry.Text = txtChannel2_Low_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()


                Case "txtChannel3_Low_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 29
                    PercentPad.txtPercentEntry.Text = txtChannel3_Low_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel4_Low_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 30
                    PercentPad.txtPercentEntry.Text = txtChannel4_Low_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel5_Low_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 86
                    PercentPad.txtPercentEntry.Text = txtChannel5_Low_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel6_Low_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 87
                    PercentPad.txtPercentEntry.Text = txtChannel6_Low_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 2 Low CH7, ch Mod 5 is 2, so the code is 60 + 20 + 5 + 2 + 1 = 88.
                Case "txtChannel7_Low_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 88
                    PercentPad.txtPercentEntry.Text = txtChannel7_Low_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()


                Case "txtChannel8_Low_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 89
                    PercentPad.txtPercentEntry.Text = txtChannel8_Low_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 2 Low CH9, the code is 60 + 20 + 5 + 4 + 1 = 90. Zone 3 High CH5 takes
                ' the next code, 91.
                Case "txtChannel9_Low_Zone2"
                    PercentPad.Show()
                    PercentPad.Tag = 90
                    PercentPad.txtPercentEntry.Text = txtChannel9_Low_Zone2.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' Zone 3 uses 31 to 40 for channels 0 to 4 and 91 to 100 for channels 5 to 9.
                Case "txtChannel0_High_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 31
                    PercentPad.txtPercentEntry.Text = txtChannel0_High_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 3 High CH1, the code is 0 + 30 + 0 + 1 + 1 = 32.
                Case "txtChannel1_High_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 32
                    PercentPad.txtPercentEntry.Text = txtChannel1_High_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel2_High_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 33
                    PercentPad.txtPercentEntry.Text = txtChannel2_High_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel3_High_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 34
                    PercentPad.txtPercentEntry.Text = txtChannel3_High_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel4_High_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 35
                    PercentPad.txtPercentEntry.Text = txtChannel4_High_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 3 High CH5, the code is 60 + 30 + 0 + 0 + 1 = 91.
                Case "txtChannel5_High_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 91
                    PercentPad.txtPercentEntry.Text = txtChannel5_High_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel6_High_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 92
                    PercentPad.txtPercentEntry.Text = txtChannel6_High_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel7_High_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 93
                    PercentPad.txtPercentEntry.Text = txtChannel7_High_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel8_High_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 94
                    PercentPad.txtPercentEntry.Text = txtChannel8_High_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel9_High_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 95
                    PercentPad.txtPercentEntry.Text = txtChannel9_High_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 3 Low CH0, the code is 0 + 30 + 5 + 0 + 1 = 36.
                Case "txtChannel0_Low_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 36
                    PercentPad.txtPercentEntry.Text = txtChannel0_Low_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel1_Low_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 37
                    PercentPad.txtPercentEntry.Text = txtChannel1_Low_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel2_Low_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 38
                    PercentPad.txtPercentEntry.Text = txtChannel2_Low_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel3_Low_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 39
                    PercentPad.txtPercentEntry.Text = txtChannel3_Low_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel4_Low_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 40
                    PercentPad.txtPercentEntry.Text = txtChannel4_Low_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel5_Low_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 96
                    PercentPad.txtPercentEntry.Text = txtChannel5_Low_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel6_Low_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 97
                    PercentPad.txtPercentEntry.Text = txtChannel6_Low_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel7_Low_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 98
                    PercentPad.txtPercentEntry.Text = txtChannel7_Low_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel8_Low_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 99
                    PercentPad.txtPercentEntry.Text = txtChannel8_Low_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 3 Low CH9, the code is 60 + 30 + 5 + 4 + 1 = 100.
                Case "txtChannel9_Low_Zone3"
                    PercentPad.Show()
                    PercentPad.Tag = 100
                    PercentPad.txtPercentEntry.Text = txtChannel9_Low_Zone3.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()


                ' Zone 4 uses 41 to 50 for channels 0 to 4 and 101 to 110 for channels 5 to 9.
                Case "txtChannel0_High_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 41
                    PercentPad.txtPercentEntry.Text = txtChannel0_High_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel1_High_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 42
                    PercentPad.txtPercentEntry.Text = txtChannel1_High_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel2_High_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 43
                    PercentPad.txtPercentEntry.Text = txtChannel2_High_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 4 High CH3, the code is 0 + 40 + 0 + 3 + 1 = 44.
                Case "txtChannel3_High_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 44
                    PercentPad.txtPercentEntry.Text = txtChannel3_High_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel4_High_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 45
                    PercentPad.txtPercentEntry.Text = txtChannel4_High_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel5_High_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 101
                    PercentPad.txtPercentEntry.Text = txtChannel5_High_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel6_High_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 102
                    PercentPad.txtPercentEntry.Text = txtChannel6_High_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel7_High_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 103
                    PercentPad.txtPercentEntry.Text = txtChannel7_High_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 4 High CH8, ch \ 5 is 1 and ch Mod 5 is 3, so the code is 60 + 40 + 0 +
                ' 3 + 1 = 104.
                Case "txtChannel8_High_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 104
                    PercentPad.txtPercentEntry.Text = txtChannel8_High_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel9_High_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 105
                    PercentPad.txtPercentEntry.Text = txtChannel9_High_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 4 Low CH0, the code is 0 + 40 + 5 + 0 + 1 = 46.
                Case "txtChannel0_Low_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 46
                    PercentPad.txtPercentEntry.Text = txtChannel0_Low_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel1_Low_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 47
                    PercentPad.txtPercentEntry.Text = txtChannel1_Low_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel2_Low_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 48
                    PercentPad.txtPercentEntry.Text = txtChannel2_Low_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel3_Low_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 49
                    PercentPad.txtPercentEntry.Text = txtChannel3_Low_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel4_Low_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 50
                    PercentPad.txtPercentEntry.Text = txtChannel4_Low_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 4 Low CH5, the code is 60 + 40 + 5 + 0 + 1 = 106.
                Case "txtChannel5_Low_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 106
                    PercentPad.txtPercentEntry.Text = txtChannel5_Low_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel6_Low_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 107
                    PercentPad.txtPercentEntry.Text = txtChannel6_Low_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel7_Low_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 108
                    PercentPad.txtPercentEntry.Text = txtChannel7_Low_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel8_Low_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 109
                    PercentPad.txtPercentEntry.Text = txtChannel8_Low_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 4 Low CH9, the code is 60 + 40 + 5 + 4 + 1 = 110.
                Case "txtChannel9_Low_Zone4"
                    PercentPad.Show()
                    PercentPad.Tag = 110
                    PercentPad.txtPercentEntry.Text = txtChannel9_Low_Zone4.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' Zone 5 uses 51 to 60 for channels 0 to 4 and 111 to 120 for channels 5 to 9.
                ' Zone 5 Low CH9, at 120, is the highest PercentPad code in use.
                Case "txtChannel0_High_Zone5"
                    ' For zone 5 High CH0, z = 5 adds 50, so the code is 0 + 50 + 0 + 0 + 1 = 51.
                    PercentPad.Show()
                    PercentPad.Tag = 51
                    PercentPad.txtPercentEntry.Text = txtChannel0_High_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel1_High_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 52
                    PercentPad.txtPercentEntry.Text = txtChannel1_High_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel2_High_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 53
                    PercentPad.txtPercentEntry.Text = txtChannel2_High_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()


                Case "txtChannel3_High_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 54
                    PercentPad.txtPercentEntry.Text = txtChannel3_High_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()


                ' For zone 5 High CH4, the code is 0 + 50 + 0 + 4 + 1 = 55.
                Case "txtChannel4_High_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 55
                    PercentPad.txtPercentEntry.Text = txtChannel4_High_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel5_High_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 111
                    PercentPad.txtPercentEntry.Text = txtChannel5_High_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel6_High_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 112
                    PercentPad.txtPercentEntry.Text = txtChannel6_High_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()


                Case "txtChannel7_High_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 113
                    PercentPad.txtPercentEntry.Text = txtChannel7_High_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()


                Case "txtChannel8_High_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 114
                    PercentPad.txtPercentEntry.Text = txtChannel8_High_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 5 High CH9, the code is 60 + 50 + 0 + 4 + 1 = 115.
                Case "txtChannel9_High_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 115
                    PercentPad.txtPercentEntry.Text = txtChannel9_High_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 5 Low CH0, the code is 0 + 50 + 5 + 0 + 1 = 56.
                Case "txtChannel0_Low_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 56
                    PercentPad.txtPercentEntry.Text = txtChannel0_Low_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel1_Low_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 57
                    PercentPad.txtPercentEntry.Text = txtChannel1_Low_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel2_Low_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 58
                    PercentPad.txtPercentEntry.Text = txtChannel2_Low_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel3_Low_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 59
                    PercentPad.txtPercentEntry.Text = txtChannel3_Low_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel4_Low_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 60
                    PercentPad.txtPercentEntry.Text = txtChannel4_Low_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 5 Low CH5, the code is 60 + 50 + 5 + 0 + 1 = 116.
                Case "txtChannel5_Low_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 116
                    PercentPad.txtPercentEntry.Text = txtChannel5_Low_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtChannel6_Low_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 117
                    PercentPad.txtPercentEntry.Text = txtChannel6_Low_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()


                Case "txtChannel7_Low_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 118
                    PercentPad.txtPercentEntry.Text = txtChannel7_Low_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()


                Case "txtChannel8_Low_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 119
                    PercentPad.txtPercentEntry.Text = txtChannel8_Low_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                ' For zone 5 Low CH9, every term is at its largest: 60 + 50 + 5 + 4 + 1 = 120. A
                ' sixth zone would start at 61 + 60 = 121 for channels 5 to 9. For channels 0 to 4
                ' it would start at 1 + 60 = 61, which is already HighP CH5, so it could not fit
                ' into the formula as it stands.
                Case "txtChannel9_Low_Zone5"
                    PercentPad.Show()
                    PercentPad.Tag = 120
                    PercentPad.txtPercentEntry.Text = txtChannel9_Low_Zone5.Text
                    PercentPad.txtPercentEntry.SelectAll()
                    PercentPad.BringToFront()

                Case "txtStopDeg_Zone1"
                    ' All four zone stops are read here, not only the tapped one, so iZoneStop
                    ' holds every zone's current screen value when the pad opens. Val takes the
                    ' leading numeric part of the text and gives 0 for empty or non-numeric text,
                    ' e.g. "" gives 0 and "45x" gives 45. CInt then rounds halves to even, so 2.5
                    ' becomes 2 and 3.5 becomes 4. CInt throws OverflowException for a value
                    ' outside the Integer range, e.g. "3000000000", and that exception escapes
                    ' this MouseDown handler.
                    iZoneStop(1) = CInt(Val(txtStopDeg_Zone1.Text))
                    ' The four reads run in order, one statement each. If, say, zone 3's text
                    ' overflows in CInt, iZoneStop(1) and iZoneStop(2) already hold the new
                    ' values, and iZoneStop(3) and iZoneStop(4) keep whatever they held before.
                    ' The array then mixes fresh and old values.
                    iZoneStop(2) = CInt(Val(txtStopDeg_Zone2.Text))
                    iZoneStop(3) = CInt(Val(txtStopDeg_Zone3.Text))
                    iZoneStop(4) = CInt(Val(txtStopDeg_Zone4.Text))


                    ' As with PercentPad, EnvZonePad is shown before its Tag is set. Anything it
                    ' runs while showing sees the zone of the previous tap.
                    EnvZonePad.Show()
                    ' The EnvZonePad Tag is the zone number 1 to 4, which is the same index used
                    ' for iZoneStop above. iZoneStop(0) is never written here.
                    EnvZonePad.Tag = 1
                    ' The pad gets the raw field text while iZoneStop holds the parsed Integer, so
                    ' the two can differ. For example, the text "12.5" is shown in the pad while
                    ' iZoneStop holds 12.
                    EnvZonePad.txtNumericEntry.Text = txtStopDeg_Zone1.Text
                    ' EnvZonePad's entry box has the same name as NumPad's, txtNumericEntry. It
                    ' belongs to a different form, though, so text written here never reaches
                    ' NumPad's box.
                    EnvZonePad.txtNumericEntry.SelectAll()
                    EnvZonePad.BringToFront()

                Case "txtStopDeg_Zone2"
                    ' This is the same refresh as in the zone 1 case. All four cases must keep
                    ' reading all four fields, or iZoneStop would keep older values for the zones
                    ' not tapped.
                    iZoneStop(1) = CInt(Val(txtStopDeg_Zone1.Text))
                    iZoneStop(2) = CInt(Val(txtStopDeg_Zone2.Text))
                    iZoneStop(3) = CInt(Val(txtStopDeg_Zone3.Text))
                    iZoneStop(4) = CInt(Val(txtStopDeg_Zone4.Text))
                    ' The four reads run before Show. If one of them throws, EnvZonePad does not
                    ' open and Setpoints_Apply_Or_Cancel at the end of this handler is skipped,
                    ' but the field has already turned yellow.
                    EnvZonePad.Show()
                    ' The Tag value 2 is the same number as the iZoneStop index for this field. A
                    ' reader of the Tag can therefore use it directly as the index of the zone
                    ' being edited.
                    EnvZonePad.Tag = 2
                    EnvZonePad.txtNumericEntry.Text = txtStopDeg_Zone2.Text
                    EnvZonePad.txtNumericEntry.SelectAll()
                    EnvZonePad.BringToFront()

                ' Val reads only a period as the decimal point, whatever the system culture, and
                ' it skips spaces inside the digits. For example, "12,5" gives 12 and "1 5" gives
                ' 15, and CInt keeps both unchanged before they are stored.
                Case "txtStopDeg_Zone3"
                    iZoneStop(1) = CInt(Val(txtStopDeg_Zone1.Text))
                    iZoneStop(2) = CInt(Val(txtStopDeg_Zone2.Text))
                    iZoneStop(3) = CInt(Val(txtStopDeg_Zone3.Text))
                    iZoneStop(4) = CInt(Val(txtStopDeg_Zone4.Text))
                    EnvZonePad.Show()
                    EnvZonePad.Tag = 3
                    EnvZonePad.txtNumericEntry.Text = txtStopDeg_Zone3.Text
                    EnvZonePad.txtNumericEntry.SelectAll()
                    EnvZonePad.BringToFront()

                ' Zone 4 is the last case. Any name not matched by the cases above leaves this
                ' Select Case with no pad opened, so only the yellow highlight and the
                ' apply/cancel update happen for it.
                Case "txtStopDeg_Zone4"
                    iZoneStop(1) = CInt(Val(txtStopDeg_Zone1.Text))
                    iZoneStop(2) = CInt(Val(txtStopDeg_Zone2.Text))
                    iZoneStop(3) = CInt(Val(txtStopDeg_Zone3.Text))
                    iZoneStop(4) = CInt(Val(txtStopDeg_Zone4.Text))
                    EnvZonePad.Show()
                    EnvZonePad.Tag = 4
                    ' Each zone case differs from the others only in this source field and in the
                    ' Tag. The four-field refresh above it is the same in all four cases.
                    EnvZonePad.txtNumericEntry.Text = txtStopDeg_Zone4.Text
                    EnvZonePad.txtNumericEntry.SelectAll()
                    EnvZonePad.BringToFront()

            End Select

        End If
        ' This runs on every tap, whether or not the keypad option is on, and whether or not a
        ' case matched. Show is modeless and returns at once, so this runs before anything is
        ' entered in the pad. It reflects the state at the moment of the tap, not the value the
        ' pad will later produce.
        Setpoints_Apply_Or_Cancel()

    End Sub


End Class
