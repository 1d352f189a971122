' Records each hard hit as a row in a MySQL table, and runs the periodic polling that talks to the
' monitoring hardware over a serial port or a TCP stream. Update_Hardhit_Database reads the alarm
' labels and job fields of the child forms, tries a remote server first and falls back to a local
' server, then closes the shared connection objects. SendTimer_Tick runs once per timer tick. It
' either requests and reads data, counting ticks without a reply to raise a communications error,
' or, while Write_bits(38) is set, steps through baud rates and passes replies to GetFindSlimData.
' The two button helpers switch controls on the tonnage form. The tick counters CntsToReceive and
' TryCounts and the flags GettingSigs and DataGot are form fields that carry state from one tick
' to the next.
Imports System.Security.Permissions
Imports System.Security.AccessControl
Imports Microsoft.Win32
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.IO
Imports System.IO.Ports
Imports System.Threading
Imports System.Data.SqlServerCe
Imports System.Net.Mail
Imports System.Net.Sockets

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    '****************************************************************************************************
    'Global Variables for this module
    'Channel_Alarm_Text - Array to hold the Alarms for each channel while generating a hard hit database
    'Database_Job - Contains the Job Number/Job Name to write to a datbase row
    'Child_Tonnage - The Tonnage Form
    'Child_Configure - The Configure Form
    'myTcpStream - The Network Stream Variable used for Network Communication
    'bNetworkConnected - Status Variable For The Network Connection
    'serial_comm_error_delay
    'Tonnage_Peak - Array Holds The Peak Data
    'WriteLoop - Variable To Write The Default Values To The Hardware
    '****************************************************************************************************

    '****************************************************************************************************
    'Variables to store the TCP/IP status and the serial comm status
    '****************************************************************************************************

    '****************************************************************************************************
    'Subroutine to write the current hits to the database
    '****************************************************************************************************
    Sub Update_Hardhit_Database()
        ' Builds one insert for the hard-hit table with ten corner slots whatever the channel
        ' count, and fills its parameters from form state. It writes to the remote server if that
        ' server answers a ping, and otherwise to the local server, emptying the local table once
        ' it grows past 2000 rows. Errors raised while connecting or executing are logged by the
        ' inner handler rather than rethrown, so the cleanup at the end of the method still runs
        ' after them.
        Dim i As Integer
        ' p holds the trimmed alarm text for slots 0 to 9; ReDim p(9) gives ten entries that line
        ' up with the ten Corner_n_Alarm parameters.
        Dim p() As String

        Try
            ReDim p(9)

            '****************************************************************************************************
            'Load The Alarms For Each Corner Into An Array
            '****************************************************************************************************
            If iNum_Channels < 5 Then

                ' With fewer than five channels, the total label and the four corner labels fill
                ' slots 0 to 4, with the total first. With five or more, the ten per-channel
                ' labels fill slots 0 to 9 in channel order.
                Channel_Alarm_Text(0) = Child_Tonnage.lblTotal_Status.Text
                Channel_Alarm_Text(1) = Child_Tonnage.lblLR_Status.Text
                Channel_Alarm_Text(2) = Child_Tonnage.lblRR_Status.Text
                Channel_Alarm_Text(3) = Child_Tonnage.lblLF_Status.Text
                Channel_Alarm_Text(4) = Child_Tonnage.lblRF_Status.Text

            Else

                Channel_Alarm_Text(0) = Child_Tonnage.lblCH0_Status.Text
                Channel_Alarm_Text(1) = Child_Tonnage.lblCH1_Status.Text
                Channel_Alarm_Text(2) = Child_Tonnage.lblCH2_Status.Text
                Channel_Alarm_Text(3) = Child_Tonnage.lblCH3_Status.Text
                Channel_Alarm_Text(4) = Child_Tonnage.lblCH4_Status.Text
                Channel_Alarm_Text(5) = Child_Tonnage.lblCH5_Status.Text
                Channel_Alarm_Text(6) = Child_Tonnage.lblCH6_Status.Text
                Channel_Alarm_Text(7) = Child_Tonnage.lblCH7_Status.Text
                Channel_Alarm_Text(8) = Child_Tonnage.lblCH8_Status.Text
                Channel_Alarm_Text(9) = Child_Tonnage.lblCH9_Status.Text

            End If

            '****************************************************************************************************
            'Determine The Job Information
            '****************************************************************************************************
            If Job_Settings(0) = "Name" Then

                ' Job_Settings(0) picks which text box identifies the job: "Name" stores the job
                ' name, and any other value stores the job number.
                Database_Job = txtJobName.Text

            Else

                Database_Job = txtJobNumber.Text

            End If

            '****************************************************************************************************
            'Set Up The Timestamp Used For The File Name 
            '****************************************************************************************************
            HardHit_Timestamp = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
            ' Two renderings of the current time. The first, with colons, goes into the Timestamp
            ' column. The second uses hyphens in the time so it can be part of a file name, and
            ' becomes Signature_Name in the form yyyy-MM-dd HH-mm-ss.swsx.
            HardHit_Timestamp_FileFormat = DateTime.Now.ToString("yyyy-MM-dd HH-mm-ss")

            For i = 0 To 9

                If Channel_Alarm_Text(i).Length > 0 Then

                    ' Each non-empty status text has its last six characters removed before it is
                    ' stored. An empty label becomes Nothing, which the & "" below turns into an
                    ' empty string.
                    p(i) = Channel_Alarm_Text(i).Remove(Channel_Alarm_Text(i).Length - 6, 6)

                Else

                    p(i) = Nothing

                End If

            Next

            '****************************************************************************************************
            'Build and Execute the SQL Query - Insert the Job Information - Attempt to connect to remote network database
            'Attemp to connect to a local database.
            '****************************************************************************************************
            cmd.CommandText = "INSERT INTO hardhit " &
                    "(Press_Name, Corner_0_Name, Corner_1_Name, Corner_2_Name, Corner_3_Name, Corner_4_Name, Corner_5_Name, Corner_6_Name, Corner_7_Name, Corner_8_Name, Corner_9_Name, " &
                    "Corner_0_Alarm, Corner_1_Alarm, Corner_2_Alarm, Corner_3_Alarm, Corner_4_Alarm, Corner_5_Alarm, Corner_6_Alarm, Corner_7_Alarm, Corner_8_Alarm, Corner_9_Alarm, " &
                    "Corner_0_Tonnage, Corner_1_Tonnage, Corner_2_Tonnage, Corner_3_Tonnage, Corner_4_Tonnage, Corner_5_Tonnage, Corner_6_Tonnage, Corner_7_Tonnage, Corner_8_Tonnage, Corner_9_Tonnage, " &
                    "Timestamp, Signature_Name, Username, Job, Corners) VALUES (@Press_Name, " &
                    "@Corner_0_Name, @Corner_1_Name, @Corner_2_Name, @Corner_3_Name, @Corner_4_Name, @Corner_5_Name, @Corner_6_Name, @Corner_7_Name, @Corner_8_Name, @Corner_9_Name, " &
                    "@Corner_0_Alarm, @Corner_1_Alarm, @Corner_2_Alarm, @Corner_3_Alarm, @Corner_4_Alarm, @Corner_5_Alarm, @Corner_6_Alarm, @Corner_7_Alarm, @Corner_8_Alarm, @Corner_9_Alarm, " &
                    "@Corner_0_Tonnage, @Corner_1_Tonnage, @Corner_2_Tonnage, @Corner_3_Tonnage, @Corner_4_Tonnage, @Corner_5_Tonnage, @Corner_6_Tonnage, @Corner_7_Tonnage, @Corner_8_Tonnage, @Corner_9_Tonnage, " &
                    "@Timestamp, @Signature_Name, @Username, @Job, @Corners)"

            ' cmd is not local to this method, so parameters from the previous call are cleared
            ' before the same names are added again; without this the collection would hold
            ' duplicates.
            cmd.Parameters.Clear()
            ' Appending "" turns a Nothing value into an empty string, so each of these parameters
            ' carries a string.
            cmd.Parameters.AddWithValue("@Press_Name", Software_Press_Name & "")
            ' Adds name, alarm and peak for each of the ten slots, so the names run from
            ' @Corner_0_Name to @Corner_9_Tonnage and match the column list in the insert text.
            ' @Corners then stores iNum_Channels as text next to the ten slots.
            For i = 0 To 9
                cmd.Parameters.AddWithValue("@Corner_" & i & "_Name", Software_Corner_Name(i) & "")
                cmd.Parameters.AddWithValue("@Corner_" & i & "_Alarm", p(i) & "")
                ' Each peak is passed as the text produced by ToString rather than as a number.
                cmd.Parameters.AddWithValue("@Corner_" & i & "_Tonnage", Tonnage_Peak(i).ToString)
            Next
            cmd.Parameters.AddWithValue("@Timestamp", HardHit_Timestamp & "")
            cmd.Parameters.AddWithValue("@Signature_Name", HardHit_Timestamp_FileFormat & ".swsx")
            cmd.Parameters.AddWithValue("@Username", User_ID & "")
            cmd.Parameters.AddWithValue("@Job", Database_Job & "")
            cmd.Parameters.AddWithValue("@Corners", CStr(iNum_Channels))

            Try

                ' A connection's ConnectionString cannot be changed while it is open, so an
                ' already open connection is closed before a branch below assigns a new string.
                If connect.State = ConnectionState.Open Then

                    connect.Close()
                    connect.Dispose()

                End If

                ' How the target is chosen: if the network is up and the host in
                ' Software_Network_Connections(1) answers a ping within 200 ms, the row goes to
                ' the remote database. If the ping fails, the local database is used unless
                ' bBypass_Local_Hard_Hit is set, in which case nothing is written. With no network
                ' at all, the local database is used without checking the bypass flag.
                If My.Computer.Network.IsAvailable = True Then

                    If My.Computer.Network.Ping(Software_Network_Connections(1), 200) Then

                        '****************************************************************************************************
                        'Open Connection To The Remote Database
                        '****************************************************************************************************
                        connect.ConnectionString = "Database=alnolor;Data Source=" & Software_Network_Connections(1) & ";User Id=" & Software_Network_Connections(2) & ";Password=" & Software_Network_Connections(3)

                        ' bNetwork_Connection_Valid records the chosen target: True for the remote
                        ' write, and False in the two local paths.
                        bNetwork_Connection_Valid = True

                        cmd.Connection = connect

                        connect.Open()
                        cmd.ExecuteScalar()

                        Write_Monitor_Window("Hard Hit Stored In Remote Database")

                    ElseIf Not bBypass_Local_Hard_Hit Then

                        '****************************************************************************************************
                        'Open Connection To The Local Database
                        '****************************************************************************************************
                        connect.ConnectionString = "Database=alnolor;Data Source=localhost;User Id=root;Password=your_password"

                        bNetwork_Connection_Valid = False

                        ' Before the local insert the rows are counted. A count above 2000 deletes
                        ' every row first, so the insert that follows survives. For example, at
                        ' 2001 rows the table is emptied and the insert leaves one row; at exactly
                        ' 2000 nothing is deleted and the table grows to 2001.
                        numrows_command.CommandText = "select count(*) from `hardhit`"
                        numrows_command.Connection = connect

                        cmd.Connection = connect

                        connect.Open()

                        iLocal_Rows = numrows_command.ExecuteScalar

                        If iLocal_Rows > 2000 Then

                            delete_command.CommandText = "DELETE FROM `hardhit`"
                            delete_command.Connection = connect
                            delete_command.ExecuteScalar()

                        End If

                        cmd.ExecuteScalar()

                        Write_Monitor_Window("Remote Database Unavailable, Hard Hit Stored In Local Database")

                    Else

                        Write_Monitor_Window("Local and Remote Databases Are Unavailable.  No Hard Hit Was Saved.")

                    End If

                    '****************************************************************************************************
                    'Open Connection To The Local Database
                    '****************************************************************************************************
                Else

                    ' Same local write as the branch above, reached when the network reports
                    ' unavailable; bBypass_Local_Hard_Hit is not consulted on this path.
                    connect.ConnectionString = "Database=alnolor;Data Source=localhost;User Id=root;Password=your_password"

                    bNetwork_Connection_Valid = False

                    numrows_command.CommandText = "select count(*) from `hardhit`"
                    numrows_command.Connection = connect

                    cmd.Connection = connect

                    connect.Open()

                    iLocal_Rows = numrows_command.ExecuteScalar

                    If iLocal_Rows > 2000 Then

                        delete_command.CommandText = "DELETE FROM `hardhit`"
                        delete_command.Connection = connect
                        delete_command.ExecuteScalar()

                    End If

                    cmd.ExecuteScalar()

                    Write_Monitor_Window("Network Is Unavalable, Hard Hit Stored In Local Database")

                End If

            Catch ex As Exception

                ' Catches Exception, so any failure in the ping, connecting, counting, deleting or
                ' inserting lands here, MySQL errors included. The full exception text, with stack
                ' trace, goes to both the monitor window and the log.
                Write_Monitor_Window(ex.ToString)
                Write_Log(ex.ToString)

            End Try

        Catch ex As MySql.Data.MySqlClient.MySqlException

            '****************************************************************************************************
            'Handle and Mysql Generated Errors
            '****************************************************************************************************
            Write_Monitor_Window("Error Writing To Database: " & ex.Message)
            ' Only MySQL exceptions raised outside the inner Try reach this handler. Other
            ' exception types from the label and parameter setup above are not caught in this
            ' method.
            Write_Log("Error Writing To Database: " & ex.Message)

        End Try


        '****************************************************************************************************
        'Close And Dispose Both Connections
        '****************************************************************************************************
        cmd.Connection.Close()
        cmd.Connection.Dispose()
        cmd.Dispose()

        ' connect is closed and disposed here as well; on paths that assigned cmd.Connection it is
        ' the same object. Clearing ConnectionString leaves the selection above to set it again on
        ' the next call.
        connect.Close()
        connect.Dispose()

        '****************************************************************************************************
        'Clear Database Connection Variables
        '****************************************************************************************************
        connect.ConnectionString = Nothing

        '****************************************************************************************************
        'End of Subroutine
        '****************************************************************************************************
    End Sub


    ''' <summary>
    ''' The Setup button follows bSetup directly. The Learn button follows bLearn only while
    ''' chkEnableAutoset on the configure form is checked, and is forced off otherwise, so a caller
    ''' cannot enable Learn while autoset is off.
    ''' </summary>
    Public Sub Main_Setup_Learn(ByVal bSetup As Boolean, ByVal bLearn As Boolean)

        '****************************************************************************************************
        'Purpose:  To enable or disable the setup and learn buttons
        '****************************************************************************************************
        Child_Tonnage.btnSetup.Enabled = bSetup

        If Child_Configure.chkEnableAutoset.Checked Then

            Child_Tonnage.btnLearn.Enabled = bLearn

        Else

            Child_Tonnage.btnLearn.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Passes bReset straight to the Enabled state of the tonnage form's Reset button.
    ''' </summary>
    Public Sub Main_Reset_Enable(ByVal bReset As Boolean)

        '****************************************************************************************************
        'Purpose:  To enable or disable the reset button
        '****************************************************************************************************
        Child_Tonnage.btnReset.Enabled = bReset

    End Sub

    ''' <summary>
    ''' Runs one step of communication per tick, and only while ComStartStop is set and either the
    ''' serial port is open or bTCPconnected is set. In normal mode it calls SendSerial when
    ''' DataReceived is set, reads a reply when one is waiting, and counts ticks without a reply.
    ''' While Write_bits(38) is set it runs the baud search instead. When communication is stopped
    ''' it applies a pending serial port change and clears the write bits.
    ''' </summary>
    Private Sub SendTimer_Tick(sender As System.Object, e As System.EventArgs) Handles SendTimer.Tick

        '****************************************************************************************************
        'This is where everything comes together.  If the port is open or the TCP is connected, 
        'start communicating
        '****************************************************************************************************
        If ComStartStop = True And (Serial.IsOpen Or bTCPconnected) Then

            '****************************************************************************************************
            'If you are not looking for slim then send the date and get the data
            '****************************************************************************************************
            If Write_bits(38) = False Then

                ' A nonzero CntsToReceive means at least one tick has passed since the last read,
                ' so the transmit image is lit. Zero, which is set right after a read, lights the
                ' receive image.
                If CntsToReceive <> 0 Then

                    imgTransmit.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_on.gif"
                    imgReceive.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_off.gif"

                Else

                    imgTransmit.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_off.gif"
                    imgReceive.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_on.gif"

                End If

                ' ComErrorCnts is how many ticks without data are allowed before a communications
                ' error: 65 while FillMap is set, 150 while GettingSigs is set, and 20 otherwise.
                ' FillMap wins if both flags are set. For example, with neither flag set, the
                ' twentieth tick in a row without a read triggers the timeout branch below.
                If FillMap Then

                    ComErrorCnts = 65

                ElseIf GettingSigs Then

                    ComErrorCnts = 150

                Else

                    ComErrorCnts = 20

                End If

                ' When DataReceived is set, SendSerial starts the next exchange, and DataGot and
                ' TCPBytesRead are reset before this tick's read check.
                If DataReceived Then

                    If ComStartStop Then

                        SendSerial()

                    End If

                    DataGot = False
                    TCPBytesRead = 0

                End If

                ' Incremented on every normal tick and reset to 0 whenever a reply is read, so it
                ' counts consecutive ticks without data.
                CntsToReceive = CntsToReceive + 1

                If Serial.IsOpen Then

                    ' A serial reply is handled once the input buffer holds at least
                    ' ReceivedBytesThreshold bytes. GetTheData2 handles it in normal mode.
                    ' GetSigData handles it while GettingSigs is set, and the flag is then cleared
                    ' so the next reply goes back to GetTheData2.
                    If Serial.BytesToRead >= Serial.ReceivedBytesThreshold Then

                        If ComStartStop Then

                            If Not GettingSigs Then

                                GetTheData2()

                            Else

                                GetSigData()
                                GettingSigs = False
                            End If

                        End If

                        DataGot = True
                        CntsToReceive = 0

                    End If

                Else

                    ' Without an open serial port, the TCP stream is polled the same way. An
                    ' exception here is shown in a message box, and the tick carries on to the
                    ' timeout check.
                    Try

                        If myTcpStream.DataAvailable = True Then

                            If ComStartStop Then

                                If Not GettingSigs Then

                                    GetTheData2()

                                Else

                                    GetSigData()
                                    GettingSigs = False

                                End If

                            End If

                            DataGot = True
                            CntsToReceive = 0

                        End If

                    Catch ex As Exception

                        MsgBox(ex.ToString)

                    End Try

                End If

                If CntsToReceive >= ComErrorCnts Then

                    ' serial_comm_error_delay counts timeouts and is capped at 4. The message
                    ' block runs only when the counter equals 3, so the third timeout reports the
                    ' error and enables tmrAlarm. After that the counter stays at 4 in this method
                    ' and the message is not repeated. For example, timeouts one and two log
                    ' nothing, the third logs, and the fourth and later log nothing.
                    serial_comm_error_delay = serial_comm_error_delay + 1
                    If serial_comm_error_delay > 4 Then
                        serial_comm_error_delay = 4
                    End If

                    If serial_comm_error_delay = 3 Then
                        ' The wording depends on DataGot and the port. With DataGot False and the
                        ' serial port open, the message gives the threshold and the bytes actually
                        ' buffered. With the port closed, it asks to check the interface and, on
                        ' Ethernet hardware, stops network comms. With DataGot True, it reports
                        ' that data could not be got. Any Language other than "Espanol" gets the
                        ' English text.
                        If DataGot = False Then
                            If Serial.IsOpen Then
                                If Language = "English" Then
                                    Write_Monitor_Window("Communications Error - Bytes To Read: " & Serial.ReceivedBytesThreshold & "    Bytes In Buffer: " & Serial.BytesToRead)
                                    Write_Log("Communications Error - Bytes To Read: " & Serial.ReceivedBytesThreshold & "    Bytes In Buffer: " & Serial.BytesToRead)
                                ElseIf Language = "Espanol" Then
                                    Write_Monitor_Window("Error de comunicacion - Bytes por leer: " & Serial.ReceivedBytesThreshold & "    Bytes en buffer: " & Serial.BytesToRead)
                                    Write_Log("Error de comunicacion - Bytes por leer: " & Serial.ReceivedBytesThreshold & "    Bytes en buffer: " & Serial.BytesToRead)
                                Else
                                    Write_Monitor_Window("Communications Error - Bytes To Read: " & Serial.ReceivedBytesThreshold & "    Bytes In Buffer: " & Serial.BytesToRead)
                                    Write_Log("Communications Error - Bytes To Read: " & Serial.ReceivedBytesThreshold & "    Bytes In Buffer: " & Serial.BytesToRead)
                                End If
                            Else
                                If Language = "English" Then
                                    Write_Monitor_Window("Communications Error - Check Interface")
                                    Write_Log("Communications Error - Check Interface")
                                ElseIf Language = "Espanol" Then
                                    Write_Monitor_Window("Error de comunicacion - Comprobar interfaz")
                                    Write_Log("Error de comunicacion - Comprobar interfaz")
                                Else
                                    Write_Monitor_Window("Communications Error - Check Interface")
                                    Write_Log("Communications Error - Check Interface")
                                End If
                                If Hardware_Enet Then
                                    StopNetComms()
                                    bNetworkConnected = False
                                End If
                            End If
                        Else
                            If Language = "English" Then
                                Write_Monitor_Window("Communications Error - Cannot get data")
                                Write_Log("Communications Error - Cannot get data")

                            ElseIf Language = "Espanol" Then
                                Write_Monitor_Window("Error de comunicacion - No puedo obtener datos")
                                Write_Log("Error de comunicacion - No puedo obtener datos")

                            Else
                                Write_Monitor_Window("Communications Error - Cannot get data")
                                Write_Log("Communications Error - Cannot get data")

                            End If
                        End If
                        tmrAlarm.Enabled = True
                    End If

                    ' Whatever the counter, every timeout sets Alarm_Mode and Commerror, restarts
                    ' the tick count and retries through SendSerial, so polling resumes without
                    ' waiting for DataReceived.
                    Alarm_Mode = True
                    CntsToReceive = 0
                    Commerror = True

                    ' On Ethernet hardware with TCP connected, Slim_Address is set to 255 before
                    ' the retry.
                    If Hardware_Enet = True And bTCPconnected = True Then
                        Slim_Address = 255
                    End If

                    If ComStartStop Then

                        SendSerial()

                    End If

                    DataGot = False

                End If

                '****************************************************************************************************
                'If you are looking for a serial slim, find slim register writes have already been set 
                'to the correct values when initilized
                '
                'If you don't find it after 10 tries on each baud, increment to the next baud
                '****************************************************************************************************
            Else

                ' Baud search over serial, where TryCounts counts ticks within the current
                ' attempt. On tick 0 the port is closed, reopened at the rate chosen by FindTry,
                ' and SendSerial is called. On later ticks, a buffer of exactly six bytes goes to
                ' GetFindSlimData. When TryCounts reaches 12 it returns to 0 and FindTry advances,
                ' and the reopen runs in that same tick.
                If Hardware_Serial Then

                    If TryCounts <> 0 Then

                        If Serial.BytesToRead = 6 Then

                            GetFindSlimData()

                        End If

                    End If

                    If TryCounts >= 12 Then

                        TryCounts = 0
                        FindTry = FindTry + 1

                    End If

                    If TryCounts = 0 Then

                        Serial.DiscardInBuffer()
                        If Serial.IsOpen Then

                            Serial.Close()

                        End If

                        Try

                            With Serial
                                .PortName = ComPort

                                ' Each rate is tried for two attempts, 24 ticks in all. For
                                ' example, FindTry 3 opens at 57600 and FindTry 4 at 115200.
                                ' FindTry 10 assigns no rate, so the port reopens at the rate
                                ' still set (460800 after a full pass) and the search bit is
                                ' cleared.
                                Select Case FindTry
                                    Case 0, 1
                                        .BaudRate = 38400
                                    Case 2, 3
                                        .BaudRate = 57600
                                    Case 4, 5
                                        .BaudRate = 115200
                                    Case 6, 7
                                        .BaudRate = 230400
                                    Case 8, 9
                                        .BaudRate = 460800
                                    Case 10
                                        MsgBox("Slim Not Found")
                                        Write_bits(38) = False
                                        Child_Configure.Label13.Visible = False

                                End Select

                                .Parity = Parity.None
                                .DataBits = 8
                                .StopBits = StopBits.One
                                .Open()
                                Serial.DiscardOutBuffer()
                                SendSerial()

                                ' Label13 stays visible only while the search bit is set, so it is
                                ' hidden after FindTry 10. Its text shows the rate just opened.
                                Child_Configure.Label13.Visible = Write_bits(38)

                                If Language = "English" Then
                                    Child_Configure.Label13.Text = "Checking For Slim At Baud Rate:" & Serial.BaudRate
                                ElseIf Language = "Espanol" Then
                                    Child_Configure.Label13.Text = "Verificando el SLIM en Baud rate:" & Serial.BaudRate
                                Else
                                    Child_Configure.Label13.Text = "Checking For Slim At Baud Rate:" & Serial.BaudRate
                                End If

                            End With

                        Catch ex As Exception

                            ' An exception while reopening, such as a port that fails to open,
                            ' ends the search by clearing Write_bits(38).
                            MsgBox(ex.ToString)
                            Write_bits(38) = False

                        End Try

                    End If

                    If CntsToReceive <> 0 Then

                        imgTransmit.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_on.gif"
                        imgReceive.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_off.gif"

                    Else

                        imgTransmit.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_off.gif"
                        imgReceive.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_on.gif"

                    End If

                Else

                    ' The same counting runs over TCP, where no baud rate applies: any available
                    ' stream data goes to GetFindSlimData. The Select acts only at FindTry 10,
                    ' where it ends the search. SendSerial is called at the start of each 12-tick
                    ' attempt, including the one at FindTry 10.
                    If Not TryCounts = 0 Then

                        If myTcpStream.DataAvailable = True Then

                            GetFindSlimData()

                        End If

                    End If

                    If TryCounts >= 12 Then

                        TryCounts = 0
                        FindTry = FindTry + 1

                    End If

                    If TryCounts = 0 Then

                        Try

                            Select Case FindTry
                                Case 0, 1
                                Case 2, 3
                                Case 4, 5
                                Case 6, 7
                                Case 8, 9
                                Case 10

                                    MsgBox("Slim Not Found")
                                    Write_bits(38) = False

                            End Select

                            SendSerial()

                        Catch Ex As Exception

                            MsgBox(Ex.ToString)
                            Write_bits(38) = False

                        End Try

                    End If

                    If CntsToReceive <> 0 Then

                        imgTransmit.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_on.gif"
                        imgReceive.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_off.gif"

                    Else

                        imgTransmit.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_off.gif"
                        imgReceive.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_on.gif"

                    End If
                End If

                ' TryCounts advances on every search tick for both transports, after the checks
                ' above, so an attempt starts on the tick where it wraps back to 0.
                TryCounts = TryCounts + 1

            End If

        Else

            '****************************************************************************************************
            'The port is not open or TCP is not connected, be sure the write bits for setup found slim are false
            '****************************************************************************************************
            If bChangeSerial And Hardware_Serial Then

                ' With communication stopped, a pending port change is applied through
                ' ChangeSerialPort for serial hardware only, and bChangeSerial is cleared so the
                ' change runs once.
                ChangeSerialPort()
                bChangeSerial = False

            End If

            ' WriteLoop runs from 1 to Length and indexes WriteLoop - 1, covering elements 0 to
            ' Length - 1. This clears the search bit 38 along with every other write bit while the
            ' link is down, and bSend_Data is cleared after it.
            For WriteLoop = 1 To Write_bits.Length

                Write_bits(WriteLoop - 1) = False

            Next

            bSend_Data = False

        End If

    End Sub

End Class
