Imports System.Net
Imports System.Net.Sockets
Imports System.Threading

''' <summary>
''' The monitor's end of the link: a TCP server on 127.0.0.1 (the program is the TCP client) or a
''' serial port. A request frame is every byte that arrives before an idle gap; its reply goes back
''' in one write.
''' </summary>
Public Class MonitorLink

    Const GapMs As Integer = 20
    ReadOnly Monitor As MonitorMap
    Dim Listener As TcpListener
    Dim Port As IO.Stream
    ReadOnly Pending As New List(Of Byte)
    Dim LastArrival As DateTime
    Dim Running As Boolean = True

    Public Sub New(monitor As MonitorMap)
        Me.Monitor = monitor
    End Sub

    ''' <summary>
    ''' Listens on 127.0.0.1:port (0 = any free port) and puts the address and port it really
    ''' listens on into the monitor's network registers. Returns the port.
    ''' </summary>
    Public Function ListenTcp(tcpPort As Integer) As Integer
        Listener = New TcpListener(IPAddress.Loopback, tcpPort)
        Listener.Start()
        Dim bound = CType(Listener.LocalEndpoint, IPEndPoint).Port
        Monitor.SetNetwork("127.0.0.1", bound, "255.255.255.0", "0.0.0.0")
        Dim t As New Thread(AddressOf AcceptLoop) With {.IsBackground = True}
        t.Start()
        Return bound
    End Function

    Private Sub AcceptLoop()
        While Running
            Dim client As TcpClient
            Try
                client = Listener.AcceptTcpClient()
            Catch ex As Exception
                Exit While
            End Try
            Dim t As New Thread(Sub() ServeClient(client)) With {.IsBackground = True}
            t.Start()
        End While
    End Sub

    Private Sub ServeClient(client As TcpClient)
        Console.WriteLine("client connected: " & client.Client.RemoteEndPoint.ToString())
        Dim stream = client.GetStream()
        Dim buf(65535) As Byte
        Try
            Do
                Dim n = stream.Read(buf, 0, buf.Length)
                If n <= 0 Then Exit Do
                Dim frame As New List(Of Byte)(buf.Take(n))
                While client.Client.Poll(GapMs * 1000, SelectMode.SelectRead)
                    n = stream.Read(buf, 0, buf.Length)
                    If n <= 0 Then Exit Do
                    frame.AddRange(buf.Take(n))
                End While
                Dim reply = Monitor.Handle(frame.ToArray())
                If reply IsNot Nothing Then stream.Write(reply, 0, reply.Length)
            Loop
        Catch ex As Exception
        End Try
        client.Close()
        Console.WriteLine("client gone")
    End Sub

    ''' <summary>
    ''' Serves a serial device such as one end of a socat pty pair, opened as the device file
    ''' (Mono's SerialPort cannot open a pseudo-terminal, which has no modem lines). A reader thread
    ''' collects what arrives; this loop cuts a frame at the idle gap.
    ''' </summary>
    Public Sub OpenSerial(path As String)
        Port = New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.ReadWrite, 1)
        Dim reader As New Thread(AddressOf SerialReceive) With {.IsBackground = True}
        reader.Start()
        Dim t As New Thread(AddressOf SerialLoop) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub SerialReceive()
        Dim buf(65535) As Byte
        Try
            Do
                Dim n = Port.Read(buf, 0, buf.Length)
                If n <= 0 Then Exit Do
                SyncLock Pending
                    Pending.AddRange(buf.Take(n))
                    LastArrival = DateTime.Now
                End SyncLock
            Loop
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SerialLoop()
        While Running
            Dim frame As Byte() = Nothing
            SyncLock Pending
                If Pending.Count > 0 AndAlso (DateTime.Now - LastArrival).TotalMilliseconds >= GapMs Then
                    frame = Pending.ToArray()
                    Pending.Clear()
                End If
            End SyncLock
            If frame Is Nothing Then
                Thread.Sleep(2)
                Continue While
            End If
            Dim reply = Monitor.Handle(frame)
            If reply IsNot Nothing Then
                Port.Write(reply, 0, reply.Length)
                Port.Flush()
            End If
        End While
    End Sub

    Public Sub Close()
        Running = False
        If Listener IsNot Nothing Then Listener.Stop()
        If Port IsNot Nothing Then Port.Close()
    End Sub

End Class
