Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once for the whole run as it starts itself (My.Application.Run, which
''' creates Main, shows it and runs its Load) on a UI thread of its own, so that the timers tick
''' and the default instances (which VB keeps per thread) are the program's. Tests reach the forms
''' only through OnUi.
''' </summary>
Friend Module TestSupport
    Private program As ZenleTro.Main

    ''' <summary>The folder of ZenleTro.exe beside the tests.</summary>
    Public ReadOnly ProgramDir As String = Path.GetDirectoryName(GetType(ZenleTro.Main).Assembly.Location)

    ''' <summary>The program's data folder (Data_Dir) for the run.</summary>
    Public ReadOnly DataDir As String = Path.Combine(ProgramDir, "TestRun")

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

    ''' <summary>Lets the UI thread run (timers, polls) until cond holds or the time is up.</summary>
    Public Function WaitFor(cond As Func(Of Boolean), seconds As Double) As Boolean
        Dim until = DateTime.Now.AddSeconds(seconds)
        Do
            If OnUi(cond) Then Return True
            Thread.Sleep(100)
        Loop While DateTime.Now < until
        Return False
    End Function

    ''' <summary>
    ''' Writes the software INI (Data_Dir = DataDir, ZT-SLIM, no comms prompt) into the program's
    ''' ProgramData folder, where SetUpDataDirectory looks first, and into DataDir, with the
    ''' hardware INI for the given link beside it.
    ''' </summary>
    Public Sub WriteStartIni(enet As Boolean, port As Integer)
        Dim info = ZenleTro.My.MyProject.Application.Info
        Dim programData = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), info.CompanyName, info.ProductName)
        Dim software = File.ReadAllText(Path.Combine(ProgramDir, "TestData", "TalsaRo_Software.ini")).Replace("@DATA_DIR@", DataDir)
        Directory.CreateDirectory(programData)
        Directory.CreateDirectory(DataDir)
        File.WriteAllText(Path.Combine(programData, "TalsaRo_Software.ini"), software)
        File.WriteAllText(Path.Combine(DataDir, "TalsaRo_Software.ini"), software)
        File.WriteAllText(Path.Combine(DataDir, "TalsaRo_Hardware.ini"),
            "[Hardware]" & vbCrLf & "Serial Enable=False" & vbCrLf & "Enet Enable=" & enet & vbCrLf &
            "Com Port=COM1" & vbCrLf & "Baud Rate=38400" & vbCrLf & "Remote IP=127.0.0.1" & vbCrLf &
            "Remote Subnet=255.255.255.0" & vbCrLf & "Gateway IP=0.0.0.0" & vbCrLf & "TCP Port=" & port & vbCrLf & "Address=1" & vbCrLf)
    End Sub

    ''' <summary>Starts the program once, in viewer mode (no monitor link), and returns Main.</summary>
    Public Function StartMain() As ZenleTro.Main
        SyncLock GetType(TestSupport)
            If program Is Nothing Then
                WriteStartIni(False, 0)
                Dim shown As New ManualResetEvent(False)
                Dim ui As New Thread(Sub()
                                         program = ZenleTro.My.MyProject.Forms.Main
                                         AddHandler program.Shown, Sub() shown.Set()
                                         ZenleTro.My.MyProject.Application.Run(New String() {})
                                     End Sub)
                ui.IsBackground = True
                ui.SetApartmentState(ApartmentState.STA)
                ui.Start()
                Assert.True(shown.WaitOne(TimeSpan.FromSeconds(60)), "Main did not come up")
            End If
            Return program
        End SyncLock
    End Function
End Module
