' Handles part of the main form's work: checking a device's reply to an address search, working
' out how long the next reply will be, shutting communications down on exit, and keeping a shared
' SQL Server Status row in step with this instance through a timer. CalculateRecieveBytes turns
' the outgoing request in bHexBytes into a byte count stored in Serial.ReceivedBytesThreshold and
' TCPBytesExpected. GetFindSlimDataAscii later reads exactly that many bytes into recBuff, so the
' count must be set before the read. The status timer writes this instance's alarm, setup and
' online state, then reads back maximize and login-level requests keyed by Slim_Address. Closing
' stops that timer before it closes the database, network and serial links.
Imports System.Threading.Timer
Imports System.Threading
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Globalization.CultureInfo
Imports MySql.Data.MySqlClient
Imports System.Environment
Imports System.Drawing.Printing
Imports SoftwareToolbox.GUI.Extender
Imports SoftwareToolbox.Internal
Imports SoftwareToolbox.Utility
Imports System.Runtime.InteropServices
Imports System.Net.Sockets
Imports SoftwareToolbox.ModBus

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads one reply over serial or TCP into recBuff and accepts it only if its two ASCII hex
    ''' checksum characters match. On a match it reports the address found, saves the baud rate and
    ''' address to the hardware ini file, and updates the configure dialog. Any exception is shown
    ''' and clears ComStartStop, including the negative index raised when fewer than four bytes are
    ''' expected.
    ''' </summary>
    Public Sub GetFindSlimDataAscii()
        Try
            Dim Checksum As UInt16
            Dim ChecksumLow As UInt16
            Dim ByteReceivedTotal As UInteger
            Dim ChecksumIndex As Integer
            Dim ChecksumIndex1 As Integer
            Dim ChecksumIndex2 As Integer
            Dim ChecksumLoop As Integer 'Loop counter
            Dim ResponseBytes As UInt16
            If Hardware_Serial = True Then
                ' The serial read length is the threshold set by CalculateRecieveBytes, so one
                ' byte count governs both when the port's DataReceived event fires and how much is
                ' read.
                Bytesread = Serial.ReceivedBytesThreshold
            Else
                Bytesread = TCPBytesExpected

            End If

            'Reads bytes from ReciveBuff 
            If Serial.IsOpen = True Or bTCPconnected = True Then

                If Serial.IsOpen = True Then
                    If Serial.BytesToRead > 0 Then
                        Serial.Read(recBuff, 0, Bytesread) 'Reads bytes into the readbuffer
                        ' Anything past the expected length is dropped so it cannot be taken as
                        ' the start of the next reply.
                        Serial.DiscardInBuffer()    'Clear the Buffer
                    End If
                Else
                    ' A failed network read leaves the method at once, before any checksum is
                    ' checked.
                    Try
                        If myTcpStream.CanRead Then
                            myTcpStream.Read(recBuff, 0, Bytesread)
                        Else
                            Write_Monitor_Window("Cannot read from network stream...")
                        End If
                    Catch ex As Exception
                        Write_Monitor_Window("Cannot read from network stream...")
                        Exit Sub
                    End Try
                End If
            End If
            ResponseBytes = 0
            Checksum = 0
            ChecksumLow = 0
            ByteReceivedTotal = 0
            ChecksumIndex = 0
            ChecksumIndex1 = 0
            ' The checksum characters sit four and three bytes from the end of the frame. With
            ' Bytesread = 12, bytes 0 to 7 are summed and compared against bytes 8 and 9.
            ChecksumIndex = Bytesread - 4
            ChecksumIndex1 = Bytesread - 3
            ChecksumIndex2 = Bytesread - 4
            ResponseBytes = (Convert.ToUInt16(recBuff(ChecksumIndex2)) << 8) Or Convert.ToUInt16(recBuff(ChecksumIndex2 + 1))

            'Get CheckSum figures
            For ChecksumLoop = 0 To ChecksumIndex2 - 1

                ' A byte (at most 255) added to a sum kept at 255 or below never exceeds 510, so
                ' one subtraction of 256 keeps the running sum modulo 256. For example, 200 + 100
                ' = 300 becomes 44.
                ChecksumLow = ChecksumLow + Convert.ToUInt16(recBuff(ChecksumLoop))
                If ChecksumLow > 255 Then
                    ChecksumLow = ChecksumLow - 256
                End If
            Next
            Checksum = Convert.ToUInt16(ChecksumLow)
            ' Each nibble becomes the character code of its uppercase hex digit: a sum of 0xA3
            ' gives 'A' (65) as the first byte and '3' (51) as the second.
            CsumSecondByte = AscW(Hex(Checksum And 15))
            CsumFirstByte = AscW(Hex((Checksum And 240) >> 4))


            'Check if correct Talsaro device, if check sum bytes match checksum calculations,  set channel data found with correct address
            If CsumFirstByte = recBuff(ChecksumIndex) And CsumSecondByte = recBuff(ChecksumIndex1) Then
                Write_bits(38) = False ' This is used for DM's which is not used so don't do anything with the channels
                ' The address is read as an ASCII digit in the first byte: code 53 ('5') minus 48
                ' gives 5.
                Slim_Address = CInt(recBuff(0)) - 48

                If Hardware_Serial = True Then
                    If Language = "English" Then
                        MsgBox("Tonnage Monitor Found At Address: " & Slim_Address & vbCr & "Baud Rate: " & Serial.BaudRate)
                    ElseIf Language = "Espanol" Then
                        MsgBox("Dispositivo encontrado en esta direccion: " & Slim_Address & vbCr & "Baud Rate: " & Serial.BaudRate)
                    Else
                        MsgBox("Tonnage Monitor Found At Address: " & Slim_Address & vbCr & "Baud Rate: " & Serial.BaudRate)
                    End If
                    Child_Configure.Label13.Visible = False
                    If Child_Configure.ProgressBarSearch.Visible = True Then
                        Child_Configure.ProgressBarSearch.Visible = False
                    End If

                    ' Only the serial path sets the ini file and section here; the address write
                    ' below reuses them.
                    sIniFile = Data_Dir & "\TalsaRo_Hardware.ini"
                    sSection = "Hardware"
                    sKeyName = "Baud Rate"
                    sValue = Serial.BaudRate
                    WritePrivateProfileString(sSection, sKeyName, sValue, sIniFile)
                    ' Only 9600, 38400 and 115200 are matched. Any other rate is still written to
                    ' the ini file but leaves the radio buttons as they were.
                    Select Case sValue
                        Case 9600
                            Child_Configure.Radio38400.Checked = False
                            Child_Configure.Radio57600.Checked = False
                            Child_Configure.Radio115.Checked = False
                            Child_Configure.Radio230.Checked = False
                            Child_Configure.Radio460.Checked = False
                            Child_Configure.Radio9600.Checked = True
                        Case 38400
                            Child_Configure.Radio38400.Checked = True
                            Child_Configure.Radio57600.Checked = False
                            Child_Configure.Radio115.Checked = False
                            Child_Configure.Radio230.Checked = False
                            Child_Configure.Radio460.Checked = False
                            Child_Configure.Radio9600.Checked = False
                        Case 115200
                            Child_Configure.Radio38400.Checked = False
                            Child_Configure.Radio57600.Checked = False
                            Child_Configure.Radio115.Checked = True
                            Child_Configure.Radio230.Checked = False
                            Child_Configure.Radio460.Checked = False
                            Child_Configure.Radio9600.Checked = False
                    End Select
                Else
                    If Language = "English" Then
                        MsgBox("Tonnage Monitor Found At Address: " & Slim_Address)
                    ElseIf Language = "Espanol" Then
                        MsgBox("Dispositivo encontrado en esta direccion: " & Slim_Address)
                    Else
                        MsgBox("Tonnage Monitor Found At Address: " & Slim_Address)
                    End If
                End If
                sKeyName = "Address"
                sValue = CStr(Slim_Address)
                WritePrivateProfileString(sSection, sKeyName, sValue, sIniFile)
                Child_Configure.AddressOfSlimtxt.Text = Str(Slim_Address)
                Slim_Address_ini = Slim_Address
                ' On a checksum mismatch nothing is shown and DataReceived is left as it was.
                DataReceived = True
            End If
        Catch ex As Exception
            MsgBox("Get Find Device " & vbCr & ex.ToString)
            ComStartStop = False
        End Try


    End Sub
    ''' <summary>
    ''' Sets how many reply bytes to wait for, based on the request in bHexBytes, and stores that
    ''' count for both the serial and the TCP paths.
    ''' </summary>
    Public Sub CalculateRecieveBytes()
        ' A request whose second byte is 66 gets a fixed eight-byte reply.
        If bHexBytes(1) = 66 Then
            'DetermineType byte = 5 bytes, Lenght byte = 5 bytes, Checksumx2bytes = 2
            Serial.ReceivedBytesThreshold = 8
            TCPBytesExpected = 8
            ' We are set for a standard poll for a signatrure
        Else

            SerialBytes = 0
            ' bHexBytes(3) is the number of 10-byte blocks. Each block starts at offset 7 and adds
            ' its bytes 0 and 1 multiplied together, then multiplied by the big-endian word in its
            ' bytes 4 and 5.
            For SendLoop = 0 To bHexBytes(3) - 1
                ColumnByteOffset = (SendLoop * 10) + 7
                intbbyte1 = bHexBytes(ColumnByteOffset)
                intbbyte2 = bHexBytes(ColumnByteOffset + 1)
                SerialBytesThisRead = intbbyte1 * intbbyte2
                HiByte = bHexBytes(ColumnByteOffset + 4)
                LoByte = bHexBytes(ColumnByteOffset + 5)
                MakeWord = HiByte
                MakeWord = MakeWord << 8
                MakeWord = MakeWord Or LoByte
                SerialBytesThisRead = SerialBytesThisRead * MakeWord
                SerialBytes = SerialBytes + SerialBytesThisRead

            Next SendLoop
            ' Adds a fixed 6 bytes plus 10 per block. Example: one block with bytes 2 and 1 and a
            ' word of 100 yields 200, and 200 + 6 + 10 = 216. With zero blocks the loop is skipped
            ' and the total is 6.
            SerialBytes = SerialBytes + (6 + (10 * bHexBytes(3)))
            Serial.ReceivedBytesThreshold = SerialBytes
            TCPBytesExpected = SerialBytes
        End If
    End Sub

    ''' <summary>
    ''' Decides whether the exit goes ahead, and only then releases the connections. Windows
    ''' shutdown and Task Manager skip all prompts, and an IP or monitor model change forces the
    ''' exit after a notice. Otherwise the exit is refused unless Software_Exit_Without_Pass is set
    ''' or the user is at level 3. On a station that is not a line panel and has hardware
    ''' configured, the user must also confirm.
    ''' </summary>
    Private Sub Main_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim SeriousClosing As Boolean = False
        Dim response As Object
        e.Cancel = False

        If e.CloseReason = CloseReason.WindowsShutDown Or e.CloseReason = CloseReason.TaskManagerClosing Then
            SeriousClosing = True
        Else
            If bIPAddr_Changed = True Then
                MsgBox("TCP/IP Configuration has changed." & vbCrLf & vbCrLf & "TalsaRo must now close for the changes" & vbCrLf & "to take effect. Please restart TalsaRo.", vbOKOnly, "Attention!")
                SeriousClosing = True
            ElseIf bMonModel_Changed = True Then
                MsgBox("Tonnage monitor type has changed." & vbCrLf & vbCrLf & "TalsaRo must now close for the changes" & vbCrLf & "to take effect. Please restart TalsaRo.", vbOKOnly, "Attention!")
                SeriousClosing = True
            ElseIf Software_Exit_Without_Pass = False And User_Logged_Level <> 3 Then
                MsgBox("Master password is required to exit TalsaRo." & vbCrLf & vbCrLf & "Please log in with the master password before attempting to exit.", vbOKOnly, "Attention!")
                e.Cancel = True
            Else
                If bLinePanel = False Then
                    If Hardware_Enet = True Or Hardware_Serial = True Then
                        response = MsgBox("If you choose to close TalsaRo, certain" & vbCrLf & "functions, such as data logging and automatic" & vbCrLf & "HardHit Signature saving, will not function." & vbCrLf & vbCrLf & "Do you still wish to exit TalsaRo?", MsgBoxStyle.YesNo, "Warning!")

                        If response = vbNo Then 'user chose No
                            e.Cancel = True     'cancel the closure of the form.
                        End If
                    End If
                End If
                ' Only a close that the prompt did not cancel goes on to the teardown.
                If e.Cancel = False Then
                    SeriousClosing = True
                End If
            End If
        End If

        If SeriousClosing = True Then
            ' The status timer is stopped first so no later tick writes through connWrt once it is
            ' closed.
            tmrStatDB.Stop()

            ' *** Begin Database connections ***

            'shutdown connections
            If bLocalDBConnection = True Then
                If connWrt.State = ConnectionState.Open Then
                    connWrt.Close()
                End If
                MyRdr.Close()
                If connRdr.State = ConnectionState.Open Then
                    connRdr.Close()
                End If
            End If
            ' *** End Local Database Connection ***
            ' *** Begin OPC Connection ***
            If connect.State = ConnectionState.Open Then
                connect.Close()
                connect.Dispose()
            End If
            ' *** End OPC Connection ***
            ' *** Begin Moxa Ethernet Communications ***
            If DataControl.IsConnected(OPC_INI_Values(2), OPC_INI_Values(1)) Then
                DataControl.DisconnectAll()
                DataControl.Dispose()
            End If
            ' *** End Ethernet Communications ***
            ' *** Begin TCP/IP Connection Close ***
            If Not IsNothing(TCPserver) Then
                ' A listener that is bound but has no client sets bRestartNetwork before
                ' StopNetComms stops it.
                If TCPserver.Server.IsBound = True And IsNothing(myTcpClient) Then
                    bRestartNetwork = True
                End If
            End If

            StopNetComms()
            ' *** End TCP/IP Connection Close ***
            If Serial.IsOpen Then
                Serial.Close()
            End If

            ' Cancelling the token source is the last step, after the links above have been
            ' closed.
            cancellationTokenSource.Cancel()
        End If
    End Sub

    ''' <summary>
    ''' Closes and forgets the TCP client only when bTCPconnected is set, then stops the listener if
    ''' one exists. A second call does not touch the client, since the flag has been cleared.
    ''' </summary>
    Public Sub StopNetComms()
        If bTCPconnected = True Then
            myTcpClient.Close()
            myTcpClient = Nothing
            bTCPconnected = False
        End If
        If Not IsNothing(TCPserver) Then
            TCPserver.Stop()
        End If
    End Sub

    ''' <summary>
    ''' Probes the database by opening and closing a throwaway connection. bLocalDBConnection starts
    ''' True and turns False only if Open throws; the status timer and form closing both check it.
    ''' </summary>
    Private Sub CheckLocalDBConnection()
        Dim ConBuilder As SqlClient.SqlConnection
        ConBuilder = New SqlClient.SqlConnection(strSQLDataSourceConn)

        bLocalDBConnection = True
        Try
            ConBuilder.Open()
        Catch ex As Exception
            bLocalDBConnection = False
        End Try

        ConBuilder.Close()

    End Sub

    ''' <summary>
    ''' Runs a statement on the long-lived connWrt, which must already be open. Failures are shown
    ''' in a message box and not passed to the caller.
    ''' </summary>
    Public Sub ExecuteSQLCmdPersistentConn(ByVal queryString As String)
        Dim sqlCmd As SqlClient.SqlCommand

        sqlCmd = New SqlClient.SqlCommand(queryString, connWrt)
        Try
            sqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Reads this instance's Maximize flag and requested login level from Status and applies them.
    ''' </summary>
    Public Sub GetDBStatus()
        Dim DBValuesArray(1) As Integer
        ' This local connection hides the form-level connRdr, so the one closed at form closing is
        ' a different object. The reader, though, is stored in the form-level MyRdr.
        Dim connRdr As SqlClient.SqlConnection
        Dim cmdString As String
        Dim sqlCmd As SqlClient.SqlCommand

        connRdr = Nothing
        sqlCmd = Nothing
        DBValuesArray(0) = 0
        DBValuesArray(1) = 0
        Try
            connRdr = New SqlClient.SqlConnection(strSQLDataSourceConn)
            connRdr.Open()

            ' *** Begin Maximize/Login Status ect. ***
            cmdString = "SELECT Maximize, UserLogLevel FROM Status WHERE SlimAddress=" & Slim_Address
            sqlCmd = New SqlClient.SqlCommand(cmdString, connRdr)
            MyRdr = sqlCmd.ExecuteReader()

            ' If several rows match, the last one wins. If none match, both values stay 0, so
            ' maximize is off and a logged-in user is logged out.
            While MyRdr.Read()
                DBValuesArray(0) = MyRdr.GetInt32(0)
                DBValuesArray(1) = MyRdr.GetInt32(1)
            End While
            sqlCmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            connRdr.Close()
        End Try

        If DBValuesArray(0) = 0 Then
            bDBMaximize = False
        Else
            bDBMaximize = True
        End If
        If DBValuesArray(1) <> User_Logged_Level Then
            ' Levels 3, 2 and 1 log in as Master, Setup and Operator with their passwords; 0 logs out.
            Login_Logout_With_DB(If(DBValuesArray(1) = 0, "0", Password(3 - DBValuesArray(1))))
        End If

    End Sub

    ''' <summary>
    ''' Looks up the Slim address that the Status table assigns to this Instance_Number and stores
    ''' it in DBSlimAddress; if several rows match, the last one is kept.
    ''' </summary>
    Public Sub GetDBSlimAddress()
        Dim cmdString As String
        Dim connRdr As SqlClient.SqlConnection
        Dim sqlCmd As SqlClient.SqlCommand
        Dim MyRdr As SqlClient.SqlDataReader

        cmdString = "SELECT SlimAddress FROM Status WHERE Address=" & Instance_Number
        connRdr = New SqlClient.SqlConnection(strSQLDataSourceConn)
        sqlCmd = Nothing
        MyRdr = Nothing

        ' Exceptions from Open and ExecuteReader reach the caller. When
        ' there is no row, DBSlimAddress keeps its old value.
        connRdr.Open()
        Try
            sqlCmd = New SqlClient.SqlCommand(cmdString, connRdr)
            MyRdr = sqlCmd.ExecuteReader()
        Catch
            connRdr.Close()
            Throw
        End Try
        Try
            While MyRdr.Read()
                DBSlimAddress = MyRdr.GetInt32(0)
            End While
            sqlCmd.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        Finally
            ' Once the query has run, the reader is always closed before its connection.
            MyRdr.Close()
            connRdr.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Writes a new press name to the Status row for AddrNum and returns False only if the UPDATE
    ''' throws; an update matching no row still returns True. A Nothing name is stored as an empty
    ''' string.
    ''' </summary>
    Public Function DBNameValid(ByVal AddrNum As Integer, ByVal strNewPressName As String) As Boolean
        Dim cmdString As String
        Dim sqlCmd As SqlClient.SqlCommand

        Dim rc As Boolean

        rc = True

        ' The status timer, whose tick also writes PressName, is paused around this update. It is
        ' always restarted afterwards, even if it was stopped before the call.
        tmrStatDB.Stop()

        cmdString = "UPDATE Status SET PressName=@PressName" & " WHERE SlimAddress=" & AddrNum
        sqlCmd = New SqlClient.SqlCommand(cmdString, connWrt)
        sqlCmd.Parameters.AddWithValue("@PressName", If(strNewPressName, ""))
        Try
            sqlCmd.ExecuteNonQuery()
        Catch ex As Exception
            rc = False
        End Try

        tmrStatDB.Start()
        Return rc
    End Function


    ''' <summary>
    ''' Each tick publishes this instance's state into its Status row, then reads back maximize and
    ''' login-level requests through GetDBStatus.
    ''' </summary>
    Private Sub tmrStatDB_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrStatDB.Tick
        Dim AlarmDB As Integer
        Dim cmdString As String
        Dim OnlineDB As Integer
        Dim SetupDB As Integer

        If bLocalDBConnection = True Then 'make sure we have a database connection.
            OnlineDB = 1
            ' With Alarm_Mode on but Commerror set, AlarmDB keeps its default of 0, so the row
            ' shows no alarm.
            If Alarm_Mode = True Then
                If Commerror = False Then
                    AlarmDB = 1
                End If
            Else
                AlarmDB = 0
            End If
            If Monitor_Mode(8) = True Then
                SetupDB = 1
            Else
                SetupDB = 0
            End If

            'warning!!  Never change the SoftwareTitle global until Upfate_All_Channels is complete!!!!
            cmdString = "UPDATE Status SET PressName='" & Replace(Software_Press_Label, "'", "''") & "', Alarm=" & AlarmDB & ", Setup=" & SetupDB & ", Online=" & OnlineDB & ", ProcId=" & ps.Id & " WHERE SlimAddress=" & Slim_Address
            ExecuteSQLCmdPersistentConn(cmdString)

            GetDBStatus()   'read maximize and user log level status from database.
            If bDBMaximize = True Then
                If WindowState = FormWindowState.Maximized Then
                    SetForegroundWindow(Me.Handle)
                Else
                    WindowState = FormWindowState.Maximized
                End If

                Me.BringToFront()
                ' Clearing Maximize makes each request act once instead of on every tick.
                cmdString = "UPDATE status SET Maximize=0 WHERE SlimAddress=" & Slim_Address
                ExecuteSQLCommand(cmdString)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Whenever any MDI child is activated while Page_ID is 7 and bCaptureMode(1) is set,
    ''' Write_bits(8) is raised.
    ''' </summary>
    Private Sub exitTrackMode_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.MdiChildActivate
        If Page_ID = 7 Then
            If bCaptureMode(1) Then
                Write_bits(8) = True
            End If
        End If
    End Sub

    Private Sub tmrAutoSigDelay_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tmrAutoSigDelay.Tick
        ' Counts ticks, so elapsed time is this count times the timer's interval.
        AutoSigDelay = AutoSigDelay + 1
    End Sub

    Private Sub btnMinimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMinimize.Click
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the automatic logout once, because the timer disables itself. It then either logs out
    ''' and returns to the tonnage page, or on a line panel marks the Status row Idle.
    ''' </summary>
    Private Sub tmrLogout_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrLogout.Tick
        Dim sql As String
        sql = ""

        ' On page 10 the timer is left running and simply tries again on the next tick.
        If Page_ID = 10 Then
            Exit Sub
        End If
        tmrLogout.Enabled = False
        ' And works bitwise here, with Boolean True acting as -1. The exit therefore happens only
        ' for model 10 or 11 with bit value 512 set in Map(13, 4) and bPLC_Full_Comms off, and the
        ' timer stays disabled in that case.
        If (iMonModel = 11 Or iMonModel = 10) And Map(13, 4) And 512 And (bPLC_Full_Comms = False) Then
            Exit Sub
        End If
        If bLinePanel = False Then

            Logout()
            UpdateDBLoginStatus()
            Go_To_Tonnage_Page_After_Logout()
        Else
            sql = "UPDATE status SET Idle=1 WHERE SlimAddress=" + CStr(Slim_Address)
            ExecuteSQLCommand(sql)
        End If

    End Sub

    ''' <summary>
    ''' Rescales the screen once a drag ends, while Resize_Start_Width and Resize_Start_Height still
    ''' hold the size from before the drag. It then records the new client size as the start for the
    ''' next resize.
    ''' </summary>
    Private Sub Main_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd
        If bResizeBegan Then
            Resize_Screen_Now(False)
            Resize_Start_Width = CDec(Me.ClientSize.Width)
            Resize_Start_Height = CDec(Me.ClientSize.Height)

        End If
    End Sub

    Private Sub Main_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeBegin

        Resize_Start_Width = CDec(Me.Width)
        Resize_Start_Height = CDec(Me.Height)

        ' This dynamically corrects for the height of the toolbar and the status bar.
        Resize_Start_Width = CDec(Me.ClientSize.Width)
        ' Client size excludes borders and title bar, matching the size recorded in ResizeEnd.
        Resize_Start_Height = CDec(Me.ClientSize.Height)
        bResizeBegan = True

    End Sub


End Class
