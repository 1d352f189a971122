Partial Public Class job_display
    Inherits System.Windows.Forms.Form

#Region "Textbox 'MouseDown' events and routine to call the numpad or alphapad"

    ''' <summary>
    ''' Runs on every mouse press in any listed job field, so tapping the same field again reopens
    ''' the pad with whatever that field holds at that moment. Each field in the Handles list gets a
    ''' pad only through its Case below, so the Handles list and the Case list must name the same
    ''' controls. The Handles order has no effect on which tag a field receives.
    ''' </summary>
    Private Sub ChangeBackcolorYellow2(sender As Object, e As MouseEventArgs) _
Handles txte_description.MouseDown, txte_name.MouseDown, txte_jobnumber.MouseDown, _
txte_rs_0.MouseDown, txte_rs_1.MouseDown, txte_rs_2.MouseDown, txte_rs_3.MouseDown, txte_rs_4.MouseDown, _
txte_bench_0.MouseDown, txte_bench_1.MouseDown, txte_bench_2.MouseDown, txte_bench_3.MouseDown, txte_bench_4.MouseDown, _
txte_lper_0.MouseDown, txte_lper_1.MouseDown, txte_lper_2.MouseDown, txte_lper_3.MouseDown, txte_lper_4.MouseDown, _
txte_hper_0.MouseDown, txte_hper_1.MouseDown, txte_hper_2.MouseDown, txte_hper_3.MouseDown, txte_hper_4.MouseDown, _
txte_ls_0.MouseDown, txte_ls_1.MouseDown, txte_ls_2.MouseDown, txte_ls_3.MouseDown, txte_ls_4.MouseDown, _
txte_hs_0.MouseDown, txte_hs_1.MouseDown, txte_hs_2.MouseDown, txte_hs_3.MouseDown, txte_hs_4.MouseDown, _
txte_z1_h_4.MouseDown, txte_z2_h_4.MouseDown, txte_z3_h_4.MouseDown, txte_z4_h_4.MouseDown, txte_z5_h_4.MouseDown, _
txte_z1_h_3.MouseDown, txte_z2_h_3.MouseDown, txte_z3_h_3.MouseDown, txte_z4_h_3.MouseDown, txte_z5_h_3.MouseDown, _
txte_z1_h_2.MouseDown, txte_z2_h_2.MouseDown, txte_z3_h_2.MouseDown, txte_z4_h_2.MouseDown, txte_z5_h_2.MouseDown, _
txte_z1_h_1.MouseDown, txte_z2_h_1.MouseDown, txte_z3_h_1.MouseDown, txte_z4_h_1.MouseDown, txte_z5_h_1.MouseDown, _
txte_z1_h_0.MouseDown, txte_z2_h_0.MouseDown, txte_z3_h_0.MouseDown, txte_z4_h_0.MouseDown, txte_z5_h_0.MouseDown, _
txte_pos1.MouseDown, txte_pos2.MouseDown, txte_pos3.MouseDown, txte_pos4.MouseDown, _
txte_z1_l_0.MouseDown, txte_z2_l_0.MouseDown, txte_z3_l_0.MouseDown, txte_z4_l_0.MouseDown, txte_z5_l_0.MouseDown, _
txte_z1_l_4.MouseDown, txte_z2_l_4.MouseDown, txte_z3_l_4.MouseDown, txte_z4_l_4.MouseDown, txte_z5_l_4.MouseDown, _
txte_z1_l_3.MouseDown, txte_z2_l_3.MouseDown, txte_z3_l_3.MouseDown, txte_z4_l_3.MouseDown, txte_z5_l_3.MouseDown, _
txte_z1_l_2.MouseDown, txte_z2_l_2.MouseDown, txte_z3_l_2.MouseDown, txte_z4_l_2.MouseDown, txte_z5_l_2.MouseDown, _
txte_z1_l_1.MouseDown, txte_z2_l_1.MouseDown, txte_z3_l_1.MouseDown, txte_z4_l_1.MouseDown, txte_z5_l_1.MouseDown, _
txte_rs_5.MouseDown, txte_rs_6.MouseDown, txte_rs_7.MouseDown, txte_rs_8.MouseDown, txte_rs_9.MouseDown, _
txte_bench_5.MouseDown, txte_bench_6.MouseDown, txte_bench_7.MouseDown, txte_bench_8.MouseDown, txte_bench_9.MouseDown, _
txte_lper_5.MouseDown, txte_lper_6.MouseDown, txte_lper_7.MouseDown, txte_lper_8.MouseDown, txte_lper_9.MouseDown, _
txte_hper_5.MouseDown, txte_hper_6.MouseDown, txte_hper_7.MouseDown, txte_hper_8.MouseDown, txte_hper_9.MouseDown, _
txte_ls_5.MouseDown, txte_ls_6.MouseDown, txte_ls_7.MouseDown, txte_ls_8.MouseDown, txte_ls_9.MouseDown, _
txte_hs_5.MouseDown, txte_hs_6.MouseDown, txte_hs_7.MouseDown, txte_hs_8.MouseDown, txte_hs_9.MouseDown, _
txte_z1_l_9.MouseDown, txte_z2_l_9.MouseDown, txte_z3_l_9.MouseDown, txte_z4_l_9.MouseDown, txte_z5_l_9.MouseDown, _
txte_z1_l_8.MouseDown, txte_z2_l_8.MouseDown, txte_z3_l_8.MouseDown, txte_z4_l_8.MouseDown, txte_z5_l_8.MouseDown, _
txte_z1_l_7.MouseDown, txte_z2_l_7.MouseDown, txte_z3_l_7.MouseDown, txte_z4_l_7.MouseDown, txte_z5_l_7.MouseDown, _
txte_z1_l_6.MouseDown, txte_z2_l_6.MouseDown, txte_z3_l_6.MouseDown, txte_z4_l_6.MouseDown, txte_z5_l_6.MouseDown, _
txte_z1_l_5.MouseDown, txte_z2_l_5.MouseDown, txte_z3_l_5.MouseDown, txte_z4_l_5.MouseDown, txte_z5_l_5.MouseDown, _
txte_z1_h_9.MouseDown, txte_z2_h_9.MouseDown, txte_z3_h_9.MouseDown, txte_z4_h_9.MouseDown, txte_z5_h_9.MouseDown, _
txte_z1_h_8.MouseDown, txte_z2_h_8.MouseDown, txte_z3_h_8.MouseDown, txte_z4_h_8.MouseDown, txte_z5_h_8.MouseDown, _
txte_z1_h_7.MouseDown, txte_z2_h_7.MouseDown, txte_z3_h_7.MouseDown, txte_z4_h_7.MouseDown, txte_z5_h_7.MouseDown, _
txte_z1_h_6.MouseDown, txte_z2_h_6.MouseDown, txte_z3_h_6.MouseDown, txte_z4_h_6.MouseDown, txte_z5_h_6.MouseDown, _
txte_z1_h_5.MouseDown, txte_z2_h_5.MouseDown, txte_z3_h_5.MouseDown, txte_z4_h_5.MouseDown, txte_z5_h_5.MouseDown
        ' sender is typed Object, so BackColor and Name are looked up at run time. Any control
        ' added to the Handles list must have both properties, or this line or the Select below
        ' throws. The field turns yellow even when the keypad is off, and nothing in this handler
        ' sets the colour back.
        sender.backcolor = Color.Yellow
        ' With the on-screen keypad off, the handler stops after the highlight and no pad is shown
        ' for any field.
        If Software_Keypad = True Then
            ' The control's Name is matched as text against each Case. There is no Case Else, so a
            ' field whose Name has no Case here, for example after a rename in the designer, still
            ' turns yellow but opens no pad and raises no error.
            Select Case sender.name.ToString
                ' NumPad tags for fields 0 to 4 run in blocks of five starting at 40. The block
                ' order is hs, ls, hper, lper, bench, rs, then z1_h, z1_l, z2_h, z2_l and on to
                ' z5_l, which is block 15. A field's tag is 40 + 5 × block + index; for example,
                ' txte_z3_l_2 is block 11, giving 40 + 55 + 2 = 97. The block order is the order
                ' of these Case blocks, not the order of the Handles list. This block, hs, uses 40
                ' to 44 and 153 to 157.
                Case "txte_hs_0"
                    ' The tag is what tells the pad which field gets the edited value. Every
                    ' NumPad tag set in this handler is different, and two fields sharing one
                    ' would send their edits to the same place.
                    NumPad.Tag = 40
                    ' Every numeric field uses this same NumPad, so showing it for another field
                    ' overwrites its tag. The last field tapped is the one the pad is tagged for,
                    ' and the field tapped before it stays yellow.
                    NumPad.Show()
                    ' Only the pad's entry box is filled here; the field's own Text is not changed
                    ' by this handler. An empty field opens the pad with an empty entry box.
                    NumPad.txtNumericEntry.Text = txte_hs_0.Text
                    ' Selecting the copied value makes the current value show highlighted when the
                    ' pad opens.
                    NumPad.txtNumericEntry.SelectAll()
                    ' Show leaves an already visible pad where it is in the window order. This
                    ' call is what lifts a pad left open behind the job form back on top, so the
                    ' operator sees the new value instead of a hidden pad that already holds it.
                    NumPad.BringToFront()
                ' From here each Case repeats the five steps of txte_hs_0, changing only the tag
                ' and the source field. The control named in the Case string must be the same
                ' control whose Text is copied. If an edit changed one but not the other, tapping
                ' the field would open the pad filled with another field's value. For this Case,
                ' hs is block 0 and the index is 1: 40 + 5 × 0 + 1 = 41.
                Case "txte_hs_1"
                    ' Tag is typed Object, so the pad holds a boxed Integer here, not the text 41.
                    ' The assignment replaces whatever tag an earlier press left, with no check of
                    ' what was there before.
                    NumPad.Tag = 41
                    ' The tag is assigned before Show, so the pad never becomes visible still
                    ' carrying the previous field's tag. Swapping these two lines would show it,
                    ' for a moment, tagged for the field tapped before.
                    NumPad.Show()
                    ' The text is copied after Show, so anything done to the entry box while the
                    ' pad is being shown is replaced by this field's current value. Nothing here
                    ' checks that the field holds a number. Letters, spaces or signs in it are
                    ' copied into the numeric entry box as they are.
                    NumPad.txtNumericEntry.Text = txte_hs_1.Text
                    ' Assigning Text to a TextBox clears its selection and puts the caret at the
                    ' start, which is why SelectAll must follow the copy. Moved above it, the new
                    ' value would open unselected.
                    NumPad.txtNumericEntry.SelectAll()
                    ' BringToFront comes last, so the pad is raised only once its tag and text
                    ' already belong to this field.
                    NumPad.BringToFront()
                ' The Case strings are compared with the control name as ordinary VB strings.
                ' Under the default Option Compare Binary that comparison is case-sensitive, so a
                ' control renamed to differ only in letter case would no longer reach its Case.
                ' Block 0, index 2: 40 + 0 + 2 = 42.
                Case "txte_hs_2"
                    NumPad.Tag = 42
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hs_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' The handler never looks at e.Button, so a right or middle press on this field
                ' opens the pad just as a left press does. Block 0, index 3: 40 + 0 + 3 = 43.
                Case "txte_hs_3"
                    NumPad.Tag = 43
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hs_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' hs_4, at 44, is the last field of block 0 in the first range. The next number,
                ' 45, belongs to ls_0, so hs_5 cannot continue at 45 and moves to the second range
                ' instead.
                Case "txte_hs_4"
                    NumPad.Tag = 44
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hs_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Put another way, every tag in both ranges is 40 + 5 × block + index, plus 108
                ' when the index is 5 or more. For this field that gives 40 + 0 + 5 + 108 = 153,
                ' the same value the second-range rule gives.
                Case "txte_hs_5"
                    ' Fields 5 to 9 use a second tag range starting at 153, in the same block
                    ' order as fields 0 to 4: tag = 153 + 5 × block + (index − 5). For example,
                    ' txte_hs_5 is block 0, giving 153, and txte_z3_l_7 is block 11, giving 153 +
                    ' 55 + 2 = 210. The two ranges do not meet, so no single formula over indices
                    ' 0 to 9 gives these tags.
                    NumPad.Tag = 153
                    ' Calling Show on a pad that is already visible opens no second window. A run
                    ' of taps on different fields keeps reusing the one pad, and only its tag and
                    ' text change between taps.
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hs_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Second range, block 0, index 6: 153 + 0 + (6 − 5) = 154.
                Case "txte_hs_6"
                    NumPad.Tag = 154
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hs_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 0, index 7: 153 + 0 + 2 = 155.
                Case "txte_hs_7"
                    NumPad.Tag = 155
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hs_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 0, index 8: 153 + 0 + 3 = 156.
                Case "txte_hs_8"
                    NumPad.Tag = 156
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hs_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' 157 ends block 0's second range. The next value, 158, goes to ls_5, so the
                ' second range steps by five per block just as the first does.
                Case "txte_hs_9"
                    NumPad.Tag = 157
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hs_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' ls follows hs as block 1, so its first field sits five above hs_0: 40 + 5 × 1 +
                ' 0 = 45.
                Case "txte_ls_0"
                    ' Block 1, ls, uses 45 to 49 for fields 0 to 4 and 158 to 162 for fields 5 to
                    ' 9.
                    NumPad.Tag = 45
                    ' Software_Keypad is read again on every press, not once, so switching it off
                    ' takes effect on the next press. This handler never hides a pad, so a pad
                    ' already open stays on screen after the switch.
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_ls_0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 1, index 1: 40 + 5 + 1 = 46.
                Case "txte_ls_1"
                    NumPad.Tag = 46
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_ls_1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_ls_2"
                    NumPad.Tag = 47
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_ls_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 1, index 3: 40 + 5 + 3 = 48.
                Case "txte_ls_3"
                    NumPad.Tag = 48
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_ls_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' ls_4, at 49, is the top of block 1 in the first range, because 50 is taken by
                ' hper_0.
                Case "txte_ls_4"
                    NumPad.Tag = 49
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_ls_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' ls_5 starts block 1 in the second range: 153 + 5 + 0 = 158, one above hs_9's
                ' 157.
                Case "txte_ls_5"
                    NumPad.Tag = 158
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_ls_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_ls_6"
                    NumPad.Tag = 159
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_ls_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 1, index 7: 153 + 5 + 2 = 160.
                Case "txte_ls_7"
                    NumPad.Tag = 160
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_ls_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_ls_8"
                    NumPad.Tag = 161
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_ls_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' 153 + 5 + 4 = 162 is the top of block 1. hper_5 takes the next value, 163.
                Case "txte_ls_9"
                    NumPad.Tag = 162
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_ls_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' hper is block 2, ahead of lper. As with hs before ls, the name with h comes
                ' before its l partner, even though the Handles list names lper first. Index 0
                ' gives 40 + 10 + 0 = 50.
                Case "txte_hper_0"
                    ' Block 2, hper, uses 50 to 54 and 163 to 167.
                    NumPad.Tag = 50
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hper_0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_hper_1"
                    NumPad.Tag = 51
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hper_1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 2, index 2: 40 + 10 + 2 = 52.
                Case "txte_hper_2"
                    NumPad.Tag = 52
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hper_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_hper_3"
                    NumPad.Tag = 53
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hper_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 2, index 4: 40 + 10 + 4 = 54.
                Case "txte_hper_4"
                    NumPad.Tag = 54
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hper_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 2, index 5: 153 + 10 + 0 = 163. The plus-108 form gives the same value: 40
                ' + 10 + 5 + 108 = 163.
                Case "txte_hper_5"
                    NumPad.Tag = 163
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hper_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_hper_6"
                    NumPad.Tag = 164
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hper_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_hper_7"
                    NumPad.Tag = 165
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hper_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 2, index 8: 153 + 10 + 3 = 166.
                Case "txte_hper_8"
                    NumPad.Tag = 166
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hper_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_hper_9"
                    NumPad.Tag = 167
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_hper_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' lper is block 3, fifteen tags above the start of hs: 40 + 5 × 3 + 0 = 55.
                Case "txte_lper_0"
                    ' Block 3, lper, uses 55 to 59 and 168 to 172.
                    NumPad.Tag = 55
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_lper_0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_lper_1"
                    NumPad.Tag = 56
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_lper_1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 3, index 2: 40 + 15 + 2 = 57.
                Case "txte_lper_2"
                    NumPad.Tag = 57
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_lper_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_lper_3"
                    NumPad.Tag = 58
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_lper_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_lper_4"
                    NumPad.Tag = 59
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_lper_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 3, index 5: 153 + 15 + 0 = 168.
                Case "txte_lper_5"
                    NumPad.Tag = 168
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_lper_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_lper_6"
                    NumPad.Tag = 169
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_lper_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_lper_7"
                    NumPad.Tag = 170
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_lper_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_lper_8"
                    NumPad.Tag = 171
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_lper_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 3, index 9: 153 + 15 + 4 = 172, the top of block 3.
                Case "txte_lper_9"
                    NumPad.Tag = 172
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_lper_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' bench is block 4 and has no h or l partner. Index 0 gives 40 + 20 + 0 = 60.
                Case "txte_bench_0"
                    ' Block 4, bench, uses 60 to 64 and 173 to 177.
                    NumPad.Tag = 60
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_bench_0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_bench_1"
                    NumPad.Tag = 61
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_bench_1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 4, index 2: 40 + 20 + 2 = 62.
                Case "txte_bench_2"
                    NumPad.Tag = 62
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_bench_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_bench_3"
                    NumPad.Tag = 63
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_bench_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_bench_4"
                    NumPad.Tag = 64
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_bench_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 4, index 5: 153 + 20 + 0 = 173.
                Case "txte_bench_5"
                    NumPad.Tag = 173
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_bench_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_bench_6"
                    NumPad.Tag = 174
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_bench_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_bench_7"
                    NumPad.Tag = 175
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_bench_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_bench_8"
                    NumPad.Tag = 176
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_bench_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 4, index 9: 153 + 20 + 4 = 177.
                Case "txte_bench_9"
                    NumPad.Tag = 177
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_bench_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' rs, block 5, is the last block before the zone fields. Index 0 gives 40 + 25 + 0
                ' = 65.
                Case "txte_rs_0"
                    ' Block 5, rs, uses 65 to 69 and 178 to 182.
                    NumPad.Tag = 65
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_rs_0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_rs_1"
                    NumPad.Tag = 66
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_rs_1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_rs_2"
                    NumPad.Tag = 67
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_rs_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 5, index 3: 40 + 25 + 3 = 68.
                Case "txte_rs_3"
                    NumPad.Tag = 68
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_rs_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_rs_4"
                    NumPad.Tag = 69
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_rs_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Block 5, index 5: 153 + 25 + 0 = 178.
                Case "txte_rs_5"
                    NumPad.Tag = 178
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_rs_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_rs_6"
                    NumPad.Tag = 179
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_rs_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_rs_7"
                    NumPad.Tag = 180
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_rs_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_rs_8"
                    NumPad.Tag = 181
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_rs_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' rs_9, at 182, is the last tag outside the zone fields in the second range. The
                ' next value, 183, opens z1_h_5.
                Case "txte_rs_9"
                    NumPad.Tag = 182
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_rs_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' For zone n, the h block is 6 + 2 × (n − 1) and the l block is one more. That
                ' turns the general rule into short forms for indices 0 to 4: zn_h_i is 60 + 10n +
                ' i, and zn_l_i is 65 + 10n + i. For z1_h_0 that gives 60 + 10 + 0 = 70.
                Case "txte_z1_h_0"
                    ' The zone fields start at block 6. Each zone has its h block before its l
                    ' block, so each zone holds ten tags in each range: z1 covers 70 to 79 and 183
                    ' to 192. This block, z1_h, uses 70 to 74 and 183 to 187.
                    NumPad.Tag = 70
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_h_0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z1_h_1"
                    NumPad.Tag = 71
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_h_1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z1_h_2: 60 + 10 + 2 = 72.
                Case "txte_z1_h_2"
                    NumPad.Tag = 72
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_h_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z1_h_3"
                    NumPad.Tag = 73
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_h_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z1_h_4: 60 + 10 + 4 = 74.
                Case "txte_z1_h_4"
                    NumPad.Tag = 74
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_h_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' For indices 5 to 9 the zone forms become 168 + 10n + i for h and 173 + 10n + i
                ' for l. For z1_h_5 that gives 168 + 10 + 5 = 183.
                Case "txte_z1_h_5"
                    NumPad.Tag = 183
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_h_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z1_h_6"
                    NumPad.Tag = 184
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_h_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z1_h_7"
                    NumPad.Tag = 185
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_h_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z1_h_8: 168 + 10 + 8 = 186.
                Case "txte_z1_h_8"
                    NumPad.Tag = 186
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_h_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z1_h_9"
                    NumPad.Tag = 187
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_h_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z1_l_0: 65 + 10 + 0 = 75. It sits five above z1_h_0 because the l block directly
                ' follows the h block of the same zone.
                Case "txte_z1_l_0"
                    ' Block 7, z1_l, uses 75 to 79 and 188 to 192.
                    NumPad.Tag = 75
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_l_0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z1_l_1"
                    NumPad.Tag = 76
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_l_1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z1_l_2"
                    NumPad.Tag = 77
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_l_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z1_l_3: 65 + 10 + 3 = 78.
                Case "txte_z1_l_3"
                    NumPad.Tag = 78
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_l_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z1_l_4"
                    NumPad.Tag = 79
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_l_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z1_l_5: 173 + 10 + 5 = 188.
                Case "txte_z1_l_5"
                    NumPad.Tag = 188
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_l_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z1_l_6"
                    NumPad.Tag = 189
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_l_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z1_l_7"
                    NumPad.Tag = 190
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_l_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z1_l_8"
                    NumPad.Tag = 191
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_l_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z1_l_9: 173 + 10 + 9 = 192, the last tag of zone 1. Zone 2 starts ten higher in
                ' each range, at 80 and at 193.
                Case "txte_z1_l_9"
                    NumPad.Tag = 192
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z1_l_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z2_h_0: 60 + 20 + 0 = 80.
                Case "txte_z2_h_0"
                    ' Block 8, z2_h, uses 80 to 84 and 193 to 197.
                    NumPad.Tag = 80
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_h_0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z2_h_1"
                    NumPad.Tag = 81
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_h_1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z2_h_2"
                    NumPad.Tag = 82
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_h_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z2_h_3: 60 + 20 + 3 = 83.
                Case "txte_z2_h_3"
                    NumPad.Tag = 83
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_h_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z2_h_4"
                    NumPad.Tag = 84
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_h_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z2_h_5: 168 + 20 + 5 = 193.
                Case "txte_z2_h_5"
                    NumPad.Tag = 193
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_h_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z2_h_6"
                    NumPad.Tag = 194
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_h_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z2_h_7"
                    NumPad.Tag = 195
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_h_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z2_h_8"
                    NumPad.Tag = 196
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_h_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z2_h_9: 168 + 20 + 9 = 197.
                Case "txte_z2_h_9"
                    NumPad.Tag = 197
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_h_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z2_l_0: 65 + 20 + 0 = 85.
                Case "txte_z2_l_0"
                    ' Block 9, z2_l, uses 85 to 89 and 198 to 202.
                    NumPad.Tag = 85
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_l_0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z2_l_1"
                    NumPad.Tag = 86
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_l_1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z2_l_2"
                    NumPad.Tag = 87
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_l_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z2_l_3"
                    NumPad.Tag = 88
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_l_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z2_l_4: 65 + 20 + 4 = 89.
                Case "txte_z2_l_4"
                    NumPad.Tag = 89
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_l_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z2_l_5"
                    NumPad.Tag = 198
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_l_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z2_l_6"
                    NumPad.Tag = 199
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_l_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z2_l_7: 173 + 20 + 7 = 200.
                Case "txte_z2_l_7"
                    NumPad.Tag = 200
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_l_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z2_l_8"
                    NumPad.Tag = 201
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_l_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z2_l_9"
                    NumPad.Tag = 202
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z2_l_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z3_h_0: 60 + 30 + 0 = 90.
                Case "txte_z3_h_0"
                    ' Block 10, z3_h, uses 90 to 94 and 203 to 207.
                    NumPad.Tag = 90
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_h_0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_h_1"
                    NumPad.Tag = 91
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_h_1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_h_2"
                    NumPad.Tag = 92
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_h_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_h_3"
                    NumPad.Tag = 93
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_h_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_h_4"
                    NumPad.Tag = 94
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_h_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z3_h_5: 168 + 30 + 5 = 203.
                Case "txte_z3_h_5"
                    NumPad.Tag = 203
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_h_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_h_6"
                    NumPad.Tag = 204
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_h_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_h_7"
                    NumPad.Tag = 205
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_h_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_h_8"
                    NumPad.Tag = 206
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_h_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_h_9"
                    NumPad.Tag = 207
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_h_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z3_l_0: 65 + 30 + 0 = 95.
                Case "txte_z3_l_0"
                    ' Block 11, z3_l, uses 95 to 99 and 208 to 212.
                    NumPad.Tag = 95
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_l_0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_l_1"
                    NumPad.Tag = 96
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_l_1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_l_2"
                    NumPad.Tag = 97
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_l_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_l_3"
                    NumPad.Tag = 98
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_l_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_l_4"
                    NumPad.Tag = 99
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_l_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_l_5"
                    NumPad.Tag = 208
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_l_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_l_6"
                    NumPad.Tag = 209
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_l_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_l_7"
                    NumPad.Tag = 210
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_l_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z3_l_8"
                    NumPad.Tag = 211
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_l_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z3_l_9: 173 + 30 + 9 = 212.
                Case "txte_z3_l_9"
                    NumPad.Tag = 212
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z3_l_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z4_h_0: 60 + 40 + 0 = 100, the first three-digit tag in the first range.
                Case "txte_z4_h_0"
                    ' Block 12, z4_h, uses 100 to 104 and 213 to 217.
                    NumPad.Tag = 100
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_h_0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_h_1"
                    NumPad.Tag = 101
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_h_1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_h_2"
                    NumPad.Tag = 102
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_h_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_h_3"
                    NumPad.Tag = 103
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_h_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_h_4"
                    NumPad.Tag = 104
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_h_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z4_h_5: 168 + 40 + 5 = 213.
                Case "txte_z4_h_5"
                    NumPad.Tag = 213
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_h_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_h_6"
                    NumPad.Tag = 214
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_h_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_h_7"
                    NumPad.Tag = 215
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_h_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_h_8"
                    NumPad.Tag = 216
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_h_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_h_9"
                    NumPad.Tag = 217
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_h_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z4_l_0: 65 + 40 + 0 = 105.
                Case "txte_z4_l_0"
                    ' Block 13, z4_l, uses 105 to 109 and 218 to 222.
                    NumPad.Tag = 105
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_l_0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_l_1"
                    NumPad.Tag = 106
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_l_1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_l_2"
                    NumPad.Tag = 107
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_l_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_l_3"
                    NumPad.Tag = 108
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_l_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_l_4"
                    NumPad.Tag = 109
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_l_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z4_l_5: 173 + 40 + 5 = 218.
                Case "txte_z4_l_5"
                    NumPad.Tag = 218
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_l_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_l_6"
                    NumPad.Tag = 219
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_l_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_l_7"
                    NumPad.Tag = 220
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_l_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_l_8"
                    NumPad.Tag = 221
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_l_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z4_l_9"
                    NumPad.Tag = 222
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z4_l_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z5_h_0: 60 + 50 + 0 = 110.
                Case "txte_z5_h_0"
                    ' Block 14, z5_h, uses 110 to 114 and 223 to 227.
                    NumPad.Tag = 110
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_h_0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z5_h_1"
                    NumPad.Tag = 111
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_h_1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z5_h_2"
                    NumPad.Tag = 112
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_h_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z5_h_3"
                    NumPad.Tag = 113
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_h_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z5_h_4"
                    NumPad.Tag = 114
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_h_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z5_h_5: 168 + 50 + 5 = 223.
                Case "txte_z5_h_5"
                    NumPad.Tag = 223
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_h_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z5_h_6"
                    NumPad.Tag = 224
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_h_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z5_h_7"
                    NumPad.Tag = 225
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_h_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z5_h_8"
                    NumPad.Tag = 226
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_h_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z5_h_9"
                    NumPad.Tag = 227
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_h_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z5_l_0: 65 + 50 + 0 = 115.
                Case "txte_z5_l_0"
                    ' Block 15, z5_l, the last block, uses 115 to 119 and 228 to 232. 232 is the
                    ' highest tag this handler sets.
                    NumPad.Tag = 115
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_l_0.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z5_l_1"
                    NumPad.Tag = 116
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_l_1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z5_l_2"
                    NumPad.Tag = 117
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_l_2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z5_l_3"
                    NumPad.Tag = 118
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_l_3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z5_l_4: 65 + 50 + 4 = 119, the top of the zone tags in the first range. The pos
                ' fields continue right after it, at 120.
                Case "txte_z5_l_4"
                    NumPad.Tag = 119
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_l_4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z5_l_5"
                    NumPad.Tag = 228
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_l_5.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z5_l_6"
                    NumPad.Tag = 229
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_l_6.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z5_l_7"
                    NumPad.Tag = 230
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_l_7.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                Case "txte_z5_l_8"
                    NumPad.Tag = 231
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_l_8.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' z5_l_9: 173 + 50 + 9 = 232. Across all sixteen blocks the second range spans 153
                ' to 232, which is eighty tags, one for each field with an index from 5 to 9.
                Case "txte_z5_l_9"
                    NumPad.Tag = 232
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_z5_l_9.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' The first range runs from 40 to 124: eighty block tags, four pos tags and the
                ' job number, eighty-five in all. No Case here sets any tag from 125 to 152, so
                ' twenty-eight unused values separate the two NumPad ranges.
                Case "txte_pos1"
                    ' After the sixteen blocks, the first range continues at 40 + 16 × 5 = 120.
                    ' Position fields are numbered from 1, not 0, so posN takes 119 + N: pos1 is
                    ' 120 and pos4 is 123.
                    NumPad.Tag = 120
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_pos1.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' pos2: 119 + 2 = 121.
                Case "txte_pos2"
                    NumPad.Tag = 121
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_pos2.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' pos3: 119 + 3 = 122.
                Case "txte_pos3"
                    NumPad.Tag = 122
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_pos3.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' pos4, at 123, is the last position field. Neither the Handles list nor the Cases
                ' name a pos0 or a pos5.
                Case "txte_pos4"
                    NumPad.Tag = 123
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_pos4.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' Counting the Cases, 165 fields open NumPad and two open AlphaPad. That makes
                ' 167, matching the 167 controls in the Handles list one for one.
                Case "txte_jobnumber"
                    ' The job number is entered on the number pad, not the text pad. It takes 124,
                    ' the tag right after pos4 and the last tag of the first range, so a new
                    ' numeric field needs a tag that no Case here already uses.
                    NumPad.Tag = 124
                    ' The job number goes through the same NumPad as the measurement fields.
                    ' Tapping it while the pad is open for another field retargets that same pad
                    ' to 124.
                    NumPad.Show()
                    NumPad.txtNumericEntry.Text = txte_jobnumber.Text
                    NumPad.txtNumericEntry.SelectAll()
                    NumPad.BringToFront()
                ' AlphaPad and NumPad are separate forms, and this handler hides neither. A NumPad
                ' left open for a numeric field stays open, with its own tag, when the name field
                ' opens AlphaPad, so both pads can be visible at once.
                Case "txte_name"
                    ' Name and description go to AlphaPad, a separate form with its own entry box,
                    ' txtEntry. Their tags, 9 and 10, are set on AlphaPad, not on NumPad, and are
                    ' far below the lowest NumPad tag of 40.
                    AlphaPad.Tag = 9
                    ' AlphaPad follows the same tag-then-show order as NumPad, so it is never
                    ' visible with the other text field's tag.
                    AlphaPad.Show()
                    AlphaPad.txtEntry.Text = txte_name.Text
                    ' txtEntry gets SelectAll after its text for the same reason as the number
                    ' pad's box: setting Text clears the selection.
                    AlphaPad.txtEntry.SelectAll()
                    AlphaPad.BringToFront()
                ' Whatever the description holds, however long, is copied whole into AlphaPad's
                ' entry box. This handler neither trims nor limits it.
                Case "txte_description"
                    ' The description field follows the same steps as the name field on the same
                    ' AlphaPad: tag, show, copy, select, raise. Tapping one while the pad is open
                    ' for the other moves the pad's tag to the field tapped last.
                    AlphaPad.Tag = 10
                    AlphaPad.Show()
                    AlphaPad.txtEntry.Text = txte_description.Text
                    AlphaPad.txtEntry.SelectAll()
                    ' Raising AlphaPad does nothing to NumPad, so a NumPad already on screen keeps
                    ' its own place in the window order.
                    AlphaPad.BringToFront()
            End Select
        End If
    End Sub

#End Region

End Class
