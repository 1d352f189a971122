' Runs the timed poll cycle between this form and a monitor reached over a serial port or a TCP
' stream, and picks one of three modes on each tick. With communications running and bit 38 of
' Write_bits clear, it sends requests through SendSerial and checks on later ticks for a reply. It
' hands that reply to GetTheData2 or to a signature reader, saves automatic signature files while
' disk space allows, and raises a communications error when too many ticks pass without a reply.
' With bit 38 set, it searches for the device, either by reopening the serial port at a series of
' baud rates or by resending over TCP, and lets GetFindSlimData or GetFindSlimDataAscii handle an
' answer. With communications stopped, it applies a queued serial port change and clears every
' pending write bit. The counters CntsToReceive, TryCounts and FindTry and the flags DataGot and
' GettingSigs carry the state from one tick to the next.
Imports System.Threading
Imports Microsoft.Win32
Imports System.IO
Imports System.IO.Ports
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Net.Sockets
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A request sent on one tick is read on a later tick. CntsToReceive counts the ticks waited
    ''' since the last reply and drives both the transmit/receive icons and the timeout.
    ''' </summary>
    Private Sub SendTimer_Tick(sender As System.Object, e As System.EventArgs) Handles SendTimer.Tick
        'send the request to the PLC for data
        'The PLC will respond in "DataReceived" sub
        Dim d As Integer = 41


        ' Both operands of And and Or are evaluated. The block needs communications switched on
        ' and either an open serial port or a connected TCP link; otherwise the Else at the end
        ' clears the write bits.
        If ComStartStop And (Serial.IsOpen Or bTCPconnected) Then

            ' Write_bits(38) set means search mode. Clear means normal polling of a monitor that
            ' has already been found.
            If Not Write_bits(38) Then     'Bit 39 is Find Monitor bit


                ' A nonzero count means a request is still outstanding, so the transmit icon is
                ' lit. Zero means the previous tick took in a reply, so the receive icon is lit.
                If CntsToReceive <> 0 Then
                    imgTransmit.ImageLocation = My.Application.Info.DirectoryPath + "\images\transmit_on.gif"
                    imgReceive.ImageLocation = My.Application.Info.DirectoryPath + "\images\transmit_off.gif"
                Else
                    imgTransmit.ImageLocation = My.Application.Info.DirectoryPath + "\images\transmit_off.gif"
                    imgReceive.ImageLocation = My.Application.Info.DirectoryPath + "\images\transmit_on.gif"
                End If


                ' The timeout, in ticks, depends on what is being requested: 65 while filling the
                ' map, 150 while reading signatures, and 20 otherwise. With 20, a reply that has
                ' not been read by the twentieth tick after the request sends control into the
                ' error block below.
                If FillMap Then
                    ComErrorCnts = 65
                Else
                    If GettingSigs Then
                        ComErrorCnts = 150
                    Else
                        ComErrorCnts = 20
                    End If

                End If
                ' When DataReceived is true, the next request goes out at once and the receive
                ' markers are cleared, so a fresh reply is awaited.
                If DataReceived Then
                    If ComStartStop Then SendSerial()
                    DataGot = False
                    TCPBytesRead = 0
                End If
                ' Incremented on every polling tick and reset to 0 only when a reply is read or
                ' the timeout fires.
                CntsToReceive = CntsToReceive + 1


                ' On the serial link, a reply counts as complete once the buffered byte count
                ' reaches ReceivedBytesThreshold, which serves here as the expected reply length.
                ' Fewer bytes leave the count running toward the timeout.
                If Serial.IsOpen Then
                    'This is my original system: the tracking number indicates how many bytes should be received 
                    If Serial.BytesToRead >= Serial.ReceivedBytesThreshold Then
                        If ComStartStop Then
                            ' Normal process data goes to GetTheData2. While GettingSigs is set,
                            ' the reply is read as signature data instead.
                            If Not GettingSigs Then
                                GetTheData2()

                            Else

                                ' bRev2 picks the reader that matches the reply format.
                                ' GettingSigs is cleared after either one, so the next reply is
                                ' read as process data again.
                                If bRev2 Then
                                    GetSWSXSigData()
                                Else
                                    GetSIGSigData()
                                End If
                                GettingSigs = False
                                ' A save happens only when automatic signatures are enabled and a
                                ' request for one is pending. The request flag is cleared first,
                                ' so one reply produces one save.
                                If Software_Auto_Sig And bAutoSigRequested Then
                                    bAutoSigRequested = False
                                    ' With Software_Limit_Sigs set, the file is saved with no disk
                                    ' space check and the daily timer is stopped. Otherwise the
                                    ' free space decides.
                                    If Software_Limit_Sigs Then
                                        If tmrDaily.Enabled Then tmrDaily.Enabled = False
                                        Signature.Save_Auto_Signature_File()
                                        If bSaveCSVsigs Then
                                            Signature.Save_Auto_Signature_File_CSV()
                                        End If
                                    Else        'append to file until max bytes and then stop
                                        Dim FreeBytes As Double
                                        ' The free space is compared first with SigStoreLowMBytes
                                        ' and then with SigStoreOutMBytes, which gives three
                                        ' states: good, low or out.
                                        FreeBytes = Get_Sig_Storage_Free_Space()
                                        If FreeBytes > SigStoreLowMBytes Then
                                            bSigFreeSpaceGood = True
                                            bSigFreeSpaceLow = False
                                            bSigFreeSpaceOut = False
                                            tmrDaily.Enabled = False
                                        ElseIf FreeBytes > SigStoreOutMBytes Then
                                            ' The low warning shows only on the change from good
                                            ' to low; while the state stays low, bSigFreeSpaceGood
                                            ' is already False and no message appears. For
                                            ' example, a save above the first threshold sets good.
                                            ' A later save between the two thresholds shows the
                                            ' warning once and starts tmrDaily. The next save in
                                            ' that same range shows nothing.
                                            If bSigFreeSpaceGood Then
                                                SigStorageLow_Msg.Show()
                                                tmrDaily.Enabled = True
                                            End If
                                            bSigFreeSpaceGood = False
                                            bSigFreeSpaceLow = True
                                            bSigFreeSpaceOut = False
                                        Else
                                            ' The empty warning shows only on the first pass into
                                            ' the out state. bSigFreeSpaceLow also stays True
                                            ' here, so out also counts as low.
                                            If Not bSigFreeSpaceOut Then
                                                SigStorageEmpty_Msg.Show()
                                                tmrDaily.Enabled = True
                                            End If
                                            bSigFreeSpaceGood = False
                                            bSigFreeSpaceLow = True
                                            bSigFreeSpaceOut = True
                                        End If
                                        'is it OK to write the file to the disk - check if disk space exists then save
                                        If Not bSigFreeSpaceOut Then
                                            ' Nothing is written once the out state is reached,
                                            ' but the low state still saves.
                                            Signature.Save_Auto_Signature_File()
                                            If bSaveCSVsigs Then
                                                Signature.Save_Auto_Signature_File_CSV()
                                            End If
                                        End If
                                    End If
                                End If

                            End If
                        End If
                        ' Marking a reply as read and zeroing the wait count keeps the timeout
                        ' below from firing on this tick.
                        DataGot = True
                        CntsToReceive = 0
                    End If

                Else
                    ' The TCP branch mirrors the serial branch with two differences: any waiting
                    ' data counts as a reply, and the poll timer is paused around the signature
                    ' read.
                    Try
                        ' DataAvailable only tells that some bytes are waiting, not that a whole
                        ' reply has arrived.
                        If myTcpStream.DataAvailable = True Then
                            If ComStartStop Then
                                If Not GettingSigs Then
                                    GetTheData2()

                                Else
                                    ' The poll timer is stopped for the signature read and
                                    ' restarted after it. If either read throws, the Catch
                                    ' restarts it.
                                    SendTimer.Enabled = False
                                    If bRev2 Then
                                        GetSWSXSigData()
                                    Else
                                        GetSIGSigData()
                                    End If
                                    ' This line is reached only if the reader returns normally. An
                                    ' exception jumps to the Catch, which switches the timer back
                                    ' on.
                                    SendTimer.Enabled = True
                                    GettingSigs = False
                                    If Software_Auto_Sig And bAutoSigRequested Then
                                        bAutoSigRequested = False
                                        If Software_Limit_Sigs Then
                                            If tmrDaily.Enabled Then tmrDaily.Enabled = False
                                            Signature.Save_Auto_Signature_File()
                                            If bSaveCSVsigs Then
                                                Signature.Save_Auto_Signature_File_CSV()
                                            End If
                                        Else        'append to file until max bytes and then stop
                                            Dim FreeBytes As Double
                                            FreeBytes = Get_Sig_Storage_Free_Space()
                                            If FreeBytes > SigStoreLowMBytes Then
                                                bSigFreeSpaceGood = True
                                                bSigFreeSpaceLow = False
                                                bSigFreeSpaceOut = False
                                                tmrDaily.Enabled = False
                                            ElseIf FreeBytes > SigStoreOutMBytes Then
                                                If bSigFreeSpaceGood Then
                                                    SigStorageLow_Msg.Show()
                                                    tmrDaily.Enabled = True
                                                End If
                                                bSigFreeSpaceGood = False
                                                bSigFreeSpaceLow = True
                                                bSigFreeSpaceOut = False
                                            Else
                                                If Not bSigFreeSpaceOut Then
                                                    SigStorageEmpty_Msg.Show()
                                                    tmrDaily.Enabled = True
                                                End If
                                                bSigFreeSpaceGood = False
                                                bSigFreeSpaceLow = True
                                                bSigFreeSpaceOut = True
                                            End If
                                            'is it OK to write the file to the disk - check if disk space exists then save
                                            If Not bSigFreeSpaceOut Then
                                                Signature.Save_Auto_Signature_File()
                                                If bSaveCSVsigs Then
                                                    Signature.Save_Auto_Signature_File_CSV()
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                            DataGot = True
                            CntsToReceive = 0
                        End If
                    Catch ex As Exception
                        ' Any exception in the TCP receive path, including one from a save, is
                        ' shown in full and the timer is switched back on. DataGot and
                        ' CntsToReceive are left as they were, so the timeout keeps counting.
                        MsgBox(ex.ToString)
                        SendTimer.Enabled = True

                    End Try

                End If

                ' Reached when no reply has been read within ComErrorCnts ticks.
                If CntsToReceive >= ComErrorCnts Then


                    ' The delay counter rises 1, 2, 3, 4 and then stays at 4. This method never
                    ' lowers it, so the message block runs only on the pass where it becomes 3,
                    ' and the first two timeouts pass without a message.
                    serial_comm_error_delay += 1        'wait to give an alarm as there are too many false errors
                    If serial_comm_error_delay > 4 Then serial_comm_error_delay = 4
                    If serial_comm_error_delay = 3 Then
                        ' DataGot False means no reply has been read since it was last cleared. On
                        ' serial, the message shows the expected and the buffered byte counts,
                        ' which separates a short reply from no reply at all.
                        If Not DataGot Then
                            ' With the serial port closed, the link being reported is the network
                            ' one.
                            If Serial.IsOpen Then
                                If Language = "English" Then
                                    Write_Monitor_Window("Communications Error - Bytes To Read: " & Serial.ReceivedBytesThreshold & "    Bytes In Buffer: " & Serial.BytesToRead)
                                    Write_Log("Communications Error - Bytes To Read: " & Serial.ReceivedBytesThreshold & "    Bytes In Buffer: " & Serial.BytesToRead)
                                ElseIf Language = "Espanol" Then
                                    Write_Monitor_Window("Error de comunicacion - Bytes por leer: " & Serial.ReceivedBytesThreshold & "    Bytes en buffer: " & Serial.BytesToRead)
                                    Write_Log("Error de comunicacion - Bytes por leer: " & Serial.ReceivedBytesThreshold & "    Bytes en buffer: " & Serial.BytesToRead)
                                Else
                                    Write_Monitor_Window("Communications Error - Bytes To Read: " & Serial.ReceivedBytesThreshold & "    Bytes In Buffer: " & Serial.BytesToRead)  'add these for checking what is causing bad counts issue
                                    Write_Log("Communications Error - Bytes To Read: " & Serial.ReceivedBytesThreshold & "    Bytes In Buffer: " & Serial.BytesToRead)
                                End If
                            Else
                                If Language = "English" Then
                                    Write_Monitor_Window("Communications Error - Check Interface")  'add these for checking what is causing bad counts issue
                                    Write_Log("Communications Error - Check Interface")
                                ElseIf Language = "Espanol" Then
                                    Write_Monitor_Window("Error de comunicacion - Comprobar interfaz")  'add these for checking what is causing bad counts issue
                                    Write_Log("Error de comunicacion - Comprobar interfaz")
                                Else
                                    Write_Monitor_Window("Communications Error - Check Interface")  'add these for checking what is causing bad counts issue
                                    Write_Log("Communications Error - Check Interface")
                                End If

                                ' On network hardware, the connection is also stopped and marked
                                ' down after the message.
                                If Hardware_Enet Then
                                    StopNetComms()
                                    bNetworkConnected = False
                                End If

                            End If
                        Else
                            ' DataGot True means a reply was read since the flag was last cleared,
                            ' but the current request still timed out.
                            If Language = "English" Then
                                Write_Monitor_Window("Communications Error - Cannot get data")  'add these for checking what is causing bad counts issue
                                Write_Log("Communications Error - Cannot get data")
                            ElseIf Language = "Espanol" Then
                                Write_Monitor_Window("Error de comunicacion - No puedo obtener datos")  'add these for checking what is causing bad counts issue
                                Write_Log("Error de comunicacion - No puedo obtener datos")
                            Else
                                Write_Monitor_Window("Communications Error - Cannot get data")  'add these for checking what is causing bad counts issue
                                Write_Log("Communications Error - Cannot get data")
                            End If
                        End If
                        ' tmrAlarm is started only together with a message. The lines below run on
                        ' every timeout.
                        tmrAlarm.Enabled = True
                    End If

                    ' Every timeout sets the alarm and error flags, restarts the wait count and
                    ' sends a new request, so polling carries on after an error.
                    Alarm_Mode = True           'this line controls the serial com icon - serial err
                    CntsToReceive = 0
                    Commerror = True
                    If Hardware_Enet And bTCPconnected And bRev2 Then
                        Slim_Address = 255
                    End If
                    If ComStartStop Then SendSerial()
                    DataGot = False
                End If

            Else    'FindSlim

                ' The serial search steps the port through baud rates. The ethernet branch below
                ' searches over TCP without changing any link setting.
                If Hardware_Serial Then

                    If bRev2 Then

                        ' d is the exact reply length expected from the search request: 6 bytes,
                        ' or 16 for models 10 and 11. A reply of any other length is not read, and
                        ' the port is cleared at the next baud step.
                        d = 6
                        'find the monitor

                        If iMonModel = 11 Or iMonModel = 10 Then
                            d = 16
                        End If

                        ' TryCounts 0 is the tick on which the port is reopened, so no reply is
                        ' checked on that tick.
                        If TryCounts <> 0 AndAlso Serial.BytesToRead = d Then
                            GetFindSlimData()
                        End If
                        ' Each baud step gets 12 ticks before FindTry moves on.
                        If TryCounts >= 12 Then
                            TryCounts = 0
                            FindTry += 1
                        End If


                        ' On the first tick of each step the input buffer is cleared, the port is
                        ' closed and reopened at the new rate, and the search request is sent.
                        If TryCounts = 0 Then
                            Serial.DiscardInBuffer()
                            If Serial.IsOpen = True Then Serial.Close()
                            Try
                                With Serial
                                    .PortName = ComPort
                                    ' Each baud rate is tried in two steps in a row. FindTry 0 and
                                    ' 1 both use 38400 with the slow interval, FindTry 3 uses
                                    ' 57600 with the fast one, and the rates climb to 460800 by
                                    ' FindTry 8 and 9.
                                    Select Case FindTry

                                        Case 0, 1
                                            .BaudRate = 38400
                                            SendTimer.Interval = sendTimerInterval_Slow
                                        Case 2, 3
                                            .BaudRate = 57600
                                            SendTimer.Interval = sendTimerInterval_Fast
                                        Case 4, 5
                                            .BaudRate = 115200
                                            SendTimer.Interval = sendTimerInterval_Fast
                                        Case 6, 7
                                            .BaudRate = 230400
                                            SendTimer.Interval = sendTimerInterval_Fast
                                        Case 8, 9
                                            .BaudRate = 460800
                                            SendTimer.Interval = sendTimerInterval_Fast
                                        ' At FindTry 10 the search gives up and clears bit 38. No
                                        ' baud case matches, so the port keeps the rate it last
                                        ' had.
                                        Case 10
                                            MsgBox("Tonnage Monitor Not Found")
                                            Write_bits(38) = False
                                            Child_Configure.Label13.Visible = False
                                    End Select
                                    ' The frame is fixed at 8 data bits, no parity and one stop
                                    ' bit for every rate.
                                    .Parity = Parity.None
                                    .DataBits = 8
                                    .StopBits = StopBits.One
                                    .Open()
                                    Serial.DiscardOutBuffer()
                                    SendSerial()

                                    ' The label is visible only while searching, so it hides once
                                    ' bit 38 has been cleared at FindTry 10.
                                    Child_Configure.Label13.Visible = Write_bits(38)
                                    If Language = "English" Then
                                        Child_Configure.Label13.Text = "Checking For Device At Baud Rate: " & Serial.BaudRate
                                    ElseIf Language = "Espanol" Then
                                        Child_Configure.Label13.Text = "Verificando el dispositivo en Baud rate: " & Serial.BaudRate
                                    Else
                                        Child_Configure.Label13.Text = "Checking For Device At Baud Rate: " & Serial.BaudRate
                                    End If

                                End With

                            Catch tex As Exception
                                ' A failure after FindTry 5, which is at 230400 or above, is
                                ' reported as the device not being found; earlier failures show
                                ' the exception. Either way the search ends, because bit 38 is
                                ' cleared.
                                If FindTry > 5 Then
                                    MsgBox("Tonnage Monitor Not Found")
                                Else
                                    MsgBox(tex.ToString)
                                End If
                                Child_Configure.Label13.Visible = False
                                Write_bits(38) = False

                            End Try
                        End If   'trycounts = 0 

                    Else 'not rev2 - an older monitor
                        ' Older monitors answer the search with an ASCII reply of 41 bytes, or 49
                        ' for models 2 and 3.
                        d = 41
                        If iMonModel = 3 Then       'mungo
                            d = d + 8
                        End If
                        If iMonModel = 2 Then       'pup
                            d = d + 8
                        End If
                        'find the monitor
                        If TryCounts <> 0 AndAlso Serial.BytesToRead = d Then
                            ' If GetFindSlimDataAscii clears bit 38, the device has answered.
                            ' Setting TryCounts to 0 and FindTry to 3 then stops both the reopen
                            ' below and the resend at the end of this branch.
                            GetFindSlimDataAscii()
                            If Not Write_bits(38) Then
                                TryCounts = 0 'this line added for Arizona mod
                                FindTry = 3 'this line added for Arizona mod
                            End If
                        End If
                        ' Older monitors get 32 ticks per baud rate instead of 12.
                        If TryCounts >= 32 Then         'wait for 32 tries
                            TryCounts = 0
                            FindTry += 1
                        End If


                        ' The reopen also needs bit 38, so it is skipped once the device has
                        ' answered or the search has ended.
                        If TryCounts = 0 And Write_bits(38) Then
                            Serial.DiscardInBuffer()
                            If Serial.IsOpen = True Then Serial.Close()
                            Try
                                With Serial
                                    .PortName = ComPort
                                    ' Each rate gets one step here: 9600 with the slow interval,
                                    ' then 38400 and 115200 with the fast one. FindTry 3 ends the
                                    ' search and hides the search label and progress bar.
                                    Select Case FindTry

                                        Case 0
                                            .BaudRate = 9600
                                            SendTimer.Interval = sendTimerInterval_Slow
                                        Case 1
                                            .BaudRate = 38400
                                            SendTimer.Interval = sendTimerInterval_Fast
                                        Case 2
                                            .BaudRate = 115200
                                            SendTimer.Interval = sendTimerInterval_Fast
                                        Case 3
                                            MsgBox("Tonnage Monitor Not Found")
                                            Write_bits(38) = False
                                            Child_Configure.Label13.Visible = False
                                            Child_Configure.ProgressBarSearch.Visible = False

                                    End Select

                                    .Parity = Parity.None
                                    .DataBits = 8
                                    .StopBits = StopBits.One
                                    .Open()

                                    Serial.DiscardOutBuffer()
                                    Child_Configure.Label13.Visible = Write_bits(38)
                                    If Language = "English" Then
                                        Child_Configure.Label13.Text = "Checking For Device At Baud Rate: " & Serial.BaudRate
                                    ElseIf Language = "Espanol" Then
                                        Child_Configure.Label13.Text = "Verificando el dispositivo en Baud rate: " & Serial.BaudRate
                                    Else
                                        Child_Configure.Label13.Text = "Checking For Device At Baud Rate: " & Serial.BaudRate
                                    End If


                                End With

                            Catch tex As Exception


                                MsgBox(tex.ToString)
                                Write_bits(38) = False
                                Child_Configure.Label13.Visible = False
                            End Try


                        End If

                        ' The request is resent on every tick of a step until FindTry reaches 3.
                        ' The rev2 search, by contrast, sends only on the first tick of each step.
                        If FindTry < 3 Then SendSerial()

                    End If


                    If CntsToReceive <> 0 Then
                        imgTransmit.ImageLocation = My.Application.Info.DirectoryPath + "\images\transmit_on.gif"
                        imgReceive.ImageLocation = My.Application.Info.DirectoryPath + "\images\transmit_off.gif"
                    Else
                        imgTransmit.ImageLocation = My.Application.Info.DirectoryPath + "\images\transmit_off.gif"
                        imgReceive.ImageLocation = My.Application.Info.DirectoryPath + "\images\transmit_on.gif"
                    End If
                    ' TryCounts counts the ticks within the current step and feeds the search
                    ' progress bar. It runs from 1 to 12 for rev2 monitors and from 1 to 32 for
                    ' older ones.
                    TryCounts += 1
                    Child_Configure.ProgressBarSearch.Value = TryCounts

                Else 'ethernet

                    'find the monitor
                    If TryCounts <> 0 AndAlso myTcpStream.DataAvailable = True Then

                        ' Any TCP data waiting on a tick after the first of a step is handed to
                        ' GetFindSlimData, with no length check.
                        GetFindSlimData()

                    End If
                    ' As on serial, each step lasts 12 ticks. The cases below change no settings,
                    ' so steps 0 to 9 only resend the request.
                    If TryCounts >= 12 Then
                        TryCounts = 0
                        FindTry += 1
                    End If

                    If TryCounts = 0 Then
                        Try

                            ' Only FindTry 10 acts, ending the search after ten steps of 12 ticks.
                            Select Case FindTry

                                Case 0, 1
                                Case 2, 3
                                Case 4, 5
                                Case 6, 7
                                Case 8, 9
                                Case 10
                                    MsgBox("Tonnage Monitor Not Found")
                                    Write_bits(38) = False
                            End Select

                            ' Sent once per step, on its first tick. At FindTry 10 it is still
                            ' sent after bit 38 has been cleared.
                            SendSerial()

                        Catch ex As Exception


                            MsgBox(ex.ToString)
                            Write_bits(38) = False
                        End Try

                    End If

                    If CntsToReceive <> 0 Then
                        imgTransmit.ImageLocation = My.Application.Info.DirectoryPath + "\images\transmit_on.gif"
                        imgReceive.ImageLocation = My.Application.Info.DirectoryPath + "\images\transmit_off.gif"
                    Else
                        imgTransmit.ImageLocation = My.Application.Info.DirectoryPath + "\images\transmit_off.gif"
                        imgReceive.ImageLocation = My.Application.Info.DirectoryPath + "\images\transmit_on.gif"
                    End If
                    ' Counts the ticks within the current TCP step. Unlike the serial branch, it
                    ' updates no progress bar.
                    TryCounts += 1

                End If      'serial versus ethernet search

            End If      'find the monitor tried



        Else    'ComstartStop System Not Running
            ' With communications stopped, a queued port change is applied here, on serial
            ' hardware only. The flag is then cleared so the change runs once.
            If bChangeSerial And Hardware_Serial Then
                ChangeSerialPort()
                bChangeSerial = False
            End If

            ' The loop runs from 1 to Length and writes index WriteLoop - 1, so every element from
            ' 0 to the last is cleared, including the search bit 38.
            For WriteLoop = 1 To Write_bits.Length
                Write_bits(WriteLoop - 1) = False
            Next
            bSend_Data = False
        End If
    End Sub
End Class
