' Handles clicks on the alarm buttons of the Configure form. Each handler flips one Boolean cell
' of the shared three-index array Alarm_Status and repaints its own button to match the new value.
' There are two kinds of button. The Stop buttons show yellow with Alarm_btn_Top while their cell
' is True, and red with Alarm_btn_Immediate while it is False. The Byp buttons show lime with
' Alarm_btn_Active for True, and red with Alarm_btn_Bypassed for False. Every handler ends by
' calling Configure_Apply_Or_Cancel, after both the cell and the button already carry the new
' state.
Partial Public Class Configure
    Inherits Form

    ''' <summary>
    ''' Toggles cell (5, 1, 9). Every handler below has this same shape, with only the control and
    ''' the three indices changed, so a new button needs its own copy pointing at its own cell.
    ''' </summary>
    Private Sub btnHighS_Stop_CH59_Click(sender As Object, e As EventArgs) Handles btnHighS_Stop_CH59.Click
        ' The branch is chosen from the value before the click. True here means the new value will
        ' be False, which is why the red look is painted in this branch and not the yellow one.
        If Alarm_Status(5, 1, 9) Then
            btnHighS_Stop_CH59.BackColor = Color.Red
            btnHighS_Stop_CH59.Text = Alarm_btn_Immediate
            ' The button is repainted from the old value rather than by reading its current colour
            ' or text. Its look therefore stays correct only if it already matched this cell
            ' before the first click.
            Alarm_Status(5, 1, 9) = False
        Else
            btnHighS_Stop_CH59.BackColor = Color.Yellow
            btnHighS_Stop_CH59.Text = Alarm_btn_Top
            ' From False the cell becomes True, and the button gets the yellow Alarm_btn_Top look
            ' that goes with True.
            Alarm_Status(5, 1, 9) = True
        End If
        ' Runs on both branches, once per click and with no condition, after the cell and the
        ' button have both been updated.
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' LowS_Stop toggles cell (0, 1, 1). Its CH59 twin below uses (5, 1, 1), so the pair differs
    ''' only in the first index.
    ''' </summary>
    Private Sub btnLowS_Stop_Click(sender As Object, e As EventArgs) Handles btnLowS_Stop.Click
        ' Example: if the cell is True on entry, one click leaves it False with a red button
        ' showing Alarm_btn_Immediate. A second click returns it to True, yellow, Alarm_btn_Top.
        If Alarm_Status(0, 1, 1) Then
            btnLowS_Stop.BackColor = Color.Red
            btnLowS_Stop.Text = Alarm_btn_Immediate
            Alarm_Status(0, 1, 1) = False
        Else
            btnLowS_Stop.BackColor = Color.Yellow
            btnLowS_Stop.Text = Alarm_btn_Top
            ' Writing the cell last within the branch does not affect the outcome, because nothing
            ' between the repaint and this assignment reads the cell.
            Alarm_Status(0, 1, 1) = True
        End If
        ' Reached after either branch, so the call always sees the toggled value of (0, 1, 1).
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' The CH59 variant of LowS_Stop works on first index 5 instead of 0. Across the Stop pairs in
    ''' this file, the plain button always uses first index 0 and the CH59 button always uses 5.
    ''' </summary>
    Private Sub btnLowS_Stop_CH59_Click(sender As Object, e As EventArgs) Handles btnLowS_Stop_CH59.Click
        ' True on entry leads to False on exit, so two clicks restore both the cell and the button
        ' to where they started.
        If Alarm_Status(5, 1, 1) Then
            btnLowS_Stop_CH59.BackColor = Color.Red
            btnLowS_Stop_CH59.Text = Alarm_btn_Immediate
            Alarm_Status(5, 1, 1) = False
        Else
            btnLowS_Stop_CH59.BackColor = Color.Yellow
            btnLowS_Stop_CH59.Text = Alarm_btn_Top
            Alarm_Status(5, 1, 1) = True
        End If

        ' Called after the blank line just as in the other handlers, so each click produces
        ' exactly one call.
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Reverse_Stop toggles (0, 0, 1). Among the Stop cells here, second index 0 appears only for
    ''' the Reverse pair, while the LowS and HighS pairs use 1 and the Env pairs use 3.
    ''' </summary>
    Private Sub btnReverse_Stop_Click(sender As Object, e As EventArgs) Handles btnReverse_Stop.Click
        ' The same True-to-red, False-to-yellow mapping applies as in the speed stop buttons
        ' above.
        If Alarm_Status(0, 0, 1) Then
            btnReverse_Stop.BackColor = Color.Red
            btnReverse_Stop.Text = Alarm_btn_Immediate
            Alarm_Status(0, 0, 1) = False
        Else
            btnReverse_Stop.BackColor = Color.Yellow
            btnReverse_Stop.Text = Alarm_btn_Top
            Alarm_Status(0, 0, 1) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' The CH59 twin of Reverse_Stop uses cell (5, 0, 1). It shares its first two indices with
    ''' btnCap5_Byp's (5, 0, 8) and differs only in the third.
    ''' </summary>
    Private Sub btnReverse_Stop_CH59_Click(sender As Object, e As EventArgs) Handles btnReverse_Stop_CH59.Click
        ' Example: starting False, a click sets (5, 0, 1) to True and shows yellow with
        ' Alarm_btn_Top.
        If Alarm_Status(5, 0, 1) Then
            btnReverse_Stop_CH59.BackColor = Color.Red
            btnReverse_Stop_CH59.Text = Alarm_btn_Immediate
            Alarm_Status(5, 0, 1) = False
        Else
            btnReverse_Stop_CH59.BackColor = Color.Yellow
            btnReverse_Stop_CH59.Text = Alarm_btn_Top
            Alarm_Status(5, 0, 1) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' HighEnv_Stop toggles (0, 3, 9). Among the Stop buttons, the High ones use third index 9,
    ''' while the Low and Reverse ones use 1.
    ''' </summary>
    Private Sub btnHighEnv_Stop_Click(sender As Object, e As EventArgs) Handles btnHighEnv_Stop.Click
        ' A True cell turns into False with the Immediate look, and a False cell turns into True
        ' with the Top look.
        If Alarm_Status(0, 3, 9) Then
            btnHighEnv_Stop.BackColor = Color.Red
            btnHighEnv_Stop.Text = Alarm_btn_Immediate
            Alarm_Status(0, 3, 9) = False
        Else
            btnHighEnv_Stop.BackColor = Color.Yellow
            btnHighEnv_Stop.Text = Alarm_btn_Top
            Alarm_Status(0, 3, 9) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' The CH59 twin of HighEnv_Stop uses (5, 3, 9). It keeps the second and third indices of the
    ''' plain button and changes only the first.
    ''' </summary>
    Private Sub btnHighEnv_Stop_CH59_Click(sender As Object, e As EventArgs) Handles btnHighEnv_Stop_CH59.Click
        ' The button's text and colour come from the value read here before it is flipped, not
        ' from a separate lookup.
        If Alarm_Status(5, 3, 9) Then
            btnHighEnv_Stop_CH59.BackColor = Color.Red
            btnHighEnv_Stop_CH59.Text = Alarm_btn_Immediate
            Alarm_Status(5, 3, 9) = False
        Else
            btnHighEnv_Stop_CH59.BackColor = Color.Yellow
            btnHighEnv_Stop_CH59.Text = Alarm_btn_Top
            Alarm_Status(5, 3, 9) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' LowEnv_Stop toggles (0, 3, 1). It shares its first two indices with HighEnv_Stop and differs
    ''' only in the third, 1 against 9.
    ''' </summary>
    Private Sub btnLowEnv_Stop_Click(sender As Object, e As EventArgs) Handles btnLowEnv_Stop.Click
        ' Example: with (0, 3, 1) True, a click gives False, a red button and Alarm_btn_Immediate.
        ' The HighEnv cell (0, 3, 9) is left untouched.
        If Alarm_Status(0, 3, 1) Then
            btnLowEnv_Stop.BackColor = Color.Red
            btnLowEnv_Stop.Text = Alarm_btn_Immediate
            Alarm_Status(0, 3, 1) = False
        Else
            btnLowEnv_Stop.BackColor = Color.Yellow
            btnLowEnv_Stop.Text = Alarm_btn_Top
            Alarm_Status(0, 3, 1) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' The CH59 twin of LowEnv_Stop uses cell (5, 3, 1). It is the last of the nine Stop handlers
    ''' in this file.
    ''' </summary>
    Private Sub btnLowEnv_Stop_CH59_Click(sender As Object, e As EventArgs) Handles btnLowEnv_Stop_CH59.Click
        ' Same flip as the other Stop buttons. Only this one cell changes, so no other Stop or Byp
        ' button needs repainting.
        If Alarm_Status(5, 3, 1) Then
            btnLowEnv_Stop_CH59.BackColor = Color.Red
            btnLowEnv_Stop_CH59.Text = Alarm_btn_Immediate
            Alarm_Status(5, 3, 1) = False
        Else
            btnLowEnv_Stop_CH59.BackColor = Color.Yellow
            btnLowEnv_Stop_CH59.Text = Alarm_btn_Top
            Alarm_Status(5, 3, 1) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Starts the Byp handlers. The Cap buttons use second index 0 and third index 8, and the digit
    ''' in the button name is the first index, so btnCap0 through btnCap9 map to cells (0, 0, 8)
    ''' through (9, 0, 8).
    ''' </summary>
    Private Sub btnCap0_Byp_Click(sender As Object, e As EventArgs) Handles btnCap0_Byp.Click
        ' Example: if (0, 0, 8) is True, a click sets it to False and shows red with
        ' Alarm_btn_Bypassed. Clicking again gives True, lime, Alarm_btn_Active.
        If Alarm_Status(0, 0, 8) Then
            btnCap0_Byp.BackColor = Color.Red
            btnCap0_Byp.Text = Alarm_btn_Bypassed
            ' Byp cells use third index 0 or 8, while Stop cells use 1 or 9, so no Byp button here
            ' toggles the same cell as a Stop button.
            Alarm_Status(0, 0, 8) = False
        Else
            btnCap0_Byp.BackColor = Color.Lime
            btnCap0_Byp.Text = Alarm_btn_Active
            Alarm_Status(0, 0, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Cell (1, 0, 8). Identical to btnCap0 apart from the first index.
    ''' </summary>
    Private Sub btnCap1_Byp_Click(sender As Object, e As EventArgs) Handles btnCap1_Byp.Click
        If Alarm_Status(1, 0, 8) Then
            btnCap1_Byp.BackColor = Color.Red
            btnCap1_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(1, 0, 8) = False
        Else
            btnCap1_Byp.BackColor = Color.Lime
            btnCap1_Byp.Text = Alarm_btn_Active
            Alarm_Status(1, 0, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Cell (2, 0, 8). Only this one cell and this one button change.
    ''' </summary>
    Private Sub btnCap2_Byp_Click(sender As Object, e As EventArgs) Handles btnCap2_Byp.Click
        If Alarm_Status(2, 0, 8) Then
            btnCap2_Byp.BackColor = Color.Red
            btnCap2_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(2, 0, 8) = False
        Else
            btnCap2_Byp.BackColor = Color.Lime
            btnCap2_Byp.Text = Alarm_btn_Active
            Alarm_Status(2, 0, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Cell (3, 0, 8). Each Cap button owns a distinct first index, so two Cap buttons never flip
    ''' the same flag.
    ''' </summary>
    Private Sub btnCap3_Byp_Click(sender As Object, e As EventArgs) Handles btnCap3_Byp.Click
        If Alarm_Status(3, 0, 8) Then
            btnCap3_Byp.BackColor = Color.Red
            btnCap3_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(3, 0, 8) = False
        Else
            btnCap3_Byp.BackColor = Color.Lime
            btnCap3_Byp.Text = Alarm_btn_Active
            Alarm_Status(3, 0, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Cell (4, 0, 8). Red means the cell is now False and lime means it is now True.
    ''' </summary>
    Private Sub btnCap4_Byp_Click(sender As Object, e As EventArgs) Handles btnCap4_Byp.Click
        If Alarm_Status(4, 0, 8) Then
            btnCap4_Byp.BackColor = Color.Red
            btnCap4_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(4, 0, 8) = False
        Else
            btnCap4_Byp.BackColor = Color.Lime
            btnCap4_Byp.Text = Alarm_btn_Active
            Alarm_Status(4, 0, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Cell (5, 0, 8). It sits in the same row of first and second indices as Reverse_Stop_CH59's
    ''' (5, 0, 1), but in a different third-index slot.
    ''' </summary>
    Private Sub btnCap5_Byp_Click(sender As Object, e As EventArgs) Handles btnCap5_Byp.Click
        If Alarm_Status(5, 0, 8) Then
            btnCap5_Byp.BackColor = Color.Red
            btnCap5_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(5, 0, 8) = False
        Else
            btnCap5_Byp.BackColor = Color.Lime
            btnCap5_Byp.Text = Alarm_btn_Active
            Alarm_Status(5, 0, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnCap6_Byp_Click(sender As Object, e As EventArgs) Handles btnCap6_Byp.Click
        If Alarm_Status(6, 0, 8) Then
            btnCap6_Byp.BackColor = Color.Red
            btnCap6_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(6, 0, 8) = False
        Else
            btnCap6_Byp.BackColor = Color.Lime
            btnCap6_Byp.Text = Alarm_btn_Active
            Alarm_Status(6, 0, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Cell (7, 0, 8). The handler follows the same pattern as its neighbours.
    ''' </summary>
    Private Sub btnCap7_Byp_Click(sender As Object, e As EventArgs) Handles btnCap7_Byp.Click
        If Alarm_Status(7, 0, 8) Then
            btnCap7_Byp.BackColor = Color.Red
            btnCap7_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(7, 0, 8) = False
        Else
            btnCap7_Byp.BackColor = Color.Lime
            btnCap7_Byp.Text = Alarm_btn_Active
            Alarm_Status(7, 0, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnCap8_Byp_Click(sender As Object, e As EventArgs) Handles btnCap8_Byp.Click
        If Alarm_Status(8, 0, 8) Then
            btnCap8_Byp.BackColor = Color.Red
            btnCap8_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(8, 0, 8) = False
        Else
            btnCap8_Byp.BackColor = Color.Lime
            btnCap8_Byp.Text = Alarm_btn_Active
            Alarm_Status(8, 0, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Cell (9, 0, 8), the highest first index used by any button in this file.
    ''' </summary>
    Private Sub btnCap9_Byp_Click(sender As Object, e As EventArgs) Handles btnCap9_Byp.Click
        If Alarm_Status(9, 0, 8) Then
            btnCap9_Byp.BackColor = Color.Red
            btnCap9_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(9, 0, 8) = False
        Else
            btnCap9_Byp.BackColor = Color.Lime
            btnCap9_Byp.Text = Alarm_btn_Active
            Alarm_Status(9, 0, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' The CCM buttons use second index 2 and third index 8. They are the only buttons here with
    ''' second index 2, and the digit in the name again gives the first index, from (0, 2, 8) up to
    ''' (9, 2, 8).
    ''' </summary>
    Private Sub btnCCM0_Byp_Click(sender As Object, e As EventArgs) Handles btnCCM0_Byp.Click
        ' Example: a False cell becomes True, and the button turns lime with Alarm_btn_Active.
        If Alarm_Status(0, 2, 8) Then
            btnCCM0_Byp.BackColor = Color.Red
            btnCCM0_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(0, 2, 8) = False
        Else
            btnCCM0_Byp.BackColor = Color.Lime
            btnCCM0_Byp.Text = Alarm_btn_Active
            Alarm_Status(0, 2, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnCCM1_Byp_Click(sender As Object, e As EventArgs) Handles btnCCM1_Byp.Click
        If Alarm_Status(1, 2, 8) Then
            btnCCM1_Byp.BackColor = Color.Red
            btnCCM1_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(1, 2, 8) = False
        Else
            btnCCM1_Byp.BackColor = Color.Lime
            btnCCM1_Byp.Text = Alarm_btn_Active
            Alarm_Status(1, 2, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnCCM2_Byp_Click(sender As Object, e As EventArgs) Handles btnCCM2_Byp.Click
        If Alarm_Status(2, 2, 8) Then
            btnCCM2_Byp.BackColor = Color.Red
            btnCCM2_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(2, 2, 8) = False
        Else
            btnCCM2_Byp.BackColor = Color.Lime
            btnCCM2_Byp.Text = Alarm_btn_Active
            Alarm_Status(2, 2, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Cell (3, 2, 8). It differs from btnCap3_Byp's (3, 0, 8) only in the second index.
    ''' </summary>
    Private Sub btnCCM3_Byp_Click(sender As Object, e As EventArgs) Handles btnCCM3_Byp.Click
        If Alarm_Status(3, 2, 8) Then
            btnCCM3_Byp.BackColor = Color.Red
            btnCCM3_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(3, 2, 8) = False
        Else
            btnCCM3_Byp.BackColor = Color.Lime
            btnCCM3_Byp.Text = Alarm_btn_Active
            Alarm_Status(3, 2, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnCCM4_Byp_Click(sender As Object, e As EventArgs) Handles btnCCM4_Byp.Click
        If Alarm_Status(4, 2, 8) Then
            btnCCM4_Byp.BackColor = Color.Red
            btnCCM4_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(4, 2, 8) = False
        Else
            btnCCM4_Byp.BackColor = Color.Lime
            btnCCM4_Byp.Text = Alarm_btn_Active
            Alarm_Status(4, 2, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnCCM5_Byp_Click(sender As Object, e As EventArgs) Handles btnCCM5_Byp.Click
        If Alarm_Status(5, 2, 8) Then
            btnCCM5_Byp.BackColor = Color.Red
            btnCCM5_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(5, 2, 8) = False
        Else
            btnCCM5_Byp.BackColor = Color.Lime
            btnCCM5_Byp.Text = Alarm_btn_Active
            Alarm_Status(5, 2, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Cell (6, 2, 8). The same flip applies as in the other Byp buttons.
    ''' </summary>
    Private Sub btnCCM6_Byp_Click(sender As Object, e As EventArgs) Handles btnCCM6_Byp.Click
        If Alarm_Status(6, 2, 8) Then
            btnCCM6_Byp.BackColor = Color.Red
            btnCCM6_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(6, 2, 8) = False
        Else
            btnCCM6_Byp.BackColor = Color.Lime
            btnCCM6_Byp.Text = Alarm_btn_Active
            Alarm_Status(6, 2, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnCCM7_Byp_Click(sender As Object, e As EventArgs) Handles btnCCM7_Byp.Click
        If Alarm_Status(7, 2, 8) Then
            btnCCM7_Byp.BackColor = Color.Red
            btnCCM7_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(7, 2, 8) = False
        Else
            btnCCM7_Byp.BackColor = Color.Lime
            btnCCM7_Byp.Text = Alarm_btn_Active
            Alarm_Status(7, 2, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnCCM8_Byp_Click(sender As Object, e As EventArgs) Handles btnCCM8_Byp.Click
        If Alarm_Status(8, 2, 8) Then
            btnCCM8_Byp.BackColor = Color.Red
            btnCCM8_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(8, 2, 8) = False
        Else
            btnCCM8_Byp.BackColor = Color.Lime
            btnCCM8_Byp.Text = Alarm_btn_Active
            Alarm_Status(8, 2, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Cell (9, 2, 8) closes the CCM range.
    ''' </summary>
    Private Sub btnCCM9_Byp_Click(sender As Object, e As EventArgs) Handles btnCCM9_Byp.Click
        If Alarm_Status(9, 2, 8) Then
            btnCCM9_Byp.BackColor = Color.Red
            btnCCM9_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(9, 2, 8) = False
        Else
            btnCCM9_Byp.BackColor = Color.Lime
            btnCCM9_Byp.Text = Alarm_btn_Active
            Alarm_Status(9, 2, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' HighS Byp buttons use second index 1 and third index 8, covering (0, 1, 8) to (9, 1, 8).
    ''' </summary>
    Private Sub btnHighS0_Byp_Click(sender As Object, e As EventArgs) Handles btnHighS0_Byp.Click
        ' Example: True becomes False, and the button turns red with Alarm_btn_Bypassed.
        If Alarm_Status(0, 1, 8) Then
            btnHighS0_Byp.BackColor = Color.Red
            btnHighS0_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(0, 1, 8) = False
        Else
            btnHighS0_Byp.BackColor = Color.Lime
            btnHighS0_Byp.Text = Alarm_btn_Active
            Alarm_Status(0, 1, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnHighS1_Byp_Click(sender As Object, e As EventArgs) Handles btnHighS1_Byp.Click
        If Alarm_Status(1, 1, 8) Then
            btnHighS1_Byp.BackColor = Color.Red
            btnHighS1_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(1, 1, 8) = False
        Else
            btnHighS1_Byp.BackColor = Color.Lime
            btnHighS1_Byp.Text = Alarm_btn_Active
            Alarm_Status(1, 1, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnHighS2_Byp_Click(sender As Object, e As EventArgs) Handles btnHighS2_Byp.Click
        If Alarm_Status(2, 1, 8) Then
            btnHighS2_Byp.BackColor = Color.Red
            btnHighS2_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(2, 1, 8) = False
        Else
            btnHighS2_Byp.BackColor = Color.Lime
            btnHighS2_Byp.Text = Alarm_btn_Active
            Alarm_Status(2, 1, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnHighS3_Byp_Click(sender As Object, e As EventArgs) Handles btnHighS3_Byp.Click
        If Alarm_Status(3, 1, 8) Then
            btnHighS3_Byp.BackColor = Color.Red
            btnHighS3_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(3, 1, 8) = False
        Else
            btnHighS3_Byp.BackColor = Color.Lime
            btnHighS3_Byp.Text = Alarm_btn_Active
            Alarm_Status(3, 1, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnHighS4_Byp_Click(sender As Object, e As EventArgs) Handles btnHighS4_Byp.Click
        If Alarm_Status(4, 1, 8) Then
            btnHighS4_Byp.BackColor = Color.Red
            btnHighS4_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(4, 1, 8) = False
        Else
            btnHighS4_Byp.BackColor = Color.Lime
            btnHighS4_Byp.Text = Alarm_btn_Active
            Alarm_Status(4, 1, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Cell (5, 1, 8) lies next to btnHighS_Stop_CH59's (5, 1, 9), so shifting the third index here
    ''' by one would make the two buttons flip the same flag.
    ''' </summary>
    Private Sub btnHighS5_Byp_Click(sender As Object, e As EventArgs) Handles btnHighS5_Byp.Click
        If Alarm_Status(5, 1, 8) Then
            btnHighS5_Byp.BackColor = Color.Red
            btnHighS5_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(5, 1, 8) = False
        Else
            btnHighS5_Byp.BackColor = Color.Lime
            btnHighS5_Byp.Text = Alarm_btn_Active
            Alarm_Status(5, 1, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnHighS6_Byp_Click(sender As Object, e As EventArgs) Handles btnHighS6_Byp.Click
        If Alarm_Status(6, 1, 8) Then
            btnHighS6_Byp.BackColor = Color.Red
            btnHighS6_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(6, 1, 8) = False
        Else
            btnHighS6_Byp.BackColor = Color.Lime
            btnHighS6_Byp.Text = Alarm_btn_Active
            Alarm_Status(6, 1, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnHighS7_Byp_Click(sender As Object, e As EventArgs) Handles btnHighS7_Byp.Click
        If Alarm_Status(7, 1, 8) Then
            btnHighS7_Byp.BackColor = Color.Red
            btnHighS7_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(7, 1, 8) = False
        Else
            btnHighS7_Byp.BackColor = Color.Lime
            btnHighS7_Byp.Text = Alarm_btn_Active
            Alarm_Status(7, 1, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnHighS8_Byp_Click(sender As Object, e As EventArgs) Handles btnHighS8_Byp.Click
        If Alarm_Status(8, 1, 8) Then
            btnHighS8_Byp.BackColor = Color.Red
            btnHighS8_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(8, 1, 8) = False
        Else
            btnHighS8_Byp.BackColor = Color.Lime
            btnHighS8_Byp.Text = Alarm_btn_Active
            Alarm_Status(8, 1, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Cell (9, 1, 8) is the last HighS Byp cell.
    ''' </summary>
    Private Sub btnHighS9_Byp_Click(sender As Object, e As EventArgs) Handles btnHighS9_Byp.Click
        If Alarm_Status(9, 1, 8) Then
            btnHighS9_Byp.BackColor = Color.Red
            btnHighS9_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(9, 1, 8) = False
        Else
            btnHighS9_Byp.BackColor = Color.Lime
            btnHighS9_Byp.Text = Alarm_btn_Active
            Alarm_Status(9, 1, 8) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' LowS Byp buttons use third index 0, unlike the 8 used by the Cap, CCM and HighS Byp buttons.
    ''' Their cells run from (0, 1, 0) in steps of the first index.
    ''' </summary>
    Private Sub btnLowS0_Byp_Click(sender As Object, e As EventArgs) Handles btnLowS0_Byp.Click
        ' Example: with (0, 1, 0) True, a click gives False and the Bypassed look. The LowS_Stop
        ' cell (0, 1, 1) is not touched.
        If Alarm_Status(0, 1, 0) Then
            btnLowS0_Byp.BackColor = Color.Red
            btnLowS0_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(0, 1, 0) = False
        Else
            btnLowS0_Byp.BackColor = Color.Lime
            btnLowS0_Byp.Text = Alarm_btn_Active
            Alarm_Status(0, 1, 0) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnLowS1_Byp_Click(sender As Object, e As EventArgs) Handles btnLowS1_Byp.Click
        If Alarm_Status(1, 1, 0) Then
            btnLowS1_Byp.BackColor = Color.Red
            btnLowS1_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(1, 1, 0) = False
        Else
            btnLowS1_Byp.BackColor = Color.Lime
            btnLowS1_Byp.Text = Alarm_btn_Active
            Alarm_Status(1, 1, 0) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnLowS2_Byp_Click(sender As Object, e As EventArgs) Handles btnLowS2_Byp.Click
        If Alarm_Status(2, 1, 0) Then
            btnLowS2_Byp.BackColor = Color.Red
            btnLowS2_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(2, 1, 0) = False
        Else
            btnLowS2_Byp.BackColor = Color.Lime
            btnLowS2_Byp.Text = Alarm_btn_Active
            Alarm_Status(2, 1, 0) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Cell (3, 1, 0). It shares its first two indices with btnHighS3_Byp's (3, 1, 8).
    ''' </summary>
    Private Sub btnLowS3_Byp_Click(sender As Object, e As EventArgs) Handles btnLowS3_Byp.Click
        If Alarm_Status(3, 1, 0) Then
            btnLowS3_Byp.BackColor = Color.Red
            btnLowS3_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(3, 1, 0) = False
        Else
            btnLowS3_Byp.BackColor = Color.Lime
            btnLowS3_Byp.Text = Alarm_btn_Active
            Alarm_Status(3, 1, 0) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnLowS4_Byp_Click(sender As Object, e As EventArgs) Handles btnLowS4_Byp.Click
        If Alarm_Status(4, 1, 0) Then
            btnLowS4_Byp.BackColor = Color.Red
            btnLowS4_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(4, 1, 0) = False
        Else
            btnLowS4_Byp.BackColor = Color.Lime
            btnLowS4_Byp.Text = Alarm_btn_Active
            Alarm_Status(4, 1, 0) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Cell (5, 1, 0). The CH59 LowS stop button uses (5, 1, 1), a different cell.
    ''' </summary>
    Private Sub btnLowS5_Byp_Click(sender As Object, e As EventArgs) Handles btnLowS5_Byp.Click
        If Alarm_Status(5, 1, 0) Then
            btnLowS5_Byp.BackColor = Color.Red
            btnLowS5_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(5, 1, 0) = False
        Else
            btnLowS5_Byp.BackColor = Color.Lime
            btnLowS5_Byp.Text = Alarm_btn_Active
            Alarm_Status(5, 1, 0) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnLowS6_Byp_Click(sender As Object, e As EventArgs) Handles btnLowS6_Byp.Click
        If Alarm_Status(6, 1, 0) Then
            btnLowS6_Byp.BackColor = Color.Red
            btnLowS6_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(6, 1, 0) = False
        Else
            btnLowS6_Byp.BackColor = Color.Lime
            btnLowS6_Byp.Text = Alarm_btn_Active
            Alarm_Status(6, 1, 0) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Cell (7, 1, 0), the last handler in this file. It flips the flag, repaints the button and
    ''' makes the same closing call as all the others.
    ''' </summary>
    Private Sub btnLowS7_Byp_Click(sender As Object, e As EventArgs) Handles btnLowS7_Byp.Click
        If Alarm_Status(7, 1, 0) Then
            btnLowS7_Byp.BackColor = Color.Red
            btnLowS7_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(7, 1, 0) = False
        Else
            btnLowS7_Byp.BackColor = Color.Lime
            btnLowS7_Byp.Text = Alarm_btn_Active
            Alarm_Status(7, 1, 0) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
End Class
