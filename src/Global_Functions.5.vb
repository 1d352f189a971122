' Writes the current job's setpoints and percent envelopes to a keyed text file under the job
' directory. Create_Job_OPC first splits packed percent words into separate high and low bytes.
' The per-channel words come from map_AutoSetPct and go into a local table. The per-zone words
' come from Map when bRev2 is set, otherwise from map_AutoSetPct, and go into the shared
' iEnvelopePer array. It then overwrites Data_Dir\Job\<Job_Lookup>.dat with one Key=value line per
' setting: capacity-scaled tonnage values, the byte-split percents, zone stop degrees, zone
' envelopes and a tonnage mode name. Success is reported to the monitor window and the log, while
' a write failure shows a message box instead.
Imports System.IO

Partial Module Global_Functions

    ''' <summary>
    ''' Builds and saves the job file named Job_Lookup from module-level state and returns nothing.
    ''' It reads the map_ arrays, Map, bRev2, Job_Settings and the OPC_ names directly, so they must
    ''' be filled before the call. As a side effect iEnvelopePer for zones 1 to 5 is overwritten, so
    ''' later readers see split bytes, not packed words.
    ''' </summary>
    Public Sub Create_Job_OPC(ByVal Job_Lookup As String)
        Dim i As Integer
        ' iPct(i, 0) ends up holding the high byte and iPct(i, 1) the low byte of channel i's
        ' packed percent word. The bound of 9 gives channels 0 to 9, matching the ten HighPer and
        ' LowPer keys written below.
        Dim iPct(9, 1) As Integer
        Dim iZone As Integer
        Dim iChannel As Integer
        For i = 0 To 9
            ' Each word is split in place: for 2580 (hex 0A14) the low byte is 2580 And 255 = 20
            ' and the high byte is 2580 >> 8 = 10.
            iPct(i, 0) = map_AutoSetPct(i)
            ' The low byte must be taken before the shift on the next line, because the shift
            ' overwrites the packed value held in column 0.
            iPct(i, 1) = iPct(i, 0) And 255 'low percent
            iPct(i, 0) = iPct(i, 0) >> 8    'high percent
        Next
        ' Fills iEnvelopePer(zone, 0 for high or 1 for low, channel) for zones 1 to 5. The channel
        ' loop stops at iNum_Channels while the writer below always reads channels 0 to 9, so
        ' entries past iNum_Channels keep whatever iEnvelopePer already held.
        For iZone = 1 To 5              'Zone
            For iChannel = 0 To iNum_Channels   'Channel
                ' The five cases differ only in the Map column read, 40 for zone 1 up to 44 for
                ' zone 5. Without bRev2 every zone gets the same map_AutoSetPct word, so all five
                ' zones write identical envelopes.
                Select Case iZone
                    Case 1
                        If bRev2 Then
                            ' Rev2 keeps a separate packed word for each zone and channel in Map,
                            ' with zone 1 in column 40.
                            iEnvelopePer(iZone, 0, iChannel) = Map(iChannel, 40)
                        Else
                            iEnvelopePer(iZone, 0, iChannel) = map_AutoSetPct(iChannel)
                        End If
                        ' Same in-place split as above: the low byte goes into slot 1 first, then
                        ' slot 0 is shifted down to its high byte. Swapping these two lines would
                        ' store the high byte in both slots.
                        iEnvelopePer(iZone, 1, iChannel) = iEnvelopePer(iZone, 0, iChannel) And 255 'low percent
                        iEnvelopePer(iZone, 0, iChannel) = iEnvelopePer(iZone, 0, iChannel) >> 8    'high percent
                    Case 2
                        If bRev2 Then
                            iEnvelopePer(iZone, 0, iChannel) = Map(iChannel, 41)
                        Else
                            iEnvelopePer(iZone, 0, iChannel) = map_AutoSetPct(iChannel)
                        End If
                        iEnvelopePer(iZone, 1, iChannel) = iEnvelopePer(iZone, 0, iChannel) And 255 'low percent
                        iEnvelopePer(iZone, 0, iChannel) = iEnvelopePer(iZone, 0, iChannel) >> 8    'high percent
                    Case 3
                        If bRev2 Then
                            iEnvelopePer(iZone, 0, iChannel) = Map(iChannel, 42)
                        Else
                            iEnvelopePer(iZone, 0, iChannel) = map_AutoSetPct(iChannel)
                        End If
                        iEnvelopePer(iZone, 1, iChannel) = iEnvelopePer(iZone, 0, iChannel) And 255 'low percent
                        iEnvelopePer(iZone, 0, iChannel) = iEnvelopePer(iZone, 0, iChannel) >> 8    'high percent
                    Case 4
                        If bRev2 Then
                            iEnvelopePer(iZone, 0, iChannel) = Map(iChannel, 43)
                        Else
                            iEnvelopePer(iZone, 0, iChannel) = map_AutoSetPct(iChannel)
                        End If
                        iEnvelopePer(iZone, 1, iChannel) = iEnvelopePer(iZone, 0, iChannel) And 255 'low percent
                        iEnvelopePer(iZone, 0, iChannel) = iEnvelopePer(iZone, 0, iChannel) >> 8    'high percent
                    Case 5
                        If bRev2 Then
                            ' Zone 5, the last case, reads Map column 44 and splits it in the same
                            ' order.
                            iEnvelopePer(iZone, 0, iChannel) = Map(iChannel, 44)
                        Else
                            iEnvelopePer(iZone, 0, iChannel) = map_AutoSetPct(iChannel)
                        End If
                        iEnvelopePer(iZone, 1, iChannel) = iEnvelopePer(iZone, 0, iChannel) And 255 'low percent
                        iEnvelopePer(iZone, 0, iChannel) = iEnvelopePer(iZone, 0, iChannel) >> 8    'high percent
                End Select
            Next
        Next
        ' Append is False, so an existing file with this name is truncated and replaced. The
        ' writer is opened before the Try, so a missing Job folder or a bad name raises to the
        ' caller rather than reaching the message box in the Catch.
        Dim sJobSettings As New StreamWriter(Data_Dir & "\Job\" & Job_Lookup & ".dat", False)
        Try
            ' When the first job-settings label is "Job #", the section header is the job number
            ' alone. Otherwise the bolster name is appended after an underscore, for example
            ' [1234_B2]. The Name key below always carries both parts.
            If Job_Settings(0) = "Job #" Then
                sJobSettings.WriteLine("[" & OPC_Job & "]")
            Else
                sJobSettings.WriteLine("[" & OPC_Job & "_" & OPC_Bolster & "]")
            End If
            sJobSettings.WriteLine("Number=" & OPC_Job)
            sJobSettings.WriteLine("Name=" & OPC_Job & "_" & OPC_Bolster)
            sJobSettings.WriteLine("Description=" & OPC_Job)
            ' Converts a raw value to display tonnage: raw times channel capacity over 1024,
            ' divided by 10 ^ Hardware_DP_Int, then rounded to that many decimals. With raw 300,
            ' capacity 1000 and Hardware_DP_Int 1, 300000 / 1024 = 292.96875, /10 = 29.296875,
            ' rounded to 29.3. VB's / is floating-point division, so nothing is truncated before
            ' the round.
            sJobSettings.WriteLine("HighSet_0=" & (Math.Round(((map_HiSetpt(0) * map_Capacity(0)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("HighSet_1=" & (Math.Round(((map_HiSetpt(1) * map_Capacity(1)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("HighSet_2=" & (Math.Round(((map_HiSetpt(2) * map_Capacity(2)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("HighSet_3=" & (Math.Round(((map_HiSetpt(3) * map_Capacity(3)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("HighSet_4=" & (Math.Round(((map_HiSetpt(4) * map_Capacity(4)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            ' Low setpoints use the same capacity scaling as the high ones, channels 0 to 4 here.
            sJobSettings.WriteLine("LowSet_0=" & (Math.Round(((map_LoSetpt(0) * map_Capacity(0)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("LowSet_1=" & (Math.Round(((map_LoSetpt(1) * map_Capacity(1)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("LowSet_2=" & (Math.Round(((map_LoSetpt(2) * map_Capacity(2)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("LowSet_3=" & (Math.Round(((map_LoSetpt(3) * map_Capacity(3)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("LowSet_4=" & (Math.Round(((map_LoSetpt(4) * map_Capacity(4)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            ' Percent keys carry the raw high and low bytes from iPct, not a scaled number.
            ' Channels 5 to 9 are written in a second block further down.
            sJobSettings.WriteLine("HighPer_0=" & iPct(0, 0).ToString)
            sJobSettings.WriteLine("HighPer_1=" & iPct(1, 0).ToString)
            sJobSettings.WriteLine("HighPer_2=" & iPct(2, 0).ToString)
            sJobSettings.WriteLine("HighPer_3=" & iPct(3, 0).ToString)
            sJobSettings.WriteLine("HighPer_4=" & iPct(4, 0).ToString)
            sJobSettings.WriteLine("LowPer_0=" & iPct(0, 1).ToString)
            sJobSettings.WriteLine("LowPer_1=" & iPct(1, 1).ToString)
            sJobSettings.WriteLine("LowPer_2=" & iPct(2, 1).ToString)
            sJobSettings.WriteLine("LowPer_3=" & iPct(3, 1).ToString)
            sJobSettings.WriteLine("LowPer_4=" & iPct(4, 1).ToString)
            ' Benchmark and Reverse values reuse the tonnage scaling formula, each paired with the
            ' same channel's capacity.
            sJobSettings.WriteLine("Benchmark_0=" & (Math.Round(((map_BMarkTons(0) * map_Capacity(0)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Benchmark_1=" & (Math.Round(((map_BMarkTons(1) * map_Capacity(1)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Benchmark_2=" & (Math.Round(((map_BMarkTons(2) * map_Capacity(2)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Benchmark_3=" & (Math.Round(((map_BMarkTons(3) * map_Capacity(3)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Benchmark_4=" & (Math.Round(((map_BMarkTons(4) * map_Capacity(4)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Reverse_0=" & (Math.Round(((map_RevSetpt(0) * map_Capacity(0)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Reverse_1=" & (Math.Round(((map_RevSetpt(1) * map_Capacity(1)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Reverse_2=" & (Math.Round(((map_RevSetpt(2) * map_Capacity(2)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Reverse_3=" & (Math.Round(((map_RevSetpt(3) * map_Capacity(3)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Reverse_4=" & (Math.Round(((map_RevSetpt(4) * map_Capacity(4)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            ' Only four stop-degree keys are written, although five zones of envelopes follow.
            ' Rev2 reads them from Map column 45, rows 0 to 3; otherwise fixed degree values are
            ' written.
            If bRev2 Then
                sJobSettings.WriteLine("Zone_1_Stop_Degree=" & Map(0, 45).ToString)
                sJobSettings.WriteLine("Zone_2_Stop_Degree=" & Map(1, 45).ToString)
                sJobSettings.WriteLine("Zone_3_Stop_Degree=" & Map(2, 45).ToString)
                sJobSettings.WriteLine("Zone_4_Stop_Degree=" & Map(3, 45).ToString)
            Else
                sJobSettings.WriteLine("Zone_1_Stop_Degree=140")
                sJobSettings.WriteLine("Zone_2_Stop_Degree=170")
                sJobSettings.WriteLine("Zone_3_Stop_Degree=190")
                sJobSettings.WriteLine("Zone_4_Stop_Degree=220")
            End If
            ' Zone envelope keys read the bytes prepared by the zone loop above: slot 0 feeds the
            ' High key and slot 1 the Low key, channels 0 to 4 here.
            sJobSettings.WriteLine("Zone_1_Ch0_High=" & iEnvelopePer(1, 0, 0))
            sJobSettings.WriteLine("Zone_1_Ch1_High=" & iEnvelopePer(1, 0, 1))
            sJobSettings.WriteLine("Zone_1_Ch2_High=" & iEnvelopePer(1, 0, 2))
            sJobSettings.WriteLine("Zone_1_Ch3_High=" & iEnvelopePer(1, 0, 3))
            sJobSettings.WriteLine("Zone_1_Ch4_High=" & iEnvelopePer(1, 0, 4))
            sJobSettings.WriteLine("Zone_1_Ch0_Low=" & iEnvelopePer(1, 1, 0))
            sJobSettings.WriteLine("Zone_1_Ch1_Low=" & iEnvelopePer(1, 1, 1))
            sJobSettings.WriteLine("Zone_1_Ch2_Low=" & iEnvelopePer(1, 1, 2))
            sJobSettings.WriteLine("Zone_1_Ch3_Low=" & iEnvelopePer(1, 1, 3))
            sJobSettings.WriteLine("Zone_1_Ch4_Low=" & iEnvelopePer(1, 1, 4))
            sJobSettings.WriteLine("Zone_2_Ch0_High=" & iEnvelopePer(2, 0, 0))
            sJobSettings.WriteLine("Zone_2_Ch1_High=" & iEnvelopePer(2, 0, 1))
            sJobSettings.WriteLine("Zone_2_Ch2_High=" & iEnvelopePer(2, 0, 2))
            sJobSettings.WriteLine("Zone_2_Ch3_High=" & iEnvelopePer(2, 0, 3))
            sJobSettings.WriteLine("Zone_2_Ch4_High=" & iEnvelopePer(2, 0, 4))
            sJobSettings.WriteLine("Zone_2_Ch0_Low=" & iEnvelopePer(2, 1, 0))
            sJobSettings.WriteLine("Zone_2_Ch1_Low=" & iEnvelopePer(2, 1, 1))
            sJobSettings.WriteLine("Zone_2_Ch2_Low=" & iEnvelopePer(2, 1, 2))
            sJobSettings.WriteLine("Zone_2_Ch3_Low=" & iEnvelopePer(2, 1, 3))
            sJobSettings.WriteLine("Zone_2_Ch4_Low=" & iEnvelopePer(2, 1, 4))
            sJobSettings.WriteLine("Zone_3_Ch0_High=" & iEnvelopePer(3, 0, 0))
            sJobSettings.WriteLine("Zone_3_Ch1_High=" & iEnvelopePer(3, 0, 1))
            sJobSettings.WriteLine("Zone_3_Ch2_High=" & iEnvelopePer(3, 0, 2))
            sJobSettings.WriteLine("Zone_3_Ch3_High=" & iEnvelopePer(3, 0, 3))
            sJobSettings.WriteLine("Zone_3_Ch4_High=" & iEnvelopePer(3, 0, 4))
            sJobSettings.WriteLine("Zone_3_Ch0_Low=" & iEnvelopePer(3, 1, 0))
            sJobSettings.WriteLine("Zone_3_Ch1_Low=" & iEnvelopePer(3, 1, 1))
            sJobSettings.WriteLine("Zone_3_Ch2_Low=" & iEnvelopePer(3, 1, 2))
            sJobSettings.WriteLine("Zone_3_Ch3_Low=" & iEnvelopePer(3, 1, 3))
            sJobSettings.WriteLine("Zone_3_Ch4_Low=" & iEnvelopePer(3, 1, 4))
            sJobSettings.WriteLine("Zone_4_Ch0_High=" & iEnvelopePer(4, 0, 0))
            sJobSettings.WriteLine("Zone_4_Ch1_High=" & iEnvelopePer(4, 0, 1))
            sJobSettings.WriteLine("Zone_4_Ch2_High=" & iEnvelopePer(4, 0, 2))
            sJobSettings.WriteLine("Zone_4_Ch3_High=" & iEnvelopePer(4, 0, 3))
            sJobSettings.WriteLine("Zone_4_Ch4_High=" & iEnvelopePer(4, 0, 4))
            sJobSettings.WriteLine("Zone_4_Ch0_Low=" & iEnvelopePer(4, 1, 0))
            sJobSettings.WriteLine("Zone_4_Ch1_Low=" & iEnvelopePer(4, 1, 1))
            sJobSettings.WriteLine("Zone_4_Ch2_Low=" & iEnvelopePer(4, 1, 2))
            sJobSettings.WriteLine("Zone_4_Ch3_Low=" & iEnvelopePer(4, 1, 3))
            sJobSettings.WriteLine("Zone_4_Ch4_Low=" & iEnvelopePer(4, 1, 4))
            sJobSettings.WriteLine("Zone_5_Ch0_High=" & iEnvelopePer(5, 0, 0))
            sJobSettings.WriteLine("Zone_5_Ch1_High=" & iEnvelopePer(5, 0, 1))
            sJobSettings.WriteLine("Zone_5_Ch2_High=" & iEnvelopePer(5, 0, 2))
            sJobSettings.WriteLine("Zone_5_Ch3_High=" & iEnvelopePer(5, 0, 3))
            sJobSettings.WriteLine("Zone_5_Ch4_High=" & iEnvelopePer(5, 0, 4))
            sJobSettings.WriteLine("Zone_5_Ch0_Low=" & iEnvelopePer(5, 1, 0))
            sJobSettings.WriteLine("Zone_5_Ch1_Low=" & iEnvelopePer(5, 1, 1))
            sJobSettings.WriteLine("Zone_5_Ch2_Low=" & iEnvelopePer(5, 1, 2))
            sJobSettings.WriteLine("Zone_5_Ch3_Low=" & iEnvelopePer(5, 1, 3))
            sJobSettings.WriteLine("Zone_5_Ch4_Low=" & iEnvelopePer(5, 1, 4))
            ' This second block repeats the same key groups and formulas for channels 5 to 9, in
            ' the same order as the channel 0 to 4 block: setpoints, percents, benchmarks,
            ' reverse, then zone envelopes.
            sJobSettings.WriteLine("HighSet_5=" & (Math.Round(((map_HiSetpt(5) * map_Capacity(5)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("HighSet_6=" & (Math.Round(((map_HiSetpt(6) * map_Capacity(6)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("HighSet_7=" & (Math.Round(((map_HiSetpt(7) * map_Capacity(7)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("HighSet_8=" & (Math.Round(((map_HiSetpt(8) * map_Capacity(8)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("HighSet_9=" & (Math.Round(((map_HiSetpt(9) * map_Capacity(9)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("LowSet_5=" & (Math.Round(((map_LoSetpt(5) * map_Capacity(5)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("LowSet_6=" & (Math.Round(((map_LoSetpt(6) * map_Capacity(6)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("LowSet_7=" & (Math.Round(((map_LoSetpt(7) * map_Capacity(7)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("LowSet_8=" & (Math.Round(((map_LoSetpt(8) * map_Capacity(8)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("LowSet_9=" & (Math.Round(((map_LoSetpt(9) * map_Capacity(9)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("HighPer_5=" & iPct(5, 0).ToString)
            sJobSettings.WriteLine("HighPer_6=" & iPct(6, 0).ToString)
            sJobSettings.WriteLine("HighPer_7=" & iPct(7, 0).ToString)
            sJobSettings.WriteLine("HighPer_8=" & iPct(8, 0).ToString)
            sJobSettings.WriteLine("HighPer_9=" & iPct(9, 0).ToString)
            sJobSettings.WriteLine("LowPer_5=" & iPct(5, 1).ToString)
            sJobSettings.WriteLine("LowPer_6=" & iPct(6, 1).ToString)
            sJobSettings.WriteLine("LowPer_7=" & iPct(7, 1).ToString)
            sJobSettings.WriteLine("LowPer_8=" & iPct(8, 1).ToString)
            sJobSettings.WriteLine("LowPer_9=" & iPct(9, 1).ToString)
            sJobSettings.WriteLine("Benchmark_5=" & (Math.Round(((map_BMarkTons(5) * map_Capacity(5)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Benchmark_6=" & (Math.Round(((map_BMarkTons(6) * map_Capacity(6)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Benchmark_7=" & (Math.Round(((map_BMarkTons(7) * map_Capacity(7)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Benchmark_8=" & (Math.Round(((map_BMarkTons(8) * map_Capacity(8)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Benchmark_9=" & (Math.Round(((map_BMarkTons(9) * map_Capacity(9)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Reverse_5=" & (Math.Round(((map_RevSetpt(5) * map_Capacity(5)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Reverse_6=" & (Math.Round(((map_RevSetpt(6) * map_Capacity(6)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Reverse_7=" & (Math.Round(((map_RevSetpt(7) * map_Capacity(7)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Reverse_8=" & (Math.Round(((map_RevSetpt(8) * map_Capacity(8)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            sJobSettings.WriteLine("Reverse_9=" & (Math.Round(((map_RevSetpt(9) * map_Capacity(9)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            ' Zone envelopes for channels 5 to 9 close the channel data. These entries hold fresh
            ' values only when iNum_Channels reaches 9 in the loop above.
            sJobSettings.WriteLine("Zone_1_Ch5_High=" & iEnvelopePer(1, 0, 5))
            sJobSettings.WriteLine("Zone_1_Ch6_High=" & iEnvelopePer(1, 0, 6))
            sJobSettings.WriteLine("Zone_1_Ch7_High=" & iEnvelopePer(1, 0, 7))
            sJobSettings.WriteLine("Zone_1_Ch8_High=" & iEnvelopePer(1, 0, 8))
            sJobSettings.WriteLine("Zone_1_Ch9_High=" & iEnvelopePer(1, 0, 9))
            sJobSettings.WriteLine("Zone_1_Ch5_Low=" & iEnvelopePer(1, 1, 5))
            sJobSettings.WriteLine("Zone_1_Ch6_Low=" & iEnvelopePer(1, 1, 6))
            sJobSettings.WriteLine("Zone_1_Ch7_Low=" & iEnvelopePer(1, 1, 7))
            sJobSettings.WriteLine("Zone_1_Ch8_Low=" & iEnvelopePer(1, 1, 8))
            sJobSettings.WriteLine("Zone_1_Ch9_Low=" & iEnvelopePer(1, 1, 9))
            sJobSettings.WriteLine("Zone_2_Ch5_High=" & iEnvelopePer(2, 0, 5))
            sJobSettings.WriteLine("Zone_2_Ch6_High=" & iEnvelopePer(2, 0, 6))
            sJobSettings.WriteLine("Zone_2_Ch7_High=" & iEnvelopePer(2, 0, 7))
            sJobSettings.WriteLine("Zone_2_Ch8_High=" & iEnvelopePer(2, 0, 8))
            sJobSettings.WriteLine("Zone_2_Ch9_High=" & iEnvelopePer(2, 0, 9))
            sJobSettings.WriteLine("Zone_2_Ch5_Low=" & iEnvelopePer(2, 1, 5))
            sJobSettings.WriteLine("Zone_2_Ch6_Low=" & iEnvelopePer(2, 1, 6))
            sJobSettings.WriteLine("Zone_2_Ch7_Low=" & iEnvelopePer(2, 1, 7))
            sJobSettings.WriteLine("Zone_2_Ch8_Low=" & iEnvelopePer(2, 1, 8))
            sJobSettings.WriteLine("Zone_2_Ch9_Low=" & iEnvelopePer(2, 1, 9))
            sJobSettings.WriteLine("Zone_3_Ch5_High=" & iEnvelopePer(3, 0, 5))
            sJobSettings.WriteLine("Zone_3_Ch6_High=" & iEnvelopePer(3, 0, 6))
            sJobSettings.WriteLine("Zone_3_Ch7_High=" & iEnvelopePer(3, 0, 7))
            sJobSettings.WriteLine("Zone_3_Ch8_High=" & iEnvelopePer(3, 0, 8))
            sJobSettings.WriteLine("Zone_3_Ch9_High=" & iEnvelopePer(3, 0, 9))
            sJobSettings.WriteLine("Zone_3_Ch5_Low=" & iEnvelopePer(3, 1, 5))
            sJobSettings.WriteLine("Zone_3_Ch6_Low=" & iEnvelopePer(3, 1, 6))
            sJobSettings.WriteLine("Zone_3_Ch7_Low=" & iEnvelopePer(3, 1, 7))
            sJobSettings.WriteLine("Zone_3_Ch8_Low=" & iEnvelopePer(3, 1, 8))
            sJobSettings.WriteLine("Zone_3_Ch9_Low=" & iEnvelopePer(3, 1, 9))
            sJobSettings.WriteLine("Zone_4_Ch5_High=" & iEnvelopePer(4, 0, 5))
            sJobSettings.WriteLine("Zone_4_Ch6_High=" & iEnvelopePer(4, 0, 6))
            sJobSettings.WriteLine("Zone_4_Ch7_High=" & iEnvelopePer(4, 0, 7))
            sJobSettings.WriteLine("Zone_4_Ch8_High=" & iEnvelopePer(4, 0, 8))
            sJobSettings.WriteLine("Zone_4_Ch9_High=" & iEnvelopePer(4, 0, 9))
            sJobSettings.WriteLine("Zone_4_Ch5_Low=" & iEnvelopePer(4, 1, 5))
            sJobSettings.WriteLine("Zone_4_Ch6_Low=" & iEnvelopePer(4, 1, 6))
            sJobSettings.WriteLine("Zone_4_Ch7_Low=" & iEnvelopePer(4, 1, 7))
            sJobSettings.WriteLine("Zone_4_Ch8_Low=" & iEnvelopePer(4, 1, 8))
            sJobSettings.WriteLine("Zone_4_Ch9_Low=" & iEnvelopePer(4, 1, 9))
            sJobSettings.WriteLine("Zone_5_Ch5_High=" & iEnvelopePer(5, 0, 5))
            sJobSettings.WriteLine("Zone_5_Ch6_High=" & iEnvelopePer(5, 0, 6))
            sJobSettings.WriteLine("Zone_5_Ch7_High=" & iEnvelopePer(5, 0, 7))
            sJobSettings.WriteLine("Zone_5_Ch8_High=" & iEnvelopePer(5, 0, 8))
            sJobSettings.WriteLine("Zone_5_Ch9_High=" & iEnvelopePer(5, 0, 9))
            sJobSettings.WriteLine("Zone_5_Ch5_Low=" & iEnvelopePer(5, 1, 5))
            sJobSettings.WriteLine("Zone_5_Ch6_Low=" & iEnvelopePer(5, 1, 6))
            sJobSettings.WriteLine("Zone_5_Ch7_Low=" & iEnvelopePer(5, 1, 7))
            sJobSettings.WriteLine("Zone_5_Ch8_Low=" & iEnvelopePer(5, 1, 8))
            sJobSettings.WriteLine("Zone_5_Ch9_Low=" & iEnvelopePer(5, 1, 9))
            ' ToM stays empty for any PressType and CaptureMode pair not matched below, which
            ' writes the key as a bare "Tonnage_Mode=". Press type 0 accepts capture mode 0 or 17
            ' and press type 3 accepts 64 or 80, while types 1 and 2 map directly regardless of
            ' capture mode.
            Dim ToM As String = ""
            'Tonnage Mode
            If map_PressType = 0 Then
                If map_CaptureMode = 0 Then
                    ToM = "STANDARD"
                ElseIf map_CaptureMode = 17 Then
                    ToM = "FIRST"
                End If
            ElseIf map_PressType = 1 Then       'STI
                ToM = "STI"
            ElseIf map_PressType = 2 Then       'TFP
                ToM = "TFP"
            ElseIf map_PressType = 3 Then
                If map_CaptureMode = 64 Then
                    ToM = "PENDULUM"
                ElseIf map_CaptureMode = 80 Then
                    ToM = "MULTI-STRIKE"
                End If
            End If
            sJobSettings.WriteLine("Tonnage_Mode=" & ToM)
            ' Close flushes the writer before the success messages, so they are logged only once
            ' every line above has been written. An exception anywhere earlier in the Try skips
            ' both messages.
            sJobSettings.Close()
            Call Write_Monitor_Window(Job_Lookup & " was successfully created")
            Call Write_Log(Job_Lookup & " was successfully created")
        Catch ex As Exception
            ' A write failure is reported only by this dialog. It is neither logged nor rethrown,
            ' so the Sub returns normally on both paths.
            MessageBox.Show("Write Job Settings Dat Error", "Job Settings Dat Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            ' Dispose runs on both paths. After a successful Close it has nothing left to release;
            ' on the error path it releases the file handle that the skipped Close left open.
            sJobSettings.Dispose()
        End Try
    End Sub

End Module
