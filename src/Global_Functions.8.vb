Imports System.IO
Imports System.ComponentModel
Imports System.Net.Sockets
Imports System.Threading

Partial Module Global_Functions

    ''' <summary>
    ''' Overwrites TalsaRo_Job.ini in Data_Dir with a single [Job] section whose Lookup key holds
    ''' the given job name. Write_Job_INI_To_SLIM calls it with File_Name after a job has loaded.
    ''' The writer is created before the Try, so a failure to open the file is not handled by the
    ''' message box below.
    ''' </summary>
    Public Sub Write_Job_INI(ByVal Job_Lookup As String)

        Dim ioFile As StreamWriter

        ioFile = New StreamWriter(Data_Dir & "\TalsaRo_Job.ini")

        Try
            ioFile.WriteLine("[Job]")
            ioFile.WriteLine("Lookup=" & Job_Lookup)
            ioFile.Close()
        Catch ex As Exception
            MessageBox.Show("Write Job INI Error", "Job INI Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Public Sub Write_Current_Job_INI()

        Dim ioFile As StreamWriter

        ' Replaces Current_Job.ini with the number, name and description held in Job_Setpoints(0)
        ' to (2). A failure while writing shows a message box instead of raising an error.
        ioFile = New StreamWriter(Data_Dir & "\ExtData\Current_Job.ini")

        Try
            ioFile.WriteLine("[Job]")
            ' Val turns "007" into 7, which is written as "7". A value that does not start with
            ' digits becomes "0".
            ioFile.WriteLine("Number=" & Val(Job_Setpoints(0)).ToString) 'Strip off leading zeros.
            ioFile.WriteLine("Name=" & Job_Setpoints(1))
            ioFile.WriteLine("Description=" & Job_Setpoints(2))
            ioFile.Close()
        Catch ex As Exception
            MessageBox.Show("Write Job INI Error", "Job INI Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the Lookup, Number and Description keys from Ext_Job.ini and finds a matching .dat
    ''' file in the Job folder. It then loads that job and its learned signature. It may rename the
    ''' job or create it from the INI first. Finally it sends the job settings when the serial or
    ''' TCP link is up. Job_Loaded and File_Name are left set for the caller.
    ''' </summary>
    Public Sub ReadExtJobINI()

        Dim JobsDirInfo As DirectoryInfo
        Dim JobFiles() As FileInfo
        Dim JobFile As FileInfo
        Dim nIndex As Integer
        Dim Key_Name, S As String
        Dim DefStr As String
        Dim sOutStr() As String = New String(2) {}
        Dim i As Integer
        Dim n As Integer
        Dim s1 As String = ""
        Dim Ext_Job_File As String
        Dim Job_Found As Boolean = False
        Dim j As Integer

        JobsDirInfo = New DirectoryInfo(Data_Dir & "\Job\")

        ' The file list is taken once here. The loops below keep walking this list even after a
        ' rename deletes one of its files.
        JobFiles = JobsDirInfo.GetFiles("*.dat")

        Job_Loaded = "No"

        Ext_Job_File = Data_Dir & "\ExtData\Ext_Job.ini"

        DefStr = ""

        sOutStr(0) = Space(128)
        sOutStr(1) = Space(128)
        sOutStr(2) = Space(128)

        ' Job_Loaded is already "No" when this early exit is taken, so a caller sees no load.
        If Not bRev2 Then Exit Sub

        Try

            S = "Job"
            Key_Name = "Lookup"
            ' The API fills part of the 128-space buffer. The Left$ below keeps the trimmed length
            ' minus one, treating the last non-space character as the terminator. For example,
            ' "123" plus a terminator and padding trims to length 4 and keeps "123". An all-space
            ' buffer gives a length of -1, and Left$ then throws into the Catch.
            GetPrivateProfileString(S, Key_Name, DefStr, sOutStr(1), 128, Ext_Job_File)

            Job_Info(1) = Left$(sOutStr(1), sOutStr(1).Trim.Length - 1)

            Key_Name = "Number"
            GetPrivateProfileString(S, Key_Name, DefStr, sOutStr(0), 128, Ext_Job_File)

            Job_Info(0) = Left$(sOutStr(0), sOutStr(0).Trim.Length - 1)

            Key_Name = "Description"
            GetPrivateProfileString(S, Key_Name, DefStr, sOutStr(2), 128, Ext_Job_File)

            Job_Info(2) = Left$(sOutStr(2), sOutStr(2).Trim.Length - 1)

            ' With no Lookup value, the name search is skipped and only the job number decides
            ' which file loads.
            If Len(Job_Info(1)) <= 0 Then GoTo CheckNumber

            ' A numeric Lookup is matched against the digit prefix of each file name. A text
            ' Lookup is matched against the name part instead.
            If IsNumeric(Job_Info(1)) Then ' is an number
Repeat3:
                For Each JobFile In JobFiles

                    s1 = Math.Round(JobFile.Length / 1024).ToString

                    i = 1
                    n = Len(JobFile.Name)

                    ' This counts the leading digits. For "012.Part.dat" the loop stops at i = 5,
                    ' because "012." still reads as numeric and "012.P" does not. Subtracting 2
                    ' then leaves 3, the digit count.
                    While IsNumeric(Left$(JobFile.Name, i))
                        i = i + 1
                    End While

                    If i > 2 Then i = i - 2

                    ' An exact-length match compares the prefix directly. A shorter Lookup goes to
                    ' the ElseIf, which allows leading zeros.
                    If Len(Job_Info(1)) = i Then ' look for only Job Name

                        If Job_Info(1) = Left$(JobFile.Name, i) Then

                            ' Dropping four characters removes ".dat", so File_Name is the job
                            ' name that the loaders expect.
                            File_Name = Left$(JobFile.Name, (n - 4))

                            Job_Loading = True

                            Load_Existing_Job(File_Name)

                            Call Signature.Load_Learned_Signature(File_Name)

                            Job_Loaded = "Yes"

                            Exit For

                        End If

                    ElseIf i > Len(Job_Info(1)) Then

                        ' The Lookup must equal the last digits of the prefix, and every earlier
                        ' character must be "0". For example, "12" matches "012.x.dat", but "5"
                        ' does not match "015.x.dat" because the "1" fails the zero check.
                        If Job_Info(1) = Mid(JobFile.Name, (i - (Len(Job_Info(1)) - 1)), Len(Job_Info(1))) Then

                            For j = (i - Len(Job_Info(1))) To 1 Step -1

                                If "0" <> Mid(JobFile.Name, j, 1) Then
                                    GoTo NextJobFile
                                End If

                            Next

                            File_Name = Left$(JobFile.Name, (n - 4))

                            Job_Loading = True

                            Load_Existing_Job(File_Name)

                            Call Signature.Load_Learned_Signature(File_Name)

                            Job_Loaded = "Yes"

                            Exit For

                        End If

                    End If

' The zero-check loop jumps here to skip a file whose prefix has a non-zero digit before the
' matched part.
NextJobFile:
                Next

            Else

Repeat4:
                For Each JobFile In JobFiles

                    s1 = Math.Round(JobFile.Length / 1024).ToString

                    i = 1
                    n = Len(JobFile.Name)

                    ' A name starting with three characters and a dot has the name part begin at
                    ' character 5. Otherwise the name part begins at character 1.
                    If IsNumeric(Left$(JobFile.Name, 3)) And Mid(JobFile.Name, 4, 1) = "." Then
                        i = 5
                    Else
                        i = 1
                    End If

                    ' The file name needs at least one character between the prefix and ".dat".
                    ' For "012.Press.dat", n = 13 and i = 5, so the compared part is the 5
                    ' characters "Press".
                    If n > (i + 4) Then
                        If Job_Info(1) = Mid$(JobFile.Name, i, (n - (i + 3))) Then
                            ' Job_Found is set only by this text-name search. After a numeric
                            ' Lookup matches, the number search at CheckNumber still runs whenever
                            ' a Number was given.
                            Job_Found = True
                            ' When both a name and a number are given, the number must be numeric
                            ' and at most three characters long. Otherwise the sub exits with
                            ' nothing loaded.
                            If Len(Job_Info(0)) > 0 Then
                                If IsNumeric(Job_Info(0)) = False Then
                                    Write_Monitor_Window("Job Number must be Numeric.  Job load unsuccessful")
                                    Write_Log("Job Number must be Numeric.  Job load unsuccessful")
                                    Exit Sub
                                End If

                                If Len(Job_Info(0)) > 3 Then ' Job Number number greater than 3 digits
                                    Write_Monitor_Window("Job Number can not be more than 3 digits.  Job load unsuccessful")
                                    Write_Log("Job Number can not be more than 3 digits.  Job load unsuccessful")
                                    Exit Sub
                                End If

                                File_Name = Left$(JobFile.Name, (n - 4))

                                Job_Loading = True

                                Load_Existing_Job(File_Name)

                                ' After the job is loaded, the INI values are applied to it.
                                ' Job_Name_Changed and Job_Changed are read afterwards to decide
                                ' whether to reload.
                                Rename_Job_From_INI(File_Name)

                                ' A renamed job is reloaded under File_Name and the old .dat file
                                ' is deleted. There is no Exit For here, so the remaining files in
                                ' the list are still compared.
                                If Job_Name_Changed = "Yes" And Job_Changed = "Yes" Then

                                    Job_Loading = True

                                    Load_Existing_Job(File_Name)

                                    Call Signature.Load_Learned_Signature(File_Name)

                                    My.Computer.FileSystem.DeleteFile(Data_Dir & "\Job\" & JobFile.Name)

                                    Job_Loaded = "Yes"


                                ElseIf Job_Name_Changed = "No" And Job_Changed = "Yes" Then

                                    Job_Loading = True

                                    Load_Existing_Job(File_Name)

                                    Call Signature.Load_Learned_Signature(File_Name)

                                    Job_Loaded = "Yes"

                                End If

                            ElseIf Len(Job_Info(2)) > 0 Then

                                File_Name = Left$(JobFile.Name, (n - 4))

                                Job_Loading = True

                                Load_Existing_Job(File_Name)

                                Rename_Job_From_INI(File_Name)

                                If Job_Name_Changed = "Yes" And Job_Changed = "Yes" Then

                                    Job_Loading = True

                                    Load_Existing_Job(File_Name)

                                    Call Signature.Load_Learned_Signature(File_Name)

                                    My.Computer.FileSystem.DeleteFile(Data_Dir & "\Job\" & JobFile.Name)

                                    Job_Loaded = "Yes"


                                ElseIf Job_Name_Changed = "No" And Job_Changed = "Yes" Then

                                    Job_Loading = True

                                    Load_Existing_Job(File_Name)

                                    Call Signature.Load_Learned_Signature(File_Name)

                                    Job_Loaded = "Yes"

                                End If

                            Else

                                ' With no number or description given, the matched job is loaded
                                ' as it is, without a rename.
                                File_Name = Left$(JobFile.Name, (n - 4))

                                Job_Loading = True

                                Load_Existing_Job(File_Name)
                                Call Signature.Load_Learned_Signature(File_Name)

                                Job_Loaded = "Yes"

                                Exit For

                            End If

                        End If
                    End If

                Next

            End If

' This label is reached by falling through or by the GoTo above. It searches by job number only
' when the name search set no Job_Found.
CheckNumber:

            If Len(Job_Info(0)) > 0 And Not Job_Found Then

                ' These checks repeat the ones above because this path is also reached when no
                ' Lookup was given.
                If IsNumeric(Job_Info(0)) = False Then ' check again
                    Write_Monitor_Window("Job Number must be Numeric.  Job load unsuccessful")
                    Write_Log("Job Number must be Numeric.  Job load unsuccessful")
                    Exit Sub
                End If

                If Len(Job_Info(0)) > 3 Then 'check again
                    Write_Monitor_Window("Job Number can not be more than 3 digits.  Job load unsuccessful")
                    Write_Log("Job Number can not be more than 3 digits.  Job load unsuccessful")
                    Exit Sub
                End If

Repeat2:

                For Each JobFile In JobFiles

                    s1 = Math.Round(JobFile.Length / 1024).ToString

                    i = 1
                    n = Len(JobFile.Name)

                    While IsNumeric(Left$(JobFile.Name, i))
                        i = i + 1
                    End While

                    If i > 2 Then i = i - 2

                    ' The same prefix matching as the numeric Lookup search is used here, but
                    ' against Job_Info(0).
                    If Len(Job_Info(0)) = i Then ' look for only Job Number

                        If Job_Info(0) = Left$(JobFile.Name, i) Then

                            File_Name = Left$(JobFile.Name, (n - 4))

                            Job_Loading = True

                            Load_Existing_Job(File_Name)

                            ' A rename is applied only when a name or description was supplied and
                            ' the number is not all zeros ("0", "00" or "000").
                            If (Len(Job_Info(1)) > 0 Or Len(Job_Info(2)) > 0) And Job_Info(0) <> "0" And Job_Info(0) <> "00" And Job_Info(0) <> "000" Then

                                Rename_Job_From_INI(File_Name)

                                If Job_Name_Changed = "Yes" And Job_Changed = "Yes" Then

                                    Job_Loading = True

                                    Load_Existing_Job(File_Name)

                                    Call Signature.Load_Learned_Signature(File_Name)

                                    My.Computer.FileSystem.DeleteFile(Data_Dir & "\Job\" & JobFile.Name)

                                    Job_Loaded = "Yes"

                                    Exit For

                                ElseIf Job_Name_Changed = "No" And Job_Changed = "Yes" Then

                                    Job_Loading = True

                                    Load_Existing_Job(File_Name)

                                    Call Signature.Load_Learned_Signature(File_Name)

                                    Job_Loaded = "Yes"

                                    Exit For

                                End If

                                ' The loop ends after a rename attempt whatever the flags
                                ' returned.
                                Exit For

                            Else ' do in any case to refresh signature

                                ' The job was already loaded above, so only the learned signature
                                ' is refreshed.
                                Call Signature.Load_Learned_Signature(File_Name)

                                Job_Loaded = "Yes"

                                Exit For 'Keep this

                            End If

                        End If

                    ElseIf i > Len(Job_Info(0)) Then
                        ' Leading zeros are accepted here as they are in the Lookup search, so a
                        ' Number of "7" matches "007.Part.dat".
                        If Job_Info(0) = Mid(JobFile.Name, (i - (Len(Job_Info(0)) - 1)), Len(Job_Info(0))) Then

                            For j = (i - Len(Job_Info(0))) To 1 Step -1

                                If "0" <> Mid(JobFile.Name, j, 1) Then
                                    GoTo NextJobFile1
                                End If

                            Next

                            File_Name = Left$(JobFile.Name, (n - 4))

                            Job_Loading = True

                            Load_Existing_Job(File_Name)

                            If (Len(Job_Info(1)) > 0 Or Len(Job_Info(2)) > 0) And Job_Info(0) <> "0" And Job_Info(0) <> "00" And Job_Info(0) <> "000" Then

                                Rename_Job_From_INI(File_Name)

                                If Job_Name_Changed = "Yes" And Job_Changed = "Yes" Then

                                    Job_Loading = True

                                    Load_Existing_Job(File_Name)

                                    Call Signature.Load_Learned_Signature(File_Name)

                                    My.Computer.FileSystem.DeleteFile(Data_Dir & "\Job\" & JobFile.Name)

                                    Job_Loaded = "Yes"

                                    Exit For

                                ElseIf Job_Name_Changed = "No" And Job_Changed = "Yes" Then

                                    Job_Loading = True

                                    Load_Existing_Job(File_Name)

                                    Call Signature.Load_Learned_Signature(File_Name)

                                    Job_Loaded = "Yes"

                                    Exit For

                                End If

                                Exit For

                            Else ' do in any case to refresh signature

                                Call Signature.Load_Learned_Signature(File_Name)

                                Job_Loaded = "Yes"

                                Exit For 'Keep this

                            End If

                        End If
                    End If

NextJobFile1:
                Next

            ElseIf Len(Job_Info(0)) <= 0 And Len(Job_Info(1)) <= 0 Then
                Write_Monitor_Window("No Job Number or Name provided.  Job load unsuccessful")
                Write_Log("No Job Number or Name provided.  Job load unsuccessful")
                Exit Sub
            End If

            ' When no file matched, Create_Job_From_INI receives the current File_Name.
            ' Job_Created then decides whether the new job is loaded or the sub ends without
            ' sending settings.
            If Job_Loaded = "No" Then

                Create_Job_From_INI(File_Name)

                If Job_Created = "Yes" Then
                    Job_Loading = True
                    Load_Existing_Job(File_Name)
                    Call Signature.Load_Learned_Signature(File_Name)
                    Job_Loaded = "Yes"
                Else
                    Exit Sub
                End If


            End If

            ' The settings are sent only over the active link: the serial port when
            ' Hardware_Serial is set, otherwise the TCP connection.
            If Hardware_Serial Then
                If Main.Serial.IsOpen Then
                    Send_Job_Settings()
                End If
            Else
                If Main.bTCPconnected Then
                    Send_Job_Settings()
                End If
            End If


            Write_Monitor_Window("(" & File_Name & ") was successfully loaded ...")
            Write_Log("(" & File_Name & ") was successfully loaded ...")

        Catch ex As Exception
            Write_Monitor_Window("The current external job was not loaded.  Job load unsuccessful")
            Write_Log("The current external  job was not loaded.  Job load unsuccessful")
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Processes one external job request and then deletes Ext_Job.ini, so a failed load is not
    ''' retried on the next call. If the file does not exist, DeleteFile throws and the catch skips
    ''' writing TalsaRo_Job.ini.
    ''' </summary>
    Public Sub Write_Job_INI_To_SLIM()

        Try
            ReadExtJobINI()
            My.Computer.FileSystem.DeleteFile(Data_Dir & "\ExtData\Ext_Job.ini")
            ' Only a job that was found or created and then loaded becomes the job of the INI.
            If Job_Loaded = "Yes" Then Write_Job_INI(File_Name)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Reads the job number from the "monitor job" section of TalsaRo_Part.ini and passes it to
    ''' ReadJobINI_OPC. It then reports the load in the selected language and deletes the file.
    ''' </summary>
    Public Sub Read_TalsaRo_Part_INI()

        Dim Section_Name, Key_Name, S, TalsaRo_Part_INI_File As String
        Dim sOutStr_Part() As String = New String(4) {}

        TalsaRo_Part_INI_File = Data_Dir & "\ExtData\TalsaRo_Part.ini"

        S = ""

        sOutStr_Part(0) = Space(4)

        Try

            Section_Name = "monitor job"
            Key_Name = "thisjobnumber"

            ' A buffer size of 4 limits the value to three characters plus the terminator.
            GetPrivateProfileString(Section_Name, Key_Name, S, sOutStr_Part(0), 4, TalsaRo_Part_INI_File)
            TalsaRo_Part_Variables(0) = Left$(sOutStr_Part(0), sOutStr_Part(0).Trim.Length - 1)

            ReadJobINI_OPC(TalsaRo_Part_Variables(0))

            ' Any language other than "Espanol" gets the English message.
            If Language = "English" Then
                Write_Monitor_Window(TalsaRo_Part_Variables(0) & " was successfully loaded")
                Write_Log(TalsaRo_Part_Variables(0) & " was successfully loaded")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window(TalsaRo_Part_Variables(0) & " fue satisfactoriamente actualizado")
                Write_Log(TalsaRo_Part_Variables(0) & " fue satisfactoriamente actualizado")
            Else
                Write_Monitor_Window(TalsaRo_Part_Variables(0) & " was successfully loaded")
                Write_Log(TalsaRo_Part_Variables(0) & " was successfully loaded")
            End If

            ' The file is deleted only after a successful read and load. If an exception occurs
            ' first, the file stays in place.
            My.Computer.FileSystem.DeleteFile(Data_Dir & "\ExtData\TalsaRo_Part.ini")

        Catch ex As Exception
            Write_Monitor_Window("The current external job was not loaded.  Job load unsuccessful")
            Write_Log("The current external  job was not loaded.  Job load unsuccessful")
        End Try

    End Sub

    ''' <summary>
    ''' Reads delay, activemode, envelope, reset and loginlevel from the "tonnage monitor" section
    ''' of TalsaRo_Stat.ini. Each non-empty value triggers its action in turn, and the file is
    ''' deleted afterwards.
    ''' </summary>
    Public Sub Read_TalsaRo_Stat_INI()

        Dim Section_Name, Key_Name, S, TalsaRo_Stat_INI_File As String
        Dim sOutStr_Stat() As String = New String(4) {}

        TalsaRo_Stat_INI_File = Data_Dir & "\ExtData\TalsaRo_Stat.ini"

        S = ""

        ' The buffer lengths cap each value at one less than its size: 3, 10, 5, 5 and 1
        ' characters.
        sOutStr_Stat(0) = Space(4)
        sOutStr_Stat(1) = Space(11)
        sOutStr_Stat(2) = Space(6)
        sOutStr_Stat(3) = Space(6) 'Reset
        sOutStr_Stat(4) = Space(2) 'loginlevel

        Try

            Section_Name = "tonnage monitor"
            Key_Name = "delay"

            GetPrivateProfileString(Section_Name, Key_Name, S, sOutStr_Stat(0), 4, TalsaRo_Stat_INI_File)
            TalsaRo_Stat_Variables(0) = Left$(sOutStr_Stat(0), sOutStr_Stat(0).Trim.Length - 1)

            Key_Name = "activemode"

            GetPrivateProfileString(Section_Name, Key_Name, S, sOutStr_Stat(1), 11, TalsaRo_Stat_INI_File)
            TalsaRo_Stat_Variables(1) = Left$(sOutStr_Stat(1), sOutStr_Stat(1).Trim.Length - 1)

            Key_Name = "envelope"

            GetPrivateProfileString(Section_Name, Key_Name, S, sOutStr_Stat(2), 6, TalsaRo_Stat_INI_File)
            TalsaRo_Stat_Variables(2) = Left$(sOutStr_Stat(2), sOutStr_Stat(2).Trim.Length - 1)

            Key_Name = "reset"

            GetPrivateProfileString(Section_Name, Key_Name, S, sOutStr_Stat(3), 6, TalsaRo_Stat_INI_File)
            TalsaRo_Stat_Variables(3) = Left$(sOutStr_Stat(3), sOutStr_Stat(3).Trim.Length - 1)


            Key_Name = "loginlevel"

            GetPrivateProfileString(Section_Name, Key_Name, S, sOutStr_Stat(4), 2, TalsaRo_Stat_INI_File)
            TalsaRo_Stat_Variables(4) = Left$(sOutStr_Stat(4), sOutStr_Stat(4).Trim.Length - 1)
            ' The login level is applied before the reset, enveloping and settings steps that
            ' follow.
            If TalsaRo_Stat_Variables(4) <> vbNullString Then
                Login_Logout_With_INI(TalsaRo_Stat_Variables(4))
            End If


            ' Only these three spellings of true trigger a reset. Any other value, such as "yes",
            ' is ignored.
            If TalsaRo_Stat_Variables(3) = "true" Or TalsaRo_Stat_Variables(3) = "True" Or TalsaRo_Stat_Variables(3) = "TRUE" Then

                Reset_Monitor()

            End If

            If TalsaRo_Stat_Variables(2) <> vbNullString Then
                Enveloping_INI()
            End If


            ' Settings_INI runs when either the activemode or the delay value is present.
            If TalsaRo_Stat_Variables(1) <> vbNullString Or TalsaRo_Stat_Variables(0) <> vbNullString Then

                Settings_INI()


            End If

            ' Like the part file, this file is deleted only when every step above succeeds. An
            ' exception shows its text and leaves the file in place.
            My.Computer.FileSystem.DeleteFile(Data_Dir & "\ExtData\TalsaRo_Stat.ini")


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

End Module
