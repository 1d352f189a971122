' Writes a job settings file for a zero-padded job number from the current in-memory press
' settings, then reports whether the write succeeded. Create_Job_From_Serial first splits the
' shared auto-set percentages into high and low bytes. It then fills the shared iEnvelopePer array
' for five zones, drawing on either Map columns or the same auto-set values depending on bRev2. It
' writes everything as key=value lines under one bracketed section header in Data_Dir\Job. The
' module-level File_Name and Job_Created are set along the way, and Job_Created reads "Yes" only
' after the whole file has been written and closed.
#Region "Imports"

Imports Microsoft.VisualBasic
Imports System.IO
Imports System.Threading.Timer
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System

#End Region

Partial Module Global_Functions

#Region "Job Functions"

    ''' <summary>
    ''' Job_Lookup is padded to three digits and used to name both the section and the file, so an
    ''' input of "7" produces File_Name "007.Job_Number_007" and the path
    ''' Data_Dir\Job\007.Job_Number_007.dat. An existing file with that name is overwritten, not
    ''' merged. Callers learn the outcome through Job_Created, because write errors are caught here
    ''' and only shown in a message box.
    ''' </summary>
    Sub Create_Job_From_Serial(ByVal Job_Lookup As String)

        Dim oFileSetup As System.IO.DirectoryInfo
        Dim aFlSetUp() As System.IO.FileInfo
        ' Indexed by channel 0 to 9; column 0 receives the high byte and column 1 the low byte of
        ' each map_AutoSetPct value.
        Dim aData(9, 1) As Integer
        Dim b As Integer
        Dim d As Integer
        Dim Zone As Integer
        Dim Str_Pt As Integer
        Dim Record_File_Name As String
        Dim End_File_Name As String
        Dim dataFile As String
        Dim Record_Create As String
        Dim JobFilePath As String
        Dim counter As Integer
        Dim count As Integer
        Dim JobName As String
        Dim filename As String
        Dim Search_String As String
        Dim Key As String

        Record_Create = "Yes"
        count = 0
        JobName = "000"
        Search_String = ""

        ' GetFiles runs before the Try block, so a missing Job directory raises
        ' DirectoryNotFoundException straight out of this method, before any file is opened.
        oFileSetup = New System.IO.DirectoryInfo(Data_Dir & "\Job\")
        aFlSetUp = oFileSetup.GetFiles("*.dat")

        Record_File_Name = ""
        End_File_Name = ""
        ' Reset before anything is written, so any exception below leaves the flag at "No" rather
        ' than a value from a previous call.
        Job_Created = "No"
        ' PadLeft only adds leading zeros and never truncates: "7" becomes "007", "42" becomes
        ' "042", and "1234" stays "1234", which gives a longer file name.
        Record_File_Name = Job_Lookup.PadLeft(3, "0")
        End_File_Name = "Job_Number_" & Record_File_Name
        File_Name = Record_File_Name & "." & End_File_Name
        ' Job_Lookup is ByVal, so this reassignment is only local; it makes the monitor and log
        ' messages below show the padded number.
        Job_Lookup = Record_File_Name
        JobFilePath = Data_Dir & "\Job\" & File_Name & ".dat"

        'Create High and Low Percent array
        For b = 0 To 9
            ' Low byte is taken before the shift, so the order of these three lines matters. For
            ' example, 2580 gives low 2580 And 255 = 20, then high 2580 >> 8 = 10.
            aData(b, 0) = map_AutoSetPct(b)
            aData(b, 1) = (aData(b, 0) And 255)
            aData(b, 0) = aData(b, 0) >> 8
        Next b

        'Change Per. High Low to Envelope Per.
        For Str_Pt = 1 To 5
            ' Only channels up to iNum_Channels are refilled here, while the writes below always
            ' read channels 0 to 9. Any higher channel slots keep whatever iEnvelopePer held from
            ' earlier code.
            For Zone = 0 To iNum_Channels

                ' All five cases do the same thing except for the Map column, which is 39 + Str_Pt
                ' (40 to 44) when bRev2 is set. Without bRev2, every zone gets the same
                ' per-channel map_AutoSetPct value.
                Select Case Str_Pt
                    Case 1
                        If bRev2 Then
                            iEnvelopePer(Str_Pt, 0, Zone) = Map(Zone, 40)
                        Else
                            iEnvelopePer(Str_Pt, 0, Zone) = map_AutoSetPct(Zone)
                        End If
                        ' The same byte split as aData: the low byte is stored in slot 1 first,
                        ' then slot 0 is replaced by its own high byte, so the two slots must not
                        ' be swapped.
                        iEnvelopePer(Str_Pt, 1, Zone) = iEnvelopePer(Str_Pt, 0, Zone) And 255
                        iEnvelopePer(Str_Pt, 0, Zone) = iEnvelopePer(Str_Pt, 0, Zone) >> 8
                    Case 2
                        If bRev2 Then
                            iEnvelopePer(Str_Pt, 0, Zone) = Map(Zone, 41)
                        Else
                            iEnvelopePer(Str_Pt, 0, Zone) = map_AutoSetPct(Zone)
                        End If
                        iEnvelopePer(Str_Pt, 1, Zone) = iEnvelopePer(Str_Pt, 0, Zone) And 255
                        iEnvelopePer(Str_Pt, 0, Zone) = iEnvelopePer(Str_Pt, 0, Zone) >> 8
                    Case 3
                        If bRev2 Then
                            iEnvelopePer(Str_Pt, 0, Zone) = Map(Zone, 42)
                        Else
                            iEnvelopePer(Str_Pt, 0, Zone) = map_AutoSetPct(Zone)
                        End If
                        iEnvelopePer(Str_Pt, 1, Zone) = iEnvelopePer(Str_Pt, 0, Zone) And 255
                        iEnvelopePer(Str_Pt, 0, Zone) = iEnvelopePer(Str_Pt, 0, Zone) >> 8
                    Case 4
                        If bRev2 Then
                            iEnvelopePer(Str_Pt, 0, Zone) = Map(Zone, 43)
                        Else
                            iEnvelopePer(Str_Pt, 0, Zone) = map_AutoSetPct(Zone)
                        End If
                        iEnvelopePer(Str_Pt, 1, Zone) = iEnvelopePer(Str_Pt, 0, Zone) And 255
                        iEnvelopePer(Str_Pt, 0, Zone) = iEnvelopePer(Str_Pt, 0, Zone) >> 8
                    Case 5
                        If bRev2 Then
                            iEnvelopePer(Str_Pt, 0, Zone) = Map(Zone, 44)
                        Else
                            iEnvelopePer(Str_Pt, 0, Zone) = map_AutoSetPct(Zone)
                        End If
                        iEnvelopePer(Str_Pt, 1, Zone) = iEnvelopePer(Str_Pt, 0, Zone) And 255
                        iEnvelopePer(Str_Pt, 0, Zone) = iEnvelopePer(Str_Pt, 0, Zone) >> 8
                End Select

            Next Zone
        Next Str_Pt

        ' Opened with append False, which truncates an existing file at this point. Because this
        ' line sits outside the Try block, a failure to open the file is not caught by the handler
        ' below.
        Dim fsw As StreamWriter = New StreamWriter(JobFilePath, False)

        Try
            ' The header and Number/Name keys reuse the padded job number, so the section name
            ' always matches the file name without its .dat extension.
            fsw.WriteLine("[" & File_Name & "]")
            fsw.WriteLine("Number=" & Record_File_Name)
            fsw.WriteLine("Name=" & End_File_Name)
            fsw.WriteLine("Description=Not Used")
            ' Each setpoint is scaled as raw * capacity / 1024, divided by 10 ^ Hardware_DP_Int,
            ' then rounded to that many decimals. For example, raw 300, capacity 1000 and DP 1
            ' give 292.96875, then 29.296875, then 29.3. Math.Round uses banker's rounding here,
            ' so exact midpoints go to the even digit.
            fsw.WriteLine("HighSet_0=" & Math.Round((map_HiSetpt(0) * map_Capacity(0) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("HighSet_1=" & Math.Round((map_HiSetpt(1) * map_Capacity(1) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("HighSet_2=" & Math.Round((map_HiSetpt(2) * map_Capacity(2) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("HighSet_3=" & Math.Round((map_HiSetpt(3) * map_Capacity(3) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("HighSet_4=" & Math.Round((map_HiSetpt(4) * map_Capacity(4) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            ' Low setpoints use the same capacity scaling and rounding as the high setpoints
            ' above, channel by channel.
            fsw.WriteLine("LowSet_0=" & Math.Round((map_LoSetpt(0) * map_Capacity(0) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("LowSet_1=" & Math.Round((map_LoSetpt(1) * map_Capacity(1) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("LowSet_2=" & Math.Round((map_LoSetpt(2) * map_Capacity(2) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("LowSet_3=" & Math.Round((map_LoSetpt(3) * map_Capacity(3) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("LowSet_4=" & Math.Round((map_LoSetpt(4) * map_Capacity(4) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            ' HighPer and LowPer are the two byte halves from aData, written as plain integers
            ' with no capacity scaling.
            fsw.WriteLine("HighPer_0=" & aData(0, 0).ToString)
            fsw.WriteLine("HighPer_1=" & aData(1, 0).ToString)
            fsw.WriteLine("HighPer_2=" & aData(2, 0).ToString)
            fsw.WriteLine("HighPer_3=" & aData(3, 0).ToString)
            fsw.WriteLine("HighPer_4=" & aData(4, 0).ToString)
            fsw.WriteLine("LowPer_0=" & aData(0, 1).ToString)
            fsw.WriteLine("LowPer_1=" & aData(1, 1).ToString)
            fsw.WriteLine("LowPer_2=" & aData(2, 1).ToString)
            fsw.WriteLine("LowPer_3=" & aData(3, 1).ToString)
            fsw.WriteLine("LowPer_4=" & aData(4, 1).ToString)
            ' Benchmark values go through the same raw * capacity / 1024 scaling as the setpoints.
            fsw.WriteLine("Benchmark_0=" & Math.Round((map_BMarkTons(0) * map_Capacity(0) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Benchmark_1=" & Math.Round((map_BMarkTons(1) * map_Capacity(1) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Benchmark_2=" & Math.Round((map_BMarkTons(2) * map_Capacity(2) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Benchmark_3=" & Math.Round((map_BMarkTons(3) * map_Capacity(3) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Benchmark_4=" & Math.Round((map_BMarkTons(4) * map_Capacity(4) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            ' Reverse setpoints are scaled the same way, still limited to channels 0 to 4 in this
            ' first block.
            fsw.WriteLine("Reverse_0=" & Math.Round((map_RevSetpt(0) * map_Capacity(0) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Reverse_1=" & Math.Round((map_RevSetpt(1) * map_Capacity(1) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Reverse_2=" & Math.Round((map_RevSetpt(2) * map_Capacity(2) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Reverse_3=" & Math.Round((map_RevSetpt(3) * map_Capacity(3) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Reverse_4=" & Math.Round((map_RevSetpt(4) * map_Capacity(4) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            ' With bRev2, the four stop degrees come from Map column 45 for rows 0 to 3. Otherwise
            ' fixed literal defaults are written.
            If bRev2 Then
                fsw.WriteLine("Zone_1_Stop_Degree=" & Map(0, 45).ToString)
                fsw.WriteLine("Zone_2_Stop_Degree=" & Map(1, 45).ToString)
                fsw.WriteLine("Zone_3_Stop_Degree=" & Map(2, 45).ToString)
                fsw.WriteLine("Zone_4_Stop_Degree=" & Map(3, 45).ToString)
            Else
                fsw.WriteLine("Zone_1_Stop_Degree=140")
                fsw.WriteLine("Zone_2_Stop_Degree=170")
                fsw.WriteLine("Zone_3_Stop_Degree=190")
                fsw.WriteLine("Zone_4_Stop_Degree=220")
            End If
            ' Envelope keys read iEnvelopePer(zone, byte, channel), with byte 0 written as High
            ' and byte 1 as Low; the values are converted to text by string concatenation.
            fsw.WriteLine("Zone_1_Ch0_High=" & iEnvelopePer(1, 0, 0))
            fsw.WriteLine("Zone_1_Ch1_High=" & iEnvelopePer(1, 0, 1))
            fsw.WriteLine("Zone_1_Ch2_High=" & iEnvelopePer(1, 0, 2))
            fsw.WriteLine("Zone_1_Ch3_High=" & iEnvelopePer(1, 0, 3))
            fsw.WriteLine("Zone_1_Ch4_High=" & iEnvelopePer(1, 0, 4))
            fsw.WriteLine("Zone_1_Ch0_Low=" & iEnvelopePer(1, 1, 0))
            fsw.WriteLine("Zone_1_Ch1_Low=" & iEnvelopePer(1, 1, 1))
            fsw.WriteLine("Zone_1_Ch2_Low=" & iEnvelopePer(1, 1, 2))
            fsw.WriteLine("Zone_1_Ch3_Low=" & iEnvelopePer(1, 1, 3))
            fsw.WriteLine("Zone_1_Ch4_Low=" & iEnvelopePer(1, 1, 4))
            fsw.WriteLine("Zone_2_Ch0_High=" & iEnvelopePer(2, 0, 0))
            fsw.WriteLine("Zone_2_Ch1_High=" & iEnvelopePer(2, 0, 1))
            fsw.WriteLine("Zone_2_Ch2_High=" & iEnvelopePer(2, 0, 2))
            fsw.WriteLine("Zone_2_Ch3_High=" & iEnvelopePer(2, 0, 3))
            fsw.WriteLine("Zone_2_Ch4_High=" & iEnvelopePer(2, 0, 4))
            fsw.WriteLine("Zone_2_Ch0_Low=" & iEnvelopePer(2, 1, 0))
            fsw.WriteLine("Zone_2_Ch1_Low=" & iEnvelopePer(2, 1, 1))
            fsw.WriteLine("Zone_2_Ch2_Low=" & iEnvelopePer(2, 1, 2))
            fsw.WriteLine("Zone_2_Ch3_Low=" & iEnvelopePer(2, 1, 3))
            fsw.WriteLine("Zone_2_Ch4_Low=" & iEnvelopePer(2, 1, 4))
            fsw.WriteLine("Zone_3_Ch0_High=" & iEnvelopePer(3, 0, 0))
            fsw.WriteLine("Zone_3_Ch1_High=" & iEnvelopePer(3, 0, 1))
            fsw.WriteLine("Zone_3_Ch2_High=" & iEnvelopePer(3, 0, 2))
            fsw.WriteLine("Zone_3_Ch3_High=" & iEnvelopePer(3, 0, 3))
            fsw.WriteLine("Zone_3_Ch4_High=" & iEnvelopePer(3, 0, 4))
            fsw.WriteLine("Zone_3_Ch0_Low=" & iEnvelopePer(3, 1, 0))
            fsw.WriteLine("Zone_3_Ch1_Low=" & iEnvelopePer(3, 1, 1))
            fsw.WriteLine("Zone_3_Ch2_Low=" & iEnvelopePer(3, 1, 2))
            fsw.WriteLine("Zone_3_Ch3_Low=" & iEnvelopePer(3, 1, 3))
            fsw.WriteLine("Zone_3_Ch4_Low=" & iEnvelopePer(3, 1, 4))
            fsw.WriteLine("Zone_4_Ch0_High=" & iEnvelopePer(4, 0, 0))
            fsw.WriteLine("Zone_4_Ch1_High=" & iEnvelopePer(4, 0, 1))
            fsw.WriteLine("Zone_4_Ch2_High=" & iEnvelopePer(4, 0, 2))
            fsw.WriteLine("Zone_4_Ch3_High=" & iEnvelopePer(4, 0, 3))
            fsw.WriteLine("Zone_4_Ch4_High=" & iEnvelopePer(4, 0, 4))
            fsw.WriteLine("Zone_4_Ch0_Low=" & iEnvelopePer(4, 1, 0))
            fsw.WriteLine("Zone_4_Ch1_Low=" & iEnvelopePer(4, 1, 1))
            fsw.WriteLine("Zone_4_Ch2_Low=" & iEnvelopePer(4, 1, 2))
            fsw.WriteLine("Zone_4_Ch3_Low=" & iEnvelopePer(4, 1, 3))
            fsw.WriteLine("Zone_4_Ch4_Low=" & iEnvelopePer(4, 1, 4))
            fsw.WriteLine("Zone_5_Ch0_High=" & iEnvelopePer(5, 0, 0))
            fsw.WriteLine("Zone_5_Ch1_High=" & iEnvelopePer(5, 0, 1))
            fsw.WriteLine("Zone_5_Ch2_High=" & iEnvelopePer(5, 0, 2))
            fsw.WriteLine("Zone_5_Ch3_High=" & iEnvelopePer(5, 0, 3))
            fsw.WriteLine("Zone_5_Ch4_High=" & iEnvelopePer(5, 0, 4))
            fsw.WriteLine("Zone_5_Ch0_Low=" & iEnvelopePer(5, 1, 0))
            fsw.WriteLine("Zone_5_Ch1_Low=" & iEnvelopePer(5, 1, 1))
            fsw.WriteLine("Zone_5_Ch2_Low=" & iEnvelopePer(5, 1, 2))
            fsw.WriteLine("Zone_5_Ch3_Low=" & iEnvelopePer(5, 1, 3))
            fsw.WriteLine("Zone_5_Ch4_Low=" & iEnvelopePer(5, 1, 4))
            ' Channels 5 to 9 follow as a second block that repeats the setpoint, percent,
            ' benchmark and reverse key pattern. In the file, keys for channels 0 to 4 therefore
            ' appear before the envelope keys, and keys for 5 to 9 after them.
            fsw.WriteLine("HighSet_5=" & Math.Round((map_HiSetpt(5) * map_Capacity(5) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("HighSet_6=" & Math.Round((map_HiSetpt(6) * map_Capacity(6) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("HighSet_7=" & Math.Round((map_HiSetpt(7) * map_Capacity(7) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("HighSet_8=" & Math.Round((map_HiSetpt(8) * map_Capacity(8) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("HighSet_9=" & Math.Round((map_HiSetpt(9) * map_Capacity(9) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("LowSet_5=" & Math.Round((map_LoSetpt(5) * map_Capacity(5) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("LowSet_6=" & Math.Round((map_LoSetpt(6) * map_Capacity(6) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("LowSet_7=" & Math.Round((map_LoSetpt(7) * map_Capacity(7) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("LowSet_8=" & Math.Round((map_LoSetpt(8) * map_Capacity(8) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("LowSet_9=" & Math.Round((map_LoSetpt(9) * map_Capacity(9) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            ' High and low bytes for channels 5 to 9, taken from the same aData split as channels
            ' 0 to 4.
            fsw.WriteLine("HighPer_5=" & aData(5, 0).ToString)
            fsw.WriteLine("HighPer_6=" & aData(6, 0).ToString)
            fsw.WriteLine("HighPer_7=" & aData(7, 0).ToString)
            fsw.WriteLine("HighPer_8=" & aData(8, 0).ToString)
            fsw.WriteLine("HighPer_9=" & aData(9, 0).ToString)
            fsw.WriteLine("LowPer_5=" & aData(5, 1).ToString)
            fsw.WriteLine("LowPer_6=" & aData(6, 1).ToString)
            fsw.WriteLine("LowPer_7=" & aData(7, 1).ToString)
            fsw.WriteLine("LowPer_8=" & aData(8, 1).ToString)
            fsw.WriteLine("LowPer_9=" & aData(9, 1).ToString)
            ' Same capacity scaling as every other tonnage value, applied to channels 5 to 9.
            fsw.WriteLine("Benchmark_5=" & Math.Round((map_BMarkTons(5) * map_Capacity(5) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Benchmark_6=" & Math.Round((map_BMarkTons(6) * map_Capacity(6) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Benchmark_7=" & Math.Round((map_BMarkTons(7) * map_Capacity(7) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Benchmark_8=" & Math.Round((map_BMarkTons(8) * map_Capacity(8) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Benchmark_9=" & Math.Round((map_BMarkTons(9) * map_Capacity(9) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Reverse_5=" & Math.Round((map_RevSetpt(5) * map_Capacity(5) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Reverse_6=" & Math.Round((map_RevSetpt(6) * map_Capacity(6) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Reverse_7=" & Math.Round((map_RevSetpt(7) * map_Capacity(7) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Reverse_8=" & Math.Round((map_RevSetpt(8) * map_Capacity(8) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            fsw.WriteLine("Reverse_9=" & Math.Round((map_RevSetpt(9) * map_Capacity(9) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_Int))
            ' Envelope values for channels 5 to 9 use the same zone, byte and channel indexing as
            ' the first envelope block.
            fsw.WriteLine("Zone_1_Ch5_High=" & iEnvelopePer(1, 0, 5))
            fsw.WriteLine("Zone_1_Ch6_High=" & iEnvelopePer(1, 0, 6))
            fsw.WriteLine("Zone_1_Ch7_High=" & iEnvelopePer(1, 0, 7))
            fsw.WriteLine("Zone_1_Ch8_High=" & iEnvelopePer(1, 0, 8))
            fsw.WriteLine("Zone_1_Ch9_High=" & iEnvelopePer(1, 0, 9))
            fsw.WriteLine("Zone_1_Ch5_Low=" & iEnvelopePer(1, 1, 5))
            fsw.WriteLine("Zone_1_Ch6_Low=" & iEnvelopePer(1, 1, 6))
            fsw.WriteLine("Zone_1_Ch7_Low=" & iEnvelopePer(1, 1, 7))
            fsw.WriteLine("Zone_1_Ch8_Low=" & iEnvelopePer(1, 1, 8))
            fsw.WriteLine("Zone_1_Ch9_Low=" & iEnvelopePer(1, 1, 9))
            fsw.WriteLine("Zone_2_Ch5_High=" & iEnvelopePer(2, 0, 5))
            fsw.WriteLine("Zone_2_Ch6_High=" & iEnvelopePer(2, 0, 6))
            fsw.WriteLine("Zone_2_Ch7_High=" & iEnvelopePer(2, 0, 7))
            fsw.WriteLine("Zone_2_Ch8_High=" & iEnvelopePer(2, 0, 8))
            fsw.WriteLine("Zone_2_Ch9_High=" & iEnvelopePer(2, 0, 9))
            fsw.WriteLine("Zone_2_Ch5_Low=" & iEnvelopePer(2, 1, 5))
            fsw.WriteLine("Zone_2_Ch6_Low=" & iEnvelopePer(2, 1, 6))
            fsw.WriteLine("Zone_2_Ch7_Low=" & iEnvelopePer(2, 1, 7))
            fsw.WriteLine("Zone_2_Ch8_Low=" & iEnvelopePer(2, 1, 8))
            fsw.WriteLine("Zone_2_Ch9_Low=" & iEnvelopePer(2, 1, 9))
            fsw.WriteLine("Zone_3_Ch5_High=" & iEnvelopePer(3, 0, 5))
            fsw.WriteLine("Zone_3_Ch6_High=" & iEnvelopePer(3, 0, 6))
            fsw.WriteLine("Zone_3_Ch7_High=" & iEnvelopePer(3, 0, 7))
            fsw.WriteLine("Zone_3_Ch8_High=" & iEnvelopePer(3, 0, 8))
            fsw.WriteLine("Zone_3_Ch9_High=" & iEnvelopePer(3, 0, 9))
            fsw.WriteLine("Zone_3_Ch5_Low=" & iEnvelopePer(3, 1, 5))
            fsw.WriteLine("Zone_3_Ch6_Low=" & iEnvelopePer(3, 1, 6))
            fsw.WriteLine("Zone_3_Ch7_Low=" & iEnvelopePer(3, 1, 7))
            fsw.WriteLine("Zone_3_Ch8_Low=" & iEnvelopePer(3, 1, 8))
            fsw.WriteLine("Zone_3_Ch9_Low=" & iEnvelopePer(3, 1, 9))
            fsw.WriteLine("Zone_4_Ch5_High=" & iEnvelopePer(4, 0, 5))
            fsw.WriteLine("Zone_4_Ch6_High=" & iEnvelopePer(4, 0, 6))
            fsw.WriteLine("Zone_4_Ch7_High=" & iEnvelopePer(4, 0, 7))
            fsw.WriteLine("Zone_4_Ch8_High=" & iEnvelopePer(4, 0, 8))
            fsw.WriteLine("Zone_4_Ch9_High=" & iEnvelopePer(4, 0, 9))
            fsw.WriteLine("Zone_4_Ch5_Low=" & iEnvelopePer(4, 1, 5))
            fsw.WriteLine("Zone_4_Ch6_Low=" & iEnvelopePer(4, 1, 6))
            fsw.WriteLine("Zone_4_Ch7_Low=" & iEnvelopePer(4, 1, 7))
            fsw.WriteLine("Zone_4_Ch8_Low=" & iEnvelopePer(4, 1, 8))
            fsw.WriteLine("Zone_4_Ch9_Low=" & iEnvelopePer(4, 1, 9))
            fsw.WriteLine("Zone_5_Ch5_High=" & iEnvelopePer(5, 0, 5))
            fsw.WriteLine("Zone_5_Ch6_High=" & iEnvelopePer(5, 0, 6))
            fsw.WriteLine("Zone_5_Ch7_High=" & iEnvelopePer(5, 0, 7))
            fsw.WriteLine("Zone_5_Ch8_High=" & iEnvelopePer(5, 0, 8))
            fsw.WriteLine("Zone_5_Ch9_High=" & iEnvelopePer(5, 0, 9))
            fsw.WriteLine("Zone_5_Ch5_Low=" & iEnvelopePer(5, 1, 5))
            fsw.WriteLine("Zone_5_Ch6_Low=" & iEnvelopePer(5, 1, 6))
            fsw.WriteLine("Zone_5_Ch7_Low=" & iEnvelopePer(5, 1, 7))
            fsw.WriteLine("Zone_5_Ch8_Low=" & iEnvelopePer(5, 1, 8))
            fsw.WriteLine("Zone_5_Ch9_Low=" & iEnvelopePer(5, 1, 9))
            ' Empty by default: combinations not matched below, such as press type 0 with a
            ' capture mode other than 0 or 17, or press type 3 with a mode other than 64 or 80,
            ' produce a "Tonnage_Mode=" line with no value.
            Dim pressType As String = ""
            ' The label depends on map_PressType and, for types 0 and 3, also on map_CaptureMode;
            ' types 1 and 2 ignore the capture mode.
            If map_PressType = 0 Then
                If map_CaptureMode = 0 Then
                    pressType = "STANDARD"
                ElseIf map_CaptureMode = 17 Then
                    pressType = "FIRST"
                End If
            ElseIf map_PressType = 1 Then
                pressType = "STI"
            ElseIf map_PressType = 2 Then
                pressType = "TFP"
            ElseIf map_PressType = 3 Then
                If map_CaptureMode = 64 Then
                    pressType = "PENDULUM"
                ElseIf map_CaptureMode = 80 Then
                    pressType = "MULTI-STRIKE"
                End If
            End If

            ' Written last, so it is the final key in the section.
            fsw.WriteLine("Tonnage_Mode=" & pressType)

            ' Close flushes the buffered lines to disk. It comes before the success messages, so
            ' they are not reported when the flush throws.
            fsw.Close()
            Write_Monitor_Window(Job_Lookup & " was successfully created")
            Write_Log(Job_Lookup & " was successfully created")
            ' Set only after every write and the close have succeeded; callers rely on this flag
            ' to know whether the job file exists.
            Job_Created = "Yes"

        Catch ex As Exception
            ' Any exception from the writes lands here, after the file was already truncated at
            ' open, so a partial file can remain on disk. Disposal errors are swallowed so the
            ' message box is still shown.
            Try
                fsw.Dispose()
            Catch
            End Try
            ' The exception is not rethrown and its details are not shown, so Job_Created staying
            ' "No" is the only signal the caller receives.
            MessageBox.Show("Write Job Settings Dat Error", "Job Settings Dat Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

#End Region

End Module
