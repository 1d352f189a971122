''' <summary>
''' On-screen keyboard for every text field of the program. Me.Tag is the code of the field being
''' edited; Enter hands the text to Main.Alphapad_Update, which closes the keyboard when the entry is
''' accepted and leaves it open after a wrong password or an invalid name.
''' </summary>
Public Class AlphaPad
    Private bCaps As Boolean = False

    Private Sub AlphaPad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Captions of the current language (Load_Language)...
        btnBackspace.Text = Alpha_btn_Backspace
        btnEnter.Text = Alpha_btn_Enter
        btnClr.Text = Alpha_btn_Clr
        btnCaps.Text = Alpha_btn_CAP
        btnSpace.Text = Alpha_btn_Space
        'Scale the keyboard to the width of the main window and with its height factor (Main.Resize_Screen)...
        xResize_Keypad = (Main.Width - (Me.Width - Me.ClientSize.Width)) / Orig_Alphapad_Size_X
        yResize_Keypad = yResize
        If xResize_Keypad = 0 Then xResize_Keypad = 1
        If yResize_Keypad = 0 Then yResize_Keypad = 1
        Me.ClientSize = New Size(CInt(Orig_Alphapad_Size_X * xResize_Keypad), CInt(Orig_Alphapad_Size_Y * yResize_Keypad))
        For Each c As Control In Me.Controls
            Main.Resize_Keypad_Controls(c)
        Next
        Me.CenterToScreen()
    End Sub
    ''' <summary>
    ''' Letter, digit and punctuation keys share this handler; the key's caption is what is typed, so
    ''' the letters follow Caps. Selected text is cleared first, so the first key pressed replaces a
    ''' highlighted value instead of adding to it.
    ''' </summary>
    Private Sub btnKey_Click(sender As Object, e As EventArgs) Handles btn0.Click, btn1.Click, btn2.Click, btn3.Click, btn4.Click, btn5.Click, btn6.Click, btn7.Click, btn8.Click, btn9.Click, btnA.Click, btnB.Click, _
            btnC.Click, btnD.Click, btnE.Click, btnF.Click, btnG.Click, btnH.Click, btnI.Click, btnJ.Click, btnK.Click, btnL.Click, btnM.Click, btnN.Click, _
            btnO.Click, btnP.Click, btnQ.Click, btnR.Click, btnS.Click, btnT.Click, btnU.Click, btnV.Click, btnW.Click, btnX.Click, btnY.Click, btnZ.Click, _
            btnDash.Click, btnBackslash.Click, btnColon.Click, btnUnderscore.Click, btnComma.Click, btnDot.Click, btnSlash.Click
        If Me.txtEntry.SelectedText.Length > 0 Then Me.txtEntry.Clear()
        Me.txtEntry.AppendText(CType(sender, Button).Text)
    End Sub
    Private Sub btnSpace_Click(sender As Object, e As EventArgs) Handles btnSpace.Click
        If Me.txtEntry.SelectedText.Length > 0 Then Me.txtEntry.Clear()
        Me.txtEntry.AppendText(" ")
    End Sub
    Private Sub btnBackspace_Click(sender As Object, e As EventArgs) Handles btnBackspace.Click
        If Me.txtEntry.SelectedText.Length > 0 Then
            Me.txtEntry.Clear()
        ElseIf Me.txtEntry.Text.Length > 0 Then
            Me.txtEntry.Text = Microsoft.VisualBasic.Left(Me.txtEntry.Text, Me.txtEntry.Text.Length - 1)
        End If
    End Sub
    Private Sub btnClr_Click(sender As Object, e As EventArgs) Handles btnClr.Click
        Me.txtEntry.Clear()
    End Sub
    ''' <summary>
    ''' Toggles the letter keys between lower and upper case; the Caps key is shown orange while on.
    ''' </summary>
    Private Sub btnCaps_Click(sender As Object, e As EventArgs) Handles btnCaps.Click
        bCaps = Not bCaps
        For Each c As Control In Me.Controls
            If TypeOf c Is Button AndAlso c.Text.Length = 1 AndAlso Char.IsLetter(c.Text, 0) Then
                If bCaps Then c.Text = UCase(c.Text) Else c.Text = LCase(c.Text)
            End If
        Next
        If bCaps Then btnCaps.BackColor = Color.Orange Else btnCaps.BackColor = SystemColors.Control
    End Sub
    ''' <summary>
    ''' Lets the keyboard Enter key do the same as the Enter button.
    ''' </summary>
    Private Sub txtEntry_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtEntry.KeyPress
        If e.KeyChar = Chr(Keys.Return) Then
            e.Handled = True
            btnEnter.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' Tag is read here, not in Load, because callers set it after Show. The keyboard is not closed
    ''' here: Main.Alphapad_Update closes it once the entry is accepted.
    ''' </summary>
    Protected Overridable Sub btnEnter_Click(sender As Object, e As EventArgs) Handles btnEnter.Click
        Main.Alphapad_Update(CInt(Me.Tag), Me.txtEntry.Text)
    End Sub
End Class
