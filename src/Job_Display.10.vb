' Resets every editable job field to a white background and opens on-screen keypads for three job
' input boxes. Set_Backcolor_To_White clears the highlight from the numbered text boxes and the
' tonnage mode combo box in one pass. The three MouseDown handlers read the shared Software_Keypad
' flag. When the flag is True, each handler shows NumPad or AlphaPad, sets a field-specific Tag on
' it and brings it to the front. When the flag is False, the handler does nothing, so physical
' keyboard entry is unaffected.
Partial Public Class job_display
    Inherits System.Windows.Forms.Form

#Region "Reset Backcolors"
    'change colour of textedboxes to white
    Private Sub Set_Backcolor_To_White()
        ' The assignments run in order inside one Try, so an exception on any control leaves that
        ' control and every later control with its old colour. The Catch then shows the full
        ' exception text, including the stack trace, in a message box instead of letting it reach
        ' the caller.
        Try
            ' The three header fields come first, ahead of the numbered groups that follow.
            txte_jobnumber.BackColor = Color.White
            txte_name.BackColor = Color.White
            txte_description.BackColor = Color.White
            ' The hs boxes run from index 0 to 9, and each later numbered group uses the same
            ' ten-slot layout. Adding an eleventh slot to any group means adding its line here as
            ' well, or it will keep its last colour after a reset.
            txte_hs_0.BackColor = Color.White
            txte_hs_1.BackColor = Color.White
            txte_hs_2.BackColor = Color.White
            txte_hs_3.BackColor = Color.White
            txte_hs_4.BackColor = Color.White
            txte_hs_5.BackColor = Color.White
            txte_hs_6.BackColor = Color.White
            txte_hs_7.BackColor = Color.White
            txte_hs_8.BackColor = Color.White
            txte_hs_9.BackColor = Color.White
            ' The ls group, indices 0 to 9.
            txte_ls_0.BackColor = Color.White
            txte_ls_1.BackColor = Color.White
            txte_ls_2.BackColor = Color.White
            txte_ls_3.BackColor = Color.White
            txte_ls_4.BackColor = Color.White
            txte_ls_5.BackColor = Color.White
            txte_ls_6.BackColor = Color.White
            txte_ls_7.BackColor = Color.White
            txte_ls_8.BackColor = Color.White
            txte_ls_9.BackColor = Color.White
            ' The hper group, indices 0 to 9.
            txte_hper_0.BackColor = Color.White
            txte_hper_1.BackColor = Color.White
            txte_hper_2.BackColor = Color.White
            txte_hper_3.BackColor = Color.White
            txte_hper_4.BackColor = Color.White
            txte_hper_5.BackColor = Color.White
            txte_hper_6.BackColor = Color.White
            txte_hper_7.BackColor = Color.White
            txte_hper_8.BackColor = Color.White
            txte_hper_9.BackColor = Color.White
            ' The lper group, indices 0 to 9.
            txte_lper_0.BackColor = Color.White
            txte_lper_1.BackColor = Color.White
            txte_lper_2.BackColor = Color.White
            txte_lper_3.BackColor = Color.White
            txte_lper_4.BackColor = Color.White
            txte_lper_5.BackColor = Color.White
            txte_lper_6.BackColor = Color.White
            txte_lper_7.BackColor = Color.White
            txte_lper_8.BackColor = Color.White
            txte_lper_9.BackColor = Color.White
            ' The bench group, indices 0 to 9.
            txte_bench_0.BackColor = Color.White
            txte_bench_1.BackColor = Color.White
            txte_bench_2.BackColor = Color.White
            txte_bench_3.BackColor = Color.White
            txte_bench_4.BackColor = Color.White
            txte_bench_5.BackColor = Color.White
            txte_bench_6.BackColor = Color.White
            txte_bench_7.BackColor = Color.White
            txte_bench_8.BackColor = Color.White
            txte_bench_9.BackColor = Color.White
            ' The rs group, indices 0 to 9.
            txte_rs_0.BackColor = Color.White
            txte_rs_1.BackColor = Color.White
            txte_rs_2.BackColor = Color.White
            txte_rs_3.BackColor = Color.White
            txte_rs_4.BackColor = Color.White
            txte_rs_5.BackColor = Color.White
            txte_rs_6.BackColor = Color.White
            txte_rs_7.BackColor = Color.White
            txte_rs_8.BackColor = Color.White
            txte_rs_9.BackColor = Color.White
            ' Only four pos boxes exist, unlike the ten-slot groups around them.
            txte_pos1.BackColor = Color.White
            txte_pos2.BackColor = Color.White
            txte_pos3.BackColor = Color.White
            txte_pos4.BackColor = Color.White
            ' Zones z1 to z5 each have an h row and an l row of ten boxes, giving one hundred
            ' boxes from here to the end of the zone block.
            txte_z1_h_0.BackColor = Color.White
            txte_z1_h_1.BackColor = Color.White
            txte_z1_h_2.BackColor = Color.White
            txte_z1_h_3.BackColor = Color.White
            txte_z1_h_4.BackColor = Color.White
            txte_z1_h_5.BackColor = Color.White
            txte_z1_h_6.BackColor = Color.White
            txte_z1_h_7.BackColor = Color.White
            txte_z1_h_8.BackColor = Color.White
            txte_z1_h_9.BackColor = Color.White
            txte_z1_l_0.BackColor = Color.White
            txte_z1_l_1.BackColor = Color.White
            txte_z1_l_2.BackColor = Color.White
            txte_z1_l_3.BackColor = Color.White
            txte_z1_l_4.BackColor = Color.White
            txte_z1_l_5.BackColor = Color.White
            txte_z1_l_6.BackColor = Color.White
            txte_z1_l_7.BackColor = Color.White
            txte_z1_l_8.BackColor = Color.White
            txte_z1_l_9.BackColor = Color.White
            txte_z2_h_0.BackColor = Color.White
            txte_z2_h_1.BackColor = Color.White
            txte_z2_h_2.BackColor = Color.White
            txte_z2_h_3.BackColor = Color.White
            txte_z2_h_4.BackColor = Color.White
            txte_z2_h_5.BackColor = Color.White
            txte_z2_h_6.BackColor = Color.White
            txte_z2_h_7.BackColor = Color.White
            txte_z2_h_8.BackColor = Color.White
            txte_z2_h_9.BackColor = Color.White
            txte_z2_l_0.BackColor = Color.White
            txte_z2_l_1.BackColor = Color.White
            txte_z2_l_2.BackColor = Color.White
            txte_z2_l_3.BackColor = Color.White
            txte_z2_l_4.BackColor = Color.White
            txte_z2_l_5.BackColor = Color.White
            txte_z2_l_6.BackColor = Color.White
            txte_z2_l_7.BackColor = Color.White
            txte_z2_l_8.BackColor = Color.White
            txte_z2_l_9.BackColor = Color.White
            txte_z3_h_0.BackColor = Color.White
            txte_z3_h_1.BackColor = Color.White
            txte_z3_h_2.BackColor = Color.White
            txte_z3_h_3.BackColor = Color.White
            txte_z3_h_4.BackColor = Color.White
            txte_z3_h_5.BackColor = Color.White
            txte_z3_h_6.BackColor = Color.White
            txte_z3_h_7.BackColor = Color.White
            txte_z3_h_8.BackColor = Color.White
            txte_z3_h_9.BackColor = Color.White
            txte_z3_l_0.BackColor = Color.White
            txte_z3_l_1.BackColor = Color.White
            txte_z3_l_2.BackColor = Color.White
            txte_z3_l_3.BackColor = Color.White
            txte_z3_l_4.BackColor = Color.White
            txte_z3_l_5.BackColor = Color.White
            txte_z3_l_6.BackColor = Color.White
            txte_z3_l_7.BackColor = Color.White
            txte_z3_l_8.BackColor = Color.White
            txte_z3_l_9.BackColor = Color.White
            txte_z4_h_0.BackColor = Color.White
            txte_z4_h_1.BackColor = Color.White
            txte_z4_h_2.BackColor = Color.White
            txte_z4_h_3.BackColor = Color.White
            txte_z4_h_4.BackColor = Color.White
            txte_z4_h_5.BackColor = Color.White
            txte_z4_h_6.BackColor = Color.White
            txte_z4_h_7.BackColor = Color.White
            txte_z4_h_8.BackColor = Color.White
            txte_z4_h_9.BackColor = Color.White
            txte_z4_l_0.BackColor = Color.White
            txte_z4_l_1.BackColor = Color.White
            txte_z4_l_2.BackColor = Color.White
            txte_z4_l_3.BackColor = Color.White
            txte_z4_l_4.BackColor = Color.White
            txte_z4_l_5.BackColor = Color.White
            txte_z4_l_6.BackColor = Color.White
            txte_z4_l_7.BackColor = Color.White
            txte_z4_l_8.BackColor = Color.White
            txte_z4_l_9.BackColor = Color.White
            txte_z5_h_0.BackColor = Color.White
            txte_z5_h_1.BackColor = Color.White
            txte_z5_h_2.BackColor = Color.White
            txte_z5_h_3.BackColor = Color.White
            txte_z5_h_4.BackColor = Color.White
            txte_z5_h_5.BackColor = Color.White
            txte_z5_h_6.BackColor = Color.White
            txte_z5_h_7.BackColor = Color.White
            txte_z5_h_8.BackColor = Color.White
            txte_z5_h_9.BackColor = Color.White
            txte_z5_l_0.BackColor = Color.White
            txte_z5_l_1.BackColor = Color.White
            txte_z5_l_2.BackColor = Color.White
            txte_z5_l_3.BackColor = Color.White
            txte_z5_l_4.BackColor = Color.White
            txte_z5_l_5.BackColor = Color.White
            txte_z5_l_6.BackColor = Color.White
            txte_z5_l_7.BackColor = Color.White
            txte_z5_l_8.BackColor = Color.White
            txte_z5_l_9.BackColor = Color.White
            ' The combo box is reset last, together with the text boxes, so any colour it carries
            ' is cleared by the same call.
            cbe_TonMode.BackColor = Color.White
        Catch ex As Exception
            'error message
            MsgBox(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Keypad"
    ' numpad
    Private Sub txtJobNumber_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtJobNumber.MouseDown
        ' Software_Keypad is read on every mouse press, so switching it at runtime takes effect on
        ' the next click without re-wiring handlers.
        If Software_Keypad = True Then
            ' NumPad is used here for the numeric job number, while the name and description
            ' handlers below use AlphaPad.
            NumPad.Show()
            ' The Tag is written after Show on every press, so the shared pad instance is
            ' re-tagged each time whichever field was clicked last.
            NumPad.Tag = 233
            ' BringToFront raises the pad above this form even if it was already open behind it
            ' from an earlier press.
            NumPad.BringToFront()
        Else
            ' With the flag False the mouse press falls through to normal text box behaviour and
            ' no pad appears.
            Exit Sub
        End If
    End Sub
    'alpha pad
    Private Sub txtJobName_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtJobName.MouseDown
        ' This handler follows the same pattern as the job number handler but targets the shared
        ' AlphaPad form.
        If Software_Keypad = True Then
            AlphaPad.Show()
            ' The value 26 distinguishes the name field from the description field, which uses 27
            ' on the same AlphaPad instance.
            AlphaPad.Tag = 26
            AlphaPad.BringToFront()
        Else
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' The description field reuses the AlphaPad instance, so opening it while the pad is up for
    ''' the name field re-tags that same form.
    ''' </summary>
    Private Sub txtJobDescription_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles txtJobDescription.MouseDown
        ' The same Software_Keypad check applies, so all three fields switch between pad and
        ' keyboard entry together.
        If Software_Keypad = True Then
            AlphaPad.Show()
            ' This overwrites any Tag left from the name field, so only the most recently clicked
            ' field's value stays on the pad.
            AlphaPad.Tag = 27
            AlphaPad.BringToFront()
        Else
            Exit Sub
        End If
    End Sub
#End Region

End Class
