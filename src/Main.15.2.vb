' Builds command frames for the device at Slim_Address and sends them over a serial port or a TCP
' stream, one frame per call of SendSerial. SendSerial first hands any waiting reply bytes to
' GetTheData2. It then picks one action: a page send when bSend_Data is set, otherwise the handler
' for the lowest set entry of Write_bits, otherwise a poll chosen by Page_ID, or Fill_Map_Poll
' during a map fill. The builder methods share the bHexBytes buffer and SendLength, and all except
' ChangeIPAddress clear their own Write_bits entry. SendSerial then appends a CRC-16 and writes
' SendLength + 1 bytes to whichever link is active.
Imports Zenletro.Global_Variables
Imports Zenletro.Global_Functions
Imports System.IO.Ports
Imports System.Threading
Imports System.Drawing.Drawing2D
Imports System.Runtime.InteropServices
Imports System.Net.Sockets
Imports System.Math


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Called once per send cycle. Any exception in the body shows a message box and sets
    ''' ComStartStop to False, which stops all further sends until it is set again. The selection
    ''' step and the CRC step share only the fields bHexBytes and SendLength, so whichever builder
    ''' ran last decides what goes out.
    ''' </summary>
    Public Sub SendSerial()

        ' DataReceived is reset on every call, before the drain and before the new frame is
        ' written.
        DataReceived = False
        Dim bSendSuccess As Boolean = True


        Try

            ' Nothing happens unless the serial port is open or bTCPconnected is set. When both
            ' are true, the drain below reads from the serial port.
            If Serial.IsOpen Or bTCPconnected Then

                If Serial.IsOpen Then
                    ' Leftover bytes are consumed by GetTheData2 before a new request is built,
                    ' and the serial output buffer is then discarded.
                    If Serial.BytesToRead > 0 Then
                        GetTheData2()
                        Serial.DiscardOutBuffer()
                    End If
                Else
                    ' myTcpStream is read only when the serial port is closed, which in this
                    ' branch means bTCPconnected is true.
                    If myTcpStream.DataAvailable Then
                        GetTheData2()
                    End If
                End If

                Try

                    ' ComStartStop gates all traffic, and both catch blocks below set it to False.
                    If ComStartStop = True Then

                        ' During a map fill (FillMap True), Fill_Map_Poll replaces the normal
                        ' selection unless Write_bits(38) is set. That entry is the one dispatched
                        ' to FindSlimSend as case 39.
                        If FillMap = False Or Write_bits(38) = True Then


                            ' WriteInteger becomes one more than the index of the lowest set
                            ' Write_bits entry, or 0 when none is set. For example, with only
                            ' Write_bits(6) and Write_bits(21) set, the scan stops at index 6 and
                            ' WriteInteger is 7. SendNew_Gain then runs now, and the baud change
                            ' waits for a later cycle.
                            WriteInteger = 0

                            For WriteLoop = 1 To Write_bits.Length
                                If Write_bits(WriteLoop - 1) = True Then
                                    WriteInteger = WriteLoop
                                    Exit For
                                End If
                            Next WriteLoop

                            ' A pending page send takes precedence over every Write_bits request
                            ' and every poll. Only pages 3 and 8 have a send routine; on any other
                            ' page the flag is simply dropped. The GoTo skips both the Write_bits
                            ' dispatch and the page polls and continues at the CRC step.
                            If bSend_Data Then
                                Select Case Page_ID
                                    Case 3
                                        Setpoints_Page_Send()
                                    Case 8
                                        Bypass_Alarms_send()
                                    Case Else
                                        bSend_Data = False
                                End Select
                                GoTo skip1
                            End If

                            ' Each case number is the Write_bits index plus one, so case 1 answers
                            ' Write_bits(0). Each handler clears that entry once its frame is
                            ' built, which lets the next set entry be picked on the following
                            ' cycle.
                            If WriteInteger <> 0 Then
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
                                    Case 7
                                        SendNew_Gain()
                                    ' Cases 8 and 9 share one handler, which itself checks
                                    ' Write_bits(7) and Write_bits(8) to choose on or off. Cases
                                    ' 10-11 and 12-13 work the same way.
                                    Case 8 To 9
                                        Track_On_Off()
                                    Case 10 To 11
                                        ' While bCaptureMode(2) is set, gain requests are
                                        ' discarded and no gain frame is built.
                                        If Not bCaptureMode(2) Then
                                            Gain_On_Off()
                                        Else
                                            Write_bits(9) = False
                                            Write_bits(10) = False
                                        End If
                                    Case 12 To 13
                                        ' Auto-zero goes out only with bCaptureMode(1) set and
                                        ' bCaptureMode(3) clear; otherwise both auto-zero requests
                                        ' are dropped.
                                        If bCaptureMode(1) And Not bCaptureMode(3) Then
                                            AutoZero_On_Off()
                                        Else
                                            Write_bits(11) = False
                                            Write_bits(12) = False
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
                                        ' The baud-rate frame is built here. The port itself is
                                        ' reopened at the new BaudRate further down, after that
                                        ' frame is written, keyed on Write_bits(21).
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
                                        Signature_Monitor_Poll_Alarm_Signature()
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
                                    Case 69
                                        ChangeSTIValue()
                                    Case 70
                                        ClearSlimMem()
                                    Case 71
                                        ' ChangeIPAddress leaves Write_bits(70) set, so after its
                                        ' frame is written the check near the end of this method
                                        ' clears the bit and closes the form.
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
                                    Case 82
                                        ChangeTurnsRatio()
                                    ' A set entry with no case of its own clears the whole
                                    ' Write_bits array and drops every pending request. This
                                    ' covers indexes 5, 42, 43, 67, 79, 80 and anything from 82
                                    ' up.
                                    Case Else
                                        For WriteLoop = 0 To Write_bits.Length - 1
                                            Write_bits(WriteLoop) = False
                                        Next WriteLoop
                                End Select
                            Else
                                ' With no request pending, the cycle polls the page shown by
                                ' Page_ID. Unlisted page numbers, such as 2 and 5, fall back to
                                ' the tonnage poll. Pages 3, 4, 6, 8 and 9 also call
                                ' Peak_Tons_Append, and every page calls Alarm_Status_Append when
                                ' Monitor_Mode(13) or Monitor_Mode(14) is set.
                                Select Case Page_ID
                                    Case 1
                                        Tonnage_Page_Poll()
                                        If (Monitor_Mode(13) = True) Or (Monitor_Mode(14) = True) Then
                                            Alarm_Status_Append()
                                        End If
                                    Case 3
                                        Setpoints_Page_Poll()
                                        Peak_Tons_Append()
                                        If (Monitor_Mode(13) = True) Or (Monitor_Mode(14) = True) Then
                                            Alarm_Status_Append()
                                        End If
                                    Case 4
                                        Statics_Page_Poll()
                                        Peak_Tons_Append()
                                        If (Monitor_Mode(13) = True) Or (Monitor_Mode(14) = True) Then
                                            Alarm_Status_Append()
                                        End If
                                    Case 6
                                        Config_Trigger_Poll()
                                        Peak_Tons_Append()
                                        If (Monitor_Mode(13) = True) Or (Monitor_Mode(14) = True) Then
                                            Alarm_Status_Append()
                                        End If
                                    Case 7
                                        Calibration_Page_Poll()
                                        If (Monitor_Mode(13) = True) Or (Monitor_Mode(14) = True) Then
                                            Alarm_Status_Append()
                                        End If
                                    Case 8
                                        Bypass_Alarms_Poll()
                                        Peak_Tons_Append()
                                        If (Monitor_Mode(13) = True) Or (Monitor_Mode(14) = True) Then
                                            Alarm_Status_Append()
                                        End If
                                    Case 9
                                        ComsPagePoll()
                                        Peak_Tons_Append()
                                        If (Monitor_Mode(13) = True) Or (Monitor_Mode(14) = True) Then
                                            Alarm_Status_Append()
                                        End If
                                    Case 10
                                        CheckoutPoll()
                                        If (Monitor_Mode(13) = True) Or (Monitor_Mode(14) = True) Then
                                            Alarm_Status_Append()
                                        End If
                                    Case Else
                                        Tonnage_Page_Poll()
                                        If (Monitor_Mode(13) = True) Or (Monitor_Mode(14) = True) Then
                                            Alarm_Status_Append()
                                        End If
                                End Select
                            End If

skip1:

                        Else
                            ' Reached only when FillMap is True and Write_bits(38) is clear.
                            Fill_Map_Poll()
                        End If
                        '*********************************************************************
                        Crc = &HFFFF
                        ' This is the CRC-16 used by Modbus RTU. It starts at FFFF and XORs in
                        ' each byte, then shifts right eight times, XORing the reflected
                        ' polynomial A001 whenever the bit shifted out was 1.
                        IGenPoly = &HA001 '40961 16bit
                        ' Frames with SendLength of 5 or less are neither checksummed nor sent.
                        ' SendLength is one less than the number of bytes written: data occupies
                        ' indexes 0 to SendLength-2, and the CRC fills SendLength-1 and
                        ' SendLength. With SendLength 16, bytes 0-14 are summed, the CRC lands in
                        ' 15 and 16, and 17 bytes are sent.
                        If SendLength > 5 Then

                            For iByteLoop = 0 To (SendLength - 2)
                                HexByte = bHexBytes(iByteLoop)
                                Crc = Crc Xor HexByte
                                For ILoopByte = 1 To 8
                                    ' The low bit is tested by division. Crc/2 keeps a fraction
                                    ' when Crc is odd and Int drops it, so the two differ exactly
                                    ' when the bit about to be shifted out is 1. For Crc = 5, 2.5
                                    ' differs from 2, so the shift is followed by the XOR.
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

                            ' The CRC is stored low byte first, the reverse of the high-byte-first
                            ' order the builders use for data words. For Crc = &H1234, &H34 goes
                            ' to SendLength-1 and &H12 to SendLength.
                            CsumFirstByteWrite = Crc And &HFF 'isolate low byte
                            CsumSecondByteWrite = Crc And &HFF00 'isolate high byte
                            CsumSecondByteWrite = CsumSecondByteWrite >> 8 'move high byte to low byte

                            'load checksum int byte array
                            bHexBytes(SendLength - 1) = CsumFirstByteWrite
                            ' The CRC overwrites whatever sat at these two indexes, so builders
                            ' only need to fill bytes up to SendLength-2.
                            bHexBytes(SendLength) = CsumSecondByteWrite

                            '*******************************************************************
                            If bTCPconnected Then
                                Try
                                    ' For the write, TCP is chosen whenever bTCPconnected is set,
                                    ' even if the serial port is also open. If the stream cannot
                                    ' be written, only a message is logged; bSendSuccess stays
                                    ' True, so the error count is still reset below.
                                    If myTcpStream.CanWrite Then
                                        bSendSuccess = True
                                        myTcpStream.Write(bHexBytes, 0, SendLength + 1)
                                    Else
                                        Write_Monitor_Window("Could not write to network stream...")
                                    End If

                                Catch exNet As Exception
                                    ' Each write that throws adds to iSendErrCnt. On the fourth
                                    ' such failure in a row with Hardware_Enet set, network comms
                                    ' are stopped and bNetworkConnected is cleared.
                                    Write_Monitor_Window("Send Error (" & exNet.HResult & "): " & exNet.Message)
                                    bSendSuccess = False
                                    iSendErrCnt += 1

                                    If (iSendErrCnt > 3) AndAlso (Hardware_Enet = True) Then
                                        StopNetComms()
                                        bNetworkConnected = False
                                    End If

                                End Try
                                ' Any pass without an exception resets the count, so iSendErrCnt
                                ' tracks consecutive failures only.
                                If bSendSuccess = True Then
                                    iSendErrCnt = 0
                                End If


                            Else

                                ' This write has no local Try, so a failure here reaches the "Send
                                ' Timer" handler below, which sets ComStartStop to False.
                                Serial.Write(bHexBytes, 0, SendLength + 1)

                            End If
                            '*********************************************************************

                            If Hardware_Serial = True Then
                                ' Write_bits(21) is the entry dispatched to Change_BaudRate as
                                ' case 22. When it is still set after its frame has been written,
                                ' the port is closed and reopened with the current ComPort and
                                ' BaudRate, using 8 data bits, no parity and one stop bit.
                                If Write_bits(21) = True Then
                                    ' The empty loop gives a brief, CPU-dependent pause before the
                                    ' port is closed.
                                    For iloopcounter = 1 To 1000
                                    Next iloopcounter

                                    Try
                                        If Serial.IsOpen = True Then
                                            Serial.Close()
                                        End If

                                        With Serial
                                            .PortName = ComPort
                                            .BaudRate = BaudRate
                                            .Parity = IO.Ports.Parity.None
                                            .DataBits = 8
                                            .StopBits = IO.Ports.StopBits.One
                                            .Open()

                                        End With

                                    Catch ex As System.Exception
                                        ' A failed reopen is only reported. The bit is cleared
                                        ' anyway, so the reopen is not attempted again on the next
                                        ' cycle.
                                        MsgBox(ex.ToString)
                                    End Try
                                    Write_bits(21) = False

                                End If
                            End If
                            ' Checked after every sent frame. ChangeIPAddress leaves this bit set,
                            ' so sending that frame ends with the main form closing.
                            If Write_bits(70) Then
                                Write_bits(70) = False
                                Me.Close()
                            End If
                        End If
                    End If
                Catch ex As Exception
                    MsgBox("Send Timer" & ex.ToString)
                    ComStartStop = False
                End Try
            End If

        Catch ex As Exception
            MsgBox("Send Serial" & vbCr & ex.ToString)
            ComStartStop = False
        End Try


    End Sub

    ''' <summary>
    ''' Builds a single-block clear request: category 96, parameter 190, data 255 then 0. It clears
    ''' Write_bits(69), the entry dispatched as case 70.
    ''' </summary>
    Public Sub ClearSlimMem()

        bHexBytes(0) = Slim_Address
        '*** EEPROM write Byte 66 
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = &H1 'Subop Type hi byte
        bHexBytes(4) = &H2 'Subop Type lo byte
        bHexBytes(5) = 96 'Cat
        bHexBytes(6) = 190 ' 0xBE 'Param 190
        bHexBytes(7) = 1 ' # of Seq Addresses
        bHexBytes(8) = 1 ' # of pad bytes
        bHexBytes(9) = 1 ' Data byte in length
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1 'Data type byte
        bHexBytes(13) = 255 'clear all
        bHexBytes(14) = 0
        '*************************************************************
        Write_bits(69) = False
        ' SendLength 16 puts the CRC at bytes 15 and 16, giving a 17-byte frame.
        ' CalculateRecieveBytes is called only after the frame and its length are final.
        SendLength = 16
        CalculateRecieveBytes()

        ' Any Language other than "English" or "Espanol" gets the English text.
        If Language = "English" Then
            Write_Monitor_Window("Clearing SLIM memory...")
            Write_Log("Clearing SLIM memory...")
        ElseIf Language = "Espanol" Then
            Write_Monitor_Window("Borrado de la memoria del SLIM...")
            Write_Log("Borrado de la memoria del SLIM...")
        Else
            Write_Monitor_Window("Clearing SLIM memory...")
            Write_Log("Clearing SLIM memory...")
        End If

    End Sub


    ''' <summary>
    ''' Uses the same 15-byte layout as ClearSlimMem but with parameter 10 and data bytes &amp;H10,
    ''' &amp;H10. It clears Write_bits(0), the entry for case 1.
    ''' </summary>
    Public Sub ResetSlim()

        bHexBytes(0) = Slim_Address
        '*** EEPROM write Byte 66 
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = &H1 'Subop Type hi byte
        bHexBytes(4) = &H2 'Subop Type lo byte
        bHexBytes(5) = 96 'Cat
        bHexBytes(6) = 10 'Param 10
        bHexBytes(7) = 1 ' # of Seq Addresses
        bHexBytes(8) = 1 ' # of pad bytes
        bHexBytes(9) = 1 ' Data byte in length
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1 'Data type byte
        bHexBytes(13) = &H10
        bHexBytes(14) = &H10
        '*************************************************************
        Write_bits(0) = False
        SendLength = 16
        CalculateRecieveBytes()

        If Language = "English" Then
            Write_Monitor_Window("SLIM unit reset...")
            Write_Log("SLIM unit reset...")
        ElseIf Language = "Espanol" Then
            Write_Monitor_Window("Reset de unidad SLIM...")
            Write_Log("Reset de unidad SLIM...")
        Else
            Write_Monitor_Window("SLIM unit reset...")
            Write_Log("SLIM unit reset...")
        End If

    End Sub

    ''' <summary>
    ''' TurnSetup_On, TurnSetup_Off, TurnLearn_On and TurnLearn_Off send the same parameter-10 frame
    ''' and differ only in bytes 13 and 14: 3,1 / 1,0 / 3,2 / 2,0. Each clears the Write_bits entry
    ''' one below its case number.
    ''' </summary>
    Public Sub TurnSetup_On()
        bHexBytes(0) = Slim_Address
        '*** EEPROM write Byte 66 
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = &H1 'Subop Type hi byte
        bHexBytes(4) = &H2 'Subop Type lo byte
        bHexBytes(5) = 96 'Cat
        bHexBytes(6) = 10 'Param 10
        bHexBytes(7) = 1 ' # of Seq Addresses
        bHexBytes(8) = 1 ' # of pad bytes
        bHexBytes(9) = 1 ' Data byte in length
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1 'Data type byte
        bHexBytes(13) = &H3
        bHexBytes(14) = &H1
        '*************************************************************
        Write_bits(1) = False
        SendLength = 16
        CalculateRecieveBytes()
    End Sub

    ''' <summary>
    ''' Data bytes 1,0; clears Write_bits(2), the entry for case 3.
    ''' </summary>
    Public Sub TurnSetup_Off()
        bHexBytes(0) = Slim_Address
        '*** EEPROM write Byte 66 
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = &H1 'Subop Type hi byte
        bHexBytes(4) = &H2 'Subop Type lo byte
        bHexBytes(5) = 96 'Cat
        bHexBytes(6) = 10 'Param 10
        bHexBytes(7) = 1 ' # of Seq Addresses
        bHexBytes(8) = 1 ' # of pad bytes
        bHexBytes(9) = 1 ' Data byte in length
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1 'Data type byte
        bHexBytes(13) = &H1
        bHexBytes(14) = &H0
        '*************************************************************
        Write_bits(2) = False
        SendLength = 16
        CalculateRecieveBytes()
    End Sub

    ''' <summary>
    ''' Data bytes 3,2; clears Write_bits(3), the entry for case 4.
    ''' </summary>
    Public Sub TurnLearn_On()
        bHexBytes(0) = Slim_Address
        '*** EEPROM write Byte 66 
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = &H1 'Subop Type hi byte
        bHexBytes(4) = &H2 'Subop Type lo byte
        bHexBytes(5) = 96 'Cat
        bHexBytes(6) = 10 'Param 10
        bHexBytes(7) = 1 ' # of Seq Addresses
        bHexBytes(8) = 1 ' # of pad bytes
        bHexBytes(9) = 1 ' Data byte in length
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1 'Data type byte
        bHexBytes(13) = &H3
        bHexBytes(14) = &H2
        '*************************************************************
        Write_bits(3) = False
        SendLength = 16
        CalculateRecieveBytes()
    End Sub

    ''' <summary>
    ''' Data bytes 2,0; clears Write_bits(4), the entry for case 5.
    ''' </summary>
    Public Sub TurnLearn_Off()
        bHexBytes(0) = Slim_Address
        '*** EEPROM write Byte 66 
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = &H1 'Subop Type hi byte
        bHexBytes(4) = &H2 'Subop Type lo byte
        bHexBytes(5) = 96 'Cat
        bHexBytes(6) = 10 'Param 10
        bHexBytes(7) = 1 ' # of Seq Addresses
        bHexBytes(8) = 1 ' # of pad bytes
        bHexBytes(9) = 1 ' Data byte in length
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1 'Data type byte
        bHexBytes(13) = &H2
        bHexBytes(14) = &H0
        '*************************************************************
        Write_bits(4) = False
        SendLength = 16
        CalculateRecieveBytes()
    End Sub


    ''' <summary>
    ''' Packs two blocks into one frame. Byte 3 is 2 here, the first block opens at byte 4 with 2
    ''' and category 96, and the second opens at byte 14 with 2 and category 98. From byte 24 it
    ''' appends Write_Map(column, 9) for columns 0 through ColumnIndexer, each high byte first,
    ''' followed by an &amp;HFF marker.
    ''' </summary>
    Public Sub SendNew_Gain()
        bHexBytes(0) = Slim_Address

        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 2 'Subop Type hi byte
        bHexBytes(4) = 2 'Subop Type lo byte
        bHexBytes(5) = 96 'Cat
        bHexBytes(6) = 18 'Param 18
        bHexBytes(7) = ColumnNumber
        bHexBytes(8) = 1 ' # of Seq Addresses
        bHexBytes(9) = 1 ' # of pad bytes
        bHexBytes(10) = 0 'Data byte in length
        bHexBytes(11) = 0
        bHexBytes(12) = 2 'Data type byte
        bHexBytes(13) = &HFF
        '*** EEPROM Write byte 98 (new gain)
        bHexBytes(14) = 2
        bHexBytes(15) = 98
        bHexBytes(16) = 15 'Param 15
        bHexBytes(17) = 1 ' # of Seq Addresses
        bHexBytes(18) = 1 ' # of pad bytes
        bHexBytes(19) = 1 ' Data byte in length
        bHexBytes(20) = 0
        bHexBytes(21) = 0
        bHexBytes(22) = 1 'Data type byte 
        bHexBytes(23) = 16
        bByteOffset = 24

        ' Example: ColumnIndexer 4 gives five words at bytes 24-33, the marker at 34 and
        ' SendLength 36. The CRC then sits at 35-36 and 37 bytes are sent. If ColumnIndexer is
        ' below 0, the loop is skipped and SendLength is 26.
        For iColumnLoop = 0 To ColumnIndexer
            WriteWord = Write_Map(iColumnLoop, 9)
            ' Splits the 16-bit word: &H1234 gives WriteHiByte &H12 and WriteLoByte &H34.
            WriteLoByte = WriteWord And &HFF 'isolate low byte
            WriteHiByte = WriteWord And &HFF00 'isolate high byte
            WriteHiByte = WriteHiByte >> 8 'move high byte to low byte
            bHexBytes(bByteOffset) = WriteHiByte
            bHexBytes(bByteOffset + 1) = WriteLoByte
            bByteOffset = bByteOffset + 2
        Next iColumnLoop

        bHexBytes(bByteOffset) = &HFF
        ' The +2 leaves index bByteOffset+1 and bByteOffset+2 for the CRC, because the marker
        ' already occupies bByteOffset.
        SendLength = bByteOffset + 2
        CalculateRecieveBytes()
        ' Write_bits(6) is the entry for case 7. Once it is cleared, the dispatcher moves on to
        ' the next set entry on the next cycle.
        Write_bits(6) = False

    End Sub
    ''' <summary>
    ''' The tracking, gain and auto-zero handlers share this category-98, parameter-15 frame; only
    ''' bytes 13-14 and the side effects differ. Write_bits(7) (on) is checked before Write_bits(8)
    ''' (off), so if both are set the on request is sent and both are cleared. Turning tracking on
    ''' while bBal2AutoZero2Gain is set moves iBal2AZ2GainStep to 1.
    ''' </summary>
    Public Sub Track_On_Off()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1 'Subop Type hi byte
        bHexBytes(4) = 2 'Subop Type lo byte
        bHexBytes(5) = 98 'Cat
        bHexBytes(6) = 15 'Param 15
        bHexBytes(7) = 1 ' # of Seq Addresses
        bHexBytes(8) = 1 ' # of pad bytes
        bHexBytes(9) = 1 ' Data byte in length
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1 'Data type byte
        ' The dispatcher calls this only when Write_bits(7) or Write_bits(8) is the lowest set
        ' entry.
        If Write_bits(7) = True Then

            bHexBytes(13) = 10
            bHexBytes(14) = 2
            If bBal2AutoZero2Gain Then
                iBal2AZ2GainStep = 1
            End If
        ElseIf Write_bits(8) = True Then

            bHexBytes(13) = 14
            bHexBytes(14) = 0
        End If
        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(7) = False
        Write_bits(8) = False
    End Sub
    ''' <summary>
    ''' Gain on (Write_bits(9)) sends 10,255 and ends the bBal2AutoZero2Gain run by clearing the
    ''' flag and resetting iBal2AZ2GainStep to 0. Gain off (Write_bits(10)) sends 8,0. If both bits
    ''' are set, only the on request is sent and both are cleared.
    ''' </summary>
    Public Sub Gain_On_Off()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1 'Subop Type hi byte
        bHexBytes(4) = 2 'Subop Type lo byte
        bHexBytes(5) = 98 'Cat
        bHexBytes(6) = 15 'Param 15
        bHexBytes(7) = 1 ' # of Seq Addresses
        bHexBytes(8) = 1 ' # of pad bytes
        bHexBytes(9) = 1 ' Data byte in length
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1 'Data type byte
        If Write_bits(9) = True Then

            bHexBytes(13) = 10
            bHexBytes(14) = 255
            If bBal2AutoZero2Gain Then
                bBal2AutoZero2Gain = False
                iBal2AZ2GainStep = 0
            End If

        ElseIf Write_bits(10) = True Then

            bHexBytes(13) = 8
            bHexBytes(14) = 0
        End If
        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(9) = False
        Write_bits(10) = False
    End Sub
    ''' <summary>
    ''' Auto-zero on (Write_bits(11)) sends 4,255 and, while bBal2AutoZero2Gain is set, moves
    ''' iBal2AZ2GainStep to 2. Off (Write_bits(12)) sends 4,0. Across these three handlers the step
    ''' goes 1 after tracking on, 2 after auto-zero on, and back to 0 when gain on clears the flag.
    ''' </summary>
    Public Sub AutoZero_On_Off()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1 'Subop Type hi byte
        bHexBytes(4) = 2 'Subop Type lo byte
        bHexBytes(5) = 98 'Cat
        bHexBytes(6) = 15 'Param 15
        bHexBytes(7) = 1 ' # of Seq Addresses
        bHexBytes(8) = 1 ' # of pad bytes
        bHexBytes(9) = 1 ' Data byte in length
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1 'Data type byte
        If Write_bits(11) = True Then

            bHexBytes(13) = 4
            bHexBytes(14) = 255
            If bBal2AutoZero2Gain Then
                iBal2AZ2GainStep = 2
            End If

        ElseIf Write_bits(12) = True Then

            bHexBytes(13) = 4
            bHexBytes(14) = 0
        End If
        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(11) = False
        Write_bits(12) = False
    End Sub

    ''' <summary>
    ''' Sends Write_Map(5, 14) five times, high byte first, in bytes 14-23 under category 101 and
    ''' parameter 28. SendLength 25 puts the CRC at 24-25, so 26 bytes go out. It clears
    ''' Write_bits(68), the entry for case 69.
    ''' </summary>
    Public Sub ChangeSTIValue()
        bHexBytes(0) = Slim_Address

        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1 'Subop Type hi byte
        bHexBytes(4) = 2 'Subop Type lo byte
        bHexBytes(5) = 101 'Cat
        bHexBytes(6) = 28 'STI value param
        bHexBytes(7) = 5 ' 
        bHexBytes(8) = 1 ' # of Seq Addresses
        bHexBytes(9) = 1 ' # of pad bytes
        bHexBytes(10) = 0 'Data byte in length
        bHexBytes(11) = 0
        bHexBytes(12) = 2 'Data type byte
        bHexBytes(13) = &HFF
        ' The word is split once and the same pair is copied into all five slots.
        WriteWord = Write_Map(5, 14)
        WriteLoByte = WriteWord And &HFF 'isolate low byte
        WriteHiByte = WriteWord And &HFF00 'isolate high byte
        WriteHiByte = WriteHiByte >> 8 'move high byte to low byte
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte 'STI value
        bHexBytes(16) = WriteHiByte
        bHexBytes(17) = WriteLoByte 'STI value
        bHexBytes(18) = WriteHiByte
        bHexBytes(19) = WriteLoByte 'STI value
        bHexBytes(20) = WriteHiByte
        bHexBytes(21) = WriteLoByte 'STI value
        bHexBytes(22) = WriteHiByte
        bHexBytes(23) = WriteLoByte 'STI value
        SendLength = 25
        CalculateRecieveBytes()
        Write_bits(68) = False

    End Sub
    ''' <summary>
    ''' Builds four blocks: byte 3 is 4, and the blocks open at bytes 4, 14, 24 and 34 with 2
    ''' followed by category 101, 102, 103 and 102. Seven words from Write_Map, at (5,5), (6,4),
    ''' (6,5), (7,4), (7,5), (6,6) and (7,6), then fill bytes 44-57, high byte first.
    ''' </summary>
    Public Sub ChangeIPAddress()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 4 'Subop Type hi byte
        bHexBytes(4) = 2 'Subop Type lo byte
        bHexBytes(5) = 101 'Cat
        bHexBytes(6) = 10 'Param 10
        bHexBytes(7) = 1 ' 
        bHexBytes(8) = 1 ' # of Seq Addresses
        bHexBytes(9) = 1 ' # of pad bytes
        bHexBytes(10) = 0 'Data byte in length
        bHexBytes(11) = 0
        bHexBytes(12) = 2 'Data type byte
        bHexBytes(13) = 255
        bHexBytes(14) = 2 'Write byte 102
        bHexBytes(15) = 102
        bHexBytes(16) = 8 ' # of Seq Addresses
        bHexBytes(17) = 1 ' IP High Byte
        bHexBytes(18) = 2 ' # of pad bytes
        bHexBytes(19) = 1 ' 
        bHexBytes(20) = 0
        bHexBytes(21) = 0
        bHexBytes(22) = 2 'Data type byte
        bHexBytes(23) = 255
        bHexBytes(24) = 2 'Write byte 103
        bHexBytes(25) = 103
        bHexBytes(26) = 8 ' # of Seq Addresses
        bHexBytes(27) = 1 ' IP High Byte
        bHexBytes(28) = 2 ' # of pad bytes
        bHexBytes(29) = 1 ' 
        bHexBytes(30) = 0
        bHexBytes(31) = 0
        bHexBytes(32) = 2 'Data type byte
        bHexBytes(33) = 255
        bHexBytes(34) = 2 'Write byte 102
        bHexBytes(35) = 102
        bHexBytes(36) = 12 ' # of Seq Addresses
        bHexBytes(37) = 2 ' IP High Byte
        bHexBytes(38) = 1 ' # of pad bytes
        bHexBytes(39) = 1 ' 
        bHexBytes(40) = 0
        bHexBytes(41) = 0
        bHexBytes(42) = 2 'Data type byte
        bHexBytes(43) = 255

        ' The order of these seven reads fixes the order of the values on the wire, so reordering
        ' them changes which value lands at each offset.
        WriteWord = Write_Map(5, 5)
        WriteLoByte = WriteWord And &HFF 'isolate low byte
        WriteHiByte = WriteWord And &HFF00 'isolate high byte
        WriteHiByte = WriteHiByte >> 8 'move high byte to low byte
        bHexBytes(44) = WriteHiByte 'IP LOW
        bHexBytes(45) = WriteLoByte 'IP LOW
        WriteWord = Write_Map(6, 4)
        WriteLoByte = WriteWord And &HFF 'isolate low byte
        WriteHiByte = WriteWord And &HFF00 'isolate high byte
        WriteHiByte = WriteHiByte >> 8 'move high byte to low byte
        bHexBytes(46) = WriteHiByte 'IP LOW
        bHexBytes(47) = WriteLoByte 'IP LOW
        WriteWord = Write_Map(6, 5)
        WriteLoByte = WriteWord And &HFF 'isolate low byte
        WriteHiByte = WriteWord And &HFF00 'isolate high byte
        WriteHiByte = WriteHiByte >> 8 'move high byte to low byte
        bHexBytes(48) = WriteHiByte 'IP LOW
        bHexBytes(49) = WriteLoByte 'IP LOW
        WriteWord = Write_Map(7, 4)
        WriteLoByte = WriteWord And &HFF 'isolate low byte
        WriteHiByte = WriteWord And &HFF00 'isolate high byte
        WriteHiByte = WriteHiByte >> 8 'move high byte to low byte
        bHexBytes(50) = WriteHiByte 'IP LOW
        bHexBytes(51) = WriteLoByte 'IP LOW
        WriteWord = Write_Map(7, 5)
        WriteLoByte = WriteWord And &HFF 'isolate low byte
        WriteHiByte = WriteWord And &HFF00 'isolate high byte
        WriteHiByte = WriteHiByte >> 8 'move high byte to low byte
        bHexBytes(52) = WriteHiByte 'IP LOW
        bHexBytes(53) = WriteLoByte 'IP LOW
        WriteWord = Write_Map(6, 6)
        WriteLoByte = WriteWord And &HFF 'isolate low byte
        WriteHiByte = WriteWord And &HFF00 'isolate high byte
        WriteHiByte = WriteHiByte >> 8 'move high byte to low byte
        bHexBytes(54) = WriteHiByte 'IP LOW
        bHexBytes(55) = WriteLoByte 'IP LOW
        WriteWord = Write_Map(7, 6)
        WriteLoByte = WriteWord And &HFF 'isolate low byte
        WriteHiByte = WriteWord And &HFF00 'isolate high byte
        WriteHiByte = WriteHiByte >> 8 'move high byte to low byte
        bHexBytes(56) = WriteHiByte 'IP LOW
        bHexBytes(57) = WriteLoByte 'IP LOW

        ' SendLength 59 leaves the CRC at 58-59, for 60 bytes in all. No Write_bits entry is
        ' cleared here; SendSerial clears Write_bits(70) and closes the form after the frame is
        ' sent.
        SendLength = 59
        CalculateRecieveBytes()

    End Sub
End Class
