' Runs the main window's startup. It enforces a single running instance, passing any command-line
' argument on to the copy that already holds the mutex. It then prepares the data folders, reads
' each INI file or creates it with defaults, and tests the MySQL network database. With that
' configuration in place it applies the window mode and shows the tonnage page, or the signature
' page when a file argument is given or no link is configured. It then opens either the serial
' port or a TCP server. It ends by seeding the Map array, optionally opening SQL Server
' connections that mark this unit online, and applying language text, leaving most results in
' fields that the rest of the Main class and its child forms read.
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Threading
Imports System.IO
Imports System.IO.Ports
Imports System.Net
Imports System.Net.Sockets
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32


Partial Public Class Main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Load handler that does all startup in a fixed order, because the configuration files must be
    ''' read before the window mode, comms type and database flags they set are used further down. A
    ''' duplicate instance exits from inside this handler. Answering No at the network prompt closes
    ''' the form and returns early.
    ''' </summary>
    Private Sub Main_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load

        Dim iColumn As Integer
        Dim iRow As Integer
        ' Set when the first instance is started with an argument, so the comms setup prompt
        ' further down is skipped.
        Dim bRemoteFileOpen As Boolean
        Dim argument As String

        'Create new instance of splash screen form
        splashScreen = New SplashScreen1

        'Ensure only one copy of TalsaRo runs at a time
        mutex = New MonoMutex(True, "SW7mutex", True)


        'Initialize variables
        bRemoteFileOpen = False

        'Parse the command line arguments
        argument = ""
        ' Only the last command-line argument is kept, because each pass overwrites the previous
        ' one. With no arguments, argument stays empty and every Length check below fails.
        For Each line In My.Application.CommandLineArgs

            argument = line

        Next

        ' An argument starting with /a= (any case) skips the single-instance check entirely. Such
        ' a launch never forwards to or exits for a running copy, and it never starts the message
        ' listener.
        If Not argument.ToLower.StartsWith("/a=") Then

            ' WaitOne with a zero timeout returns at once. A failure here is taken to mean another
            ' instance already owns the mutex created above.
            If Not mutex.WaitOne(0, False) Then

                ' An argument of one character or less counts as no argument, so the running
                ' instance is sent the Restore message instead.
                If argument.Length > 1 Then
                    SendMessageToOriginalInstance(argument)
                Else
                    SendMessageToOriginalInstance("Restore")
                End If

                ' Ends the process immediately, so nothing below runs for a duplicate instance.
                System.Environment.Exit(0)

            Else

                ' The splash screen is shown only for a launch that will keep running, never for
                ' one that forwards its argument and exits.
                splashScreen.Show()
                splashScreen.BringToFront()

                ' A first instance started with a real argument remembers it here, which later
                ' suppresses the comms configuration prompt.
                If argument.Length > 1 Then
                    bRemoteFileOpen = True
                End If

                ' Only the instance that owns the mutex listens, so arguments forwarded by later
                ' launches reach this copy.
                StartListeningForMessages()

            End If

        Else

            splashScreen.Show()
            splashScreen.BringToFront()
        End If


        'Set up mousedown functionality
        AddHandler MouseDown, AddressOf Global_Functions.MouseDownHandling
        MouseDownSetting(Me)


        'Declare resolution setting variables
        xResizeFS = Screen.PrimaryScreen.Bounds.Width / Screen.PrimaryScreen.WorkingArea.Width
        ' The full-screen factors are bounds divided by working area, and the normal factors are
        ' their inverses. For example, a 1920x1080 screen with a 40-pixel taskbar at the bottom
        ' gives yResizeFS = 1080/1040 ≈ 1.038 and yResizeNorm ≈ 0.963, while both x factors are 1.
        yResizeFS = Screen.PrimaryScreen.Bounds.Height / Screen.PrimaryScreen.WorkingArea.Height
        xResizeNorm = Screen.PrimaryScreen.WorkingArea.Width / Screen.PrimaryScreen.Bounds.Width()
        yResizeNorm = Screen.PrimaryScreen.WorkingArea.Height / Screen.PrimaryScreen.Bounds.Height()

        'turn on autoscale for data grids and Pens for graphics commands
        FillMap = True

        'Apply the status window background color
        SLIM_Monitoring_Window.BackColor = StatusWindowBackgndColor


        ' Each language branch currently writes the same English startup text to the monitor
        ' window and the log.
        If Language = "English" Then
            Write_Monitor_Window("TalsaRo is starting...")
            Write_Log("TalsaRo is starting...")
        ElseIf Language = "Espanol" Then
            Write_Monitor_Window("TalsaRo is starting...")
            Write_Log("TalsaRo is starting...")
        Else
            Write_Monitor_Window("TalsaRo is starting...")
            Write_Log("TalsaRo is starting...")
        End If


        'Change tonnage button color to orange 
        btnTonnage.BackColor = Color.Orange

        'Initialize variables
        User_Logged_Level = 0
        ' Startup defaults: no user is logged in, the initial-alarm and startup first-pass flags
        ' begin true, and every other flag here begins false.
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
        bMonModel_Changed = False

        'Parse the command line arguments
        ParseCommandLineArgs()

        'Check for data directory, create if not found
        SetUpDataDirectory()

        'Set data source to connect to database table
        strSQLDataSourceConn = "Integrated Security=True; " & _
            "Initial Catalog=swline; " & _
            "Data Source=(LocalDB)\v11.0;"
        ' An instance's hardware INI may name the line database instead (key "Line Database").
        Dim sLineDatabase As String = Space(512)
        ' The built-in LocalDB string is passed as the default, so when the hardware INI or its
        ' Line Database key is missing, the buffer receives that string. The 512-character buffer
        ' limits the value to 511 characters plus its terminator. This read happens before the
        ' data folder checks below, so a brand-new install always gets the default.
        GetPrivateProfileString("Hardware", "Line Database", strSQLDataSourceConn, sLineDatabase, Len(sLineDatabase), Data_Dir & "\TalsaRo_Hardware.ini")
        ' The API null-terminates what it copies, so everything from the first null onward is
        ' unused padding and is cut off.
        strSQLDataSourceConn = sLineDatabase.Substring(0, sLineDatabase.IndexOf(vbNullChar))

        'Choose tonnage monitor
        ChooseTonnageMonitor()

        'Create log directories
        If My.Computer.FileSystem.DirectoryExists(Data_Dir) Then
            ' When the data folder already exists, only the DataLog tree is repaired. The ExtData,
            ' Job and Signature folders and the INI copies are made only for a brand-new data
            ' folder.
            If Not My.Computer.FileSystem.DirectoryExists(Data_Dir & "\DataLog") Then
                My.Computer.FileSystem.CreateDirectory(Data_Dir & "\DataLog")
            End If
            If Not My.Computer.FileSystem.DirectoryExists(Data_Dir & "\DataLog\Signature") Then
                My.Computer.FileSystem.CreateDirectory(Data_Dir & "\DataLog\Signature")
            End If
            If Not My.Computer.FileSystem.DirectoryExists(Data_Dir & "\DataLog\Signature\HardHit") Then
                My.Computer.FileSystem.CreateDirectory(Data_Dir & "\DataLog\Signature\HardHit")
            End If

        Else

            ' First run with no data folder: the whole tree is built, a default job file is
            ' seeded, and the application's INI files are copied in as the starting configuration.
            My.Computer.FileSystem.CreateDirectory(Data_Dir)
            My.Computer.FileSystem.CreateDirectory(Data_Dir & "\ExtData")
            My.Computer.FileSystem.CreateDirectory(Data_Dir & "\Job")
            My.Computer.FileSystem.CreateDirectory(Data_Dir & "\DataLog")
            My.Computer.FileSystem.CreateDirectory(Data_Dir & "\DataLog\Signature")
            My.Computer.FileSystem.CreateDirectory(Data_Dir & "\DataLog\Signature\HardHit")
            If My.Computer.FileSystem.FileExists(Data_Dir & "\Job\Default.dat") Then
                Write_Monitor_Window("Found Default.dat")
            Else

                ' Falls back to the Default.dat shipped in the application folder. If neither copy
                ' exists, only a message is written and startup continues.
                If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\Job\Default.dat") Then
                    My.Computer.FileSystem.CopyFile(My.Application.Info.DirectoryPath & "\Job\Default.dat", Data_Dir & "\Job\Default.dat")
                Else
                    Write_Monitor_Window("Did not find Default.dat")
                End If
            End If

            My.Computer.FileSystem.CreateDirectory(Data_Dir & "\Signature")
            ' Copies each top-level *.ini file from the application folder into the new data
            ' folder before the INI checks below. The Data_Dir checks for the software, hardware,
            ' OPC and job-settings files then read these shipped copies instead of creating
            ' defaults.
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(My.Application.Info.DirectoryPath, _
            Microsoft.VisualBasic.FileIO.SearchOption.SearchTopLevelOnly, "*.ini")
                ' Strips the application folder from the full path. For example,
                ' "C:\App\TalsaRo_Hardware.ini" with DirectoryPath "C:\App" gives
                ' "\TalsaRo_Hardware.ini".
                Dim FilePartName As String = foundFile.Remove(0, My.Application.Info.DirectoryPath.Length)
                My.Computer.FileSystem.CopyFile(foundFile, Data_Dir & "\" & FilePartName)

            Next

        End If

        Write_Monitor_Window("Data Dir: " & Data_Dir)


        'Get current process
        ps = Process.GetCurrentProcess

        Dim myControl As Control

        'Apply the form background color to the MDI client
        For Each myControl In Me.Controls ' Form MDI Client

            'Change MDI background color
            Try
                ' DirectCast throws InvalidCastException for every control that is not the MDI
                ' client, and the empty Catch swallows it. As a result, only the MdiClient takes
                ' the form's background color.
                DirectCast(myControl, MdiClient).BackColor = Me.BackColor

            Catch ex As InvalidCastException

            End Try

        Next

        ' Any exception from configuration, database testing or child-form setup jumps to the
        ' Catch at the end, where it is logged. Startup then continues with the comms setup, using
        ' whatever flags had been set before the failure.
        Try

            ' Each configuration file follows the same rule: read it when present, otherwise
            ' create it with defaults. The user INI is looked for under Data_Dir_Root and the rest
            ' under Data_Dir.
            If My.Computer.FileSystem.FileExists(Data_Dir_Root & "\Talsaro_User.ini") Then
                ReadUserINI()
            Else
                InitializeUserINI()
            End If

            If My.Computer.FileSystem.FileExists(Data_Dir & "\TalsaRo_Software.ini") Then
                Configure.ReadSoftwareINI(True)
            Else
                Configure.InitializeSoftwareINI()
                ' Records that the software settings were freshly created with defaults rather
                ' than read from disk.
                bSoftINI_Initialized = True
            End If

            If My.Computer.FileSystem.FileExists(Data_Dir & "\TalsaRo_Hardware.ini") Then
                Configure.ReadHardwareINI()
            Else
                Configure.InitializeHardwareINI()
            End If

            If My.Computer.FileSystem.FileExists(Data_Dir & "\TalsaRo_OPC.ini") Then
                ReadOPCINI()
            Else
                'Create OPC.ini
                Configure.InitializeOPCINI()
            End If

            If My.Computer.FileSystem.FileExists(Data_Dir & "\TalsaRo_Job_Settings.ini") Then
                Configure.ReadJobSettingsINI()
            Else
                Configure.InitializeJobSettingsINI()
            End If

            ' The job INI is only created, with job 0, when it is missing. It is not read here.
            If Not My.Computer.FileSystem.FileExists(Data_Dir & "\TalsaRo_Job.ini") Then Write_Job_INI("0")

            'show tonnage config on startup
            LoadTonMonitorProfile()

            'Prompt user to configure comms if no remote file is being opened
            If Not bRemoteFileOpen Then
                ' The prompt appears only when both the software setting and the Ethernet hardware
                ' flag are true and no argument was passed at launch.
                If Software_Prompt_For_Enet And Hardware_Enet Then
                    ChooseCommsSetup.Show()

                    'Wait for configuration to be completed
                    While Not bStartupCommsUpdated
                        ' Keeps the UI message loop running while the dialog is open. Load does
                        ' not continue until bStartupCommsUpdated becomes true, so whatever the
                        ' dialog changes is in place before the hardware flags are read below.
                        Application.DoEvents()
                    End While

                End If
            End If

            ' Only a warning: a missing signature folder does not stop startup.
            If My.Computer.FileSystem.DirectoryExists(Software_Sig_Dir) = False Then
                Write_Monitor_Window("Signature storage directory not found.")
                Write_Log("Signature storage directory not found.")
            End If

            ' Connection test order: the remote server when the network is up and its host answers
            ' a 200 ms ping, otherwise the local MySQL server. Only a successful remote open sets
            ' bNetwork_Connection_Valid, and only that flag enables the table creation further
            ' down.
            If Software_Network Then

                '//remote database connection
                If My.Computer.Network.IsAvailable Then

                    'Test for Network IP address
                    If My.Computer.Network.Ping(Software_Network_Connections(1), 200) Then

                        ' Elements 1, 2 and 3 of Software_Network_Connections supply the host,
                        ' user and password. Element 0 is not used here.
                        connect.ConnectionString = "Database=alnolor;Data Source=" & _
                            Software_Network_Connections(1) & ";User Id=" & _
                            Software_Network_Connections(2) & ";Password=" & _
                            Software_Network_Connections(3)
                        Try
                            connect.Open()
                            ' The connection is opened only to prove it works and is closed
                            ' straight away. The table step below sets the connection string again
                            ' before it opens a connection.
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
                            ' connect is disposed after each attempt, whatever the outcome.
                            connect.Dispose()
                        End Try
                    Else

                        '//local database connection
                        connect.ConnectionString = "Database=alnolor;Data Source=localhost;User Id=root;Password=LOCAL_DB_PASSWORD"
                        Try
                            ' The status is marked invalid before trying, because even a working
                            ' local database leaves bNetwork_Connection_Valid false. The local
                            ' result only decides bBypass_Local_Hard_Hit: success clears it and
                            ' failure sets it.
                            Child_Configure.lblNetwork_Status.Text = "Connection Status: Invalid"
                            Child_Configure.lblNetwork_Status.ForeColor = Color.Red

                            bNetwork_Connection_Valid = False
                            connect.Open()
                            connect.Close()
                            bBypass_Local_Hard_Hit = False
                            Write_Monitor_Window("Network data being saved to local database.")
                            Write_Monitor_Window("Data will be sent to the server database when a network connection becomes available")
                            Write_Log("Network data being saved to local database.  Data will be sent to the server database when a network connection becomes available")
                        Catch myerror As MySqlException
                            bBypass_Local_Hard_Hit = True
                            Write_Monitor_Window("Error Connecting to Local Database: " & myerror.Message)
                            Write_Log("Error Connecting to Local Database: " & myerror.Message)
                            SplashScreen1.DisplayMessage("Error Connecting to Local Database: " & myerror.Message)
                        Finally
                            connect.Dispose()
                        End Try

                    End If

                Else

                    '//local database connection
                    connect.ConnectionString = "Database=alnolor;Data Source=localhost;User Id=root;Password=LOCAL_DB_PASSWORD"
                    Try
                        ' Network not available at all, so the local database is tried. Here a
                        ' successful open shows Valid on the configure page while
                        ' bNetwork_Connection_Valid stays false, so the table step below is
                        ' skipped in either outcome.
                        connect.Open()
                        bNetwork_Connection_Valid = False
                        Child_Configure.lblNetwork_Status.Text = "Connection Status: Valid"
                        Child_Configure.lblNetwork_Status.ForeColor = Color.DarkGreen
                        connect.Close()
                        Write_Monitor_Window("Network data being saved to local database.")
                        Write_Monitor_Window("Data will be sent to the server database when a network connection becomes available")
                        Write_Log("Network data being saved to local database.  Data will be sent to the server database when a network connection becomes available")

                    Catch myerror As MySqlException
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


                ' Reached only after a successful remote open during this same startup.
                If bNetwork_Connection_Valid Then

                    ' IF NOT EXISTS makes this statement harmless on every later start. The table
                    ' holds a name, alarm and tonnage column for each of the ten corners 0 to 9,
                    ' plus timestamp, signature name, username, job and corner-count columns under
                    ' an auto-increment ID key.
                    cmd.CommandText = "CREATE TABLE IF NOT EXISTS alnolor.hardhit(" & _
                                      "ID int(10) unsigned NOT NULL AUTO_INCREMENT, " & _
                                      "Press_Name varchar(45) default NULL, " & _
                                      "Corner_0_Name varchar(45) NOT NULL, " & _
                                      "Corner_1_Name varchar(45) NOT NULL, " & _
                                      "Corner_2_Name varchar(45) NOT NULL, " & _
                                      "Corner_3_Name varchar(45) NOT NULL, " & _
                                      "Corner_4_Name varchar(45) NOT NULL, " & _
                                      "Corner_5_Name varchar(45) NOT NULL, " & _
                                      "Corner_6_Name varchar(45) NOT NULL, " & _
                                      "Corner_7_Name varchar(45) NOT NULL, " & _
                                      "Corner_8_Name varchar(45) NOT NULL, " & _
                                      "Corner_9_Name varchar(45) NOT NULL, " & _
                                      "Corner_0_Alarm varchar(45) NOT NULL, " & _
                                      "Corner_1_Alarm varchar(45) NOT NULL, " & _
                                      "Corner_2_Alarm varchar(45) NOT NULL, " & _
                                      "Corner_3_Alarm varchar(45) NOT NULL, " & _
                                      "Corner_4_Alarm varchar(45) NOT NULL, " & _
                                      "Corner_5_Alarm varchar(45) NOT NULL, " & _
                                      "Corner_6_Alarm varchar(45) NOT NULL, " & _
                                      "Corner_7_Alarm varchar(45) NOT NULL, " & _
                                      "Corner_8_Alarm varchar(45) NOT NULL, " & _
                                      "Corner_9_Alarm varchar(45) NOT NULL, " & _
                                      "Corner_0_Tonnage varchar(45) NOT NULL, " & _
                                      "Corner_1_Tonnage varchar(45) NOT NULL, " & _
                                      "Corner_2_Tonnage varchar(45) NOT NULL, " & _
                                      "Corner_3_Tonnage varchar(45) NOT NULL, " & _
                                      "Corner_4_Tonnage varchar(45) NOT NULL, " & _
                                      "Corner_5_Tonnage varchar(45) NOT NULL, " & _
                                      "Corner_6_Tonnage varchar(45) NOT NULL, " & _
                                      "Corner_7_Tonnage varchar(45) NOT NULL, " & _
                                      "Corner_8_Tonnage varchar(45) NOT NULL, " & _
                                      "Corner_9_Tonnage varchar(45) NOT NULL, " & _
                                      "Timestamp datetime NOT NULL, " & _
                                      "Signature_Name varchar(45) NOT NULL, " & _
                                      "Username varchar(45) NOT NULL, " & _
                                      "Job varchar(45) NOT NULL, " & _
                                      "Corners smallint(5) unsigned NOT NULL, " & _
                                      "PRIMARY KEY (ID)" & _
                                      ") ENGINE=InnoDB AUTO_INCREMENT=847 DEFAULT CHARSET=latin1;"

                    connect.ConnectionString = "Database=alnolor;Data Source=" & _
                         Software_Network_Connections(1) & ";User Id=" & _
                         Software_Network_Connections(2) & ";Password=" & _
                         Software_Network_Connections(3)


                    Try

                        cmd.Connection = connect
                        connect.Open()
                        ' ExecuteScalar runs the DDL statement, and its return value is not used.
                        cmd.ExecuteScalar()

                    Catch myerror As MySqlException
                        Write_Monitor_Window("Error Creating Database table 'alnolor.hardhit': " & myerror.Message)
                        Write_Log("Error Creating Database table 'alnolor.hardhit': " & myerror.Message)
                        SplashScreen1.DisplayMessage("Error Creating Database table 'alnolor.hardhit': " & myerror.Message)
                    Finally
                        ' This cleanup runs whether or not creation succeeded. The connection
                        ' string is cleared, so the next code that uses connect must set its own.
                        cmd.Connection.Close()
                        cmd.Connection.Dispose()
                        cmd.Dispose()
                        connect.Close()
                        connect.Dispose()
                        connect.ConnectionString = Nothing

                    End Try

                End If

            End If

            'Enable fullscreen
            BorderWidth = (Me.Width - Me.ClientSize.Width) / 2 ' Width of Parent form border
            ' Border width is half the width difference, and the title bar height is the height
            ' difference minus both borders. For example, an 816x489 window with an 800x450 client
            ' area gives BorderWidth 8 and TitlebarHeight 489 - 450 - 16 = 23.
            TitlebarHeight = Me.Height - Me.ClientSize.Height - 2 * BorderWidth ' Height of Parent form Title

            ' Only the Fixed mode turns this back on.
            bUseSizeIni = False

            ' Three window modes are recognized. Any other Software_Window_Appearance value leaves
            ' the border, window state, bFullScreen and button visibility as they were.
            If Software_Window_Appearance = "Fixed" Then

                'Set fullscreen
                bFullScreen = False

                '//Create fixed size and position ini file
                bUseSizeIni = True

                'Ensure fixed window size is in normal state
                Me.WindowState = FormWindowState.Normal

                'Set bounds for fixed screen
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None

                '//Set controlbox for fixed size
                btnExit.Visible = True
                ' The borderless modes have no title bar, so the form's own exit and minimize
                ' buttons are shown. Normal mode hides them because its sizable border provides
                ' the standard ones.
                btnMinimize.Visible = True

                'Set window on top on load
                Me.TopMost = Software_Window_On_Top

                'Write ini file if it isn't found
                If Not My.Computer.FileSystem.FileExists(Data_Dir & "\SizeAndPosition.ini") Then WriteSizeANDPositionINI()


            ElseIf Software_Window_Appearance = "FullScreen" Then '//Full screen section

                ' Full-screen mode sizes the form to the working area at the screen origin while
                ' it is still in Normal state.
                bFullScreen = True

                'Ensure fullscreen mode is in normal state to begin
                Me.WindowState = FormWindowState.Normal

                'Set window on top on load
                Me.TopMost = Software_Window_On_Top

                'Set full screen
                Me.Width = Screen.PrimaryScreen.WorkingArea.Width
                Me.Height = Screen.PrimaryScreen.WorkingArea.Height
                Me.Top = 0
                Me.Left = 0

                ' Captured before the border is removed and the form is maximized, so all four
                ' hold the same client size of the working-area-sized window.
                Last_Main_Width = Me.ClientSize.Width
                Last_Main_Height = Me.ClientSize.Height
                Resize_Start_Width = Me.ClientSize.Width
                Resize_Start_Height = Me.ClientSize.Height
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
                Me.WindowState = FormWindowState.Maximized

                btnExit.Visible = True
                btnMinimize.Visible = True

            ElseIf Software_Window_Appearance = "Normal" Then '//Normal section

                'Turn off fullscreen
                bFullScreen = False

                'Ensure normal mode is in normal state to begin
                Me.WindowState = FormWindowState.Normal

                'Set window on top on load
                Me.TopMost = Software_Window_On_Top

                ' Normal mode keeps a standard resizable border and leaves bUseSizeIni false, so
                ' no size file is involved.
                Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable

                btnExit.Visible = False
                btnMinimize.Visible = False

            End If

            ' The state is recorded before Resize_Screen, which runs for every mode once the
            ' border and size are settled.
            Last_WindowState = WindowState
            Resize_Screen()
            Configure.Update_Hotkey_Appearance(Software_External_App)

            '//Set tab title to label on launcher
            btnMaximizer.Text = Software_App_Label


            If Software_External_Management = True Then
                ' The INI-check timer runs only when external management is configured.
                tmrINICheck.Enabled = True
            Else
                tmrINICheck.Enabled = False
            End If


            'Turn off alarm mode
            Alarm_Mode = False

            'Reset diagnostic status labels
            Child_Tonnage.lblTotal_Status.Text = ""
            ' Clears every tonnage status label, from the corner totals through channels 0 to 9,
            ' so no leftover text shows before the first reading.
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

            'Initialize varibles
            Child_Signature.btnEnvelope.Tag = 1

            'Apply the appropriate text based on language setting
            If Language = "English" Then
                ' The caption names the press label and monitor model. Espanol changes only the
                ' word for press.
                Me.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel
            ElseIf Language = "Espanol" Then
                Me.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel
            Else
                Me.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel
            End If

            'Disable screen in no comm modes
            If Not Hardware_Serial And Not Hardware_Enet Then

                If Language = "English" Then
                    ' Without serial or Ethernet hardware, the caption above is replaced with the
                    ' viewer-mode title.
                    Me.Text = "TalsaRo - Viewer Mode"
                ElseIf Language = "Espanol" Then
                    Me.Text = "TalsaRo - Modo espectador"
                Else
                    Me.Text = "TalsaRo - Viewer Mode"
                End If

            End If

            'Hide buttons until admin or engineer logged in
            btnConfigure.Enabled = False

            ' Configure, setup and learn start disabled, matching User_Logged_Level having been
            ' reset to 0 above.
            Child_Tonnage.btnSetup.Enabled = False
            Child_Tonnage.btnLearn.Enabled = False

            'Enable reset without pass if configured to false
            If Software_Reset_Without_Pass Then
                ' Reset is available without a login only when the software setting allows it.
                Child_Tonnage.btnReset.Enabled = True
            Else
                Child_Tonnage.btnReset.Enabled = False
            End If

            ' The tonnage page is the default child, placed at Main_Panel's position, and Page_ID
            ' 1 records it as the page in view.
            Child_Tonnage.MdiParent = Me
            Child_Tonnage.Show()
            Child_Tonnage.Left = Main_Panel.Left
            Child_Tonnage.Top = Main_Panel.Top
            Child_Tonnage.BringToFront()

            'Set Page ID to tonnage
            Page_ID = 1

            'Initialize varibles
            Child_Signature.cmdOuter.Tag = 1
            Child_Signature.cmdInner.Tag = 1

            Dim strRemote_Sig_File As String = cmdLineFileName


            ' A name longer than one character in cmdLineFileName switches startup into reviewing
            ' that signature file.
            If strRemote_Sig_File.Length > 1 Then

                'Set hardware flags to false until communication port is chosen
                Hardware_Serial = False
                ' Clearing both hardware flags sends the comms setup after this block into its
                ' viewer-mode branch, so no port or server is opened while the file is reviewed.
                Hardware_Enet = False

                'Set remote file name
                strRemoteSigFileOpen = strRemote_Sig_File
                bOpenRemoteSigFile = True

                'Turn off updates from PLC when reviewing data from sig files or if data source is remote file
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

                ' Tag was set to 1 earlier in this block, so the hide text is used on this path.
                If Child_Signature.btnEnvelope.Tag = 1 Then
                    Child_Signature.btnEnvelope.Text = Sig_btn_Hide
                Else
                    Child_Signature.btnEnvelope.Text = Sig_btn_Show
                End If

                Child_Signature.MdiParent = Me
                Child_Signature.Show()
                Child_Signature.Left = Main_Panel.Left
                Child_Signature.Top = Main_Panel.Top
                Child_Signature.BringToFront()

                ' Copies all 17 x 111 entries of Map into Write_Map.
                For map_a = 0 To 16
                    For map_b = 0 To 110
                        Write_Map(map_a, map_b) = Map(map_a, map_b)
                    Next
                Next
                ' Page_ID 2, together with the orange signature button, marks the signature page
                ' as current.
                Page_ID = 2

                iAutoSig_Counter = 0

                'Change button back color to appropriate colors
                btnTonnage.BackColor = Color.FromKnownColor(ButtonColorNormal)
                btnSignature.BackColor = Color.Orange
                btnSetpoints.BackColor = Color.FromKnownColor(ButtonColorNormal)
                btnConfigure.BackColor = Color.FromKnownColor(ButtonColorNormal)
                btnStatistics.BackColor = Color.FromKnownColor(ButtonColorNormal)

            ElseIf Not Hardware_Enet And Not Hardware_Serial Then

                ' With no serial or Ethernet link and no file argument, the signature page is
                ' shown instead of tonnage, with the same placement and button colors as the file
                ' path.
                Child_Signature.cmdOuter.Tag = 1
                Child_Signature.cmdInner.Tag = 1

                Child_Signature.MdiParent = Me
                Child_Signature.Show()
                Child_Signature.Left = Main_Panel.Left
                Child_Signature.Top = Main_Panel.Top
                Child_Signature.BringToFront()

                Page_ID = 2

                iAutoSig_Counter = 0

                'Change button back color to appropriate colors
                btnTonnage.BackColor = Color.FromKnownColor(ButtonColorNormal)
                btnSignature.BackColor = Color.Orange
                btnSetpoints.BackColor = Color.FromKnownColor(ButtonColorNormal)
                btnConfigure.BackColor = Color.FromKnownColor(ButtonColorNormal)
                btnStatistics.BackColor = Color.FromKnownColor(ButtonColorNormal)

            End If

        Catch Myerror As Exception
            ' Logs the full exception text, including its stack trace.
            Write_Monitor_Window(Myerror.ToString)
            Write_Log(Myerror.ToString)
        End Try

        ' Exactly one comms path runs: serial, Ethernet, or viewer mode when neither flag is set.
        ' Viewer mode also covers the case where a file argument cleared both flags.
        If Hardware_Serial Then


            'Turn off TCP watchdog timer
            tmrNetWatch.Enabled = False

            'compatible SW5 comms - COM port
            ' close port if already open
            If Serial.IsOpen Then Serial.Close()

            ' setup port
            Try
                ' The port uses 8 data bits, no parity and one stop bit, with its name and baud
                ' rate taken from the configuration. A failure to open is logged and then handled
                ' by the IsOpen check below.
                With Serial
                    .PortName = ComPort
                    .BaudRate = BaudRate
                    .Parity = Parity.None
                    .DataBits = 8
                    .StopBits = StopBits.One
                    .Open()

                End With
            Catch ex As Exception
                Write_Monitor_Window(ex.ToString)
                Write_Log(ex.ToString)
            End Try

            ' if port open, vote for access to it and start timer
            If Serial.IsOpen Then
                ' 9600 baud gets the slow send interval, and every other rate gets the fast one.
                If BaudRate = 9600 Then
                    SendTimer.Interval = sendTimerInterval_Slow
                Else
                    SendTimer.Interval = sendTimerInterval_Fast
                End If

                SendTimer.Enabled = True
                ComStartStop = True
                DataReceived = True
                ' Drops any bytes already buffered on the port before polling starts.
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

            ' The send timer is enabled even when the port failed to open.
            SendTimer.Enabled = True

            'TCP Network connection
        ElseIf Hardware_Enet Then

            'Initialize variables
            TCPBytesRead = 0

            'Resolve IP address to IPV4
            localAddr = IPAddress.Parse(GetIpV4())

            'Try to establish a network connection
            If Connected Then

                'Start TCP server
                If netServerStart() = False Then
                    ' A server that fails to start clears both connected flags and sets
                    ' bRestartNetwork.
                    bTCPconnected = False
                    bRestartNetwork = True
                    bNetworkConnected = False

                    Write_Monitor_Window("netServerStart() failed at loadtime.")
                    Write_Log("netServerStart() failed at loadtime.")
                End If

            Else

                'Show error message
                If MsgBox("No network interface was detected." & vbCrLf & "Connect to the network and try again." & vbCrLf & vbCrLf & "Do you still wish to run TalsaRo?", MsgBoxStyle.YesNo, "TalsaRo - Network Error") = MsgBoxResult.No Then
                    ' Answering No closes the form and leaves Load, skipping the map and database
                    ' setup below.
                    Me.Close()
                    Exit Sub
                End If

            End If
            'Turn network watchdog timer back on
            For i As Integer = 0 To 3
                ' Checks bTCPconnected up to four times (i = 0 to 3), sleeping one second after
                ' each of the first three misses. A connection that appears within about three
                ' seconds is therefore reported; after the fourth miss, the searching message is
                ' written instead. The sleeps block the UI thread.
                If bTCPconnected = True Then
                    SendTimer.Enabled = True
                    ComStartStop = True
                    DataReceived = True
                    If Language = "English" Then
                        Write_Monitor_Window("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString & " at loadtime.")
                        Write_Log("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString & " at loadtime.")
                    ElseIf Language = "Espanol" Then
                        Write_Monitor_Window("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                        Write_Log("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                    Else
                        Write_Monitor_Window("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                        Write_Log("TCP connection established: " & Hardware_Remote_IP & " on port " & Hardware_TCP_Port.ToString)
                    End If
                    ' Stops checking once a connection is seen.
                    Exit For
                Else
                    If i = 3 Then 'after the 3 attempts change wording
                        If Language = "English" Then
                            Write_Monitor_Window("TCP not connected at loadtime. Searching for host device at " & Hardware_Remote_IP & "...")
                            Write_Log("TCP not connected at loadtime. Searching for host device at " & Hardware_Remote_IP & "...")
                        ElseIf Language = "Espanol" Then
                            Write_Monitor_Window("TCP not connected. Searching for host device...")
                            Write_Log("TCP not connected. Searching for host device...")
                        Else
                            Write_Monitor_Window("TCP not connected. Searching for host device...")
                            Write_Log("TCP not connected. Searching for host device...")
                        End If
                    Else

                        Thread.Sleep(1000)
                        ' The logged retry number is i, so successive retries read 0, 1 and 2.
                        Write_Monitor_Window("TCP Connect Retry: " & i)

                    End If

                End If
            Next
            SendTimer.Enabled = True
            ' The network watchdog timer is enabled whether or not a connection was found.
            tmrNetWatch.Enabled = True

        Else

            'launched directly or as unregistered, no communication
            Write_Monitor_Window("Viewer Mode. Communication disabled.")
            Write_Log("Viewer Mode. Communication disabled.")
            'Turn off comms and screen updates
            SendTimer.Enabled = False
            ' Viewer mode stops polling and the watchdog, shows both transmit indicators as off,
            ' and disables the live pages and panel.
            tmrNetWatch.Enabled = False
            imgTransmit.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_off.gif"
            imgReceive.ImageLocation = My.Application.Info.DirectoryPath & "\images\transmit_off.gif"
            btnTonnage.Enabled = False
            btnStatistics.Enabled = False
            btnSetpoints.Enabled = False
            Panel1.Enabled = False
            lblResolverAngle.Text = "---"
            lblSPM.Text = "---"
        End If

        'Fill in map array with zeros
        For iRow = 0 To 16
            ' Map is 17 rows by 111 columns, and every entry is zeroed before the cam entries are
            ' written.
            For iColumn = 0 To 110
                Map(iRow, iColumn) = 0
            Next
        Next


        'Create cam map for sw6 and sw5 respectively
        If bRev2 = True Then
            ' With bRev2, 1024 goes into column 21 of rows 0 to 9. Otherwise 1024 goes into column
            ' 3 of rows 3 to 12. Both cases set ten entries.
            For i = 0 To 9
                Map(i, 21) = 1024
            Next

        Else
            For i = 3 To 12
                Map(i, 3) = 1024
            Next
        End If

        ' Without a line panel, local database logging is turned off. Otherwise
        ' CheckLocalDBConnection decides bLocalDBConnection.
        If bLinePanel = False Then bLocalDBConnection = False Else CheckLocalDBConnection()

        'Local database connection for logging
        If bLocalDBConnection Then

            'Open connections
            connRdr = New SqlConnection(strSQLDataSourceConn)
            ' Separate reader and writer connections share the connection string read earlier from
            ' the hardware INI, or its LocalDB default. A failed open only shows a message box,
            ' and startup goes on.
            connWrt = New SqlConnection(strSQLDataSourceConn)

            Try
                connRdr.Open()
            Catch expt As Exception
                MsgBox(expt.ToString)
            End Try


            Try
                connWrt.Open()
            Catch exptn As Exception
                MsgBox(exptn.ToString)
            End Try


            'Set Slim Address
            If Instance_Number <> Slim_Address Then

                ' When this instance's number differs from the stored address, the address is
                ' taken from Instance_Number. It is then written back to the Address key of the
                ' hardware INI, so both values match on the next start.
                Slim_Address = Instance_Number
                sIniFile = Data_Dir & "\TalsaRo_Hardware.ini"
                sSection = "Hardware"
                sKeyName = "Address"
                sValue = Slim_Address

                'Write values into ini
                WritePrivateProfileString(sSection, sKeyName, sValue, sIniFile)
                Slim_Address_ini = Slim_Address

            End If

            'Set the online value for the talsaro unit
            Dim strQuery As String = "UPDATE Status SET Online=1 WHERE SlimAddress=" & Slim_Address

            'Execute the query
            ExecuteSQLCommand(strQuery)

            ' The Status row for this unit's Slim_Address is set online before the status timer
            ' starts.
            tmrStatDB.Start()
        End If

        '//Load the language of the choice of the operator
        Load_Language()

        '//If no coms, then the screens are no active, so set the status bar text to show this
        If Not Hardware_Enet And Not Hardware_Serial Then
            ' The status bar uses the same no-comms test as the title.
            lblStatus.Text = StatBar_lbl_ViewerMode
        Else
            lblStatus.Text = StatBar_lbl_NoFaults
        End If


        ' Button and label captions are assigned after Load_Language has run, reading the Main_
        ' strings.
        btnTonnage.Text = Main_btn_Tonnage
        btnSignature.Text = Main_btn_Signature
        btnStatistics.Text = Main_btn_Statistics
        btnSetpoints.Text = Main_btn_Setpoints
        btnConfigure.Text = Main_btn_Configure
        btnLogin.Text = Main_btn_Login

        'labels for main form
        Label4.Text = Main_lbl_ResolverAngle
        Label3.Text = Main_lbl_SPM
        Label1.Text = Main_lbl_Job
        Label2.Text = Main_lbl_JobName
        Label5.Text = Main_lbl_JobDescription

    End Sub


End Class
