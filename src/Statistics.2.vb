' Form that displays per-channel load and alarm statistics for two groups of channels, 0 to 4 and
' 5 to 9, and lets the user clear each statistic for a group. On load it sets the captions, shows
' or hides some clear buttons according to bRev2 and iNum_Channels, and names the tabs and channel
' labels. Each clear handler writes a reset value into one column of Write_Map for the five
' channels of its group. It then sets a Write_bits flag whose index is different for every button.
Partial Public Class Statistics
    Inherits System.Windows.Forms.Form

    Private Sub Statistics_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The form itself gets MouseDownHandling and is passed to MouseDownSetting, so mouse-down
        ' behaviour is wired up before any text is set.
        AddHandler Me.MouseDown, AddressOf MouseDownHandling
        MouseDownSetting(Me)

        ' Runs before the Stat_lbl_ values are read, so any value it assigns to them is what both
        ' label sets show.
        Load_Language()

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

        ' The same ten captions go onto a second set of labels, so both groups show identical
        ' headings.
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

        ' Only the Cap, CCM and Rev clear buttons depend on bRev2; the HighLoad, LowestLoad,
        ' NumHigh and NumLow buttons keep their designer visibility.
        If bRev2 Then
            btnClear_NumCapAlarms.Visible = True
            btnClear_NumCCMAlarms.Visible = True
            btnClear_NumRevAlarms.Visible = True

            ' With four or fewer channels the inner buttons are not touched and keep whatever
            ' visibility the designer gave them.
            If iNum_Channels > 4 Then
                btnClear_Inner_NumCapAlarms.Visible = True
                btnClear_Inner_NumCCMAlarms.Visible = True
                btnClear_Inner_NumRevAlarms.Visible = True
            End If
        Else
            btnClear_NumCapAlarms.Visible = False
            btnClear_NumCCMAlarms.Visible = False
            btnClear_NumRevAlarms.Visible = False

            If iNum_Channels > 4 Then
                btnClear_Inner_NumCapAlarms.Visible = False
                btnClear_Inner_NumCCMAlarms.Visible = False
                btnClear_Inner_NumRevAlarms.Visible = False
            End If
        End If

        ' If any step here throws, the exception text is shown in a message box and the remaining
        ' assignments are skipped, including the inner tab naming and the focus call.
        Try
            TabPage1.Text = Software_Slide_Name(0)
            lblCH0.Text = Software_Corner_Name(0)
            lblCH1.Text = Software_Corner_Name(1)
            lblCH2.Text = Software_Corner_Name(2)
            lblCH3.Text = Software_Corner_Name(3)
            lblCH4.Text = Software_Corner_Name(4)

            ' The second tab and channel labels 5 to 9 are named only when there are more than
            ' four channels.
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

    ''' <summary>
    ''' Clicking sets Write_Map(0..4, 33) to 0 and only then sets Write_bits(13), so the flag is
    ''' raised once all five entries hold their new value.
    ''' </summary>
    Private Sub btnClear_HighLoad_Click(sender As Object, e As EventArgs) Handles btnClear_HighLoad.Click
        For channel = 0 To 4
            Write_Map(channel, 33) = 0
        Next
        Write_bits(13) = True
    End Sub

    Private Sub btnClear_LowestLoad_Click(sender As Object, e As EventArgs) Handles btnClear_LowestLoad.Click
        For channel = 0 To 4
            ' For any nonzero capacity this comes to 1024, so lowest load is reset to 1024 rather
            ' than to 0 like the other fields. A channel with a zero capacity is left unchanged.
            If map_Capacity(channel) <> 0 Then Write_Map(channel, 34) = CInt((map_Capacity(channel) * 1024) / map_Capacity(channel))
        Next
        ' Set even if every capacity was zero and no entry changed.
        Write_bits(14) = True
    End Sub

    ''' <summary>
    ''' Clears the same column 90 that the inner Cap button clears for channels 5 to 9.
    ''' </summary>
    Private Sub btnClear_NumCapAlarms_Click(sender As Object, e As EventArgs) Handles btnClear_NumCapAlarms.Click
        For channel = 0 To 4
            Write_Map(channel, 90) = 0
        Next
        Write_bits(15) = True
    End Sub

    Private Sub btnClear_NumCCMAlarms_Click(sender As Object, e As EventArgs) Handles btnClear_NumCCMAlarms.Click
        For channel = 0 To 4
            Write_Map(channel, 91) = 0
        Next
        Write_bits(16) = True
    End Sub

    Private Sub btnClear_NumHighAlarms_Click(sender As Object, e As EventArgs) Handles btnClear_NumHighAlarms.Click
        For channel = 0 To 4
            Write_Map(channel, 38) = 0
        Next
        Write_bits(17) = True
    End Sub

    Private Sub btnClear_NumLowAlarms_Click(sender As Object, e As EventArgs) Handles btnClear_NumLowAlarms.Click
        For channel = 0 To 4
            Write_Map(channel, 39) = 0
        Next
        Write_bits(18) = True
    End Sub

    Private Sub btnClear_NumRevAlarms_Click(sender As Object, e As EventArgs) Handles btnClear_NumRevAlarms.Click
        For channel = 0 To 4
            Write_Map(channel, 92) = 0
        Next
        Write_bits(19) = True
    End Sub

    ''' <summary>
    ''' Each inner handler clears the same column as its outer counterpart, but for channels 5 to 9.
    ''' Its flag index is the outer one plus 31: 13 becomes 44 here, and 19 becomes 50 for Rev.
    ''' </summary>
    Private Sub btnClear_Inner_HighLoad_Click(sender As Object, e As EventArgs) Handles btnClear_Inner_HighLoad.Click
        For channel = 5 To 9
            Write_Map(channel, 33) = 0
        Next
        Write_bits(44) = True
    End Sub

    Private Sub btnClear_Inner_LowestLoad_Click(sender As Object, e As EventArgs) Handles btnClear_Inner_LowestLoad.Click
        For channel = 5 To 9
            ' Same reset to 1024 as the outer group, skipping a zero capacity the same way.
            If map_Capacity(channel) <> 0 Then Write_Map(channel, 34) = CInt((map_Capacity(channel) * 1024) / map_Capacity(channel))
        Next
        ' As in the outer handler, the flag is set even when all five capacities are zero.
        Write_bits(45) = True
    End Sub

    Private Sub btnClear_Inner_NumCapAlarms_Click(sender As Object, e As EventArgs) Handles btnClear_Inner_NumCapAlarms.Click
        For channel = 5 To 9
            Write_Map(channel, 90) = 0
        Next
        Write_bits(46) = True
    End Sub

    Private Sub btnClear_Inner_NumCCMAlarms_Click(sender As Object, e As EventArgs) Handles btnClear_Inner_NumCCMAlarms.Click
        For channel = 5 To 9
            Write_Map(channel, 91) = 0
        Next
        Write_bits(47) = True
    End Sub

    Private Sub btnClear_Inner_NumHighAlarms_Click(sender As Object, e As EventArgs) Handles btnClear_Inner_NumHighAlarms.Click
        For channel = 5 To 9
            Write_Map(channel, 38) = 0
        Next
        Write_bits(48) = True
    End Sub

    Private Sub btnClear_Inner_NumLowAlarms_Click(sender As Object, e As EventArgs) Handles btnClear_Inner_NumLowAlarms.Click
        For channel = 5 To 9
            Write_Map(channel, 39) = 0
        Next
        Write_bits(49) = True
    End Sub

    ''' <summary>
    ''' Last of the seven inner handlers, covering columns 33, 34, 90, 91, 38, 39 and 92 with flags
    ''' 44 through 50.
    ''' </summary>
    Private Sub btnClear_Inner_NumRevAlarms_Click(sender As Object, e As EventArgs) Handles btnClear_Inner_NumRevAlarms.Click
        For channel = 5 To 9
            Write_Map(channel, 92) = 0
        Next
        Write_bits(50) = True
    End Sub
End Class
