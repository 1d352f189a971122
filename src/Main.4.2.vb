' Handles the main form's resizing, picks the data folder at startup, opens device communications
' and turns device status words into alarm state. At startup a data folder is chosen from where
' the settings INI file is found. StartSerialComms then opens a serial port, or StartEthernetComms
' makes a TcpClient connect to the hardware address, and tmrNetWatch_Tick retries that connect
' while bNetworkConnected stays False. The TCP path shares myTcpClient, myTcpStream, the
' tcpClientConnected signal and the bTCPconnected and bNetworkConnected flags, and only the async
' connect callback sets those flags True. Mode_Update unpacks words in Map into the Monitor_Mode
' and Resolver_Status flag arrays and drives the alarm display, and the OPC routines subscribe to
' job and login tags that myOPCTags handles.
Imports SoftwareToolbox.GUI.Extender
Imports MySql.Data.MySqlClient
Imports System
Imports System.Threading
Imports System.Text
Imports System.Threading.Thread

Imports System.Net.NetworkInformation
Imports System.Net
Imports System.Net.Sockets
Imports System.Data.SqlClient




Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Network Parameters


    Private Sub Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' While bCheckForResize is False nothing runs, not even the Last_WindowState update, so
        ' the first resize after it turns True compares against whatever state was recorded
        ' before.
        If bCheckForResize = False Then
            Exit Sub
        End If

        ' A WindowState change (maximize, restore, minimize) takes this branch, while a border
        ' drag keeps the same state and goes to the Else branch. Only Normal to Maximized and back
        ' trigger a full Resize_Screen_Now(True), and minimizing changes nothing but
        ' Last_WindowState.
        If Me.WindowState <> Last_WindowState Then
            If Me.WindowState = FormWindowState.Maximized Then
                Me.TopMost = Software_Window_On_Top
                If Last_WindowState = FormWindowState.Normal Then
                    Call Resize_Screen_Now(True)
                End If
            ElseIf Me.WindowState = FormWindowState.Normal Then
                Me.TopMost = Software_Window_On_Top
                If Last_WindowState = FormWindowState.Maximized Then
                    Call Resize_Screen_Now(True)
                ElseIf Last_WindowState = FormWindowState.Minimized Then
                    ' Restoring from minimized in full-screen mode puts back the borderless style
                    ' (0 is FormBorderStyle.None) and maximizes again, so the window does not come
                    ' back as a bordered normal form.
                    If bFullScreen = True Then
                        Me.FormBorderStyle = 0
                        Me.WindowState = FormWindowState.Maximized
                    End If
                End If
            End If
            ' Recorded after the branches so the next event can tell which transition happened,
            ' e.g. Normal, then Maximized, then Normal gives two full redraws.
            Last_WindowState = Me.WindowState
        Else
            ' Same WindowState means a size change within Normal. When no drag is in progress the
            ' layout is redrawn without the full flag, and the client size is stored as the
            ' baseline for the next drag.
            If bResizeBegan = False Then
                Me.TopMost = Software_Window_On_Top
                Resize_Screen_Now(False)
                Resize_Start_Width = Me.ClientSize.Width
                Resize_Start_Height = Me.ClientSize.Height
            End If
        End If
    End Sub
#Region "#Init/Close"
    ''' <summary>
    ''' Chooses Data_Dir in this order: the common application-data folder if the INI is there, and
    ''' then its settings are loaded; otherwise the exe folder's INI and its Data_Dir entry;
    ''' otherwise the common folder, even though no INI was found in it. If the exe folder's INI has
    ''' no Data_Dir key, Data_Dir stays as the exe path and DataDir_Message is shown.
    ''' </summary>
    Public Sub SetUpDataDirectory()
        Dim SourceDir As String     'Used as source when coping the INI files from this location to the Data_Dir
        Dim DefaultDataDir As String

        'DefaultDataDir functions like the ProgramFilesDir in old school VB6
        'We will use this to test if the app was run as Administrator the first time.
        'The common application user profile is running as Admin, but the
        'app data directory ("\Users\...\AppData\Roaming") for the admin user will
        'not be the current user profile like we want.  See "CurrentDataDir below
        DefaultDataDir = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName
        SourceDir = My.Application.Info.DirectoryPath

        Data_Dir = SourceDir           'Assume data dir will be the exe path until proven wrong

        If IO.File.Exists(DefaultDataDir & "\Talsaro_Software.ini") Then  'This works if the app was run as Administrator the first time
            Data_Dir = DefaultDataDir
            Configure.ReadSoftwareINI()
        ElseIf IO.Directory.Exists(SourceDir) Then
            If IO.File.Exists(SourceDir & "\Talsaro_Software.ini") Then
                ' DataDirExistsInINI reads the INI from Data_Dir, which here still equals
                ' SourceDir, and overwrites Data_Dir when it finds the key.
                If DataDirExistsInINI() = False Then
                    DataDir_Message.Show()
                End If
            Else
                ' No INI beside the exe: Data_Dir points at the common folder anyway, and no
                ' settings are read here.
                Data_Dir = DefaultDataDir
            End If
        Else
            MsgBox(SourceDir & " not found!", 0, "SetUpDataDirectory()")
        End If
    End Sub
    ''' <summary>
    ''' Scans the INI at Data_Dir line by line, splitting on '=' and matching the key exactly, with
    ''' no trimming or case folding. Each Data_Dir line overwrites Data_Dir, so the last one wins,
    ''' and only the text up to a second '=' is kept. The reader is opened before the Try, so a
    ''' missing file raises to the caller, while a Data_Dir line with no '=' fails inside and is
    ''' shown in a message box.
    ''' </summary>
    Public Function DataDirExistsInINI() As Boolean
        Dim objReaderINI As New System.IO.StreamReader(Data_Dir & "\Talsaro_Software.ini")
        Dim line As String = ""
        Dim Arr As Object
        DataDirExistsInINI = False

        Try
            While Not objReaderINI.EndOfStream
                line = objReaderINI.ReadLine
                Arr = line.Split("="c)

                Select Case Arr(0)
                    Case "Data_Dir"
                        Data_Dir = Arr(1)
                        DataDirExistsInINI = True
                End Select
            End While
        Catch exc As Exception
            MsgBox(exc.Message, 0, "DataDirExistsInINI()")        ' Report any errors
        Finally
            ' Closing in Finally releases the file whether or not parsing failed.
            objReaderINI.Close()
        End Try
    End Function

#End Region

    ''' <summary>
    ''' Opens Serial on ComPort at BaudRate with 8 data bits, no parity and one stop bit, and stops
    ''' tmrNetWatch so the TCP retry loop is idle in serial mode. An open port is closed first
    ''' because PortName cannot be changed while the port is open.
    ''' </summary>
    Public Sub StartSerialComms()
        tmrNetWatch.Enabled = False
        If Serial.IsOpen = True Then
            Serial.Close()
        End If

        'Open default com port for monitoring software (5.15.15.0)
        Try
            With Serial
                .PortName = ComPort
                ' CInt throws on a non-numeric BaudRate, and the Catch below then logs it and
                ' leaves the port closed.
                .BaudRate = CInt(BaudRate)
                .Parity = IO.Ports.Parity.None
                .DataBits = 8
                .StopBits = IO.Ports.StopBits.One
                .Open()
            End With

        Catch ex As Exception
            ' Open failures such as a missing port, a port in use or bad settings are logged, not
            ' raised, and success is judged by IsOpen below.
            Write_Monitor_Window(ex.ToString)
            Write_Log(ex.ToString)
        End Try

        'thread comm code to run every cycle
        If Serial.IsOpen = True Then
            SendTimer.Enabled = True
            ComStartStop = True
            DataReceived = True

            ' Bytes that arrived before this point are dropped, so the first read starts on fresh
            ' data.
            Serial.DiscardInBuffer()

            If Language = "English" Then 'check language
                Write_Monitor_Window("Serial port open: " & Serial.PortName & " at " & CStr(Serial.BaudRate) & " baud")
                Write_Log("Serial port open: " & Serial.PortName & " at " & CStr(Serial.BaudRate) & " baud")

            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Puerto serial abierto: " & Serial.PortName & " a " & CStr(Serial.BaudRate) & " Baud")
                Write_Log("Puerto serial abierto: " & Serial.PortName & " a " & CStr(Serial.BaudRate) & " Baud")

            Else
                Write_Monitor_Window("Serial port open: " & Serial.PortName & " at " & CStr(Serial.BaudRate) & " baud")
                Write_Log("Serial port open: " & Serial.PortName & " at " & CStr(Serial.BaudRate) & " baud")
            End If
        Else

            If Language = "English" Then 'check language
                Write_Monitor_Window("Serial port not found or in use")
                Write_Log("Serial port not found or in use")

            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Puerto serial no encontrado o en uso")
                Write_Log("Puerto serial no encontrado o en uso")

            Else
                Write_Monitor_Window("Serial port not found or in use")
                Write_Log("Serial port not found or in use")
            End If
        End If

        ' SendTimer is enabled even when the port failed to open.
        SendTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Starts TCP mode: tmrNetWatch is enabled as the retry loop, then one connect attempt is made.
    ''' netServerStart returns True when the attempt started, not when it succeeded. bTCPconnected
    ''' is set only by DoAcceptTcpClientCallback, so a connect slower than the 2-second wait reports
    ''' "Searching" here.
    ''' </summary>
    Public Sub StartEthernetComms()

        tmrNetWatch.Enabled = True
        TCPBytesRead = 0

        ' GetIpV4 throws when the host has no IPv4 address, and nothing here catches it, so the
        ' error goes to the caller.
        localAddr = IPAddress.Parse(GetIpV4())
        If (Connected) Then
            If netServerStart() = False Then
                bTCPconnected = False
                bRestartNetwork = True
                bNetworkConnected = False
            End If
        Else
            ' Answering No closes the form. Answering Yes carries on with bTCPconnected False,
            ' leaving later attempts to tmrNetWatch while bNetworkConnected is False.
            Dim Ans As Object = MsgBox("No network interface was detected." & vbCrLf & "Connect to the network and try again." & vbCrLf & vbCrLf & "Do you still wish to run TalsaRo?", MsgBoxStyle.YesNo, "TalsaRo - Network Error")
            If Ans = vbNo Then
                Me.Close()
            End If
        End If

        'thread comm code to run every cycle
        If bTCPconnected = True Then
            SendTimer.Enabled = True
            ComStartStop = True
            DataReceived = True

            If Language = "English" Then 'check language
                Write_Monitor_Window("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                Write_Log("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)

            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                Write_Log("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)

            Else
                Write_Monitor_Window("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                Write_Log("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
            End If
        Else

            If Language = "English" Then 'check language
                Write_Monitor_Window("TCP not connected. Searching for host device...")
                Write_Log("TCP not connected. Searching for host device...")

            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("TCP not connected. Searching for host device...")
                Write_Log("TCP not connected. Searching for host device...")

            Else
                Write_Monitor_Window("TCP not connected. Searching for host device...")
                Write_Log("TCP not connected. Searching for host device...")
            End If
        End If

        SendTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' Each loop tests the low bit of a Map word by comparing half the value with its integer part,
    ''' stores the result and shifts right one place. Example: Map(0,5)=10 (binary 1010) gives 5 vs
    ''' 5, so Monitor_Mode(0)=False; 2.5 vs 2, so (1)=True; then (2)=False, (3)=True, and False for
    ''' all higher bits.
    ''' </summary>
    Public Sub Mode_Update()

        ' Any runtime error skips the failing statement and the routine carries on, so a bad index
        ' or control leaves that value unchanged instead of stopping the update.
        On Error Resume Next
        iDummy_Map = Map(0, 5)
        iMode_Loop = 0

        Do

            Ans_Dec = CDec(iDummy_Map / 2)
            Ans_Int = Int(iDummy_Map / 2)

            If Ans_Dec <> CDec(Ans_Int) Then
                Monitor_Mode(iMode_Loop) = True
                iDummy_Map = iDummy_Map >> 1
            Else
                Monitor_Mode(iMode_Loop) = False
                iDummy_Map = iDummy_Map >> 1
            End If

            iMode_Loop = iMode_Loop + 1

        Loop Until iMode_Loop > 15

        ' Map(8,5) is decoded the same way, but only its low 11 bits, into Resolver_Status(0) to
        ' (10).
        iDummy_Map = Map(8, 5)
        iMode_Loop = 0

        Do

            Ans_Dec = CDec(iDummy_Map / 2)
            Ans_Int = Int(iDummy_Map / 2)

            If Ans_Dec <> CDec(Ans_Int) Then
                Resolver_Status(iMode_Loop) = True
                iDummy_Map = iDummy_Map >> 1
            Else
                Resolver_Status(iMode_Loop) = False
                iDummy_Map = iDummy_Map >> 1
            End If

            iMode_Loop = iMode_Loop + 1

        Loop Until iMode_Loop > 10

        ' Rising-edge counter: iAutoSig_Counter goes up once when Map(4,5) reaches 285 or more,
        ' and only goes up again after the value drops below 285 and rearms bAutoSig_OneShot. E.g.
        ' readings 280, 290, 300, 284, 286 count two.
        If Map(4, 5) >= 285 Then
            If bAutoSig_OneShot = True Then
                iAutoSig_Counter = iAutoSig_Counter + 1
                bAutoSig_OneShot = False
            End If
        Else
            bAutoSig_OneShot = True
        End If

        ' Monitor_Mode 13 or 14 or Resolver_Status 8 puts the form into Alarm_Mode, and only
        ' Resolver_Status(8) also starts tmrAlarm. The display reset in the Else branch runs on
        ' the first clear pass after Alarm_Mode was True, because it sets Alarm_Mode False at its
        ' end.
        If Monitor_Mode(13) = True Or Monitor_Mode(14) = True Or _
            Resolver_Status(8) = True Then
            If Resolver_Status(8) = True Then
                tmrAlarm.Enabled = True
            End If
            Alarm_Mode = True
        Else
            bInitialRun = True
            If Alarm_Mode = True Then
                lblStatus.Text = StatBar_lbl_NoFaults
                lblStatus.BackColor = Color.LimeGreen
                lblStatus.ForeColor = Color.Black
                tmrAlarm.Enabled = False

                ' We need to reset the colors now
                If Overview.Enabled = True Then
                    ' The launch button goes back to yellow when Monitor_Mode(8) is set and to
                    ' green otherwise, and only while Overview is enabled.
                    If Monitor_Mode(8) = True Then
                        Overview.btnLaunch.BackColor = Color.Yellow
                    Else
                        Overview.btnLaunch.BackColor = Color.LimeGreen
                    End If

                    Overview.btnLaunch.ForeColor = Color.Black
                End If

                bInitialAlarmPass = True

                'If the screen is being displaying
                If iNum_Channels > 4 Then
                    ' Channel count picks the layout. More than 4 channels resets the ten numbered
                    ' channel panels, and otherwise the Total, LR, RR, LF and RF panels are reset.
                    ' Both layouts return to black panels, empty status text and lime readings.
                    With Child_Tonnage
                        .pnlCH0.BackColor = Color.Black
                        .pnlCH1.BackColor = Color.Black
                        .pnlCH2.BackColor = Color.Black
                        .pnlCH3.BackColor = Color.Black
                        .pnlCH4.BackColor = Color.Black
                        .pnlCH5.BackColor = Color.Black
                        .pnlCH6.BackColor = Color.Black
                        .pnlCH7.BackColor = Color.Black
                        .pnlCH8.BackColor = Color.Black
                        .pnlCH9.BackColor = Color.Black

                        .lblCH0_Status.Text = ""
                        .lblCH1_Status.Text = ""
                        .lblCH2_Status.Text = ""
                        .lblCH3_Status.Text = ""
                        .lblCH4_Status.Text = ""
                        .lblCH5_Status.Text = ""
                        .lblCH6_Status.Text = ""
                        .lblCH7_Status.Text = ""
                        .lblCH8_Status.Text = ""
                        .lblCH9_Status.Text = ""

                        .lblCH0_Tonnage.ForeColor = Color.Lime
                        .lblCH1_Tonnage.ForeColor = Color.Lime
                        .lblCH2_Tonnage.ForeColor = Color.Lime
                        .lblCH3_Tonnage.ForeColor = Color.Lime
                        .lblCH4_Tonnage.ForeColor = Color.Lime
                        .lblCH5_Tonnage.ForeColor = Color.Lime
                        .lblCH6_Tonnage.ForeColor = Color.Lime
                        .lblCH7_Tonnage.ForeColor = Color.Lime
                        .lblCH8_Tonnage.ForeColor = Color.Lime
                        .lblCH9_Tonnage.ForeColor = Color.Lime

                    End With
                Else    '4 channels or fewer
                    With Child_Tonnage

                        ' We need to reset the colors now
                        '*********************************
                        .pnlTotal.BackColor = Color.Black
                        .pnlLR.BackColor = Color.Black
                        .pnlRR.BackColor = Color.Black
                        .pnlLF.BackColor = Color.Black
                        .pnlRF.BackColor = Color.Black

                        .lblTotal_Status.Text = ""
                        .lblLR_Status.Text = ""
                        .lblRR_Status.Text = ""
                        .lblLF_Status.Text = ""
                        .lblRF_Status.Text = ""

                        .lblTotal_Tonnage.ForeColor = Color.Lime
                        .lblLR_Tonnage.ForeColor = Color.Lime
                        .lblRR_Tonnage.ForeColor = Color.Lime
                        .lblLF_Tonnage.ForeColor = Color.Lime
                        .lblRF_Tonnage.ForeColor = Color.Lime
                    End With
                End If
                Alarm_Mode = False
            End If
        End If

        ' Cleared at the end of every call, whichever branch ran.
        bStartup_Pass = False

    End Sub


    ''' <summary>
    ''' Resolves this machine's own host name and returns the first IPv4 entry in its address list,
    ''' skipping IPv6 entries. With no IPv4 address it throws instead of returning an empty string.
    ''' </summary>
    Public Function GetIpV4() As String
        Dim strHostName As String
        Dim iphe As IPHostEntry

        strHostName = System.Net.Dns.GetHostName()
        iphe = Dns.GetHostEntry(strHostName)
        Dim ipheRet As IPAddress
        Dim str As String = ""
        GetIpV4 = ""
        For Each ipheRet In iphe.AddressList
            If (ipheRet.AddressFamily = AddressFamily.InterNetwork) Then
                str = ipheRet.ToString
                GetIpV4 = str
                Exit For
            End If
        Next ' for each IPHostEntry - a list
        If (GetIpV4 = "") Then
            Throw New Exception("No 10. IP found!")
        End If
    End Function
    'check for physical connection
    Public Shared ReadOnly Property Connected() As Boolean
        Get
            Try
                Dim strHostName As String
                strHostName = System.Net.Dns.GetHostName
                Dim iphe As IPHostEntry = Dns.GetHostEntry(strHostName)
                Dim strRet As String = iphe.AddressList(0).ToString()
                Return strRet <> IPAddress.Parse("127.0.0.1").ToString
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property
    'start server 1.0.0.12
    Public Function netServerStart() As Boolean
        ' Replaces myTcpClient with a new client, starts an async connect to Hardware_Remote_IP on
        ' Hardware_TCP_Port, then blocks the caller up to 2000 ms on tcpClientConnected. True only
        ' means the connect started without an exception, while an unparsable IP string or a
        ' socket error gives False.
        Dim e As Exception

        If myTcpClient IsNot Nothing Then
            myTcpClient.Close()
        End If
        myTcpClient = Nothing
        Try
            myTcpClient = New TcpClient()
        Catch e
            Return False
        End Try

        Try
            ' Reset before BeginConnect so that a Set left over from an earlier connection cannot
            ' end the wait early.
            tcpClientConnected.Reset()

            Dim remIP As System.Net.IPAddress = IPAddress.Parse(Hardware_Remote_IP)
            myTcpClient.BeginConnect(remIP, Hardware_TCP_Port, AddressOf DoAcceptTcpClientCallback, myTcpClient)
            ' The wait ends early when the callback calls Set. On timeout the connect keeps
            ' running and may still complete later through the callback.
            tcpClientConnected.WaitOne(2000, False) 'Microsoft said that this is more efficient (2000 = 2 sec timeout)

        Catch SockEx As System.Net.Sockets.SocketException
            Return False
        Catch e
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Completion callback for BeginConnect, which may run off the UI thread. EndConnect throws if
    ''' the connect failed, and the method then leaves without Set or flag changes, so
    ''' netServerStart times out and tmrNetWatch keeps retrying.
    ''' </summary>
    Public Sub DoAcceptTcpClientCallback(ByVal ar As IAsyncResult)

        Try
            myTcpClient = CType(ar.AsyncState, TcpClient)

            myTcpClient.EndConnect(ar)
            ' NoDelay sends small writes at once instead of holding them to batch.
            myTcpClient.NoDelay = True
            ' Linger enabled with 0 seconds makes Close reset the connection at once and drop
            ' unsent data instead of a graceful shutdown.
            Dim lingerOption As LingerOption = New LingerOption(True, 0)   'Alarm Code 88 working#31
            myTcpClient.LingerState = lingerOption                        'Alarm Code 88 working#31

            myTcpStream = myTcpClient.GetStream

        Catch e As Exception
            Exit Sub
        End Try

        ' The signal and flags are set only after myTcpStream is assigned, so code that sees
        ' bTCPconnected True has a stream to use.
        tcpClientConnected.Set()

        bNetworkConnected = True
        bTCPconnected = True
    End Sub

    ''' <summary>
    ''' Retry loop for TCP mode that only works while bNetworkConnected is False. The timer is
    ''' stopped for the attempt, which can block up to 2 seconds. It is restarted at the end, or
    ''' early when GetIpV4 throws because no IPv4 address exists yet.
    ''' </summary>
    Private Sub tmrNetWatch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrNetWatch.Tick

        If bNetworkConnected = False Then
            tmrNetWatch.Stop()
            TCPBytesRead = 0

            Try
                localAddr = IPAddress.Parse(GetIpV4())
            Catch ex As Exception
                tmrNetWatch.Start()
                Exit Sub
            End Try
            ' Unlike StartEthernetComms, a missing interface here is silent and the next tick
            ' tries again.
            If (Connected) Then
                If (netServerStart() = False) Then
                    bTCPconnected = False
                    bRestartNetwork = True
                    bNetworkConnected = False
                End If
            End If

            'thread comm code to run every cycle
            If bTCPconnected = True Then
                SendTimer.Enabled = True
                ComStartStop = True
                DataReceived = True

                If Language = "English" Then 'check language
                    Write_Monitor_Window("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                    Write_Log("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)

                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                    Write_Log("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)

                Else
                    Write_Monitor_Window("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                    Write_Log("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                End If
            End If
            SendTimer.Enabled = True
            tmrNetWatch.Start()
        End If

    End Sub

    ''' <summary>
    ''' Sets TCP keep-alive through IOControl KeepAliveValues, whose input is three 32-bit
    ''' little-endian values: on/off, idle time and interval, both in milliseconds. A zero time or
    ''' interval turns keep-alive off, and any exception gives False.
    ''' </summary>
    Private Function SetKeepAlive(ByVal sock As Socket, ByVal [time] As System.UInt64, ByVal interval As System.UInt64) As Boolean
        Try
            'Array to hold input values.

            Dim input As Byte() = New Byte((3 * 4) - 1) {}
            Dim inArray As ULong() = New ULong(2) {}

            'Pack input into the input value array.
            If time = 0 Or interval = 0 Then
                inArray(0) = 0
            Else
                inArray(0) = 1
            End If
            inArray(1) = time
            inArray(2) = interval

            Dim i As Integer
            ' Each ULong is cut to its low 32 bits and written low byte first. E.g. time=5000
            ' (0x1388) fills bytes 4 to 7 with 0x88, 0x13, 0x00, 0x00.
            For i = 0 To inArray.Length() - 1
                input((i * 4) + 3) = CByte((inArray(i) >> 24) And &HFF)
                input((i * 4) + 2) = CByte((inArray(i) >> 16) And &HFF)
                input((i * 4) + 1) = CByte((inArray(i) >> 8) And &HFF)
                input((i * 4) + 0) = CByte((inArray(i) >> 0) And &HFF)
            Next i

            'Create bytestream to provide input and retrieve output values.
            Dim inValue As Byte() = BitConverter.GetBytes(0)
            'Set keep-alive settings
            sock.IOControl(IOControlCode.KeepAliveValues, input, inValue)
        Catch e As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Resolves the LOGONSERVER environment variable after dropping its first two characters, the
    ''' leading backslashes of its usual \\NAME form. A missing variable, a failed lookup or any
    ''' other exception gives False.
    ''' </summary>
    Private Function CheckNetworkInterface() As Boolean
        Try
            Dim strHostName As String
            Dim iphe As IPHostEntry
            strHostName = System.Environment.GetEnvironmentVariable("logonserver")
            iphe = Dns.GetHostEntry(strHostName.Remove(0, 2))
        Catch
            Return False
        End Try
        Return True
    End Function

#Region "OPC"
    ''' <summary>
    ''' Activates the OPC connection, registers myOPCTags as the callback and subscribes to the job
    ''' and login items named in OPC_INI_Values(3) and (4). The last string argument comes back to
    ''' the callback as its Tag, which is how myOPCTags tells the two subscriptions apart. Under On
    ''' Error Resume Next a failing call is skipped and the rest still run.
    ''' </summary>
    Public Sub OPC_Tags()
        On Error Resume Next
        DataControl.Activate(OPC_INI_Values(2), OPC_INI_Values(1))
        DataControl.SetSubscriptionCallback(AddressOf myOPCTags)

        'Read ID Tag 
        DataControl.Subscribe(OPC_INI_Values(2), OPC_INI_Values(1), OPC_INI_Values(3), 1000, 0, "OPC_Job_Tag")

        'Read Login Tag 
        DataControl.Subscribe(OPC_INI_Values(2), OPC_INI_Values(1), OPC_INI_Values(4), 1000, 0, "OPC_Login_Tag")

    End Sub

    ''' <summary>
    ''' Disconnects with the same OPC_INI_Values(2) and (1) pair that OPC_Tags activated with.
    ''' </summary>
    Public Sub OPC_Tags_Disable()
        'disconnect from the server, the Quit is called with Me.Close() is will happen automatically
        DataControl.Disconnect(OPC_INI_Values(2), OPC_INI_Values(1))
    End Sub

    ''' <summary>
    ''' The Configure labels hold the last-seen values, so the job INI is re-read only when the job
    ''' tag differs from lblOPC_JobValue. Any login value other than "4" is acted on, and 4 is then
    ''' written back, so the notification caused by that write is ignored. A call with no tags marks
    ''' the OPC status invalid.
    ''' </summary>
    Public Sub myOPCTags(ByVal Tags() As SoftwareToolbox.ITagVTQ, ByVal Tag As Object)
        'Called whenever a new event is recieved.
        Dim i As SoftwareToolbox.ITagVTQ
        If Not Tags Is Nothing AndAlso Tags.Length > 0 Then
            For Each i In Tags
                Select Case Tag.ToString
                    Case "OPC_Job_Tag"
                        OPC_Job = i.Value.ToString
                        If OPC_Job <> Child_Configure.lblOPC_JobValue.Text Then
                            Child_Configure.lblOPC_JobValue.Text = OPC_Job
                            Call ReadJobINI_OPC(OPC_Job)
                        End If
                    Case "OPC_Login_Tag"
                        OPC_Login = i.Value.ToString
                        If OPC_Login <> "4" Then
                            Call Login_Logout_With_OPC(OPC_Login)
                        End If

                        If OPC_Login <> Child_Configure.lblOPC_LoginValue.Text Then
                            Child_Configure.lblOPC_LoginValue.Text = OPC_Login
                        End If
                        ' Written on every login notification, including one that already holds 4.
                        DataControl.Write(OPC_INI_Values(2), OPC_INI_Values(1), OPC_INI_Values(4), 4)   'set login to 4 now so PLC knows its ready for the next request

                End Select
            Next
            If Language = "English" Then 'check language
                Child_Configure.lblOPCStatus.Text = "Valid Connection" 'I.e. Server's isAlive tag returned a value
            ElseIf Language = "Espanol" Then
                Child_Configure.lblOPCStatus.Text = "Conexion valida" 'I.e. Server's isAlive tag returned a value
            Else
                Child_Configure.lblOPCStatus.Text = "Valid Connection" 'I.e. Server's isAlive tag returned a value
            End If
            Child_Configure.lblOPCStatus.BackColor = Color.LimeGreen
        Else
            If Language = "English" Then 'check language
                Child_Configure.lblOPCStatus.Text = "Invalid Connection" 'I.e. Server's isAlive tag did NOT return a value
            ElseIf Language = "Espanol" Then
                Child_Configure.lblOPCStatus.Text = "Conexion no valida" 'I.e. Server's isAlive tag did NOT return a value
            Else
                Child_Configure.lblOPCStatus.Text = "Invalid Connection" 'I.e. Server's isAlive tag did NOT return a value
            End If
        End If
    End Sub
#End Region

End Class
