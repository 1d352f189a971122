Imports System.Reflection
Imports System.Threading
Imports MonitorStandIn

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once per test host as ./start does: the INI files in the run folder, the
''' monitor stand-in in this process (serial over a socat pseudo-terminal pair, or TCP on a free
''' port), then My.Application.Run (Main shown, its Load run) on a UI thread of its own, so that
''' the timers tick and the default instances (which VB keeps per thread) are the program's.
''' Tests reach the forms only through OnUi; tests/run gives each test class a host of its own.
''' </summary>
Friend Module TestSupport
    Public Enum Link
        None
        Serial
        Tcp
    End Enum

    Private program As ZenleTro.Main
    Private socat As Process            ' kept: its input, held open here, keeps socat running

    ''' <summary>The folder of ZenleTro.exe beside the tests (My.Application.Info.DirectoryPath under tests/run).</summary>
    Public ReadOnly ProgramDir As String = Path.GetDirectoryName(GetType(ZenleTro.Main).Assembly.Location)

    ''' <summary>The program's data folder (Data_Dir), made anew for each test host; an instance's (/a=N) is N.</summary>
    Public DataDir As String = Path.Combine(ProgramDir, "TestRun")

    ''' <summary>The monitor stand-in the program is linked to; Press.Stroke() runs one press stroke.</summary>
    Public Monitor As MonitorMap
    Public Press As PressSim

    ''' <summary>A register of the monitor stand-in, read under its lock (its link thread writes them).</summary>
    Public Function Reg(col As Integer, row As Integer) As Integer
        SyncLock Monitor
            Return Monitor.Regs(col, row)
        End SyncLock
    End Function

    ''' <summary>A channel's tons as the program shows them: a register row's counts (the peak: 25) times its capacity / 1024, one decimal.</summary>
    Public Function Tons(channel As Integer, Optional row As Integer = 25) As String
        Return Format(Reg(channel, row) * Reg(channel, 21) / 1024 / 10, "0.0")
    End Function

    ''' <summary>One press stroke; waits until the Tonnage screen shows its CH1 peak.</summary>
    Public Sub StrokeReachesTonnage()
        Press.Stroke()
        Dim ch1 = Tons(1)
        Assert.True(WaitFor(Function() Screen(Of ZenleTro.Tonnage)().lblLR_Tonnage.Text = ch1, 10), "CH1 shows " & ch1)
    End Sub

    ''' <summary>The monitor's CH1 high setpoint at 10 % of capacity, then a stroke; waits until the status bar names the alarm.</summary>
    Public Sub RaiseAlarm()
        SyncLock Monitor
            Monitor.Regs(1, 22) = 102
        End SyncLock
        Press.Stroke()
        Assert.True(WaitFor(Function() program.lblStatus.Text = "CH1 High Setpoint Alarm", 10), "the status bar names the alarm")
    End Sub

    ''' <summary>Clicks a box that opens NumPad and presses the keys given on it.</summary>
    Public Sub TypeOnNumPad(box As Control, keys As Func(Of ZenleTro.NumPad, Button()))
        ClickOn(box)
        For Each key In OnUi(Function() keys(Forms.NumPad))
            OnUi(Sub() key.PerformClick())
        Next
    End Sub

    ''' <summary>
    ''' Starts the program once for the test host and returns Main; later calls return the same.
    ''' settings are "Key=Value" lines that replace those of TestData/TalsaRo_Software.ini, hardware
    ''' lines are added to TalsaRo_Hardware.ini, args is the command line: with /a=N the program is
    ''' instance N of a line (SetUpDataDirectory: data folder N beside the program, monitor address
    ''' N). A linked start returns once the program has read the monitor's full map.
    ''' </summary>
    Public Function StartMain(Optional linkTo As Link = Link.Serial, Optional channels As Integer = 5, Optional settings As String() = Nothing,
                              Optional args As String() = Nothing, Optional hardware As String() = Nothing) As ZenleTro.Main
        SyncLock GetType(TestSupport)
            If program IsNot Nothing Then Return program
            args = If(args, {})
            Dim instance = args.Where(Function(a) a.StartsWith("/a=")).Select(Function(a) CInt(a.Substring(3))).FirstOrDefault()
            If instance > 0 Then DataDir = Path.Combine(ProgramDir, CStr(instance))
            ' tests/run: My.Application.Info is ZenleTro.exe's only in a test domain of its own.
            Assert.True(Assembly.GetEntryAssembly() Is Nothing And Environment.GetEnvironmentVariable("MONO_IOMAP") = "all", "Run the tests with tests/run")
            If Directory.Exists(DataDir) Then Directory.Delete(DataDir, True)
            Directory.CreateDirectory(Path.Combine(DataDir, "Job"))
            Directory.CreateDirectory(Path.Combine(DataDir, "ExtData"))
            Dim software = File.ReadAllText(Path.Combine(ProgramDir, "TestData", "TalsaRo_Software.ini")).Replace("@DATA_DIR@", DataDir)
            For Each s In If(settings, {})
                software = Text.RegularExpressions.Regex.Replace(software, "(?m)^" & s.Split("="c)(0) & "=.*$", s.Replace("$", "$$"))
            Next
            ' SetUpDataDirectory finds the INI beside the program and takes its Data_Dir.
            File.WriteAllText(Path.Combine(ProgramDir, "TalsaRo_Software.ini"), software)
            File.WriteAllText(Path.Combine(DataDir, "TalsaRo_Software.ini"), software)

            Monitor = New MonitorMap(Math.Max(instance, 1), channels)
            Press = New PressSim(Monitor, 3000, 7)
            Dim standIn As New MonitorLink(Monitor)
            Dim comPort = "COM1", tcpPort = 0
            If linkTo = Link.Tcp Then
                Assert.True(ZenleTro.Main.Connected, "The host name resolves to 127.0.0.1: run the TCP tests through tests/run")
                tcpPort = standIn.ListenTcp(0)
            ElseIf linkTo = Link.Serial Then
                comPort = PtyPair(standIn)
            End If
            File.WriteAllText(Path.Combine(DataDir, "TalsaRo_Hardware.ini"),
                "[Hardware]" & vbCrLf & "Serial Enable=" & (linkTo = Link.Serial) & vbCrLf & "Enet Enable=" & (linkTo = Link.Tcp) & vbCrLf &
                "Com Port=" & comPort & vbCrLf & "Baud Rate=38400" & vbCrLf & "Remote IP=127.0.0.1" & vbCrLf &
                "Remote Subnet=255.255.255.0" & vbCrLf & "Gateway IP=0.0.0.0" & vbCrLf & "TCP Port=" & tcpPort & vbCrLf & "Address=" & Math.Max(instance, 1) & vbCrLf &
                String.Concat(If(hardware, {}).Select(Function(h) h & vbCrLf)))

            Dim shown As New ManualResetEvent(False)
            Dim ui As New Thread(Sub()
                                     program = ZenleTro.My.MyProject.Forms.Main
                                     AddHandler program.Shown, Sub() shown.Set()
                                     ZenleTro.My.MyProject.Application.Run(args)
                                 End Sub)
            ui.IsBackground = True
            ui.SetApartmentState(ApartmentState.STA)
            ui.Start()
            Assert.True(shown.WaitOne(TimeSpan.FromSeconds(60)), "Main did not come up")
            If linkTo <> Link.None Then Assert.True(WaitFor(Function() Not ZenleTro.FillMap, 30), "The program did not read the monitor's map")
            Return program
        End SyncLock
    End Function

    ' A socat pseudo-terminal pair as in ./start serial: the stand-in serves one end; returns the
    ' device of the other end for the program's Com Port.
    Private Function PtyPair(standIn As MonitorLink) As String
        Dim prog = Path.Combine(DataDir, "ttyS_prog"), mon = Path.Combine(DataDir, "ttyS_mon")
        ' socat ends with the test host: the shell stops it when its input (held by this process) closes.
        socat = Process.Start(New ProcessStartInfo("sh", "-c ""socat pty,raw,echo=0,link=" & prog & " pty,raw,echo=0,link=" & mon & " & read x; kill $!""") With {.UseShellExecute = False, .RedirectStandardInput = True})
        Assert.True(WaitUntil(Function() File.Exists(prog) And File.Exists(mon), 5), "socat made no pseudo-terminals")
        standIn.OpenSerial(mon)
        Dim readlink = Process.Start(New ProcessStartInfo("readlink", "-f " & prog) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        Return readlink.StandardOutput.ReadToEnd().Trim()
    End Function

    Public Sub OnUi(action As Action)
        StartMain().Invoke(action)
    End Sub

    Public Function OnUi(Of T)(f As Func(Of T)) As T
        Return CType(StartMain().Invoke(f), T)
    End Function

    ''' <summary>The program's default instances, as the code on the UI thread sees them.</summary>
    Public ReadOnly Property Forms As ZenleTro.My.MyProject.MyForms
        Get
            Return OnUi(Function() ZenleTro.My.MyProject.Forms)
        End Get
    End Property

    ''' <summary>The screen of type T that Main shows in its panel (after its button was clicked).</summary>
    Public Function Screen(Of T As Form)() As T
        Return OnUi(Function() program.MdiChildren.OfType(Of T)().First())
    End Function

    ''' <summary>Main's Configure button, as the user presses it; returns the Configure screen.</summary>
    Public Function ShowConfigure() As ZenleTro.Configure
        OnUi(Sub() program.btnConfigure.PerformClick())
        Return Screen(Of ZenleTro.Configure)()
    End Function

    ''' <summary>Configure's Settings button and its User Preferences page; returns the Configure screen.</summary>
    Public Function ShowSettings() As ZenleTro.Configure
        Dim configure = ShowConfigure()
        OnUi(Sub()
                 configure.btnSoftware.PerformClick()
                 configure.tabCtlSettings.SelectedTab = configure.tabPgUserPref
             End Sub)
        Return configure
    End Function

    ''' <summary>
    ''' As Master, the press's position device set to the resolver whose crank angles the monitor's
    ''' curves follow (the saves take their start angle from it), then Main's Signatures button;
    ''' returns the Signatures screen once it shows the newest signature.
    ''' </summary>
    Public Function ShowSignatures() As ZenleTro.Signature
        Login("m")
        Dim configure = ShowConfigure()
        OnUi(Sub()
                 configure.btnAlarm.PerformClick()
                 configure.TabControl1.SelectedTab = configure.TabPage5
             End Sub)
        ClickOn(configure.btnResolver)
        Assert.True(WaitFor(Function() ZenleTro.map_TriggerMode = 2, 5))
        OnUi(Sub() program.btnSignature.PerformClick())
        Dim sig = Screen(Of ZenleTro.Signature)()
        Assert.True(WaitFor(Function() sig.lblFileName.Text.StartsWith("Downloaded"), 10), "the newest signature on opening")
        Return sig
    End Function

    ''' <summary>Lets the UI thread run (timers, polls) until cond holds on it or the time is up.</summary>
    Public Function WaitFor(cond As Func(Of Boolean), seconds As Double) As Boolean
        Return WaitUntil(Function() OnUi(cond), seconds)
    End Function

    ''' <summary>Waits off the UI thread until cond holds or the time is up.</summary>
    Public Function WaitUntil(cond As Func(Of Boolean), seconds As Double) As Boolean
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do
            If cond() Then Return True
            Thread.Sleep(100)
        Loop While DateTime.Now < until
        Return False
    End Function

    ''' <summary>
    ''' A click on a control the user can reach (visible and enabled): for a button or check box its
    ''' Click, for other controls MouseDown then Click. Buttons can also use PerformClick.
    ''' </summary>
    Public Sub ClickOn(c As Control)
        OnUi(Sub()
                 Assert.True(c.Visible And c.Enabled, c.Name & " cannot be clicked")
                 Dim raise = Sub(name As String, e As EventArgs) GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
                 If Not TypeOf c Is ButtonBase Then raise("OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                 raise("OnClick", EventArgs.Empty)
             End Sub)
    End Sub

    ''' <summary>
    ''' Runs action on the UI thread, answers the message box it shows with the button of that
    ''' caption (OK, Yes, No) and returns the box's title and text. With readSeconds the box stays
    ''' up that long first, as the user reads it, and the program must go on answering.
    ''' </summary>
    Public Function Answer(action As Action, button As String, Optional readSeconds As Double = 0) As String
        Dim running = StartMain().BeginInvoke(action)
        Dim box As Form = Nothing
        Assert.True(WaitUntil(Function()
                                  box = OnUi(Function() Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm"))
                                  Return box IsNot Nothing
                              End Function, 10), "No message box came up")
        Thread.Sleep(CInt(readSeconds * 1000))
        Assert.True(StartMain().BeginInvoke(New Func(Of Boolean)(Function() True)).AsyncWaitHandle.WaitOne(5000), "The program no longer answers")
        Dim text = OnUi(Function() box.Text & ": " & box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box).ToString())
        Dim choice = OnUi(Function() box.Controls.OfType(Of Button)().FirstOrDefault(Function(b) b.Text.Replace("&", "") = button))
        Assert.True(choice IsNot Nothing, "No " & button & " button on " & text)
        OnUi(Sub() choice.PerformClick())
        program.EndInvoke(running)
        Return text
    End Function

    ''' <summary>Logs in as the user would: the Login button, the password typed on AlphaPad, Enter.</summary>
    Public Sub Login(password As String)
        OnUi(Sub()
                 If ZenleTro.User_Logged_In Then program.btnLogin.PerformClick()
                 program.btnLogin.PerformClick()
                 ZenleTro.My.MyProject.Forms.AlphaPad.txtEntry.Text = password
                 ZenleTro.My.MyProject.Forms.AlphaPad.btnEnter.PerformClick()
             End Sub)
    End Sub
End Module
