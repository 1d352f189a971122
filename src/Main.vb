' Declares the application's main window: its designer-built controls, its timers and background
' workers, and a large set of form-level fields that its event handlers share. The fields hold
' alarm and tonnage display state, scratch values for building and checking byte frames, TCP
' listener and stream objects, SQL connection handles and the saved normal display colours. The
' child windows are created along with this form and kept for its whole lifetime. The constructor
' builds the controls, and Dispose releases the designer's component container before the base
' form cleans up.
Imports System.Runtime.InteropServices.Marshal
Imports SoftwareToolbox.GUI.Extender
Imports SoftwareToolbox.OPCDAL
Imports System.IO.Ports
Imports System.Threading
Imports System.Net
Imports System.Net.Sockets
Imports System.Net.IPEndPoint
Imports System.Net.IPAddress
Imports System.Runtime.Serialization.Formatters.Binary
Imports MySql.Data.MySqlClient
Imports System.ComponentModel
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents SLIM_Monitoring_Window As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents btnTonnage As System.Windows.Forms.Button
    Friend WithEvents btnSetpoints As System.Windows.Forms.Button
    Friend WithEvents btnSignature As System.Windows.Forms.Button
    Friend WithEvents btnConfigure As System.Windows.Forms.Button
    Friend WithEvents btnStatistics As System.Windows.Forms.Button
    Friend WithEvents btnMaximizer As System.Windows.Forms.Button
    ''' <summary>
    ''' These Windows Forms timers raise Tick on the UI thread. Their handlers can therefore touch
    ''' the controls and the shared fields below directly, without marshalling.
    ''' </summary>
    Friend WithEvents tmrINICheck As System.Windows.Forms.Timer
    Friend WithEvents tmrModeDelay As System.Windows.Forms.Timer
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents tmrAlarm As System.Windows.Forms.Timer
    Friend WithEvents SendTimer As System.Windows.Forms.Timer
    Friend WithEvents lblResolverAngle As System.Windows.Forms.Label
    Friend WithEvents lblSPM As System.Windows.Forms.Label
    Friend WithEvents imgTransmit As System.Windows.Forms.PictureBox
    Friend WithEvents imgReceive As System.Windows.Forms.PictureBox
    Friend WithEvents DataSet1 As System.Data.DataSet
    Friend WithEvents tmrStatDB As System.Windows.Forms.Timer
    Friend WithEvents txtJobNumber As System.Windows.Forms.Label
    Friend WithEvents txtJobName As System.Windows.Forms.Label
    Friend WithEvents txtJobDescription As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tmrAutoSigDelay As System.Windows.Forms.Timer
    Friend WithEvents btnMinimize As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents tmrLogout As System.Windows.Forms.Timer
    Friend WithEvents Main_Panel As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents tmrDaily As System.Windows.Forms.Timer
    ''' <summary>
    ''' The CSV and SWSX maintenance work each have a BackgroundWorker and a timer. DoWork runs off
    ''' the UI thread, so any code there must not touch controls directly.
    ''' </summary>
    Friend WithEvents BkgndWorker_CSV_Maint As System.ComponentModel.BackgroundWorker
    Friend WithEvents tmrMaintenance_CSV As System.Windows.Forms.Timer
    Friend WithEvents BkgndWorker_SWSX_Maint As System.ComponentModel.BackgroundWorker
    Friend WithEvents tmrMaintenance_SWSX As System.Windows.Forms.Timer

    ' These variables are used to manage the alarm active display
    Dim lbl_length As Integer
    ''' <summary>
    ''' Starts at zero each time the form is constructed. It is an ordinary instance field, so it is
    ''' not kept across runs.
    ''' </summary>
    Dim test_timer As Integer = 0

    ''' <summary>
    ''' The value 3 matches the Win32 ShowWindow command for showing a window maximized. It would be
    ''' used with the process handles stored below.
    ''' </summary>
    Private Const SW_SHOWMAXIMIZED As Integer = 3
    Private procArray() As Process
    Private proc As Process
    Private Process_Name As String

    Public Last_WindowState As FormWindowState
    Dim bResizeBegan As Boolean = False
    Dim bCheckForResize As Boolean = False
    Dim BorderWidth, TitlebarHeight As Integer

    ''' <summary>
    ''' A VB upper bound of 9 gives ten slots, indexed 0 through 9. This holds one alarm text per
    ''' channel.
    ''' </summary>
    Private Channel_Alarm_Text(9) As String

    Private Database_Job As String

    Private childForm As Integer = 0

    ''' <summary>
    ''' Field initializers run after the implicit base constructor call and before
    ''' InitializeComponent. Every child window below therefore exists before this form's own
    ''' controls are built. Each instance is created once and reused rather than recreated per use.
    ''' </summary>
    Private Child_Tonnage As New Tonnage
    Private Child_Signature As New Signature
    Private Child_Setpoints As New Setpoints
    Private Child_Statistics As New Statistics
    Private Child_Configure As New Configure
    Private Child_Job As New job_display
    Private Child_Checkout As New Alnolor_Checkout
    Private Child_Splashscreen As New SplashScreen1

    Private channel_count As Integer
    Private row_count As Integer
    Private alarm_count As Integer

    Private flash_white As Boolean

    Private Ans_Dec As Decimal
    Private Ans_Int As Integer

    ' This variable is used to loop thru all the iModes between 11 and 16 (i.e. Torque modes 0-5)
    Private iMode_Loop As Integer

    Private iDummy_Map As Integer

    Private xd As Boolean

    Private bFoundAlarm As Boolean
    Private bInitialAlarmPass As Boolean

    'Flags to allow us to initialize things once we see learn windows open
    Private bLearnEntered As Boolean

    Public TCPReceiveThread As System.Threading.Thread
    ''' <summary>
    ''' These are Shared, so every Main instance in the process sees one listener and one set of
    ''' streams. Replacing any of them affects them all.
    ''' </summary>
    Public Shared TCPserver As TcpListener
    Public Shared myTcpStream As NetworkStream
    Public Shared myTcpTxStream As NetworkStream
    Public Shared MyTcpTxClient As TcpClient

    ''' <summary>
    ''' The address is parsed once from the loopback literal. A listener or client using it would
    ''' reach only this machine.
    ''' </summary>
    Public localAddr As IPAddress = IPAddress.Parse("127.0.0.1")

    Public bNetworkConnected As Boolean = False
    Public bRestartNetwork As Boolean = False
    ''' <summary>
    ''' An upper bound of -1 declares an empty array with zero elements. It is not Nothing, so
    ''' Length reads 0 until the array is resized.
    ''' </summary>
    Private netReadBytes(-1) As Byte
    Private iSendErrCnt As Integer = 0
    Private iRecvErrCnt As Integer = 0

    Dim iByteLoop As Integer

    ''' <summary>
    ''' An upper bound of 5000 gives 5001 bytes, indexed 0 through 5000. Any loop that fills it must
    ''' stop at index 5000, or it raises IndexOutOfRangeException.
    ''' </summary>
    Private bHexBytes(5000) As Byte
    Dim Crc As Integer
    Dim ILoopByte As Integer
    Dim HexByte As Integer
    Dim IGenPoly As Integer
    Dim Ans231 As Decimal
    Dim Ans2 As Integer

    ' This needs to be shared with the serial write routines
    Dim CsumFirstByteWrite As Integer
    Dim CsumSecondByteWrite As Integer

    ' Added for port interface for AMS500
    Dim WriteHiByte As Integer
    ''' <summary>
    ''' WriteLoByte is a Byte, unlike its Integer neighbours. Assigning it any value outside 0 to
    ''' 255 raises OverflowException, so a word must be masked to its low eight bits before it is
    ''' stored here.
    ''' </summary>
    Dim WriteLoByte As Byte
    Dim WriteWord As Integer

    Dim iColumnLoop As Integer
    Dim iRowLoop As Integer
    Dim bByteOffset As Integer
    Dim iReadByteLoop As Integer

    ' Added for port interface for AMS500
    Dim AddressChecked As Boolean
    Dim GetDataLoop As Integer
    Dim DataReads As Integer
    Dim DataStart As Integer
    Dim DataColumn As Integer
    Dim DataRows As Integer
    Dim IndexColumns As Integer = 0
    Dim StartColumn As Integer
    Dim N As Integer
    Dim ReadOffset As Integer
    Dim DataOffset As Integer

    ' This needs to be shared with the serial write routines
    Dim HCrc As Byte
    Dim HCrc2 As Byte
    Dim CsumFirstByte As Integer
    Dim CsumSecondByte As Integer
    Dim MakeWord As Integer
    Dim HiByte As Byte
    Dim LoByte As Byte
    Dim bSendByte As Byte

    Dim WaitCntr As Integer
    Dim bCommStarted As Boolean = False
    Dim JobNumber As Integer

    ''' <summary>
    ''' As a Short this counter is limited to 32767. Incrementing it past that limit raises
    ''' OverflowException under default checked arithmetic.
    ''' </summary>
    Dim serial_comm_error_delay As Short = 0
    Dim display_comms_recovered As Boolean

    ' Array for TonnageView
    Dim Tonnage_Peak(9) As Decimal
    Dim Tonnage_Highset(9) As Decimal
    Dim Tonnage_Lowset(9) As Decimal

    ' This variable holds the return bytes from the parse routines
    Dim Parse_Return As Object
    ''' <summary>
    ''' Hex_Value(2) gives three string slots, indexed 0 through 2.
    ''' </summary>
    Dim Hex_Value(2) As String

    Dim iHdrMaxChan As Integer = 0
    Dim iHdrDecPt As Integer = 0
    Dim iHdrDiagMode As Integer = 0
    Dim iHdrTimeMode As Integer = 0
    Dim iHdrAvgMode As Integer = 0
    Dim iHdrStop As Integer = 0
    Dim iHdrShunt As Integer = 0
    Dim iHdrLED As Integer = 0

    Dim iRow_Bypass_Loop As Integer
    Dim iChannel_Bypass_Loop As Integer
    Dim iZone_Loop As Integer
    Dim iZone_Channel_Loop As Integer

    Dim bOneShot_Sig As Boolean
    Dim bAutoSig_OneShot As Boolean
    Dim Counter, AutoSigDelay As Integer

    ''' <summary>
    ''' The three free-space flags start with only Good set, so the normal state is assumed until a
    ''' check says otherwise.
    ''' </summary>
    Dim bSigFreeSpaceGood As Boolean = True
    Dim bSigFreeSpaceLow As Boolean = False
    Dim bSigFreeSpaceOut As Boolean = False

    Dim bRetryAlarm, bGettingAlarmData As Boolean

    Dim bInitialRun As Boolean = True

    Dim WriteLoop As Integer
    Dim WriteInteger As Integer
    Dim SendLength As Integer
    Dim RetryCnts As Integer

    Dim iloopcounter As Integer
    Dim SigByteNumber As Integer
    Dim SigByte5, SigByte6 As Byte
    Dim SigByteOffset As Byte

    Dim OldBaud As Double

    Dim iBmarkSigChannel As Integer
    Dim iBmarkSigDegree As Integer
    Dim iBmarkSigByte As Integer

    Dim SerialBytes As Integer
    Dim SerialBytesThisRead As Integer
    Dim intbbyte1, intbbyte2 As Integer

    Dim SendLoop As Integer

    Dim ColumnByteOffset As Integer

    Dim Dummy_Hold_Value As Integer

    Dim JobChange1Done As Boolean
    Dim JobChange2Done As Boolean

    ''' <summary>
    ''' Like bHexBytes, this buffer holds 5001 bytes, indexed 0 through 5000.
    ''' </summary>
    Dim bytessent(5000) As Byte

    Dim bStartup_Pass As Boolean = True

    ''' <summary>
    ''' Each Main instance gets its own OPC data control, created during field initialization and
    ''' before InitializeComponent runs.
    ''' </summary>
    Public DataControl As New SoftwareToolbox.GUI.Extender.SWToolboxOPCDataControl

    ''' <summary>
    ''' All three stay Nothing until code creates and opens them. Any use before that raises
    ''' NullReferenceException.
    ''' </summary>
    Dim connRdr As SqlClient.SqlConnection = Nothing
    Dim connWrt As SqlClient.SqlConnection = Nothing
    Dim MyRdr As SqlClient.SqlDataReader = Nothing
    Public strSQLDataSourceConn As String

    Public bLocalLogin As Boolean = False

    ' Use these variables to save and restore form background colors
    Dim TonCornerNormalBackgndColor As Color = Color.Black
    Dim StatusWindowBackgndColor As Color = Color.Black
    Dim TonCornerNormalTextColor As Color = Color.LimeGreen
    Dim ButtonColorNormal As KnownColor = KnownColor.ButtonFace

    Dim mutex As MonoMutex
    ''' <summary>
    ''' A CancellationTokenSource cannot be reset once cancelled. After Cancel is called, any later
    ''' work that needs cancellation needs a new source.
    ''' </summary>
    Dim cancellationTokenSource As New CancellationTokenSource

    Private splashScreen As SplashScreen1

    ''' <summary>
    ''' Together the two constants give 4 × 8 = 32, the number of bits in a four-byte value.
    ''' </summary>
    Const bytesperlong As Integer = 4
    Const bitsperbyte As Integer = 8

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True. components can be Nothing
        ' when the designer registered nothing in it, which is why it is checked first.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This is called on every path, so the base Form always releases its window handle and
        ' controls, whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub

End Class
