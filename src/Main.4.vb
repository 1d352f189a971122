' Handles the window's resize and full-screen behaviour, finds the data directory and its settings
' file, starts serial or TCP communication with the hardware, decodes the run-mode and resolver
' status words into flag arrays, and sets up OPC tag subscriptions. SetUpDataDirectory sets
' Data_Dir, which DataDirExistsInINI and ChooseTonnageMonitor use as the folder of the settings
' file, so it has to run before them. Serial and TCP start-up share SendTimer, ComStartStop and
' DataReceived. The TCP path connects asynchronously: DoAcceptTcpClientCallback sets bTCPconnected
' and bNetworkConnected, and tmrNetWatch keeps retrying while bNetworkConnected is False.
' Mode_Update turns map_* words into Monitor_Mode and Resolver_Status flags, which drive
' Alarm_Mode and the tonnage panel colours.
Imports System.Threading
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Xml.XPath
Imports System.Text
Imports System.Net
Imports System.Net.Sockets
Imports System.Net.NetworkInformation

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles two cases: a change of WindowState (maximize, restore, minimize), and a plain resize
    ''' where the state stays the same. Last_WindowState holds the state seen on the previous call,
    ''' so a transition is detected by comparing the two.
    ''' </summary>
    Private Sub Main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' While bCheckForResize is False, every Resize event is ignored, including state changes,
        ' so Last_WindowState is not updated either.
        If bCheckForResize = True Then

            If Me.WindowState <> Last_WindowState Then

                If Me.WindowState = System.Windows.Forms.FormWindowState.Maximized Then
                    Me.TopMost = Software_Window_On_Top

                    ' Only a Normal-to-Maximized change rescales the screen. Coming from Minimized
                    ' straight to Maximized only reapplies TopMost.
                    If Last_WindowState = FormWindowState.Normal Then
                        Resize_Screen_Now(True)
                    End If

                ElseIf Me.WindowState = FormWindowState.Normal Then

                    Me.TopMost = Software_Window_On_Top

                    If Last_WindowState = FormWindowState.Maximized Then
                        Resize_Screen_Now(True)

                    ElseIf Last_WindowState = FormWindowState.Minimized Then

                        ' On restore from Minimized in full-screen mode, the border is removed and
                        ' the window is maximized again. Without this, a full-screen window would
                        ' come back as a normal bordered window.
                        If bFullScreen = True Then
                            Me.FormBorderStyle = FormBorderStyle.None
                            Me.WindowState = FormWindowState.Maximized

                        End If

                    End If

                End If

                ' Recorded only after a state change, so the next call compares against the state
                ' that was just handled.
                Last_WindowState = Me.WindowState

            Else

                ' A same-state resize rescales at once only when bResizeBegan is False. The client
                ' size is then stored as the base for the next resize comparison.
                If bResizeBegan = False Then
                    Me.TopMost = Software_Window_On_Top
                    Resize_Screen_Now(False)
                    Resize_Start_Width = Me.ClientSize.Width
                    Resize_Start_Height = Me.ClientSize.Height

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Sets Data_Dir, and Data_Dir_Root, which bLinePanel can make different from Data_Dir. The
    ''' common folder is built as &lt;CommonApplicationData&gt;\&lt;assembly company
    ''' name&gt;\&lt;assembly product name&gt;.
    ''' </summary>
    Public Sub SetUpDataDirectory()
        'This sub routine will find the Talsaro_Data directory 
        'either in C:\ProgramData\TalsaRo\Talsaro_Data
        '   or Talsaro_Main_ProgramDir & "\Talsaro_Data"
        'depending on the status of bLinePanel

        Dim Talsaro_Main_ProgramDir As String
        Dim Talsaro_Data_WO_Instance As String

        Talsaro_Data_WO_Instance = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\" + My.Application.Info.CompanyName + "\" + My.Application.Info.ProductName
        Talsaro_Main_ProgramDir = My.Application.Info.DirectoryPath

        ' Each line-panel instance keeps its own subfolder, named by Instance_Number. For example,
        ' instance 2 gives <common folder>\2, or <program folder>\2 when the common folder does
        ' not exist. Data_Dir_Root stays the parent folder.
        If bLinePanel = True Then

            Data_Dir = Talsaro_Main_ProgramDir

            If System.IO.Directory.Exists(Talsaro_Data_WO_Instance) Then
                Data_Dir_Root = Talsaro_Data_WO_Instance
                Data_Dir = Talsaro_Data_WO_Instance + "\" + CStr(Instance_Number)

                If File.Exists(Data_Dir + "\" + "Talsaro_Software.ini") Then
                    ' The settings file is read only when the instance subfolder already has one.
                    ' If it does not, Data_Dir still points at the subfolder and nothing is read
                    ' here.
                    Configure.ReadSoftwareINI(False)
                End If

            ElseIf System.IO.Directory.Exists(Talsaro_Main_ProgramDir) Then
                Data_Dir_Root = Talsaro_Main_ProgramDir
                Data_Dir = Talsaro_Main_ProgramDir + "\" + CStr(Instance_Number)

            Else

                ' Data_Dir_Root is left unchanged here, and Data_Dir keeps the program folder set
                ' above.
                MsgBox(Talsaro_Main_ProgramDir & " not found!", , "SetUpDataDirectory()")

            End If

        Else

            Data_Dir = Talsaro_Main_ProgramDir

            ' Outside line-panel mode, a settings file in the common folder takes priority over
            ' one in the program folder. ReadSoftwareINI gets True here but False in the
            ' line-panel branch.
            If File.Exists(Talsaro_Data_WO_Instance + "\" + "TalsaRo_Software.ini") Then
                Data_Dir = Talsaro_Data_WO_Instance
                Configure.ReadSoftwareINI(True)

            ElseIf System.IO.Directory.Exists(Talsaro_Main_ProgramDir) Then

                If File.Exists(Talsaro_Main_ProgramDir + "\" + "TalsaRo_Software.ini") Then

                    ' Data_Dir is still the program folder at this point, so DataDirExistsInINI
                    ' reads the program folder's settings file and may replace Data_Dir with the
                    ' path listed there.
                    If DataDirExistsInINI() Then
                        'TalsaRo_Software.ini has Data_Dir listed, so it is used as is.
                    Else
                        DataDir_Message.Show()
                    End If

                Else
                    'lets the software read the data directory from C:\ProgramData\...\data location
                    Data_Dir = Talsaro_Data_WO_Instance

                End If

            Else

                MsgBox(Talsaro_Main_ProgramDir & " not found!", vbOKOnly, "SetUpDataDirectory()")

            End If

            ' Outside line-panel mode, root and data folder are always the same folder.
            Data_Dir_Root = Data_Dir

        End If

    End Sub

    ''' <summary>
    ''' Returns True when at least one line sets Data_Dir. Data_Dir is updated as a side effect, so
    ''' a False result leaves it unchanged.
    ''' </summary>
    Public Function DataDirExistsInINI() As Boolean
        'getting Data_Dir from the TalsaRo_Software.ini in the current Data_Dir

        Dim sr As StreamReader
        Dim sString As String = ""
        Dim SplitLine As Object

        'Open Main Data Directory's Configuration File
        sr = New StreamReader(Data_Dir + "\TalsaRo_Software.ini")
        ' The StreamReader is created before the Try, so a missing or unreadable file raises to
        ' the caller instead of showing the message box below.
        DataDirExistsInINI = False

        Try
            While sr.EndOfStream = False
                sString = sr.ReadLine()
                ' Everything after the first "=" is kept. The key must match "Data_Dir" exactly,
                ' with no spaces and the same case. If several lines match, the last one wins.
                SplitLine = sString.Split(New Char() {"="c}, 2)

                ' A line of exactly "Data_Dir" with no "=" splits into one element, so
                ' SplitLine(1) throws. The catch then shows the error and stops reading, but any
                ' earlier match is kept and True is still returned.
                If SplitLine(0) = "Data_Dir" Then
                    Data_Dir = SplitLine(1)
                    DataDirExistsInINI = True

                End If

            End While

        Catch ex As Exception
            'Error opening config file
            MsgBox(ex.Message, , "DataDirExistsInINI()")

        Finally
            'ensure the stream reader is closed
            sr.Close()
            
        End Try

    End Function

    ''' <summary>
    ''' Asks the user for a monitor model when none is known, and stores the answer under
    ''' Software/Mon_Model in the settings file in Data_Dir.
    ''' </summary>
    Public Sub ChooseTonnageMonitor()

        Dim bShowSelectMon As Boolean
        Dim bReadINI As Boolean

        'initialize local values
        bShowSelectMon = False
        bReadINI = False

        'does the inifile exist
        If My.Computer.FileSystem.FileExists(Data_Dir + "\TalsaRo_Software.ini") Then

            'if mon model is not in inifile then show message 
            'window and write mon model to ini file
            If Configure.SoftwareINI_HasMonModel() = False Or bMonModelWasInit = True Then
                bShowSelectMon = True
                bReadINI = True
                bMonModelWasInit = False
            End If

        Else
            ' When no settings file exists the model is still asked for, but bReadINI stays False,
            ' so the answer is not written to any file.
            bShowSelectMon = True

        End If

        'Show monitor model window and 
        'write ini file if necessary
        If bShowSelectMon = True Then

            ChooseMonitor.Show()

            ' Blocks here while pumping messages until the ChooseMonitor window sets
            ' strMonModelChosen. If it is already non-empty on entry, the loop ends at once after
            ' the window is shown.
            Do Until strMonModelChosen <> ""
                System.Windows.Forms.Application.DoEvents()

            Loop

            If bReadINI = True Then
                sIniFile = Data_Dir + "\TalsaRo_Software.ini"
                sSection = "Software"
                sKeyName = "Mon_Model"
                sValue = strMonModelChosen
                ' Writes through the shared sIniFile, sSection, sKeyName and sValue fields, which
                ' other writers also overwrite, so all four are set immediately before the call.
                WritePrivateProfileString(sSection, sKeyName, sValue, sIniFile)

            End If

        End If

    End Sub

    ''' <summary>
    ''' Opens the serial port as 8 data bits, no parity, one stop bit, using the ComPort and
    ''' BaudRate globals. It then logs the result in the language chosen by Language; any value
    ''' other than "Espanol" gets English.
    ''' </summary>
    Public Sub StartSerialComms()

        Dim ex As Exception
        Dim SendTime As Integer

        ' Stops network reconnect attempts so the TCP watchdog does not run while serial is in
        ' use.
        tmrNetWatch.Enabled = False

        ' The port is closed first because SerialPort does not allow PortName to be changed while
        ' it is open.
        If Serial.IsOpen() Then
            Serial.Close()

        End If

        'Open the serial port
        Try

            With Serial
                .PortName = ComPort
                .BaudRate = BaudRate
                .Parity = IO.Ports.Parity.None
                .DataBits = 8
                .StopBits = IO.Ports.StopBits.One
                .Open()

            End With

        Catch ex
            ' An open failure is only logged. The IsOpen check below then reports the port as not
            ' found or in use.
            Write_Monitor_Window(ex.ToString)
            Write_Log(ex.ToString)

        End Try

        If Serial.IsOpen() = True Then
            'Sets the slower value that the Scan_Data results are sent
            'to the other screens
            If BaudRate = 9600 Then
                ' SendTimer fires every 350 ms at 9600 baud and every 100 ms at any other rate.
                SendTime = 350
            Else
                SendTime = 100
            End If

            SendTimer.Interval = SendTime
            SendTimer.Enabled = True
            ComStartStop = True
            DataReceived = True
            ' Drops bytes that arrived before the port was set up, so the first read starts with
            ' fresh data.
            Serial.DiscardInBuffer()

            If Language = "English" Then
                Write_Monitor_Window("Serial port open: " & Serial.PortName & " at " & Serial.BaudRate & " baud")
                Write_Log("Serial port open: " & Serial.PortName & " at " & Serial.BaudRate & " baud")

            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Puerto serial abierto: " & Serial.PortName & " a " & Serial.BaudRate & " Baud")
                Write_Log("Puerto serial abierto: " & Serial.PortName & " a " & Serial.BaudRate & " Baud")

            Else
                Write_Monitor_Window("Serial port open: " & Serial.PortName & " at " & Serial.BaudRate & " baud")
                Write_Log("Serial port open: " & Serial.PortName & " at " & Serial.BaudRate & " baud")

            End If

        Else

            If Language = "English" Then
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
    ''' Starts a TCP connection to Hardware_Remote_IP and Hardware_TCP_Port and turns on
    ''' tmrNetWatch, which retries while the link is down.
    ''' </summary>
    Public Sub StartEthernetComms()

        Dim ans As Object

        tmrNetWatch.Enabled = True
        TCPBytesRead = 0

        ' GetIpV4 throws when the host has no IPv4 address. Nothing here catches that, so it
        ' reaches the caller.
        localAddr = IPAddress.Parse(Me.GetIpV4())

        If Connected() = True Then

            ' netServerStart returns True whenever no exception occurred, even if the connection
            ' did not finish within its wait. Whether the link is actually up is read from
            ' bTCPconnected below, which the connect callback sets.
            If netServerStart() = False Then
                bTCPconnected = False
                bRestartNetwork = True
                bNetworkConnected = False

            End If

        Else
            ans = MsgBox("No network interface was detected." + vbCrLf + "Connect to the network and try again." + vbCrLf + vbCrLf + "Do you still wish to run TalsaRo?", MsgBoxStyle.YesNo, "TalsaRo - Network Error")

            ' Close does not end this method, so the status messages and the SendTimer enable
            ' below still run.
            If ans = MsgBoxResult.No Then
                'close everything down
                Me.Close()

            End If

        End If

        If bTCPconnected Then
            SendTimer.Enabled = True
            ComStartStop = True
            DataReceived = True

            If Language = "English" Then
                Write_Monitor_Window("TCP connection established: " + Hardware_Remote_IP + " on port " + Hardware_TCP_Port.ToString)
                Write_Log("TCP connection established: " + Hardware_Remote_IP + " on port " + Hardware_TCP_Port.ToString)

            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("TCP connection established: " + Hardware_Remote_IP + " on port " + Hardware_TCP_Port.ToString)
                Write_Log("TCP connection established: " + Hardware_Remote_IP + " on port " + Hardware_TCP_Port.ToString)

            Else
                Write_Monitor_Window("TCP connection established: " + Hardware_Remote_IP + " on port " + Hardware_TCP_Port.ToString)
                Write_Log("TCP connection established: " + Hardware_Remote_IP + " on port " + Hardware_TCP_Port.ToString)

            End If

        Else

            If (Language = "English") Then
                Write_Monitor_Window("TCP not connected. Searching for host device...")
                Write_Log("TCP not connected. Searching for host device...")

            ElseIf (Language = "Espanol") Then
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
    ''' Unpacks status words into Boolean arrays, then sets or clears the alarm state. On Error
    ''' Resume Next means any failing statement is skipped silently and the rest still runs.
    ''' </summary>
    Public Sub Mode_Update()

        On Error Resume Next
        ' The mode word is shifted eight places before unpacking, so the bit stored at each
        ' Monitor_Mode index is offset by that shift.
        iDummy_Map = (map_RunMode << 8)
        iMode_Loop = 0

        Do
            Ans_Dec = iDummy_Map / 2
            Ans_Int = Int(iDummy_Map / 2)

            ' Tests the lowest bit: an odd value halves to a fraction. For example, 5 gives 2.5
            ' against 2, so True; shifted to 2 it gives 1 against 1, so False; shifted to 1 it
            ' gives True again.
            If Ans_Dec <> Ans_Int Then
                Monitor_Mode(iMode_Loop) = True
                iDummy_Map = iDummy_Map >> 1

            Else
                Monitor_Mode(iMode_Loop) = False
                iDummy_Map = iDummy_Map >> 1

            End If

            iMode_Loop += 1
            ' Exiting after index 15 fills Monitor_Mode(0) to (15), 16 entries. The resolver loop
            ' below stops after index 10, filling 11 entries.
            If iMode_Loop > 15 Then Exit Do

        Loop

        'Resolver Status Map
        iDummy_Map = map_RsvrStatus
        iMode_Loop = 0

        Do
            Ans_Dec = iDummy_Map / 2
            Ans_Int = Int(iDummy_Map / 2)

            If Ans_Dec <> Ans_Int Then
                Resolver_Status(iMode_Loop) = True
                iDummy_Map = iDummy_Map >> 1

            Else
                Resolver_Status(iMode_Loop) = False
                iDummy_Map = iDummy_Map >> 1

            End If

            iMode_Loop += 1
            If iMode_Loop > 10 Then Exit Do

        Loop

        ' Counts rising edges rather than every scan above the limit. For example, positions 280,
        ' 290, 300, 200, 290 add 2 to iAutoSig_Counter, because the one-shot re-arms only once the
        ' position is at or below 284.
        If map_RsvrPos > 284 Then

            If bAutoSig_OneShot = True Then
                iAutoSig_Counter += 1
                bAutoSig_OneShot = False

            End If

        Else
            bAutoSig_OneShot = True

        End If

        If Monitor_Mode(13) = True Or Monitor_Mode(14) = True Or Resolver_Status(8) = True Then

            ' Only Resolver_Status(8) starts tmrAlarm. Monitor_Mode(13) or (14) set Alarm_Mode
            ' without it.
            If Resolver_Status(8) = True Then
                tmrAlarm.Enabled = True

            End If

            Alarm_Mode = True

        Else
            bInitialRun = True

            ' The display reset runs only on the change out of alarm, because Alarm_Mode is
            ' cleared at its end. Later fault-free scans skip it.
            If Alarm_Mode = True Then
                lblStatus.Text = StatBar_lbl_NoFaults
                lblStatus.BackColor = Color.LimeGreen
                lblStatus.ForeColor = Color.Black
                tmrAlarm.Enabled = False

                If Overview.Enabled Then

                    If Monitor_Mode(8) = True Then
                        Overview.btnLaunch.BackColor = Color.Yellow

                    Else
                        Overview.btnLaunch.BackColor = Color.LimeGreen

                    End If

                    Overview.btnLaunch.ForeColor = Color.Black

                End If

                bInitialAlarmPass = True

                ' More than four channels uses the ten numbered channel panels. Otherwise the
                ' total and four corner panels are reset.
                If iNum_Channels > 4 Then
                    Child_Tonnage.pnlCH0.BackColor = TonCornerNormalBackgndColor
                    Child_Tonnage.pnlCH1.BackColor = TonCornerNormalBackgndColor
                    Child_Tonnage.pnlCH2.BackColor = TonCornerNormalBackgndColor
                    Child_Tonnage.pnlCH3.BackColor = TonCornerNormalBackgndColor
                    Child_Tonnage.pnlCH4.BackColor = TonCornerNormalBackgndColor
                    Child_Tonnage.pnlCH5.BackColor = TonCornerNormalBackgndColor
                    Child_Tonnage.pnlCH6.BackColor = TonCornerNormalBackgndColor
                    Child_Tonnage.pnlCH7.BackColor = TonCornerNormalBackgndColor
                    Child_Tonnage.pnlCH8.BackColor = TonCornerNormalBackgndColor
                    Child_Tonnage.pnlCH9.BackColor = TonCornerNormalBackgndColor
                    Child_Tonnage.lblCH0_Status.Text = ""
                    Child_Tonnage.lblCH1_Status.Text = ""
                    Child_Tonnage.lblCH2_Status.Text = ""
                    Child_Tonnage.lblCH3_Status.Text = ""
                    Child_Tonnage.lblCH4_Status.Text = ""
                    Child_Tonnage.lblCH5_Status.Text = ""
                    Child_Tonnage.lblCH6_Status.Text = ""
                    Child_Tonnage.lblCH7_Status.Text = ""
                    Child_Tonnage.lblCH8_Status.Text = ""
                    Child_Tonnage.lblCH9_Status.Text = ""
                    Child_Tonnage.lblCH0_Tonnage.ForeColor = TonCornerNormalTextColor
                    Child_Tonnage.lblCH1_Tonnage.ForeColor = TonCornerNormalTextColor
                    Child_Tonnage.lblCH2_Tonnage.ForeColor = TonCornerNormalTextColor
                    Child_Tonnage.lblCH3_Tonnage.ForeColor = TonCornerNormalTextColor
                    Child_Tonnage.lblCH4_Tonnage.ForeColor = TonCornerNormalTextColor
                    Child_Tonnage.lblCH5_Tonnage.ForeColor = TonCornerNormalTextColor
                    Child_Tonnage.lblCH6_Tonnage.ForeColor = TonCornerNormalTextColor
                    Child_Tonnage.lblCH7_Tonnage.ForeColor = TonCornerNormalTextColor
                    Child_Tonnage.lblCH8_Tonnage.ForeColor = TonCornerNormalTextColor
                    Child_Tonnage.lblCH9_Tonnage.ForeColor = TonCornerNormalTextColor

                Else
                    Child_Tonnage.pnlTotal.BackColor = TonCornerNormalBackgndColor
                    Child_Tonnage.pnlLR.BackColor = TonCornerNormalBackgndColor
                    Child_Tonnage.pnlRR.BackColor = TonCornerNormalBackgndColor
                    Child_Tonnage.pnlLF.BackColor = TonCornerNormalBackgndColor
                    Child_Tonnage.pnlRF.BackColor = TonCornerNormalBackgndColor
                    Child_Tonnage.lblTotal_Status.Text = ""
                    Child_Tonnage.lblLR_Status.Text = ""
                    Child_Tonnage.lblRR_Status.Text = ""
                    Child_Tonnage.lblLF_Status.Text = ""
                    Child_Tonnage.lblRF_Status.Text = ""
                    Child_Tonnage.lblTotal_Tonnage.ForeColor = TonCornerNormalTextColor
                    Child_Tonnage.lblLR_Tonnage.ForeColor = TonCornerNormalTextColor
                    Child_Tonnage.lblRR_Tonnage.ForeColor = TonCornerNormalTextColor
                    Child_Tonnage.lblLF_Tonnage.ForeColor = TonCornerNormalTextColor
                    Child_Tonnage.lblRF_Tonnage.ForeColor = TonCornerNormalTextColor

                End If

                Alarm_Mode = False

            End If

        End If

        bStartup_Pass = False

    End Sub 'Mode_update

    ''' <summary>
    ''' Returns the first IPv4 address in the host's DNS entry, in the order DNS lists them. Throws
    ''' when none is found, instead of returning an empty string.
    ''' </summary>
    Public Function GetIpV4() As String
        Dim sHost As String
        Dim sIpAddress As String
        Dim hostEntry As System.Net.IPHostEntry
        Dim aryLocalAddr As System.Net.IPAddress

        sHost = System.Net.Dns.GetHostName
        hostEntry = System.Net.Dns.GetHostEntry(sHost)

        GetIpV4 = ""

        For Each aryLocalAddr In hostEntry.AddressList

            If aryLocalAddr.AddressFamily = Net.Sockets.AddressFamily.InterNetwork Then
                sIpAddress = aryLocalAddr.ToString
                GetIpV4 = sIpAddress
                Exit For

            End If

        Next

        If GetIpV4 = "" Then
            'we couldn't get an ip-v4 address from the network device 
            '(unplug and replug to fix this problem)
            Throw New Exception("No 10. IP found!")

        End If

    End Function

    ''' <summary>
    ''' Checks only the first address of the host entry. It returns False when that address is the
    ''' IPv4 loopback, and True for any other address, including an IPv6 one. A DNS failure or an
    ''' empty list lands in the catch and gives False.
    ''' </summary>
    Public Shared ReadOnly Property Connected() As Boolean
        Get
            Dim sHost, sLocalIpAddress As String
            Dim host As IPHostEntry

            'if there is a network connection (physically plugged in) then check 
            '.... that there is an ip to connect to
            Try
                sHost = System.Net.Dns.GetHostName
                host = Dns.GetHostEntry(sHost)
                sLocalIpAddress = host.AddressList(0).ToString

                If sLocalIpAddress = IPAddress.Parse("127.0.0.1").ToString Then
                    'no lan address
                    Return False

                Else
                    'i have a lan address
                    Return True

                End If

            Catch ex As Exception
                'unable to get an ip with dns from the network device 
                '(unplug and replug to fix this problem)
                Return False

            End Try

        End Get

    End Property

    ''' <summary>
    ''' Starts an asynchronous connect and waits up to two seconds for the callback to signal. It
    ''' returns True whenever no exception occurred, whether or not the connection completed in
    ''' time.
    ''' </summary>
    Public Function netServerStart() As Boolean

        ' Any previous client is closed before a new one is made, so only one connection is held
        ' in myTcpClient.
        If myTcpClient IsNot Nothing Then myTcpClient.Close()
        myTcpClient = Nothing

        Try
            myTcpClient = New TcpClient

        Catch ex As Exception
            Return (False)

        End Try

        Try
            tcpClientConnected.Reset()

            ' A malformed Hardware_Remote_IP throws during parsing, and the catch below turns it
            ' into a False result.
            Dim client_ip As System.Net.IPAddress = System.Net.IPAddress.Parse(Global_Variables.Hardware_Remote_IP)

            myTcpClient.BeginConnect(client_ip, Global_Variables.Hardware_TCP_Port, New AsyncCallback(AddressOf DoAcceptTcpClientCallback), myTcpClient)
            ' The wait result is ignored. On timeout the method still returns True, with
            ' bTCPconnected left as it was.
            tcpClientConnected.WaitOne(2000, False)

        Catch SocketEx As System.Net.Sockets.SocketException
            Return (False)

        Catch ex As Exception
            Return (False)

        End Try

        Return (True)

    End Function

    ''' <summary>
    ''' Runs on a thread-pool thread when the connect attempt finishes. It sets shared flags that
    ''' the UI-thread code above reads.
    ''' </summary>
    Public Sub DoAcceptTcpClientCallback(ByVal ar As IAsyncResult)

        Try
            myTcpClient = CType(ar.AsyncState, TcpClient)
            ' EndConnect throws when the connection failed. The catch then exits without setting
            ' the flags or the event, so netServerStart waits out its full two seconds.
            myTcpClient.EndConnect(ar)
            myTcpClient.NoDelay = True

            ' Linger enabled with a zero timeout makes Close reset the connection at once,
            ' discarding unsent data, instead of closing gracefully.
            Dim lptState As New System.Net.Sockets.LingerOption(True, 0)

            myTcpClient.LingerState = lptState
            myTcpStream = myTcpClient.GetStream()

        Catch ex As Exception
            Exit Sub

        End Try

        Me.bNetworkConnected = True
        bTCPconnected = True
        tcpClientConnected.Set()

    End Sub

    ''' <summary>
    ''' Retries the TCP connection while bNetworkConnected is False. Once connected, each tick does
    ''' nothing.
    ''' </summary>
    Private Sub tmrNetWatch_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrNetWatch.Tick

        'This is the automatic thing that tries to connect if not connected
        '   otherwise use normal Comm Start/Stop button

        If bNetworkConnected = False Then
            ' The timer is stopped during the attempt and restarted on every exit path, so the
            ' next retry is timed from the end of this one.
            tmrNetWatch.Stop()

            TCPBytesRead = 0

            Try
                localAddr = IPAddress.Parse(Me.GetIpV4())
            Catch ex As Exception
                ' With no IPv4 address yet, this tick gives up and retries on the next interval.
                tmrNetWatch.Start()
                Exit Sub
            End Try

            If Connected() = True Then

                If netServerStart() = False Then
                    bTCPconnected = False
                    bRestartNetwork = True
                    bNetworkConnected = False

                End If

            End If

            If bTCPconnected Then
                SendTimer.Enabled = True
                ComStartStop = True
                DataReceived = True

                If Language = "English" Then
                    Write_Monitor_Window("TCP connection established: " + Hardware_Remote_IP + " on port " + Hardware_TCP_Port.ToString)
                    Write_Log("TCP connection established: " + Hardware_Remote_IP + " on port " + Hardware_TCP_Port.ToString)

                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("TCP connection established: " + Hardware_Remote_IP + " on port " + Hardware_TCP_Port.ToString)
                    Write_Log("TCP connection established: " + Hardware_Remote_IP + " on port " + Hardware_TCP_Port.ToString)

                Else
                    Write_Monitor_Window("TCP connection established: " + Hardware_Remote_IP + " on port " + Hardware_TCP_Port.ToString)
                    Write_Log("TCP connection established: " + Hardware_Remote_IP + " on port " + Hardware_TCP_Port.ToString)

                End If

            End If

            SendTimer.Enabled = True
            tmrNetWatch.Start()

        End If

    End Sub

    ''' <summary>
    ''' Fills the 12-byte tcp_keepalive structure: three little-endian 32-bit fields for on/off,
    ''' idle time in ms, and interval in ms. It applies the structure with SIO_KEEPALIVE_VALS,
    ''' returning False if the socket call throws.
    ''' </summary>
    Private Function SetKeepAlive(ByVal sock As Socket, ByVal time As ULong, _
        ByVal interval As ULong) As Boolean

        Try
            Dim input As Byte() = New Byte(11) {}

            Dim output As Byte()

            Dim inValue As ULong() = New ULong(2) {}

            Dim i As Integer

            '' [struct tcp_keepalive] +0 = 1 or 0;

            '' +4 = ms

            '' +8 = ms

            If time = 0 Or interval = 0 Then
                inValue(0) = 0
            Else
                inValue(0) = 1

            End If

            inValue(1) = time

            inValue(2) = interval

            ' Only the low 32 bits of each ULong are written. For example, a time of 5000 (&H1388)
            ' fills bytes 4 to 7 with &H88, &H13, 0, 0.
            For i = 0 To inValue.Length - 1
                input(i * 4 + 3) = CByte((inValue(i) >> 24) And &HFF)
                input(i * 4 + 2) = CByte((inValue(i) >> 16) And &HFF)
                input(i * 4 + 1) = CByte((inValue(i) >> 8) And &HFF)
                input(i * 4 + 0) = CByte((inValue(i) >> 0) And &HFF)

            Next

            output = BitConverter.GetBytes(CInt(0))

            sock.IOControl(IOControlCode.KeepAliveValues, input, output)

        Catch ex As Exception
            '' SIO_KEEPALIVE_VALS is Not supported on this platform.
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Returns True when the logon server named in the LOGONSERVER environment variable resolves
    ''' through DNS.
    ''' </summary>
    Private Function CheckNetworkInterface() As Boolean
        Try
            Dim host As IPHostEntry
            Dim sHost As String = Environment.GetEnvironmentVariable("logonserver")

            ' Removes the first two characters, the leading backslashes in the variable's usual
            ' form. An unset variable throws here and gives False.
            host = Dns.GetHostEntry(sHost.Remove(0, 2))

        Catch ex As Exception
            Return False

        End Try

        Return True

    End Function
    ''' <summary>
    ''' Activates the connection named by OPC_INI_Values(2) and (1), then subscribes the job and
    ''' login items from OPC_INI_Values(3) and (4). Updates arrive through myOPCTags. Errors are
    ''' skipped, so a failed Activate does not stop the subscriptions from being attempted.
    ''' </summary>
    Public Sub OPC_Tags()
        On Error Resume Next

        DataControl.Activate(OPC_INI_Values(2), OPC_INI_Values(1))
        DataControl.SetSubscriptionCallback(AddressOf myOPCTags)

        'Define the OPC tags and group to which comm opc tag can be accessed so multiple forms can use it.
        DataControl.Subscribe(OPC_INI_Values(2), OPC_INI_Values(1), OPC_INI_Values(3), 1000, 0, "OPC_Job_Tag")
        DataControl.Subscribe(OPC_INI_Values(2), OPC_INI_Values(1), OPC_INI_Values(4), 1000, 0, "OPC_Login_Tag")

    End Sub
    ''' <summary>
    ''' Disconnects the same pair of OPC_INI_Values used by OPC_Tags. There is no error handler
    ''' here, so a failure reaches the caller.
    ''' </summary>
    Public Sub OPC_Tags_Disable()

        DataControl.Disconnect(OPC_INI_Values(2), OPC_INI_Values(1))

    End Sub

End Class
