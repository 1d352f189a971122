' Builds and sends one request frame per call to a device over either the open serial port or a
' TCP stream. The frame is one of three kinds: a queued write command, a page-specific data send,
' or a routine poll. SendSerial first passes any pending input to GetTheData2. It then picks the
' lowest-numbered set flag in Write_bits and calls the matching builder. Each builder here fills
' the shared bHexBytes buffer, sets SendLength, clears its own flag, and either calls
' CalculateRecieveBytes or sets the reply byte threshold. SendSerial then appends a CRC-16 (when
' bRev2 is set) or a two-digit hex sum (otherwise), and writes bytes 0 through SendLength, so a
' builder must leave free the checksum positions its protocol expects.
Imports System.Threading.Thread
Imports Microsoft.Win32
Imports System.Net.Sockets
Imports System.IO
Imports System.Threading

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    '' Send to Serial Port
#Region "Send Serial"
    ''' <summary>
    ''' Each call sends at most one frame. Shared state (Write_bits, bSend_Data, Page_ID, FillMap,
    ''' bRev2) decides which builder runs, and bHexBytes with SendLength carry that frame from the
    ''' builder to the checksum and write steps further down.
    ''' </summary>
    Public Sub SendSerial()

        ' Cleared at the start of every call; near the end it is set back to 1 for legacy replies
        ' too short to wait for.
        DataReceived = 0

        Dim CsumComplete As UInt16
        ' Running 8-bit sum for the legacy checksum; the wide type gives headroom before each
        ' wrap-around step.
        Dim CsumAccum As UInt32
        ' Starts True, so any TCP path that does not throw counts as a good write and resets the
        ' error count.
        Dim GoodWrite As Boolean
        Dim iMax As Integer
        ' Keeps the dispatched command number after the select, so the baud-rate and IP-change
        ' steps after sending can tell which command this frame carried; it stays 0 for polls,
        ' page sends and fill-map frames.
        Dim SentCommand As Integer

        CsumComplete = 0
        CsumAccum = 0
        iMax = 0
        GoodWrite = True

        Try

            ' Nothing is built or sent unless a transport is available. When the serial port is
            ' closed, this test means bTCPconnected is set, so the TCP branch below is the one in
            ' use.
            If Serial.IsOpen Or bTCPconnected Then

                If Serial.IsOpen Then
                    ' Unread input from the previous request is handed to GetTheData2 before a new
                    ' frame is built, and unsent serial output is discarded so old and new
                    ' requests do not mix.
                    If Serial.BytesToRead > 0 Then
                        GetTheData2()
                        Serial.DiscardOutBuffer()
                    End If
                Else
                    If myTcpStream.DataAvailable Then
                        ' Same draining step for the TCP stream; there is no output buffer to
                        ' discard on this path.
                        GetTheData2()
                    End If
                End If

                Try

                    ' ComStartStop gates all sending. Both catch blocks at the end set it False,
                    ' so one exception stops every later frame until it is set True again.
                    If ComStartStop Then

                        ' While FillMap is nonzero, only Fill_Map_Poll frames go out, unless
                        ' Write_bits(38), the flag for command 39 (FindSlimSend), is pending.
                        If FillMap = 0 Or Write_bits(38) = True Then

                            WriteInteger = 0
                            ' Finds the lowest set flag; flag index n-1 maps to command n. With
                            ' Write_bits(3) and Write_bits(21) both set, WriteInteger becomes 4
                            ' and command 22 waits for a later call. If no flag is set,
                            ' WriteInteger stays 0.
                            For WriteLoop = 1 To Write_bits.Length
                                If Write_bits(WriteLoop - 1) Then
                                    WriteInteger = WriteLoop
                                    Exit For
                                End If
                            Next

                            ' A pending page data send takes precedence over queued commands. On
                            ' pages other than 3 and 8 the flag is simply dropped.
                            If bSend_Data Then
                                Select Case Page_ID
                                    Case 3
                                        Setpoints_Page_Send()
                                    Case 8
                                        Bypass_Alarms_send()
                                    Case Else
                                        bSend_Data = False
                                End Select

                            ElseIf WriteInteger <> 0 Then

                                SentCommand = WriteInteger
                                Select Case WriteInteger
                                    Case 1
                                        ResetSlim()
                                    Case 2
                                        TurnSetup_On()
                                    Case 3
                                        TurnSetup_Off()
                                    Case 4
                                        TurnLearn_On()
                                    Case 5
                                        TurnLearn_Off()
                                    Case 6
                                        Initialize_Gain()
                                    Case 7
                                        SendNew_Gain()
                                    ' Commands 8 and 9 (flags 7 and 8) share one builder, as do
                                    ' the other ranges below.
                                    Case 8 To 9
                                        Track_On_Off()
                                    Case 10 To 11
                                        If bCaptureMode(2) = False Then 'only available with standard capacity curves
                                            Gain_On_Off()
                                        Else
                                            ' When bCaptureMode(2) is set, the gain request is
                                            ' refused by clearing both gain flags (commands 10 and
                                            ' 11), so it is not picked again on the next call.
                                            Write_bits(9) = False
                                            Write_bits(10) = False
                                        End If
                                    Case 12 To 13

                                        ' In standard cal mode, auto-zero is accepted only when
                                        ' capture mode 1 is on and mode 3 is off. Otherwise flags
                                        ' 11 and 12 are cleared and the request is dropped.
                                        If bStandardCal Then
                                            'Disabled if Standard Cal Mode is selected.
                                            If bCaptureMode(1) And Not bCaptureMode(3) Then
                                                AutoZero_On_Off()
                                            Else
                                                Write_bits(11) = False
                                                Write_bits(12) = False
                                            End If
                                        Else
                                            AutoZero_On_Off()
                                        End If

                                    Case 14
                                        Clear_HighestLoad_0_4()
                                    Case 15
                                        Clear_LowestLoad_0_4()
                                    Case 16
                                        Clear_CapAlarms_0_4()
                                    Case 17
                                        Clear_CCMAlarms_0_4()
                                    Case 18
                                        Clear_HighAlarmCnt_0_4()
                                    Case 19
                                        Clear_LowAlarmCnt_0_4()
                                    Case 20
                                        Clear_ReverseAlarmCnt_0_4()
                                    Case 21
                                        Clear_TonnageDisplay()
                                    Case 22
                                        Change_BaudRate()
                                    Case 23
                                        Change_Job_4_9()
                                    Case 24
                                        Change_Tonnage_Mode()
                                    Case 25
                                        Change_Trigger()
                                    Case 26
                                        Change_DP_Press_Type()
                                    Case 27
                                        ChangeSlimAddress()
                                    Case 28
                                        ChangeCapChannel_0()
                                    Case 29
                                        ChangeCapChannel_1()
                                    Case 30
                                        ChangeCapChannel_2()
                                    Case 31
                                        ChangeCapChannel_3()
                                    Case 32
                                        ChangeCapChannel_4()
                                    Case 33
                                        Enable_Autoset()
                                    Case 34
                                        ChangePercentCapBMark()
                                    Case 35
                                        Enable_Enveloping()
                                    Case 36
                                        ChangeThreshold()
                                    Case 37
                                        ChangeResolverOffset()
                                    Case 38
                                        ChangeNumberOfChannels()
                                    Case 39
                                        FindSlimSend()
                                    Case 40
                                        Signature_Monitor_Poll_0_4()
                                    Case 41
                                        Send_CapturePosition()
                                    Case 42
                                        Send_CaptureTime()
                                    Case 43
                                        Send_BaudPort2()
                                    Case 44
                                        Send_BaudPort3()
                                    Case 45
                                        Clear_HighestLoad_5_9()
                                    Case 46
                                        Clear_LowestLoad_5_9()
                                    Case 47
                                        Clear_CapAlarms_5_9()
                                    Case 48
                                        Clear_CCMAlarms_5_9()
                                    Case 49
                                        Clear_HighAlarmCnt_5_9()
                                    Case 50
                                        Clear_LowAlarmCnt_5_9()
                                    Case 51
                                        Clear_ReverseAlarmCnt_5_9()
                                    Case 52
                                        ChangeCapChannel_5()
                                    Case 53
                                        ChangeCapChannel_6()
                                    Case 54
                                        ChangeCapChannel_7()
                                    Case 55
                                        ChangeCapChannel_8()
                                    Case 56
                                        ChangeCapChannel_9()
                                    Case 57
                                        Signature_Monitor_Poll_5_9()
                                    Case 58
                                        SetRelearnBit()
                                    Case 59
                                        Change_Job_5_9()
                                    Case 60
                                        Signature_Alarm_Poll_0_4()
                                    Case 61
                                        CheckoutChangeCapacity()
                                    Case 62
                                        CheckoutChangeFunction()
                                    Case 63
                                        LeaveCheckout()
                                    Case 64
                                        LeaveCheckout2()
                                    Case 65
                                        Change_JobNumber()
                                    Case 66
                                        INI_Enable_Enveloping()
                                    Case 67
                                        INI_Disable_Enveloping()
                                    Case 68
                                        ChangeShuntResistor()
                                    Case 69
                                        ChangeSTIValue()
                                    Case 70
                                        ClearSlimMem()
                                    Case 71
                                        ChangeIPAddress()
                                    Case 72
                                        PLCcomm_On_Off()
                                    Case 73
                                        ChangePLCAddress()
                                    Case 74
                                        ToggleOutputs()
                                    Case 75
                                        ChangePNTCPport()
                                    Case 76
                                        ChangeTonnageFilter()
                                    Case 77
                                        ChangeBTAlias()
                                    Case 78
                                        ChangeBTDiscoverable()
                                    Case 79
                                        ClearBTDevices()
                                    Case 80
                                        Signature_Alarm_Poll_5_9()
                                    Case 81
                                        ChangeCalVoltage()
                                    Case 82
                                        ChangeTurnsRatio()
                                    Case 83
                                        ChangePLCcommsMode()
                                    Case 84
                                        ClearADCError()
                                    Case 85 To 86
                                        ChangeCalMode()
                                    Case Else 'reset all write_bits to false
                                        ' A command number above 86 has no builder, so every flag
                                        ' is cleared. Otherwise an unhandled flag would win the
                                        ' search on every call.
                                        For WriteLoop = 0 To Write_bits.Length - 1
                                            Write_bits(WriteLoop) = False
                                        Next

                                End Select

                            Else

                                ' No command is queued, so the request depends on the visible
                                ' page. In the bRev2 protocol, alarm status is appended to the
                                ' same request when Monitor_Mode(13) or (14) is set. In the legacy
                                ' protocol it instead sets bGettingAlarmData, but only while
                                ' tmrAlarm is not running.
                                Select Case Page_ID
                                    Case 1 'tons page
                                        Tonnage_Page_Poll()

                                        If bRev2 = True Then
                                            If Monitor_Mode(13) = True Or Monitor_Mode(14) = True Then Alarm_Status_Append()
                                        Else
                                            'non-rev 2
                                            iMax = 5

                                            If (Monitor_Mode(13) = True Or Monitor_Mode(14) = True) Then
                                                If (tmrAlarm.Enabled = False) Then bGettingAlarmData = True
                                            End If
                                        End If

                                    Case 2 'Signature Page
                                        If bRev2 = True Then
                                            Tonnage_Page_Poll()

                                            If Monitor_Mode(13) = True Or Monitor_Mode(14) = True Then Alarm_Status_Append()
                                        Else
                                            ' iMax is the last pollNum value before wrapping, and
                                            ' only the legacy branches set it; pages that leave it
                                            ' 0 keep pollNum at 0.
                                            iMax = 1
                                            Signature_Page_Poll()

                                            If (Monitor_Mode(13) = True Or Monitor_Mode(14) = True) Then
                                                If (tmrAlarm.Enabled = False) Then bGettingAlarmData = True
                                            End If
                                        End If

                                    Case 3 'Set Points Page
                                        Setpoints_Page_Poll()

                                        If bRev2 = True Then
                                            Peak_Tons_Append()  'gets peak tons as well.
                                            If Monitor_Mode(13) = True Or Monitor_Mode(14) = True Then Alarm_Status_Append()
                                        Else
                                            iMax = 5

                                            If (Monitor_Mode(13) = True Or Monitor_Mode(14) = True) Then
                                                If (tmrAlarm.Enabled = False) Then bGettingAlarmData = True
                                            End If
                                        End If

                                    Case 4 'Stats Page
                                        Statics_Page_Poll()

                                        If bRev2 = True Then
                                            Peak_Tons_Append()
                                            If Monitor_Mode(13) = True Or Monitor_Mode(14) = True Then Alarm_Status_Append()
                                        Else
                                            ' Legacy stats polling cycles pollNum through 0 to 7,
                                            ' eight steps in all.
                                            iMax = 7

                                            If (Monitor_Mode(13) = True Or Monitor_Mode(14) = True) Then
                                                If (tmrAlarm.Enabled = False) Then bGettingAlarmData = True
                                            End If
                                        End If

                                    Case 6 'Trigger On/Off Page
                                        Config_Trigger_Poll()

                                        If bRev2 = True Then
                                            Peak_Tons_Append()  'gets peak tons as well.
                                            If Monitor_Mode(13) = True Or Monitor_Mode(14) = True Then Alarm_Status_Append()
                                        Else
                                            iMax = 5

                                            If (Monitor_Mode(13) = True Or Monitor_Mode(14) = True) Then
                                                If (tmrAlarm.Enabled = False) Then bGettingAlarmData = True
                                            End If
                                        End If

                                    Case 7 'Scope Page
                                        Calibration_Page_Poll()

                                        If bRev2 = True Then
                                            If Monitor_Mode(13) = True Or Monitor_Mode(14) = True Then Alarm_Status_Append()
                                        Else

                                            iMax = 3
                                            If (Monitor_Mode(13) = True Or Monitor_Mode(14) = True) Then
                                                If (tmrAlarm.Enabled = False) Then bGettingAlarmData = True
                                            End If
                                        End If

                                    Case 8 'Bypass Alarms Page
                                        Bypass_Alarms_Poll()

                                        If bRev2 = True Then
                                            Peak_Tons_Append() 'gets peak tons as well.
                                            If Monitor_Mode(13) = True Or Monitor_Mode(14) = True Then Alarm_Status_Append()
                                        Else
                                            iMax = 5

                                            If (Monitor_Mode(13) = True Or Monitor_Mode(14) = True) Then
                                                If (tmrAlarm.Enabled = False) Then bGettingAlarmData = True
                                            End If
                                        End If

                                    Case 9 'Comm Page
                                        ComsPagePoll()

                                        If bRev2 = True Then
                                            Peak_Tons_Append() 'gets peak tons as well.
                                            If Monitor_Mode(13) = True Or Monitor_Mode(14) = True Then Alarm_Status_Append()
                                        Else
                                            iMax = 2

                                            If (Monitor_Mode(13) = True Or Monitor_Mode(14) = True) Then
                                                If (tmrAlarm.Enabled = False) Then bGettingAlarmData = True
                                            End If
                                        End If

                                    Case 10 'Checkout Page
                                        ' The checkout page appends alarm status in either
                                        ' protocol and leaves iMax at 0.
                                        CheckoutPoll()

                                        If Monitor_Mode(13) = True Or Monitor_Mode(14) = True Then Alarm_Status_Append()

                                    Case Else
                                        Tonnage_Page_Poll()

                                        If bRev2 = True Then
                                            If Monitor_Mode(13) = True Or Monitor_Mode(14) = True Then Alarm_Status_Append()
                                        Else
                                            If (Monitor_Mode(13) = True Or Monitor_Mode(14) = True) Then
                                                If (tmrAlarm.Enabled = False) Then bGettingAlarmData = True
                                            End If
                                        End If
                                End Select

                                ' pollNum advances only on poll cycles, not on commands or page
                                ' sends. With iMax 5 it runs 0,1,2,3,4,5 and then back to 0. With
                                ' iMax 0 (any bRev2 poll, the checkout page or the default page)
                                ' it returns to 0 on every call.
                                pollNum += 1
                                If pollNum > iMax Then pollNum = 0
                            End If

                        Else
                            ' Fill-map mode: Fill_Map_Poll supplies the frame instead of the page
                            ' or command builders.
                            Fill_Map_Poll()

                        End If

                        'Calculate CRC
                        Crc = &HFFFF
                        ' CRC-16 with initial value &HFFFF and reflected polynomial &HA001,
                        ' processing each byte low bit first.
                        IGenPoly = &HA001
                        ' Frames with SendLength of 5 or less are neither checksummed nor written.
                        If SendLength > 5 Then
                            If bRev2 = True Then
                                ' The CRC covers bytes 0 to SendLength-2, and the two bytes after
                                ' them hold the result. For SendLength 16 that is bytes 0 to 14,
                                ' with the CRC in bytes 15 and 16.
                                For iByteLoop = 0 To SendLength - 2
                                    HexByte = bHexBytes(iByteLoop)
                                    Crc = Crc Xor HexByte
                                    For ILoopByte = 1 To 8
                                        ' Crc / 2 is a floating division, so it differs from its
                                        ' integer part exactly when the low bit is 1. That bit
                                        ' decides whether the polynomial is XORed in after the
                                        ' shift.
                                        Ans231 = Crc / 2
                                        Ans2 = Int(Crc / 2)
                                        If Ans231 <> Ans2 Then
                                            Crc = Crc >> 1
                                            Crc = Crc Xor IGenPoly
                                        Else
                                            Crc = Crc >> 1
                                        End If
                                    Next ILoopByte
                                Next iByteLoop
                                ' The low byte goes first: a CRC of &H1234 puts &H34 at
                                ' SendLength-1 and &H12 at SendLength.
                                CsumFirstByteWrite = Crc And &HFF
                                CsumSecondByteWrite = Crc And &HFF00
                                CsumSecondByteWrite = CsumSecondByteWrite >> 8
                                bHexBytes(SendLength - 1) = CsumFirstByteWrite
                                bHexBytes(SendLength) = CsumSecondByteWrite
                            Else
                                ' The legacy sum covers bytes 0 to SendLength-4, and the next two
                                ' positions hold the checksum as digit codes. For SendLength 10
                                ' that is bytes 0 to 6, with the digits in 7 and 8.
                                For iByteLoop = 0 To SendLength - 4
                                    CsumAccum = CsumAccum + Convert.ToUInt16(bHexBytes(iByteLoop))
                                    ' Each byte is at most 255 and the total is held at most 255,
                                    ' so one subtraction keeps only the low 8 bits. For example,
                                    ' 200 + 100 = 300 becomes 44.
                                    If CsumAccum > 255 Then CsumAccum = CsumAccum - 256
                                Next iByteLoop
                                CsumComplete = Convert.ToUInt16(CsumAccum)
                                ' Splits the sum into nibbles and maps each to an uppercase hex
                                ' digit code: 0 to 9 add 48, 10 to 15 add 55. A sum of 44 (&H2C)
                                ' gives 50 for the high nibble and 67 for the low one.
                                CsumFirstByteWrite = CsumComplete And &HF
                                CsumSecondByteWrite = CsumComplete And &HF0
                                CsumSecondByteWrite = CsumSecondByteWrite >> 4
                                'Converting to Hex Values
                                If CsumFirstByteWrite < 10 Then
                                    CsumFirstByteWrite = CsumFirstByteWrite + 48
                                Else
                                    CsumFirstByteWrite = CsumFirstByteWrite + 55
                                End If
                                If CsumSecondByteWrite < 10 Then
                                    CsumSecondByteWrite = CsumSecondByteWrite + 48
                                Else
                                    CsumSecondByteWrite = CsumSecondByteWrite + 55
                                End If
                                'Filling the array bHexBytes
                                bHexBytes(SendLength - 3) = CsumSecondByteWrite
                                ' The high-nibble digit precedes the low-nibble digit, so a sum of
                                ' 44 is sent as the codes 50 then 67.
                                bHexBytes(SendLength - 2) = CsumFirstByteWrite
                            End If

                            ' The frame goes out on exactly one transport: TCP when connected,
                            ' otherwise serial. Both paths write bytes 0 through SendLength, that
                            ' is SendLength+1 bytes.
                            If bTCPconnected Then
                                Try

                                    If myTcpStream.CanWrite Then
                                        GoodWrite = True
                                        myTcpStream.Write(bHexBytes, 0, SendLength + 1)
                                    Else
                                        ' No exception is raised on this path, so GoodWrite stays
                                        ' True and the error count is reset below.
                                        Write_Monitor_Window("Could not write to network stream...")
                                    End If

                                Catch ex As System.Exception

                                    Write_Monitor_Window("Send Error (" & ex.HResult & "): " & ex.Message)
                                    GoodWrite = False

                                    ' Failures are counted across calls. The fourth in a row stops
                                    ' network comms on Ethernet hardware, and any write that
                                    ' passes without an exception sets the count back to 0.
                                    iSendErrCnt += 1
                                    If iSendErrCnt > 3 Then
                                        If Hardware_Enet Then
                                            StopNetComms()
                                            bNetworkConnected = False
                                        End If
                                    End If

                                End Try

                                If GoodWrite Then
                                    iSendErrCnt = 0
                                End If
                            Else
                                Serial.Write(bHexBytes, 0, SendLength + 1)
                            End If


                            If Hardware_Serial Then
                                'Added to improve non-connection on spontaneous connect/disconnect of bluetooth module
                                If Write_bits(21) = True And SentCommand = 22 Then
                                    ' Runs only while flag 21 is still set after the baud-rate
                                    ' command (22) went out. It first waits for the frame to leave
                                    ' at the current rate, at about 10 bits per byte, in ms: 17
                                    ' bytes at 9600 baud gives 170000/9600, rounded up to 18 ms.
                                    Sleep(CInt(Math.Ceiling((SendLength + 1) * 10000.0 / Serial.BaudRate)))

                                    Try
                                        ' Reopens the port with the values now held in ComPort and
                                        ' BaudRate, as 8 data bits, no parity and one stop bit.
                                        If Serial.IsOpen = True Then Serial.Close()  'close the open port (if open)
                                        With Serial
                                            .PortName = ComPort 'change the port name to the selected port
                                            .BaudRate = BaudRate  'change the baud rate to the selected baud rate
                                            .Parity = IO.Ports.Parity.None
                                            .DataBits = 8
                                            .StopBits = IO.Ports.StopBits.One
                                            .Open()            'open the port
                                        End With
                                        If BaudRate = 9600 Then 'baud rate matched to charge interval of SLIM
                                            SendTimer.Interval = sendTimerInterval_Slow
                                        Else
                                            SendTimer.Interval = sendTimerInterval_Fast
                                        End If
                                    Catch ex As Exception 'OK, it didn't switch. Maybe it's in use?
                                        ' If reopening fails, the exception is shown and the port
                                        ' may be left closed.
                                        MsgBox(ex.ToString)
                                    End Try
                                End If
                            End If
                            ' Flag 21 is cleared only here, after the reopen step, because that
                            ' step depends on the flag still being set.
                            If SentCommand = 22 Then Write_bits(21) = False

                            ' After an IP address change (command 71) the flag is consumed here.
                            ' On Ethernet hardware the form closes; on serial hardware the user is
                            ' told the monitor must restart and bIPAddr_Changed is cleared.
                            If Write_bits(70) = True And SentCommand = 71 Then
                                Write_bits(70) = False

                                If Hardware_Enet Then

                                    Me.Close()

                                ElseIf Hardware_Serial Then

                                    MsgBox("TCP/IP Configuration has changed." & vbNewLine & vbNewLine & "The tonnage monitor must now restart for the changes" & vbNewLine & "to take effect. Please wait...", , "Attention!")

                                    bIPAddr_Changed = False

                                End If


                            End If

                            ' In the legacy protocol, a reply threshold under 6 (the setup
                            ' commands use 5) leads to DataReceived being set to 1 right after
                            ' sending.
                            If bRev2 = False And Serial.ReceivedBytesThreshold < 6 Then DataReceived = 1

                        End If

                    End If


                Catch ex As Exception
                    ' Shows the exception and sets ComStartStop False, which blocks all later
                    ' sends at the ComStartStop check; the outer catch does the same for failures
                    ' outside this block.
                    MsgBox("Send Timer" + ex.ToString)
                    ComStartStop = False
                End Try
            End If
        Catch ex As Exception
            MsgBox("Send Serial" + vbCr + ex.ToString)
            ComStartStop = False
        End Try
    End Sub
#End Region


#Region "Reset Slim Write Data"
    ''' <summary>
    ''' Builds the alarm-reset frame for the protocol in use and clears flag 0, so the dispatcher
    ''' does not pick it again. The bRev2 frame fills bytes 0 to 14 and leaves 15 and 16 for the
    ''' CRC. The legacy frame fills bytes 0 to 6, 9 and 10, leaving 7 and 8 for the hex checksum.
    ''' </summary>
    Sub ResetSlim()

        If bRev2 Then

            ' The device address goes in as a raw byte here, while the legacy frame sends it as a
            ' digit code.
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = &H60
            bHexBytes(6) = 10
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 1
            bHexBytes(13) = &H10

            bHexBytes(14) = &H10
            Write_bits(0) = False
            SendLength = 16
            CalculateRecieveBytes()
        Else
            ' Adding &H30 turns a single-digit address into its ASCII digit code; address 1
            ' becomes 49.
            bHexBytes(0) = AscW(Chr(Slim_Address + &H30))
            bHexBytes(1) = &H2B
            bHexBytes(2) = &H4E
            bHexBytes(3) = &H23
            bHexBytes(4) = &H4E
            bHexBytes(5) = &H27
            bHexBytes(6) = &H28
            bHexBytes(9) = &H29
            bHexBytes(10) = &HD
            Write_bits(0) = False
            ' The expected reply grows by 4 bytes per channel. With iNum_Channels 3 it is 25 + 4*4
            ' = 41, and 4 more for iMonModel 2 or 3 gives 45.
            Serial.ReceivedBytesThreshold = 25 + ((iNum_Channels + 1) * 4)

            If (iMonModel = 3) Then
                Serial.ReceivedBytesThreshold += 4
            End If

            If iMonModel = 2 Then
                Serial.ReceivedBytesThreshold += 4
            End If

            ' TCPBytesExpected mirrors the serial threshold, so the TCP path waits for the same
            ' reply size.
            TCPBytesExpected = Serial.ReceivedBytesThreshold

            ' SendLength 10 makes SendSerial write 11 bytes, indices 0 to 10.
            SendLength = 10
        End If

        ' Message language follows Language; any value other than the two checked falls back to
        ' English.
        If Language = "English" Then
            Write_Monitor_Window("Alarm reset...")
            Write_Log("Alarm reset...")
        ElseIf Language = "Espanol" Then
            Write_Monitor_Window("Reinicio de alarma...")
            Write_Log("Reinicio de alarma...")
        Else
            Write_Monitor_Window("Alarm reset...")
            Write_Log("Alarm reset...")
        End If
    End Sub
#End Region

#Region "Turn Setup Mode On"
    ''' <summary>
    ''' Turns setup mode on. The bRev2 frame matches ResetSlim except in bytes 13 and 14. The legacy
    ''' frame resends the cached header values with bit 1 of the LED value forced on, and clears
    ''' flag 1 (command 2).
    ''' </summary>
    Sub TurnSetup_On()

        If bRev2 Then

            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = &H60
            bHexBytes(6) = 10
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 1
            bHexBytes(13) = 3
            bHexBytes(14) = 1

            Write_bits(1) = False
            SendLength = 16

            CalculateRecieveBytes()

        Else
            ' Or 2 sets bit 1 and keeps the other bits: iHdrLED 5 becomes 7.
            Dim iLED As Integer = iHdrLED Or 2
            bHexBytes(0) = AscW(Chr(Slim_Address + &H30))
            bHexBytes(1) = &H2B
            bHexBytes(2) = &H40
            bHexBytes(3) = &H2D
            ' Each header value goes out as one digit code (value + 48), so a value of 3 is sent
            ' as 51; only values 0 to 9 map to single digits.
            bHexBytes(4) = AscW(Chr(iHdrMaxChan + &H30))
            bHexBytes(5) = AscW(Chr(iHdrDecPt + &H30))
            bHexBytes(6) = AscW(Chr(iHdrDiagMode + &H30))
            bHexBytes(7) = AscW(Chr(iHdrTimeMode + &H30))
            bHexBytes(8) = AscW(Chr(iHdrAvgMode + &H30))
            bHexBytes(9) = AscW(Chr(iHdrStop + &H30))
            bHexBytes(10) = AscW(Chr(iHdrShunt + &H30))
            bHexBytes(11) = AscW(Chr(iLED + &H30))
            ' Bytes 13 and 14 are left free for the checksum digits that SendSerial writes at
            ' SendLength-3 and SendLength-2.
            bHexBytes(12) = &H28
            bHexBytes(15) = &H29
            bHexBytes(16) = &HD

            Write_bits(1) = False
            ' A 5-byte reply is expected. Because that is under 6, SendSerial sets DataReceived to
            ' 1 right after sending.
            Serial.ReceivedBytesThreshold = 5
            TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 16
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Turns setup mode off, mirroring TurnSetup_On. The bRev2 frame differs only in bytes 13 and
    ''' 14, and the legacy frame clears bit 1 of the LED value. Flag 2 here is command 3 in the
    ''' dispatcher.
    ''' </summary>
    Sub TurnSetup_Off()

        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = &H60
            bHexBytes(6) = 10
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 1
            bHexBytes(13) = 1
            bHexBytes(14) = 0

            Write_bits(2) = False

            SendLength = 16

            CalculateRecieveBytes()

        Else
            ' And &HD (binary 1101) keeps bits 0, 2 and 3 and clears bit 1: iHdrLED 7 becomes 5.
            ' Any bits above bit 3 are dropped too.
            Dim iLED As Integer = iHdrLED And &HD
            bHexBytes(0) = AscW(Chr(Slim_Address + &H30))
            bHexBytes(1) = &H2B
            bHexBytes(2) = &H40
            bHexBytes(3) = &H2D
            bHexBytes(4) = AscW(Chr(iHdrMaxChan + &H30))
            bHexBytes(5) = AscW(Chr(iHdrDecPt + &H30))
            bHexBytes(6) = AscW(Chr(iHdrDiagMode + &H30))
            bHexBytes(7) = AscW(Chr(iHdrTimeMode + &H30))
            bHexBytes(8) = AscW(Chr(iHdrAvgMode + &H30))
            bHexBytes(9) = AscW(Chr(iHdrStop + &H30))
            bHexBytes(10) = AscW(Chr(iHdrShunt + &H30))
            bHexBytes(11) = AscW(Chr(iLED + &H30))
            bHexBytes(12) = &H28
            bHexBytes(15) = &H29
            bHexBytes(16) = &HD
            Write_bits(2) = False
            ' The same 5-byte reply size as TurnSetup_On, so DataReceived is set right after
            ' sending here as well.
            Serial.ReceivedBytesThreshold = 5
            TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 16
        End If


    End Sub

    'send data

    Sub ClearSlimMem()


        ' Fills the CRC-framed layout whatever bRev2 holds, leaving bytes 15 and 16 for the CRC
        ' that SendSerial adds when bRev2 is set. It differs from the reset frame in bytes 6, 13
        ' and 14.
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = &H60
        bHexBytes(6) = 190
        bHexBytes(7) = 1
        bHexBytes(8) = 1

        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = &HFF
        bHexBytes(14) = 0

        ' Flag 69 is command 70 in the dispatcher; clearing it keeps the command from being picked
        ' again.
        Write_bits(69) = False

        SendLength = 16
        ' CalculateRecieveBytes is called after SendLength is set, in the same order as the other
        ' bRev2 builders.
        CalculateRecieveBytes()

        ' As in ResetSlim, any Language value other than the two checked logs the English text.
        If Language = "English" Then
            Write_Monitor_Window("Clearing device memory...")
            Write_Log("Clearing device memory...")
        ElseIf Language = "Espanol" Then
            Write_Monitor_Window("Borrado de la memoria del dispositivo...")
            Write_Log("Borrado de la memoria del dispositivo...")
        Else
            Write_Monitor_Window("Clearing device memory...")
            Write_Log("Clearing device memory...")
        End If


    End Sub

End Class
