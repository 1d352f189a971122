' Runs the main form's start-up sequence in a fixed order: screen scale factors, state flags, the
' data directory, the INI settings, a database connection test, window layout, the first page, the
' link to the press hardware, the local line database and, last, the localized captions. Most
' settings live in shared Global_Variables members that other forms read afterwards. The settings
' and database block sits inside one Try, so a failure there skips the rest of that block but not
' the hardware, line-database and caption steps. Serial and TCP are separate paths, chosen by
' Hardware_Serial.
Imports SoftwareToolbox
Imports System.IO
Imports System.IO.Ports
Imports OPCDataControl
Imports System.Threading.Timer
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic
Imports System.Drawing
Imports System
Imports MySql.Data.MySqlClient
Imports System.Data.SqlServerCe
Imports System.Environment
Imports System.Net
Imports System.Net.Sockets
Imports System.Windows.Forms
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler MouseDown, AddressOf Global_Functions.MouseDownHandling
        Global_Functions.MouseDownSetting(Me)
        ' VB's / always gives a floating result. On a 1920x1080 screen with a 40-pixel taskbar,
        ' WorkingArea is 1920x1040, so xResizeFS = 1.0 and yResizeFS = 1080/1040 ≈ 1.038. The
        ' *Norm factors below are the inverse ratios, here yResizeNorm ≈ 0.963.
        Global_Variables.xResizeFS = Screen.PrimaryScreen.Bounds.Width / Screen.PrimaryScreen.WorkingArea.Width
        Global_Variables.yResizeFS = Screen.PrimaryScreen.Bounds.Height / Screen.PrimaryScreen.WorkingArea.Height

        Global_Variables.xResizeNorm = Screen.PrimaryScreen.WorkingArea.Width / Screen.PrimaryScreen.Bounds.Width
        Global_Variables.yResizeNorm = Screen.PrimaryScreen.WorkingArea.Height / Screen.PrimaryScreen.Bounds.Height

        Global_Variables.FillMap = True
        ' Every branch writes the same start-up text, so the chosen language does not change this
        ' message.
        If Global_Variables.Language = "English" Then
            Write_Monitor_Window("Talsaro is starting...")
            Write_Log("Talsaro is starting...")
        ElseIf Global_Variables.Language = "Espanol" Then
            Write_Monitor_Window("Talsaro is starting...")
            Write_Log("Talsaro is starting...")
        Else ' all other language strings
            Write_Monitor_Window("Talsaro is starting...")
            Write_Log("Talsaro is starting...")
        End If

        ' Puts the session into a logged-out state with the Tonnage button highlighted. It also
        ' clears the one-shot flags, while bInitialAlarmPass and bStartup_Pass start True for the
        ' first pass.
        btnTonnage.BackColor = Color.Orange
        User_Logged_Level = User_Logged_Level.None
        User_ID = "No Login"
        Alnolor_User = False
        bBypass_Poll = False
        bInitialAlarmPass = True
        bReverse = False
        bSave_Job_Setpoints = False
        Alarm_Signature_To_Be_Saved = False
        bStartup_Pass = True
        bBypass_Local_Hard_Hit = False
        bIPAddr_Changed = False

        ' Runs before the directory checks below, which use Global_Variables.Data_Dir.
        SetUpDataDirectory()

        ParseCommandLineArgs() ' Get Project / Signature name if entered

        ' The subfolders, Default.dat and the INI copies are handled only when Data_Dir itself is
        ' missing. An existing Data_Dir with missing subfolders is left as it is.
        If My.Computer.FileSystem.DirectoryExists(Global_Variables.Data_Dir) Then
        Else

            My.Computer.FileSystem.CreateDirectory(Global_Variables.Data_Dir)
            My.Computer.FileSystem.CreateDirectory(Global_Variables.Data_Dir + "\ExtData")
            My.Computer.FileSystem.CreateDirectory(Global_Variables.Data_Dir + "\HardHit")
            My.Computer.FileSystem.CreateDirectory(Global_Variables.Data_Dir + "\Job")
            ' Default.dat is copied from the application's Job folder only if the data copy is
            ' absent. If neither exists, the step just reports it.
            If My.Computer.FileSystem.FileExists(Global_Variables.Data_Dir & "\Job\Default.dat") Then
                Write_Monitor_Window("Found Default.dat")
            ElseIf My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\Job\Default.dat") Then
                My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\Job\Default.dat", Global_Variables.Data_Dir & "\Job\Default.dat")
            Else
                Write_Monitor_Window("Did not find Default.dat")
            End If
            My.Computer.FileSystem.CreateDirectory(Global_Variables.Data_Dir + "\Signature")
            ' Seeds the new data directory with every top-level *.ini file shipped beside the
            ' executable.
            For Each foundFile As String In My.Computer.FileSystem.GetFiles( _
               My.Application.Info.DirectoryPath, FileIO.SearchOption.SearchTopLevelOnly, _
               "*.ini")
                Dim sFile As String = foundFile
                ' Strips the application directory prefix from the full path. For "C:\App\X.ini"
                ' with directory "C:\App", the result is "\X.ini", separator included.
                Dim sFileName As String = sFile.Remove(0, My.Application.Info.DirectoryPath.Length)
                My.Computer.FileSystem.CopyFile(foundFile, Global_Variables.Data_Dir & "\" & sFileName)
            Next foundFile
        End If

        Write_Monitor_Window("Data Dir: " + Global_Variables.Data_Dir)

        ps = Process.GetCurrentProcess 'current process

        '~~~Color forms correctly
        For Each ctl As Control In Me.Controls
            ' Only the MDI client area survives the cast. Every other control throws
            ' InvalidCastException, which is ignored, so only the MDI background takes the form's
            ' color.
            Try
                Dim mdi As MdiClient = CType(ctl, MdiClient)
                mdi.BackColor = Me.BackColor
            Catch excep As InvalidCastException
                ' do nothing
            End Try
        Next

        Try
            ' Each INI is read if present; otherwise defaults are written. Order: user, software,
            ' hardware, OPC, job settings, then job.
            If My.Computer.FileSystem.FileExists(Global_Variables.Data_Dir & "\Talsaro_User.ini") Then
                ReadUserINI()
            Else
                InitializeUserINI()
            End If
            If My.Computer.FileSystem.FileExists(Global_Variables.Data_Dir & "\Talsaro_Software.ini") Then
                Configure.ReadSoftwareINI()
            Else
                Configure.InitializeSoftwareINI()
            End If


            If My.Computer.FileSystem.FileExists(Global_Variables.Data_Dir & "\Talsaro_Hardware.ini") Then
                Configure.ReadHardwareINI()
            Else
                Configure.InitializeHardwareINI()
            End If

            If My.Computer.FileSystem.FileExists(Global_Variables.Data_Dir & "\Talsaro_OPC.ini") Then
                ReadOPCINI()
            Else
                Configure.InitializeOPCINI()
            End If

            If My.Computer.FileSystem.FileExists(Global_Variables.Data_Dir & "\Talsaro_Job_Settings.ini") Then
                Configure.ReadJobSettingsINI()
            Else
                Configure.InitializeJobSettingsINI()
            End If

            If Not My.Computer.FileSystem.FileExists(Global_Variables.Data_Dir & "\Talsaro_Job.ini") Then
                ' Create job.ini if it does not exist (first time the software is installed)
                Write_Job_INI("0")
            End If

            '~~~DB initializing
            If Software_Network Then
                If My.Computer.Network.IsAvailable Then
                    If My.Computer.Network.Ping(Software_Network_Connections.Item(1), 200) Then 'Check connection of remote database

                        ' Items 1, 2 and 3 of Software_Network_Connections supply the host, user
                        ' id and password of the connection string. Item 1 is also the address
                        ' that was pinged.
                        connect.ConnectionString = "Database=alnolor;Data Source=" & Software_Network_Connections.Item(1) & ";User Id=" & _
                        Software_Network_Connections.Item(2) & ";Password=" & Software_Network_Connections.Item(3)
                        Try
                            connect.Open()
                            ' bNetwork_Connection_Valid becomes True only on this path, when the
                            ' remote server accepts the connection.
                            bNetwork_Connection_Valid = True

                            Child_Configure.lblNetwork_Status.Text = "Connection Status: Valid"
                            Child_Configure.lblNetwork_Status.ForeColor = Color.DarkGreen

                            connect.Close()
                            Write_Monitor_Window("Remote Database Connection Established.")
                            Write_Log("Remote Database Connection Established.")

                        Catch myerror As MySqlException
                            bNetwork_Connection_Valid = False
                            Child_Configure.lblNetwork_Status.Text = "Connection Status: Invalid"
                            Child_Configure.lblNetwork_Status.ForeColor = Color.Red
                            Write_Monitor_Window("Error Connecting to Database: " & myerror.Message)
                            Write_Log("Error Connecting to Database: " & myerror.Message)
                            SplashScreen1.DisplayMessage("Error Connecting to Database: " & myerror.Message)
                        Finally
                            connect.Dispose()
                        End Try
                    Else
                        'Network connection is not available
                        connect.ConnectionString = "Database=alnolor;Data Source=localhost;User Id=root;Password=<password>"
                        Try
                            Child_Configure.lblNetwork_Status.Text = "Connection Status: Invalid"
                            Child_Configure.lblNetwork_Status.ForeColor = Color.Red
                            bNetwork_Connection_Valid = False
                            connect.Open()
                            'Database connection found, save data to the local database until 
                            'the remote becomes available 
                            connect.Close()
                            ' bBypass_Local_Hard_Hit records whether local storage is usable:
                            ' False here when the local open succeeds, True in the catch below
                            ' when it fails.
                            bBypass_Local_Hard_Hit = False
                            Write_Monitor_Window("Network data being saved to local database.")
                            Write_Monitor_Window("Data will be sent to the server database when a network connection becomes available")
                            Write_Log("Network data being saved to local database.  Data will be sent to the server database when a network connection becomes available")

                        Catch myerror As MySqlException
                            'Database connection not found, remote database data cannot be stored 
                            'Try Again later, stay offline.
                            bBypass_Local_Hard_Hit = True
                            Write_Monitor_Window("Error Connecting to Local Database: " & myerror.Message)
                            Write_Log("Error Connecting to Local Database: " & myerror.Message)
                            SplashScreen1.DisplayMessage("Error Connecting to Local Database: " & myerror.Message)
                        Finally
                            connect.Dispose()
                        End Try
                    End If
                Else
                    ' network adapter is not available
                    connect.ConnectionString = "Database=alnolor;Data Source=localhost;User Id=root;Password=<password>"
                    Try

                        connect.Open()

                        ' With no adapter, the remote flag stays False even when the local open
                        ' succeeds, while the status label below still reads Valid.
                        bNetwork_Connection_Valid = False

                        Child_Configure.lblNetwork_Status.Text = "Connection Status: Valid"
                        Child_Configure.lblNetwork_Status.ForeColor = Color.DarkGreen
                        connect.Close()

                        Write_Monitor_Window("Network data being saved to local database.")
                        Write_Monitor_Window("Data will be sent to the server database when a network connection becomes available")
                        Write_Log("Network data being saved to local database.  Data will be sent to the server database when a network connection becomes available")

                    Catch myerror As MySqlException
                        'Database connection not found, remote database data cannot be stored 
                        'Try Again later, stay offline.
                        bNetwork_Connection_Valid = False
                        Child_Configure.lblNetwork_Status.Text = "Connection Status: Invalid"
                        Child_Configure.lblNetwork_Status.ForeColor = Color.Red
                        Write_Monitor_Window("Error Connecting to Database: " & myerror.Message)
                        Write_Log("Error Connecting to Database: " & myerror.Message)
                        SplashScreen1.DisplayMessage("Error Connecting to Local Database: " & myerror.Message)
                    Finally
                        connect.Dispose()

                    End Try
                End If
            End If

            ' Derives the frame sizes from outer size minus client size. A form 816 wide with
            ' client width 800 gives BorderWidth 8. Height 639 with client height 600 then gives
            ' TitlebarHeight 639 - 600 - 16 = 23.
            BorderWidth = CInt((Me.Width - Me.ClientSize.Width) / 2)
            TitlebarHeight = CInt(Me.Height - Me.ClientSize.Height - 2 * BorderWidth)
            bUseSizeIni = False

            ' Fixed is borderless with the custom Exit and Minimize buttons, and takes its size
            ' from SizeAndPosition.ini, which is written if missing. FullScreen fills the working
            ' area and then maximizes. Normal uses a sizable border and hides the custom buttons.
            ' Any other value leaves the designer's window settings and bFullScreen untouched.
            If Software_Window_Appearance = "Fixed" Then
                bFullScreen = False

                bUseSizeIni = True

                Me.WindowState = FormWindowState.Normal
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                btnExit.Visible = True
                btnMinimize.Visible = True
                Me.TopMost = Software_Window_On_Top
                If My.Computer.FileSystem.FileExists(Global_Variables.Data_Dir & "\SizeAndPosition.ini") Then
                Else
                    WriteSizeANDPositionINI()
                End If
            ElseIf Software_Window_Appearance = "FullScreen" Then
                bFullScreen = True
                Me.WindowState = FormWindowState.Normal
                Me.TopMost = Software_Window_On_Top
                ' Sizing to the working area before maximizing makes the recorded ClientSize
                ' values reflect that area. They then become the baseline for Resize_Start_* and
                ' Last_Main_*.
                Me.Width = Screen.PrimaryScreen.WorkingArea.Width
                Me.Height = Screen.PrimaryScreen.WorkingArea.Height
                Me.Top = 0
                Me.Left = 0
                Last_Main_Width = Me.ClientSize.Width
                Last_Main_Height = Me.ClientSize.Height
                Resize_Start_Width = Me.ClientSize.Width
                Resize_Start_Height = Me.ClientSize.Height
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Me.WindowState = FormWindowState.Maximized
                btnExit.Visible = True
                btnMinimize.Visible = True
            ElseIf Software_Window_Appearance = "Normal" Then
                bFullScreen = False
                Me.WindowState = FormWindowState.Normal
                Me.TopMost = Software_Window_On_Top
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
                btnExit.Visible = False
                btnMinimize.Visible = False
            End If
            Last_WindowState = Me.WindowState 'in case user resizes back and forth

            '~~~Size screens based on ini setting for size and resized screen
            Resize_Screen()

            '~~~allow Configure to update hotkeys
            Configure.Update_Hotkey_Appearance(Global_Variables.Software_External_App)
            btnMaximizer.Text = Global_Variables.Software_App_Label

            '~~~start Inifile check
            If Software_External_Management Then
                tmrINICheck.Enabled = True
            Else
                tmrINICheck.Enabled = False
            End If
            Alarm_Mode = False

            '~~~Spot for updating all the labels/buttons on all screens
            Child_Tonnage.lblTotal_Status.Text = ""
            Child_Tonnage.lblLR_Status.Text = ""
            Child_Tonnage.lblRR_Status.Text = ""
            Child_Tonnage.lblLF_Status.Text = ""
            Child_Tonnage.lblRF_Status.Text = ""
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
            ' btnEnvelope.Tag = 1 is the state that the check further down shows as the Hide
            ' caption.
            Child_Signature.btnEnvelope.Tag = CInt(1)
            If Global_Variables.Language = "English" Then
                Me.Text = "Talsaro - Press: " & Software_Press_Label & " - Address " & Slim_Address
            ElseIf Global_Variables.Language = "Espanol" Then
                Me.Text = "Talsaro - Prensa: " & Software_Press_Label & " - Direccion " & Slim_Address
            Else
                Me.Text = "Talsaro - Press: " & Software_Press_Label & " - Address " & Slim_Address
            End If

            ' Configure, Setup and Learn stay disabled until a login. Reset is enabled without a
            ' password only when Software_Reset_Without_Pass allows it.
            btnConfigure.Enabled = False
            Child_Tonnage.btnSetup.Enabled = False
            Child_Tonnage.btnLearn.Enabled = False
            If Software_Reset_Without_Pass Then
                Child_Tonnage.btnReset.Enabled = True
            Else
                Child_Tonnage.btnReset.Enabled = False
            End If


            ' The Tonnage page is the default first page. It is placed at Main_Panel's corner and
            ' recorded as Page_ID 1.
            Child_Tonnage.MdiParent = Me
            Child_Tonnage.Show()
            Child_Tonnage.Left = Main_Panel.Left
            Child_Tonnage.Top = Main_Panel.Top
            Child_Tonnage.BringToFront()
            Page_ID = 1
            Child_Signature.cmdOuter.Tag = 1
            Child_Signature.cmdInner.Tag = 1

            Dim cmdText As String = cmdLineFileName
            ' A project name shorter than two characters, including an empty one, is ignored, and
            ' start-up stays on the Tonnage page.
            If cmdText.Length > 1 Then

                Signature.OpenProject(cmdText) ' The external application could be passing the project name in the CommandLine

                ' This runs only if OpenProject left Page_ID at 7 while channel 1 is in capture
                ' mode. It then sets Write_bits(8) and locks the gain controls. Channels 6–9 are
                ' locked only when more than four channels are configured.
                If Page_ID = 7 Then
                    If bCaptureMode(1) Then
                        Write_bits(8) = True
                        Child_Configure.NewGainCh1.Enabled = False
                        Child_Configure.NewGainCh2.Enabled = False
                        Child_Configure.NewGainCh3.Enabled = False
                        Child_Configure.NewGainCh4.Enabled = False
                        If iNum_Channels > 4 Then
                            Child_Configure.NewGainCh6.Enabled = False
                            Child_Configure.NewGainCh7.Enabled = False
                            Child_Configure.NewGainCh8.Enabled = False
                            Child_Configure.NewGainCh9.Enabled = False
                        End If
                    End If
                End If
                If Child_Signature.btnEnvelope.Tag = 1 Then
                    Child_Signature.btnEnvelope.Text = Sig_btn_Hide
                Else
                    Child_Signature.btnEnvelope.Text = Sig_btn_Show
                End If
                ' The Signature page is shown over the Tonnage page in the same position, and
                ' Page_ID becomes 2 once it is up.
                Child_Signature.MdiParent = Me
                Child_Signature.Show()
                Child_Signature.Left = Main_Panel.Left
                Child_Signature.Top = Main_Panel.Top
                Child_Signature.BringToFront()

                ' Copies the whole 17 x 111 Map into Write_Map. This happens before Map is reset
                ' to 1 further down, so Write_Map keeps the values present at this point.
                For map_a = 0 To 16 Step 1

                    For map_b = 0 To 110 Step 1
                        Write_Map(map_a, map_b) = Map(map_a, map_b)
                    Next
                Next
                Page_ID = 2
                iAutoSig_Counter = 0

                btnTonnage.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
                btnSignature.BackColor = Color.Orange
                btnSetpoints.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
                btnConfigure.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
                btnStatistics.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
            End If
        Catch ex As Exception
            Write_Monitor_Window(ex.ToString)
            Write_Log(ex.ToString)
        End Try

        ' Serial mode turns off tmrNetWatch and reopens the port from scratch. Closing first means
        ' a port left open is reconfigured rather than reused.
        If Hardware_Serial Then
            tmrNetWatch.Enabled = False
            If Serial.IsOpen Then Serial.Close()

            Try
                ' The port is set to 8 data bits, no parity and one stop bit, at the configured
                ' port and baud rate. An open failure is logged, and the IsOpen check below then
                ' reports the port as not found or in use.
                With Serial
                    .PortName = ComPort
                    .BaudRate = BaudRate
                    .Parity = System.IO.Ports.Parity.None
                    .DataBits = 8
                    .StopBits = System.IO.Ports.StopBits.One
                    .Open()
                End With
            Catch ex As Exception
                Write_Monitor_Window(ex.ToString)
                Write_Log(ex.ToString)
            End Try

            If Serial.IsOpen Then
                SendTimer.Enabled = True
                ComStartStop = True
                DataReceived = True
                ' Clears any bytes already buffered before polling starts, so stale input is not
                ' parsed as the first reply.
                Serial.DiscardInBuffer()
                If Global_Variables.Language = "English" Then
                    Write_Monitor_Window("Serial port open: " & Serial.PortName & " at " & Serial.BaudRate & " baud")
                    Write_Log("Serial port open: " & Serial.PortName & " at " & Serial.BaudRate & " baud")

                ElseIf Global_Variables.Language = "Espanol" Then
                    Write_Monitor_Window("Puerto serial abierto: " & Serial.PortName & " a " & Serial.BaudRate & " Baud")
                    Write_Log("Puerto serial abierto: " & Serial.PortName & " a " & Serial.BaudRate & " Baud")

                Else ' all other language strings

                    Write_Monitor_Window("Serial port open: " & Serial.PortName & " at " & Serial.BaudRate & " baud")
                    Write_Log("Serial port open: " & Serial.PortName & " at " & Serial.BaudRate & " baud")

                End If
            Else

                If Global_Variables.Language = "English" Then
                    Write_Monitor_Window("Serial port not found or in use")
                    Write_Log("Serial port not found or in use")
                ElseIf Global_Variables.Language = "Espanol" Then
                    Write_Monitor_Window("Puerto serial no encontrado o en uso")
                    Write_Log("Puerto serial no encontrado o en uso")
                Else ' all other language strings
                    Write_Monitor_Window("Serial port not found or in use")
                    Write_Log("Serial port not found or in use")
                End If


            End If
            ' SendTimer is enabled whether or not the port opened.
            SendTimer.Enabled = True
        Else
            TCPBytesRead = 0
            ' The local IPv4 address is parsed into localAddr before the server is started.
            localAddr = System.Net.IPAddress.Parse(GetIpV4())
            If Connected Then
                ' If the server cannot start, bRestartNetwork is set and both connection flags are
                ' cleared.
                If netServerStart() = False Then
                    bTCPconnected = False
                    bRestartNetwork = True
                    bNetworkConnected = False
                    Write_Monitor_Window("netServerStart() failed at loadtime.")
                    Write_Log("netServerStart() failed at loadtime.")
                End If

            Else
                ' With no network interface, the user decides whether to keep running without it.
                ' Yes continues with the TCP setup below.
                Dim response As Object = MsgBox("No network interface was detected." & vbCrLf & _
                                  "Connect to the network and try again." & vbCrLf & vbCrLf & "Do you still wish to run TalsaRo?", _
                                  MsgBoxStyle.YesNo, "TalsaRo - Network Error")

                ' Close does not end this method, so the method is left right after it.
                If response = MsgBoxResult.No Then
                    Me.Close()   ' if No, the application closes
                    Exit Sub
                End If
            End If

            ' Waits up to about three seconds for bTCPconnected. On passes 0–2 it sleeps one
            ' second and logs a retry; on pass 3 it logs that the host is still being searched
            ' for. Nothing in this loop sets the flag, so it can change only from code outside it
            ' during the sleeps, and the sleeps block the form while loading.
            For a As Integer = 0 To 3
                If bTCPconnected Then
                    SendTimer.Enabled = True
                    ComStartStop = True
                    DataReceived = True
                    If Global_Variables.Language = "English" Then
                        Write_Monitor_Window("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString & " at loadtime.")
                        Write_Log("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString & " at loadtime.")
                    ElseIf Global_Variables.Language = "Espanol" Then
                        Write_Monitor_Window("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                        Write_Log("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                    Else ' all other language strings
                        Write_Monitor_Window("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                        Write_Log("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                    End If
                    Exit For

                Else
                    If a = 3 Then
                        If Global_Variables.Language = "English" Then
                            Write_Monitor_Window("TCP not connected at loadtime. Searching for host device at " & Hardware_Remote_IP & "...")
                            Write_Log("TCP not connected at loadtime. Searching for host device at " & Hardware_Remote_IP & "...")
                        ElseIf Global_Variables.Language = "Espanol" Then
                            Write_Monitor_Window("TCP not connected. Searching for host device...")
                            Write_Log("TCP not connected. Searching for host device...")
                        Else ' all other language strings
                            Write_Monitor_Window("TCP not connected. Searching for host device...")
                            Write_Log("TCP not connected. Searching for host device...")
                        End If

                    Else
                        System.Threading.Thread.Sleep(1000)
                        Write_Monitor_Window("TCP Connect Retry: " & a)
                    End If
                End If
            Next

            ' Both timers are enabled whether or not the connection came up.
            SendTimer.Enabled = True
            tmrNetWatch.Enabled = True

        End If
        ' Fills every cell of the 17 x 111 Map with 1. This runs after the copy into Write_Map
        ' above.
        For a As Integer = 0 To 16 Step 1
            For b As Integer = 0 To 110 Step 1
                Map(a, b) = 1
            Next
        Next
        ' Without the line panel the local line database is never used. Otherwise
        ' CheckLocalDBConnection decides bLocalDBConnection.
        If Global_Variables.bLinePanel = False Then
            bLocalDBConnection = False
        Else
            CheckLocalDBConnection()
        End If

        If bLocalDBConnection Then
            ' Separate reader and writer connections are opened on the same file, named relative
            ' to the current directory. A failed open shows the exception text, and start-up
            ' continues.
            connRdr = New SqlCeConnection("Data Source=swline.sdf")
            connWrt = New SqlCeConnection("Data Source=swline.sdf")
            Try
                connRdr.Open()
            Catch exRdr As Exception
                MsgBox(exRdr.ToString)
            End Try

            Try
                connWrt.Open()
            Catch exWrt As Exception
                MsgBox(exWrt.ToString)
            End Try

            ' The instance number takes priority over the address and is saved to
            ' Talsaro_Hardware.ini. The window title set earlier still shows the previous
            ' address.
            If Global_Variables.Instance_Number <> Slim_Address Then
                ' if the address has changed, change the Slim_Address variable in the Talsaro_Hardware.ini file
                Slim_Address = Instance_Number
                ' Writes the new address under the Address key of the Hardware section, then keeps
                ' Slim_Address_ini in step with it.
                sIniFile = Data_Dir & "\Talsaro_Hardware.ini"
                sSection = "Hardware"
                sKeyName = "Address"
                sValue = CStr(Slim_Address)
                WritePrivateProfileString(sSection, sKeyName, sValue, sIniFile)
                Slim_Address_ini = Slim_Address
            End If

            ' Marks this station online in the Status table, keyed by the possibly updated
            ' Slim_Address. The address is appended straight into the SQL text.
            Dim StatquerySl As String = "UPDATE Status SET Online=1 WHERE SlimAddress=" & Global_Variables.Slim_Address
            ExecuteSQLCommand(StatquerySl)

            ' tmrStatDB starts only when the local line database is in use.
            tmrStatDB.Start()

        End If

        ' The localized captions are loaded last, after the child pages are shown. Until this
        ' point the main buttons and labels keep their designer or earlier texts.
        Load_Language()

        lblStatus.Text = StatBar_lbl_NoFaults
        btnTonnage.Text = Main_btn_Tonnage
        btnSignature.Text = Main_btn_Signature
        btnStatistics.Text = Main_btn_Statistics
        btnSetpoints.Text = Main_btn_Setpoints
        btnConfigure.Text = Main_btn_Configure
        btnLogin.Text = Main_btn_Login
        Label4.Text = Main_lbl_ResolverAngle
        Label3.Text = Main_lbl_SPM
        Label1.Text = Main_lbl_Job
        Label2.Text = Main_lbl_JobName
        Label5.Text = Main_lbl_JobDescription

    End Sub
End Class
