''' <summary>
''' Line database stand-in: the SQL Server database swline that the instances of a line of presses
''' (started with /a=N) share, which cannot be had here. It answers the program's SqlClient over
''' TDS and keeps the data in MariaDB (LineDatabase).
'''   mono LineDatabaseStandIn.exe [--port N] [--mariadb HOST]
''' --port listens on 127.0.0.1:N (0 = a free port; the port is printed). It runs until it is stopped.
''' </summary>
Module StandInProgram

    Function Main(args As String()) As Integer
        Dim port = 1433, mariaDb = "127.0.0.1"
        For i = 0 To args.Length - 2 Step 2
            Select Case args(i)
                Case "--port" : port = CInt(args(i + 1))
                Case "--mariadb" : mariaDb = args(i + 1)
                Case Else
                    Console.Error.WriteLine("unknown option " & args(i))
                    Return 2
            End Select
        Next
        port = New LineDatabase(mariaDb).Listen(port)
        Console.WriteLine("line database stand-in: listening on 127.0.0.1:{0}", port)
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
        Return 0
    End Function

End Module
