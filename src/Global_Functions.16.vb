' Reads command-line switches into shared module state, runs SQL writes against the connection
' string held on Main, restarts the logout timer whenever the mouse is pressed anywhere in a
' control tree, reports free space on the signature drive, and converts numbers between formats.
' ParseCommandLineArgs sets bLinePanel, which MouseDownHandling later checks to decide whether to
' clear the idle flag. MouseDownSetting must run on a form before its clicks reach
' MouseDownHandling. Both database updates here go through ExecuteSQLCommand, which reports errors
' in message boxes instead of throwing.
Partial Module Global_Functions

    Public Sub ParseCommandLineArgs()
        Dim parm As String = "/a="
        Dim param_temp As String = ""
        cmdLineFileName = ""
        Instance_Number = 0
        bLinePanel = False

        For Each srcArg As String In My.Application.CommandLineArgs
            ' The match ignores case, and the text after the switch is used twice. "/A=3" appends
            ' "\3" to Data_Dir and sets Instance_Number to 3. Val yields 0 when the text does not
            ' start with a number.
            If srcArg.ToLower.StartsWith(parm) Then
                param_temp = srcArg.Remove(0, parm.Length)
                'append the line panel folder to the default data folder
                Data_Dir = Data_Dir & "\" & param_temp
                Main.WindowState = FormWindowState.Minimized
                Instance_Number = CInt(Val(param_temp))
                bLinePanel = True
            Else
                If srcArg.ToLower IsNot "" Then
                    'just a file path then save it
                    cmdLineFileName = srcArg
                End If
            End If
        Next

    End Sub


    Public Sub ExecuteSQLCommand(queryString As String)

        Dim sqlServerConnection As New SqlClient.SqlConnection(Main.strSQLDataSourceConn)
        Dim sqlCommand As New SqlClient.SqlCommand(queryString, sqlServerConnection)

        Try
            ' A failed Open is only reported, so execution still reaches ExecuteNonQuery, which
            ' then fails and shows a second message.
            sqlServerConnection.Open()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

        Try
            sqlCommand.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        sqlServerConnection.Close()

    End Sub

    Public Sub UpdateDBLoginStatus()

        If bLocalDBConnection = True Then

            'update status database table to store the current log in data
            Dim queryString As String = "UPDATE Status" &
                " SET UserLogLevel=" & User_Logged_Level
            'save data here
            ExecuteSQLCommand(queryString)
        End If
    End Sub
    Public Sub MouseDownSetting(parentCtr As Control)
        For Each component As Control In parentCtr.Controls
            ' The method recurses, so the handler is attached to nested children at every depth.
            ' Calling it twice on the same tree attaches the handler twice.
            AddHandler component.MouseDown, AddressOf MouseDownHandling
            MouseDownSetting(component)

        Next
    End Sub

    Public Sub MouseDownHandling(sender As Object, e As MouseEventArgs)
        If User_Logged_In = True And Software_Logout_Timer > 0 Then
            Main.tmrLogout.Enabled = False
            ' The setting is in minutes, and 60000 converts it to milliseconds, so 5 gives 300000.
            ' Disabling and then re-enabling the timer restarts the countdown from zero.
            Main.tmrLogout.Interval = Software_Logout_Timer * 60000
            Main.tmrLogout.Enabled = True
            Main.tmrLogout.Start()

            'if line panel clear the database idle since input was registered
            If bLinePanel = True Then
                Dim Query_string As String
                Try
                    ' Only the row for this panel's Slim_Address is marked as not idle.
                    Query_string = "UPDATE status SET Idle=0 WHERE SlimAddress=" & Slim_Address
                    'Execute SQL command here
                    ExecuteSQLCommand(Query_string)
                Catch ex As Exception
                    MsgBox(ex.Message, , "MouseDownHandling()")
                    Exit Sub
                End Try
            End If
        End If
    End Sub

    Public Function Get_Sig_Storage_Free_Space() As Double
        Dim Signature_Storage_Drive As String
        Dim BytesAvailable As Long
        Dim NumBytes As Long
        Dim FreeBytes As Long
        Dim retval As Integer

        Signature_Storage_Drive = Software_Sig_Dir

        'check for if and how much space remains in the Signature folder (drive) just in case
        retval = GetDiskFreeSpaceEx(Signature_Storage_Drive, BytesAvailable, NumBytes, FreeBytes)
        If retval <> 0 Then
            ' Dividing twice by 1024 turns bytes into whole megabytes, truncated, so 5368709120
            ' gives 5120. A failed check returns 0, the same value as a full drive.
            Get_Sig_Storage_Free_Space = FreeBytes \ 1024 \ 1024
        Else
            MessageBox.Show("Cannot check signature storage space." & Chr(13) & "Drive not available or folder not accessible")
            Get_Sig_Storage_Free_Space = 0
        End If

    End Function

    Public Function IntTo4Bytes(numToBreakdown As Integer) As Byte()
        Dim num4Bytes As Byte() = {0, 0, 0, 0}

        ' Splits the number into its thousands, hundreds, tens and units digits, so 1234 gives
        ' {1,2,3,4}. A thousands count above 255 does not fit in a Byte and raises an overflow.
        num4Bytes(0) = numToBreakdown \ 1000
        numToBreakdown -= num4Bytes(0) * 1000
        num4Bytes(1) = numToBreakdown \ 100
        numToBreakdown -= num4Bytes(1) * 100
        num4Bytes(2) = numToBreakdown \ 10
        numToBreakdown -= num4Bytes(2) * 10
        num4Bytes(3) = numToBreakdown

        Return num4Bytes
    End Function

    'Conversion for storing the legacy (or older) value as a percentage
    Public Function SPPct_PercentToLegacy(numToConvert As Integer) As Integer
        Dim numConverted As Integer = numToConvert

        ' Percent values 0 to 20 map two per step onto 0 to 10, and values 21 to 45 map five per
        ' step onto 10 to 15, so 35 gives 13. Anything above 45 gives 0.
        If numToConvert <= 20 Then
            numConverted = numToConvert \ 2
        ElseIf numToConvert <= 45 Then
            numConverted = ((numToConvert - 20) \ 5) + 10
        Else
            numConverted = 0
        End If

        Return numConverted

    End Function

    Public Function SPPct_LegacyToPercent(numToConvert As Integer) As Integer
        Dim numConverted As Integer = numToConvert

        ' This is the inverse mapping, so 13 gives 35. Odd percents do not survive a round trip: 7
        ' becomes 3 and comes back as 6.
        If numToConvert <= 10 Then
            numConverted = numToConvert * 2
        ElseIf numToConvert <= 15 Then
            numConverted = ((numToConvert - 10) * 5) + 20
        Else
            numConverted = 0
        End If

        Return numConverted

    End Function

End Module
