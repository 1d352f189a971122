Partial Public Class Configure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits the turns ratio on Enter. Polling is paused from the first keystroke until the value
    ''' has been queued.
    ''' </summary>
    Private Sub txtTurnsRatio_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtTurnsRatio.KeyPress

        'Bypass polling while this is going on
        bBypass_Poll = True

        'Trap any unwanted key strokes
        e.Handled = TrapKey(Asc(e.KeyChar))
        ' Yellow marks an entry that has been typed but not yet committed with Enter. The box
        ' turns white only once the value is queued.
        txtTurnsRatio.BackColor = Color.Yellow

        'If the ENTER key is pressed then set value
        If Asc(e.KeyChar) = Keys.Enter Then

            'Trap any non numerical entries
            If Not IsNumeric(txtTurnsRatio.Text) Then
                MessageBox.Show("Turns Ratio Must Be A Value Between 0.01 And 999.99", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'See if they have entered a valid zero
            If Math.Round(Val(txtTurnsRatio.Text), 2) = 0 Or txtTurnsRatio.Text = vbNullString Then
                MessageBox.Show("Turns Ratio Cannot Be Zero or Nothing", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Trap any numbers of 1000.00 or more
            If Val(txtTurnsRatio.Text) >= 1000 Then
                MessageBox.Show("Turns Ratio Must Be Less Than 1000.00", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            'Calculate values for above
            Dim iValue As Double
            Dim vInteger As Double = 0
            Dim vDecimal As Double = 0
            Dim vInteger_Int As Integer = 0
            Dim vDecimal_Int As Integer = 0

            iValue = Val(txtTurnsRatio.Text)
            ' Fix drops the fraction toward zero. Values that reach here are non-zero and below
            ' 1000, so the shifted whole part is at most 999 << 8.
            vInteger = Fix(iValue)
            vInteger_Int = Int(vInteger)
            vDecimal = iValue - vInteger
            ' Only two decimal places survive. For 12.34, vDecimal is about 0.34, which is rounded
            ' and scaled to 34. Assigning the Double to an Integer rounds again, so a result such
            ' as 33.9999 still becomes 34.
            vDecimal_Int = Math.Round(vDecimal, 2) * 100

            ' Packs the ratio into one word, with the whole part in the upper bits and the
            ' hundredths in the low byte. For 12.34, 12 << 8 is 3072, and adding 34 gives 3106.
            Write_Map(4, 6) = (vInteger_Int << 8) + vDecimal_Int

            'Tell the main program to send this value
            Write_bits(81) = True

            txtTurnsRatio.BackColor = Color.White

            'Let the system continue to poll
            bBypass_Poll = False

            'Return Enter to blank
            e.Handled = True

            If Language = "English" Then
                Write_Monitor_Window("Turns ratio changed to " & Math.Round(iValue, 2).ToString & ":1")
                Write_Log("Turns ratio changed to " & Math.Round(iValue, 2).ToString & ":1")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Turns ratio changed to " & Math.Round(iValue, 2).ToString & ":1")
                Write_Log("Turns ratio changed to " & Math.Round(iValue, 2).ToString & ":1")
            Else
                Write_Monitor_Window("Turns ratio changed to " & Math.Round(iValue, 2).ToString & ":1")
                Write_Log("Turns ratio changed to " & Math.Round(iValue, 2).ToString & ":1")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Commits a total capacity on Enter, keeps it in the first entry and splits it across the
    ''' entries for channels 1 to 4.
    ''' </summary>
    Private Sub txtCap0_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCap0.KeyPress
        'Bypass polling while this is going on
        bBypass_Poll = True

        'Trap any unwanted key strokes
        e.Handled = TrapKey(Asc(e.KeyChar))
        txtCap0.BackColor = Color.Yellow

        'Value for divisor
        Dim divisor As Integer = 4

        'If the ENTER key is pressed then set value
        If Asc(e.KeyChar) = Keys.Enter Then
            ' Entering a total here overwrites the same five entries that txtCap1 to txtCap4 set
            ' one by one, so their individual values are replaced.
            Dim t(5) As Integer
            'Check to see if we are only monitoring 2 channels
            If map_MaxChan < 4 Then
                divisor = map_MaxChan
            End If
            'Set values
            t(0) = Val(txtCap0.Text)
            ' t(0) keeps the whole total, and t(1) to t(4) each get an equal share. Assigning the
            ' Double quotient to an Integer rounds it, so 10 divided by 4 gives 2.5, which is
            ' stored as 2.
            t(1) = Val(txtCap0.Text) / divisor
            t(2) = Val(txtCap0.Text) / divisor
            t(3) = Val(txtCap0.Text) / divisor
            t(4) = Val(txtCap0.Text) / divisor
            ' bRev2 picks between two layouts: entries 0 to 4 with 21, or entries 3 to 7 with 3.
            ' The single-channel handlers below follow the same mapping.
            If bRev2 Then
                Write_Map(0, 21) = t(0)
                Write_Map(1, 21) = t(1)
                Write_Map(2, 21) = t(2)
                Write_Map(3, 21) = t(3)
                Write_Map(4, 21) = t(4)
            Else
                Write_Map(3, 3) = t(0)
                Write_Map(4, 3) = t(1)
                Write_Map(5, 3) = t(2)
                Write_Map(6, 3) = t(3)
                Write_Map(7, 3) = t(4)
            End If
            'Tell the main program to send this value
            Write_bits(27) = True
            txtCap0.BackColor = Color.White

            'Let the system continue to poll
            bBypass_Poll = False

            'Return Enter to blank
            e.Handled = True

            Write_Monitor_Window(Software_Corner_Name(0) & " capacity changed to " & t(0).ToString)
            Write_Log(Software_Corner_Name(0) & " capacity changed to " & t(0).ToString)
            Write_Monitor_Window(Software_Corner_Name(1) & " capacity changed to " & t(1).ToString)
            Write_Log(Software_Corner_Name(1) & " capacity changed to " & t(1).ToString)
            Write_Monitor_Window(Software_Corner_Name(2) & " capacity changed to " & t(2).ToString)
            Write_Log(Software_Corner_Name(2) & " capacity changed to " & t(2).ToString)
            ' Channels 3 and 4 are logged only when the full divisor of 4 was used, but their map
            ' entries are written either way.
            If divisor = 4 Then
                Write_Monitor_Window(Software_Corner_Name(3) & " capacity changed to " & t(3).ToString)
                Write_Log(Software_Corner_Name(3) & " capacity changed to " & t(3).ToString)
                Write_Monitor_Window(Software_Corner_Name(4) & " capacity changed to " & t(4).ToString)
                Write_Log(Software_Corner_Name(4) & " capacity changed to " & t(4).ToString)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Commits one channel's capacity on Enter, and flag 28 queues only this value.
    ''' </summary>
    Private Sub txtCap1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCap1.KeyPress
        'Bypass polling while this is going on
        bBypass_Poll = True

        'Trap any unwanted key strokes
        e.Handled = TrapKey(Asc(e.KeyChar))
        txtCap1.BackColor = Color.Yellow

        'If the ENTER key is pressed then set value
        If Asc(e.KeyChar) = Keys.Enter Then
            If bRev2 Then
                Write_Map(1, 21) = Val(txtCap1.Text)
            Else
                Write_Map(4, 3) = Val(txtCap1.Text)
            End If
            'Tell the main program to send this value
            Write_bits(28) = True
            txtCap1.BackColor = Color.White

            'Let the system continue to poll
            bBypass_Poll = False

            'Return Enter to blank
            e.Handled = True

            ' The log shows the text as typed, while the map holds the Val result, which stops at
            ' the first non-numeric character.
            Write_Monitor_Window(Software_Corner_Name(1) & " capacity changed to " & txtCap1.Text)
            Write_Log(Software_Corner_Name(1) & " capacity changed to " & txtCap1.Text)
        End If
    End Sub

    Private Sub txtCap2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCap2.KeyPress
        'Bypass polling while this is going on
        bBypass_Poll = True

        'Trap any unwanted key strokes
        e.Handled = TrapKey(Asc(e.KeyChar))
        txtCap2.BackColor = Color.Yellow

        'If the ENTER key is pressed then set value
        If Asc(e.KeyChar) = Keys.Enter Then
            If bRev2 Then
                Write_Map(2, 21) = Val(txtCap2.Text)
            Else
                Write_Map(5, 3) = Val(txtCap2.Text)
            End If
            'Tell the main program to send this value
            Write_bits(29) = True
            txtCap2.BackColor = Color.White

            'Let the system continue to poll
            bBypass_Poll = False

            'Return Enter to blank
            e.Handled = True

            Write_Monitor_Window(Software_Corner_Name(2) & " capacity changed to " & txtCap2.Text)
            Write_Log(Software_Corner_Name(2) & " capacity changed to " & txtCap2.Text)
        End If
    End Sub

    Private Sub txtCap3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCap3.KeyPress
        'Bypass polling while this is going on
        bBypass_Poll = True

        'Trap any unwanted key strokes
        e.Handled = TrapKey(Asc(e.KeyChar))
        txtCap3.BackColor = Color.Yellow

        'If the ENTER key is pressed then set value
        If Asc(e.KeyChar) = Keys.Enter Then
            If bRev2 Then
                Write_Map(3, 21) = Val(txtCap3.Text)
            Else
                Write_Map(6, 3) = Val(txtCap3.Text)
            End If

            'Tell the main program to send this value
            Write_bits(30) = True
            txtCap3.BackColor = Color.White

            'Let the system continue to poll
            bBypass_Poll = False

            'Return Enter to blank
            e.Handled = True

            Write_Monitor_Window(Software_Corner_Name(3) & " capacity changed to " & txtCap3.Text)
            Write_Log(Software_Corner_Name(3) & " capacity changed to " & txtCap3.Text)
        End If
    End Sub

    Private Sub txtCap4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCap4.KeyPress
        'Bypass polling while this is going on
        bBypass_Poll = True

        'Trap any unwanted key strokes
        e.Handled = TrapKey(Asc(e.KeyChar))
        txtCap4.BackColor = Color.Yellow

        'If the ENTER key is pressed then set value
        If Asc(e.KeyChar) = Keys.Enter Then
            If bRev2 Then
                Write_Map(4, 21) = Val(txtCap4.Text)
            Else
                Write_Map(7, 3) = Val(txtCap4.Text)
            End If
            'Tell the main program to send this value
            Write_bits(31) = True
            txtCap4.BackColor = Color.White

            'Let the system continue to poll
            bBypass_Poll = False

            'Return Enter to blank
            e.Handled = True

            Write_Monitor_Window(Software_Corner_Name(4) & " capacity changed to " & txtCap4.Text)
            Write_Log(Software_Corner_Name(4) & " capacity changed to " & txtCap4.Text)
        End If
    End Sub

    ''' <summary>
    ''' Commits a total capacity on Enter, keeps it in the first entry and splits it across the
    ''' entries for channels 6 to 9.
    ''' </summary>
    Private Sub txtCap5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCap5.KeyPress
        'Bypass polling while this is going on
        bBypass_Poll = True

        'Trap any unwanted key strokes
        e.Handled = TrapKey(Asc(e.KeyChar))
        txtCap5.BackColor = Color.Yellow

        'If the ENTER key is pressed then set value
        If Asc(e.KeyChar) = Keys.Enter Then
            ' Like txtCap0, this total overwrites the entries that txtCap6 to txtCap9 set
            ' individually.
            Dim t(5) As Integer
            'Check to see if we are only monitoring 2 channels
            Dim divisor As Integer = 4
            If map_MaxChan > 4 Then
                ' Above four channels, the second group's divisor is map_MaxChan - 5, or 1 when
                ' that would be 0. With map_MaxChan of 7, a total of 300 gives shares of 150.
                divisor = map_MaxChan - 5
                If divisor = 0 Then divisor = 1
            End If
            'Set values
            t(0) = Val(txtCap5.Text)
            t(1) = Val(txtCap5.Text) / divisor
            t(2) = Val(txtCap5.Text) / divisor
            t(3) = Val(txtCap5.Text) / divisor
            t(4) = Val(txtCap5.Text) / divisor
            If bRev2 Then
                Write_Map(5, 21) = t(0)
                Write_Map(6, 21) = t(1)
                Write_Map(7, 21) = t(2)
                Write_Map(8, 21) = t(3)
                Write_Map(9, 21) = t(4)
            Else
                Write_Map(8, 3) = t(0)
                Write_Map(9, 3) = t(1)
                Write_Map(10, 3) = t(2)
                Write_Map(11, 3) = t(3)
                Write_Map(12, 3) = t(4)
            End If
            'Tell the main program to send this value
            Write_bits(51) = True
            txtCap5.BackColor = Color.White

            'Let the system continue to poll
            bBypass_Poll = False

            'Return Enter to blank
            e.Handled = True

            Write_Monitor_Window(Software_Corner_Name(5) & " capacity changed to " & t(0).ToString)
            Write_Log(Software_Corner_Name(5) & " capacity changed to " & t(0).ToString)
            Write_Monitor_Window(Software_Corner_Name(6) & " capacity changed to " & t(1).ToString)
            Write_Log(Software_Corner_Name(6) & " capacity changed to " & t(1).ToString)
            Write_Monitor_Window(Software_Corner_Name(7) & " capacity changed to " & t(2).ToString)
            Write_Log(Software_Corner_Name(7) & " capacity changed to " & t(2).ToString)
            If divisor = 4 Then
                Write_Monitor_Window(Software_Corner_Name(8) & " capacity changed to " & t(3).ToString)
                Write_Log(Software_Corner_Name(8) & " capacity changed to " & t(3).ToString)
                Write_Monitor_Window(Software_Corner_Name(9) & " capacity changed to " & t(4).ToString)
                Write_Log(Software_Corner_Name(9) & " capacity changed to " & t(4).ToString)
            End If
        End If
    End Sub

    Private Sub txtCap6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCap6.KeyPress
        'Bypass polling while this is going on
        bBypass_Poll = True

        'Trap any unwanted key strokes
        e.Handled = TrapKey(Asc(e.KeyChar))
        txtCap6.BackColor = Color.Yellow

        'If the ENTER key is pressed then set value
        If Asc(e.KeyChar) = Keys.Enter Then
            If bRev2 Then
                Write_Map(6, 21) = Val(txtCap6.Text)
            Else
                Write_Map(9, 3) = Val(txtCap6.Text)
            End If
            'Tell the main program to send this value
            Write_bits(52) = True
            txtCap6.BackColor = Color.White

            'Let the system continue to poll
            bBypass_Poll = False

            'Return Enter to blank
            e.Handled = True

            Write_Monitor_Window(Software_Corner_Name(6) & " capacity changed to " & txtCap6.Text)
            Write_Log(Software_Corner_Name(6) & " capacity changed to " & txtCap6.Text)
        End If
    End Sub

    Private Sub txtCap7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCap7.KeyPress
        'Bypass polling while this is going on
        bBypass_Poll = True

        'Trap any unwanted key strokes
        e.Handled = TrapKey(Asc(e.KeyChar))
        txtCap7.BackColor = Color.Yellow

        'If the ENTER key is pressed then set value
        If Asc(e.KeyChar) = Keys.Enter Then
            If bRev2 Then
                Write_Map(7, 21) = Val(txtCap7.Text)
            Else
                Write_Map(10, 3) = Val(txtCap7.Text)
            End If
            'Tell the main program to send this value
            Write_bits(53) = True
            txtCap7.BackColor = Color.White

            'Let the system continue to poll
            bBypass_Poll = False

            'Return Enter to blank
            e.Handled = True

            Write_Monitor_Window(Software_Corner_Name(7) & " capacity changed to " & txtCap7.Text)
            Write_Log(Software_Corner_Name(7) & " capacity changed to " & txtCap7.Text)
        End If
    End Sub

    Private Sub txtCap8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCap8.KeyPress
        'Bypass polling while this is going on
        bBypass_Poll = True

        'Trap any unwanted key strokes
        e.Handled = TrapKey(Asc(e.KeyChar))
        txtCap8.BackColor = Color.Yellow

        'If the ENTER key is pressed then set value
        If Asc(e.KeyChar) = Keys.Enter Then
            If bRev2 Then
                Write_Map(8, 21) = Val(txtCap8.Text)
            Else
                Write_Map(11, 3) = Val(txtCap8.Text)
            End If
            'Tell the main program to send this value
            Write_bits(54) = True
            txtCap8.BackColor = Color.White

            'Let the system continue to poll
            bBypass_Poll = False

            'Return Enter to blank
            e.Handled = True

            Write_Monitor_Window(Software_Corner_Name(8) & " capacity changed to " & txtCap8.Text)
            Write_Log(Software_Corner_Name(8) & " capacity changed to " & txtCap8.Text)
        End If
    End Sub

    Private Sub txtCap9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCap9.KeyPress
        'Bypass polling while this is going on
        bBypass_Poll = True

        'Trap any unwanted key strokes
        e.Handled = TrapKey(Asc(e.KeyChar))
        txtCap9.BackColor = Color.Yellow

        'If the ENTER key is pressed then set value
        If Asc(e.KeyChar) = Keys.Enter Then
            If bRev2 Then
                Write_Map(9, 21) = Val(txtCap9.Text)
            Else
                Write_Map(12, 3) = Val(txtCap9.Text)
            End If
            'Tell the main program to send this value
            Write_bits(55) = True
            txtCap9.BackColor = Color.White

            'Let the system continue to poll
            bBypass_Poll = False

            'Return Enter to blank
            e.Handled = True

            Write_Monitor_Window(Software_Corner_Name(9) & " capacity changed to " & txtCap9.Text)
            Write_Log(Software_Corner_Name(9) & " capacity changed to " & txtCap9.Text)
        End If
    End Sub

    Private Sub btnChannels2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChannels2.Click
        Try
            btnChannels2.BackColor = Color.Orange
            btnChannels4.BackColor = Color.WhiteSmoke
            btnChannels6.BackColor = Color.WhiteSmoke
            btnChannels8.BackColor = Color.WhiteSmoke

            Dim currentWord As Integer = 0
            Dim write As Integer = 0

            ' bRev2 selects which Map entry holds the channel word. The read here and the write
            ' below must use the same entry so that the low byte is carried over.
            If bRev2 Then
                currentWord = Map(0, 7)
            Else
                currentWord = Map(0, 0)
            End If

            ' Keeps only the low byte of the current word and puts the channel code above it; 512
            ' is 2 << 8. With a current word of &H1234 this gives 512 + &H34 = 564.
            write = 512 + (currentWord And &HFF)

            If bRev2 Then
                Write_Map(0, 7) = write
            Else
                Write_Map(0, 0) = write
            End If

            ' The same flag, 37, queues the channel word for all three buttons.
            Write_bits(37) = True

            ' Only the boxes for the selected channel count stay editable.
            txtCap0.Enabled = True
            txtCap1.Enabled = True
            txtCap2.Enabled = True
            txtCap3.Enabled = False
            txtCap4.Enabled = False
            txtCap5.Enabled = False
            txtCap6.Enabled = False
            txtCap7.Enabled = False
            txtCap8.Enabled = False
            txtCap9.Enabled = False

            grpCap_Inner.Visible = False

            iNum_Channels = 2

            ' Tabs are rebuilt from iNum_Channels, so it must be set before this call.
            Main.Update_TabControls(iNum_Channels)

            ' Any Language value other than "Espanol" gets the English text.
            If Language = "English" Then
                Write_Monitor_Window("Number of monitored channels changed to 2")
                Write_Log("Number of monitored channels changed to 2")
                MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Monitored Channels Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Numero de canales monitoredos cambiados a 2")
                Write_Log("Numero de canales monitoredos cambiados a 2")
                MessageBox.Show("Se recomienda reestrablecer TalsaRo ahora", "Canales de monitoreo cambiados", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Write_Monitor_Window("Number of monitored channels changed to 2")
                Write_Log("Number of monitored channels changed to 2")
                MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Monitored Channels Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            ' Any failure while switching shows the full exception text. Steps already done before
            ' the failure, such as the button colours or the map write, are not undone.
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnChannels4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChannels4.Click
        Try
            btnChannels2.BackColor = Color.WhiteSmoke
            btnChannels4.BackColor = Color.Orange
            btnChannels6.BackColor = Color.WhiteSmoke
            btnChannels8.BackColor = Color.WhiteSmoke

            Dim currentWord As Integer = 0
            Dim write As Integer = 0

            If bRev2 Then
                currentWord = Map(0, 7)
            Else
                currentWord = Map(0, 0)
            End If

            ' 1024 is 4 << 8, and the low byte of the current word is kept, as it is for two
            ' channels.
            write = 1024 + (currentWord And &HFF)

            If bRev2 Then
                Write_Map(0, 7) = write
            Else
                Write_Map(0, 0) = write
            End If

            Write_bits(37) = True

            txtCap0.Enabled = True
            txtCap1.Enabled = True
            txtCap2.Enabled = True
            txtCap3.Enabled = True
            txtCap4.Enabled = True
            txtCap5.Enabled = False
            txtCap6.Enabled = False
            txtCap7.Enabled = False
            txtCap8.Enabled = False
            txtCap9.Enabled = False

            grpCap_Inner.Visible = False

            iNum_Channels = 4

            Main.Update_TabControls(iNum_Channels)

            If Language = "English" Then
                Write_Monitor_Window("Number of monitored channels changed to 4")
                Write_Log("Number of monitored channels changed to 4")
                MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Monitored Channels Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Numero de canales monitoredos cambiados a 4")
                Write_Log("Numero de canales monitoredos cambiados a 4")
                MessageBox.Show("Se recomienda reestrablecer TalsaRo ahora", "Canales de monitoreo cambiados", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Write_Monitor_Window("Number of monitored channels changed to 4")
                Write_Log("Number of monitored channels changed to 4")
                MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Monitored Channels Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnChannels6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChannels6.Click
        Try
            btnChannels2.BackColor = Color.WhiteSmoke
            btnChannels4.BackColor = Color.WhiteSmoke
            btnChannels6.BackColor = Color.Orange
            btnChannels8.BackColor = Color.WhiteSmoke

            Dim currentWord As Integer = 0
            Dim write As Integer = 0

            If bRev2 Then
                currentWord = Map(0, 7)
            Else
                currentWord = Map(0, 0)
            End If

            ' 1792 is 7 << 8, so the six-channel choice stores code 7, the same value given to
            ' iNum_Channels below.
            write = 1792 + (currentWord And &HFF)

            If bRev2 Then
                Write_Map(0, 7) = write
            Else
                Write_Map(0, 0) = write
            End If

            Write_bits(37) = True

            txtCap0.Enabled = True
            txtCap1.Enabled = True
            txtCap2.Enabled = True
            txtCap3.Enabled = True
            txtCap4.Enabled = True
            txtCap5.Enabled = True
            txtCap6.Enabled = True
            txtCap7.Enabled = True
            txtCap8.Enabled = False
            txtCap9.Enabled = False

            ' The inner capacity group is shown only for the six-channel layout.
            grpCap_Inner.Visible = True

            iNum_Channels = 7

            Main.Update_TabControls(iNum_Channels)

            If Language = "English" Then
                Write_Monitor_Window("Number of monitored channels changed to 6")
                Write_Log("Number of monitored channels changed to 6")
                MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Monitored Channels Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Numero de canales monitoredos cambiados a 6")
                Write_Log("Numero de canales monitoredos cambiados a 6")
                MessageBox.Show("Se recomienda reestrablecer TalsaRo ahora", "Canales de monitoreo cambiados", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Write_Monitor_Window("Number of monitored channels changed to 6")
                Write_Log("Number of monitored channels changed to 6")
                MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Monitored Channels Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
