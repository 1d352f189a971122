' Refreshes the setpoint child form from the in-memory setpoint tables, turning each stored
' channel value into display units and filling its text boxes. Scaled values all go through one
' formula: the value times the channel's capacity, divided by 1024 and then by 10 raised to
' Hardware_DP_Int, formatted with Hardware_DP_String. Packed two-byte autoset and envelope words
' are split into separate high and low percentages. The flags bRev2, iPress_Type and bFirstLevel
' pick which Map slots are read, and ColumnIndexer decides whether channels 5 to 9 are refreshed.
' The split bytes are also written into the shared iBenchPer and iEnvelopePer arrays, and
' bAutoSetChanged is cleared once the autoset lock state has been applied to the high and low
' setpoint boxes.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Public Sub Update_Setpoints_Screen()
        ' subroutine containing code to update the setpoint screen with the correct values
        ' MUST have all values converted from the scaled value (1024 = 100%) to actual values
        On Error Resume Next

        ' offset shifts the first index of Map for the peak values and setptLoc picks the second.
        ' The starting pair of 3 and 14 holds when bRev2 is off and none of the press cases below
        ' match.
        Dim offset As Integer
        Dim setptLoc As Integer
        setptLoc = 14
        offset = 3

        ' bRev2 moves the peak slot to 25 and drops the channel offset to 0, so channel 0 reads
        ' Map(0, 25) instead of Map(3, 14). The press cases below never touch offset, so it
        ' depends on bRev2 alone.
        If bRev2 Then
            setptLoc = 25
            offset = 0
        End If

        ' The press cases are tested in order, so iPress_Type = 1 wins even when bFirstLevel is
        ' set, and bFirstLevel wins over iPress_Type = 2. Example: with bRev2 on, bFirstLevel off
        ' and iPress_Type neither 1 nor 2, nothing matches and 25 stays. With bRev2 off and
        ' iPress_Type 2, the result is 14, the same as the default.
        If iPress_Type = 1 Then
            If bRev2 Then
                setptLoc = 26
            Else
                setptLoc = 17
            End If
        ElseIf bFirstLevel Then
            If bRev2 Then
                setptLoc = 27
            Else
                setptLoc = 6
            End If
        ElseIf iPress_Type = 2 Then
            If bRev2 Then
                setptLoc = 30
            Else
                setptLoc = 14
            End If
        End If

        ' Worked example of the scaling used here and in every tonnage row below: stored 512,
        ' capacity 2000 and Hardware_DP_Int 1 give 512 * 2000 / 1024 = 1000, then 1000 / 10 = 100,
        ' which Hardware_DP_String formats. The / operator yields a Double in VB, so no fraction
        ' is lost before formatting, and a capacity of 0 shows 0.
        Child_Setpoints.txtPeak_CH0.Text = Format((Map(offset + 0, setptLoc) * map_Capacity(0)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtPeak_CH1.Text = Format((Map(offset + 1, setptLoc) * map_Capacity(1)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtPeak_CH2.Text = Format((Map(offset + 2, setptLoc) * map_Capacity(2)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtPeak_CH3.Text = Format((Map(offset + 3, setptLoc) * map_Capacity(3)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtPeak_CH4.Text = Format((Map(offset + 4, setptLoc) * map_Capacity(4)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        ' Channels 5 to 9 are written only when ColumnIndexer is above 4; otherwise their boxes
        ' keep whatever text they already had. The same guard repeats for each row below.
        If ColumnIndexer > 4 Then
            Child_Setpoints.txtPeak_CH5.Text = Format((Map(offset + 5, setptLoc) * map_Capacity(5)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtPeak_CH6.Text = Format((Map(offset + 6, setptLoc) * map_Capacity(6)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtPeak_CH7.Text = Format((Map(offset + 7, setptLoc) * map_Capacity(7)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtPeak_CH8.Text = Format((Map(offset + 8, setptLoc) * map_Capacity(8)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtPeak_CH9.Text = Format((Map(offset + 9, setptLoc) * map_Capacity(9)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        End If

        ' High setpoints come from map_HiSetpt indexed directly by channel number, without the
        ' offset or setptLoc used for peaks. The press and revision flags therefore do not change
        ' which value is shown.
        Child_Setpoints.txtHS_CH0.Text = Format((map_HiSetpt(0) * map_Capacity(0)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtHS_CH1.Text = Format((map_HiSetpt(1) * map_Capacity(1)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtHS_CH2.Text = Format((map_HiSetpt(2) * map_Capacity(2)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtHS_CH3.Text = Format((map_HiSetpt(3) * map_Capacity(3)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtHS_CH4.Text = Format((map_HiSetpt(4) * map_Capacity(4)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        If ColumnIndexer > 4 Then
            Child_Setpoints.txtHS_CH5.Text = Format((map_HiSetpt(5) * map_Capacity(5)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtHS_CH6.Text = Format((map_HiSetpt(6) * map_Capacity(6)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtHS_CH7.Text = Format((map_HiSetpt(7) * map_Capacity(7)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtHS_CH8.Text = Format((map_HiSetpt(8) * map_Capacity(8)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtHS_CH9.Text = Format((map_HiSetpt(9) * map_Capacity(9)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        End If

        Child_Setpoints.txtLS_CH0.Text = Format((map_LoSetpt(0) * map_Capacity(0)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtLS_CH1.Text = Format((map_LoSetpt(1) * map_Capacity(1)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtLS_CH2.Text = Format((map_LoSetpt(2) * map_Capacity(2)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtLS_CH3.Text = Format((map_LoSetpt(3) * map_Capacity(3)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtLS_CH4.Text = Format((map_LoSetpt(4) * map_Capacity(4)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        If ColumnIndexer > 4 Then
            Child_Setpoints.txtLS_CH5.Text = Format((map_LoSetpt(5) * map_Capacity(5)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtLS_CH6.Text = Format((map_LoSetpt(6) * map_Capacity(6)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtLS_CH7.Text = Format((map_LoSetpt(7) * map_Capacity(7)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtLS_CH8.Text = Format((map_LoSetpt(8) * map_Capacity(8)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtLS_CH9.Text = Format((map_LoSetpt(9) * map_Capacity(9)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        End If

        ' Benchmark values use map_BMarkTons with the same capacity scaling as the setpoints, one
        ' entry per channel.
        Child_Setpoints.txtBench_CH0.Text = Format((map_BMarkTons(0) * map_Capacity(0)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtBench_CH1.Text = Format((map_BMarkTons(1) * map_Capacity(1)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtBench_CH2.Text = Format((map_BMarkTons(2) * map_Capacity(2)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtBench_CH3.Text = Format((map_BMarkTons(3) * map_Capacity(3)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtBench_CH4.Text = Format((map_BMarkTons(4) * map_Capacity(4)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        If ColumnIndexer > 4 Then
            Child_Setpoints.txtBench_CH5.Text = Format((map_BMarkTons(5) * map_Capacity(5)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtBench_CH6.Text = Format((map_BMarkTons(6) * map_Capacity(6)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtBench_CH7.Text = Format((map_BMarkTons(7) * map_Capacity(7)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtBench_CH8.Text = Format((map_BMarkTons(8) * map_Capacity(8)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtBench_CH9.Text = Format((map_BMarkTons(9) * map_Capacity(9)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        End If

        ' Each map_AutoSetPct word packs two percentages: the high byte is shown as the high
        ' percent and the low byte as the low percent. Example: 23050 gives 23050 >> 8 = 90 and
        ' 23050 And 255 = 10. The low byte must be taken before the shift, because the shift
        ' overwrites the same iBenchPer element.
        iBenchPer(0) = map_AutoSetPct(0)
        ' For channels 0 to 4 the low percent is kept at index channel + 5, so this first block
        ' fills iBenchPer indices 0 to 9.
        iBenchPer(5) = iBenchPer(0) And 255
        iBenchPer(0) = iBenchPer(0) >> 8
        Child_Setpoints.txtHighP_CH0.Text = iBenchPer(0).ToString
        Child_Setpoints.txtLowP_CH0.Text = iBenchPer(5).ToString

        iBenchPer(1) = map_AutoSetPct(1)
        iBenchPer(6) = iBenchPer(1) And 255
        iBenchPer(1) = iBenchPer(1) >> 8
        Child_Setpoints.txtHighP_CH1.Text = iBenchPer(1).ToString
        Child_Setpoints.txtLowP_CH1.Text = iBenchPer(6).ToString

        iBenchPer(2) = map_AutoSetPct(2)
        iBenchPer(7) = iBenchPer(2) And 255
        iBenchPer(2) = iBenchPer(2) >> 8
        Child_Setpoints.txtHighP_CH2.Text = iBenchPer(2).ToString
        Child_Setpoints.txtLowP_CH2.Text = iBenchPer(7).ToString

        iBenchPer(3) = map_AutoSetPct(3)
        iBenchPer(8) = iBenchPer(3) And 255
        iBenchPer(3) = iBenchPer(3) >> 8
        Child_Setpoints.txtHighP_CH3.Text = iBenchPer(3).ToString
        Child_Setpoints.txtLowP_CH3.Text = iBenchPer(8).ToString

        iBenchPer(4) = map_AutoSetPct(4)
        iBenchPer(9) = iBenchPer(4) And 255
        iBenchPer(4) = iBenchPer(4) >> 8
        Child_Setpoints.txtHighP_CH4.Text = iBenchPer(4).ToString
        Child_Setpoints.txtLowP_CH4.Text = iBenchPer(9).ToString

        ' Channels 5 to 9 use a second block of iBenchPer, with the high percent at channel + 5
        ' (10 to 14) and the low percent at channel + 10 (15 to 19), so the two blocks never
        ' overlap. These slots are refreshed only under the ColumnIndexer guard.
        If ColumnIndexer > 4 Then
            iBenchPer(10) = map_AutoSetPct(5)
            iBenchPer(15) = iBenchPer(10) And 255
            iBenchPer(10) = iBenchPer(10) >> 8
            Child_Setpoints.txtHighP_CH5.Text = iBenchPer(10).ToString
            Child_Setpoints.txtLowP_CH5.Text = iBenchPer(15).ToString

            iBenchPer(11) = map_AutoSetPct(6)
            iBenchPer(16) = iBenchPer(11) And 255
            iBenchPer(11) = iBenchPer(11) >> 8
            Child_Setpoints.txtHighP_CH6.Text = iBenchPer(11).ToString
            Child_Setpoints.txtLowP_CH6.Text = iBenchPer(16).ToString

            iBenchPer(12) = map_AutoSetPct(7)
            iBenchPer(17) = iBenchPer(12) And 255
            iBenchPer(12) = iBenchPer(12) >> 8
            Child_Setpoints.txtHighP_CH7.Text = iBenchPer(12).ToString
            Child_Setpoints.txtLowP_CH7.Text = iBenchPer(17).ToString

            iBenchPer(13) = map_AutoSetPct(8)
            iBenchPer(18) = iBenchPer(13) And 255
            iBenchPer(13) = iBenchPer(13) >> 8
            Child_Setpoints.txtHighP_CH8.Text = iBenchPer(13).ToString
            Child_Setpoints.txtLowP_CH8.Text = iBenchPer(18).ToString

            iBenchPer(14) = map_AutoSetPct(9)
            iBenchPer(19) = iBenchPer(14) And 255
            iBenchPer(14) = iBenchPer(14) >> 8
            Child_Setpoints.txtHighP_CH9.Text = iBenchPer(14).ToString
            Child_Setpoints.txtLowP_CH9.Text = iBenchPer(19).ToString
        End If

        ' Reverse tonnage and reverse setpoint rows follow the same capacity scaling, reading
        ' map_RevTons and map_RevSetpt per channel.
        Child_Setpoints.txtRevT_CH0.Text = Format((map_RevTons(0) * map_Capacity(0)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtRevT_CH1.Text = Format((map_RevTons(1) * map_Capacity(1)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtRevT_CH2.Text = Format((map_RevTons(2) * map_Capacity(2)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtRevT_CH3.Text = Format((map_RevTons(3) * map_Capacity(3)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtRevT_CH4.Text = Format((map_RevTons(4) * map_Capacity(4)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        If ColumnIndexer > 4 Then
            Child_Setpoints.txtRevT_CH5.Text = Format((map_RevTons(5) * map_Capacity(5)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtRevT_CH6.Text = Format((map_RevTons(6) * map_Capacity(6)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtRevT_CH7.Text = Format((map_RevTons(7) * map_Capacity(7)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtRevT_CH8.Text = Format((map_RevTons(8) * map_Capacity(8)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtRevT_CH9.Text = Format((map_RevTons(9) * map_Capacity(9)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        End If

        Child_Setpoints.txtRevS_CH0.Text = Format((map_RevSetpt(0) * map_Capacity(0)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtRevS_CH1.Text = Format((map_RevSetpt(1) * map_Capacity(1)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtRevS_CH2.Text = Format((map_RevSetpt(2) * map_Capacity(2)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtRevS_CH3.Text = Format((map_RevSetpt(3) * map_Capacity(3)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Setpoints.txtRevS_CH4.Text = Format((map_RevSetpt(4) * map_Capacity(4)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        If ColumnIndexer > 4 Then
            Child_Setpoints.txtRevS_CH5.Text = Format((map_RevSetpt(5) * map_Capacity(5)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtRevS_CH6.Text = Format((map_RevSetpt(6) * map_Capacity(6)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtRevS_CH7.Text = Format((map_RevSetpt(7) * map_Capacity(7)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtRevS_CH8.Text = Format((map_RevSetpt(8) * map_Capacity(8)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Child_Setpoints.txtRevS_CH9.Text = Format((map_RevSetpt(9) * map_Capacity(9)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        End If


        ' With bRev2, the stop angles for zones 1 to 4 come from Map(0..3, 45), and the inner zone
        ' boxes get the very same four values, so the two rows always match after this call.
        If bRev2 Then
            Child_Setpoints.txtStopDeg_Zone1.Text = Map(0, 45).ToString
            Child_Setpoints.txtStopDeg_Zone2.Text = Map(1, 45).ToString
            Child_Setpoints.txtStopDeg_Zone3.Text = Map(2, 45).ToString
            Child_Setpoints.txtStopDeg_Zone4.Text = Map(3, 45).ToString

            Child_Setpoints.txtStopDeg_Inner_Zone1.Text = Map(0, 45).ToString
            Child_Setpoints.txtStopDeg_Inner_Zone2.Text = Map(1, 45).ToString
            Child_Setpoints.txtStopDeg_Inner_Zone3.Text = Map(2, 45).ToString
            Child_Setpoints.txtStopDeg_Inner_Zone4.Text = Map(3, 45).ToString
        Else
            ' Without bRev2, the stop angles are fixed strings rather than values read from Map,
            ' again identical for the outer and inner rows.
            Child_Setpoints.txtStopDeg_Zone1.Text = "140"
            Child_Setpoints.txtStopDeg_Zone2.Text = "170"
            Child_Setpoints.txtStopDeg_Zone3.Text = "190"
            Child_Setpoints.txtStopDeg_Zone4.Text = "220"

            Child_Setpoints.txtStopDeg_Inner_Zone1.Text = "140"
            Child_Setpoints.txtStopDeg_Inner_Zone2.Text = "170"
            Child_Setpoints.txtStopDeg_Inner_Zone3.Text = "190"
            Child_Setpoints.txtStopDeg_Inner_Zone4.Text = "220"
        End If

        ' Splits one packed envelope word per zone and channel, putting the high byte in
        ' iEnvelopePer(zone, 0, channel) and the low byte in iEnvelopePer(zone, 1, channel). This
        ' is the same byte split as for the autoset percentages.
        For iZone_Loop = 1 To 5
            ' The channel loop runs to iNum_Channels inclusive, while the text boxes below always
            ' read channels 0 to 9. Entries above iNum_Channels are not refreshed here and show
            ' whatever iEnvelopePer already held.
            For iZone_Channel_Loop = 0 To iNum_Channels
                Select Case iZone_Loop
                    Case 1
                        ' Under bRev2, zone z reads its own Map slot, Map(channel, 39 + z), so
                        ' zone 1 uses 40 and zone 5 uses 44.
                        If bRev2 Then
                            iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = Map(iZone_Channel_Loop, 40)
                        Else
                            ' Without bRev2, every zone reads the same map_AutoSetPct word, so all
                            ' five zones show identical high and low values per channel, matching
                            ' the autoset percentages above.
                            iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = map_AutoSetPct(iZone_Channel_Loop)
                        End If
                        ' The low byte is taken first, then the shift replaces the stored word
                        ' with its high byte. Swapping these two steps would lose the low percent,
                        ' since the second step would mask an already-shifted value.
                        iEnvelopePer(iZone_Loop, 1, iZone_Channel_Loop) = iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) And 255
                        iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) >> 8
                    Case 2
                        If bRev2 Then
                            iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = Map(iZone_Channel_Loop, 41)
                        Else
                            iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = map_AutoSetPct(iZone_Channel_Loop)
                        End If
                        iEnvelopePer(iZone_Loop, 1, iZone_Channel_Loop) = iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) And 255
                        iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) >> 8
                    Case 3
                        If bRev2 Then
                            iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = Map(iZone_Channel_Loop, 42)
                        Else
                            iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = map_AutoSetPct(iZone_Channel_Loop)
                        End If
                        iEnvelopePer(iZone_Loop, 1, iZone_Channel_Loop) = iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) And 255
                        iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) >> 8
                    Case 4
                        If bRev2 Then
                            iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = Map(iZone_Channel_Loop, 43)
                        Else
                            iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = map_AutoSetPct(iZone_Channel_Loop)
                        End If
                        iEnvelopePer(iZone_Loop, 1, iZone_Channel_Loop) = iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) And 255
                        iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) >> 8
                    Case 5
                        If bRev2 Then
                            iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = Map(iZone_Channel_Loop, 44)
                        Else
                            iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = map_AutoSetPct(iZone_Channel_Loop)
                        End If
                        iEnvelopePer(iZone_Loop, 1, iZone_Channel_Loop) = iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) And 255
                        iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) >> 8
                End Select
            Next
        Next

        ' The Integer array elements are assigned straight to Text, relying on VB's implicit
        ' conversion to String. Each zone block fills the high values for channels 0 to 4 and then
        ' the low values, and the other zones repeat the pattern.
        Child_Setpoints.txtChannel0_High_Zone1.Text = iEnvelopePer(1, 0, 0)
        Child_Setpoints.txtChannel1_High_Zone1.Text = iEnvelopePer(1, 0, 1)
        Child_Setpoints.txtChannel2_High_Zone1.Text = iEnvelopePer(1, 0, 2)
        Child_Setpoints.txtChannel3_High_Zone1.Text = iEnvelopePer(1, 0, 3)
        Child_Setpoints.txtChannel4_High_Zone1.Text = iEnvelopePer(1, 0, 4)
        Child_Setpoints.txtChannel0_Low_Zone1.Text = iEnvelopePer(1, 1, 0)
        Child_Setpoints.txtChannel1_Low_Zone1.Text = iEnvelopePer(1, 1, 1)
        Child_Setpoints.txtChannel2_Low_Zone1.Text = iEnvelopePer(1, 1, 2)
        Child_Setpoints.txtChannel3_Low_Zone1.Text = iEnvelopePer(1, 1, 3)
        Child_Setpoints.txtChannel4_Low_Zone1.Text = iEnvelopePer(1, 1, 4)

        Child_Setpoints.txtChannel0_High_Zone2.Text = iEnvelopePer(2, 0, 0)
        Child_Setpoints.txtChannel1_High_Zone2.Text = iEnvelopePer(2, 0, 1)
        Child_Setpoints.txtChannel2_High_Zone2.Text = iEnvelopePer(2, 0, 2)
        Child_Setpoints.txtChannel3_High_Zone2.Text = iEnvelopePer(2, 0, 3)
        Child_Setpoints.txtChannel4_High_Zone2.Text = iEnvelopePer(2, 0, 4)
        Child_Setpoints.txtChannel0_Low_Zone2.Text = iEnvelopePer(2, 1, 0)
        Child_Setpoints.txtChannel1_Low_Zone2.Text = iEnvelopePer(2, 1, 1)
        Child_Setpoints.txtChannel2_Low_Zone2.Text = iEnvelopePer(2, 1, 2)
        Child_Setpoints.txtChannel3_Low_Zone2.Text = iEnvelopePer(2, 1, 3)
        Child_Setpoints.txtChannel4_Low_Zone2.Text = iEnvelopePer(2, 1, 4)

        Child_Setpoints.txtChannel0_High_Zone3.Text = iEnvelopePer(3, 0, 0)
        Child_Setpoints.txtChannel1_High_Zone3.Text = iEnvelopePer(3, 0, 1)
        Child_Setpoints.txtChannel2_High_Zone3.Text = iEnvelopePer(3, 0, 2)
        Child_Setpoints.txtChannel3_High_Zone3.Text = iEnvelopePer(3, 0, 3)
        Child_Setpoints.txtChannel4_High_Zone3.Text = iEnvelopePer(3, 0, 4)
        Child_Setpoints.txtChannel0_Low_Zone3.Text = iEnvelopePer(3, 1, 0)
        Child_Setpoints.txtChannel1_Low_Zone3.Text = iEnvelopePer(3, 1, 1)
        Child_Setpoints.txtChannel2_Low_Zone3.Text = iEnvelopePer(3, 1, 2)
        Child_Setpoints.txtChannel3_Low_Zone3.Text = iEnvelopePer(3, 1, 3)
        Child_Setpoints.txtChannel4_Low_Zone3.Text = iEnvelopePer(3, 1, 4)

        Child_Setpoints.txtChannel0_High_Zone4.Text = iEnvelopePer(4, 0, 0)
        Child_Setpoints.txtChannel1_High_Zone4.Text = iEnvelopePer(4, 0, 1)
        Child_Setpoints.txtChannel2_High_Zone4.Text = iEnvelopePer(4, 0, 2)
        Child_Setpoints.txtChannel3_High_Zone4.Text = iEnvelopePer(4, 0, 3)
        Child_Setpoints.txtChannel4_High_Zone4.Text = iEnvelopePer(4, 0, 4)
        Child_Setpoints.txtChannel0_Low_Zone4.Text = iEnvelopePer(4, 1, 0)
        Child_Setpoints.txtChannel1_Low_Zone4.Text = iEnvelopePer(4, 1, 1)
        Child_Setpoints.txtChannel2_Low_Zone4.Text = iEnvelopePer(4, 1, 2)
        Child_Setpoints.txtChannel3_Low_Zone4.Text = iEnvelopePer(4, 1, 3)
        Child_Setpoints.txtChannel4_Low_Zone4.Text = iEnvelopePer(4, 1, 4)

        Child_Setpoints.txtChannel0_High_Zone5.Text = iEnvelopePer(5, 0, 0)
        Child_Setpoints.txtChannel1_High_Zone5.Text = iEnvelopePer(5, 0, 1)
        Child_Setpoints.txtChannel2_High_Zone5.Text = iEnvelopePer(5, 0, 2)
        Child_Setpoints.txtChannel3_High_Zone5.Text = iEnvelopePer(5, 0, 3)
        Child_Setpoints.txtChannel4_High_Zone5.Text = iEnvelopePer(5, 0, 4)
        Child_Setpoints.txtChannel0_Low_Zone5.Text = iEnvelopePer(5, 1, 0)
        Child_Setpoints.txtChannel1_Low_Zone5.Text = iEnvelopePer(5, 1, 1)
        Child_Setpoints.txtChannel2_Low_Zone5.Text = iEnvelopePer(5, 1, 2)
        Child_Setpoints.txtChannel3_Low_Zone5.Text = iEnvelopePer(5, 1, 3)
        Child_Setpoints.txtChannel4_Low_Zone5.Text = iEnvelopePer(5, 1, 4)

        ' Envelope boxes for channels 5 to 9 in all five zones are filled only when ColumnIndexer
        ' is above 4, matching the guard on the per-channel rows.
        If ColumnIndexer > 4 Then
            Child_Setpoints.txtChannel5_High_Zone1.Text = iEnvelopePer(1, 0, 5)
            Child_Setpoints.txtChannel6_High_Zone1.Text = iEnvelopePer(1, 0, 6)
            Child_Setpoints.txtChannel7_High_Zone1.Text = iEnvelopePer(1, 0, 7)
            Child_Setpoints.txtChannel8_High_Zone1.Text = iEnvelopePer(1, 0, 8)
            Child_Setpoints.txtChannel9_High_Zone1.Text = iEnvelopePer(1, 0, 9)
            Child_Setpoints.txtChannel5_Low_Zone1.Text = iEnvelopePer(1, 1, 5)
            Child_Setpoints.txtChannel6_Low_Zone1.Text = iEnvelopePer(1, 1, 6)
            Child_Setpoints.txtChannel7_Low_Zone1.Text = iEnvelopePer(1, 1, 7)
            Child_Setpoints.txtChannel8_Low_Zone1.Text = iEnvelopePer(1, 1, 8)
            Child_Setpoints.txtChannel9_Low_Zone1.Text = iEnvelopePer(1, 1, 9)

            Child_Setpoints.txtChannel5_High_Zone2.Text = iEnvelopePer(2, 0, 5)
            Child_Setpoints.txtChannel6_High_Zone2.Text = iEnvelopePer(2, 0, 6)
            Child_Setpoints.txtChannel7_High_Zone2.Text = iEnvelopePer(2, 0, 7)
            Child_Setpoints.txtChannel8_High_Zone2.Text = iEnvelopePer(2, 0, 8)
            Child_Setpoints.txtChannel9_High_Zone2.Text = iEnvelopePer(2, 0, 9)
            Child_Setpoints.txtChannel5_Low_Zone2.Text = iEnvelopePer(2, 1, 5)
            Child_Setpoints.txtChannel6_Low_Zone2.Text = iEnvelopePer(2, 1, 6)
            Child_Setpoints.txtChannel7_Low_Zone2.Text = iEnvelopePer(2, 1, 7)
            Child_Setpoints.txtChannel8_Low_Zone2.Text = iEnvelopePer(2, 1, 8)
            Child_Setpoints.txtChannel9_Low_Zone2.Text = iEnvelopePer(2, 1, 9)

            Child_Setpoints.txtChannel5_High_Zone3.Text = iEnvelopePer(3, 0, 5)
            Child_Setpoints.txtChannel6_High_Zone3.Text = iEnvelopePer(3, 0, 6)
            Child_Setpoints.txtChannel7_High_Zone3.Text = iEnvelopePer(3, 0, 7)
            Child_Setpoints.txtChannel8_High_Zone3.Text = iEnvelopePer(3, 0, 8)
            Child_Setpoints.txtChannel9_High_Zone3.Text = iEnvelopePer(3, 0, 9)
            Child_Setpoints.txtChannel5_Low_Zone3.Text = iEnvelopePer(3, 1, 5)
            Child_Setpoints.txtChannel6_Low_Zone3.Text = iEnvelopePer(3, 1, 6)
            Child_Setpoints.txtChannel7_Low_Zone3.Text = iEnvelopePer(3, 1, 7)
            Child_Setpoints.txtChannel8_Low_Zone3.Text = iEnvelopePer(3, 1, 8)
            Child_Setpoints.txtChannel9_Low_Zone3.Text = iEnvelopePer(3, 1, 9)

            Child_Setpoints.txtChannel5_High_Zone4.Text = iEnvelopePer(4, 0, 5)
            Child_Setpoints.txtChannel6_High_Zone4.Text = iEnvelopePer(4, 0, 6)
            Child_Setpoints.txtChannel7_High_Zone4.Text = iEnvelopePer(4, 0, 7)
            Child_Setpoints.txtChannel8_High_Zone4.Text = iEnvelopePer(4, 0, 8)
            Child_Setpoints.txtChannel9_High_Zone4.Text = iEnvelopePer(4, 0, 9)
            Child_Setpoints.txtChannel5_Low_Zone4.Text = iEnvelopePer(4, 1, 5)
            Child_Setpoints.txtChannel6_Low_Zone4.Text = iEnvelopePer(4, 1, 6)
            Child_Setpoints.txtChannel7_Low_Zone4.Text = iEnvelopePer(4, 1, 7)
            Child_Setpoints.txtChannel8_Low_Zone4.Text = iEnvelopePer(4, 1, 8)
            Child_Setpoints.txtChannel9_Low_Zone4.Text = iEnvelopePer(4, 1, 9)

            Child_Setpoints.txtChannel5_High_Zone5.Text = iEnvelopePer(5, 0, 5)
            Child_Setpoints.txtChannel6_High_Zone5.Text = iEnvelopePer(5, 0, 6)
            Child_Setpoints.txtChannel7_High_Zone5.Text = iEnvelopePer(5, 0, 7)
            Child_Setpoints.txtChannel8_High_Zone5.Text = iEnvelopePer(5, 0, 8)
            Child_Setpoints.txtChannel9_High_Zone5.Text = iEnvelopePer(5, 0, 9)
            Child_Setpoints.txtChannel5_Low_Zone5.Text = iEnvelopePer(5, 1, 5)
            Child_Setpoints.txtChannel6_Low_Zone5.Text = iEnvelopePer(5, 1, 6)
            Child_Setpoints.txtChannel7_Low_Zone5.Text = iEnvelopePer(5, 1, 7)
            Child_Setpoints.txtChannel8_Low_Zone5.Text = iEnvelopePer(5, 1, 8)
            Child_Setpoints.txtChannel9_Low_Zone5.Text = iEnvelopePer(5, 1, 9)
        End If

        ' bAutoSet(9) decides the lock state: when it is off the autoset messages are hidden, and
        ' when it is on they are shown. The labels are updated on every call, but the text boxes
        ' are toggled only on a change.
        If Not bAutoSet(9) Then
            Child_Setpoints.lblAutoSetMessage1.Visible = False
            Child_Setpoints.lblAutoSetMessage2.Visible = False

            ' bAutoSetChanged is cleared here so the enable pass runs once per change rather than
            ' on every refresh. Whatever sets bAutoSet(9) must also set this flag, or the boxes
            ' keep their previous state. Channels 5 to 9 are enabled regardless of ColumnIndexer.
            If bAutoSetChanged Then
                bAutoSetChanged = False

                Child_Setpoints.txtHS_CH0.Enabled = True
                Child_Setpoints.txtHS_CH1.Enabled = True
                Child_Setpoints.txtHS_CH2.Enabled = True
                Child_Setpoints.txtHS_CH3.Enabled = True
                Child_Setpoints.txtHS_CH4.Enabled = True

                Child_Setpoints.txtLS_CH0.Enabled = True
                Child_Setpoints.txtLS_CH1.Enabled = True
                Child_Setpoints.txtLS_CH2.Enabled = True
                Child_Setpoints.txtLS_CH3.Enabled = True
                Child_Setpoints.txtLS_CH4.Enabled = True

                Child_Setpoints.txtHS_CH5.Enabled = True
                Child_Setpoints.txtHS_CH6.Enabled = True
                Child_Setpoints.txtHS_CH7.Enabled = True
                Child_Setpoints.txtHS_CH8.Enabled = True
                Child_Setpoints.txtHS_CH9.Enabled = True

                Child_Setpoints.txtLS_CH5.Enabled = True
                Child_Setpoints.txtLS_CH6.Enabled = True
                Child_Setpoints.txtLS_CH7.Enabled = True
                Child_Setpoints.txtLS_CH8.Enabled = True
                Child_Setpoints.txtLS_CH9.Enabled = True
            End If

        Else
            ' These labels are shown on every refresh while bAutoSet(9) is set, whether or not
            ' bAutoSetChanged is set.
            Child_Setpoints.lblAutoSetMessage1.Visible = True
            Child_Setpoints.lblAutoSetMessage2.Visible = True

            ' This mirrors the branch above: on a change, the high and low setpoint boxes for all
            ' ten channels are disabled while autoset is on. The flag is then cleared so later
            ' refreshes leave them alone.
            If bAutoSetChanged Then
                bAutoSetChanged = False

                Child_Setpoints.txtHS_CH0.Enabled = False
                Child_Setpoints.txtHS_CH1.Enabled = False
                Child_Setpoints.txtHS_CH2.Enabled = False
                Child_Setpoints.txtHS_CH3.Enabled = False
                Child_Setpoints.txtHS_CH4.Enabled = False

                Child_Setpoints.txtLS_CH0.Enabled = False
                Child_Setpoints.txtLS_CH1.Enabled = False
                Child_Setpoints.txtLS_CH2.Enabled = False
                Child_Setpoints.txtLS_CH3.Enabled = False
                Child_Setpoints.txtLS_CH4.Enabled = False

                Child_Setpoints.txtHS_CH5.Enabled = False
                Child_Setpoints.txtHS_CH6.Enabled = False
                Child_Setpoints.txtHS_CH7.Enabled = False
                Child_Setpoints.txtHS_CH8.Enabled = False
                Child_Setpoints.txtHS_CH9.Enabled = False

                Child_Setpoints.txtLS_CH5.Enabled = False
                Child_Setpoints.txtLS_CH6.Enabled = False
                Child_Setpoints.txtLS_CH7.Enabled = False
                Child_Setpoints.txtLS_CH8.Enabled = False
                Child_Setpoints.txtLS_CH9.Enabled = False
            End If
        End If

    End Sub

End Class
