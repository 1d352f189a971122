' Holds the form's serial port, its network-watch timer and shared TCP state: a client, a mode
' string, a connected flag, a connect-signal event and a stopwatch paired with a limit of 2000.
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Threading
Imports System.Timers
Imports System.Net.Sockets
Imports Microsoft.Win32

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Public WithEvents Serial As MonoSerialPort
    Public WithEvents tmrNetWatch As System.Windows.Forms.Timer

    Public Shared myTcpClient As TcpClient = Nothing
    Public Shared netMode As String = "TCP"
    Public Shared bTCPconnected As Boolean = False
    ''' <summary>
    ''' Created unsignaled (False), so any wait on it blocks until Set is called.
    ''' </summary>
    Public Shared tcpClientConnected As New ManualResetEvent(False)

    ' ------------------------################# Network Communication Code ################--------------------------
    Private Shared swNetComm As Stopwatch = New Stopwatch
    Private Shared netCommTmrLimit As Integer = 2000

End Class
