' A form that shows load and alarm statistics for two groups of channels and lets the user reset
' them. On load it sets its captions from the Stat_lbl_ strings and the configured slide and
' corner names. Each clear button stages values for one Write_Map column across one group of
' channels, either 0–4 or 5–9, then sets one Write_bits flag. The outer and inner buttons use the
' same columns but different flags: 13–19 for the outer group and 44–50 for the inner.
Partial Public Class Statistics
    Inherits System.Windows.Forms.Form

    Private Sub Statistics_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' MouseDownHandling is attached to the form itself, and MouseDownSetting is then given the
        ' form, so both run before any caption is set.
        AddHandler Me.MouseDown, AddressOf MouseDownHandling
        MouseDownSetting(Me)
        Load_Language()
        ' The same ten Stat_lbl_ captions go to two sets of labels, Label30 through Label3 and
        ' then Label5 through Label19.
        Label30.Text = Stat_lbl_HighestLoad
        Label11.Text = Stat_lbl_LowestLoad
        Label8.Text = Stat_lbl_LastAlarm
        Label7.Text = Stat_lbl_LastHighAlarm
        Label9.Text = Stat_lbl_LastLowAlarm
        Label2.Text = Stat_lbl_NumCapAlarms
        Label4.Text = Stat_lbl_NumCCMAlarms
        Label1.Text = Stat_lbl_NumHighAlarms
        Label10.Text = Stat_lbl_NumLowAlarms
        Label3.Text = Stat_lbl_NumRevAlarms
        Label5.Text = Stat_lbl_HighestLoad
        Label6.Text = Stat_lbl_LowestLoad
        Label12.Text = Stat_lbl_LastAlarm
        Label13.Text = Stat_lbl_LastHighAlarm
        Label14.Text = Stat_lbl_LastLowAlarm
        Label15.Text = Stat_lbl_NumCapAlarms
        Label16.Text = Stat_lbl_NumCCMAlarms
        Label17.Text = Stat_lbl_NumHighAlarms
        Label18.Text = Stat_lbl_NumLowAlarms
        Label19.Text = Stat_lbl_NumRevAlarms
        ' All the indexed reads of Software_Slide_Name and Software_Corner_Name sit inside this
        ' Try. If one fails, the exception text is shown in a message box and the later captions,
        ' including the Label30 focus, are skipped.
        Try
            TabPage1.Text = Software_Slide_Name(0)
            ' Corner name 0 labels the total, and names 1 to 4 label the corners, matching
            ' channels 0–4 used by the first group of clear buttons.
            lblTotal.Text = Software_Corner_Name(0)
            lblLR.Text = Software_Corner_Name(1)
            lblRR.Text = Software_Corner_Name(2)
            lblLF.Text = Software_Corner_Name(3)
            lblRF.Text = Software_Corner_Name(4)
            ' Names 5 to 9 and the second slide name are read only when more than four channels
            ' exist. Otherwise TabPage2 and lblCH5 to lblCH9 keep their designer text.
            If iNum_Channels > 4 Then
                TabPage2.Text = Software_Slide_Name(1)
                lblCH5.Text = Software_Corner_Name(5)
                lblCH6.Text = Software_Corner_Name(6)
                lblCH7.Text = Software_Corner_Name(7)
                lblCH8.Text = Software_Corner_Name(8)
                lblCH9.Text = Software_Corner_Name(9)
            End If
            Label30.Focus()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub btnClear_HighLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_HighLoad.Click
        ' Zeroes column 33 for the total and all four corner channels; flag 13 is set after every
        ' value is staged.
        For channel = 0 To 4
            Write_Map(channel, 33) = 0
        Next
        Write_bits(13) = True
    End Sub

    Private Sub btnClear_LowestLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_LowestLoad.Click
        For channel = 0 To 4
            ' When column 21 is nonzero, the expression divides it by itself, so the result is
            ' 1024. For example, 500 * 1024 / 500 gives 1024.0, and CInt turns that into 1024. A
            ' channel whose column 21 is zero is skipped to avoid dividing by zero, and its column
            ' 34 stays as it was.
            If Map(channel, 21) <> 0 Then Write_Map(channel, 34) = CInt((Map(channel, 21) * 1024) / Map(channel, 21))
        Next
        ' Flag 14 is set even if every channel was skipped.
        Write_bits(14) = True
    End Sub

    Private Sub btnClear_NumCapAlarms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_NumCapAlarms.Click
        For channel = 0 To 4
            Write_Map(channel, 90) = 0
        Next
        Write_bits(15) = True
    End Sub

    Private Sub btnClear_NumCCMAlarms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_NumCCMAlarms.Click
        For channel = 0 To 4
            Write_Map(channel, 91) = 0
        Next
        Write_bits(16) = True
    End Sub

    Private Sub btnClear_NumHighAlarms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_NumHighAlarms.Click
        For channel = 0 To 4
            Write_Map(channel, 38) = 0
        Next
        Write_bits(17) = True
    End Sub

    Private Sub btnClear_NumLowAlarms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_NumLowAlarms.Click
        For channel = 0 To 4
            Write_Map(channel, 39) = 0
        Next
        Write_bits(18) = True
    End Sub

    Private Sub btnClear_NumRevAlarms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_NumRevAlarms.Click
        For channel = 0 To 4
            Write_Map(channel, 92) = 0
        Next
        Write_bits(19) = True
    End Sub

    Private Sub btnClear_Inner_HighLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_Inner_HighLoad.Click
        ' Channels 5–9 are the ones named lblCH5 to lblCH9. These inner handlers reuse the outer
        ' columns with flags 44–50.
        For channel = 5 To 9
            Write_Map(channel, 33) = 0
        Next
        Write_bits(44) = True
    End Sub

    Private Sub btnClear_Inner_LowestLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_Inner_LowestLoad.Click
        For channel = 5 To 9
            ' This is the same self-division as the outer lowest-load reset: each nonzero column
            ' 21 gives 1024, and zeros are skipped.
            If Map(channel, 21) <> 0 Then Write_Map(channel, 34) = CInt((Map(channel, 21) * 1024) / Map(channel, 21))
        Next
        Write_bits(45) = True
    End Sub

    Private Sub btnClear_Inner_NumCapAlarms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_Inner_NumCapAlarms.Click
        For channel = 5 To 9
            Write_Map(channel, 90) = 0
        Next
        Write_bits(46) = True
    End Sub

    Private Sub btnClear_Inner_NumCCMAlarms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_Inner_NumCCMAlarms.Click
        For channel = 5 To 9
            Write_Map(channel, 91) = 0
        Next
        Write_bits(47) = True
    End Sub

    Private Sub btnClear_Inner_NumHighAlarms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_Inner_NumHighAlarms.Click
        For channel = 5 To 9
            Write_Map(channel, 38) = 0
        Next
        Write_bits(48) = True
    End Sub

    Private Sub btnClear_Inner_NumLowAlarms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_Inner_NumLowAlarms.Click
        For channel = 5 To 9
            Write_Map(channel, 39) = 0
        Next
        Write_bits(49) = True
    End Sub

    Private Sub btnClear_Inner_NumRevAlarms_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear_Inner_NumRevAlarms.Click
        For channel = 5 To 9
            Write_Map(channel, 92) = 0
        Next
        Write_bits(50) = True
    End Sub
End Class
