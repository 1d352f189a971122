' Rewrites a job's settings file in the Job folder when a job's number or name changes, and keeps
' the matching folder under Signature in step. Rename_Job_From_INI first matches the requested
' name in Job_Info(1) and the requested number in Job_Info(0) against the names of the existing
' .dat files. A file name may start with a zero-padded number and a dot. The outcome of those
' matches picks the new File_Name and whether a Signature folder is renamed, or ends the call with
' a log line. On success it splits envelope percentages into high and low bytes in the shared
' iEnvelopePer table, then writes every Job_Setpoints entry as a key=value line. Job_Info and
' Job_Setpoints must be filled before the call; Job_Changed, Job_Name_Changed and File_Name carry
' the result.
Option Strict Off
Option Explicit On

Imports ZenleTro.ParameterConstants
Imports System.IO
Imports System.IO.Ports
Imports System.Math
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports SoftwareToolbox.OPCDA
Imports SoftwareToolbox.OPCCommon
Imports SoftwareToolbox.OPCDataControls

Partial Module Global_Functions

    ''' <summary>
    ''' Job_Setpoints(0) and (1) are used as the job's current number and name, and Job_Info(0) and
    ''' (1) as the requested ones. Job_Lookup is passed ByVal, so the padded number assigned to it
    ''' near the end only feeds this method's log text and never reaches the caller.
    ''' </summary>
    Public Sub Rename_Job_From_INI(ByVal Job_Lookup As String)

        Dim Job_File_Info As FileInfo
        Dim Counter As Integer, Counter2 As Integer, Slash_Location As Integer
        Dim dirSettings As DirectoryInfo
        Dim Files() As FileInfo
        Dim File_Extension As Integer, Temp_Char_Ptr As Integer, numEnvChnls As Integer, MySection As String

        Dim Job_File As String, j As Integer, aIdx As Integer, VBindex As Integer
        Dim Zone As Integer, Channel As Integer, New_Array(9, 1) As Integer
        Dim acceptableChars As String
        Dim Existing_File_Name As String, File_Length As Integer, Last_File_Number As String = "No", Channel_Number As Integer
        Dim Job_Name_Length As Integer, Job_File_Length As Integer, Bench_Mark_File As String
        Dim One_Job_File As String, Last_File_Name As String
        Dim rename_existing_file As String = "No"
        Dim Last_Job_Name As String = "No"


        Dim Bench_Mark_File_Size As Double, file_size As String = "000"
        File_Length = 0
        Existing_File_Name = ""
        ' Only .dat files directly inside the Job folder are scanned, because GetFiles with a
        ' pattern does not search subfolders by default.
        dirSettings = New DirectoryInfo(Data_Dir & "\Job\")

        Files = dirSettings.GetFiles("*.dat")

        ' Job_Changed starts as "No", so every path except a completed write leaves it that way.
        Job_Changed = "No"

        ' One of several searches follows, chosen by which of the requested name and number are
        ' non-empty. Each search sets one of the Yes/No flags that the decision after the searches
        ' reads.
        If Len(Job_Info(1)) > 0 Then
            Job_Name_Length = Len(Job_Info(1))
            For Each Job_File_Info In Files
                ' The length is shown in kilobytes, rounded: 1536 bytes gives 1.5, which
                ' Math.Round takes to the even value 2.
                Bench_Mark_File_Size = Round(CDbl(Job_File_Info.Length) / CDbl(1024))
                file_size = Bench_Mark_File_Size.ToString

                Job_File_Length = Len(Job_File_Info.Name)
                Temp_Char_Ptr = 1
                ' A name that starts with three numeric characters and a dot carries a number
                ' prefix, so its job part starts at character 5; otherwise the job part starts at
                ' character 1.
                If IsNumeric((Left$(Job_File_Info.Name, 3))) And (Mid$(Job_File_Info.Name, 4, 1) = ".") Then Temp_Char_Ptr = 5 Else Temp_Char_Ptr = 1
                ' Temp_Char_Ptr + 3 covers the prefix offset plus the four-character ".dat"
                ' extension. For "012.Press.dat" (13 characters) the job part starts at 5 with
                ' length 13 - 8 = 5, giving "Press"; for "Press.dat" the length is 9 - 4 = 5 from
                ' character 1. The guard skips names too short to hold any job part.
                If (((Job_File_Length - (Temp_Char_Ptr + 3)) > 0)) Then
                    ' Only the first file whose job part equals the requested name is kept.
                    If Job_Info(1) = Mid$(Job_File_Info.Name, Temp_Char_Ptr, Job_File_Length - (Temp_Char_Ptr + 3)) Then
                        Existing_File_Name = Job_File_Info.Name
                        Last_Job_Name = "Yes"

                        Exit For
                    End If
                End If
            Next Job_File_Info
            ' With a requested number and a matched name, decide whether that file already carries
            ' the requested number and, if it doesn't, whether some other file uses it.
            If Len(Job_Info(0)) > 0 And Last_Job_Name = "Yes" Then
                Job_File_Length = Len(Job_Info(0))
                Temp_Char_Ptr = 1
                ' Temp_Char_Ptr now becomes the digit count of the file's number prefix; the
                ' "NNN." form gives 3 directly.
                If IsNumeric(Left$(Existing_File_Name, 3)) And (Mid$(Existing_File_Name, 4, 1) = ".") Then
                    Temp_Char_Ptr = 3
                Else
                    ' Otherwise the prefix grows while it still parses as a number. For
                    ' "12.Press.dat" it passes "1", "12" and "12." and stops at 4, and subtracting
                    ' 2 leaves 2, the digit count. A name with no leading digit stays at 1.
                    Do While IsNumeric(Left$(Existing_File_Name, Temp_Char_Ptr))
                        Temp_Char_Ptr = Temp_Char_Ptr + 1
                    Loop
                    If Temp_Char_Ptr > 2 Then Temp_Char_Ptr = Temp_Char_Ptr - 2
                End If

                ' Equal lengths compare the prefix directly, so a request of "012" against
                ' "012.Press.dat" gives "Yes".
                If Temp_Char_Ptr = Job_File_Length Then
                    If Job_Info(0) = Left$(Existing_File_Name, Job_File_Length) Then Last_File_Number = "Yes"
                Else
                    ' A longer prefix still matches when its rightmost digits equal the request
                    ' and every character before them is "0". For a request of "12" against
                    ' "012.Press.dat": 3 > 2, Mid from 2 for 2 gives "12", and character 1 is "0",
                    ' so the result is "Yes". A file "112.Press.dat" stops at the "1" and gives
                    ' "No". A request longer than the prefix never matches.
                    If Temp_Char_Ptr > Job_File_Length Then
                        If Job_Info(0) = Mid$(Existing_File_Name, Temp_Char_Ptr - (Job_File_Length - 1), Job_File_Length) Then
                            Counter = Temp_Char_Ptr - Job_File_Length
                            Do While Counter > 0
                                If ((("0") = (Mid$(Existing_File_Name, Counter, 1))) = False) Then
                                    Last_File_Number = "No"
                                    Exit Do
                                Else
                                    Counter = Counter - 1
                                End If
                                ' "Yes" is reached only after a zero has been checked, and a later
                                ' non-zero character still resets it to "No".
                                Last_File_Number = "Yes"
                            Loop
                        End If
                    End If
                End If
                ' The matched file holds a different number, so look for any other file that
                ' already uses the requested one.
                If (((Last_File_Number) = ("No"))) Then
                    ' Requests of "0", "00" or "000" skip this check, so they never set
                    ' rename_existing_file.
                    If ((Not ((Job_Info(0)) = ("0"))) And (Not ((Job_Info(0)) = ("00"))) And (Not ((Job_Info(0)) = ("000")))) Then
                        ' The same digit-count and zero-padding test as above runs over every
                        ' file. Any hit sets rename_existing_file to "Yes", which later sends the
                        ' method to the "not renamed" branch.
                        For Each Job_File_Info In Files
                            Bench_Mark_File_Size = Round(CDbl(Job_File_Info.Length) / CDbl(1024))
                            file_size = Bench_Mark_File_Size.ToString
                            Temp_Char_Ptr = 1
                            If IsNumeric((Left$(Job_File_Info.Name, 3))) And (Mid$(Job_File_Info.Name, 4, 1) = ".") Then
                                Temp_Char_Ptr = 3
                            Else
                                Do While IsNumeric((Left$(Job_File_Info.Name, Temp_Char_Ptr)))
                                    Temp_Char_Ptr = Temp_Char_Ptr + 1
                                Loop
                                If Temp_Char_Ptr > 2 Then Temp_Char_Ptr = Temp_Char_Ptr - 2
                            End If
                            If Temp_Char_Ptr = Job_File_Length Then
                                If Job_Info(0) = Left$(Job_File_Info.Name, Temp_Char_Ptr) Then rename_existing_file = "Yes"
                            Else
                                If Temp_Char_Ptr > Job_File_Length Then
                                    If Job_Info(0) = Mid$(Job_File_Info.Name, (Temp_Char_Ptr - (Job_File_Length - 1)), Job_File_Length) Then
                                        Counter = Temp_Char_Ptr - Job_File_Length
                                        Do While Counter > 0
                                            If ((("0") = (Mid$(Job_File_Info.Name, Counter, 1))) = False) Then
                                                ' Continue For drops this file as soon as a non-zero
                                                ' character comes before the matching digits.
                                                Continue For
                                            Else
                                                Counter = Counter - 1
                                            End If
                                        Loop
                                        rename_existing_file = "Yes"
                                    End If
                                End If
                            End If
                        Next Job_File_Info
                    End If
                End If
            Else
                ' Reached when the name was not found or no number was requested. With a number
                ' but no matching name, record whether any file already has that number.
                If Len(Job_Info(0)) > 0 And Last_Job_Name = "No" Then
                    Job_File_Length = Len(Job_Info(0))
                    For Each Job_File_Info In Files
                        Bench_Mark_File_Size = Round(CDbl(Job_File_Info.Length) / CDbl(1024))
                        file_size = Bench_Mark_File_Size.ToString
                        Temp_Char_Ptr = 1
                        If IsNumeric((Left$(Job_File_Info.Name, 3))) And (Mid$(Job_File_Info.Name, 4, 1) = ".") Then
                            Temp_Char_Ptr = 3
                        Else
                            Do While IsNumeric((Left$(Job_File_Info.Name, Temp_Char_Ptr)))
                                Temp_Char_Ptr = Temp_Char_Ptr + 1
                            Loop
                            If Temp_Char_Ptr > 2 Then Temp_Char_Ptr = Temp_Char_Ptr - 2
                        End If
                        If Temp_Char_Ptr = Job_File_Length Then
                            ' The scan does not stop at a hit; later files can only set "Yes"
                            ' again, never back to "No".
                            If Job_Info(0) = Left$(Job_File_Info.Name, Temp_Char_Ptr) Then Last_File_Number = "Yes"
                        Else
                            If Temp_Char_Ptr > Job_File_Length Then
                                If Job_Info(0) = Mid$(Job_File_Info.Name, (Temp_Char_Ptr - (Job_File_Length - 1)), Job_File_Length) Then
                                    Counter = Temp_Char_Ptr - Job_File_Length
                                    Do While Counter > 0
                                        If ((("0") = (Mid$(Job_File_Info.Name, Counter, 1))) = False) Then
                                            Continue For
                                        Else
                                            Counter = Counter - 1
                                        End If
                                    Loop
                                    Last_File_Number = "Yes"
                                End If
                            End If
                        End If
                    Next Job_File_Info
                End If
            End If
        Else
            ' No name was requested, so find the first file whose prefix matches the requested
            ' number, using the same test but stopping at the first match.
            If Len(Job_Info(0)) > 0 Then
                For Each Job_File_Info In Files
                    Bench_Mark_File_Size = Round(CDbl(Job_File_Info.Length) / CDbl(1024))
                    file_size = Bench_Mark_File_Size.ToString
                    Temp_Char_Ptr = 1
                    File_Length = Len(Job_File_Info.Name)
                    If IsNumeric((Left$(Job_File_Info.Name, 3))) And (Mid$(Job_File_Info.Name, 4, 1) = ".") Then
                        Temp_Char_Ptr = 3
                    Else
                        Do While IsNumeric((Left$(Job_File_Info.Name, Temp_Char_Ptr)))
                            Temp_Char_Ptr = Temp_Char_Ptr + 1
                        Loop
                        If Temp_Char_Ptr > 2 Then Temp_Char_Ptr = Temp_Char_Ptr - 2
                    End If
                    If Len(Job_Info(0)) = Temp_Char_Ptr Then
                        If Job_Info(0) = Left$(Job_File_Info.Name, Temp_Char_Ptr) Then
                            Last_File_Number = "Yes"
                            Exit For
                        End If
                    Else
                        If Temp_Char_Ptr > Len(Job_Info(0)) Then
                            If Job_Info(0) = Mid$(Job_File_Info.Name, ((Temp_Char_Ptr - (Len(Job_Info(0))) + 1)), Len(Job_Info(0))) Then
                                Counter = Temp_Char_Ptr - Len(Job_Info(0))
                                Do While Counter > 0
                                    ' In this single-line If, a non-zero leading character skips
                                    ' to the next file and a zero moves one character left.
                                    If ((("0") = (Mid$(Job_File_Info.Name, Counter, 1))) = False) Then Continue For Else Counter = Counter - 1
                                Loop
                                Last_File_Number = "Yes"
                                Exit For
                            End If
                        End If
                    End If
                Next Job_File_Info
            End If
        End If
        ' Padding happens only after matching, so the searches use the number as entered, while
        ' the file name and contents get the padded form: "7" becomes "007" and "1234" is left as
        ' it is.
        If Len(Job_Info(0)) > 0 Then Job_Info(0) = Job_Info(0).PadLeft(3, "0"c)

        ' Both name and number already match one existing file, so the current number and name are
        ' kept and nothing is renamed.
        If ((rename_existing_file = "No") And (Last_Job_Name = "Yes") And (Last_File_Number = "Yes")) Then
            File_Name = Job_Setpoints(0) & "." & Job_Setpoints(1)
            Job_Name_Changed = "No"
        ElseIf ((rename_existing_file = "No") And (Last_Job_Name = "Yes") And (Last_File_Number = "No")) Then
            ' The name was found under another number and the new number is free, or no number was
            ' requested. With a number, the file name becomes the padded number plus the current
            ' name and the Signature folder is renamed; without one, the current name is kept.
            If Len(Job_Info(0)) > 0 Then
                File_Name = Job_Info(0) & "." & Job_Setpoints(1)
                ' RenameDirectory takes only the new folder name, so the folder stays under
                ' Signature. Only the first folder that exists among the old number, the old name
                ' and "number.name" is renamed. Job_Name_Changed becomes "Yes" even when none of
                ' them exists.
                If Directory.Exists(Data_Dir & "\Signature\" & Job_Setpoints(0)) And Len(Job_Setpoints(0)) > 0 Then
                    My.Computer.FileSystem.RenameDirectory(Data_Dir & "\Signature\" & Job_Setpoints(0), File_Name)
                Else
                    If Directory.Exists(Data_Dir & "\Signature\" & Job_Setpoints(1)) And Len(Job_Setpoints(1)) > 0 Then
                        My.Computer.FileSystem.RenameDirectory(Data_Dir & "\Signature\" & Job_Setpoints(1), File_Name)
                    Else
                        If Directory.Exists(Data_Dir & "\Signature\" & Job_Setpoints(0) & "." & Job_Setpoints(1)) And Len(Job_Setpoints(0)) > 0 And Len(Job_Setpoints(1)) > 0 Then
                            My.Computer.FileSystem.RenameDirectory(Data_Dir & "\Signature\" & Job_Setpoints(0) & "." & Job_Setpoints(1), File_Name)
                        End If
                    End If
                End If
                Job_Name_Changed = "Yes"
            Else
                File_Name = Job_Setpoints(0) & "." & Job_Setpoints(1)
                Job_Name_Changed = "No"
            End If
        ElseIf ((rename_existing_file = "No") And (Last_Job_Name = "No") And (Last_File_Number = "Yes")) Then
            ' The number matched but the name did not, so the file name becomes the padded number
            ' plus the requested name and the Signature folder is renamed the same way. When no
            ' name was requested, the current name is kept.
            If Len(Job_Info(1)) > 0 Then
                File_Name = Job_Info(0) & "." & Job_Info(1)
                If Directory.Exists(Data_Dir & "\Signature\" & Job_Setpoints(0)) And Len(Job_Setpoints(0)) > 0 Then
                    My.Computer.FileSystem.RenameDirectory(Data_Dir & "\Signature\" & Job_Setpoints(0), File_Name)
                Else
                    If Directory.Exists(Data_Dir & "\Signature\" & Job_Setpoints(1)) And Len(Job_Setpoints(1)) > 0 Then
                        My.Computer.FileSystem.RenameDirectory(Data_Dir & "\Signature\" & Job_Setpoints(1), File_Name)
                    Else
                        If Directory.Exists(Data_Dir & "\Signature\" & Job_Setpoints(0) & "." & Job_Setpoints(1)) And Len(Job_Setpoints(0)) > 0 And Len(Job_Setpoints(1)) > 0 Then
                            My.Computer.FileSystem.RenameDirectory(Data_Dir & "\Signature\" & Job_Setpoints(0) & "." & Job_Setpoints(1), File_Name)
                        End If
                    End If
                End If
                Job_Name_Changed = "Yes"
            Else
                File_Name = Job_Setpoints(0) & "." & Job_Setpoints(1)
                Job_Name_Changed = "No"
            End If
        Else
            ' Every other combination ends here without writing: another file already has the
            ' requested number, neither name nor number matched, or nothing was requested.
            Call Write_Monitor_Window("Job Number " & Job_Info(1) & " was not renamed.")
            Call Write_Log("Job Number " & Job_Info(1) & " was not renamed.")
            Job_Changed = "No"
            Exit Sub
        End If


        ' Job_Lookup is a ByVal parameter, so this changes only the local copy used in the success
        ' messages.
        Job_Lookup = Job_Info(0)

        ' Settings go to a file named after File_Name; nothing here moves or deletes the .dat file
        ' found during the search.
        Job_File = Data_Dir & "\Job\" & File_Name & ".dat"

        ' Each of the ten auto-set percentages is split into a high byte in column 0 and a low
        ' byte in column 1. The low byte must be taken before column 0 is shifted: for 1000, the
        ' low byte is 1000 And 255 = 232 and the high byte is 1000 >> 8 = 3.
        For Channel = 0 To 9
            New_Array(Channel, 0) = map_AutoSetPct(Channel)
            New_Array(Channel, 1) = (New_Array(Channel, 0)) And 255
            New_Array(Channel, 0) = (New_Array(Channel, 0)) >> 8
        Next Channel

        ' The shared envelope table is filled for zones 1 to 5 and channels 0 to iNum_Channels.
        ' When bRev2 is set, zone z takes its value from Map column 39 + z (40 to 44); otherwise
        ' every zone gets the channel's auto-set percentage.
        For Zone = 1 To 5
            For Channel = 0 To iNum_Channels
                Select Case Zone
                    Case 1
                        If bRev2 Then
                            iEnvelopePer(Zone, 0, Channel) = Map(Channel, 40)
                        Else
                            iEnvelopePer(Zone, 0, Channel) = map_AutoSetPct(Channel)
                        End If
                        ' This is the same byte split as above: column 1 keeps the low 8 bits and
                        ' column 0 the rest, shifted down.
                        iEnvelopePer(Zone, 1, Channel) = (iEnvelopePer(Zone, 0, Channel)) And 255
                        iEnvelopePer(Zone, 0, Channel) = (iEnvelopePer(Zone, 0, Channel)) >> 8
                    Case 2
                        If bRev2 Then
                            iEnvelopePer(Zone, 0, Channel) = Map(Channel, 41)
                        Else
                            iEnvelopePer(Zone, 0, Channel) = map_AutoSetPct(Channel)
                        End If
                        iEnvelopePer(Zone, 1, Channel) = (iEnvelopePer(Zone, 0, Channel)) And 255
                        iEnvelopePer(Zone, 0, Channel) = (iEnvelopePer(Zone, 0, Channel)) >> 8
                    Case 3
                        If bRev2 Then
                            iEnvelopePer(Zone, 0, Channel) = Map(Channel, 42)
                        Else
                            iEnvelopePer(Zone, 0, Channel) = map_AutoSetPct(Channel)
                        End If
                        iEnvelopePer(Zone, 1, Channel) = (iEnvelopePer(Zone, 0, Channel)) And 255
                        iEnvelopePer(Zone, 0, Channel) = (iEnvelopePer(Zone, 0, Channel)) >> 8
                    Case 4
                        If bRev2 Then
                            iEnvelopePer(Zone, 0, Channel) = Map(Channel, 43)
                        Else
                            iEnvelopePer(Zone, 0, Channel) = map_AutoSetPct(Channel)
                        End If
                        iEnvelopePer(Zone, 1, Channel) = (iEnvelopePer(Zone, 0, Channel)) And 255
                        iEnvelopePer(Zone, 0, Channel) = (iEnvelopePer(Zone, 0, Channel)) >> 8

                    Case 5
                        If bRev2 Then
                            iEnvelopePer(Zone, 0, Channel) = Map(Channel, 44)
                        Else
                            iEnvelopePer(Zone, 0, Channel) = map_AutoSetPct(Channel)
                        End If
                        iEnvelopePer(Zone, 1, Channel) = (iEnvelopePer(Zone, 0, Channel)) And 255
                        iEnvelopePer(Zone, 0, Channel) = (iEnvelopePer(Zone, 0, Channel)) >> 8
                End Select
            Next
        Next

        ' Passing False overwrites any existing file of that name. The writer is created outside
        ' the Try, so an exception while opening the file goes to the caller and skips the message
        ' box below.
        Dim objWriter As New System.IO.StreamWriter(Job_File, False)
        Try
            ' The section header is the final file name, for example [007.Press].
            objWriter.WriteLine("[" & File_Name & "]")
            ' Number, Name and Description use the requested value and fall back to the current
            ' setpoint when the request is empty; Number is the padded form from above.
            If Len(Job_Info(0)) > 0 Then
                objWriter.WriteLine("Number=" & Job_Info(0))

            Else
                objWriter.WriteLine("Number=" & Job_Setpoints(0))
            End If
            If Len(Job_Info(1)) > 0 Then
                objWriter.WriteLine("Name=" & Job_Info(1))

            Else
                objWriter.WriteLine("Name=" & Job_Setpoints(1))

            End If
            If Len(Job_Info(2)) > 0 Then
                objWriter.WriteLine("Description=" & Job_Info(2))

            Else
                objWriter.WriteLine("Description=" & Job_Setpoints(2))

            End If
            ' Key order follows the Job_Setpoints indices: 3-7 are HighSet_0-4, 8-12 LowSet, 13-17
            ' HighPer, 18-22 LowPer, 23-27 Benchmark and 28-32 Reverse, then 33-36 hold the stop
            ' degrees of zones 1 to 4.
            objWriter.WriteLine("HighSet_0=" & Job_Setpoints(3))
            objWriter.WriteLine("HighSet_1=" & Job_Setpoints(4))
            objWriter.WriteLine("HighSet_2=" & Job_Setpoints(5))
            objWriter.WriteLine("HighSet_3=" & Job_Setpoints(6))
            objWriter.WriteLine("HighSet_4=" & Job_Setpoints(7))
            objWriter.WriteLine("LowSet_0=" & Job_Setpoints(8))
            objWriter.WriteLine("LowSet_1=" & Job_Setpoints(9))
            objWriter.WriteLine("LowSet_2=" & Job_Setpoints(10))
            objWriter.WriteLine("LowSet_3=" & Job_Setpoints(11))
            objWriter.WriteLine("LowSet_4=" & Job_Setpoints(12))
            objWriter.WriteLine("HighPer_0=" & Job_Setpoints(13))
            objWriter.WriteLine("HighPer_1=" & Job_Setpoints(14))
            objWriter.WriteLine("HighPer_2=" & Job_Setpoints(15))
            objWriter.WriteLine("HighPer_3=" & Job_Setpoints(16))
            objWriter.WriteLine("HighPer_4=" & Job_Setpoints(17))
            objWriter.WriteLine("LowPer_0=" & Job_Setpoints(18))
            objWriter.WriteLine("LowPer_1=" & Job_Setpoints(19))
            objWriter.WriteLine("LowPer_2=" & Job_Setpoints(20))
            objWriter.WriteLine("LowPer_3=" & Job_Setpoints(21))
            objWriter.WriteLine("LowPer_4=" & Job_Setpoints(22))
            objWriter.WriteLine("Benchmark_0=" & Job_Setpoints(23))
            objWriter.WriteLine("Benchmark_1=" & Job_Setpoints(24))
            objWriter.WriteLine("Benchmark_2=" & Job_Setpoints(25))
            objWriter.WriteLine("Benchmark_3=" & Job_Setpoints(26))
            objWriter.WriteLine("Benchmark_4=" & Job_Setpoints(27))
            objWriter.WriteLine("Reverse_0=" & Job_Setpoints(28))
            objWriter.WriteLine("Reverse_1=" & Job_Setpoints(29))
            objWriter.WriteLine("Reverse_2=" & Job_Setpoints(30))
            objWriter.WriteLine("Reverse_3=" & Job_Setpoints(31))
            objWriter.WriteLine("Reverse_4=" & Job_Setpoints(32))
            objWriter.WriteLine("Zone_1_Stop_Degree=" & Job_Setpoints(33))
            objWriter.WriteLine("Zone_2_Stop_Degree=" & Job_Setpoints(34))
            objWriter.WriteLine("Zone_3_Stop_Degree=" & Job_Setpoints(35))
            objWriter.WriteLine("Zone_4_Stop_Degree=" & Job_Setpoints(36))
            ' These are per-zone limits for channels 0 to 4. For zone z, Ch n High is index 37 +
            ' 10(z-1) + n and Low is 42 + 10(z-1) + n, so Zone_2_Ch0_High is 47 and Zone_5_Ch4_Low
            ' is 86.
            objWriter.WriteLine("Zone_1_Ch0_High=" & Job_Setpoints(37))
            objWriter.WriteLine("Zone_1_Ch1_High=" & Job_Setpoints(38))
            objWriter.WriteLine("Zone_1_Ch2_High=" & Job_Setpoints(39))
            objWriter.WriteLine("Zone_1_Ch3_High=" & Job_Setpoints(40))
            objWriter.WriteLine("Zone_1_Ch4_High=" & Job_Setpoints(41))
            objWriter.WriteLine("Zone_1_Ch0_Low=" & Job_Setpoints(42))
            objWriter.WriteLine("Zone_1_Ch1_Low=" & Job_Setpoints(43))
            objWriter.WriteLine("Zone_1_Ch2_Low=" & Job_Setpoints(44))
            objWriter.WriteLine("Zone_1_Ch3_Low=" & Job_Setpoints(45))
            objWriter.WriteLine("Zone_1_Ch4_Low=" & Job_Setpoints(46))
            objWriter.WriteLine("Zone_2_Ch0_High=" & Job_Setpoints(47))
            objWriter.WriteLine("Zone_2_Ch1_High=" & Job_Setpoints(48))
            objWriter.WriteLine("Zone_2_Ch2_High=" & Job_Setpoints(49))
            objWriter.WriteLine("Zone_2_Ch3_High=" & Job_Setpoints(50))
            objWriter.WriteLine("Zone_2_Ch4_High=" & Job_Setpoints(51))
            objWriter.WriteLine("Zone_2_Ch0_Low=" & Job_Setpoints(52))
            objWriter.WriteLine("Zone_2_Ch1_Low=" & Job_Setpoints(53))
            objWriter.WriteLine("Zone_2_Ch2_Low=" & Job_Setpoints(54))
            objWriter.WriteLine("Zone_2_Ch3_Low=" & Job_Setpoints(55))
            objWriter.WriteLine("Zone_2_Ch4_Low=" & Job_Setpoints(56))
            objWriter.WriteLine("Zone_3_Ch0_High=" & Job_Setpoints(57))
            objWriter.WriteLine("Zone_3_Ch1_High=" & Job_Setpoints(58))
            objWriter.WriteLine("Zone_3_Ch2_High=" & Job_Setpoints(59))
            objWriter.WriteLine("Zone_3_Ch3_High=" & Job_Setpoints(60))
            objWriter.WriteLine("Zone_3_Ch4_High=" & Job_Setpoints(61))
            objWriter.WriteLine("Zone_3_Ch0_Low=" & Job_Setpoints(62))
            objWriter.WriteLine("Zone_3_Ch1_Low=" & Job_Setpoints(63))
            objWriter.WriteLine("Zone_3_Ch2_Low=" & Job_Setpoints(64))
            objWriter.WriteLine("Zone_3_Ch3_Low=" & Job_Setpoints(65))
            objWriter.WriteLine("Zone_3_Ch4_Low=" & Job_Setpoints(66))
            objWriter.WriteLine("Zone_4_Ch0_High=" & Job_Setpoints(67))
            objWriter.WriteLine("Zone_4_Ch1_High=" & Job_Setpoints(68))
            objWriter.WriteLine("Zone_4_Ch2_High=" & Job_Setpoints(69))
            objWriter.WriteLine("Zone_4_Ch3_High=" & Job_Setpoints(70))
            objWriter.WriteLine("Zone_4_Ch4_High=" & Job_Setpoints(71))
            objWriter.WriteLine("Zone_4_Ch0_Low=" & Job_Setpoints(72))
            objWriter.WriteLine("Zone_4_Ch1_Low=" & Job_Setpoints(73))
            objWriter.WriteLine("Zone_4_Ch2_Low=" & Job_Setpoints(74))
            objWriter.WriteLine("Zone_4_Ch3_Low=" & Job_Setpoints(75))
            objWriter.WriteLine("Zone_4_Ch4_Low=" & Job_Setpoints(76))

            objWriter.WriteLine("Zone_5_Ch0_High=" & Job_Setpoints(77))
            objWriter.WriteLine("Zone_5_Ch1_High=" & Job_Setpoints(78))
            objWriter.WriteLine("Zone_5_Ch2_High=" & Job_Setpoints(79))
            objWriter.WriteLine("Zone_5_Ch3_High=" & Job_Setpoints(80))
            objWriter.WriteLine("Zone_5_Ch4_High=" & Job_Setpoints(81))
            objWriter.WriteLine("Zone_5_Ch0_Low=" & Job_Setpoints(82))
            objWriter.WriteLine("Zone_5_Ch1_Low=" & Job_Setpoints(83))
            objWriter.WriteLine("Zone_5_Ch2_Low=" & Job_Setpoints(84))
            objWriter.WriteLine("Zone_5_Ch3_Low=" & Job_Setpoints(85))
            objWriter.WriteLine("Zone_5_Ch4_Low=" & Job_Setpoints(86))

            ' Channels 5 to 9 repeat the six per-channel groups in the same order, with five
            ' indices each: HighSet starts at 87, LowSet at 92, HighPer at 97, LowPer at 102,
            ' Benchmark at 107 and Reverse at 112.
            objWriter.WriteLine("HighSet_5=" & Job_Setpoints(87))
            objWriter.WriteLine("HighSet_6=" & Job_Setpoints(88))
            objWriter.WriteLine("HighSet_7=" & Job_Setpoints(89))
            objWriter.WriteLine("HighSet_8=" & Job_Setpoints(90))
            objWriter.WriteLine("HighSet_9=" & Job_Setpoints(91))
            objWriter.WriteLine("LowSet_5=" & Job_Setpoints(92))
            objWriter.WriteLine("LowSet_6=" & Job_Setpoints(93))
            objWriter.WriteLine("LowSet_7=" & Job_Setpoints(94))
            objWriter.WriteLine("LowSet_8=" & Job_Setpoints(95))
            objWriter.WriteLine("LowSet_9=" & Job_Setpoints(96))
            objWriter.WriteLine("HighPer_5=" & Job_Setpoints(97))
            objWriter.WriteLine("HighPer_6=" & Job_Setpoints(98))
            objWriter.WriteLine("HighPer_7=" & Job_Setpoints(99))
            objWriter.WriteLine("HighPer_8=" & Job_Setpoints(100))
            objWriter.WriteLine("HighPer_9=" & Job_Setpoints(101))
            objWriter.WriteLine("LowPer_5=" & Job_Setpoints(102))
            objWriter.WriteLine("LowPer_6=" & Job_Setpoints(103))
            objWriter.WriteLine("LowPer_7=" & Job_Setpoints(104))
            objWriter.WriteLine("LowPer_8=" & Job_Setpoints(105))
            objWriter.WriteLine("LowPer_9=" & Job_Setpoints(106))
            objWriter.WriteLine("Benchmark_5=" & Job_Setpoints(107))
            objWriter.WriteLine("Benchmark_6=" & Job_Setpoints(108))
            objWriter.WriteLine("Benchmark_7=" & Job_Setpoints(109))
            objWriter.WriteLine("Benchmark_8=" & Job_Setpoints(110))
            objWriter.WriteLine("Benchmark_9=" & Job_Setpoints(111))
            objWriter.WriteLine("Reverse_5=" & Job_Setpoints(112))
            objWriter.WriteLine("Reverse_6=" & Job_Setpoints(113))
            objWriter.WriteLine("Reverse_7=" & Job_Setpoints(114))
            objWriter.WriteLine("Reverse_8=" & Job_Setpoints(115))
            objWriter.WriteLine("Reverse_9=" & Job_Setpoints(116))

            ' These are per-zone limits for channels 5 to 9. High is index 117 + 10(z-1) + (n-5)
            ' and Low is 122 + 10(z-1) + (n-5), ending with Zone_5_Ch9_Low at 166.
            objWriter.WriteLine("Zone_1_Ch5_High=" & Job_Setpoints(117))
            objWriter.WriteLine("Zone_1_Ch6_High=" & Job_Setpoints(118))
            objWriter.WriteLine("Zone_1_Ch7_High=" & Job_Setpoints(119))
            objWriter.WriteLine("Zone_1_Ch8_High=" & Job_Setpoints(120))
            objWriter.WriteLine("Zone_1_Ch9_High=" & Job_Setpoints(121))
            objWriter.WriteLine("Zone_1_Ch5_Low=" & Job_Setpoints(122))
            objWriter.WriteLine("Zone_1_Ch6_Low=" & Job_Setpoints(123))
            objWriter.WriteLine("Zone_1_Ch7_Low=" & Job_Setpoints(124))
            objWriter.WriteLine("Zone_1_Ch8_Low=" & Job_Setpoints(125))
            objWriter.WriteLine("Zone_1_Ch9_Low=" & Job_Setpoints(126))
            objWriter.WriteLine("Zone_2_Ch5_High=" & Job_Setpoints(127))
            objWriter.WriteLine("Zone_2_Ch6_High=" & Job_Setpoints(128))
            objWriter.WriteLine("Zone_2_Ch7_High=" & Job_Setpoints(129))
            objWriter.WriteLine("Zone_2_Ch8_High=" & Job_Setpoints(130))
            objWriter.WriteLine("Zone_2_Ch9_High=" & Job_Setpoints(131))
            objWriter.WriteLine("Zone_2_Ch5_Low=" & Job_Setpoints(132))
            objWriter.WriteLine("Zone_2_Ch6_Low=" & Job_Setpoints(133))
            objWriter.WriteLine("Zone_2_Ch7_Low=" & Job_Setpoints(134))
            objWriter.WriteLine("Zone_2_Ch8_Low=" & Job_Setpoints(135))
            objWriter.WriteLine("Zone_2_Ch9_Low=" & Job_Setpoints(136))
            objWriter.WriteLine("Zone_3_Ch5_High=" & Job_Setpoints(137))
            objWriter.WriteLine("Zone_3_Ch6_High=" & Job_Setpoints(138))
            objWriter.WriteLine("Zone_3_Ch7_High=" & Job_Setpoints(139))
            objWriter.WriteLine("Zone_3_Ch8_High=" & Job_Setpoints(140))
            objWriter.WriteLine("Zone_3_Ch9_High=" & Job_Setpoints(141))
            objWriter.WriteLine("Zone_3_Ch5_Low=" & Job_Setpoints(142))
            objWriter.WriteLine("Zone_3_Ch6_Low=" & Job_Setpoints(143))
            objWriter.WriteLine("Zone_3_Ch7_Low=" & Job_Setpoints(144))
            objWriter.WriteLine("Zone_3_Ch8_Low=" & Job_Setpoints(145))
            objWriter.WriteLine("Zone_3_Ch9_Low=" & Job_Setpoints(146))
            objWriter.WriteLine("Zone_4_Ch5_High=" & Job_Setpoints(147))
            objWriter.WriteLine("Zone_4_Ch6_High=" & Job_Setpoints(148))
            objWriter.WriteLine("Zone_4_Ch7_High=" & Job_Setpoints(149))
            objWriter.WriteLine("Zone_4_Ch8_High=" & Job_Setpoints(150))
            objWriter.WriteLine("Zone_4_Ch9_High=" & Job_Setpoints(151))
            objWriter.WriteLine("Zone_4_Ch5_Low=" & Job_Setpoints(152))
            objWriter.WriteLine("Zone_4_Ch6_Low=" & Job_Setpoints(153))
            objWriter.WriteLine("Zone_4_Ch7_Low=" & Job_Setpoints(154))
            objWriter.WriteLine("Zone_4_Ch8_Low=" & Job_Setpoints(155))
            objWriter.WriteLine("Zone_4_Ch9_Low=" & Job_Setpoints(156))
            objWriter.WriteLine("Zone_5_Ch5_High=" & Job_Setpoints(157))
            objWriter.WriteLine("Zone_5_Ch6_High=" & Job_Setpoints(158))
            objWriter.WriteLine("Zone_5_Ch7_High=" & Job_Setpoints(159))
            objWriter.WriteLine("Zone_5_Ch8_High=" & Job_Setpoints(160))
            objWriter.WriteLine("Zone_5_Ch9_High=" & Job_Setpoints(161))
            objWriter.WriteLine("Zone_5_Ch5_Low=" & Job_Setpoints(162))
            objWriter.WriteLine("Zone_5_Ch6_Low=" & Job_Setpoints(163))
            objWriter.WriteLine("Zone_5_Ch7_Low=" & Job_Setpoints(164))
            objWriter.WriteLine("Zone_5_Ch8_Low=" & Job_Setpoints(165))
            objWriter.WriteLine("Zone_5_Ch9_Low=" & Job_Setpoints(166))
            ' Index 167 is the last setpoint written, so Job_Setpoints must hold at least 168
            ' entries, or this line throws inside the Try and ends in the message box.
            objWriter.WriteLine("Tonnage_Mode=" & Job_Setpoints(167))


            ' Close flushes the buffered lines. Only after it succeeds is the rename reported and
            ' Job_Changed set to "Yes".
            objWriter.Close()
            Call Write_Monitor_Window(Job_Lookup & " was successfully renamed")
            Call Write_Log(Job_Lookup & " was successfully renamed")
            Job_Changed = "Yes"
        Catch ex As Exception
            ' On a write error the writer is closed and a message box is shown. Job_Changed stays
            ' "No" and no success line is logged.
            Try
                ' Close can throw again after a failed write, so its error is ignored here so that
                ' the message box is still reached.
                objWriter.Close()
            Catch
            End Try
            MessageBox.Show("Write Job Settings Dat Error", "Job Settings Dat Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Module
