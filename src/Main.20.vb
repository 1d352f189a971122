' Builds outgoing command frames in the shared bHexBytes buffer and sets SendLength, using either
' the Rev2 layout (chosen by Global_Variables.bRev2) or an older character-based layout. In Rev2
' frames the address comes first, then a command byte, with byte 3 counting the 10-byte blocks
' that follow; any data words follow high byte first, and the method then calls
' CalculateRecieveBytes. Legacy frames send the address as a digit character, bracket fields with
' 40 and 41 bytes, end with 13, and set Serial.ReceivedBytesThreshold and TCPBytesExpected to the
' reply size directly. The two Append methods extend a frame that is already built, so they must
' run after the method that built it. The job-download methods hand off through Write_bits flags:
' Change_Job_4_9 clears 22 and sets 58 or 64, Change_Job_5_9 clears 58 and sets 64,
' Change_JobNumber clears 64 and sets 57, and SetRelearnBit clears 57.
Imports System.IO.Ports

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'for change job number 49 event

    'reading com port variables:

    Public Sub ComsPagePoll()
        ' The Rev2 poll has two fixed 10-byte request blocks at indexes 4 and 14, so byte 3 is 2.
        ' SendLength 25 is one past the last written index 23, the same one-spare-slot rule the
        ' other Rev2 frames follow.
        If Global_Variables.bRev2 Then
            bHexBytes(0) = CByte(Global_Variables.Slim_Address)
            bHexBytes(1) = 65
            bHexBytes(2) = 0
            bHexBytes(3) = 2
            bHexBytes(4) = 2
            bHexBytes(5) = 96
            bHexBytes(6) = 8
            bHexBytes(7) = 15
            bHexBytes(8) = 3
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 2
            bHexBytes(13) = 0
            bHexBytes(14) = 2
            bHexBytes(15) = 106
            bHexBytes(16) = 14
            bHexBytes(17) = 1
            bHexBytes(18) = 9
            bHexBytes(19) = 1
            bHexBytes(20) = 0
            bHexBytes(21) = 0
            bHexBytes(22) = 2
            bHexBytes(23) = 0
            CalculateRecieveBytes()
            SendLength = 25
        Else
            ' In the legacy frame the address becomes the character for its digit; for example,
            ' Slim_Address 3 gives 51. Slots 5 and 6, between the 40 and 41 bytes, are not written
            ' by this method.
            bHexBytes(0) = CByte(AscW(Chr(Global_Variables.Slim_Address + 48)))
            bHexBytes(1) = 43
            bHexBytes(3) = 39
            bHexBytes(4) = 40
            bHexBytes(7) = 41
            bHexBytes(8) = 13
            ' pollNum picks both the page code in byte 2 and the reply size. Pages 91 and 95
            ' expect 41 bytes, or 49 for iMonModel 2 or 3. Any other pollNum, negative values
            ' included, asks for page 78, whose reply grows by 4 bytes for each channel plus one.
            Select Case Global_Variables.pollNum
                Case 0
                    bHexBytes(2) = 91
                    Serial.ReceivedBytesThreshold = 41
                    If Global_Variables.iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 8
                    End If
                    If Global_Variables.iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 8
                    End If
                Case 1
                    bHexBytes(2) = 95
                    Serial.ReceivedBytesThreshold = 41
                    If Global_Variables.iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 8
                    End If
                    If Global_Variables.iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 8
                    End If
                Case 2
                    bHexBytes(2) = 78
                    ' Example: iNum_Channels 4 gives 25 + 5 * 4 = 45, or 49 for iMonModel 2 or 3.
                    Serial.ReceivedBytesThreshold = 25 + (Global_Variables.iNum_Channels + 1) * 4
                    If Global_Variables.iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If Global_Variables.iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case Else
                    bHexBytes(2) = 78
                    Serial.ReceivedBytesThreshold = 25 + (Global_Variables.iNum_Channels + 1) * 4
                    If Global_Variables.iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If Global_Variables.iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
            End Select
            ' Ethernet reads use the same expected count as the serial threshold.
            Global_Variables.TCPBytesExpected = Serial.ReceivedBytesThreshold
            ' Legacy frames set SendLength to the index of the closing 13 byte (8 here), unlike
            ' the Rev2 count.
            SendLength = 8
        End If
    End Sub

    ''' <summary>
    ''' Appends two 10-byte alarm request blocks to the Rev2 frame already in bHexBytes, and raises
    ''' the block count in byte 3 by 2 to match.
    ''' </summary>
    Public Sub Alarm_Status_Append()
        bHexBytes(3) += 2
        ' Stepping back one slot makes the first new byte land on the spare slot the previous
        ' frame left after its data. Traced from ComsPagePoll: SendLength is 25, the first byte
        ' goes to 24 and the last to 43, and the final += 2 leaves SendLength at 45, again one
        ' past the data.
        SendLength -= 1
        bHexBytes(SendLength) = 2
        SendLength += 1
        bHexBytes(SendLength) = 96
        SendLength += 1
        bHexBytes(SendLength) = 36
        SendLength += 1
        bHexBytes(SendLength) = 10
        SendLength += 1
        bHexBytes(SendLength) = 2
        SendLength += 1
        bHexBytes(SendLength) = 1
        SendLength += 1
        bHexBytes(SendLength) = 0
        SendLength += 1
        bHexBytes(SendLength) = 0
        SendLength += 1
        bHexBytes(SendLength) = 2
        SendLength += 1
        bHexBytes(SendLength) = 0
        SendLength += 1
        bHexBytes(SendLength) = 2
        SendLength += 1
        bHexBytes(SendLength) = 96
        SendLength += 1
        bHexBytes(SendLength) = 92
        SendLength += 1
        bHexBytes(SendLength) = 10
        SendLength += 1
        bHexBytes(SendLength) = 2
        SendLength += 1
        bHexBytes(SendLength) = 1
        SendLength += 1
        bHexBytes(SendLength) = 0
        SendLength += 1
        bHexBytes(SendLength) = 0
        SendLength += 1
        bHexBytes(SendLength) = 2
        SendLength += 1
        bHexBytes(SendLength) = 0
        SendLength += 2
        ' Only the reply counter for the active transport grows, by 100 bytes.
        If Global_Variables.Hardware_Enet Then
            Global_Variables.TCPBytesExpected += 100
        Else
            Serial.ReceivedBytesThreshold += 100
        End If
        ' bGettingAlarmData is raised only when tmrAlarm is not running.
        If Not tmrAlarm.Enabled Then
            bGettingAlarmData = True
        End If
    End Sub

    ''' <summary>
    ''' Appends one 10-byte block whose third byte depends on the capture mode: modes 1, 17, 33 and
    ''' 49 give 52, 54, 56 and 58, and any other mode gives 50.
    ''' </summary>
    Public Sub Peak_Tons_Append()
        Dim bPeakParam As Byte = 50
        Select Case Global_Variables.Hardware_Capture_Mode
            Case 1
                bPeakParam = 52
            Case 17
                bPeakParam = 54
            Case 33
                bPeakParam = 56
            Case 49
                bPeakParam = 58
            Case Else
                bPeakParam = 50
        End Select
        bHexBytes(3) += 1
        ' This uses the same one-slot step back as Alarm_Status_Append, and SendLength grows by 10
        ' in total; for example, 25 becomes 35.
        SendLength -= 1
        bHexBytes(SendLength) = 2
        SendLength += 1
        bHexBytes(SendLength) = 96
        SendLength += 1
        bHexBytes(SendLength) = bPeakParam
        SendLength += 1
        bHexBytes(SendLength) = 10
        SendLength += 1
        bHexBytes(SendLength) = 1
        SendLength += 1
        bHexBytes(SendLength) = 1
        SendLength += 1
        bHexBytes(SendLength) = 0
        SendLength += 1
        bHexBytes(SendLength) = 0
        SendLength += 1
        bHexBytes(SendLength) = 2
        SendLength += 1
        bHexBytes(SendLength) = 0
        SendLength += 2
        ' Unlike the alarm append, both reply counters grow by 30 whatever the transport.
        Serial.ReceivedBytesThreshold += 30
        Global_Variables.TCPBytesExpected += 30
    End Sub

    Public Sub Change_BaudRate()
        ' The local port is touched only for serial hardware. BaudRate1 values 0 to 4 and 6 map to
        ' rates; 5 or any other value leaves Global_Variables.BaudRate unchanged.
        If Global_Variables.Hardware_Serial Then
            If Global_Variables.BaudRate1 = 0 Then
                Global_Variables.BaudRate = 38400
            ElseIf Global_Variables.BaudRate1 = 1 Then
                Global_Variables.BaudRate = 57600
            ElseIf Global_Variables.BaudRate1 = 2 Then
                Global_Variables.BaudRate = 115200
            ElseIf Global_Variables.BaudRate1 = 3 Then
                Global_Variables.BaudRate = 230400
            ElseIf Global_Variables.BaudRate1 = 4 Then
                Global_Variables.BaudRate = 460800
            ElseIf Global_Variables.BaudRate1 = 6 Then
                Global_Variables.BaudRate = 9600
            End If
            ' OldBaud keeps the port's current rate for both the fallback and the reopen after the
            ' test.
            OldBaud = Serial.BaudRate
            ' This open tests the new rate. On failure the port is reopened at OldBaud and the
            ' method exits before building a frame or writing the ini file.
            Try
                If Serial.IsOpen Then
                    Serial.Close()
                End If
                With Serial
                    .PortName = Global_Variables.ComPort
                    .BaudRate = CInt(Global_Variables.BaudRate)
                    .Parity = Parity.None
                    .DataBits = 8
                    .StopBits = StopBits.One
                    .Open()
                End With
                If Global_Variables.BaudRate = 9600 Then
                    SendTimer.Interval = sendTimerInterval_Slow
                Else
                    SendTimer.Interval = sendTimerInterval_Fast
                End If
            Catch ex As Exception
                MsgBox("Unable To Open Com Port " & Serial.PortName & " At " & Serial.BaudRate & " Baud", MsgBoxStyle.OkOnly)
                If Serial.IsOpen Then
                    Serial.Close()
                End If
                With Serial
                    .PortName = Global_Variables.ComPort
                    .BaudRate = CInt(OldBaud)
                    .Parity = Parity.None
                    .DataBits = 8
                    .StopBits = StopBits.One
                    .Open()
                End With
                Exit Sub
            End Try
            ' After a successful test open, the port is closed and reopened at OldBaud, so it is
            ' left at the old rate when this method returns. SendTimer, however, already has the
            ' interval for the new rate, which is slow only for 9600.
            If Serial.IsOpen Then
                Serial.Close()
            End If
            With Serial
                .PortName = Global_Variables.ComPort
                .BaudRate = CInt(OldBaud)
                .Parity = Parity.None
                .DataBits = 8
                .StopBits = StopBits.One
                .Open()
            End With
            If Global_Variables.BaudRate = 9600 Then
                SendTimer.Interval = sendTimerInterval_Slow
            Else
                SendTimer.Interval = sendTimerInterval_Fast
            End If
        End If
        ' The Rev2 frame carries BaudRate1 itself as the single data byte at 14. This branch also
        ' sets BaudRate, so BaudRate is updated even without serial hardware. Other BaudRate1
        ' values leave byte 14 and BaudRate as they were.
        If Global_Variables.bRev2 Then
            bHexBytes(0) = CByte(Global_Variables.Slim_Address)
            bHexBytes(1) = 66
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = 101
            bHexBytes(6) = 9
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 1
            bHexBytes(13) = 255
            If Global_Variables.BaudRate1 = 0 Then
                bHexBytes(14) = 0
                Global_Variables.BaudRate = 38400
            ElseIf Global_Variables.BaudRate1 = 1 Then
                bHexBytes(14) = 1
                Global_Variables.BaudRate = 57600
            ElseIf Global_Variables.BaudRate1 = 2 Then
                bHexBytes(14) = 2
                Global_Variables.BaudRate = 115200
            ElseIf Global_Variables.BaudRate1 = 3 Then
                bHexBytes(14) = 3
                Global_Variables.BaudRate = 230400
            ElseIf Global_Variables.BaudRate1 = 4 Then
                bHexBytes(14) = 4
                Global_Variables.BaudRate = 460800
            ElseIf Global_Variables.BaudRate1 = 6 Then
                bHexBytes(14) = 6
                Global_Variables.BaudRate = 9600
            End If
            SendLength = 16
            CalculateRecieveBytes()
        Else
            bHexBytes(0) = CByte(AscW(Chr(Global_Variables.Slim_Address + 48)))
            bHexBytes(1) = 43
            bHexBytes(2) = 95
            bHexBytes(3) = 52
            ' Bytes 4, 6 and 7 are the top, third and bottom 4-bit groups of map_BaudUpperLower
            ' plus 48, and byte 5 replaces the second group with a rate code. For example, 4660
            ' (hex 1234) gives 49, 51 and 52; a group above 9 gives a value past the digit
            ' characters, so 10 gives 58.
            bHexBytes(4) = CByte(((Global_Variables.map_BaudUpperLower And 61440) >> 12) + 48)
            ' The rate code in byte 5 is 48 for BaudRate1 6, 49 for 0, 51 for 2, and 48 for
            ' anything else.
            If Global_Variables.BaudRate1 = 6 Then
                bHexBytes(5) = 48
            ElseIf Global_Variables.BaudRate1 = 0 Then
                bHexBytes(5) = 49
            ElseIf Global_Variables.BaudRate1 = 2 Then
                bHexBytes(5) = 51
            Else
                bHexBytes(5) = 48
            End If
            bHexBytes(6) = CByte(((Global_Variables.map_BaudUpperLower And 240) >> 4) + 48)
            bHexBytes(7) = CByte((Global_Variables.map_BaudUpperLower And 15) + 48)
            bHexBytes(8) = 40
            bHexBytes(11) = 41
            bHexBytes(12) = 13
            ' The reply to this command is expected to be 5 bytes on either transport.
            Serial.ReceivedBytesThreshold = 5
            Global_Variables.TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 12
        End If
        ' Persists the new rate under the Hardware section's Baud Rate key. Str puts a leading
        ' space before positive numbers, so 38400 is stored as " 38400".
        Global_Variables.sIniFile = Global_Variables.Data_Dir & "\TalsaRo_Hardware.ini"
        Global_Variables.sSection = "Hardware"
        Global_Variables.sKeyName = "Baud Rate"
        Global_Variables.sValue = Str(Global_Variables.BaudRate)
        Global_Variables.WritePrivateProfileString(Global_Variables.sSection, Global_Variables.sKeyName, Global_Variables.sValue, Global_Variables.sIniFile)
    End Sub

    ''' <summary>
    ''' Builds one large Rev2 frame of five 10-byte blocks followed by job data. The 2, 3 and 5 at
    ''' bytes 8, 18 and 28 equal the number of rows the first three copy loops take. The 4 and 1 at
    ''' bytes 37 and 38 equal the four columns by one row of the row-45 loop.
    ''' </summary>
    Public Sub Change_Job_4_9()
        bHexBytes(0) = CByte(Global_Variables.Slim_Address)
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 5
        bHexBytes(4) = 2
        bHexBytes(5) = 96
        bHexBytes(6) = 32
        bHexBytes(7) = CByte(Global_Variables.ColumnNumber)
        bHexBytes(8) = 2
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 2
        bHexBytes(13) = 255
        bHexBytes(14) = 2
        bHexBytes(15) = 96
        bHexBytes(16) = 44
        bHexBytes(17) = CByte(Global_Variables.ColumnNumber)
        bHexBytes(18) = 3
        bHexBytes(19) = 1
        bHexBytes(20) = 0
        bHexBytes(21) = 0
        bHexBytes(22) = 2
        bHexBytes(23) = 255
        bHexBytes(24) = 2
        bHexBytes(25) = 96
        bHexBytes(26) = 80
        bHexBytes(27) = CByte(Global_Variables.ColumnNumber)
        bHexBytes(28) = 5
        bHexBytes(29) = 1
        bHexBytes(30) = 0
        bHexBytes(31) = 0
        bHexBytes(32) = 2
        bHexBytes(33) = 255
        bHexBytes(34) = 2
        bHexBytes(35) = 96
        bHexBytes(36) = 90
        bHexBytes(37) = 4
        bHexBytes(38) = 1
        bHexBytes(39) = 1
        bHexBytes(40) = 0
        bHexBytes(41) = 0
        bHexBytes(42) = 2
        bHexBytes(43) = 255
        bHexBytes(44) = 3
        bHexBytes(45) = 111
        bHexBytes(46) = 70
        bHexBytes(47) = 5
        bHexBytes(48) = 1
        bHexBytes(49) = 0
        bHexBytes(50) = 0
        bHexBytes(51) = 1
        bHexBytes(52) = 244
        bHexBytes(53) = 255
        ' Data starts right after the fifth block.
        bByteOffset = 54
        ' Each Write_Map word goes out high byte first, and each row block copies columns 0 to
        ' ColumnIndexer.
        For iRowLoop = 16 To 17
            For iColumnLoop = 0 To Global_Variables.ColumnIndexer
                WriteWord = Global_Variables.Write_Map(iColumnLoop, iRowLoop)
                WriteLoByte = CByte(WriteWord And 255)
                WriteHiByte = WriteWord And 65280
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = CByte(WriteHiByte)
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset += 2
            Next
        Next
        For iRowLoop = 22 To 24
            For iColumnLoop = 0 To Global_Variables.ColumnIndexer
                WriteWord = Global_Variables.Write_Map(iColumnLoop, iRowLoop)
                WriteLoByte = CByte(WriteWord And 255)
                WriteHiByte = WriteWord And 65280
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = CByte(WriteHiByte)
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset += 2
            Next
        Next
        For iRowLoop = 40 To 44
            For iColumnLoop = 0 To Global_Variables.ColumnIndexer
                WriteWord = Global_Variables.Write_Map(iColumnLoop, iRowLoop)
                WriteLoByte = CByte(WriteWord And 255)
                WriteHiByte = WriteWord And 65280
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = CByte(WriteHiByte)
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset += 2
            Next
        Next
        ' Row 45 sends only columns 0 to 3, whatever ColumnIndexer is.
        iRowLoop = 45
        For iColumnLoop = 0 To 3
            WriteWord = Global_Variables.Write_Map(iColumnLoop, iRowLoop)
            WriteLoByte = CByte(WriteWord And 255)
            WriteHiByte = WriteWord And 65280
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(bByteOffset) = CByte(WriteHiByte)
            bHexBytes(bByteOffset + 1) = WriteLoByte
            bByteOffset += 2
        Next
        ' Sends the benchmark signatures for channels 0 to 4 over degrees 35 to 284, 250 points
        ' each, element 1 first and then element 0: 2500 bytes in all.
        For iBmarkSigChannel = 0 To 4
            For iBmarkSigDegree = 35 To 284
                bHexBytes(bByteOffset) = CByte(Global_Variables.iSavedBenchmarkSig(iBmarkSigChannel, iBmarkSigDegree, 1))
                bHexBytes(bByteOffset + 1) = CByte(Global_Variables.iSavedBenchmarkSig(iBmarkSigChannel, iBmarkSigDegree, 0))
                HiByte = bHexBytes(bByteOffset)
                LoByte = bHexBytes(bByteOffset + 1)
                bByteOffset += 2
            Next
        Next
        ' More than five columns also needs channels 5 to 9, so bit 58 is set, and Change_Job_5_9
        ' later clears it and sets 64. Otherwise bit 64 is set here and the home page is returned
        ' to.
        If Global_Variables.ColumnNumber > 5 Then
            Global_Variables.Write_bits(58) = True
        Else
            Global_Variables.Write_bits(64) = True
            Homepage_Return()
        End If
        Global_Variables.Write_bits(22) = False
        ' Example with ColumnIndexer 4: 54 + 10 rows * 5 columns * 2 = 154, plus 8 gives 162, plus
        ' 2500 gives 2662, so SendLength is 2663; bHexBytes must hold at least that many bytes.
        SendLength = bByteOffset + 1
        CalculateRecieveBytes()
    End Sub

    ''' <summary>
    ''' This is a single-block Rev2 write. Clearing bit 57 ends the hand-off that Change_JobNumber
    ''' starts by setting it.
    ''' </summary>
    Public Sub SetRelearnBit()
        bHexBytes(0) = CByte(Global_Variables.Slim_Address)
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 96
        bHexBytes(6) = 10
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 128
        bHexBytes(14) = 255
        SendLength = 16
        CalculateRecieveBytes()
        Global_Variables.Write_bits(57) = False
    End Sub

    ''' <summary>
    ''' This is the second part of the job download, for channels 5 to 9. It sends a one-block
    ''' header, then 2500 signature bytes in the same order as Change_Job_4_9, so bByteOffset ends
    ''' at 2514 and SendLength is 2515.
    ''' </summary>
    Public Sub Change_Job_5_9()
        bHexBytes(0) = CByte(Global_Variables.Slim_Address)
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 3
        bHexBytes(5) = 240
        bHexBytes(6) = 70
        bHexBytes(7) = 5
        bHexBytes(8) = 1
        bHexBytes(9) = 0
        bHexBytes(10) = 0
        bHexBytes(11) = 1
        bHexBytes(12) = 244
        bHexBytes(13) = 255
        bByteOffset = 14
        For iBmarkSigChannel = 5 To 9
            For iBmarkSigDegree = 35 To 284
                bHexBytes(bByteOffset) = CByte(Global_Variables.iSavedBenchmarkSig(iBmarkSigChannel, iBmarkSigDegree, 1))
                bHexBytes(bByteOffset + 1) = CByte(Global_Variables.iSavedBenchmarkSig(iBmarkSigChannel, iBmarkSigDegree, 0))
                If iBmarkSigDegree = 180 Then
                    HiByte = bHexBytes(bByteOffset + 1)
                    LoByte = bHexBytes(bByteOffset)
                    MakeWord = HiByte
                    MakeWord = MakeWord << 8
                    MakeWord = MakeWord Or LoByte
                End If
                bByteOffset += 2
            Next
        Next
        ' Moves the hand-off from bit 58 to bit 64, the same state Change_Job_4_9 sets directly
        ' when there are five columns or fewer.
        Global_Variables.Write_bits(58) = False
        Global_Variables.Write_bits(64) = True
        SendLength = bByteOffset + 1
        CalculateRecieveBytes()
    End Sub

    ''' <summary>
    ''' Write_bits(25) selects the variant: when set, the frame uses command 97 with two data bytes
    ''' (byte 7 is 2); when clear, it uses 98 with one.
    ''' </summary>
    Public Sub Change_Tonnage_Mode()
        bHexBytes(0) = CByte(Global_Variables.Slim_Address)
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        If Global_Variables.Write_bits(25) Then
            bHexBytes(5) = 97
        Else
            bHexBytes(5) = 98
        End If
        bHexBytes(6) = 14
        If Global_Variables.Write_bits(25) Then
            bHexBytes(7) = 2
        Else
            bHexBytes(7) = 1
        End If
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 255
        ' Only the high bytes of Write_Map words are sent here. Example: Write_Map(2,7) = 768 (hex
        ' 0300) sends 3.
        WriteWord = Global_Variables.Write_Map(2, 7)
        WriteLoByte = CByte(WriteWord And 255)
        WriteHiByte = WriteWord And 65280
        WriteHiByte = WriteHiByte >> 8
        ' In the two-byte variant, byte 14 is the high byte of Write_Map(1,7) and byte 15 is the
        ' high byte of Write_Map(2,7). This branch also clears bit 25, the same bit
        ' Change_DP_Press_Type clears.
        If Global_Variables.Write_bits(25) Then
            bHexBytes(15) = CByte(WriteHiByte)
            WriteWord = Global_Variables.Write_Map(1, 7)
            WriteLoByte = CByte(WriteWord And 255)
            WriteHiByte = WriteWord And 65280
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(14) = CByte(WriteHiByte)
            SendLength = 17
            Global_Variables.Write_bits(25) = False
        Else
            bHexBytes(14) = CByte(WriteHiByte)
            SendLength = 16
        End If
        CalculateRecieveBytes()
        Global_Variables.Write_bits(23) = False
    End Sub

    ''' <summary>
    ''' Sends the job number in Write_Map(1,5) as two bytes, high byte first; for example, 300 gives
    ''' 1 and 44.
    ''' </summary>
    Public Sub Change_JobNumber()
        bHexBytes(0) = CByte(Global_Variables.Slim_Address)
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 97
        bHexBytes(6) = 10
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 2
        bHexBytes(13) = 255
        WriteWord = Global_Variables.Write_Map(1, 5)
        WriteLoByte = CByte(WriteWord And 255)
        WriteHiByte = WriteWord And 65280
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = CByte(WriteHiByte)
        bHexBytes(15) = WriteLoByte
        SendLength = 17
        CalculateRecieveBytes()
        ' Hands off from bit 64 to bit 57, which SetRelearnBit later clears, and ends Job_Loading.
        Global_Variables.Write_bits(64) = False
        Global_Variables.Write_bits(57) = True
        Global_Variables.Job_Loading = False
    End Sub

    Public Sub Change_Trigger()
        ' The Rev2 frame sends just the high byte of Write_Map(8,7).
        If Global_Variables.bRev2 Then
            bHexBytes(0) = CByte(Global_Variables.Slim_Address)
            bHexBytes(1) = 66
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = 104
            bHexBytes(6) = 14
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 1
            bHexBytes(13) = 255
            WriteWord = Global_Variables.Write_Map(8, 7)
            WriteLoByte = CByte(WriteWord And 255)
            WriteHiByte = WriteWord And 65280
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(14) = CByte(WriteHiByte)
            SendLength = 16
            CalculateRecieveBytes()
            Global_Variables.Write_bits(24) = False
        Else
            Dim bTrigger() As Byte = {0, 0, 0, 0}
            bHexBytes(0) = CByte(AscW(Chr(Global_Variables.Slim_Address + 48)))
            bHexBytes(1) = 43
            bHexBytes(2) = 91
            bHexBytes(3) = 48
            ' The trigger is scaled by channel 0 capacity over 1024 and rounded by CInt, which
            ' rounds halves to even. Example: 512 * 200 / 1024 = 100. Each of the four bytes from
            ' IntTo4Bytes is sent as its value plus 48.
            bTrigger = Global_Functions.IntTo4Bytes(CInt(Global_Variables.Write_Map(3, 27) * Global_Variables.map_Capacity(0) / 1024))
            bHexBytes(4) = CByte(AscW(Chr(bTrigger(0) + 48)))
            bHexBytes(5) = CByte(AscW(Chr(bTrigger(1) + 48)))
            bHexBytes(6) = CByte(AscW(Chr(bTrigger(2) + 48)))
            bHexBytes(7) = CByte(AscW(Chr(bTrigger(3) + 48)))
            bHexBytes(8) = 91
            bHexBytes(9) = 39
            bHexBytes(10) = 40
            ' Slots 11 and 12, between the 40 and 41 bytes, are not written here. SendLength 14 is
            ' the index of the closing 13, as in the other legacy frames.
            bHexBytes(13) = 41
            bHexBytes(14) = 13
            ' Same reply size the page 91 status poll expects.
            Serial.ReceivedBytesThreshold = 41
            If Global_Variables.iMonModel = 3 OrElse Global_Variables.iMonModel = 2 Then
                Serial.ReceivedBytesThreshold += 8
            End If
            Global_Variables.TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 14
            Global_Variables.Write_bits(24) = False
        End If
    End Sub

    Public Sub Change_DP_Press_Type()
        ' The Rev2 frame writes the full Write_Map(1,7) word, high byte first, under command 97
        ' with byte 12 set to 2; Change_Tonnage_Mode uses 1 there.
        If Global_Variables.bRev2 Then
            bHexBytes(0) = CByte(Global_Variables.Slim_Address)
            bHexBytes(1) = 66
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = 97
            bHexBytes(6) = 14
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 2
            bHexBytes(13) = 255
            WriteWord = Global_Variables.Write_Map(1, 7)
            WriteLoByte = CByte(WriteWord And 255)
            WriteHiByte = WriteWord And 65280
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(14) = CByte(WriteHiByte)
            bHexBytes(15) = WriteLoByte
            SendLength = 17
            CalculateRecieveBytes()
            Global_Variables.Write_bits(25) = False
        Else
            ' Only the low byte of Write_Map(0,0) is used as the press type. The other header
            ' fields in bytes 4 to 11 come from the iHdr values, each sent as its value plus 48.
            Dim iPressType As Integer = Global_Variables.Write_Map(0, 0) And 255
            bHexBytes(0) = CByte(AscW(Chr(Global_Variables.Slim_Address + 48)))
            bHexBytes(1) = 43
            bHexBytes(2) = 64
            bHexBytes(3) = 45
            bHexBytes(4) = CByte(AscW(Chr(iHdrMaxChan + 48)))
            bHexBytes(5) = CByte(AscW(Chr(iPressType + 48)))
            bHexBytes(6) = CByte(AscW(Chr(iHdrDiagMode + 48)))
            bHexBytes(7) = CByte(AscW(Chr(iHdrTimeMode + 48)))
            bHexBytes(8) = CByte(AscW(Chr(iHdrAvgMode + 48)))
            bHexBytes(9) = CByte(AscW(Chr(iHdrStop + 48)))
            bHexBytes(10) = CByte(AscW(Chr(iHdrShunt + 48)))
            bHexBytes(11) = CByte(AscW(Chr(iHdrLED + 48)))
            bHexBytes(12) = 40
            bHexBytes(15) = 41
            bHexBytes(16) = 13
            Global_Variables.Write_bits(25) = False
            ' Like the baud change, this command expects a 5-byte reply.
            Serial.ReceivedBytesThreshold = 5
            Global_Variables.TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 16
        End If
    End Sub

End Class
