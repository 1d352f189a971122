''' <summary>
''' Tonnage monitor stand-in (ZT-SLIM, rev2 binary link).
'''   mono MonitorStandIn.exe [--port N | --serial PATH] [--channels 5|10] [--address A] [--stroke-ms MS]
''' --port listens on 127.0.0.1:N (0 = a free port; the port is printed), --serial serves a serial
''' port such as one end of a socat pty pair. It runs until it is stopped.
''' </summary>
Module StandInProgram

    Function Main(args As String()) As Integer
        Dim tcpPort = 31000, serial As String = Nothing, channels = 5, address = 1, strokeMs = 3000
        For i = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--port" : tcpPort = CInt(args(i + 1))
                Case "--serial" : serial = args(i + 1)
                Case "--channels" : channels = CInt(args(i + 1))
                Case "--address" : address = CInt(args(i + 1))
                Case "--stroke-ms" : strokeMs = CInt(args(i + 1))
                Case Else
                    Console.Error.WriteLine("unknown option " & args(i))
                    Return 2
            End Select
        Next
        Dim monitor As New MonitorMap(address, channels)
        Dim link As New MonitorLink(monitor)
        If serial IsNot Nothing Then
            link.OpenSerial(serial)
            Console.WriteLine("monitor stand-in: address {0}, {1} channels, serial {2}", address, channels, serial)
        Else
            tcpPort = link.ListenTcp(tcpPort)
            Console.WriteLine("monitor stand-in: address {0}, {1} channels, listening on 127.0.0.1:{2}", address, channels, tcpPort)
        End If
        Dim press As New PressSim(monitor, strokeMs)
        press.Start()
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
        Return 0
    End Function

End Module
