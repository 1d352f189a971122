Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's forms as the program does: on one UI thread with its own message loop, so
''' that the timers tick and the default instances (which VB keeps per thread) are the program's.
''' Tests reach the forms only through OnUi.
''' </summary>
Public Module TestSupport
    Private pump As Form
    Private mainStarted As Boolean

    ''' <summary>The folder of ZenleTro.exe beside the tests: the program's own folder.</summary>
    Public ReadOnly ProgramDir As String = Path.GetDirectoryName(GetType(ZenleTro.Main).Assembly.Location)

    Public Sub OnUi(action As Action)
        EnsureUi()
        pump.Invoke(action)
    End Sub

    Public Function OnUi(Of T)(f As Func(Of T)) As T
        EnsureUi()
        Return CType(pump.Invoke(f), T)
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

    Private Sub EnsureUi()
        SyncLock GetType(TestSupport)
            If pump IsNot Nothing Then Return
            Dim ready As New ManualResetEvent(False)
            Dim ui As New Thread(Sub()
                                     pump = New Form()
                                     Dim h = pump.Handle
                                     ready.Set()
                                     Application.Run()
                                 End Sub)
            ui.IsBackground = True
            ui.SetApartmentState(ApartmentState.STA)
            ui.Start()
            ready.WaitOne()
        End SyncLock
    End Sub

    ''' <summary>
    ''' Writes the software INI beside the program (Data_Dir = the program's folder, ZT-SLIM, no comms
    ''' prompt) and the hardware INI for the given link, as the README's start does.
    ''' </summary>
    Public Sub WriteStartIni(enet As Boolean, port As Integer)
        Dim software = File.ReadAllText(Path.Combine(ProgramDir, "TestData", "TalsaRo_Software.ini"))
        File.WriteAllText(Path.Combine(ProgramDir, "TalsaRo_Software.ini"), software.Replace("@DATA_DIR@", ProgramDir))
        File.WriteAllText(Path.Combine(ProgramDir, "TalsaRo_Hardware.ini"),
            "[Hardware]" & vbCrLf & "Serial Enable=False" & vbCrLf & "Enet Enable=" & enet & vbCrLf &
            "Com Port=COM1" & vbCrLf & "Baud Rate=38400" & vbCrLf & "Remote IP=127.0.0.1" & vbCrLf &
            "Remote Subnet=255.255.255.0" & vbCrLf & "Gateway IP=0.0.0.0" & vbCrLf & "TCP Port=" & port & vbCrLf & "Address=1" & vbCrLf)
    End Sub

    ''' <summary>Starts Main once for the whole run, as the program does (Show runs Main_Load).</summary>
    Public Function StartMain() As ZenleTro.Main
        If Not mainStarted Then
            WriteStartIni(False, 0)
            OnUi(Sub() ZenleTro.My.MyProject.Forms.Main.Show())
            mainStarted = True
        End If
        Return Forms.Main
    End Function
End Module
