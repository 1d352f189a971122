Imports SoftwareToolbox.DAL
Imports SoftwareToolbox.OPCDataControl
Imports SoftwareToolbox.Clients
Imports MySql.Data.MySqlClient
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the setpoint write: five 10-byte blocks in indices 4 to 53, then the data. The words
    ''' are written back to back with nothing between them, so the row loops must stay in block
    ''' order.
    ''' </summary>
    Sub Setpoints_Page_Send() 'function 42 and 66
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H5 'Data length
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60
        bHexBytes(6) = &H20
        ' In each block, the fifth byte equals the number of rows its loop sends: 2, 2, 5 and then
        ' 1 for the &H5A block. That block sends four fixed columns of row 45.
        bHexBytes(7) = ColumnNumber
        bHexBytes(8) = &H2
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF
        bHexBytes(14) = &H2
        bHexBytes(15) = &H60
        bHexBytes(16) = &H2C
        bHexBytes(17) = ColumnNumber
        bHexBytes(18) = &H2
        bHexBytes(19) = &H1
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        bHexBytes(22) = &H2
        bHexBytes(23) = &HFF
        bHexBytes(24) = &H2
        bHexBytes(25) = &H60
        bHexBytes(26) = &H50
        bHexBytes(27) = ColumnNumber
        bHexBytes(28) = &H5
        bHexBytes(29) = &H1
        bHexBytes(30) = &H0
        bHexBytes(31) = &H0
        bHexBytes(32) = &H2
        bHexBytes(33) = &HFF
        bHexBytes(34) = &H2
        bHexBytes(35) = &H60
        bHexBytes(36) = &H5A
        bHexBytes(37) = &H4
        bHexBytes(38) = &H1
        bHexBytes(39) = &H1
        bHexBytes(40) = &H0
        bHexBytes(41) = &H0
        bHexBytes(42) = &H2
        bHexBytes(43) = &HFF
        bHexBytes(44) = &H2
        bHexBytes(45) = &H60
        bHexBytes(46) = &HA
        bHexBytes(47) = &H1
        bHexBytes(48) = &H1
        bHexBytes(49) = &H1
        bHexBytes(50) = &H0
        bHexBytes(51) = &H0
        bHexBytes(52) = &H1
        bHexBytes(53) = &H80

        ' Data starts right after the last block. With ColumnIndexer = 3, the loops write 9 rows x
        ' 4 columns plus 4 words, which is 40 words or 80 bytes. The flag then lands at 134 and
        ' SendLength is 136, so bHexBytes must already be at least that long.
        bByteOffset = 54

        For iRowLoop = 16 To 17
            For iColumnLoop = 0 To ColumnIndexer
                WriteWord = Write_Map(iColumnLoop, iRowLoop)
                ' Each word goes out high byte first. The masks keep both halves in 0 to 255, so
                ' -1 is sent as FF FF instead of failing in CByte. Bits above 16 are dropped, so
                ' 70000 (&H11170) is sent as 11 70.
                WriteLoByte = CByte((WriteWord And &HFF))
                WriteHiByte = WriteWord And &HFF00
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = CByte(WriteHiByte)
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset = bByteOffset + 2
            Next
        Next

        For iRowLoop = 22 To 23
            For iColumnLoop = 0 To ColumnIndexer
                WriteWord = Write_Map(iColumnLoop, iRowLoop)
                WriteLoByte = CByte((WriteWord And &HFF))
                WriteHiByte = WriteWord And &HFF00
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = CByte(WriteHiByte)
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset = bByteOffset + 2
            Next
        Next

        For iRowLoop = 40 To 44
            For iColumnLoop = 0 To ColumnIndexer
                WriteWord = Write_Map(iColumnLoop, iRowLoop)
                WriteLoByte = CByte((WriteWord And &HFF))
                WriteHiByte = WriteWord And &HFF00
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = CByte(WriteHiByte)
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset = bByteOffset + 2
            Next
        Next

        iRowLoop = 45

        For iColumnLoop = 0 To 3
            WriteWord = Write_Map(iColumnLoop, iRowLoop)
            WriteLoByte = CByte((WriteWord And &HFF))
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(bByteOffset) = CByte(WriteHiByte)
            bHexBytes(bByteOffset + 1) = WriteLoByte
            bByteOffset = bByteOffset + 2
        Next

        ' The last block carries only this single flag byte, not a word.
        If bAutoSet(9) = True Then
            bHexBytes(bByteOffset) = &HFF
        Else
            bHexBytes(bByteOffset) = &H0
        End If
        bSend_Data = False
        ' Adding two keeps SendLength two past the last byte written, which the appenders rely on.
        SendLength = bByteOffset + 2

        CalculateRecieveBytes()
    End Sub

    Sub Setpoints_Page_Poll() 'function 41
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H41
        bHexBytes(2) = &H0
        bHexBytes(3) = &H5
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60
        bHexBytes(6) = &HA

        bHexBytes(7) = &HA
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &H0
        bHexBytes(14) = &H2
        bHexBytes(15) = &H60
        bHexBytes(16) = &H20
        bHexBytes(17) = ColumnNumber

        bHexBytes(18) = &HA
        bHexBytes(19) = &H1
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        bHexBytes(22) = &H2
        bHexBytes(23) = &H0
        bHexBytes(24) = &H2
        bHexBytes(25) = &H60
        bHexBytes(26) = &H40
        bHexBytes(27) = ColumnNumber

        bHexBytes(28) = &H1
        bHexBytes(29) = &H1
        bHexBytes(30) = &H0
        bHexBytes(31) = &H0
        bHexBytes(32) = &H2
        bHexBytes(33) = &H0
        bHexBytes(34) = &H2
        bHexBytes(35) = &H60
        bHexBytes(36) = &H50
        bHexBytes(37) = ColumnNumber

        bHexBytes(38) = &H5
        bHexBytes(39) = &H1
        bHexBytes(40) = &H0
        bHexBytes(41) = &H0
        bHexBytes(42) = &H2
        bHexBytes(43) = &H0
        bHexBytes(44) = &H2
        bHexBytes(45) = &H60
        bHexBytes(46) = &H5A

        bHexBytes(47) = &H4
        bHexBytes(48) = &H1
        bHexBytes(49) = &H1
        bHexBytes(50) = &H0
        bHexBytes(51) = &H0
        bHexBytes(52) = &H2
        bHexBytes(53) = &H0

        CalculateRecieveBytes()
        ' The five blocks end at index 53. Setting 55 makes an appender start writing at 54.
        SendLength = 55
    End Sub

    Sub Statics_Page_Poll() 'function 40
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H41
        bHexBytes(2) = &H0
        bHexBytes(3) = &H3
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60
        bHexBytes(6) = &HA

        bHexBytes(7) = &HA
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &H0
        bHexBytes(14) = &H2
        bHexBytes(15) = &H60
        bHexBytes(16) = &H3E
        bHexBytes(17) = ColumnNumber

        bHexBytes(18) = &H9
        bHexBytes(19) = &H1
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        bHexBytes(22) = &H2
        bHexBytes(23) = &H0
        bHexBytes(24) = &H2
        bHexBytes(25) = &H60
        bHexBytes(26) = &HB4
        bHexBytes(27) = ColumnNumber

        bHexBytes(28) = &H3
        bHexBytes(29) = &H1
        bHexBytes(30) = &H0
        bHexBytes(31) = &H0
        bHexBytes(32) = &H2
        bHexBytes(33) = &H0

        CalculateRecieveBytes()
        ' The three blocks end at index 33, and 35 follows the two-past rule.
        SendLength = 35
    End Sub

    Sub Calibration_Page_Poll() 'function 46
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H41
        bHexBytes(2) = &H0
        bHexBytes(3) = &H3
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60
        bHexBytes(6) = &HA

        bHexBytes(7) = &HA
        bHexBytes(8) = &H5
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &H0
        bHexBytes(14) = &H2
        bHexBytes(15) = &H60
        bHexBytes(16) = &H46
        bHexBytes(17) = ColumnNumber

        bHexBytes(18) = &H1
        bHexBytes(19) = &H1
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        bHexBytes(22) = &H2
        bHexBytes(23) = &H0

        Dim CalPage As Byte = 50

        ' Must match the table in Peak_Tons_Append.
        Select Case Hardware_Capture_Mode
            Case 1
                CalPage = 52
            Case 17
                CalPage = 54
            Case 33
                CalPage = 56
            Case 49
                CalPage = 58
            Case Else
                CalPage = 50
        End Select


        bHexBytes(24) = &H2
        bHexBytes(25) = &H60
        bHexBytes(26) = CalPage
        bHexBytes(27) = ColumnNumber


        bHexBytes(28) = &H1
        bHexBytes(29) = &H1
        bHexBytes(30) = &H0
        bHexBytes(31) = &H0
        bHexBytes(32) = &H2
        bHexBytes(33) = &H0


        CalculateRecieveBytes()
        SendLength = 35
    End Sub

    Sub Bypass_Alarms_send() 'function 42
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H2
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60
        bHexBytes(6) = &H24
        bHexBytes(7) = ColumnNumber
        bHexBytes(8) = &H2
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF
        bHexBytes(14) = &H2
        bHexBytes(15) = &H60
        bHexBytes(16) = &H5C
        bHexBytes(17) = ColumnNumber
        bHexBytes(18) = &H2
        bHexBytes(19) = &H1
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        bHexBytes(22) = &H2
        bHexBytes(23) = &HFF

        ' Rows 18-19 fill the &H24 block and rows 46-47 fill the &H5C block, two rows each and in
        ' that order.
        bByteOffset = 24

        For iRowLoop = 18 To 19
            For iColumnLoop = 0 To ColumnIndexer
                WriteWord = Write_Map(iColumnLoop, iRowLoop)
                WriteLoByte = CByte((WriteWord And &HFF))
                WriteHiByte = WriteWord And &HFF00
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = CByte(WriteHiByte)
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset = bByteOffset + 2
            Next
        Next


        For iRowLoop = 46 To 47
            For iColumnLoop = 0 To ColumnIndexer
                WriteWord = Write_Map(iColumnLoop, iRowLoop)
                WriteLoByte = CByte((WriteWord And &HFF))
                WriteHiByte = WriteWord And &HFF00
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = CByte(WriteHiByte)
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset = bByteOffset + 2
            Next
        Next

        ' bByteOffset is already one past the last byte here, so adding one gives the same
        ' two-past rule as the other builders.
        SendLength = bByteOffset + 1
        bSend_Data = False
        CalculateRecieveBytes()
    End Sub

    Sub Bypass_Alarms_Poll() 'function 41
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H41
        bHexBytes(2) = &H0
        bHexBytes(3) = &H3
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60
        bHexBytes(6) = &HA

        bHexBytes(7) = &HA
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &H0
        bHexBytes(14) = &H2
        bHexBytes(15) = &H60
        bHexBytes(16) = &H24
        bHexBytes(17) = ColumnNumber

        bHexBytes(18) = &H2
        bHexBytes(19) = &H1
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        bHexBytes(22) = &H2
        bHexBytes(23) = &H0
        bHexBytes(24) = &H2
        bHexBytes(25) = &H60
        bHexBytes(26) = &H5C
        bHexBytes(27) = ColumnNumber


        bHexBytes(28) = &H2
        bHexBytes(29) = &H1
        bHexBytes(30) = &H0
        bHexBytes(31) = &H0
        bHexBytes(32) = &H2
        bHexBytes(33) = &H0

        CalculateRecieveBytes()
        SendLength = 35
    End Sub

    Sub Fill_Map_Poll()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H41
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60
        bHexBytes(6) = &H0

        bHexBytes(7) = &H10
        bHexBytes(8) = &H6E
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &H0

        CalculateRecieveBytes()
        SendLength = 15
    End Sub

    Sub Config_Trigger_Poll() 'function 41
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H41
        bHexBytes(2) = &H0
        bHexBytes(3) = &H2
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60
        bHexBytes(6) = &H8

        bHexBytes(7) = &HA
        bHexBytes(8) = &H4
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &H0
        bHexBytes(14) = &H2
        bHexBytes(15) = &H60
        bHexBytes(16) = &H2A
        bHexBytes(17) = &HA

        bHexBytes(18) = &H1
        bHexBytes(19) = &H1
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        bHexBytes(22) = &H2
        bHexBytes(23) = &H0

        CalculateRecieveBytes()
        SendLength = 25
    End Sub

    ''' <summary>
    ''' Every byte here is fixed, so this frame is the same whatever ColumnNumber holds.
    ''' </summary>
    Sub ComsPagePoll()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H41
        bHexBytes(2) = &H0
        bHexBytes(3) = &H2
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60
        bHexBytes(6) = &H8

        bHexBytes(7) = &HF
        bHexBytes(8) = &H3
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &H0
        bHexBytes(14) = &H2
        bHexBytes(15) = &H6A
        bHexBytes(16) = &HE
        bHexBytes(17) = &H1


        bHexBytes(18) = &H9
        bHexBytes(19) = &H1
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        bHexBytes(22) = &H2
        bHexBytes(23) = &H0

        CalculateRecieveBytes()
        SendLength = 25
    End Sub

    ''' <summary>
    ''' Extends a read frame already built by a poll routine. SendLength must be two past the last
    ''' byte written, so SendLength - 1 is the first free index. Calling this twice adds the two
    ''' blocks twice. Example: after Setpoints_Page_Poll, SendLength is 55, so the blocks fill
    ''' indices 54 to 73 and SendLength ends at 75.
    ''' </summary>
    Sub Alarm_Status_Append()
        ' Byte 3 counts the 10-byte blocks after index 4, so it grows by the two blocks appended
        ' here.
        bHexBytes(3) += 2
        SendLength -= 1
        bHexBytes(SendLength) = &H2
        SendLength += 1
        bHexBytes(SendLength) = &H60
        SendLength += 1
        bHexBytes(SendLength) = &H24
        SendLength += 1
        bHexBytes(SendLength) = &HA

        SendLength += 1
        bHexBytes(SendLength) = &H2
        SendLength += 1
        bHexBytes(SendLength) = &H1
        SendLength += 1
        bHexBytes(SendLength) = &H0
        SendLength += 1
        bHexBytes(SendLength) = &H0

        SendLength += 1
        bHexBytes(SendLength) = &H2
        SendLength += 1
        bHexBytes(SendLength) = &H0

        SendLength += 1
        bHexBytes(SendLength) = &H2
        SendLength += 1
        bHexBytes(SendLength) = &H60
        SendLength += 1
        bHexBytes(SendLength) = &H5C
        SendLength += 1
        bHexBytes(SendLength) = &HA

        SendLength += 1
        bHexBytes(SendLength) = &H2
        SendLength += 1
        bHexBytes(SendLength) = &H1
        SendLength += 1
        bHexBytes(SendLength) = &H0
        SendLength += 1
        bHexBytes(SendLength) = &H0

        SendLength += 1
        bHexBytes(SendLength) = &H2
        SendLength += 1
        bHexBytes(SendLength) = &H0

        ' Adding two instead of one keeps the two-past-the-last-byte rule that every builder and
        ' appender shares.
        SendLength += 2

        ' Only the link in use expects the longer reply. On serial, DataReceived is not raised
        ' until this many bytes are buffered, so the threshold has to grow with the reply.
        If Hardware_Enet = True Then
            TCPBytesExpected += 100
        Else
            Serial.ReceivedBytesThreshold += 100
        End If

        If tmrAlarm.Enabled = False Then
            bGettingAlarmData = True
        End If

    End Sub

    ''' <summary>
    ''' Follows the same SendLength rule as Alarm_Status_Append, but adds one block and 30 bytes of
    ''' expected reply.
    ''' </summary>
    Sub Peak_Tons_Append()
        ' This table must stay the same as the one in Calibration_Page_Poll. Modes 1, 17, 33 and
        ' 49 select pages 52, 54, 56 and 58, and any other mode selects 50.
        Dim PeakTons As Byte = 50

        Select Case Hardware_Capture_Mode
            Case 1
                PeakTons = 52
            Case 17
                PeakTons = 54
            Case 33
                PeakTons = 56
            Case 49
                PeakTons = 58
            Case Else
                PeakTons = 50
        End Select

        bHexBytes(3) += 1
        SendLength -= 1
        bHexBytes(SendLength) = &H2
        SendLength += 1
        bHexBytes(SendLength) = &H60
        SendLength += 1
        bHexBytes(SendLength) = PeakTons
        SendLength += 1
        bHexBytes(SendLength) = &HA

        SendLength += 1
        bHexBytes(SendLength) = &H1
        SendLength += 1
        bHexBytes(SendLength) = &H1
        SendLength += 1
        bHexBytes(SendLength) = &H0
        SendLength += 1
        bHexBytes(SendLength) = &H0

        SendLength += 1
        bHexBytes(SendLength) = &H2
        SendLength += 1
        bHexBytes(SendLength) = &H0

        SendLength += 2

        ' Both counters are raised whichever link is in use.
        Serial.ReceivedBytesThreshold += 30
        TCPBytesExpected += 30
    End Sub

    ''' <summary>
    ''' On serial, the port is first opened at the new speed as a trial. If that fails, the port is
    ''' reopened at OldBaud and the routine exits without building the frame or saving the setting.
    ''' </summary>
    Sub Change_BaudRate()
        If Hardware_Serial = True Then
            If BaudRate1 = 0 Then
                bHexBytes(14) = &H0
                BaudRate = 38400
            ElseIf BaudRate1 = 1 Then
                bHexBytes(14) = &H1
                BaudRate = 57600
            ElseIf BaudRate1 = 2 Then
                bHexBytes(14) = &H2
                BaudRate = 115200
            ElseIf BaudRate1 = 3 Then
                bHexBytes(14) = &H3
                BaudRate = 230400
            ElseIf BaudRate1 = 4 Then
                bHexBytes(14) = &H4
                BaudRate = 460800
            End If

            OldBaud = Serial.BaudRate
            Try
                If Serial.IsOpen = True Then Serial.Close()
                With Serial
                    .PortName = ComPort
                    .BaudRate = BaudRate
                    .Parity = IO.Ports.Parity.None
                    .DataBits = 8
                    .StopBits = IO.Ports.StopBits.One
                    .Open()
                End With
            Catch ex As Exception
                MsgBox("Unable To Open Com Port " & Serial.PortName & " At " & Serial.BaudRate & " Baud")
                If Serial.IsOpen = True Then Serial.Close()
                With Serial
                    .PortName = ComPort
                    .BaudRate = OldBaud
                    .Parity = IO.Ports.Parity.None
                    .DataBits = 8
                    .StopBits = IO.Ports.StopBits.One
                    .Open()
                End With
                Exit Sub
            End Try


            ' After a successful trial the port goes back to OldBaud, so the frame built below
            ' goes out at the speed in use before the change.
            If Serial.IsOpen = True Then Serial.Close()
            With Serial
                .PortName = ComPort
                .BaudRate = OldBaud
                .Parity = IO.Ports.Parity.None
                .DataBits = 8
                .StopBits = IO.Ports.StopBits.One
                .Open()
            End With

        End If


        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H65
        bHexBytes(6) = &H9

        bHexBytes(7) = &H1
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H1
        bHexBytes(13) = &HFF

        ' A BaudRate1 outside 0 to 4 leaves byte 14 and BaudRate as they were, so the previous
        ' value is both sent and saved.
        If BaudRate1 = 0 Then
            bHexBytes(14) = &H0
            BaudRate = 38400
        ElseIf BaudRate1 = 1 Then
            bHexBytes(14) = &H1
            BaudRate = 57600
        ElseIf BaudRate1 = 2 Then
            bHexBytes(14) = &H2
            BaudRate = 115200
        ElseIf BaudRate1 = 3 Then
            bHexBytes(14) = &H3
            BaudRate = 230400
        ElseIf BaudRate1 = 4 Then
            bHexBytes(14) = &H4
            BaudRate = 460800
        End If

        sIniFile = Data_Dir & "\Talsaro_Hardware.ini"
        sSection = "Hardware"
        sKeyName = "Baud Rate"
        ' Str puts a leading space before non-negative numbers, so the stored text looks like "
        ' 38400". This is also written on network links, where no port was touched.
        sValue = Str(BaudRate)
        WritePrivateProfileString(sSection, sKeyName, sValue, sIniFile)

        ' The last byte is index 14, so 16 keeps the two-past rule.
        SendLength = 16
        CalculateRecieveBytes()

    End Sub

End Class
