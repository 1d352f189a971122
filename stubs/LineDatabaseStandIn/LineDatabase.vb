' Stands in for the SQL Server that holds the line database swline (the Status table that the
' instances of a line of presses share), which cannot be had here: the program reaches it with
' System.Data.SqlClient, so this answers over TDS and keeps the data in MariaDB.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading
Imports MySql.Data.MySqlClient

''' <summary>
''' A TDS server (MS-TDS) on 127.0.0.1 with only what the program's SqlClient calls need: pre-login
''' without encryption, a SQL login, SQL batches and sp_executesql with string and integer
''' parameters. Each client connection is one MariaDB session, opened with the login's user,
''' password and database; every statement goes to it unchanged, with its parameters.
''' </summary>
Public Class LineDatabase

    ' TDS message types (packet header) and tokens.
    Const SqlBatch As Byte = 1, Rpc As Byte = 3, Reply As Byte = 4, Login7 As Byte = &H10, PreLogin As Byte = &H12
    Const DoneToken As Byte = &HFD, DoneProc As Byte = &HFE, DoneInProc As Byte = &HFF
    Const DoneMore = 1, DoneError = 2, DoneCount = &H10, CmdSelect = &HC1
    ' SQL_Latin1_General_CP1_CI_AS: LCID 1033, case-insensitive, sort id 52 (code page 1252).
    Shared ReadOnly Collation As Byte() = {&H9, &H4, &HD0, &H0, &H34}

    ReadOnly MariaDbHost As String

    Public Sub New(Optional mariaDbHost As String = "127.0.0.1")
        Me.MariaDbHost = mariaDbHost
    End Sub

    ''' <summary>Listens on 127.0.0.1:port (0 = any free port) and returns the port.</summary>
    Public Function Listen(port As Integer) As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Dim accept As New Thread(Sub()
                                     Do
                                         Dim session As New Thread(AddressOf Serve) With {.IsBackground = True}
                                         session.Start(listener.AcceptTcpClient())
                                     Loop
                                 End Sub) With {.IsBackground = True}
        accept.Start()
        Return CType(listener.LocalEndpoint, IPEndPoint).Port
    End Function

    ' One client connection: its messages in turn, each answered with one reply message.
    Private Sub Serve(client As Object)
        Dim db As MySqlConnection = Nothing
        Try
            Using tcp = CType(client, TcpClient), stream = tcp.GetStream()
                Do
                    Dim type As Byte
                    Dim message = ReadMessage(stream, type)
                    If message Is Nothing Then Exit Do
                    Dim reply As New MemoryStream()
                    Dim w As New BinaryWriter(reply)
                    Select Case type
                        Case PreLogin
                            WritePreLogin(w)
                        Case Login7
                            db = Login(message, w)
                        Case SqlBatch
                            ' ALL_HEADERS (its DWORD length counts itself), then the UCS-2 text.
                            Dim headers = BitConverter.ToInt32(message, 0)
                            Execute(db, Encoding.Unicode.GetString(message, headers, message.Length - headers), New Dictionary(Of String, Object), False, w)
                        Case Rpc
                            ExecuteRpc(db, message, w)
                        Case Else
                            WriteError(w, 50000, 16, "The line database stand-in does not take TDS message type " & type, DoneToken)
                    End Select
                    Send(stream, reply.ToArray())
                    If type = Login7 And db Is Nothing Then Exit Do
                Loop
            End Using
        Catch ex As Exception                       ' the client went away, or sent what is not TDS
        Finally
            If db IsNot Nothing Then db.Dispose()
        End Try
    End Sub

    ' A message: the data of its packets up to the one with end-of-message (status bit 0x01). The
    ' reset-connection bit (0x08) is ignored: each connection keeps its MariaDB session.
    Private Shared Function ReadMessage(stream As Stream, ByRef type As Byte) As Byte()
        Dim data As New MemoryStream()
        Dim header(7) As Byte
        Do
            If Not ReadFully(stream, header) Then Return Nothing
            type = header(0)
            Dim body(header(2) * 256 + header(3) - 9) As Byte
            If Not ReadFully(stream, body) Then Return Nothing
            data.Write(body, 0, body.Length)
        Loop Until (header(1) And 1) = 1
        Return data.ToArray()
    End Function

    Private Shared Function ReadFully(stream As Stream, buffer As Byte()) As Boolean
        Dim got = 0
        While got < buffer.Length
            Dim n = stream.Read(buffer, got, buffer.Length - got)
            If n <= 0 Then Return False
            got += n
        End While
        Return True
    End Function

    ' The reply in packets of at most 4096 bytes, TDS's default packet size (no other is negotiated).
    Private Shared Sub Send(stream As Stream, data As Byte())
        Dim offset = 0, packetId = 1, last = False
        Do
            Dim n = Math.Min(4096 - 8, data.Length - offset)
            last = offset + n = data.Length
            Dim header As Byte() = {Reply, If(last, 1, 0), (n + 8) >> 8, (n + 8) And 255, 0, 0, packetId And 255, 0}
            stream.Write(header, 0, 8)
            stream.Write(data, offset, n)
            offset += n
            packetId += 1
        Loop Until last
    End Sub

    ' PRELOGIN reply: option list (token, big-endian offset and length), terminator, then the data:
    ' VERSION 11.0, ENCRYPTION = ENCRYPT_NOT_SUP (the link stays unencrypted), INSTOPT 0, THREADID, MARS 0.
    Private Shared Sub WritePreLogin(w As BinaryWriter)
        Dim options = {New Byte() {11, 0, 0, 0, 0, 0}, New Byte() {2}, New Byte() {0}, New Byte() {0, 0, 0, 0}, New Byte() {0}}
        Dim offset = options.Length * 5 + 1
        For i = 0 To options.Length - 1
            w.Write(New Byte() {i, offset >> 8, offset And 255, 0, options(i).Length})
            offset += options(i).Length
        Next
        w.Write(CByte(&HFF))
        For Each value In options
            w.Write(value)
        Next
    End Sub

    ' LOGIN7: UserName, Password and Database at the offsets (USHORT) and lengths (characters)
    ' at 40, 44 and 68. The password is obfuscated (each byte's nibbles swapped, then XOR 0xA5),
    ' undone here. Opens the MariaDB session; returns Nothing when MariaDB refuses the login.
    Private Function Login(message As Byte(), w As BinaryWriter) As MySqlConnection
        Dim field = Function(at As Integer) Encoding.Unicode.GetString(message, BitConverter.ToUInt16(message, at), 2 * BitConverter.ToUInt16(message, at + 2))
        Dim user = field(40), database = field(68)
        Dim password(2 * BitConverter.ToUInt16(message, 46) - 1) As Byte
        For i = 0 To password.Length - 1
            Dim b = message(BitConverter.ToUInt16(message, 44) + i) Xor &HA5
            password(i) = ((b << 4) Or (b >> 4)) And 255
        Next
        Dim settings As New MySqlConnectionStringBuilder With {.Server = MariaDbHost, .UserID = user, .Password = Encoding.Unicode.GetString(password), .Database = database, .Pooling = False}
        Dim db As New MySqlConnection(settings.ConnectionString)
        Try
            db.Open()
            ' T-SQL string literals know no backslash escapes.
            Using mode As New MySqlCommand("SET SESSION sql_mode = CONCAT(@@sql_mode, ',NO_BACKSLASH_ESCAPES')", db)
                mode.ExecuteNonQuery()
            End Using
        Catch ex As Exception
            db.Dispose()
            WriteError(w, 18456, 14, "Login failed for user '" & user & "'. " & ex.Message, DoneToken)
            Return Nothing
        End Try
        WriteEnvChange(w, 1, Encoding.Unicode.GetBytes(database), isText:=True)
        WriteEnvChange(w, 7, Collation, isText:=False)
        Dim name = Encoding.Unicode.GetBytes("LineDatabaseStandIn")
        ' LOGINACK: interface SQL_TSQL, TDS 7.4, the server's name and version.
        w.Write(CByte(&HAD))
        w.Write(CUShort(1 + 4 + 1 + name.Length + 4))
        w.Write(New Byte() {1, &H74, 0, 0, 4, name.Length \ 2})
        w.Write(name)
        w.Write(New Byte() {11, 0, 0, 0})
        WriteDone(w, DoneToken, 0, 0, 0)
        Return db
    End Function

    ' ENVCHANGE with a new value (B_VARCHAR, or B_VARBYTE for the collation) and an empty old one.
    Private Shared Sub WriteEnvChange(w As BinaryWriter, type As Byte, value As Byte(), isText As Boolean)
        w.Write(CByte(&HE3))
        w.Write(CUShort(1 + 1 + value.Length + 1))
        w.Write(New Byte() {type, If(isText, value.Length \ 2, value.Length)})
        w.Write(value)
        w.Write(CByte(0))
    End Sub

    ' RPC: ALL_HEADERS, then only sp_executesql by its id (ProcIDSwitch 0xFFFF, id 10) with its
    ' positional @stmt and @params and the named parameters after them.
    Private Shared Sub ExecuteRpc(db As MySqlConnection, message As Byte(), w As BinaryWriter)
        Dim at = BitConverter.ToInt32(message, 0)
        If BitConverter.ToUInt16(message, at) <> &HFFFF Or BitConverter.ToUInt16(message, at + 2) <> 10 Then
            WriteError(w, 2812, 16, "The line database stand-in runs only sp_executesql.", DoneProc)
            Return
        End If
        at += 6                                     ' ProcIDSwitch, ProcID, OptionFlags
        Dim values As New List(Of KeyValuePair(Of String, Object))
        Try
            While at < message.Length
                Dim name = Encoding.Unicode.GetString(message, at + 1, 2 * message(at))
                at += 1 + 2 * message(at) + 1          ' name, StatusFlags
                values.Add(New KeyValuePair(Of String, Object)(name, ReadValue(message, at)))
            End While
        Catch ex As NotSupportedException
            WriteError(w, 50000, 16, ex.Message, DoneProc)
            Return
        End Try
        Execute(db, values(0).Value, values.Skip(2).ToDictionary(Function(p) p.Key, Function(p) p.Value), True, w)
    End Sub

    ' A parameter's TYPE_INFO and value: INTN, or NVARCHAR/VARCHAR (NCHAR/CHAR) up to 8000 bytes.
    Private Shared Function ReadValue(message As Byte(), ByRef at As Integer) As Object
        Dim type = message(at)
        Select Case type
            Case &H26
                Dim length = message(at + 2)
                at += 3 + length
                Select Case length
                    Case 0 : Return DBNull.Value
                    Case 1 : Return message(at - 1)
                    Case 2 : Return BitConverter.ToInt16(message, at - 2)
                    Case 4 : Return BitConverter.ToInt32(message, at - 4)
                    Case Else : Return BitConverter.ToInt64(message, at - 8)
                End Select
            Case &HE7, &HEF, &HA7, &HAF
                If BitConverter.ToUInt16(message, at + 1) = &HFFFF Then Throw New NotSupportedException("The line database stand-in takes no (max) parameters.")
                Dim length = BitConverter.ToUInt16(message, at + 8)
                at += 10
                If length = &HFFFF Then Return DBNull.Value
                at += length
                Dim text = If(type = &HE7 Or type = &HEF, Encoding.Unicode, Encoding.GetEncoding(1252))
                Return text.GetString(message, at - length, length)
        End Select
        Throw New NotSupportedException("The line database stand-in takes no parameter of TDS type 0x" & Hex(type) & ".")
    End Function

    ' Runs one statement on the MariaDB session: a result set as COLMETADATA and ROWs (integers
    ' as INTN, everything else as NVARCHAR), then DONE (DONEINPROC, RETURNSTATUS and DONEPROC for
    ' an RPC) with the row count; a MariaDB error as an ERROR token (its number, severity 16).
    Private Shared Sub Execute(db As MySqlConnection, sql As String, parameters As Dictionary(Of String, Object), isRpc As Boolean, w As BinaryWriter)
        Dim start = w.BaseStream.Position, count = 0L, curCmd = 0
        Try
            Using cmd As New MySqlCommand(sql, db)
                For Each p In parameters
                    cmd.Parameters.AddWithValue(p.Key, p.Value)
                Next
                ' Prepared, the values go to MariaDB as they are: MySql.Data would escape them in the
                ' text with backslashes, which NO_BACKSLASH_ESCAPES reads otherwise.
                If parameters.Count > 0 Then cmd.Prepare()
                Using reader = cmd.ExecuteReader()
                    If reader.FieldCount > 0 Then
                        curCmd = CmdSelect
                        Dim sizes = Enumerable.Range(0, reader.FieldCount).Select(Function(i) IntegerSize(reader.GetFieldType(i))).ToArray()
                        WriteColumns(w, reader, sizes)
                        While reader.Read()
                            WriteRow(w, reader, sizes)
                            count += 1
                        End While
                    End If
                    reader.Close()
                    If curCmd = 0 Then count = Math.Max(reader.RecordsAffected, 0)
                End Using
            End Using
        Catch ex As Exception
            w.BaseStream.SetLength(start)
            w.BaseStream.Position = start
            Dim number = If(TypeOf ex Is MySqlException, CType(ex, MySqlException).Number, 50000)
            WriteError(w, number, 16, ex.Message, If(isRpc, DoneProc, DoneToken))
            Return
        End Try
        If isRpc Then
            WriteDone(w, DoneInProc, DoneMore Or DoneCount, curCmd, count)
            w.Write(CByte(&H79))                    ' RETURNSTATUS 0
            w.Write(0)
            WriteDone(w, DoneProc, 0, 0, 0)
        Else
            WriteDone(w, DoneToken, DoneCount, curCmd, count)
        End If
    End Sub

    ' The INTN size of a column of this type, or 0 for a column sent as NVARCHAR.
    Private Shared Function IntegerSize(type As Type) As Integer
        If {GetType(SByte), GetType(Byte), GetType(Short), GetType(UShort), GetType(Integer)}.Contains(type) Then Return 4
        If {GetType(UInteger), GetType(Long), GetType(ULong)}.Contains(type) Then Return 8
        Return 0
    End Function

    ' COLMETADATA: per column UserType 0, Flags nullable, TYPE_INFO (INTN, or NVARCHAR(4000) with
    ' the collation) and the name.
    Private Shared Sub WriteColumns(w As BinaryWriter, reader As MySqlDataReader, sizes As Integer())
        w.Write(CByte(&H81))
        w.Write(CUShort(sizes.Length))
        For i = 0 To sizes.Length - 1
            w.Write(0)
            w.Write(CUShort(1))
            If sizes(i) > 0 Then
                w.Write(New Byte() {&H26, sizes(i)})
            Else
                w.Write(CByte(&HE7))
                w.Write(CUShort(8000))
                w.Write(Collation)
            End If
            Dim name = reader.GetName(i)
            w.Write(CByte(name.Length))
            w.Write(Encoding.Unicode.GetBytes(name))
        Next
    End Sub

    Private Shared Sub WriteRow(w As BinaryWriter, reader As MySqlDataReader, sizes As Integer())
        w.Write(CByte(&HD1))
        For i = 0 To sizes.Length - 1
            If reader.IsDBNull(i) Then
                If sizes(i) > 0 Then w.Write(CByte(0)) Else w.Write(CUShort(&HFFFF))
            ElseIf sizes(i) = 4 Then
                w.Write(CByte(4))
                w.Write(Convert.ToInt32(reader.GetValue(i)))
            ElseIf sizes(i) = 8 Then
                w.Write(CByte(8))
                w.Write(Convert.ToInt64(reader.GetValue(i)))
            Else
                Dim text = Encoding.Unicode.GetBytes(Left(Convert.ToString(reader.GetValue(i), Globalization.CultureInfo.InvariantCulture), 4000))
                w.Write(CUShort(text.Length))
                w.Write(text)
            End If
        Next
    End Sub

    ' ERROR (number, state 1, class, message, no server or procedure name, line 1) and the DONE
    ' token (DONE or DONEPROC) with DONE_ERROR, so that the client raises a SqlException.
    Private Shared Sub WriteError(w As BinaryWriter, number As Integer, severity As Byte, message As String, done As Byte)
        w.Write(CByte(&HAA))
        w.Write(CUShort(4 + 1 + 1 + 2 + 2 * message.Length + 1 + 1 + 4))
        w.Write(number)
        w.Write(New Byte() {1, severity})
        w.Write(CUShort(message.Length))
        w.Write(Encoding.Unicode.GetBytes(message))
        w.Write(New Byte() {0, 0})
        w.Write(1)
        WriteDone(w, done, DoneError, 0, 0)
    End Sub

    ' DONE, DONEPROC or DONEINPROC: status, current command, row count (ULONGLONG since TDS 7.2).
    Private Shared Sub WriteDone(w As BinaryWriter, token As Byte, status As Integer, curCmd As Integer, count As Long)
        w.Write(token)
        w.Write(CUShort(status))
        w.Write(CUShort(curCmd))
        w.Write(count)
    End Sub

End Class
