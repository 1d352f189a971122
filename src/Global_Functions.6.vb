' Validates the job number and name in the shared Job_Info array, scans existing job files for a
' clashing number, and writes a new job settings file under Data_Dir\Job\ named from the shared
' File_Name. Raw setpoints from the map_ values are converted to engineering units using each
' channel's capacity and Hardware_DP_Int. Packed envelope percentages are split into high and low
' bytes, both into a local ten-channel table and into the shared five-zone iEnvelopePer table. The
' shared Job_Created flag is reset to "No" on entry and set to "Yes" only after the file has been
' written and closed, so callers should read it after the call returns. Rejections, success and
' errors are reported through the monitor window, the log or a message box.
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.IO.Ports
Imports SoftwareToolbox.Ports
Imports System.Data.SqlClient
Imports System.Drawing.Printing

Partial Module Global_Functions

    ''' <summary>
    ''' Job_Info(0) holds the number, Job_Info(1) the name and Job_Info(2) the description, as the
    ''' key lines written below show. Every branch that builds File_Name as
    ''' "&lt;number&gt;.&lt;name&gt;" either pads the number to at least three digits or sets it to
    ''' "000", and the file is then &lt;File_Name&gt;.dat. Rejected input leaves Job_Created at "No"
    ''' and writes nothing.
    ''' </summary>
    Sub Create_Job_From_INI(ByVal Job_Lookup As String)
        ' Ten channels by two columns: column 0 receives the high byte and column 1 the low byte
        ' of each packed map_AutoSetPct value, filled by the loop further down.
        Dim iEnvelopePercent(9, 1) As Integer
        Dim Cnt As Integer
        Dim Ch As Integer
        Dim Zone As Integer
        Dim HighPercent As String
        Dim LowPercent As String
        Dim CheckJobNum As String
        Dim CheckLen As Integer
        ' Set to "Yes" by the scan below when an existing .dat file already uses the entered
        ' number; it is compared as text, not as a Boolean.
        Dim DuplicateJob As String = "No"
        Dim bRunAnyways As Integer = 0
        CheckJobNum = "000"
        Dim fExistingSize As String = ""
        Dim Job_List_Path As String = Data_Dir & "\Job\"
        Dim DI As New DirectoryInfo(Job_List_Path)
        ' The folder must already exist, because the listing is taken before any validation and
        ' outside the Try below; only the duplicate-number scan uses it.
        Dim aryFI() As FileInfo = DI.GetFiles("*.dat")
        Dim Job_Path As String
        Dim Reversing_Start As Double
        Dim HighSetPoint As Double
        Dim LowSetPoint As Double

        ' Reset first so that every early Exit Sub and the error path in the Catch leave the flag
        ' at "No".
        Job_Created = "No"  ' set varible inital value for next checks

        If Len(Job_Info(1)) > 0 Then
            ' A numeric entry in the name field with an empty number field is treated as a number.
            ' For example, name "7" becomes number "007" and name "Job_Number_007", giving
            ' File_Name "007.Job_Number_007".
            If IsNumeric(Job_Info(1)) And Len(Job_Info(0)) <= 0 Then                           'Check if Job Number is not alpha but the Job Name is
                If Len(Job_Info(1)) <= 3 Then                                                  'Check Length of Job Number is only 3 digits or less
                    ' The number is padded before the name is built from it, so both carry the
                    ' same digits.
                    Job_Info(0) = Job_Info(1).PadLeft(3, "0")
                    Job_Info(1) = "Job_Number_" + Job_Info(1).PadLeft(3, "0")
                    File_Name = Job_Info(0) & "." & Job_Info(1)
                Else
                    Write_Monitor_Window("Job Number " & Job_Info(1) & " was not created. Job Number can not be more that 3 digits.")
                    Write_Log("Job Number " & Job_Info(1) & " was not created. Job Number can not be more that 3 digits.")
                    Job_Created = "No"
                    Exit Sub
                End If
            ElseIf IsNumeric(Job_Info(1)) And Len(Job_Info(0)) > 0 Then                        'Check if Job Name is all numeric
                Write_Monitor_Window("Job " & Job_Info(0) & "." & Job_Info(1) & " was not created. Job Name can't be all numeric.")
                Write_Log("Job " & Job_Info(0) & "." & Job_Info(1) & " was not created. Job Name can't be all numeric.")
                Job_Created = "No"
                Exit Sub
            ElseIf Len(Job_Info(0)) <= 0 Then                                                  'Check if Job Number is blank
                ' A non-numeric name with no number gets number "000" and goes straight to
                ' File_Name; this path does not run the duplicate scan.
                Job_Info(0) = "000"
                File_Name = Job_Info(0) & "." & Job_Info(1)
            Else                                                                               'Check is file already exist
                ' Both fields are given and the name is not numeric, so the number is checked
                ' against the leading digits of every existing job file name before it is
                ' accepted.
                CheckLen = Len(Job_Info(0))
                For Each FI As FileInfo In aryFI
                    Dim size As Double = Math.Round(FI.Length / 1024)
                    fExistingSize = size.ToString

                    ' Ch grows a prefix of the file name one character at a time until IsNumeric
                    ' rejects it; after the adjustment below it is treated as the length of the
                    ' leading digit run.
                    Ch = 1

                    While IsNumeric(Left(FI.Name, Ch))                                         'Check is file name is alpha numeric
                        Ch += 1
                    End While

                    ' IsNumeric also accepts the digits followed by the dot, so the loop
                    ' overshoots by two. For "007.Name.dat", "007." still counts as numeric, the
                    ' loop stops at Ch = 5, and this brings it back to 3. A name with no leading
                    ' digit leaves Ch at 1.
                    If Ch > 2 Then Ch -= 2

                    ' Same length: the prefix must equal the entered number exactly as text.
                    If CheckLen = Ch Then
                        If Job_Info(0) = Left(FI.Name, Ch) Then
                            DuplicateJob = "Yes"
                            Exit For
                        End If

                    ElseIf Ch > CheckLen Then
                        ' Longer prefix: the entered number must match the last CheckLen digits of
                        ' the prefix, and every digit before them must be "0". For entered "07"
                        ' against "007.Name.dat", Ch = 3 and Mid(name, 2, 2) = "07", and position
                        ' 1 is "0", so it is a duplicate. Against "107.Name.dat", position 1 is
                        ' "1" and control jumps to SkipToExit for the next file. A prefix shorter
                        ' than the entered number is never compared.
                        If Job_Info(0) = Mid(FI.Name, Ch - (CheckLen - 1), CheckLen) Then
                            For Cnt = (Ch - CheckLen) To 1 Step -1
                                If "0" <> Mid(FI.Name, Cnt, 1) Then
                                    GoTo SkipToExit
                                End If
                            Next
                            DuplicateJob = "Yes"
                            Exit For
                        End If
                    End If
                    ' Reached for a file that did not match; a later matching file still sets
                    ' "Yes" and leaves the loop.
                    DuplicateJob = "No"
SkipToExit:
                Next
                ' Only a number that matched no file is padded and accepted; PadLeft adds zeros
                ' but never trims, so this branch can keep a number longer than three digits.
                If DuplicateJob = "No" Then
                    Job_Info(0) = Job_Info(0).PadLeft(3, "0")
                    File_Name = Job_Info(0) & "." & Job_Info(1)
                Else
                    Write_Monitor_Window("Job Number " & Job_Info(0) & " was not created. Already exist.")
                    Write_Log("Job Number " & Job_Info(0) & " was not created. Already exist.")
                    Job_Created = "No"
                    Exit Sub
                End If
            End If
        Else                                                                  'If Job Name is blank and Job Number is not blank
            ' Blank name: the number is padded and a name is generated from it, e.g. number "42"
            ' gives File_Name "042.Job_Number_042". This path also skips the duplicate scan.
            If Len(Job_Info(0)) > 0 Then
                Job_Info(0) = Job_Info(0).PadLeft(3, "0")
                Job_Info(1) = "Job_Number_" + Job_Info(0)
                File_Name = Job_Info(0) & "." & Job_Info(1)

            End If
        End If
        ' Job_Lookup is passed ByVal, so this only changes the local copy used in the success
        ' messages at the end.
        Job_Lookup = Job_Info(0)

        ' Same folder the duplicate scan listed; an existing file with this exact name is replaced
        ' by the writer below.
        Job_Path = Data_Dir & "\" & "Job" & "\" & File_Name & ".dat"

        ' Each map_AutoSetPct entry packs two percentages. The low byte is taken before the shift,
        ' then the value is shifted right by 8 to give the high byte. For 0x5A46 (23110), column 1
        ' gets 0x46 = 70 and column 0 gets 0x5A = 90. Swapping the two statements would put the
        ' high byte in both columns.
        For i = 0 To 9
            iEnvelopePercent(i, 0) = map_AutoSetPct(i)
            iEnvelopePercent(i, 1) = iEnvelopePercent(i, 0) And &HFF
            iEnvelopePercent(i, 0) = iEnvelopePercent(i, 0) >> 8
        Next


        ' Fills the shared iEnvelopePer table for zones 1 to 5 and channels 0 to iNum_Channels
        ' with the same byte split. With bRev2 set, each zone reads its own Map column, 40 for
        ' zone 1 up to 44 for zone 5; otherwise every zone gets the channel's map_AutoSetPct
        ' value. The lines written below read channels 0 to 9 of every zone, whatever
        ' iNum_Channels is.
        For Zone = 1 To 5
            For Ch = 0 To iNum_Channels
                Select Case Zone
                    Case 1
                        If bRev2 Then
                            iEnvelopePer(Zone, 0, Ch) = Map(Ch, 40)
                        Else
                            iEnvelopePer(Zone, 0, Ch) = map_AutoSetPct(Ch)
                        End If

                        ' Same low-byte-first order as the per-channel loop above, for the same
                        ' reason.
                        iEnvelopePer(Zone, 1, Ch) = iEnvelopePer(Zone, 0, Ch) And &HFF
                        iEnvelopePer(Zone, 0, Ch) = iEnvelopePer(Zone, 0, Ch) >> 8
                    Case 2
                        If bRev2 Then
                            iEnvelopePer(Zone, 0, Ch) = Map(Ch, 41)
                        Else
                            iEnvelopePer(Zone, 0, Ch) = map_AutoSetPct(Ch)
                        End If

                        iEnvelopePer(Zone, 1, Ch) = iEnvelopePer(Zone, 0, Ch) And &HFF
                        iEnvelopePer(Zone, 0, Ch) = iEnvelopePer(Zone, 0, Ch) >> 8

                    Case 3
                        If bRev2 Then
                            iEnvelopePer(Zone, 0, Ch) = Map(Ch, 42)
                        Else
                            iEnvelopePer(Zone, 0, Ch) = map_AutoSetPct(Ch)
                        End If

                        iEnvelopePer(Zone, 1, Ch) = iEnvelopePer(Zone, 0, Ch) And &HFF
                        iEnvelopePer(Zone, 0, Ch) = iEnvelopePer(Zone, 0, Ch) >> 8
                    Case 4
                        If bRev2 Then
                            iEnvelopePer(Zone, 0, Ch) = Map(Ch, 43)
                        Else
                            iEnvelopePer(Zone, 0, Ch) = map_AutoSetPct(Ch)
                        End If

                        iEnvelopePer(Zone, 1, Ch) = iEnvelopePer(Zone, 0, Ch) And &HFF
                        iEnvelopePer(Zone, 0, Ch) = iEnvelopePer(Zone, 0, Ch) >> 8
                    Case 5
                        If bRev2 Then
                            iEnvelopePer(Zone, 0, Ch) = Map(Ch, 44)
                        Else
                            iEnvelopePer(Zone, 0, Ch) = map_AutoSetPct(Ch)
                        End If

                        iEnvelopePer(Zone, 1, Ch) = iEnvelopePer(Zone, 0, Ch) And &HFF
                        iEnvelopePer(Zone, 0, Ch) = iEnvelopePer(Zone, 0, Ch) >> 8
                End Select

            Next
        Next

        ' Append is False, so the file is created or truncated. The writer is opened before the
        ' Try, so an exception from opening the path goes to the caller instead of the message box
        ' in the Catch.
        Dim textWriter As New StreamWriter(Job_Path, False)

        Try
            ' INI-style section header named after the job, followed by Key=Value lines.
            textWriter.WriteLine("[" & File_Name & "]")
            textWriter.WriteLine("Number=" & Job_Info(0))
            textWriter.WriteLine("Name=" & Job_Info(1))
            ' An empty description is stored as the literal text "Not Used".
            If Len(Job_Info(2)) > 0 Then
                textWriter.WriteLine("Description=" & Job_Info(2))
            Else
                textWriter.WriteLine("Description=" & "Not Used")
            End If

            ' HSP H
            textWriter.WriteLine("HighSet_0=" & Math.Round(map_HiSetpt(0) * map_Capacity(0) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            ' Raw values become engineering units as raw * capacity / 1024 / 10^Hardware_DP_Int,
            ' rounded to Hardware_DP_Int places. For raw 512, capacity 2000 and Hardware_DP_Int 1:
            ' 512 * 2000 / 1024 = 1000, and 1000 / 10 = 100. The same formula is used for the low,
            ' benchmark and reverse values of channels 0 to 9.
            textWriter.WriteLine("HighSet_1=" & Math.Round(map_HiSetpt(1) * map_Capacity(1) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("HighSet_2=" & Math.Round(map_HiSetpt(2) * map_Capacity(2) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("HighSet_3=" & Math.Round(map_HiSetpt(3) * map_Capacity(3) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("HighSet_4=" & Math.Round(map_HiSetpt(4) * map_Capacity(4) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))

            ' HSP L
            textWriter.WriteLine("LowSet_0=" & Math.Round(map_LoSetpt(0) * map_Capacity(0) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("LowSet_1=" & Math.Round(map_LoSetpt(1) * map_Capacity(1) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("LowSet_2=" & Math.Round(map_LoSetpt(2) * map_Capacity(2) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("LowSet_3=" & Math.Round(map_LoSetpt(3) * map_Capacity(3) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("LowSet_4=" & Math.Round(map_LoSetpt(4) * map_Capacity(4) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))

            ' HSP % H
            textWriter.WriteLine("HighPer_0=" & (iEnvelopePercent(0, 0).ToString))
            ' The percentages are written as the byte values split at the top, without any
            ' capacity scaling.
            textWriter.WriteLine("HighPer_1=" & (iEnvelopePercent(1, 0).ToString))
            textWriter.WriteLine("HighPer_2=" & (iEnvelopePercent(2, 0).ToString))
            textWriter.WriteLine("HighPer_3=" & (iEnvelopePercent(3, 0).ToString))
            textWriter.WriteLine("HighPer_4=" & (iEnvelopePercent(4, 0).ToString))

            ' HSP % L
            textWriter.WriteLine("LowPer_0=" & (iEnvelopePercent(0, 1).ToString))
            textWriter.WriteLine("LowPer_1=" & (iEnvelopePercent(1, 1).ToString))
            textWriter.WriteLine("LowPer_2=" & (iEnvelopePercent(2, 1).ToString))
            textWriter.WriteLine("LowPer_3=" & (iEnvelopePercent(3, 1).ToString))
            textWriter.WriteLine("LowPer_4=" & (iEnvelopePercent(4, 1).ToString))

            ' Benchmark tons  (Channel 0-4)
            textWriter.WriteLine("Benchmark_0=" & Math.Round(map_BMarkTons(0) * map_Capacity(0) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("Benchmark_1=" & Math.Round(map_BMarkTons(1) * map_Capacity(1) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("Benchmark_2=" & Math.Round(map_BMarkTons(2) * map_Capacity(2) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("Benchmark_3=" & Math.Round(map_BMarkTons(3) * map_Capacity(3) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("Benchmark_4=" & Math.Round(map_BMarkTons(4) * map_Capacity(4) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))

            ' Reversing Start Setpoints (Channel 0-4)
            textWriter.WriteLine("Reverse_0=" & Math.Round(map_RevSetpt(0) * map_Capacity(0) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            ' Reverse setpoints use the same capacity scaling as the high and low setpoints.
            textWriter.WriteLine("Reverse_1=" & Math.Round(map_RevSetpt(1) * map_Capacity(1) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("Reverse_2=" & Math.Round(map_RevSetpt(2) * map_Capacity(2) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("Reverse_3=" & Math.Round(map_RevSetpt(3) * map_Capacity(3) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("Reverse_4=" & Math.Round(map_RevSetpt(4) * map_Capacity(4) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))

            ' Write Zones 1-4 Stops degree

            If bRev2 Then
                ' With bRev2, the stop angles for zones 1 to 4 come from Map column 45, rows 0 to
                ' 3; otherwise the fixed values 140, 170, 190 and 220 are written.
                textWriter.WriteLine("Zone_1_Stop_Degree=" & Map(0, 45).ToString)
                textWriter.WriteLine("Zone_2_Stop_Degree=" & Map(1, 45).ToString)
                textWriter.WriteLine("Zone_3_Stop_Degree=" & Map(2, 45).ToString)
                textWriter.WriteLine("Zone_4_Stop_Degree=" & Map(3, 45).ToString)
            Else
                textWriter.WriteLine("Zone_1_Stop_Degree=" & "140")
                textWriter.WriteLine("Zone_2_Stop_Degree=" & "170")
                textWriter.WriteLine("Zone_3_Stop_Degree=" & "190")
                textWriter.WriteLine("Zone_4_Stop_Degree=" & "220")
            End If
            ' write Zone 1
            textWriter.WriteLine("Zone_1_Ch0_High=" & iEnvelopePer(1, 0, 0))
            ' Each zone writes the high bytes (index 0) for its channels first, then the low bytes
            ' (index 1); zones 2 to 5 follow the same layout.
            textWriter.WriteLine("Zone_1_Ch1_High=" & iEnvelopePer(1, 0, 1))
            textWriter.WriteLine("Zone_1_Ch2_High=" & iEnvelopePer(1, 0, 2))
            textWriter.WriteLine("Zone_1_Ch3_High=" & iEnvelopePer(1, 0, 3))
            textWriter.WriteLine("Zone_1_Ch4_High=" & iEnvelopePer(1, 0, 4))

            textWriter.WriteLine("Zone_1_Ch0_Low=" & iEnvelopePer(1, 1, 0))
            textWriter.WriteLine("Zone_1_Ch1_Low=" & iEnvelopePer(1, 1, 1))
            textWriter.WriteLine("Zone_1_Ch2_Low=" & iEnvelopePer(1, 1, 2))
            textWriter.WriteLine("Zone_1_Ch3_Low=" & iEnvelopePer(1, 1, 3))
            textWriter.WriteLine("Zone_1_Ch4_Low=" & iEnvelopePer(1, 1, 4))

            ' write Zone 2
            textWriter.WriteLine("Zone_2_Ch0_High=" & iEnvelopePer(2, 0, 0))
            textWriter.WriteLine("Zone_2_Ch1_High=" & iEnvelopePer(2, 0, 1))
            textWriter.WriteLine("Zone_2_Ch2_High=" & iEnvelopePer(2, 0, 2))
            textWriter.WriteLine("Zone_2_Ch3_High=" & iEnvelopePer(2, 0, 3))
            textWriter.WriteLine("Zone_2_Ch4_High=" & iEnvelopePer(2, 0, 4))

            textWriter.WriteLine("Zone_2_Ch0_Low=" & iEnvelopePer(2, 1, 0))
            textWriter.WriteLine("Zone_2_Ch1_Low=" & iEnvelopePer(2, 1, 1))
            textWriter.WriteLine("Zone_2_Ch2_Low=" & iEnvelopePer(2, 1, 2))
            textWriter.WriteLine("Zone_2_Ch3_Low=" & iEnvelopePer(2, 1, 3))
            textWriter.WriteLine("Zone_2_Ch4_Low=" & iEnvelopePer(2, 1, 4))

            ' write Zone 3
            textWriter.WriteLine("Zone_3_Ch0_High=" & iEnvelopePer(3, 0, 0))
            textWriter.WriteLine("Zone_3_Ch1_High=" & iEnvelopePer(3, 0, 1))
            textWriter.WriteLine("Zone_3_Ch2_High=" & iEnvelopePer(3, 0, 2))
            textWriter.WriteLine("Zone_3_Ch3_High=" & iEnvelopePer(3, 0, 3))
            textWriter.WriteLine("Zone_3_Ch4_High=" & iEnvelopePer(3, 0, 4))

            textWriter.WriteLine("Zone_3_Ch0_Low=" & iEnvelopePer(3, 1, 0))
            textWriter.WriteLine("Zone_3_Ch1_Low=" & iEnvelopePer(3, 1, 1))
            textWriter.WriteLine("Zone_3_Ch2_Low=" & iEnvelopePer(3, 1, 2))
            textWriter.WriteLine("Zone_3_Ch3_Low=" & iEnvelopePer(3, 1, 3))
            textWriter.WriteLine("Zone_3_Ch4_Low=" & iEnvelopePer(3, 1, 4))

            ' write Zone 4
            textWriter.WriteLine("Zone_4_Ch0_High=" & iEnvelopePer(4, 0, 0))
            textWriter.WriteLine("Zone_4_Ch1_High=" & iEnvelopePer(4, 0, 1))
            textWriter.WriteLine("Zone_4_Ch2_High=" & iEnvelopePer(4, 0, 2))
            textWriter.WriteLine("Zone_4_Ch3_High=" & iEnvelopePer(4, 0, 3))
            textWriter.WriteLine("Zone_4_Ch4_High=" & iEnvelopePer(4, 0, 4))

            textWriter.WriteLine("Zone_4_Ch0_Low=" & iEnvelopePer(4, 1, 0))
            textWriter.WriteLine("Zone_4_Ch1_Low=" & iEnvelopePer(4, 1, 1))
            textWriter.WriteLine("Zone_4_Ch2_Low=" & iEnvelopePer(4, 1, 2))
            textWriter.WriteLine("Zone_4_Ch3_Low=" & iEnvelopePer(4, 1, 3))
            textWriter.WriteLine("Zone_4_Ch4_Low=" & iEnvelopePer(4, 1, 4))

            ' write Zone 5 (total zones)
            textWriter.WriteLine("Zone_5_Ch0_High=" & iEnvelopePer(5, 0, 0))
            textWriter.WriteLine("Zone_5_Ch1_High=" & iEnvelopePer(5, 0, 1))
            textWriter.WriteLine("Zone_5_Ch2_High=" & iEnvelopePer(5, 0, 2))
            textWriter.WriteLine("Zone_5_Ch3_High=" & iEnvelopePer(5, 0, 3))
            textWriter.WriteLine("Zone_5_Ch4_High=" & iEnvelopePer(5, 0, 4))

            textWriter.WriteLine("Zone_5_Ch0_Low=" & iEnvelopePer(5, 1, 0))
            textWriter.WriteLine("Zone_5_Ch1_Low=" & iEnvelopePer(5, 1, 1))
            textWriter.WriteLine("Zone_5_Ch2_Low=" & iEnvelopePer(5, 1, 2))
            textWriter.WriteLine("Zone_5_Ch3_Low=" & iEnvelopePer(5, 1, 3))
            textWriter.WriteLine("Zone_5_Ch4_Low=" & iEnvelopePer(5, 1, 4))

            'write high set, low set, high percent, low percent, bmark tons and reverse setpts for channels 5-9

            ' HSP H
            textWriter.WriteLine("HighSet_5=" & Math.Round(map_HiSetpt(5) * map_Capacity(5) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            ' Channels 5 to 9 repeat the per-channel and zone keys in a second block after zone 5
            ' of channels 0 to 4, so keys in the file are not grouped in channel order.
            textWriter.WriteLine("HighSet_6=" & Math.Round(map_HiSetpt(6) * map_Capacity(6) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("HighSet_7=" & Math.Round(map_HiSetpt(7) * map_Capacity(7) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("HighSet_8=" & Math.Round(map_HiSetpt(8) * map_Capacity(8) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("HighSet_9=" & Math.Round(map_HiSetpt(9) * map_Capacity(9) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))

            ' HSP L
            textWriter.WriteLine("LowSet_5=" & Math.Round(map_LoSetpt(5) * map_Capacity(5) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("LowSet_6=" & Math.Round(map_LoSetpt(6) * map_Capacity(6) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("LowSet_7=" & Math.Round(map_LoSetpt(7) * map_Capacity(7) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("LowSet_8=" & Math.Round(map_LoSetpt(8) * map_Capacity(8) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("LowSet_9=" & Math.Round(map_LoSetpt(9) * map_Capacity(9) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))

            ' HSP % H
            textWriter.WriteLine("HighPer_5=" & (iEnvelopePercent(5, 0).ToString))
            textWriter.WriteLine("HighPer_6=" & (iEnvelopePercent(6, 0).ToString))
            textWriter.WriteLine("HighPer_7=" & (iEnvelopePercent(7, 0).ToString))
            textWriter.WriteLine("HighPer_8=" & (iEnvelopePercent(8, 0).ToString))
            textWriter.WriteLine("HighPer_9=" & (iEnvelopePercent(9, 0).ToString))

            ' HSP % L
            textWriter.WriteLine("LowPer_5=" & (iEnvelopePercent(5, 1).ToString))
            textWriter.WriteLine("LowPer_6=" & (iEnvelopePercent(6, 1).ToString))
            textWriter.WriteLine("LowPer_7=" & (iEnvelopePercent(7, 1).ToString))
            textWriter.WriteLine("LowPer_8=" & (iEnvelopePercent(8, 1).ToString))
            textWriter.WriteLine("LowPer_9=" & (iEnvelopePercent(9, 1).ToString))

            'Benchmark tons(channel 5-9)
            textWriter.WriteLine("Benchmark_5=" & Math.Round(map_BMarkTons(5) * map_Capacity(5) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("Benchmark_6=" & Math.Round(map_BMarkTons(6) * map_Capacity(6) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("Benchmark_7=" & Math.Round(map_BMarkTons(7) * map_Capacity(7) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("Benchmark_8=" & Math.Round(map_BMarkTons(8) * map_Capacity(8) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("Benchmark_9=" & Math.Round(map_BMarkTons(9) * map_Capacity(9) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))

            ' Reversing Start Setpoints (Channel 5-9)
            textWriter.WriteLine("Reverse_5=" & Math.Round(map_RevSetpt(5) * map_Capacity(5) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("Reverse_6=" & Math.Round(map_RevSetpt(6) * map_Capacity(6) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("Reverse_7=" & Math.Round(map_RevSetpt(7) * map_Capacity(7) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("Reverse_8=" & Math.Round(map_RevSetpt(8) * map_Capacity(8) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))
            textWriter.WriteLine("Reverse_9=" & Math.Round(map_RevSetpt(9) * map_Capacity(9) / 1024 / Math.Pow(10, Hardware_DP_Int), Hardware_DP_Int))

            ' write Zone 1 (channel 5-9)
            textWriter.WriteLine("Zone_1_Ch5_High=" & iEnvelopePer(1, 0, 5))
            textWriter.WriteLine("Zone_1_Ch6_High=" & iEnvelopePer(1, 0, 6))
            textWriter.WriteLine("Zone_1_Ch7_High=" & iEnvelopePer(1, 0, 7))
            textWriter.WriteLine("Zone_1_Ch8_High=" & iEnvelopePer(1, 0, 8))
            textWriter.WriteLine("Zone_1_Ch9_High=" & iEnvelopePer(1, 0, 9))

            textWriter.WriteLine("Zone_1_Ch5_Low=" & iEnvelopePer(1, 1, 5))
            textWriter.WriteLine("Zone_1_Ch6_Low=" & iEnvelopePer(1, 1, 6))
            textWriter.WriteLine("Zone_1_Ch7_Low=" & iEnvelopePer(1, 1, 7))
            textWriter.WriteLine("Zone_1_Ch8_Low=" & iEnvelopePer(1, 1, 8))
            textWriter.WriteLine("Zone_1_Ch9_Low=" & iEnvelopePer(1, 1, 9))

            ' write Zone 2
            textWriter.WriteLine("Zone_2_Ch5_High=" & iEnvelopePer(2, 0, 5))
            textWriter.WriteLine("Zone_2_Ch6_High=" & iEnvelopePer(2, 0, 6))
            textWriter.WriteLine("Zone_2_Ch7_High=" & iEnvelopePer(2, 0, 7))
            textWriter.WriteLine("Zone_2_Ch8_High=" & iEnvelopePer(2, 0, 8))
            textWriter.WriteLine("Zone_2_Ch9_High=" & iEnvelopePer(2, 0, 9))

            textWriter.WriteLine("Zone_2_Ch5_Low=" & iEnvelopePer(2, 1, 5))
            textWriter.WriteLine("Zone_2_Ch6_Low=" & iEnvelopePer(2, 1, 6))
            textWriter.WriteLine("Zone_2_Ch7_Low=" & iEnvelopePer(2, 1, 7))
            textWriter.WriteLine("Zone_2_Ch8_Low=" & iEnvelopePer(2, 1, 8))
            textWriter.WriteLine("Zone_2_Ch9_Low=" & iEnvelopePer(2, 1, 9))

            ' write Zone 3 channel 5-9
            textWriter.WriteLine("Zone_3_Ch5_High=" & iEnvelopePer(3, 0, 5))
            textWriter.WriteLine("Zone_3_Ch6_High=" & iEnvelopePer(3, 0, 6))
            textWriter.WriteLine("Zone_3_Ch7_High=" & iEnvelopePer(3, 0, 7))
            textWriter.WriteLine("Zone_3_Ch8_High=" & iEnvelopePer(3, 0, 8))
            textWriter.WriteLine("Zone_3_Ch9_High=" & iEnvelopePer(3, 0, 9))

            textWriter.WriteLine("Zone_3_Ch5_Low=" & iEnvelopePer(3, 1, 5))
            textWriter.WriteLine("Zone_3_Ch6_Low=" & iEnvelopePer(3, 1, 6))
            textWriter.WriteLine("Zone_3_Ch7_Low=" & iEnvelopePer(3, 1, 7))
            textWriter.WriteLine("Zone_3_Ch8_Low=" & iEnvelopePer(3, 1, 8))
            textWriter.WriteLine("Zone_3_Ch9_Low=" & iEnvelopePer(3, 1, 9))

            ' write Zone 4  channel 5-9
            textWriter.WriteLine("Zone_4_Ch5_High=" & iEnvelopePer(4, 0, 5))
            textWriter.WriteLine("Zone_4_Ch6_High=" & iEnvelopePer(4, 0, 6))
            textWriter.WriteLine("Zone_4_Ch7_High=" & iEnvelopePer(4, 0, 7))
            textWriter.WriteLine("Zone_4_Ch8_High=" & iEnvelopePer(4, 0, 8))
            textWriter.WriteLine("Zone_4_Ch9_High=" & iEnvelopePer(4, 0, 9))

            textWriter.WriteLine("Zone_4_Ch5_Low=" & iEnvelopePer(4, 1, 5))
            textWriter.WriteLine("Zone_4_Ch6_Low=" & iEnvelopePer(4, 1, 6))
            textWriter.WriteLine("Zone_4_Ch7_Low=" & iEnvelopePer(4, 1, 7))
            textWriter.WriteLine("Zone_4_Ch8_Low=" & iEnvelopePer(4, 1, 8))
            textWriter.WriteLine("Zone_4_Ch9_Low=" & iEnvelopePer(4, 1, 9))

            ' write Zone 5 (total zones) channel 5-9
            textWriter.WriteLine("Zone_5_Ch5_High=" & iEnvelopePer(5, 0, 5))
            textWriter.WriteLine("Zone_5_Ch6_High=" & iEnvelopePer(5, 0, 6))
            textWriter.WriteLine("Zone_5_Ch7_High=" & iEnvelopePer(5, 0, 7))
            textWriter.WriteLine("Zone_5_Ch8_High=" & iEnvelopePer(5, 0, 8))
            textWriter.WriteLine("Zone_5_Ch9_High=" & iEnvelopePer(5, 0, 9))

            textWriter.WriteLine("Zone_5_Ch5_Low=" & iEnvelopePer(5, 1, 5))
            textWriter.WriteLine("Zone_5_Ch6_Low=" & iEnvelopePer(5, 1, 6))
            textWriter.WriteLine("Zone_5_Ch7_Low=" & iEnvelopePer(5, 1, 7))
            textWriter.WriteLine("Zone_5_Ch8_Low=" & iEnvelopePer(5, 1, 8))
            textWriter.WriteLine("Zone_5_Ch9_Low=" & iEnvelopePer(5, 1, 9))

            ' Stays empty when no combination below matches, which writes "Tonnage_Mode=" with no
            ' value.
            Dim Tonnage_Mode_Str As String = ""

            ' Press type 0 needs capture mode 0 or 17, and press type 3 needs 64 or 80, to get a
            ' name; types 1 and 2 get a name whatever the capture mode is.
            If map_PressType = 0 Then
                If map_CaptureMode = 0 Then
                    Tonnage_Mode_Str = "STANDARD"
                ElseIf map_CaptureMode = 17 Then
                    Tonnage_Mode_Str = "FIRST"
                End If
            ElseIf map_PressType = 1 Then
                Tonnage_Mode_Str = "STI"
            ElseIf map_PressType = 2 Then
                Tonnage_Mode_Str = "TFP"
            ElseIf map_PressType = 3 Then
                If map_CaptureMode = 64 Then
                    Tonnage_Mode_Str = "PENDULUM"
                ElseIf map_CaptureMode = 80 Then
                    Tonnage_Mode_Str = "MULTI-STRIKE"
                End If
            End If

            textWriter.WriteLine("Tonnage_Mode=" & Tonnage_Mode_Str)

            ' Closed before success is reported, so the file is complete on disk when Job_Created
            ' becomes "Yes".
            textWriter.Close()

            ' The messages use Job_Lookup, which holds the padded number, not the full File_Name.
            Write_Monitor_Window(Job_Lookup & " was successfully created")
            Write_Log(Job_Lookup & " was successfully created")
            Job_Created = "Yes"
        Catch ex As Exception
            Try
                ' Closing is attempted again and any exception from it is ignored. Job_Created
                ' stays "No" from the reset at the top, and whatever was written before the
                ' failure stays in the file.
                textWriter.Close()
            Catch
            End Try
            ' Only a generic message is shown; the exception text is neither logged nor displayed.
            MessageBox.Show("Write Job Settings Dat Error", "Job Settings Dat Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Module
