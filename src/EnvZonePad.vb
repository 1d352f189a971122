Public Class EnvZonePad
    Private Sub btn0_Click(sender As Object, e As EventArgs) Handles btn0.Click
        ' Any selection, however partial, clears the whole box rather than only the selected part.
        ' A preselected value is therefore replaced by the first digit pressed. Otherwise the
        ' digit is appended at the end, whatever the caret position.
        If Me.txtNumericEntry.SelectedText.Length > 0 Then Me.txtNumericEntry.Clear()
        Me.txtNumericEntry.AppendText("0")
    End Sub
    Private Sub btn1_Click(sender As Object, e As EventArgs) Handles btn1.Click
        If Me.txtNumericEntry.SelectedText.Length > 0 Then Me.txtNumericEntry.Clear()
        Me.txtNumericEntry.AppendText("1")
    End Sub
    Private Sub btn2_Click(sender As Object, e As EventArgs) Handles btn2.Click
        If Me.txtNumericEntry.SelectedText.Length > 0 Then Me.txtNumericEntry.Clear()
        Me.txtNumericEntry.AppendText("2")
    End Sub
    Private Sub btn3_Click(sender As Object, e As EventArgs) Handles btn3.Click
        If Me.txtNumericEntry.SelectedText.Length > 0 Then Me.txtNumericEntry.Clear()
        Me.txtNumericEntry.AppendText("3")
    End Sub
    Private Sub btn4_Click(sender As Object, e As EventArgs) Handles btn4.Click
        If Me.txtNumericEntry.SelectedText.Length > 0 Then Me.txtNumericEntry.Clear()
        Me.txtNumericEntry.AppendText("4")
    End Sub
    Private Sub btn5_Click(sender As Object, e As EventArgs) Handles btn5.Click
        If Me.txtNumericEntry.SelectedText.Length > 0 Then Me.txtNumericEntry.Clear()
        Me.txtNumericEntry.AppendText("5")
    End Sub
    Private Sub btn6_Click(sender As Object, e As EventArgs) Handles btn6.Click
        If Me.txtNumericEntry.SelectedText.Length > 0 Then Me.txtNumericEntry.Clear()
        Me.txtNumericEntry.AppendText("6")
    End Sub
    Private Sub btn7_Click(sender As Object, e As EventArgs) Handles btn7.Click
        If Me.txtNumericEntry.SelectedText.Length > 0 Then Me.txtNumericEntry.Clear()
        Me.txtNumericEntry.AppendText("7")
    End Sub
    Private Sub btn8_Click(sender As Object, e As EventArgs) Handles btn8.Click
        If Me.txtNumericEntry.SelectedText.Length > 0 Then Me.txtNumericEntry.Clear()
        Me.txtNumericEntry.AppendText("8")
    End Sub
    Private Sub btn9_Click(sender As Object, e As EventArgs) Handles btn9.Click
        If Me.txtNumericEntry.SelectedText.Length > 0 Then Me.txtNumericEntry.Clear()
        Me.txtNumericEntry.AppendText("9")
    End Sub
    Private Sub btnClr_Click(sender As Object, e As EventArgs) Handles btnClr.Click
        Me.txtNumericEntry.Clear()
    End Sub
    Private Sub btnEsc_Click(sender As Object, e As EventArgs) Handles btnEsc.Click
        ' Closes without calling Main.EnvPerPAd_Update, so the typed entry is discarded and
        ' nothing is sent.
        Me.Close()
    End Sub
    Private Sub btnEnter_Click(sender As Object, e As EventArgs) Handles btnEnter.Click

        'Verify data is within avaliable control ranges(0-359)...
        If Val(Me.txtNumericEntry.Text) < 0 Or Val(Me.txtNumericEntry.Text) > 359 Then
            ' Val of an empty box is 0, so an empty entry passes this check. TrapKey rejects '-',
            ' so a value above 359, such as "400", is what normally reaches here. Exit Sub keeps
            ' the pad open so the entry can be corrected.
            MessageBox.Show("Invalid Zone Position Entry.  Your Entry Must Be Between '0' and '359'",
                            "Invalid Zone Entry",
                            MessageBoxButtons.OK,
                            MessageBoxIcon.Error)
            Exit Sub
        End If

        'Ensure that the current zone is not set less than the previous zone(Prevent Cross Over Condition)...
        Select Case Me.Tag
            ' Tag selects which zone the pad edits. A Tag outside 1 to 4 falls through with no
            ' lower bound applied.
            Case 1 'VPOS Zone...
                If Val(Me.txtNumericEntry.Text) < 35 Then
                    ' The integer 35 becomes the text "35". Zone 1 is floored at a fixed 35 rather
                    ' than at a previous zone's stop.
                    Me.txtNumericEntry.Text = 35
                End If
            Case 2 'Zone 2...
                ' Each later zone is floored at the stored stop of the zone before it. For
                ' example, Tag 2 with entry "10" and iZoneStop(1) = 90 becomes "90", which keeps
                ' the zones from crossing.
                If Val(Me.txtNumericEntry.Text) < iZoneStop(1) Then
                    Me.txtNumericEntry.Text = iZoneStop(1).ToString
                End If
            Case 3 'Zone 3...
                If Val(Me.txtNumericEntry.Text) < iZoneStop(2) Then
                    Me.txtNumericEntry.Text = iZoneStop(2).ToString
                End If
            Case 4 'Zone 4...
                If Val(Me.txtNumericEntry.Text) < iZoneStop(3) Then
                    Me.txtNumericEntry.Text = iZoneStop(3).ToString
                End If
        End Select

        'Send entry for processing...
        Main.EnvPerPAd_Update(Me.Tag, Me.txtNumericEntry.Text)

        ' Reached only after the clamped text and the zone number from Tag have been passed to
        ' Main.EnvPerPAd_Update.
        Me.Close()

    End Sub
    ''' <summary>
    ''' Returns True to block a key, and the result is fed straight into e.Handled. KCode arrives as
    ''' the Asc code converted to text and is compared numerically. So '5' (53) and Backspace (8)
    ''' pass, while '.' (46), '-' and Enter (13) are kept out of the text.
    ''' </summary>
    Private Function TrapKey(KCode As String) As Boolean

        'Digit Keys = 48 Through 57...
        'Backspace Key = 8...
        'Period Key = 46 (Blocked)...
        'ENTER Key = 13...
        'Block The Rest...

        'Test For Numeric Keys And Allowed Control Keys(Including Backspace)...
        If KCode >= 48 And KCode <= 57 Or KCode = 8 Then
            'Allow Numeric Entry And Backspace(ASCII)...
            Return False
        Else
            'Block the rest...
            Return True
        End If
    End Function
    Private Sub TextBox_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumericEntry.KeyPress

        ' Blocked characters never reach the box, so it can hold only digits typed from the
        ' keyboard.
        e.Handled = TrapKey(Asc(e.KeyChar))

    End Sub
    ''' <summary>
    ''' A second handler on the same KeyPress event. It still sees Enter after TrapKey marks it
    ''' handled, which gives the keyboard the same validate, clamp and send path as btnEnter.
    ''' </summary>
    Private Sub txtNumericEntry_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtNumericEntry.KeyPress

        If e.KeyChar = Chr(Keys.Return) Then

            'Verify data is within avaliable control ranges(0-359)...
            If Val(Me.txtNumericEntry.Text) < 0 Or Val(Me.txtNumericEntry.Text) > 359 Then
                MessageBox.Show("Invalid Zone Position Entry.  Your Entry Must Be Between '0' and '359'",
                                "Invalid Zone Entry",
                                MessageBoxButtons.OK,
                                MessageBoxIcon.Error)
                Exit Sub
            End If

            'Ensure that the current zone is not set less than the previous zone(Prevent Cross Over Condition)...
            Select Case Me.Tag
                Case 1 'VPOS Zone...
                    If Val(Me.txtNumericEntry.Text) < 35 Then
                        Me.txtNumericEntry.Text = 35
                    End If
                Case 2 'Zone 2...
                    ' btnEnter takes the floor from iZoneStop, but this path takes it from the
                    ' previous zone's stop text on Setpoints. That text is copied into the box
                    ' unchanged.
                    If Val(Me.txtNumericEntry.Text) < Val(Setpoints.txtStopDeg_Zone1.Text) Then
                        Me.txtNumericEntry.Text = Setpoints.txtStopDeg_Zone1.Text
                    End If
                Case 3 'Zone 3...
                    If Val(Me.txtNumericEntry.Text) < Val(Setpoints.txtStopDeg_Zone2.Text) Then
                        Me.txtNumericEntry.Text = Setpoints.txtStopDeg_Zone2.Text
                    End If
                Case 4 'Zone 4...
                    If Val(Me.txtNumericEntry.Text) < Val(Setpoints.txtStopDeg_Zone3.Text) Then
                        Me.txtNumericEntry.Text = Setpoints.txtStopDeg_Zone3.Text
                    End If
            End Select

            'Send entry for processing...
            Main.EnvPerPAd_Update(Me.Tag, Me.txtNumericEntry.Text)

            ' Closes only after the entry has been sent; an out-of-range entry returns earlier and
            ' leaves the pad open.
            Me.Close()

        End If
    End Sub
End Class
