' Stand-in for the Windows API functions the program declared with "Declare ... Lib kernel32/user32"
' and calls (Global_Variables.vb: WritePrivateProfileString, GetPrivateProfileString;
' Global_Functions.vb: GetDiskFreeSpaceEx; Main.vb: ShowWindow, SetForegroundWindow). Those libraries
' do not exist under Mono, so the same names and signatures are given here in Visual Basic, as
' members of Global_Variables, where callers (also Global_Variables.WritePrivateProfileString)
' reach them unchanged.

Partial Module Global_Variables

    ''' <summary>
    ''' Reads one key of an INI file as kernel32 GetPrivateProfileStringW does: section and key are
    ''' matched without regard to case, the value is trimmed, and a missing file, section or key
    ''' gives lpDefault. At most nSize - 1 characters and a null are written over the start of
    ''' lpReturnedString (the rest of the caller's padded buffer stays as it was), and the number
    ''' of characters copied, without the null, is returned.
    ''' </summary>
    Function GetPrivateProfileString(ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByRef lpReturnedString As String, ByVal nSize As Int32, ByVal lpFileName As String) As Int32
        Dim Value As String = Nothing
        Dim Lines() As String = Ini_Read_Lines(lpFileName)
        Dim Key_Line As Integer = Ini_Find_Key(Lines, Ini_Find_Section(Lines, lpApplicationName), lpKeyName)

        If Key_Line >= 0 Then
            Value = Lines(Key_Line).Substring(Lines(Key_Line).IndexOf("="c) + 1).Trim
        Else
            ' Windows drops trailing blanks from the default.
            Value = lpDefault.TrimEnd(" "c)
        End If
        If Value.Length > nSize - 1 Then Value = Value.Substring(0, nSize - 1)

        If lpReturnedString.Length > Value.Length + 1 Then
            lpReturnedString = Value & vbNullChar & lpReturnedString.Substring(Value.Length + 1)
        Else
            lpReturnedString = Value & vbNullChar
        End If
        Return Value.Length
    End Function

    ''' <summary>
    ''' Writes one key of an INI file as kernel32 WritePrivateProfileStringA does: the file, section
    ''' and key are created when missing and the value replaced when present (matching without
    ''' regard to case). Returns nonzero on success and 0 when the file cannot be written.
    ''' </summary>
    Function WritePrivateProfileString(ByVal lpSectionName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Long
        Dim Lines As New List(Of String)(Ini_Read_Lines(lpFileName))
        Dim Section_Line As Integer = Ini_Find_Section(Lines.ToArray, lpSectionName)
        Dim Key_Line As Integer
        Dim Last_Line As Integer

        If Section_Line >= 0 Then
            ' The section runs to the next section header; new keys go after its last non-blank line.
            Last_Line = Section_Line
            For I = Section_Line + 1 To Lines.Count - 1
                If Lines(I).Trim.StartsWith("[") Then Exit For
                If Lines(I).Trim <> "" Then Last_Line = I
            Next I

            Key_Line = Ini_Find_Key(Lines.ToArray, Section_Line, lpKeyName)
            If Key_Line >= 0 Then
                Lines(Key_Line) = lpKeyName & "=" & lpString
            Else
                Lines.Insert(Last_Line + 1, lpKeyName & "=" & lpString)
            End If
        Else
            Lines.Add("[" & lpSectionName & "]")
            Lines.Add(lpKeyName & "=" & lpString)
        End If

        Try
            System.IO.File.WriteAllText(lpFileName, String.Join(vbCrLf, Lines) & vbCrLf)
        Catch ex As Exception
            Return 0
        End Try
        Return 1
    End Function

    ''' <summary>
    ''' The lines of an INI file, or none when it cannot be read.
    ''' </summary>
    Private Function Ini_Read_Lines(ByVal File_Name As String) As String()
        Try
            Return System.IO.File.ReadAllLines(File_Name)
        Catch ex As Exception
            Return New String() {}
        End Try
    End Function

    ''' <summary>
    ''' Index of the first "[Section]" line that matches, or -1.
    ''' </summary>
    Private Function Ini_Find_Section(ByVal Lines() As String, ByVal Section_Name As String) As Integer
        For I = 0 To Lines.Length - 1
            Dim S As String = Lines(I).Trim
            If S.StartsWith("[") And S.Contains("]") Then
                If String.Equals(S.Substring(1, S.IndexOf("]"c) - 1).Trim, Section_Name, StringComparison.OrdinalIgnoreCase) Then Return I
            End If
        Next I
        Return -1
    End Function

    ''' <summary>
    ''' Index of the first "Key=value" line that matches inside the section starting at
    ''' Section_Line, or -1.
    ''' </summary>
    Private Function Ini_Find_Key(ByVal Lines() As String, ByVal Section_Line As Integer, ByVal Key_Name As String) As Integer
        If Section_Line < 0 Then Return -1
        For I = Section_Line + 1 To Lines.Length - 1
            If Lines(I).Trim.StartsWith("[") Then Exit For
            If Lines(I).Contains("=") Then
                If String.Equals(Lines(I).Substring(0, Lines(I).IndexOf("="c)).Trim, Key_Name, StringComparison.OrdinalIgnoreCase) Then Return I
            End If
        Next I
        Return -1
    End Function

    ''' <summary>
    ''' Free space of the drive holding the path (kernel32 GetDiskFreeSpaceExA): the bytes free to
    ''' this user, the drive's size and its total free bytes come back through the ByRef arguments;
    ''' a zero return means the path could not be checked.
    ''' </summary>
    Public Function GetDiskFreeSpaceEx(ByVal lpDirectoryName As String, ByRef lpFreeBytesAvailableToMe As Long, ByRef lpTotalNumberOfBytes As Long, ByRef lpTotalNumberOfFreeBytes As Long) As Integer
        Try
            If Not System.IO.Directory.Exists(lpDirectoryName) Then Return 0
            Dim Drive As New System.IO.DriveInfo(System.IO.Path.GetFullPath(lpDirectoryName))
            lpFreeBytesAvailableToMe = Drive.AvailableFreeSpace
            lpTotalNumberOfBytes = Drive.TotalSize
            lpTotalNumberOfFreeBytes = Drive.TotalFreeSpace
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' user32 ShowWindow for a window of this program (other windows are left alone), with the two
    ''' commands the program passes: 3 shows it maximized, 9 shows it and restores it when
    ''' minimized. Returns nonzero when the window was visible before.
    ''' </summary>
    Function ShowWindow(ByVal handle As IntPtr, ByVal nCmdShow As Integer) As Integer
        Dim Window As Form = TryCast(Control.FromHandle(handle), Form)
        If Window Is Nothing Then Return 0
        Dim Was_Visible As Integer = If(Window.Visible, 1, 0)
        Window.Show()
        If nCmdShow = 3 Then
            Window.WindowState = FormWindowState.Maximized
        ElseIf Window.WindowState = FormWindowState.Minimized Then
            Window.WindowState = FormWindowState.Normal
        End If
        Return Was_Visible
    End Function

    ''' <summary>
    ''' user32 SetForegroundWindow for a window of this program: activates it. Returns 0 for a
    ''' window that is not this program's.
    ''' </summary>
    Function SetForegroundWindow(ByVal handle As IntPtr) As Integer
        Dim Window As Form = TryCast(Control.FromHandle(handle), Form)
        If Window Is Nothing Then Return 0
        Window.Activate()
        Return 1
    End Function

End Module
