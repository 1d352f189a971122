' Repaints the alarm bypass and stop-mode buttons on Child_Configure so they match the Boolean
' flags in the shared Alarm_Status array. Load_Bypass_Appearance handles seven alarm kinds in a
' fixed order: capacity, CCM, HighS, LowS, Rev, HighEnv and LowEnv. For each kind it sets the
' bypass buttons for channels 0–4 and one stop button for that bank. Only when iNum_Channels is
' greater than 4 does it also set the buttons for channels 5–9 and a second stop button. The
' method only reads Alarm_Status and iNum_Channels and only writes each button's Text and
' BackColor, so it must run after those flags are filled in, and running it again simply repaints
' from the current flags.
Imports MySql.Data.MySqlClient
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each flag is read as Alarm_Status(channel, group, third index). The group is 0 for capacity
    ''' and Rev, 1 for HighS and LowS, 2 for CCM, and 3 for HighEnv and LowEnv. Third index 8 is the
    ''' bypass flag for capacity, CCM, HighS and HighEnv, with 9 as their stop flag. Third index 0
    ''' is the bypass flag for LowS, Rev and LowEnv, with 1 as their stop flag. A True bypass flag
    ''' shows Alarm_btn_Active on lime, and False shows Alarm_btn_Bypassed on red.
    ''' </summary>
    Public Sub Load_Bypass_Appearance()
        ' With Resume Next, a statement that raises an error is skipped and execution carries on
        ' with the following statement. A missing control or an out-of-range index therefore does
        ' not stop the remaining buttons from being painted. If the failing statement is an If
        ' condition, the next statement is the first line of its Then branch. No error is reported
        ' to the caller.
        On Error Resume Next
        'Capacity Bypasses
        If Not Alarm_Status(0, 0, 8) Then
            Child_Configure.btnCap0_Byp.Text = Alarm_btn_Bypassed
            ' Red marks the bypassed state for every bypass button in this method, and lime marks
            ' the active state. Any legend or help text elsewhere that describes these colors has
            ' to agree with both branches.
            Child_Configure.btnCap0_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnCap0_Byp.Text = Alarm_btn_Active
            Child_Configure.btnCap0_Byp.BackColor = Color.Lime
        End If

        ' Channels 1 to 4 repeat the channel-0 block, and only the first index and the button
        ' number change: channel n drives btnCapn_Byp. Adding a channel therefore needs both a new
        ' button on Child_Configure and a new block here, in every one of the seven sections.
        If Not Alarm_Status(1, 0, 8) Then
            Child_Configure.btnCap1_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnCap1_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnCap1_Byp.Text = Alarm_btn_Active
            Child_Configure.btnCap1_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(2, 0, 8) Then
            Child_Configure.btnCap2_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnCap2_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnCap2_Byp.Text = Alarm_btn_Active
            Child_Configure.btnCap2_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(3, 0, 8) Then
            Child_Configure.btnCap3_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnCap3_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnCap3_Byp.Text = Alarm_btn_Active
            Child_Configure.btnCap3_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(4, 0, 8) Then
            Child_Configure.btnCap4_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnCap4_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnCap4_Byp.Text = Alarm_btn_Active
            Child_Configure.btnCap4_Byp.BackColor = Color.Lime
        End If

        ' The stop flag is read only at channel 0 with third index 9, so one value covers the
        ' whole bank of channels 0–4. False shows Alarm_btn_Immediate on red, and True shows
        ' Alarm_btn_Top on yellow. Stop buttons never use lime, which keeps them visually distinct
        ' from the bypass buttons above them.
        If Not Alarm_Status(0, 0, 9) Then
            Child_Configure.btnCap_Stop.Text = Alarm_btn_Immediate
            Child_Configure.btnCap_Stop.BackColor = Color.Red
        Else
            Child_Configure.btnCap_Stop.Text = Alarm_btn_Top
            Child_Configure.btnCap_Stop.BackColor = Color.Yellow
        End If

        ' The upper bank exists only when iNum_Channels is above 4. With iNum_Channels = 4 or
        ' less, this block is skipped, and btnCap5_Byp through btnCap9_Byp and btnCap_Stop_CH59
        ' keep whatever text and color they already had. With any value of 5 or more, all five
        ' upper channels are refreshed, because the test does not check whether the count reaches
        ' 10.
        If iNum_Channels > 4 Then
            ' The upper channels follow the same rule as channels 0–4: the first index is the
            ' channel number, the group is 0 and the third index is 8.
            If Not Alarm_Status(5, 0, 8) Then
                Child_Configure.btnCap5_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnCap5_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnCap5_Byp.Text = Alarm_btn_Active
                Child_Configure.btnCap5_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(6, 0, 8) Then
                Child_Configure.btnCap6_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnCap6_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnCap6_Byp.Text = Alarm_btn_Active
                Child_Configure.btnCap6_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(7, 0, 8) Then
                Child_Configure.btnCap7_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnCap7_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnCap7_Byp.Text = Alarm_btn_Active
                Child_Configure.btnCap7_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(8, 0, 8) Then
                Child_Configure.btnCap8_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnCap8_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnCap8_Byp.Text = Alarm_btn_Active
                Child_Configure.btnCap8_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(9, 0, 8) Then
                Child_Configure.btnCap9_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnCap9_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnCap9_Byp.Text = Alarm_btn_Active
                Child_Configure.btnCap9_Byp.BackColor = Color.Lime
            End If

            ' The upper bank's stop flag is read at channel 5, the first channel of that bank,
            ' just as the lower bank's stop flag is read at channel 0. It drives btnCap_Stop_CH59;
            ' flags for channels 6–9 with third index 9 are never consulted here.
            If Not Alarm_Status(5, 0, 9) Then
                Child_Configure.btnCap_Stop_CH59.Text = Alarm_btn_Immediate
                Child_Configure.btnCap_Stop_CH59.BackColor = Color.Red
            Else
                Child_Configure.btnCap_Stop_CH59.Text = Alarm_btn_Top
                Child_Configure.btnCap_Stop_CH59.BackColor = Color.Yellow
            End If
        End If

        'CCM Bypasses
        If Not Alarm_Status(0, 2, 8) Then
            ' CCM flags sit in group 2 with the same third indexes as capacity: 8 for bypass and 9
            ' for stop. A CCM button and the matching capacity button therefore read different
            ' entries of the array. Example: Alarm_Status(0, 2, 8) = False puts Alarm_btn_Bypassed
            ' on red here, even when Alarm_Status(0, 0, 8) is True and btnCap0_Byp shows active.
            Child_Configure.btnCCM0_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnCCM0_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnCCM0_Byp.Text = Alarm_btn_Active
            Child_Configure.btnCCM0_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(1, 2, 8) Then
            Child_Configure.btnCCM1_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnCCM1_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnCCM1_Byp.Text = Alarm_btn_Active
            Child_Configure.btnCCM1_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(2, 2, 8) Then
            Child_Configure.btnCCM2_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnCCM2_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnCCM2_Byp.Text = Alarm_btn_Active
            Child_Configure.btnCCM2_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(3, 2, 8) Then
            Child_Configure.btnCCM3_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnCCM3_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnCCM3_Byp.Text = Alarm_btn_Active
            Child_Configure.btnCCM3_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(4, 2, 8) Then
            Child_Configure.btnCCM4_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnCCM4_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnCCM4_Byp.Text = Alarm_btn_Active
            Child_Configure.btnCCM4_Byp.BackColor = Color.Lime
        End If

        ' The CCM stop mode comes from Alarm_Status(0, 2, 9) alone: False paints btnCCM_Stop as
        ' Alarm_btn_Immediate on red, and True paints it as Alarm_btn_Top on yellow.
        If Not Alarm_Status(0, 2, 9) Then
            Child_Configure.btnCCM_Stop.Text = Alarm_btn_Immediate
            Child_Configure.btnCCM_Stop.BackColor = Color.Red
        Else
            Child_Configure.btnCCM_Stop.Text = Alarm_btn_Top
            Child_Configure.btnCCM_Stop.BackColor = Color.Yellow
        End If

        ' This is the same channel-count gate as in the capacity section. Each section tests
        ' iNum_Channels again, so all seven sections show the same number of channels only if the
        ' value does not change while this method runs.
        If iNum_Channels > 4 Then
            If Not Alarm_Status(5, 2, 8) Then
                Child_Configure.btnCCM5_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnCCM5_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnCCM5_Byp.Text = Alarm_btn_Active
                Child_Configure.btnCCM5_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(6, 2, 8) Then
                Child_Configure.btnCCM6_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnCCM6_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnCCM6_Byp.Text = Alarm_btn_Active
                Child_Configure.btnCCM6_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(7, 2, 8) Then
                Child_Configure.btnCCM7_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnCCM7_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnCCM7_Byp.Text = Alarm_btn_Active
                Child_Configure.btnCCM7_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(8, 2, 8) Then
                Child_Configure.btnCCM8_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnCCM8_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnCCM8_Byp.Text = Alarm_btn_Active
                Child_Configure.btnCCM8_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(9, 2, 8) Then
                Child_Configure.btnCCM9_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnCCM9_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnCCM9_Byp.Text = Alarm_btn_Active
                Child_Configure.btnCCM9_Byp.BackColor = Color.Lime
            End If

            ' The upper-bank CCM stop flag is read at channel 5, group 2, third index 9, and is
            ' painted with the same red and yellow pairing as btnCCM_Stop.
            If Not Alarm_Status(5, 2, 9) Then
                Child_Configure.btnCCM_Stop_CH59.Text = Alarm_btn_Immediate
                Child_Configure.btnCCM_Stop_CH59.BackColor = Color.Red
            Else
                Child_Configure.btnCCM_Stop_CH59.Text = Alarm_btn_Top
                Child_Configure.btnCCM_Stop_CH59.BackColor = Color.Yellow
            End If
        End If

        'HighS Bypasses
        If Not Alarm_Status(0, 1, 8) Then
            ' HighS uses group 1 with third index 8 for its bypass and 9 for its stop. Group 1 is
            ' shared with LowS, which uses third indexes 0 and 1. For example, Alarm_Status(2, 1,
            ' 8) and Alarm_Status(2, 1, 0) are independent flags for channel 2, feeding
            ' btnHighS2_Byp and btnLowS2_Byp respectively.
            Child_Configure.btnHighS0_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnHighS0_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnHighS0_Byp.Text = Alarm_btn_Active
            Child_Configure.btnHighS0_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(1, 1, 8) Then
            Child_Configure.btnHighS1_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnHighS1_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnHighS1_Byp.Text = Alarm_btn_Active
            Child_Configure.btnHighS1_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(2, 1, 8) Then
            Child_Configure.btnHighS2_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnHighS2_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnHighS2_Byp.Text = Alarm_btn_Active
            Child_Configure.btnHighS2_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(3, 1, 8) Then
            Child_Configure.btnHighS3_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnHighS3_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnHighS3_Byp.Text = Alarm_btn_Active
            Child_Configure.btnHighS3_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(4, 1, 8) Then
            Child_Configure.btnHighS4_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnHighS4_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnHighS4_Byp.Text = Alarm_btn_Active
            Child_Configure.btnHighS4_Byp.BackColor = Color.Lime
        End If

        ' One HighS stop flag covers channels 0–4 and is read at channel 0 with third index 9.
        If Not Alarm_Status(0, 1, 9) Then
            Child_Configure.btnHighS_Stop.Text = Alarm_btn_Immediate
            Child_Configure.btnHighS_Stop.BackColor = Color.Red
        Else
            Child_Configure.btnHighS_Stop.Text = Alarm_btn_Top
            Child_Configure.btnHighS_Stop.BackColor = Color.Yellow
        End If

        ' The HighS buttons for channels 5–9 are updated only when iNum_Channels exceeds 4;
        ' otherwise they are left exactly as they were.
        If iNum_Channels > 4 Then
            If Not Alarm_Status(5, 1, 8) Then
                Child_Configure.btnHighS5_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnHighS5_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnHighS5_Byp.Text = Alarm_btn_Active
                Child_Configure.btnHighS5_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(6, 1, 8) Then
                Child_Configure.btnHighS6_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnHighS6_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnHighS6_Byp.Text = Alarm_btn_Active
                Child_Configure.btnHighS6_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(7, 1, 8) Then
                Child_Configure.btnHighS7_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnHighS7_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnHighS7_Byp.Text = Alarm_btn_Active
                Child_Configure.btnHighS7_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(8, 1, 8) Then
                Child_Configure.btnHighS8_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnHighS8_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnHighS8_Byp.Text = Alarm_btn_Active
                Child_Configure.btnHighS8_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(9, 1, 8) Then
                Child_Configure.btnHighS9_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnHighS9_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnHighS9_Byp.Text = Alarm_btn_Active
                Child_Configure.btnHighS9_Byp.BackColor = Color.Lime
            End If

            ' The upper-bank HighS stop flag comes from channel 5, group 1, third index 9, and
            ' drives btnHighS_Stop_CH59.
            If Not Alarm_Status(5, 1, 9) Then
                Child_Configure.btnHighS_Stop_CH59.Text = Alarm_btn_Immediate
                Child_Configure.btnHighS_Stop_CH59.BackColor = Color.Red
            Else
                Child_Configure.btnHighS_Stop_CH59.Text = Alarm_btn_Top
                Child_Configure.btnHighS_Stop_CH59.BackColor = Color.Yellow
            End If
        End If

        'LowS Bypasses
        If Not Alarm_Status(0, 1, 0) Then
            ' LowS reads group 1 with third index 0, and its stop flag is third index 1, not 9.
            ' Example: if Alarm_Status(3, 1, 0) is False, btnLowS3_Byp shows Alarm_btn_Bypassed on
            ' red, whatever the HighS flag Alarm_Status(3, 1, 8) holds.
            Child_Configure.btnLowS0_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnLowS0_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnLowS0_Byp.Text = Alarm_btn_Active
            Child_Configure.btnLowS0_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(1, 1, 0) Then
            Child_Configure.btnLowS1_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnLowS1_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnLowS1_Byp.Text = Alarm_btn_Active
            Child_Configure.btnLowS1_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(2, 1, 0) Then
            Child_Configure.btnLowS2_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnLowS2_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnLowS2_Byp.Text = Alarm_btn_Active
            Child_Configure.btnLowS2_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(3, 1, 0) Then
            Child_Configure.btnLowS3_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnLowS3_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnLowS3_Byp.Text = Alarm_btn_Active
            Child_Configure.btnLowS3_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(4, 1, 0) Then
            Child_Configure.btnLowS4_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnLowS4_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnLowS4_Byp.Text = Alarm_btn_Active
            Child_Configure.btnLowS4_Byp.BackColor = Color.Lime
        End If

        ' LowS stop mode comes from Alarm_Status(0, 1, 1): False gives Alarm_btn_Immediate on red,
        ' and True gives Alarm_btn_Top on yellow.
        If Not Alarm_Status(0, 1, 1) Then
            Child_Configure.btnLowS_Stop.Text = Alarm_btn_Immediate
            Child_Configure.btnLowS_Stop.BackColor = Color.Red
        Else
            Child_Configure.btnLowS_Stop.Text = Alarm_btn_Top
            Child_Configure.btnLowS_Stop.BackColor = Color.Yellow
        End If

        ' The upper LowS bank uses the same gate as the other sections, so with four or fewer
        ' channels btnLowS5_Byp through btnLowS9_Byp are not touched.
        If iNum_Channels > 4 Then
            If Not Alarm_Status(5, 1, 0) Then
                Child_Configure.btnLowS5_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnLowS5_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnLowS5_Byp.Text = Alarm_btn_Active
                Child_Configure.btnLowS5_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(6, 1, 0) Then
                Child_Configure.btnLowS6_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnLowS6_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnLowS6_Byp.Text = Alarm_btn_Active
                Child_Configure.btnLowS6_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(7, 1, 0) Then
                Child_Configure.btnLowS7_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnLowS7_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnLowS7_Byp.Text = Alarm_btn_Active
                Child_Configure.btnLowS7_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(8, 1, 0) Then
                Child_Configure.btnLowS8_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnLowS8_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnLowS8_Byp.Text = Alarm_btn_Active
                Child_Configure.btnLowS8_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(9, 1, 0) Then
                Child_Configure.btnLowS9_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnLowS9_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnLowS9_Byp.Text = Alarm_btn_Active
                Child_Configure.btnLowS9_Byp.BackColor = Color.Lime
            End If

            ' This flag is read at channel 5 with third index 1, matching the lower bank's LowS
            ' stop flag at channel 0.
            If Not Alarm_Status(5, 1, 1) Then
                Child_Configure.btnLowS_Stop_CH59.Text = Alarm_btn_Immediate
                Child_Configure.btnLowS_Stop_CH59.BackColor = Color.Red
            Else
                Child_Configure.btnLowS_Stop_CH59.Text = Alarm_btn_Top
                Child_Configure.btnLowS_Stop_CH59.BackColor = Color.Yellow
            End If
        End If


        'Rev Bypasses
        If Not Alarm_Status(0, 0, 0) Then
            ' Rev shares group 0 with capacity but reads third index 0 for its bypass and 1 for
            ' its stop, the same pairing LowS uses in group 1. Example: Alarm_Status(0, 0, 0) =
            ' False shows btnRev0_Byp as Alarm_btn_Bypassed on red, independent of the capacity
            ' flag Alarm_Status(0, 0, 8).
            Child_Configure.btnRev0_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnRev0_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnRev0_Byp.Text = Alarm_btn_Active
            Child_Configure.btnRev0_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(1, 0, 0) Then
            Child_Configure.btnRev1_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnRev1_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnRev1_Byp.Text = Alarm_btn_Active
            Child_Configure.btnRev1_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(2, 0, 0) Then
            Child_Configure.btnRev2_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnRev2_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnRev2_Byp.Text = Alarm_btn_Active
            Child_Configure.btnRev2_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(3, 0, 0) Then
            Child_Configure.btnRev3_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnRev3_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnRev3_Byp.Text = Alarm_btn_Active
            Child_Configure.btnRev3_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(4, 0, 0) Then
            Child_Configure.btnRev4_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnRev4_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnRev4_Byp.Text = Alarm_btn_Active
            Child_Configure.btnRev4_Byp.BackColor = Color.Lime
        End If

        ' The Rev stop flag is Alarm_Status(0, 0, 1). Its button is named btnReverse_Stop rather
        ' than following the btnRev prefix of the bypass buttons.
        If Not Alarm_Status(0, 0, 1) Then
            Child_Configure.btnReverse_Stop.Text = Alarm_btn_Immediate
            Child_Configure.btnReverse_Stop.BackColor = Color.Red
        Else
            Child_Configure.btnReverse_Stop.Text = Alarm_btn_Top
            Child_Configure.btnReverse_Stop.BackColor = Color.Yellow
        End If

        ' The upper Rev bank is painted only when iNum_Channels is greater than 4.
        If iNum_Channels > 4 Then
            If Not Alarm_Status(5, 0, 0) Then
                Child_Configure.btnRev5_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnRev5_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnRev5_Byp.Text = Alarm_btn_Active
                Child_Configure.btnRev5_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(6, 0, 0) Then
                Child_Configure.btnRev6_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnRev6_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnRev6_Byp.Text = Alarm_btn_Active
                Child_Configure.btnRev6_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(7, 0, 0) Then
                Child_Configure.btnRev7_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnRev7_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnRev7_Byp.Text = Alarm_btn_Active
                Child_Configure.btnRev7_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(8, 0, 0) Then
                Child_Configure.btnRev8_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnRev8_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnRev8_Byp.Text = Alarm_btn_Active
                Child_Configure.btnRev8_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(9, 0, 0) Then
                Child_Configure.btnRev9_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnRev9_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnRev9_Byp.Text = Alarm_btn_Active
                Child_Configure.btnRev9_Byp.BackColor = Color.Lime
            End If

            ' The upper-bank Rev stop flag is read at channel 5, group 0, third index 1, and
            ' drives btnReverse_Stop_CH59.
            If Not Alarm_Status(5, 0, 1) Then
                Child_Configure.btnReverse_Stop_CH59.Text = Alarm_btn_Immediate
                Child_Configure.btnReverse_Stop_CH59.BackColor = Color.Red
            Else
                Child_Configure.btnReverse_Stop_CH59.Text = Alarm_btn_Top
                Child_Configure.btnReverse_Stop_CH59.BackColor = Color.Yellow
            End If
        End If


        'HighEnv Bypasses
        If Not Alarm_Status(0, 3, 8) Then
            ' HighEnv uses group 3 with third index 8 for its bypass and 9 for its stop, the same
            ' third indexes as capacity, CCM and HighS. Example: Alarm_Status(1, 3, 8) = True
            ' paints btnHighEnv1_Byp as Alarm_btn_Active on lime.
            Child_Configure.btnHighEnv0_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnHighEnv0_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnHighEnv0_Byp.Text = Alarm_btn_Active
            Child_Configure.btnHighEnv0_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(1, 3, 8) Then
            Child_Configure.btnHighEnv1_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnHighEnv1_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnHighEnv1_Byp.Text = Alarm_btn_Active
            Child_Configure.btnHighEnv1_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(2, 3, 8) Then
            Child_Configure.btnHighEnv2_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnHighEnv2_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnHighEnv2_Byp.Text = Alarm_btn_Active
            Child_Configure.btnHighEnv2_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(3, 3, 8) Then
            Child_Configure.btnHighEnv3_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnHighEnv3_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnHighEnv3_Byp.Text = Alarm_btn_Active
            Child_Configure.btnHighEnv3_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(4, 3, 8) Then
            Child_Configure.btnHighEnv4_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnHighEnv4_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnHighEnv4_Byp.Text = Alarm_btn_Active
            Child_Configure.btnHighEnv4_Byp.BackColor = Color.Lime
        End If

        ' One HighEnv stop flag, Alarm_Status(0, 3, 9), covers channels 0–4.
        If Not Alarm_Status(0, 3, 9) Then
            Child_Configure.btnHighEnv_Stop.Text = Alarm_btn_Immediate
            Child_Configure.btnHighEnv_Stop.BackColor = Color.Red
        Else
            Child_Configure.btnHighEnv_Stop.Text = Alarm_btn_Top
            Child_Configure.btnHighEnv_Stop.BackColor = Color.Yellow
        End If


        ' The channel-count gate is repeated here for the upper HighEnv bank.
        If iNum_Channels > 4 Then
            If Not Alarm_Status(5, 3, 8) Then
                Child_Configure.btnHighEnv5_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnHighEnv5_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnHighEnv5_Byp.Text = Alarm_btn_Active
                Child_Configure.btnHighEnv5_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(6, 3, 8) Then
                Child_Configure.btnHighEnv6_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnHighEnv6_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnHighEnv6_Byp.Text = Alarm_btn_Active
                Child_Configure.btnHighEnv6_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(7, 3, 8) Then
                Child_Configure.btnHighEnv7_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnHighEnv7_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnHighEnv7_Byp.Text = Alarm_btn_Active
                Child_Configure.btnHighEnv7_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(8, 3, 8) Then
                Child_Configure.btnHighEnv8_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnHighEnv8_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnHighEnv8_Byp.Text = Alarm_btn_Active
                Child_Configure.btnHighEnv8_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(9, 3, 8) Then
                Child_Configure.btnHighEnv9_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnHighEnv9_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnHighEnv9_Byp.Text = Alarm_btn_Active
                Child_Configure.btnHighEnv9_Byp.BackColor = Color.Lime
            End If

            ' The upper-bank HighEnv stop flag is read at channel 5, group 3, third index 9.
            If Not Alarm_Status(5, 3, 9) Then
                Child_Configure.btnHighEnv_Stop_CH59.Text = Alarm_btn_Immediate
                Child_Configure.btnHighEnv_Stop_CH59.BackColor = Color.Red
            Else
                Child_Configure.btnHighEnv_Stop_CH59.Text = Alarm_btn_Top
                Child_Configure.btnHighEnv_Stop_CH59.BackColor = Color.Yellow
            End If
        End If

        'LowEnv Bypasses
        If Not Alarm_Status(0, 3, 0) Then
            ' LowEnv is the last section and reads group 3 with third index 0, sharing the group
            ' with HighEnv just as LowS shares group 1 with HighS. Because Resume Next is in
            ' effect, an error in any earlier section still lets this section run.
            Child_Configure.btnLowEnv0_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnLowEnv0_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnLowEnv0_Byp.Text = Alarm_btn_Active
            Child_Configure.btnLowEnv0_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(1, 3, 0) Then
            Child_Configure.btnLowEnv1_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnLowEnv1_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnLowEnv1_Byp.Text = Alarm_btn_Active
            Child_Configure.btnLowEnv1_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(2, 3, 0) Then
            Child_Configure.btnLowEnv2_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnLowEnv2_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnLowEnv2_Byp.Text = Alarm_btn_Active
            Child_Configure.btnLowEnv2_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(3, 3, 0) Then
            Child_Configure.btnLowEnv3_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnLowEnv3_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnLowEnv3_Byp.Text = Alarm_btn_Active
            Child_Configure.btnLowEnv3_Byp.BackColor = Color.Lime
        End If

        If Not Alarm_Status(4, 3, 0) Then
            Child_Configure.btnLowEnv4_Byp.Text = Alarm_btn_Bypassed
            Child_Configure.btnLowEnv4_Byp.BackColor = Color.Red
        Else
            Child_Configure.btnLowEnv4_Byp.Text = Alarm_btn_Active
            Child_Configure.btnLowEnv4_Byp.BackColor = Color.Lime
        End If

        ' LowEnv stop mode comes from Alarm_Status(0, 3, 1): False shows Alarm_btn_Immediate on
        ' red, and True shows Alarm_btn_Top on yellow.
        If Not Alarm_Status(0, 3, 1) Then
            Child_Configure.btnLowEnv_Stop.Text = Alarm_btn_Immediate
            Child_Configure.btnLowEnv_Stop.BackColor = Color.Red
        Else
            Child_Configure.btnLowEnv_Stop.Text = Alarm_btn_Top
            Child_Configure.btnLowEnv_Stop.BackColor = Color.Yellow
        End If


        ' This is the final channel-count gate. With iNum_Channels at 4 or below, the method ends
        ' after the lower LowEnv bank, and the upper LowEnv buttons keep their previous
        ' appearance.
        If iNum_Channels > 4 Then
            If Not Alarm_Status(5, 3, 0) Then
                Child_Configure.btnLowEnv5_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnLowEnv5_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnLowEnv5_Byp.Text = Alarm_btn_Active
                Child_Configure.btnLowEnv5_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(6, 3, 0) Then
                Child_Configure.btnLowEnv6_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnLowEnv6_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnLowEnv6_Byp.Text = Alarm_btn_Active
                Child_Configure.btnLowEnv6_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(7, 3, 0) Then
                Child_Configure.btnLowEnv7_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnLowEnv7_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnLowEnv7_Byp.Text = Alarm_btn_Active
                Child_Configure.btnLowEnv7_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(8, 3, 0) Then
                Child_Configure.btnLowEnv8_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnLowEnv8_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnLowEnv8_Byp.Text = Alarm_btn_Active
                Child_Configure.btnLowEnv8_Byp.BackColor = Color.Lime
            End If

            If Not Alarm_Status(9, 3, 0) Then
                Child_Configure.btnLowEnv9_Byp.Text = Alarm_btn_Bypassed
                Child_Configure.btnLowEnv9_Byp.BackColor = Color.Red
            Else
                Child_Configure.btnLowEnv9_Byp.Text = Alarm_btn_Active
                Child_Configure.btnLowEnv9_Byp.BackColor = Color.Lime
            End If

            ' The upper-bank LowEnv stop flag is read at channel 5 with third index 1, completing
            ' the same two-bank pattern used by every section above.
            If Not Alarm_Status(5, 3, 1) Then
                Child_Configure.btnLowEnv_Stop_CH59.Text = Alarm_btn_Immediate
                Child_Configure.btnLowEnv_Stop_CH59.BackColor = Color.Red
            Else
                Child_Configure.btnLowEnv_Stop_CH59.Text = Alarm_btn_Top
                Child_Configure.btnLowEnv_Stop_CH59.BackColor = Color.Yellow
            End If
        End If
    End Sub

End Class
