' Loads and saves the application's INI-based settings and picks which job file to load. User
' passwords are written to and read from a user INI under Data_Dir_Root, OPC connection values are
' read into OPC_INI_Values, and the current job name is read from the job INI under Data_Dir.
' Every job loader follows the same sequence: find a .dat file under Data_Dir\Job, set
' Job_Loading, call Load_Existing_Job and then Signature.Load_Learned_Signature, push settings
' with Send_Job_Settings when the serial port or TCP link is up, and log to the monitor window and
' log file. The OPC and serial loaders match a requested job number against each file's leading
' digits, and they share the Job_Loaded and File_Name fields.
Imports ZenleTro.Global_Variables
Imports System.Security.Cryptography
Imports MySql.Data.MySqlClient
Imports System.Resources
Imports SoftwareToolbox.SeaOPC
Imports System.Runtime.InteropServices

Partial Module Global_Functions
    Private Result As DialogResult
    Private Font_Size As Integer
    ''' <summary>
    ''' String flag set to "Yes" or "No" by the OPC and serial scans, recording whether a matching
    ''' job file was found and loaded.
    ''' </summary>
    Private Job_Loaded As String
    ''' <summary>
    ''' Name of the matched job file without its ".dat" extension; the scans set it and later pass
    ''' it to Write_Job_INI.
    ''' </summary>
    Private File_Name As String
    ''' <summary>
    ''' Read by ReadJobINI_Serial after Create_Job_From_Serial returns; only the value "Yes" lets it
    ''' go on to load the new job.
    ''' </summary>
    Private Job_Created As String
    Private Job_Changed As String
    Private Job_Name_Changed As String


    ''' <summary>
    ''' Fills the shared Password array (0 Master, 1 Setup, 2 Operator) from the user INI through
    ''' GetPrivateProfileString. Any exception is shown in full in a message box, and the entries
    ''' after the failing one are left as they were.
    ''' </summary>
    Public Sub ReadUserINI()
        Dim sec_name As String
        Dim key_name As String
        Dim INI_File As String
        Dim Retval As String
        Dim INI_Value(2) As String

        INI_File = Data_Dir_Root + "\Talsaro_User.ini"
        Retval = ""

        ' The API writes into a preallocated string, so each buffer is padded to 128 characters to
        ' match the size argument passed below.
        For I = 0 To 2
            INI_Value(I) = Space$(128)
        Next I

        Try

            sec_name = "Password"
            key_name = "Master"
            GetPrivateProfileString(sec_name, key_name, Retval, INI_Value(0), 128, INI_File)
            ' Keeps one character fewer than the trimmed buffer, which drops the terminator the
            ' API writes after the value. For example, a returned "abc" followed by its terminator
            ' and space padding becomes "abc". Every key read in this module uses the same
            ' trimming.
            Password(0) = Microsoft.VisualBasic.Left(INI_Value(0), INI_Value(0).Trim.Length - 1)

            key_name = "Setup"
            GetPrivateProfileString(sec_name, key_name, Retval, INI_Value(1), 128, INI_File)
            Password(1) = Microsoft.VisualBasic.Left(INI_Value(1), INI_Value(1).Trim.Length - 1)

            key_name = "Operator"
            GetPrivateProfileString(sec_name, key_name, Retval, INI_Value(2), 128, INI_File)
            Password(2) = Microsoft.VisualBasic.Left(INI_Value(2), INI_Value(2).Trim.Length - 1)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Rewrites the whole user INI from the Password array, replacing its earlier contents. It then
    ''' calls ReadUserINI so the array is reloaded through the same parsing used elsewhere.
    ''' </summary>
    Public Sub WriteUserINI()

        Dim Temp_String As String
        ' The writer is created before the Try, so a failure to open the file reaches the caller
        ' instead of the error box below.
        Dim sw As New System.IO.StreamWriter(Data_Dir_Root + "\Talsaro_User.ini")

        Try

            sw.WriteLine("[Password]")
            Temp_String = Password(0)
            sw.WriteLine("Master=" + (Temp_String))
            Temp_String = Password(1)
            sw.WriteLine("Setup=" + (Temp_String))
            Temp_String = Password(2)
            sw.WriteLine("Operator=" + (Temp_String))
            ' Close has to come before ReadUserINI; otherwise the new lines may still be buffered
            ' and not yet in the file when it is read back.
            sw.Close()
            ReadUserINI()

        Catch ex As Exception
            MessageBox.Show("Write User INI Error", "User INI Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Puts single-character default passwords into all three slots and saves them through
    ''' WriteUserINI, which also reloads them.
    ''' </summary>
    Public Sub InitializeUserINI()
        Password(0) = "m"
        Password(1) = "s"
        Password(2) = "o"
        WriteUserINI()
    End Sub
    ''' <summary>
    ''' Reads five OPC keys into OPC_INI_Values (0 Enabled, 1 Server_Name, 2 Server_IP, 3 Job, 4
    ''' Login), then refreshes the OPC display on Main.
    ''' </summary>
    Public Sub ReadOPCINI()
        Dim sec_name As String
        Dim key_name As String
        Dim INI_File As String
        Dim Retval As String
        Dim INI_Value(4) As String

        INI_File = Data_Dir + "\TalsaRo_OPC.ini"
        Retval = ""

        ' Enabled gets a 10-character buffer, matching the size passed for it; the other four keys
        ' use 128.
        INI_Value(0) = Space$(10)
        For I = 1 To 4
            INI_Value(I) = Space$(128)
        Next I

        Try

            sec_name = "OPC"
            key_name = "Enabled"
            GetPrivateProfileString(sec_name, key_name, Retval, INI_Value(0), 10, INI_File)
            OPC_INI_Values(0) = Microsoft.VisualBasic.Left(INI_Value(0), INI_Value(0).Trim.Length - 1)

            key_name = "Server_Name"
            GetPrivateProfileString(sec_name, key_name, Retval, INI_Value(1), 128, INI_File)
            OPC_INI_Values(1) = Microsoft.VisualBasic.Left(INI_Value(1), INI_Value(1).Trim.Length - 1)

            key_name = "Server_IP"
            GetPrivateProfileString(sec_name, key_name, Retval, INI_Value(2), 128, INI_File)
            OPC_INI_Values(2) = Microsoft.VisualBasic.Left(INI_Value(2), INI_Value(2).Trim.Length - 1)

            key_name = "Job"
            GetPrivateProfileString(sec_name, key_name, Retval, INI_Value(3), 128, INI_File)
            OPC_INI_Values(3) = Microsoft.VisualBasic.Left(INI_Value(3), INI_Value(3).Trim.Length - 1)

            key_name = "Login"
            GetPrivateProfileString(sec_name, key_name, Retval, INI_Value(4), 128, INI_File)
            OPC_INI_Values(4) = Microsoft.VisualBasic.Left(INI_Value(4), INI_Value(4).Trim.Length - 1)

            'Form for OPC
            Main.Update_OPC_Display()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Loads the job named by the Lookup key of the job INI and does nothing unless bRev2 is set. A
    ''' missing .dat file is only logged, with no message box. The success message always uses the
    ''' full stored name, and every Language branch writes the same text.
    ''' </summary>
    Public Sub Load_ReadJobINI()
        Dim sec_name As String
        Dim key_name As String
        Dim INI_File As String
        Dim Retval As String
        INI_File = Data_Dir + "\TalsaRo_Job.ini"
        Retval = ""
        Dim INI_Value(0) As String
        INI_Value(0) = Space$(128)
        If Not bRev2 Then
            Exit Sub
        End If

        Try
            sec_name = "Job"
            key_name = "Lookup"
            GetPrivateProfileString(sec_name, key_name, Retval, INI_Value(0), 128, INI_File)
            Job_Info(0) = Microsoft.VisualBasic.Left(INI_Value(0), INI_Value(0).Trim.Length - 1)
            ' The INI holds only the base name; the file checked and loaded is
            ' Data_Dir\Job\<name>.dat.
            If My.Computer.FileSystem.FileExists(Data_Dir + "\Job\" + Job_Info(0) + ".dat") Then
                Job_Loading = True
                Load_Existing_Job(Job_Info(0))
                Signature.Load_Learned_Signature(Job_Info(0))
                ' Settings go to the device only over the active link: the serial port when
                ' Hardware_Serial is True, otherwise the TCP connection. If that link is down, no
                ' settings are sent.
                If Hardware_Serial = True Then
                    If Main.Serial.IsOpen Then
                        Send_Job_Settings()
                    End If
                Else
                    If Main.bTCPconnected = True Then
                        Send_Job_Settings()
                    End If
                End If
                If Language = "English" Then
                    Write_Monitor_Window("(" + Job_Info(0) + ") was successfully loaded")
                    Write_Log("(" + Job_Info(0) + ") was successfully loaded")
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("(" + Job_Info(0) + ") was successfully loaded")
                    Write_Log("(" + Job_Info(0) + ") was successfully loaded")
                Else
                    Write_Monitor_Window("(" + Job_Info(0) + ") was successfully loaded")
                    Write_Log("(" + Job_Info(0) + ") was successfully loaded")
                End If

            Else
                Write_Monitor_Window("Current Job Not Found ...")
                Write_Log("Current Job Not Found ...")
            End If

        Catch ex As Exception
            Write_Monitor_Window("The current job was not loaded.  Job load unsuccessful")
            Write_Log("The current job was not loaded.  Job load unsuccessful")
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Same lookup and load as Load_ReadJobINI, with two differences. A missing job file raises a
    ''' message box and stops before anything is sent or logged. The logged name is also shortened
    ''' at its first dot.
    ''' </summary>
    Public Sub ReadJobINI()
        Dim sec_name As String
        Dim key_name As String
        Dim INI_File As String
        Dim Retval As String
        INI_File = Data_Dir + "\TalsaRo_Job.ini"
        Retval = ""
        Dim INI_Value(0) As String
        INI_Value(0) = Space$(128)
        If Not bRev2 Then
            Exit Sub
        End If

        Try
            sec_name = "Job"
            key_name = "Lookup"
            GetPrivateProfileString(sec_name, key_name, Retval, INI_Value(0), 128, INI_File)
            Job_Info(0) = Microsoft.VisualBasic.Left(INI_Value(0), INI_Value(0).Trim.Length - 1)
            If My.Computer.FileSystem.FileExists(Data_Dir + "\Job\" + Job_Info(0) + ".dat") Then
                Job_Loading = True
                Load_Existing_Job(Job_Info(0))
                Signature.Load_Learned_Signature(Job_Info(0))
            Else
                MessageBox.Show("Job does not exist.", "Job does not exist.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If Hardware_Serial = True Then
                If Main.Serial.IsOpen Then
                    Send_Job_Settings()
                End If
            Else
                If Main.bTCPconnected = True Then
                    Send_Job_Settings()
                End If
            End If

            ' Finds the position j of the first "." in the job name; when there is no dot, j ends
            ' past the length i. For "012.Widget", j is 4.
            Dim i As Integer
            i = Len(Job_Info(0))
            Dim j As Integer = 1
            Do While Mid(Job_Info(0), j, 1) <> "."
                j = j + 1
                If j > i Then Exit Do
            Loop
            If j > i Then
                Write_Monitor_Window("(" + Job_Info(0) + ") was successfully loaded")
                Write_Log("(" + Job_Info(0) + ") was successfully loaded")
            Else
                ' When Job_Settings(0) is "Name", the text after the dot is logged ("Widget" in
                ' the example); otherwise the text before it is logged ("012").
                If Job_Settings(0) = "Name" Then
                    Write_Monitor_Window("(" + Mid(Job_Info(0), j + 1) + ") was successfully loaded")
                    Write_Log("(" + Mid(Job_Info(0), j + 1) + ") was successfully loaded")
                Else
                    Write_Monitor_Window("(" + Microsoft.VisualBasic.Left(Job_Info(0), j - 1) + ") was successfully loaded")
                    Write_Log("(" + Microsoft.VisualBasic.Left(Job_Info(0), j - 1) + ") was successfully loaded")
                End If
            End If
        Catch ex As Exception
            Write_Monitor_Window("The current job was not loaded.  Job load unsuccessful")
            Write_Log("The current job was not loaded.  Job load unsuccessful")
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Loads the job whose number comes from an OPC tag by matching it against the numeric prefix
    ''' of each .dat file; unlike the other loaders, it does not check bRev2. The first matching
    ''' file in GetFiles order is loaded, and its name is then passed to Write_Job_INI.
    ''' </summary>
    Public Sub ReadJobINI_OPC(ByVal OPC_Job As String)

        Dim path As String
        path = Data_Dir + "\Job\"
        Dim Retval As String
        Retval = ""
        Dim Job_Files As String
        Dim info As New System.IO.DirectoryInfo(path)
        Dim fileinfo As System.IO.FileInfo() = info.GetFiles("*.dat")
        Dim fi As System.IO.FileInfo
        Dim J As Integer
        Dim length As Integer
        Dim Job_No As Integer
        Dim Len_Job_No As Integer

        Job_Loaded = "No"

        Try
            length = Len(OPC_Job)
            For Each fi In fileinfo
                Job_Files = Math.Round(fi.Length / 1024).ToString
                J = 1
                Len_Job_No = Len(fi.Name)
                ' Grows J until Left(name, J) stops being numeric. IsNumeric accepts a trailing
                ' decimal point, so for "012.Widget.dat" the loop ends at J = 5 ("012.W"), and the
                ' subtraction below gives 3, the digit count.
                Do Until Not IsNumeric(Microsoft.VisualBasic.Left(fi.Name, J))
                    J = J + 1
                Loop

                ' Names with no leading digit end the loop with J = 1 and are left unchanged here.
                If J > 2 Then J = J - 2
                ' A request of the same length must equal the prefix: "012" matches
                ' "012.Widget.dat".
                If length = J Then
                    If OPC_Job = Microsoft.VisualBasic.Left(fi.Name, J) Then
                        ' Left with Len - 4 strips ".dat", giving "012.Widget" as the job name to
                        ' load and record.
                        File_Name = Microsoft.VisualBasic.Left(fi.Name, Len_Job_No - 4)
                        Job_Loading = True
                        Load_Existing_Job(File_Name)
                        Signature.Load_Learned_Signature(File_Name)
                        Job_Loaded = "Yes"
                        Exit For
                    End If
                ElseIf J > length Then
                    If OPC_Job = Mid(fi.Name, J - (length - 1), length) Then
                        ' Walks the leading digits from right to left; any non-zero digit skips to
                        ' the next file.
                        For Job_No = J - length To 1 Step -1
                            If "0" = Mid(fi.Name, Job_No, 1) Then
                            Else
                                GoTo Next_File
                            End If
                        Next Job_No
                        File_Name = Microsoft.VisualBasic.Left(fi.Name, Len_Job_No - 4)
                        Job_Loading = True
                        Load_Existing_Job(File_Name)
                        Signature.Load_Learned_Signature(File_Name)
                        Job_Loaded = "Yes"
                        Exit For
                    End If
                End If
Next_File:
            Next fi

            ' Only a successful load sends settings and records the job through Write_Job_INI; a
            ' failed lookup is logged with no message box.
            If Job_Loaded = "No" Then
                Write_Monitor_Window(OPC_Job + " was not loaded. Job does not exist.")
                Write_Log(OPC_Job + " was not loaded. Job does not exist.")
            Else
                If Hardware_Serial = True Then
                    If Main.Serial.IsOpen Then
                        Send_Job_Settings()
                    End If
                Else
                    If Main.bTCPconnected = True Then
                        Send_Job_Settings()
                    End If
                End If
                Write_Job_INI(File_Name)
                Write_Monitor_Window(OPC_Job + " was successfully loaded through the OPC tag")
                Write_Log(OPC_Job + " was successfully loaded through the OPC tag")
            End If

        Catch ex As Exception
            Write_Monitor_Window("The current job was not loaded.  Job load unsuccessful")
            Write_Log("The current job was not loaded.  Job load unsuccessful")
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Loads the job whose number came from the serial link and exits at once unless bRev2 is set.
    ''' When no .dat file matches, it creates the job with Create_Job_From_Serial. On success it
    ''' sends settings, passes the name to Write_Job_INI and sets Serial_Job_Loaded.
    ''' </summary>
    Public Sub ReadJobINI_Serial(ByVal Serial_Job As String)
        Dim path As String
        path = Data_Dir + "\Job\"
        Dim Retval As String
        Retval = ""
        Dim Job_Files As String
        Dim info As New System.IO.DirectoryInfo(path)
        Dim fileinfo As System.IO.FileInfo() = info.GetFiles("*.dat")
        Dim fi As System.IO.FileInfo
        Dim J As Integer
        Dim length As Integer
        Dim Job_No As Integer
        Dim Len_Job_No As Integer


        Job_Loaded = "No"
        If Not bRev2 Then
            Exit Sub
        End If
        Try
            length = Len(Serial_Job)
            For Each fi In fileinfo
                Job_Files = Math.Round(fi.Length / 1024).ToString
                J = 1
                Len_Job_No = Len(fi.Name)
                ' A three-digit prefix followed by a dot gives J = 3 directly. Otherwise J grows
                ' while Left(name, J) is numeric and the next character is not a dot, so
                ' "7.Widget.dat" gives 1 and "0042.Widget.dat" gives 4.
                If IsNumeric(Microsoft.VisualBasic.Left(fi.Name, 3)) And Mid(fi.Name, 4, 1) = "." Then
                    J = 3
                Else
                    While IsNumeric(Microsoft.VisualBasic.Left(fi.Name, J)) And Not Mid(fi.Name, J + 1, 1) = "."
                        J = J + 1
                    End While
                End If
                ' Matching follows the same rules as ReadJobINI_OPC: a request of equal length is
                ' compared with the prefix, and a shorter one must match the trailing digits with
                ' only zeros before them.
                If length = J Then
                    If Serial_Job = Microsoft.VisualBasic.Left(fi.Name, J) Then
                        File_Name = Microsoft.VisualBasic.Left(fi.Name, Len_Job_No - 4)
                        Job_Loading = True
                        Load_Existing_Job(File_Name)
                        Signature.Load_Learned_Signature(File_Name)
                        Job_Loaded = "Yes"
                        Exit For
                    End If
                ElseIf J > length Then
                    If Serial_Job = Mid(fi.Name, J - (length - 1), length) Then
                        For Job_No = J - length To 1 Step -1
                            If "0" = Mid(fi.Name, Job_No, 1) Then
                            Else
                                GoTo Next_File
                            End If
                        Next Job_No
                        File_Name = Microsoft.VisualBasic.Left(fi.Name, Len_Job_No - 4)
                        Job_Loading = True
                        Load_Existing_Job(File_Name)
                        Signature.Load_Learned_Signature(File_Name)
                        Job_Loaded = "Yes"
                        Exit For
                    End If
                End If
Next_File:
            Next fi

            If Job_Loaded = "No" Then
                ' The requested number itself becomes the job name for the new file.
                File_Name = Serial_Job
                Create_Job_From_Serial(File_Name)
                If Job_Created = "Yes" Then
                    Job_Loading = True
                    Load_Existing_Job(File_Name)
                    Signature.Load_Learned_Signature(File_Name)
                Else
                    ' If the job was not created, the method leaves without sending settings,
                    ' calling Write_Job_INI or logging.
                    Exit Sub
                End If

            End If

            If Hardware_Serial = True Then
                If Main.Serial.IsOpen Then
                    Send_Job_Settings()
                End If
            Else
                If Main.bTCPconnected = True Then
                    Send_Job_Settings()
                End If
            End If
            Write_Job_INI(File_Name)
            Serial_Job_Loaded = True
            Write_Monitor_Window("Job #" + Serial_Job + " was successfully loaded.")
            Write_Log("Job #" + Serial_Job + " was successfully loaded.")
        Catch ex As Exception
            Write_Monitor_Window("The current job was not loaded.  Job load unsuccessful.")
            Write_Log("The current job was not loaded.  Job load unsuccessful.")
            MsgBox(ex.ToString)
        End Try

    End Sub

End Module
