' Saves the current job's settings from the shared map arrays into a plain-text key=value file
' named after the job number and name. Packed 16-bit words holding a high and a low percentage are
' first split into bytes, into a local array for the per-channel percentages and into the shared
' iEnvelopePer array for the five zones. Raw setpoints are scaled by channel capacity and
' Hardware_DP_Int as they are written. bRev2 decides whether zone envelopes and stop degrees come
' from Map or from per-channel and fixed defaults. Success goes to the monitor window and log in
' the selected language, and any failure shows a single error box.
Option Strict Off
Option Explicit On
Imports System.IO

Partial Module Global_Functions
    ''' <summary>
    ''' Takes no parameters and reads only shared state, so Job_Setpoints, the map_* arrays, Map,
    ''' bRev2 and iNum_Channels must already hold the current job and PLC data before it is called.
    ''' As a side effect it rewrites iEnvelopePer for zones 1 to 5 and channels 0 to iNum_Channels.
    ''' </summary>
    Public Sub Job_Learned_Update_Job_Settings()
        Dim F As Integer, iTon_Index As Integer, i As Integer
        Dim iZone_Index As Integer
        ' One row per channel 0 to 9 and one column per byte: column 0 holds the upper byte and
        ' column 1 the lower byte. The array is local, so any channel above iNum_Channels keeps
        ' its initial 0 and is written to the file as 0. iNum_Channels must not exceed 9, or the
        ' loop below runs past the array.
        Dim iTemp(9, 1) As Integer
        Dim sFile_Path As String
        Dim s As StreamWriter

        ' With either the job number or the name unset, no file name can be built, so the method
        ' returns without writing or reporting anything.
        If Job_Setpoints(0) = Nothing Or Job_Setpoints(1) = Nothing Then Exit Sub

        ' For job number 12 named Bracket this gives Data_Dir\Job\12.Bracket.dat. The number and
        ' name appear in the file name exactly as they are, with no check for characters that a
        ' path cannot contain.
        sFile_Path = Data_Dir & "\Job\" & Job_Setpoints(0) & "." & Job_Setpoints(1) & ".dat"

        'Get Auto Setpts + % for all Tonnage Modes
        For i = 0 To iNum_Channels
            ' Each map_AutoSetPct word packs two percentages. For 2565 (hex 0A05) the mask keeps
            ' the low byte, 5, in column 1, and the shift then replaces column 0 with the high
            ' byte, 10. The mask has to come before the shift, because the shift overwrites the
            ' packed value in column 0.
            iTemp(i, 0) = map_AutoSetPct(i)
            iTemp(i, 1) = iTemp(i, 0) And &HFF
            iTemp(i, 0) = iTemp(i, 0) >> 8
        Next

        'Get the Envelope data from the PLC's Map Array
        For iTon_Index = 1 To 5
            ' The outer index runs over zones 1 to 5 and this inner index over channels. The zone
            ' number selects the Map column, 40 plus zone minus 1, and the channel selects the Map
            ' row.
            For iZone_Index = 0 To iNum_Channels
                ' All five cases do the same work and differ only in the Map column, 40 to 44.
                ' Adding a zone means adding a case and widening the outer loop together.
                Select Case iTon_Index
                    Case 1
                        ' Without bRev2 every zone receives the same per-channel map_AutoSetPct
                        ' word, so all five zone envelopes match the per-channel HighPer and
                        ' LowPer values.
                        If bRev2 Then
                            iEnvelopePer(iTon_Index, 0, iZone_Index) = Map(iZone_Index, 40)
                        Else
                            iEnvelopePer(iTon_Index, 0, iZone_Index) = map_AutoSetPct(iZone_Index)
                        End If
                        ' The low byte is taken while slot 0 still holds the packed word. The next
                        ' line then overwrites slot 0 with the high byte, so swapping these two
                        ' lines would lose the low byte.
                        iEnvelopePer(1, 1, iZone_Index) = (iEnvelopePer(iTon_Index, 0, iZone_Index) And &HFF)
                        iEnvelopePer(1, 0, iZone_Index) = (iEnvelopePer(iTon_Index, 0, iZone_Index) >> 8)

                    Case 2
                        If bRev2 Then
                            iEnvelopePer(iTon_Index, 0, iZone_Index) = Map(iZone_Index, 41)
                        Else
                            iEnvelopePer(iTon_Index, 0, iZone_Index) = map_AutoSetPct(iZone_Index)
                        End If
                        iEnvelopePer(2, 1, iZone_Index) = (iEnvelopePer(iTon_Index, 0, iZone_Index) And &HFF)
                        iEnvelopePer(2, 0, iZone_Index) = (iEnvelopePer(iTon_Index, 0, iZone_Index) >> 8)

                    Case 3
                        If bRev2 Then
                            iEnvelopePer(iTon_Index, 0, iZone_Index) = Map(iZone_Index, 42)
                        Else
                            iEnvelopePer(iTon_Index, 0, iZone_Index) = map_AutoSetPct(iZone_Index)
                        End If
                        iEnvelopePer(3, 1, iZone_Index) = (iEnvelopePer(iTon_Index, 0, iZone_Index) And &HFF)
                        iEnvelopePer(3, 0, iZone_Index) = (iEnvelopePer(iTon_Index, 0, iZone_Index) >> 8)

                    Case 4
                        If bRev2 Then
                            iEnvelopePer(iTon_Index, 0, iZone_Index) = Map(iZone_Index, 43)
                        Else
                            iEnvelopePer(iTon_Index, 0, iZone_Index) = map_AutoSetPct(iZone_Index)
                        End If
                        iEnvelopePer(4, 1, iZone_Index) = (iEnvelopePer(iTon_Index, 0, iZone_Index) And &HFF)
                        iEnvelopePer(4, 0, iZone_Index) = (iEnvelopePer(iTon_Index, 0, iZone_Index) >> 8)

                    Case 5
                        If bRev2 Then
                            iEnvelopePer(iTon_Index, 0, iZone_Index) = Map(iZone_Index, 44)
                        Else
                            iEnvelopePer(iTon_Index, 0, iZone_Index) = map_AutoSetPct(iZone_Index)
                        End If
                        iEnvelopePer(5, 1, iZone_Index) = (iEnvelopePer(iTon_Index, 0, iZone_Index) And &HFF)
                        iEnvelopePer(5, 0, iZone_Index) = (iEnvelopePer(iTon_Index, 0, iZone_Index) >> 8)

                End Select
            Next
        Next

        ' Append is False, so any existing settings file for this job is truncated on open. A
        ' missing directory or a locked file is reported by the error box below.
        Try
            s = New StreamWriter(sFile_Path, False)
            ' First line must be number.name
            s.WriteLine("[" & Job_Setpoints(0) & "." & Job_Setpoints(1) & "]")
            ' Write settings
            s.WriteLine("Number=" & Job_Setpoints(0))
            s.WriteLine("Name=" & Job_Setpoints(1))
            s.WriteLine("Description=" & Job_Setpoints(2))
            ' The raw value is scaled by the channel capacity over 1024, then divided by 10 raised
            ' to Hardware_DP_Int and rounded to that many places. For raw 512, capacity 2000 and
            ' Hardware_DP_Int 1: 512*2000/1024 = 1000, 1000/10 = 100, giving "100". CStr formats
            ' with the current culture, so the decimal separator follows the machine's regional
            ' settings.
            s.WriteLine("HighSet_0=" & CStr(Math.Round((map_HiSetpt(0) * map_Capacity(0)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("HighSet_1=" & CStr(Math.Round((map_HiSetpt(1) * map_Capacity(1)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("HighSet_2=" & CStr(Math.Round((map_HiSetpt(2) * map_Capacity(2)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("HighSet_3=" & CStr(Math.Round((map_HiSetpt(3) * map_Capacity(3)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("HighSet_4=" & CStr(Math.Round((map_HiSetpt(4) * map_Capacity(4)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            ' Low setpoints use the same capacity and decimal-place scaling as the high setpoints.
            ' Channels 0 to 4 are written here whatever the value of iNum_Channels.
            s.WriteLine("LowSet_0=" & CStr(Math.Round((map_LoSetpt(0) * map_Capacity(0)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("LowSet_1=" & CStr(Math.Round((map_LoSetpt(1) * map_Capacity(1)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("LowSet_2=" & CStr(Math.Round((map_LoSetpt(2) * map_Capacity(2)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("LowSet_3=" & CStr(Math.Round((map_LoSetpt(3) * map_Capacity(3)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("LowSet_4=" & CStr(Math.Round((map_LoSetpt(4) * map_Capacity(4)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            ' The per-channel percentages are written as plain integers from the bytes split off
            ' above. HighPer uses the upper byte and LowPer the lower byte, each in the range 0 to
            ' 255.
            s.WriteLine("HighPer_0=" & iTemp(0, 0).ToString)
            s.WriteLine("HighPer_1=" & iTemp(1, 0).ToString)
            s.WriteLine("HighPer_2=" & iTemp(2, 0).ToString)
            s.WriteLine("HighPer_3=" & iTemp(3, 0).ToString)
            s.WriteLine("HighPer_4=" & iTemp(4, 0).ToString)
            s.WriteLine("LowPer_0=" & iTemp(0, 1).ToString)
            s.WriteLine("LowPer_1=" & iTemp(1, 1).ToString)
            s.WriteLine("LowPer_2=" & iTemp(2, 1).ToString)
            s.WriteLine("LowPer_3=" & iTemp(3, 1).ToString)
            s.WriteLine("LowPer_4=" & iTemp(4, 1).ToString)
            ' Benchmark and reverse values use the same capacity over 1024 and decimal-place
            ' scaling as the setpoints. Only their source array changes.
            s.WriteLine("Benchmark_0=" & CStr(Math.Round((map_BMarkTons(0) * map_Capacity(0)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("Benchmark_1=" & CStr(Math.Round((map_BMarkTons(1) * map_Capacity(1)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("Benchmark_2=" & CStr(Math.Round((map_BMarkTons(2) * map_Capacity(2)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("Benchmark_3=" & CStr(Math.Round((map_BMarkTons(3) * map_Capacity(3)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("Benchmark_4=" & CStr(Math.Round((map_BMarkTons(4) * map_Capacity(4)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("Reverse_0=" & CStr(Math.Round((map_RevSetpt(0) * map_Capacity(0)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("Reverse_1=" & CStr(Math.Round((map_RevSetpt(1) * map_Capacity(1)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("Reverse_2=" & CStr(Math.Round((map_RevSetpt(2) * map_Capacity(2)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("Reverse_3=" & CStr(Math.Round((map_RevSetpt(3) * map_Capacity(3)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
            s.WriteLine("Reverse_4=" & CStr(Math.Round((map_RevSetpt(4) * map_Capacity(4)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))

            ' Exactly four stop-degree lines are written in both branches, although five zone
            ' envelopes follow. With bRev2 they come from column 45 of Map rows 0 to 3. Otherwise
            ' the four fixed values are written.
            If bRev2 = True Then
                'Write Zone stop degrees if Python Rev > 2
                s.WriteLine("Zone_1_Stop_Degree=" & Map(0, 45).ToString)
                s.WriteLine("Zone_2_Stop_Degree=" & Map(1, 45).ToString)
                s.WriteLine("Zone_3_Stop_Degree=" & Map(2, 45).ToString)
                s.WriteLine("Zone_4_Stop_Degree=" & Map(3, 45).ToString)
            Else
                'Write default stop degree settings if Python Rev < 2
                s.WriteLine("Zone_1_Stop_Degree=140")
                s.WriteLine("Zone_2_Stop_Degree=170")
                s.WriteLine("Zone_3_Stop_Degree=190")
                s.WriteLine("Zone_4_Stop_Degree=220")
            End If
            'Write Zone settings
            s.WriteLine("Zone_1_Ch0_High=" & CStr(iEnvelopePer(1, 0, 0)))
            ' Each Zone_N_ChM pair takes iEnvelopePer(N, 0, M) for High (upper byte) and
            ' iEnvelopePer(N, 1, M) for Low (lower byte). Channels up to 4 are written even when
            ' iNum_Channels is smaller, and those entries then hold whatever iEnvelopePer already
            ' contained, because the loop above did not refresh them.
            s.WriteLine("Zone_1_Ch1_High=" & CStr(iEnvelopePer(1, 0, 1)))
            s.WriteLine("Zone_1_Ch2_High=" & CStr(iEnvelopePer(1, 0, 2)))
            s.WriteLine("Zone_1_Ch3_High=" & CStr(iEnvelopePer(1, 0, 3)))
            s.WriteLine("Zone_1_Ch4_High=" & CStr(iEnvelopePer(1, 0, 4)))

            s.WriteLine("Zone_1_Ch0_Low=" & CStr(iEnvelopePer(1, 1, 0)))
            s.WriteLine("Zone_1_Ch1_Low=" & CStr(iEnvelopePer(1, 1, 1)))
            s.WriteLine("Zone_1_Ch2_Low=" & CStr(iEnvelopePer(1, 1, 2)))
            s.WriteLine("Zone_1_Ch3_Low=" & CStr(iEnvelopePer(1, 1, 3)))
            s.WriteLine("Zone_1_Ch4_Low=" & CStr(iEnvelopePer(1, 1, 4)))

            s.WriteLine("Zone_2_Ch0_High=" & CStr(iEnvelopePer(2, 0, 0)))
            s.WriteLine("Zone_2_Ch1_High=" & CStr(iEnvelopePer(2, 0, 1)))
            s.WriteLine("Zone_2_Ch2_High=" & CStr(iEnvelopePer(2, 0, 2)))
            s.WriteLine("Zone_2_Ch3_High=" & CStr(iEnvelopePer(2, 0, 3)))
            s.WriteLine("Zone_2_Ch4_High=" & CStr(iEnvelopePer(2, 0, 4)))

            s.WriteLine("Zone_2_Ch0_Low=" & CStr(iEnvelopePer(2, 1, 0)))
            s.WriteLine("Zone_2_Ch1_Low=" & CStr(iEnvelopePer(2, 1, 1)))
            s.WriteLine("Zone_2_Ch2_Low=" & CStr(iEnvelopePer(2, 1, 2)))
            s.WriteLine("Zone_2_Ch3_Low=" & CStr(iEnvelopePer(2, 1, 3)))
            s.WriteLine("Zone_2_Ch4_Low=" & CStr(iEnvelopePer(2, 1, 4)))

            s.WriteLine("Zone_3_Ch0_High=" & CStr(iEnvelopePer(3, 0, 0)))
            s.WriteLine("Zone_3_Ch1_High=" & CStr(iEnvelopePer(3, 0, 1)))
            s.WriteLine("Zone_3_Ch2_High=" & CStr(iEnvelopePer(3, 0, 2)))
            s.WriteLine("Zone_3_Ch3_High=" & CStr(iEnvelopePer(3, 0, 3)))
            s.WriteLine("Zone_3_Ch4_High=" & CStr(iEnvelopePer(3, 0, 4)))

            s.WriteLine("Zone_3_Ch0_Low=" & CStr(iEnvelopePer(3, 1, 0)))
            s.WriteLine("Zone_3_Ch1_Low=" & CStr(iEnvelopePer(3, 1, 1)))
            s.WriteLine("Zone_3_Ch2_Low=" & CStr(iEnvelopePer(3, 1, 2)))
            s.WriteLine("Zone_3_Ch3_Low=" & CStr(iEnvelopePer(3, 1, 3)))
            s.WriteLine("Zone_3_Ch4_Low=" & CStr(iEnvelopePer(3, 1, 4)))

            s.WriteLine("Zone_4_Ch0_High=" & CStr(iEnvelopePer(4, 0, 0)))
            s.WriteLine("Zone_4_Ch1_High=" & CStr(iEnvelopePer(4, 0, 1)))
            s.WriteLine("Zone_4_Ch2_High=" & CStr(iEnvelopePer(4, 0, 2)))
            s.WriteLine("Zone_4_Ch3_High=" & CStr(iEnvelopePer(4, 0, 3)))
            s.WriteLine("Zone_4_Ch4_High=" & CStr(iEnvelopePer(4, 0, 4)))

            s.WriteLine("Zone_4_Ch0_Low=" & CStr(iEnvelopePer(4, 1, 0)))
            s.WriteLine("Zone_4_Ch1_Low=" & CStr(iEnvelopePer(4, 1, 1)))
            s.WriteLine("Zone_4_Ch2_Low=" & CStr(iEnvelopePer(4, 1, 2)))
            s.WriteLine("Zone_4_Ch3_Low=" & CStr(iEnvelopePer(4, 1, 3)))
            s.WriteLine("Zone_4_Ch4_Low=" & CStr(iEnvelopePer(4, 1, 4)))

            s.WriteLine("Zone_5_Ch0_High=" & CStr(iEnvelopePer(5, 0, 0)))
            s.WriteLine("Zone_5_Ch1_High=" & CStr(iEnvelopePer(5, 0, 1)))
            s.WriteLine("Zone_5_Ch2_High=" & CStr(iEnvelopePer(5, 0, 2)))
            s.WriteLine("Zone_5_Ch3_High=" & CStr(iEnvelopePer(5, 0, 3)))
            s.WriteLine("Zone_5_Ch4_High=" & CStr(iEnvelopePer(5, 0, 4)))

            s.WriteLine("Zone_5_Ch0_Low=" & CStr(iEnvelopePer(5, 1, 0)))
            s.WriteLine("Zone_5_Ch1_Low=" & CStr(iEnvelopePer(5, 1, 1)))
            s.WriteLine("Zone_5_Ch2_Low=" & CStr(iEnvelopePer(5, 1, 2)))
            s.WriteLine("Zone_5_Ch3_Low=" & CStr(iEnvelopePer(5, 1, 3)))
            s.WriteLine("Zone_5_Ch4_Low=" & CStr(iEnvelopePer(5, 1, 4)))

            ' Keys for channels 5 to 9 are written only with more than five channels. They are
            ' appended after the Zone_5 block rather than beside their channel 0 to 4
            ' counterparts.
            If iNum_Channels > 4 Then
                s.WriteLine("HighSet_5=" & CStr(Math.Round((map_HiSetpt(5) * map_Capacity(5)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("HighSet_6=" & CStr(Math.Round((map_HiSetpt(6) * map_Capacity(6)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("HighSet_7=" & CStr(Math.Round((map_HiSetpt(7) * map_Capacity(7)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("HighSet_8=" & CStr(Math.Round((map_HiSetpt(8) * map_Capacity(8)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("HighSet_9=" & CStr(Math.Round((map_HiSetpt(9) * map_Capacity(9)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))

                s.WriteLine("LowSet_5=" & CStr(Math.Round((map_LoSetpt(5) * map_Capacity(5)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("LowSet_6=" & CStr(Math.Round((map_LoSetpt(6) * map_Capacity(6)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("LowSet_7=" & CStr(Math.Round((map_LoSetpt(7) * map_Capacity(7)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("LowSet_8=" & CStr(Math.Round((map_LoSetpt(8) * map_Capacity(8)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("LowSet_9=" & CStr(Math.Round((map_LoSetpt(9) * map_Capacity(9)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))

                ' These come from the local byte table, so they hold current data only for
                ' channels up to iNum_Channels.
                s.WriteLine("HighPer_5=" & iTemp(5, 0).ToString)
                s.WriteLine("HighPer_6=" & iTemp(6, 0).ToString)
                s.WriteLine("HighPer_7=" & iTemp(7, 0).ToString)
                s.WriteLine("HighPer_8=" & iTemp(8, 0).ToString)
                s.WriteLine("HighPer_9=" & iTemp(9, 0).ToString)

                s.WriteLine("LowPer_5=" & iTemp(5, 1).ToString)
                s.WriteLine("LowPer_6=" & iTemp(6, 1).ToString)
                s.WriteLine("LowPer_7=" & iTemp(7, 1).ToString)
                s.WriteLine("LowPer_8=" & iTemp(8, 1).ToString)
                s.WriteLine("LowPer_9=" & iTemp(9, 1).ToString)

                s.WriteLine("Benchmark_5=" & CStr(Math.Round((map_BMarkTons(5) * map_Capacity(5)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("Benchmark_6=" & CStr(Math.Round((map_BMarkTons(6) * map_Capacity(6)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("Benchmark_7=" & CStr(Math.Round((map_BMarkTons(7) * map_Capacity(7)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("Benchmark_8=" & CStr(Math.Round((map_BMarkTons(8) * map_Capacity(8)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("Benchmark_9=" & CStr(Math.Round((map_BMarkTons(9) * map_Capacity(9)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))

                s.WriteLine("Reverse_5=" & CStr(Math.Round((map_RevSetpt(5) * map_Capacity(5)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("Reverse_6=" & CStr(Math.Round((map_RevSetpt(6) * map_Capacity(6)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("Reverse_7=" & CStr(Math.Round((map_RevSetpt(7) * map_Capacity(7)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("Reverse_8=" & CStr(Math.Round((map_RevSetpt(8) * map_Capacity(8)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))
                s.WriteLine("Reverse_9=" & CStr(Math.Round((map_RevSetpt(9) * map_Capacity(9)) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)))

                ' The zone envelope keys for channels 5 to 9 follow the same High = index 0, Low =
                ' index 1 layout as the block for channels 0 to 4.
                s.WriteLine("Zone_1_Ch5_High=" & CStr(iEnvelopePer(1, 0, 5)))
                s.WriteLine("Zone_1_Ch6_High=" & CStr(iEnvelopePer(1, 0, 6)))
                s.WriteLine("Zone_1_Ch7_High=" & CStr(iEnvelopePer(1, 0, 7)))
                s.WriteLine("Zone_1_Ch8_High=" & CStr(iEnvelopePer(1, 0, 8)))
                s.WriteLine("Zone_1_Ch9_High=" & CStr(iEnvelopePer(1, 0, 9)))

                s.WriteLine("Zone_1_Ch5_Low=" & CStr(iEnvelopePer(1, 1, 5)))
                s.WriteLine("Zone_1_Ch6_Low=" & CStr(iEnvelopePer(1, 1, 6)))
                s.WriteLine("Zone_1_Ch7_Low=" & CStr(iEnvelopePer(1, 1, 7)))
                s.WriteLine("Zone_1_Ch8_Low=" & CStr(iEnvelopePer(1, 1, 8)))
                s.WriteLine("Zone_1_Ch9_Low=" & CStr(iEnvelopePer(1, 1, 9)))

                s.WriteLine("Zone_2_Ch5_High=" & CStr(iEnvelopePer(2, 0, 5)))
                s.WriteLine("Zone_2_Ch6_High=" & CStr(iEnvelopePer(2, 0, 6)))
                s.WriteLine("Zone_2_Ch7_High=" & CStr(iEnvelopePer(2, 0, 7)))
                s.WriteLine("Zone_2_Ch8_High=" & CStr(iEnvelopePer(2, 0, 8)))
                s.WriteLine("Zone_2_Ch9_High=" & CStr(iEnvelopePer(2, 0, 9)))

                s.WriteLine("Zone_2_Ch5_Low=" & CStr(iEnvelopePer(2, 1, 5)))
                s.WriteLine("Zone_2_Ch6_Low=" & CStr(iEnvelopePer(2, 1, 6)))
                s.WriteLine("Zone_2_Ch7_Low=" & CStr(iEnvelopePer(2, 1, 7)))
                s.WriteLine("Zone_2_Ch8_Low=" & CStr(iEnvelopePer(2, 1, 8)))
                s.WriteLine("Zone_2_Ch9_Low=" & CStr(iEnvelopePer(2, 1, 9)))

                s.WriteLine("Zone_3_Ch5_High=" & CStr(iEnvelopePer(3, 0, 5)))
                s.WriteLine("Zone_3_Ch6_High=" & CStr(iEnvelopePer(3, 0, 6)))
                s.WriteLine("Zone_3_Ch7_High=" & CStr(iEnvelopePer(3, 0, 7)))
                s.WriteLine("Zone_3_Ch8_High=" & CStr(iEnvelopePer(3, 0, 8)))
                s.WriteLine("Zone_3_Ch9_High=" & CStr(iEnvelopePer(3, 0, 9)))

                s.WriteLine("Zone_3_Ch5_Low=" & CStr(iEnvelopePer(3, 1, 5)))
                s.WriteLine("Zone_3_Ch6_Low=" & CStr(iEnvelopePer(3, 1, 6)))
                s.WriteLine("Zone_3_Ch7_Low=" & CStr(iEnvelopePer(3, 1, 7)))
                s.WriteLine("Zone_3_Ch8_Low=" & CStr(iEnvelopePer(3, 1, 8)))
                s.WriteLine("Zone_3_Ch9_Low=" & CStr(iEnvelopePer(3, 1, 9)))

                s.WriteLine("Zone_4_Ch5_High=" & CStr(iEnvelopePer(4, 0, 5)))
                s.WriteLine("Zone_4_Ch6_High=" & CStr(iEnvelopePer(4, 0, 6)))
                s.WriteLine("Zone_4_Ch7_High=" & CStr(iEnvelopePer(4, 0, 7)))
                s.WriteLine("Zone_4_Ch8_High=" & CStr(iEnvelopePer(4, 0, 8)))
                s.WriteLine("Zone_4_Ch9_High=" & CStr(iEnvelopePer(4, 0, 9)))

                s.WriteLine("Zone_4_Ch5_Low=" & CStr(iEnvelopePer(4, 1, 5)))
                s.WriteLine("Zone_4_Ch6_Low=" & CStr(iEnvelopePer(4, 1, 6)))
                s.WriteLine("Zone_4_Ch7_Low=" & CStr(iEnvelopePer(4, 1, 7)))
                s.WriteLine("Zone_4_Ch8_Low=" & CStr(iEnvelopePer(4, 1, 8)))
                s.WriteLine("Zone_4_Ch9_Low=" & CStr(iEnvelopePer(4, 1, 9)))

                s.WriteLine("Zone_5_Ch5_High=" & CStr(iEnvelopePer(5, 0, 5)))
                s.WriteLine("Zone_5_Ch6_High=" & CStr(iEnvelopePer(5, 0, 6)))
                s.WriteLine("Zone_5_Ch7_High=" & CStr(iEnvelopePer(5, 0, 7)))
                s.WriteLine("Zone_5_Ch8_High=" & CStr(iEnvelopePer(5, 0, 8)))
                s.WriteLine("Zone_5_Ch9_High=" & CStr(iEnvelopePer(5, 0, 9)))

                s.WriteLine("Zone_5_Ch5_Low=" & CStr(iEnvelopePer(5, 1, 5)))
                s.WriteLine("Zone_5_Ch6_Low=" & CStr(iEnvelopePer(5, 1, 6)))
                s.WriteLine("Zone_5_Ch7_Low=" & CStr(iEnvelopePer(5, 1, 7)))
                s.WriteLine("Zone_5_Ch8_Low=" & CStr(iEnvelopePer(5, 1, 8)))
                s.WriteLine("Zone_5_Ch9_Low=" & CStr(iEnvelopePer(5, 1, 9)))

            End If

            ' Write Tonnage Mode Setting
            Dim MSGstring As String = ""
            ' The mode name depends on map_PressType and, for press types 0 and 3, also on
            ' map_CaptureMode. A combination with no match, such as press type 0 with capture mode
            ' 5 or a press type above 3, leaves the string empty and writes "Tonnage_Mode=" with
            ' no value.
            If map_PressType = 0 Then
                If map_CaptureMode = 0 Then
                    MSGstring = "STANDARD"
                ElseIf map_CaptureMode = 17 Then
                    MSGstring = "FIRST"
                End If
            ElseIf map_PressType = 1 Then
                MSGstring = "STI"
            ElseIf map_PressType = 2 Then
                MSGstring = "TFP"
            ElseIf map_PressType = 3 Then
                If map_CaptureMode = 64 Then
                    MSGstring = "PENDULUM"
                ElseIf map_CaptureMode = 80 Then
                    MSGstring = "MULTI-STRIKE"
                End If
            End If
            ' This is the last key in the file, so a file that ends without it stopped partway
            ' through writing.
            s.WriteLine("Tonnage_Mode=" & MSGstring)

            ' dispose of object to release resources
            s.Close()

            ' The success message is shown only after Close returns, so an error raised while
            ' flushing the data goes to the error box instead. Job_Settings(0) decides whether the
            ' message names the job by number or by name.
            If Job_Settings(0) = "Number" Then
                ' Only English and Espanol are checked by name. Any other Language value falls
                ' back to the English text, and each message goes to both the monitor window and
                ' the log.
                If Language = "English" Then
                    Write_Monitor_Window(Job_Setpoints(0) & " was successfully updated")
                    Write_Log(Job_Setpoints(0) & " was successfully updated")
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window(Job_Setpoints(0) & " Fue satisfactoriamente actualizado")
                    Write_Log(Job_Setpoints(0) & " Fue satisfactoriamente actualizado")
                Else
                    Write_Monitor_Window(Job_Setpoints(0) & " was successfully updated")
                    Write_Log(Job_Setpoints(0) & " was successfully updated")
                End If
            Else
                If Language = "English" Then
                    Write_Monitor_Window(Job_Setpoints(1) & " was successfully updated")
                    Write_Log(Job_Setpoints(1) & " was successfully updated")
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window(Job_Setpoints(1) & " Fue satisfactoriamente actualizado")
                    Write_Log(Job_Setpoints(1) & " Fue satisfactoriamente actualizado")
                Else
                    Write_Monitor_Window(Job_Setpoints(1) & " was successfully updated")
                    Write_Log(Job_Setpoints(1) & " was successfully updated")
                End If
            End If


        Catch ex As Exception
            ' When the file was opened before the error, the old file has already been truncated.
            ' The file on disk may therefore hold only part of the settings. The exception detail
            ' is not shown.
            Try
                ' When the StreamWriter constructor itself fails, s is still Nothing and this
                ' Close raises an exception. The empty Catch swallows it so that the error box
                ' still appears.
                s.Close()
            Catch
            End Try
            ' The method returns normally after the box, so the caller gets no sign that the write
            ' failed, and no failure line is written to the log.
            MessageBox.Show("Write Job Settings Dat Error", "Job Settings Dat Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

End Module
