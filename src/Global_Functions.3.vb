' Create_Job saves the current job's settings, which are held in shared module state
' (Job_Setpoints, the map_* arrays, Map, bRev2 and iEnvelopePer), to a text file of key=value
' lines at Data_Dir\Job\<Job_Lookup>.dat. It runs in two phases. First it splits packed percentage
' words into high and low bytes: for ten channels into the local iHPer, and for five zones into
' the shared iEnvelopePer. Then it writes a bracketed header, the scaled setpoints, the
' percentages, the zone stop degrees, the zone envelopes and a tonnage mode word. The split must
' finish before any writing starts, because the writes read only the split results. On success the
' sub reports to the monitor window and the log, and on a write failure it shows a message box.
Partial Module Global_Functions

    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    ' Purpose: Writes job information to a job file
    '
    ' Inputs:  Job File Name
    '
    ' Outputs: Writes a file
    ' ''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''
    '''<summary>
    ''' Writes job information to a job file
    '''</summary>
    Sub Create_Job(ByVal Job_Lookup As String)

        ' Channel index for the zone loop. It runs from 0 to iNum_Channels inclusive.
        Dim j As Integer
        ' Column 0 holds the high byte and column 1 holds the low byte of each channel's packed
        ' percentage, for channels 0 through 9. For example, a packed value of 5130 (20*256 + 10)
        ' ends up as iHPer(a,0)=20 and iHPer(a,1)=10.
        Dim iHPer(9, 1) As Integer
        Dim strFile As System.IO.StreamWriter
        Dim strTemp As String
        ' Declared here so the Catch clause below can bind to it.
        Dim ex As Exception
        Dim a As Integer
        Dim Z2 As Integer

        ' Get all percentage values
        For a = 0 To 9
            ' map_AutoSetPct is read for exactly ten entries, so it must have at least indexes 0
            ' through 9.
            iHPer(a, 0) = map_AutoSetPct(a)
            ' The low byte is taken while the slot still holds the whole packed value. Doing this
            ' after the shift would return the wrong bits.
            iHPer(a, 1) = iHPer(a, 0) And &HFF
            ' The shift replaces the packed value in place with its upper bits, which become the
            ' high percentage.
            iHPer(a, 0) = iHPer(a, 0) >> 8
        Next

        ' Get Zone High Low Percentages
        For Z2 = 1 To 5
            ' Every channel up to iNum_Channels is split, but the file below writes only channels
            ' 0 through 9. The third dimension of iEnvelopePer must reach iNum_Channels.
            For j = 0 To iNum_Channels


                ' The five cases differ only in the Map column they read: zone Z2 uses column 39 +
                ' Z2, so zone 1 reads 40 and zone 5 reads 44. Without bRev2, every zone gets the
                ' same map_AutoSetPct(j) value, so all five zones end up identical.
                Select Case Z2
                    Case 1


                        If bRev2 Then
                            ' With bRev2, zone 1's packed high/low word for channel j comes from
                            ' Map column 40.
                            iEnvelopePer(Z2, 0, j) = Map(j, 40)
                        Else
                            ' Without bRev2, the per-channel packed value used for the ten iHPer
                            ' entries is reused as this zone's envelope. This means j must also be
                            ' a valid index into map_AutoSetPct.
                            iEnvelopePer(Z2, 0, j) = map_AutoSetPct(j)
                        End If
                        ' The same byte split as iHPer: the low byte goes to slot 1 before slot 0
                        ' is shifted down to the high byte. The result stays in iEnvelopePer after
                        ' this sub returns.
                        iEnvelopePer(Z2, 1, j) = iEnvelopePer(Z2, 0, j) And &HFF
                        iEnvelopePer(Z2, 0, j) = iEnvelopePer(Z2, 0, j) >> 8


                    Case 2


                        If bRev2 Then
                            ' Zone 2 reads Map column 41 when bRev2 is set.
                            iEnvelopePer(Z2, 0, j) = Map(j, 41)
                        Else
                            iEnvelopePer(Z2, 0, j) = map_AutoSetPct(j)
                        End If
                        iEnvelopePer(Z2, 1, j) = iEnvelopePer(Z2, 0, j) And &HFF
                        iEnvelopePer(Z2, 0, j) = iEnvelopePer(Z2, 0, j) >> 8


                    Case 3


                        If bRev2 Then
                            ' Zone 3 reads Map column 42 when bRev2 is set.
                            iEnvelopePer(Z2, 0, j) = Map(j, 42)
                        Else
                            iEnvelopePer(Z2, 0, j) = map_AutoSetPct(j)
                        End If
                        iEnvelopePer(Z2, 1, j) = iEnvelopePer(Z2, 0, j) And &HFF
                        iEnvelopePer(Z2, 0, j) = iEnvelopePer(Z2, 0, j) >> 8


                    Case 4


                        If bRev2 Then
                            ' Zone 4 reads Map column 43 when bRev2 is set.
                            iEnvelopePer(Z2, 0, j) = Map(j, 43)
                        Else
                            iEnvelopePer(Z2, 0, j) = map_AutoSetPct(j)
                        End If
                        iEnvelopePer(Z2, 1, j) = iEnvelopePer(Z2, 0, j) And &HFF
                        iEnvelopePer(Z2, 0, j) = iEnvelopePer(Z2, 0, j) >> 8


                    Case 5

                        If bRev2 Then
                            ' Zone 5 reads Map column 44 when bRev2 is set.
                            iEnvelopePer(Z2, 0, j) = Map(j, 44)
                        Else
                            iEnvelopePer(Z2, 0, j) = map_AutoSetPct(j)
                        End If
                        iEnvelopePer(Z2, 1, j) = iEnvelopePer(Z2, 0, j) And &HFF
                        iEnvelopePer(Z2, 0, j) = iEnvelopePer(Z2, 0, j) >> 8


                End Select


            Next j
        Next Z2

        ' Save information to a file
        strFile = New System.IO.StreamWriter(Data_Dir & "\Job\" & Job_Lookup & ".dat", False)
        ' The StreamWriter is opened before this Try, with append set to False so an existing file
        ' is overwritten. A failure to open the file therefore goes to the caller instead of the
        ' message box below. Only errors raised while writing reach the Catch.
        Try
            ' The section header joins the job number and name with a dot. For example, number 12
            ' and name ABC give "[12.ABC]".
            strFile.WriteLine("[" & Job_Setpoints(0) & "." & Job_Setpoints(1) & "]")
            strFile.WriteLine("Number=" & Job_Setpoints(0))
            strFile.WriteLine("Name=" & Job_Setpoints(1))
            strFile.WriteLine("Description=" & Job_Setpoints(2))
            ' Raw setpoints are converted to display units as raw * capacity / 1024 /
            ' 10^Hardware_DP_Int, then rounded to Hardware_DP_Int places. For example, raw 512
            ' with capacity 2000 and DP 1 gives 512*2000/1024 = 1000, then 1000/10 = 100, which is
            ' written as "100". Math.Round without a mode rounds midpoints to even.
            strFile.WriteLine("HighSet_0=" & Math.Round((map_HiSetpt(0) * map_Capacity(0)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("HighSet_1=" & Math.Round((map_HiSetpt(1) * map_Capacity(1)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("HighSet_2=" & Math.Round((map_HiSetpt(2) * map_Capacity(2)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("HighSet_3=" & Math.Round((map_HiSetpt(3) * map_Capacity(3)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("HighSet_4=" & Math.Round((map_HiSetpt(4) * map_Capacity(4)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            ' Low setpoints use the same scaling as the high setpoints, with the same channel's
            ' capacity.
            strFile.WriteLine("LowSet_0=" & Math.Round((map_LoSetpt(0) * map_Capacity(0)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("LowSet_1=" & Math.Round((map_LoSetpt(1) * map_Capacity(1)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("LowSet_2=" & Math.Round((map_LoSetpt(2) * map_Capacity(2)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("LowSet_3=" & Math.Round((map_LoSetpt(3) * map_Capacity(3)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("LowSet_4=" & Math.Round((map_LoSetpt(4) * map_Capacity(4)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            ' HighPer_n is the high byte from the first loop. It is written as an integer with no
            ' scaling.
            strFile.WriteLine("HighPer_0=" & iHPer(0, 0).ToString)
            strFile.WriteLine("HighPer_1=" & iHPer(1, 0).ToString)
            strFile.WriteLine("HighPer_2=" & iHPer(2, 0).ToString)
            strFile.WriteLine("HighPer_3=" & iHPer(3, 0).ToString)
            strFile.WriteLine("HighPer_4=" & iHPer(4, 0).ToString)
            ' LowPer_n is the low byte of the same packed word as HighPer_n.
            strFile.WriteLine("LowPer_0=" & iHPer(0, 1).ToString)
            strFile.WriteLine("LowPer_1=" & iHPer(1, 1).ToString)
            strFile.WriteLine("LowPer_2=" & iHPer(2, 1).ToString)
            strFile.WriteLine("LowPer_3=" & iHPer(3, 1).ToString)
            strFile.WriteLine("LowPer_4=" & iHPer(4, 1).ToString)
            ' Benchmark values go through the same capacity/1024 and decimal-place scaling as the
            ' setpoints.
            strFile.WriteLine("Benchmark_0=" & Math.Round((map_BMarkTons(0) * map_Capacity(0)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Benchmark_1=" & Math.Round((map_BMarkTons(1) * map_Capacity(1)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Benchmark_2=" & Math.Round((map_BMarkTons(2) * map_Capacity(2)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Benchmark_3=" & Math.Round((map_BMarkTons(3) * map_Capacity(3)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Benchmark_4=" & Math.Round((map_BMarkTons(4) * map_Capacity(4)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            ' Reverse setpoints use the same scaling again.
            strFile.WriteLine("Reverse_0=" & Math.Round((map_RevSetpt(0) * map_Capacity(0)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Reverse_1=" & Math.Round((map_RevSetpt(1) * map_Capacity(1)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Reverse_2=" & Math.Round((map_RevSetpt(2) * map_Capacity(2)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Reverse_3=" & Math.Round((map_RevSetpt(3) * map_Capacity(3)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Reverse_4=" & Math.Round((map_RevSetpt(4) * map_Capacity(4)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            ' Stop degrees are written for four zones only, even though five zones of envelopes
            ' follow. With bRev2 they come from Map column 45, rows 0 to 3. Otherwise fixed values
            ' are written.
            If bRev2 Then
                strFile.WriteLine("Zone_1_Stop_Degree=" & Map(0, 45).ToString)
                strFile.WriteLine("Zone_2_Stop_Degree=" & Map(1, 45).ToString)
                strFile.WriteLine("Zone_3_Stop_Degree=" & Map(2, 45).ToString)
                strFile.WriteLine("Zone_4_Stop_Degree=" & Map(3, 45).ToString)
            Else
                ' Without bRev2 the four stop degrees are the constant strings 140, 170, 190 and
                ' 220.
                strFile.WriteLine("Zone_1_Stop_Degree=" & "140")
                strFile.WriteLine("Zone_2_Stop_Degree=" & "170")
                strFile.WriteLine("Zone_3_Stop_Degree=" & "190")
                strFile.WriteLine("Zone_4_Stop_Degree=" & "220")
            End If
            ' Each zone's envelope is written as High lines, which come from slot 0, and then Low
            ' lines, from slot 1. Only channels 0 to 4 are written here. Channels 5 to 9 come in a
            ' second block further down, so the file groups channels in two halves.
            strFile.WriteLine("Zone_1_Ch0_High=" & iEnvelopePer(1, 0, 0))
            strFile.WriteLine("Zone_1_Ch1_High=" & iEnvelopePer(1, 0, 1))
            strFile.WriteLine("Zone_1_Ch2_High=" & iEnvelopePer(1, 0, 2))
            strFile.WriteLine("Zone_1_Ch3_High=" & iEnvelopePer(1, 0, 3))
            strFile.WriteLine("Zone_1_Ch4_High=" & iEnvelopePer(1, 0, 4))
            strFile.WriteLine("Zone_1_Ch0_Low=" & iEnvelopePer(1, 1, 0))
            strFile.WriteLine("Zone_1_Ch1_Low=" & iEnvelopePer(1, 1, 1))
            strFile.WriteLine("Zone_1_Ch2_Low=" & iEnvelopePer(1, 1, 2))
            strFile.WriteLine("Zone_1_Ch3_Low=" & iEnvelopePer(1, 1, 3))
            strFile.WriteLine("Zone_1_Ch4_Low=" & iEnvelopePer(1, 1, 4))
            ' Zone 2 envelope for channels 0 to 4, in the same High-then-Low layout as zone 1.
            strFile.WriteLine("Zone_2_Ch0_High=" & iEnvelopePer(2, 0, 0))
            strFile.WriteLine("Zone_2_Ch1_High=" & iEnvelopePer(2, 0, 1))
            strFile.WriteLine("Zone_2_Ch2_High=" & iEnvelopePer(2, 0, 2))
            strFile.WriteLine("Zone_2_Ch3_High=" & iEnvelopePer(2, 0, 3))
            strFile.WriteLine("Zone_2_Ch4_High=" & iEnvelopePer(2, 0, 4))
            strFile.WriteLine("Zone_2_Ch0_Low=" & iEnvelopePer(2, 1, 0))
            strFile.WriteLine("Zone_2_Ch1_Low=" & iEnvelopePer(2, 1, 1))
            strFile.WriteLine("Zone_2_Ch2_Low=" & iEnvelopePer(2, 1, 2))
            strFile.WriteLine("Zone_2_Ch3_Low=" & iEnvelopePer(2, 1, 3))
            strFile.WriteLine("Zone_2_Ch4_Low=" & iEnvelopePer(2, 1, 4))
            ' Zone 3 envelope for channels 0 to 4.
            strFile.WriteLine("Zone_3_Ch0_High=" & iEnvelopePer(3, 0, 0))
            strFile.WriteLine("Zone_3_Ch1_High=" & iEnvelopePer(3, 0, 1))
            strFile.WriteLine("Zone_3_Ch2_High=" & iEnvelopePer(3, 0, 2))
            strFile.WriteLine("Zone_3_Ch3_High=" & iEnvelopePer(3, 0, 3))
            strFile.WriteLine("Zone_3_Ch4_High=" & iEnvelopePer(3, 0, 4))
            strFile.WriteLine("Zone_3_Ch0_Low=" & iEnvelopePer(3, 1, 0))
            strFile.WriteLine("Zone_3_Ch1_Low=" & iEnvelopePer(3, 1, 1))
            strFile.WriteLine("Zone_3_Ch2_Low=" & iEnvelopePer(3, 1, 2))
            strFile.WriteLine("Zone_3_Ch3_Low=" & iEnvelopePer(3, 1, 3))
            strFile.WriteLine("Zone_3_Ch4_Low=" & iEnvelopePer(3, 1, 4))
            ' Zone 4 envelope for channels 0 to 4.
            strFile.WriteLine("Zone_4_Ch0_High=" & iEnvelopePer(4, 0, 0))
            strFile.WriteLine("Zone_4_Ch1_High=" & iEnvelopePer(4, 0, 1))
            strFile.WriteLine("Zone_4_Ch2_High=" & iEnvelopePer(4, 0, 2))
            strFile.WriteLine("Zone_4_Ch3_High=" & iEnvelopePer(4, 0, 3))
            strFile.WriteLine("Zone_4_Ch4_High=" & iEnvelopePer(4, 0, 4))
            strFile.WriteLine("Zone_4_Ch0_Low=" & iEnvelopePer(4, 1, 0))
            strFile.WriteLine("Zone_4_Ch1_Low=" & iEnvelopePer(4, 1, 1))
            strFile.WriteLine("Zone_4_Ch2_Low=" & iEnvelopePer(4, 1, 2))
            strFile.WriteLine("Zone_4_Ch3_Low=" & iEnvelopePer(4, 1, 3))
            strFile.WriteLine("Zone_4_Ch4_Low=" & iEnvelopePer(4, 1, 4))
            ' Zone 5 envelope for channels 0 to 4. These are the last of the first-half channel
            ' lines.
            strFile.WriteLine("Zone_5_Ch0_High=" & iEnvelopePer(5, 0, 0))
            strFile.WriteLine("Zone_5_Ch1_High=" & iEnvelopePer(5, 0, 1))
            strFile.WriteLine("Zone_5_Ch2_High=" & iEnvelopePer(5, 0, 2))
            strFile.WriteLine("Zone_5_Ch3_High=" & iEnvelopePer(5, 0, 3))
            strFile.WriteLine("Zone_5_Ch4_High=" & iEnvelopePer(5, 0, 4))
            strFile.WriteLine("Zone_5_Ch0_Low=" & iEnvelopePer(5, 1, 0))
            strFile.WriteLine("Zone_5_Ch1_Low=" & iEnvelopePer(5, 1, 1))
            strFile.WriteLine("Zone_5_Ch2_Low=" & iEnvelopePer(5, 1, 2))
            strFile.WriteLine("Zone_5_Ch3_Low=" & iEnvelopePer(5, 1, 3))
            strFile.WriteLine("Zone_5_Ch4_Low=" & iEnvelopePer(5, 1, 4))
            ' The second half of the file repeats the setpoint, percentage, benchmark, reverse and
            ' envelope keys for channels 5 through 9. It uses the same formulas, so any change to
            ' a formula has to be made in both halves.
            strFile.WriteLine("HighSet_5=" & Math.Round((map_HiSetpt(5) * map_Capacity(5)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("HighSet_6=" & Math.Round((map_HiSetpt(6) * map_Capacity(6)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("HighSet_7=" & Math.Round((map_HiSetpt(7) * map_Capacity(7)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("HighSet_8=" & Math.Round((map_HiSetpt(8) * map_Capacity(8)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("HighSet_9=" & Math.Round((map_HiSetpt(9) * map_Capacity(9)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("LowSet_5=" & Math.Round((map_LoSetpt(5) * map_Capacity(5)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("LowSet_6=" & Math.Round((map_LoSetpt(6) * map_Capacity(6)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("LowSet_7=" & Math.Round((map_LoSetpt(7) * map_Capacity(7)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("LowSet_8=" & Math.Round((map_LoSetpt(8) * map_Capacity(8)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("LowSet_9=" & Math.Round((map_LoSetpt(9) * map_Capacity(9)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            ' High bytes from iHPer for channels 5 to 9.
            strFile.WriteLine("HighPer_5=" & iHPer(5, 0).ToString)
            strFile.WriteLine("HighPer_6=" & iHPer(6, 0).ToString)
            strFile.WriteLine("HighPer_7=" & iHPer(7, 0).ToString)
            strFile.WriteLine("HighPer_8=" & iHPer(8, 0).ToString)
            strFile.WriteLine("HighPer_9=" & iHPer(9, 0).ToString)
            ' Low bytes from iHPer for channels 5 to 9.
            strFile.WriteLine("LowPer_5=" & iHPer(5, 1).ToString)
            strFile.WriteLine("LowPer_6=" & iHPer(6, 1).ToString)
            strFile.WriteLine("LowPer_7=" & iHPer(7, 1).ToString)
            strFile.WriteLine("LowPer_8=" & iHPer(8, 1).ToString)
            strFile.WriteLine("LowPer_9=" & iHPer(9, 1).ToString)
            ' Benchmarks for channels 5 to 9, each scaled with its own channel's capacity.
            strFile.WriteLine("Benchmark_5=" & Math.Round((map_BMarkTons(5) * map_Capacity(5)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Benchmark_6=" & Math.Round((map_BMarkTons(6) * map_Capacity(6)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Benchmark_7=" & Math.Round((map_BMarkTons(7) * map_Capacity(7)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Benchmark_8=" & Math.Round((map_BMarkTons(8) * map_Capacity(8)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Benchmark_9=" & Math.Round((map_BMarkTons(9) * map_Capacity(9)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            ' Reverse setpoints for channels 5 to 9.
            strFile.WriteLine("Reverse_5=" & Math.Round((map_RevSetpt(5) * map_Capacity(5)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Reverse_6=" & Math.Round((map_RevSetpt(6) * map_Capacity(6)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Reverse_7=" & Math.Round((map_RevSetpt(7) * map_Capacity(7)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Reverse_8=" & Math.Round((map_RevSetpt(8) * map_Capacity(8)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            strFile.WriteLine("Reverse_9=" & Math.Round((map_RevSetpt(9) * map_Capacity(9)) / 1024.0# / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            ' Zone 1 envelope for channels 5 to 9, which completes the zone 1 data started in the
            ' first block.
            strFile.WriteLine("Zone_1_Ch5_High=" & iEnvelopePer(1, 0, 5))
            strFile.WriteLine("Zone_1_Ch6_High=" & iEnvelopePer(1, 0, 6))
            strFile.WriteLine("Zone_1_Ch7_High=" & iEnvelopePer(1, 0, 7))
            strFile.WriteLine("Zone_1_Ch8_High=" & iEnvelopePer(1, 0, 8))
            strFile.WriteLine("Zone_1_Ch9_High=" & iEnvelopePer(1, 0, 9))
            strFile.WriteLine("Zone_1_Ch5_Low=" & iEnvelopePer(1, 1, 5))
            strFile.WriteLine("Zone_1_Ch6_Low=" & iEnvelopePer(1, 1, 6))
            strFile.WriteLine("Zone_1_Ch7_Low=" & iEnvelopePer(1, 1, 7))
            strFile.WriteLine("Zone_1_Ch8_Low=" & iEnvelopePer(1, 1, 8))
            strFile.WriteLine("Zone_1_Ch9_Low=" & iEnvelopePer(1, 1, 9))
            ' Zone 2 envelope for channels 5 to 9.
            strFile.WriteLine("Zone_2_Ch5_High=" & iEnvelopePer(2, 0, 5))
            strFile.WriteLine("Zone_2_Ch6_High=" & iEnvelopePer(2, 0, 6))
            strFile.WriteLine("Zone_2_Ch7_High=" & iEnvelopePer(2, 0, 7))
            strFile.WriteLine("Zone_2_Ch8_High=" & iEnvelopePer(2, 0, 8))
            strFile.WriteLine("Zone_2_Ch9_High=" & iEnvelopePer(2, 0, 9))
            strFile.WriteLine("Zone_2_Ch5_Low=" & iEnvelopePer(2, 1, 5))
            strFile.WriteLine("Zone_2_Ch6_Low=" & iEnvelopePer(2, 1, 6))
            strFile.WriteLine("Zone_2_Ch7_Low=" & iEnvelopePer(2, 1, 7))
            strFile.WriteLine("Zone_2_Ch8_Low=" & iEnvelopePer(2, 1, 8))
            strFile.WriteLine("Zone_2_Ch9_Low=" & iEnvelopePer(2, 1, 9))
            ' Zone 3 envelope for channels 5 to 9.
            strFile.WriteLine("Zone_3_Ch5_High=" & iEnvelopePer(3, 0, 5))
            strFile.WriteLine("Zone_3_Ch6_High=" & iEnvelopePer(3, 0, 6))
            strFile.WriteLine("Zone_3_Ch7_High=" & iEnvelopePer(3, 0, 7))
            strFile.WriteLine("Zone_3_Ch8_High=" & iEnvelopePer(3, 0, 8))
            strFile.WriteLine("Zone_3_Ch9_High=" & iEnvelopePer(3, 0, 9))
            strFile.WriteLine("Zone_3_Ch5_Low=" & iEnvelopePer(3, 1, 5))
            strFile.WriteLine("Zone_3_Ch6_Low=" & iEnvelopePer(3, 1, 6))
            strFile.WriteLine("Zone_3_Ch7_Low=" & iEnvelopePer(3, 1, 7))
            strFile.WriteLine("Zone_3_Ch8_Low=" & iEnvelopePer(3, 1, 8))
            strFile.WriteLine("Zone_3_Ch9_Low=" & iEnvelopePer(3, 1, 9))
            ' Zone 4 envelope for channels 5 to 9.
            strFile.WriteLine("Zone_4_Ch5_High=" & iEnvelopePer(4, 0, 5))
            strFile.WriteLine("Zone_4_Ch6_High=" & iEnvelopePer(4, 0, 6))
            strFile.WriteLine("Zone_4_Ch7_High=" & iEnvelopePer(4, 0, 7))
            strFile.WriteLine("Zone_4_Ch8_High=" & iEnvelopePer(4, 0, 8))
            strFile.WriteLine("Zone_4_Ch9_High=" & iEnvelopePer(4, 0, 9))
            strFile.WriteLine("Zone_4_Ch5_Low=" & iEnvelopePer(4, 1, 5))
            strFile.WriteLine("Zone_4_Ch6_Low=" & iEnvelopePer(4, 1, 6))
            strFile.WriteLine("Zone_4_Ch7_Low=" & iEnvelopePer(4, 1, 7))
            strFile.WriteLine("Zone_4_Ch8_Low=" & iEnvelopePer(4, 1, 8))
            strFile.WriteLine("Zone_4_Ch9_Low=" & iEnvelopePer(4, 1, 9))
            ' Zone 5 envelope for channels 5 to 9. This is the last per-channel block before the
            ' mode line.
            strFile.WriteLine("Zone_5_Ch5_High=" & iEnvelopePer(5, 0, 5))
            strFile.WriteLine("Zone_5_Ch6_High=" & iEnvelopePer(5, 0, 6))
            strFile.WriteLine("Zone_5_Ch7_High=" & iEnvelopePer(5, 0, 7))
            strFile.WriteLine("Zone_5_Ch8_High=" & iEnvelopePer(5, 0, 8))
            strFile.WriteLine("Zone_5_Ch9_High=" & iEnvelopePer(5, 0, 9))
            strFile.WriteLine("Zone_5_Ch5_Low=" & iEnvelopePer(5, 1, 5))
            strFile.WriteLine("Zone_5_Ch6_Low=" & iEnvelopePer(5, 1, 6))
            strFile.WriteLine("Zone_5_Ch7_Low=" & iEnvelopePer(5, 1, 7))
            strFile.WriteLine("Zone_5_Ch8_Low=" & iEnvelopePer(5, 1, 8))
            strFile.WriteLine("Zone_5_Ch9_Low=" & iEnvelopePer(5, 1, 9))

            ' Determine press type and set correct value
            strTemp = ""
            ' tfp, pendulum, sti, traditional, multistrike
            If map_PressType = 0 Then
                ' Press type 0 maps to a name only for capture modes 0 and 17. Any other capture
                ' mode leaves strTemp empty.
                If map_CaptureMode = 0 Then
                    strTemp = "STANDARD"
                ElseIf map_CaptureMode = 17 Then
                    strTemp = "FIRST"
                End If
            ElseIf map_PressType = 1 Then
                ' Press types 1 and 2 are named without checking the capture mode.
                strTemp = "STI"
            ElseIf map_PressType = 2 Then
                strTemp = "TFP"
            ElseIf map_PressType = 3 Then
                ' Press type 3 maps to a name only for capture modes 64 and 80. Any other
                ' combination, including an unknown press type, falls through with strTemp still
                ' empty.
                If map_CaptureMode = 64 Then
                    strTemp = "PENDULUM"
                ElseIf map_CaptureMode = 80 Then
                    strTemp = "MULTI-STRIKE"
                End If
            End If

            ' If no mode matched, this writes "Tonnage_Mode=" with nothing after the equals sign
            ' rather than skipping the key.
            strFile.WriteLine("Tonnage_Mode=" & strTemp)

            ' Closing flushes the buffered lines to disk. It comes before the success messages so
            ' that they are reported only after the whole file has been written.
            strFile.Close()

            ' The same success text goes to both the monitor window and the log. Neither is
            ' reached if any write throws.
            Write_Monitor_Window(Job_Lookup & " was successfully created")
            Write_Log(Job_Lookup & " was successfully created")

        Catch ex
            ' The inner Try keeps a second error raised during Close from escaping the handler.
            ' Whatever lines were written before the failure remain in the file.
            Try
                strFile.Close()
            Catch
            End Try
            ' The message box text is fixed and does not include the caught exception's details.
            ' The exception is not logged or rethrown, so callers cannot tell that the save
            ' failed.
            MessageBox.Show("Write Job Settings Dat Error", "Job Settings Dat Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Module
