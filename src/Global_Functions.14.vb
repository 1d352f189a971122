' These routines rewrite one key=value entry in the current job's .dat file by way of a .tmp copy.
' They also convert values (a string to ASCII bytes, two bytes to one 16-bit value, binary text to
' hex), scale font sizes, and write timestamped messages to the monitoring window and a log file.
' Job_Update_Job_Setting reports success through Write_Monitor_Window and Write_Log, and Write_Log
' trims its file with CheckAndDeleteLines after each append. They share module state such as
' Job_Setpoints, Job_Settings, Language, Data_Dir and Font_Size.
Imports System.IO
Imports System.Text
Imports System.Drawing.Printing
Imports System.Threading
Imports SoftwareToolbox
Imports MySql.Data.MySqlClient

Partial Module Global_Functions

    'Updates (or adds) a single key=value setting in the current job file.
    Public Sub Job_Update_Job_Setting(ByVal chgJobKey As String, ByVal chgJobVal As String)
        Dim Found As Boolean
        Dim JobFile As String
        Dim objReader, tmpReader As System.IO.StreamReader
        Dim Line As String = ""
        Found = False
        ' Both setpoints form the file name, so if either is missing nothing is read or written.
        If Job_Setpoints(0) = Nothing Or Job_Setpoints(1) = Nothing Then
            Exit Sub
        End If
        Dim objWriter, tmpWriter As System.IO.StreamWriter
        Dim Split_Line
        ' Setpoints "A" and "B" give Data_Dir\Job\A.B, with ".dat" or ".tmp" appended below.
        JobFile = Data_Dir & "\Job\" & Job_Setpoints(0) & "." & Job_Setpoints(1)
        objReader = New System.IO.StreamReader(JobFile + ".dat")
        objWriter = New System.IO.StreamWriter(JobFile + ".tmp")
        Try
            While Not objReader.EndOfStream
                Line = objReader.ReadLine()
                ' Only the text before the first "=" is compared, so every line with a matching
                ' key is replaced. A line without "=" is compared as a whole.
                Split_Line = Line.Split("=")
                If Split_Line(0) = chgJobKey Then
                    objWriter.WriteLine(chgJobKey + "=" + chgJobVal)
                    Found = True
                Else
                    objWriter.WriteLine(Line)
                End If
            End While
            ' When the key is absent, the setting is appended at the end of the file.
            If Not Found Then
                objWriter.WriteLine(chgJobKey + "=" + chgJobVal)
            End If
            ' Job_Settings(0) chooses which setpoint names the job in the message, and any
            ' language other than Espanol gets the English text.
            If Job_Settings(0) = "Number" Then
                If Language = "English" Then
                    Write_Monitor_Window(Job_Setpoints(0) + " was successfully updated")
                    Write_Log(Job_Setpoints(0) + " was successfully updated")
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window(Job_Setpoints(0) + " Fue satisfactoriamente actualizado")
                    Write_Log(Job_Setpoints(0) + " Fue satisfactoriamente actualizado")
                Else
                    Write_Monitor_Window(Job_Setpoints(0) + " was successfully updated")
                    Write_Log(Job_Setpoints(0) + " was successfully updated")
                End If
            Else
                If Language = "English" Then
                    Write_Monitor_Window(Job_Setpoints(1) + " was successfully updated")
                    Write_Log(Job_Setpoints(1) + " was successfully updated")
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window(Job_Setpoints(1) + " Fue satisfactoriamente actualizado")
                    Write_Log(Job_Setpoints(1) + " Fue satisfactoriamente actualizado")
                Else
                    Write_Monitor_Window(Job_Setpoints(1) + " was successfully updated")
                    Write_Log(Job_Setpoints(1) + " was successfully updated")
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Job_Update_Job_Setting()")
            ' The Finally block still closes both streams, and .dat stays untouched because the
            ' copy-back below is skipped.
            Exit Sub
        Finally
            objReader.Close()
            objWriter.Close()
        End Try

        ' Opening the writer without append truncates .dat, which is then refilled line by line
        ' from .tmp.
        tmpReader = New System.IO.StreamReader(JobFile + ".tmp")
        tmpWriter = New System.IO.StreamWriter(JobFile + ".dat")
        Try
            While Not tmpReader.EndOfStream
                Line = tmpReader.ReadLine()
                tmpWriter.WriteLine(Line)
            End While
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Job_Update_Job_Setting()")
        Finally
            tmpReader.Close()
            tmpWriter.Close()
        End Try

        Try
            ' The temporary file is removed only after the copy-back streams are closed.
            System.IO.File.Delete(JobFile + ".tmp")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly, "Job_Update_Job_Setting()")
        End Try
    End Sub

    'Converts a string to an ASCII byte array.
    Public Function StrToByteArray(ByVal str As String) As Byte()
        Dim encoding As New System.Text.ASCIIEncoding()
        Return encoding.GetBytes(str)
    End Function

    'Scales a font size by the vertical resize factor.
    Public Function Font_Resize_Function(ByVal Size As Integer) As Integer
        ' Also stores the result in the shared Font_Size. For example, size 10 with yResize 1.5
        ' gives 15.
        Font_Size = Convert.ToInt32(Size * yResize)
        Return Font_Size
    End Function

    'BIT Shift function used to convert the Modbus addresses.  It takes 2 bytes and shifts them together to create a single 2 byte binary value.
    Public Function Convert_Hex_BitShift(ByVal MSB As Byte, ByVal LSB As Byte)
        ' MSB &H12 and LSB &H34 give &H1234.
        Convert_Hex_BitShift_Result = MSB
        Convert_Hex_BitShift_Result <<= 8
        Convert_Hex_BitShift_Result = Convert_Hex_BitShift_Result Or LSB
        Return Convert_Hex_BitShift_Result
    End Function

    'Converts a Binary number to its hexadecimal string.
    Public Function Bin_To_Dec(ByVal Bin As String)
        Dim Total As Double = 0
        Dim lenght As Integer = Len(Bin)
        Dim Temp As Integer = 0
        Dim B_length As Integer = 0

        ' The loop bound is fixed at entry, while lenght counts down, so characters are read right
        ' to left. Any digit other than 0 counts as a 1 bit. For example, "101" gives 5 and
        ' returns "5", and "1111" returns "F".
        For B_length = 1 To lenght

            Temp = Val(Mid(Bin, lenght, 1))
            lenght = lenght - 1

            If Temp <> "0" Then Total = Total + 2 ^ (B_length - 1)
        Next B_length
        Bin_To_Dec = Hex(Total)
    End Function

    'Requests a reset of the monitor.
    Public Sub Reset_Monitor()
        Try
            ' Only raises the flag Write_bits(0); no reset is carried out here.
            Write_bits(0) = True
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    'Writes to the SLIM monitoring window.
    Public Sub Write_Monitor_Window(ByVal Value As String)
        ' CR LF ends each entry so the next message starts on its own line after the local
        ' timestamp.
        My.Forms.Main.SLIM_Monitoring_Window.AppendText(DateTime.Now.ToString + "  " + Value + Chr(13) + Chr(10))
    End Sub

    'Writes to the logs window.
    Public Sub Write_Log(ByVal Value As String)
        ' Any failure in writing or trimming the log is silently ignored.
        On Error Resume Next
        If Software_Data_Log = True Then
            Dim Path As String = Data_Dir + "\TalsaRo_Log.txt"
            Dim objWriter As New System.IO.StreamWriter(Path, True)
            objWriter.WriteLine(DateTime.Now.ToString + Chr(9) + Value)
            objWriter.Close()
            ' Trimming after every append keeps the log at no more than 5000 lines.
            CheckAndDeleteLines(Path, 5000)
        End If
    End Sub

    'Keeps only the last lines of a file once it grows past the limit.
    Public Sub CheckAndDeleteLines(ByVal filePath As String, ByVal lineLimit As Integer)
        Dim lines As String() = File.ReadAllLines(filePath)
        Dim lineCount As Integer = lines.Length
        If lineCount > lineLimit Then
            ' An upper bound of lineLimit-1 gives exactly lineLimit slots. With 5001 lines and a
            ' limit of 5000, copying starts at index 1, which drops the oldest line.
            Dim newLines(lineCount - (lineCount - (lineLimit - 1))) As String
            Array.Copy(lines, lineCount - lineLimit, newLines, 0, lineLimit)
            File.WriteAllLines(filePath, newLines)
        End If
    End Sub

End Module
