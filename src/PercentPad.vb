Public Class PercentPad

    ''' <summary>
    ''' Close is called as well as the button's Cancel result, since that result alone only closes
    ''' the pad when it is shown as a dialog.
    ''' </summary>
    Private Sub btnEsc_Click(sender As System.Object, e As System.EventArgs) Handles btnEsc.Click
        '**************************************************************************************************************
        '*   CLOSE KEYPAD ON ESCAPE BUTTON CLICK
        '**************************************************************************************************************
        Close()
    End Sub

    ''' <summary>
    ''' Highlighted text means the current value should be replaced, so it is cleared first.
    ''' AppendText always adds at the end, not at the caret.
    ''' </summary>
    Private Sub btn0_Click(sender As System.Object, e As System.EventArgs) Handles btn0.Click
        '**************************************************************************************************************
        '*   SET VALUE ON PERCENT PAD BUTTON CLICK
        '**************************************************************************************************************
        If txtPercentEntry.SelectedText.Length > 0 Then txtPercentEntry.Clear() 'Clear The Contents Verify As Highlighting
        txtPercentEntry.AppendText("0")

    End Sub

    Private Sub btn1_Click(sender As System.Object, e As System.EventArgs) Handles btn1.Click
        '**************************************************************************************************************
        '*   SET VALUE ON PERCENT PAD BUTTON CLICK
        '**************************************************************************************************************
        If txtPercentEntry.SelectedText.Length > 0 Then txtPercentEntry.Clear() 'Clear The Contents Verify As Highlighting
        txtPercentEntry.AppendText("1")

    End Sub

    Private Sub btn2_Click(sender As System.Object, e As System.EventArgs) Handles btn2.Click
        '**************************************************************************************************************
        '*   SET VALUE ON PERCENT PAD BUTTON CLICK
        '**************************************************************************************************************
        If txtPercentEntry.SelectedText.Length > 0 Then txtPercentEntry.Clear() 'Clear The Contents Verify As Highlighting
        txtPercentEntry.AppendText("2")

    End Sub

    Private Sub btn3_Click(sender As System.Object, e As System.EventArgs) Handles btn3.Click
        '**************************************************************************************************************
        '*   SET VALUE ON PERCENT PAD BUTTON CLICK
        '**************************************************************************************************************
        If txtPercentEntry.SelectedText.Length > 0 Then txtPercentEntry.Clear() 'Clear The Contents Verify As Highlighting
        txtPercentEntry.AppendText("3")

    End Sub

    Private Sub btn4_Click(sender As System.Object, e As System.EventArgs) Handles btn4.Click
        '**************************************************************************************************************
        '*   SET VALUE ON PERCENT PAD BUTTON CLICK
        '**************************************************************************************************************
        If txtPercentEntry.SelectedText.Length > 0 Then txtPercentEntry.Clear() 'Clear The Contents Verify As Highlighting
        txtPercentEntry.AppendText("4")

    End Sub

    Private Sub btn5_Click(sender As System.Object, e As System.EventArgs) Handles btn5.Click
        '**************************************************************************************************************
        '*   SET VALUE ON PERCENT PAD BUTTON CLICK
        '**************************************************************************************************************
        If txtPercentEntry.SelectedText.Length > 0 Then txtPercentEntry.Clear() 'Clear The Contents Verify As Highlighting
        txtPercentEntry.AppendText("5")

    End Sub

    Private Sub btn6_Click(sender As System.Object, e As System.EventArgs) Handles btn6.Click
        '**************************************************************************************************************
        '*   SET VALUE ON PERCENT PAD BUTTON CLICK
        '**************************************************************************************************************
        If txtPercentEntry.SelectedText.Length > 0 Then txtPercentEntry.Clear() 'Clear The Contents Verify As Highlighting
        txtPercentEntry.AppendText("6")

    End Sub

    Private Sub btn7_Click(sender As System.Object, e As System.EventArgs) Handles btn7.Click
        '**************************************************************************************************************
        '*   SET VALUE ON PERCENT PAD BUTTON CLICK
        '**************************************************************************************************************
        If txtPercentEntry.SelectedText.Length > 0 Then txtPercentEntry.Clear() 'Clear The Contents Verify As Highlighting
        txtPercentEntry.AppendText("7")

    End Sub

    Private Sub btn8_Click(sender As System.Object, e As System.EventArgs) Handles btn8.Click
        '**************************************************************************************************************
        '*   SET VALUE ON PERCENT PAD BUTTON CLICK
        '**************************************************************************************************************
        If txtPercentEntry.SelectedText.Length > 0 Then txtPercentEntry.Clear() 'Clear The Contents Verify As Highlighting
        txtPercentEntry.AppendText("8")

    End Sub

    Private Sub btn9_Click(sender As System.Object, e As System.EventArgs) Handles btn9.Click
        '**************************************************************************************************************
        '*   SET VALUE ON PERCENT PAD BUTTON CLICK
        '**************************************************************************************************************
        If txtPercentEntry.SelectedText.Length > 0 Then txtPercentEntry.Clear() 'Clear The Contents Verify As Highlighting
        txtPercentEntry.AppendText("9")

    End Sub

    Private Sub btnClr_Click(sender As System.Object, e As System.EventArgs) Handles btnClr.Click
        '**************************************************************************************************************
        '*   CLEAR VALUE ON PERCENT PAD BUTTON CLICK
        '**************************************************************************************************************
        If txtPercentEntry.SelectedText.Length > 0 Then txtPercentEntry.Clear() 'Clear The Contents Verify As Highlighting
        txtPercentEntry.Clear()

    End Sub

    ''' <summary>
    ''' Val reads leading digits and stops, so "5." gives 5 and empty text gives 0. An empty entry
    ''' would therefore pass the range check alone, so the text must also parse as one number.
    ''' The text itself, not the number, is what gets sent on.
    ''' </summary>
    Private Sub btnEnter_Click(sender As System.Object, e As System.EventArgs) Handles btnEnter.Click
        '**************************************************************************************************************
        '*   RETRIEVE VALUE FROM PERCENT PAD ON ENTER BUTTON CLICK AND CLOSE KEYPAD
        '**************************************************************************************************************
        Dim pctValue As Double
        If Not Double.TryParse(txtPercentEntry.Text, System.Globalization.NumberStyles.AllowDecimalPoint, System.Globalization.CultureInfo.InvariantCulture, pctValue) Or Val(txtPercentEntry.Text) < 0 Or Val(txtPercentEntry.Text) > 99 Then
            ' The pad stays open after this message so the entry can be corrected.
            MessageBox.Show("Invalid Percentage Entry.  Value Must Be Greater Than Or Equal To '0' And Less Than '100'", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Else
            ' Tag is whatever the caller set before showing the pad. It goes back with the text so
            ' the main screen can tell which value was asked for. The update runs before Close so
            ' both are read while the form is still open.
            Main.Percentpad_Update(Me.Tag, txtPercentEntry.Text)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Returns True for keys to be swallowed and False for keys let through: digits 0-9, backspace
    ''' and the period. KCode holds the character code as text, so each comparison turns it back
    ''' into a number; for example, "53" for the 5 key compares as 53 and passes.
    ''' </summary>
    Private Function TrapKey(ByVal KCode As String) As Boolean
        '**************************************************************************************************************
        '*   TRAP KEY BUTTON ON PERCENT KEYPAD
        '**************************************************************************************************************
        'If Keycode 46=Period(.) & 48 - 57 =0123456789 & 8=backspace
        '**** Note:  Additions of decimal point are used to prevent errors when user prematurly hits enter button
        If KCode >= 48 And KCode <= 57 Or KCode = 8 Or KCode = 46 Then
            Return False
        Else
            ' Enter (code 13) also lands here, so its KeyPress is marked handled. The other
            ' KeyPress handler still reads KeyChar and acts on it.
            Return True
        End If
    End Function

    ''' <summary>
    ''' This handler and txtPercentEntry_KeyPress are both wired to the same event. Setting Handled
    ''' here does not stop the other one from running.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPercentEntry.KeyPress
        '**************************************************************************************************************
        '*   TRAP KEY PRESS
        '*  Don't allow them to print anything other than Numeric
        '**************************************************************************************************************
        e.Handled = TrapKey(Asc(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Lets the keyboard Enter key commit the value the same way the ENTER button does.
    ''' </summary>
    Private Sub txtPercentEntry_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtPercentEntry.KeyPress
        '**************************************************************************************************************
        '*   RETRIEVE VALUE ON ENTER KEY AND VERIFY VALUE iS BETWEEN 0-99
        '**************************************************************************************************************
        If e.KeyChar = ControlChars.Cr Then
            ' Same range rule as the ENTER button; keep the two in step.
            Dim pctValue As Double
            If Not Double.TryParse(txtPercentEntry.Text, System.Globalization.NumberStyles.AllowDecimalPoint, System.Globalization.CultureInfo.InvariantCulture, pctValue) Or Val(txtPercentEntry.Text) < 0 Or Val(txtPercentEntry.Text) > 99 Then
                MessageBox.Show("Invalid Percentage Entry.  Value Must Be Greater Than Or Equal To '0' And Less Than '100'", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                Main.Percentpad_Update(Me.Tag, txtPercentEntry.Text)
                Me.Close()
            End If
        End If
    End Sub
End Class
