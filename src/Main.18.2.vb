' Builds command frames for the device at Slim_Address in the shared bHexBytes buffer, sets
' SendLength and calls CalculateRecieveBytes, and also reopens the serial port. Each frame starts
' with the address, the byte 66 and a header made of 10-byte blocks, most of which end in 255.
' After the header come Write_Map values, high byte first, or saved benchmark signature pairs. The
' methods share bHexBytes, bByteOffset, the Write* scratch variables and Write_bits, so each frame
' must be fully built and handed to CalculateRecieveBytes before another method reuses them.
' Write_bits flags chain the job-change methods: Change_Job_4_9 clears bit 22 and sets 58 or 64,
' Change_Job_5_9 clears 58 and sets 64, Change_JobNumber clears 64 and sets 57, and SetRelearnBit
' clears 57.
Imports System.IO
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.SqlServerCe
Imports SoftwareToolbox.OPCDAL
Imports System.Drawing.Printing
Imports System.Security.Cryptography
Imports System.Drawing.Text
Imports System.Math
Imports System.Net.Sockets


Partial Public Class Main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds the first job-change frame: five header blocks, then Write_Map rows 16–17, 22–24 and
    ''' 40–44 across columns 0 to ColumnIndexer, then four columns of row 45, then the saved
    ''' benchmark signature for channels 0–4.
    ''' </summary>
    Public Sub Change_Job_4_9()

        '        Sheet 12 Comms

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        ' Byte 3 is 5 here, and five 10-byte blocks follow at bytes 4, 14, 24, 34 and 44, each
        ' closed by 255.
        bHexBytes(3) = 5            '3
        bHexBytes(4) = 2            '4
        bHexBytes(5) = 96           '5
        bHexBytes(6) = 32           '6
        ' Three blocks carry ColumnNumber, but the row loops below run to ColumnIndexer, so
        ' changing one without the other alters the header and the payload length independently.
        bHexBytes(7) = ColumnNumber ' Corresponds to above column #     [7]  Job troubleshooting #1
        bHexBytes(8) = 2            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 2           '12
        bHexBytes(13) = 255         '13
        bHexBytes(14) = 2           '14
        bHexBytes(15) = 96          '15
        bHexBytes(16) = 44          '16
        bHexBytes(17) = ColumnNumber ' Corresponds to above column #     [17] Job troubleshooting #2
        bHexBytes(18) = 3           '18
        bHexBytes(19) = 1           '19
        bHexBytes(20) = 0           '20
        bHexBytes(21) = 0           '21
        bHexBytes(22) = 2           '22
        bHexBytes(23) = 255         '23
        bHexBytes(24) = 2           '24
        bHexBytes(25) = 96          '25
        bHexBytes(26) = 80          '26
        bHexBytes(27) = ColumnNumber '27
        bHexBytes(28) = 5           '28
        bHexBytes(29) = 1           '29
        bHexBytes(30) = 0           '30
        bHexBytes(31) = 0           '31
        bHexBytes(32) = 2           '32
        bHexBytes(33) = 255         '33
        bHexBytes(34) = 2           '34
        bHexBytes(35) = 96          '35
        bHexBytes(36) = 90          '36
        bHexBytes(37) = 4           '37
        bHexBytes(38) = 1           '38
        bHexBytes(39) = 1           '39
        bHexBytes(40) = 0           '40
        bHexBytes(41) = 0           '41
        bHexBytes(42) = 2           '42
        bHexBytes(43) = 255         '43
        bHexBytes(44) = 3           '44          SA
        bHexBytes(45) = 111         '45
        bHexBytes(46) = 70          '46
        bHexBytes(47) = 5           '47
        bHexBytes(48) = 1           '48
        bHexBytes(49) = 0           '49
        bHexBytes(50) = 0           '50
        bHexBytes(51) = 1           '51
        bHexBytes(52) = 244         '52
        bHexBytes(53) = 255         '53

        ' The payload begins right after the last header block, which ends at index 53.
        bByteOffset = 54            ' Set at lc 54

        ' Each Write_Map cell becomes two bytes, high first. For example, a word of 4660 (0x1234)
        ' masks to WriteLoByte 52, and &HFF00 then a shift of 8 gives WriteHiByte 18. The two
        ' bytes are stored at bByteOffset and bByteOffset+1.
        For iRowLoop = 16 To 17
            For iColumnLoop = 0 To ColumnIndexer
                WriteWord = Write_Map(iColumnLoop, iRowLoop) ' byte value
                WriteLoByte = WriteWord And &HFF
                WriteHiByte = WriteWord And &HFF00
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = WriteHiByte
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset = bByteOffset + 2
            Next
        Next

        ' Rows 22–24 follow rows 16–17 directly, with no separator bytes between row groups.
        For iRowLoop = 22 To 24
            For iColumnLoop = 0 To ColumnIndexer
                WriteWord = Write_Map(iColumnLoop, iRowLoop) ' byte value
                WriteLoByte = WriteWord And &HFF
                WriteHiByte = WriteWord And &HFF00
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = WriteHiByte
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset = bByteOffset + 2
            Next
        Next

        ' Rows 40–44 are appended in the same way, so the position of every value depends on
        ' ColumnIndexer.
        For iRowLoop = 40 To 44
            For iColumnLoop = 0 To ColumnIndexer
                WriteWord = Write_Map(iColumnLoop, iRowLoop) ' byte value
                WriteLoByte = WriteWord And &HFF
                WriteHiByte = WriteWord And &HFF00
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = WriteHiByte
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset = bByteOffset + 2
            Next
        Next

        ' Row 45 uses a fixed four columns (0–3) whatever ColumnIndexer is, adding exactly 8
        ' bytes.
        iRowLoop = 45
        For iColumnLoop = 0 To 3
            WriteWord = Write_Map(iColumnLoop, iRowLoop) ' byte value
            WriteLoByte = WriteWord And &HFF
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(bByteOffset) = WriteHiByte
            bHexBytes(bByteOffset + 1) = WriteLoByte
            bByteOffset = bByteOffset + 2
        Next

        '       Benchmark Signature Send
        For iBmarkSigChannel = 0 To 4
            ' Degrees 35 through 284 give 250 points per channel, which is 500 bytes each, so the
            ' five channels add 2500 bytes.
            For iBmarkSigDegree = 35 To 284
                ' Element 1 of the last dimension goes first and element 0 second, the same
                ' high-then-low order used for Write_Map words.
                bHexBytes(bByteOffset) = iSavedBenchmarkSig(iBmarkSigChannel, iBmarkSigDegree, 1)
                bHexBytes(bByteOffset + 1) = iSavedBenchmarkSig(iBmarkSigChannel, iBmarkSigDegree, 0)
                HiByte = bHexBytes(bByteOffset)
                LoByte = bHexBytes(bByteOffset + 1)
                bByteOffset = bByteOffset + 2
            Next iBmarkSigDegree
        Next iBmarkSigChannel


        ' With more than five columns, bit 58 is set, and Change_Job_5_9 clears it after sending
        ' channels 5–9. With five or fewer, bit 64 is set directly; that is the flag
        ' Change_JobNumber clears.
        If ColumnNumber > 5 Then
            Write_bits(58) = True
        Else
            Write_bits(64) = True 'If 5 columns or less send job change so row 14 controls dont get written to 
            ' Homepage_Return runs before SendLength is set, so the frame is handed over only
            ' after it returns.
            Call Homepage_Return()
        End If

        ' Bit 22 is cleared on both branches.
        Write_bits(22) = False 'Reset change job bit

        ' SendLength is one more than the number of bytes filled. Taking ColumnIndexer as 9 for
        ' example, the rows add 40 + 60 + 100 bytes, row 45 adds 8 and the signature adds 2500.
        ' bByteOffset therefore ends at 54 + 2708 = 2762, and SendLength is 2763. bHexBytes must
        ' be large enough for this.
        SendLength = bByteOffset + 1
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Sends a fixed frame carrying no Write_Map data, then clears bit 57, which Change_JobNumber
    ''' sets. Here the value 128 sits at byte 13 and the closing 255 at byte 14.
    ''' </summary>
    Sub SetRelearnBit()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 96           '5
        bHexBytes(6) = 10           '6
        bHexBytes(7) = 1            ' Corresponds to above column #     
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 1           '12
        bHexBytes(13) = 128         '13
        bHexBytes(14) = 255         '14
        ' Bytes 0–14 are filled, so 16 keeps the one-extra length used by every frame in this
        ' class.
        SendLength = 16
        CalculateRecieveBytes()


        Write_bits(57) = False

    End Sub

    ''' <summary>
    ''' Sends the second part of a long job change: one header block, then the saved benchmark
    ''' signature for channels 5–9, in the same high-then-low order as Change_Job_4_9.
    ''' </summary>
    Public Sub Change_Job_5_9()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 3            '4
        bHexBytes(5) = 240          '5
        bHexBytes(6) = 70           '6
        bHexBytes(7) = 5            '7
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 0            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 1           '11
        bHexBytes(12) = 244         '12
        bHexBytes(13) = 255         '13


        ' The frame is 14 header bytes plus 5 × 250 × 2 = 2514 bytes, so SendLength becomes 2515.
        bByteOffset = 14            ' Set at lc 14

        '       Benchmark Signature Send
        For iBmarkSigChannel = 5 To 9
            For iBmarkSigDegree = 35 To 284
                bHexBytes(bByteOffset) = iSavedBenchmarkSig(iBmarkSigChannel, iBmarkSigDegree, 1)
                bHexBytes(bByteOffset + 1) = iSavedBenchmarkSig(iBmarkSigChannel, iBmarkSigDegree, 0)
                ' At degree 180, MakeWord takes the byte at bByteOffset+1 as its upper half, the
                ' reverse of the frame order. Frame bytes 1 then 2 give 2 << 8 Or 1 = 513. Because
                ' the channel loop repeats this, MakeWord ends holding channel 9's value.
                If iBmarkSigDegree = 180 Then
                    HiByte = bHexBytes(bByteOffset + 1)
                    LoByte = bHexBytes(bByteOffset)
                    MakeWord = HiByte
                    MakeWord = MakeWord << 8
                    MakeWord = MakeWord Or LoByte
                End If

                bByteOffset = bByteOffset + 2
            Next iBmarkSigDegree
        Next iBmarkSigChannel

        ' Clearing 58 and setting 64 leaves the flags in the same state as the five-column path of
        ' Change_Job_4_9.
        Write_bits(58) = False
        Write_bits(64) = True

        SendLength = bByteOffset + 1

        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Sends one or two single-byte values depending on bit 25. When the bit is set, byte 5 is 97
    ''' and the frame carries the high bytes of Write_Map(1,7) and Write_Map(2,7). When it is clear,
    ''' byte 5 is 98 and only Write_Map(2,7)'s high byte is sent.
    ''' </summary>
    Public Sub Change_Tonnage_Mode()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 2            '4
        If Write_bits(25) = True Then
            bHexBytes(5) = 97           '5
        Else
            bHexBytes(5) = 98           '5
        End If
        bHexBytes(6) = 14           '6
        If Write_bits(25) = True Then
            bHexBytes(7) = 2            ' Corresponds to above column #     
        Else
            bHexBytes(7) = 1            ' Corresponds to above column #     
        End If
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 1           '12
        bHexBytes(13) = 255         '13

        WriteWord = Write_Map(2, 7) ' byte value
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        ' Byte 15 receives Write_Map(2,7) before WriteWord is reloaded, so in the two-value frame
        ' (1,7) still lands first. For example, 0x0300 and 0x0400 give bytes 14 and 15 of 3 and 4.
        If Write_bits(25) = True Then
            bHexBytes(15) = WriteHiByte
            WriteWord = Write_Map(1, 7) ' byte value
            WriteLoByte = WriteWord And &HFF
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(14) = WriteHiByte
            ' Bytes 0–15 are filled here, giving 17. The Else branch fills 0–14 and uses 16.
            SendLength = 17
            ' Change_DP_Press_Type also clears bit 25, which covers Write_Map(1,7). When this
            ' branch runs, that value has already gone out here, as its upper byte.
            Write_bits(25) = False
        Else
            bHexBytes(14) = WriteHiByte
            SendLength = 16

        End If
        CalculateRecieveBytes()


        ' Bit 23 is cleared on both branches once the frame has been handed over.
        Write_bits(23) = False

    End Sub

    ''' <summary>
    ''' Sends Write_Map(1,5) as a two-byte value, then advances the job-change flags: it clears bit
    ''' 64, sets bit 57 for SetRelearnBit and ends Job_Loading.
    ''' </summary>
    Public Sub Change_JobNumber()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 2            '4
        bHexBytes(5) = 97           '5
        bHexBytes(6) = 10           '6
        bHexBytes(7) = 1            ' Corresponds to above column #     
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 2           '12
        bHexBytes(13) = 255         '13

        ' Both halves are sent, so 0x0107 produces bytes 14 and 15 of 1 and 7.
        WriteWord = Write_Map(1, 5) ' byte value
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        SendLength = 17

        CalculateRecieveBytes()

        ' The flags change only after CalculateRecieveBytes returns.
        Write_bits(64) = False
        Write_bits(57) = True
        Job_Loading = False

    End Sub

    ''' <summary>
    ''' Sends only the upper eight bits of Write_Map(8,7), so the frame is one byte shorter and
    ''' SendLength is 16. For example, 0x0205 sends 2. Clears bit 24.
    ''' </summary>
    Public Sub Change_Trigger()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 2            '4
        bHexBytes(5) = 104           '5
        bHexBytes(6) = 14           '6
        bHexBytes(7) = 1            ' Corresponds to above column #     
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 1           '12
        bHexBytes(13) = 255         '13

        WriteWord = Write_Map(8, 7) ' byte value
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8

        bHexBytes(14) = WriteHiByte
        SendLength = 16
        CalculateRecieveBytes()


        Write_bits(24) = False

    End Sub

    ''' <summary>
    ''' Uses the same block as Change_JobNumber except for 14 at byte 6, and sends both bytes of
    ''' Write_Map(1,7).
    ''' </summary>
    Public Sub Change_DP_Press_Type()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 2            '4
        bHexBytes(5) = 97           '5
        bHexBytes(6) = 14           '6
        bHexBytes(7) = 1            ' Corresponds to above column #     
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 2           '12
        bHexBytes(13) = 255         '13

        WriteWord = Write_Map(1, 7) ' byte value
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8

        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        SendLength = 17
        CalculateRecieveBytes()


        ' Change_Tonnage_Mode also clears bit 25.
        Write_bits(25) = False

    End Sub

    ''' <summary>
    ''' Reopens Serial on the port picked in the configuration list at 38400 baud, 8 data bits, no
    ''' parity and one stop bit. It saves the port name under Hardware / Com Port in the hardware
    ''' ini file in Data_Dir and reports the result to the monitor window and the log.
    ''' </summary>
    Public Sub ChangeSerialPort()

        ' Cleared before the attempt, so it is reset whether or not the port opens.
        bChangeSerial = False

        Try
            ' PortName cannot be changed on an open SerialPort, so the port is closed first.
            If Serial.IsOpen = True Then
                Serial.Close()
            End If

            With Serial
                ' If nothing is selected, SelectedItem is Nothing; setting PortName then throws,
                ' and the Catch shows the exception text.
                .PortName = Child_Configure.ListBox1.SelectedItem
                .BaudRate = 38400
                .Parity = IO.Ports.Parity.None
                .DataBits = 8
                .StopBits = IO.Ports.StopBits.One
                .Open()

                sIniFile = Data_Dir & "\Talsaro_Hardware.ini"
                sSection = "Hardware"
                sKeyName = "Com Port"

                sValue = Serial.PortName

                WritePrivateProfileString(sSection,
                                                sKeyName,
                                               sValue,
                                                sIniFile)

            End With

        Catch ex As Exception

            ' If Open fails, the port stays closed and the check below takes the not-found branch.
            ' If a step after Open fails, the port is still open and is reported as opened.
            MsgBox(ex.ToString)

        End Try
        '
        '       Code to set the Com Port save the ini file
        '
        If Serial.IsOpen = True Then
            ' The ini entry is written again here, so it is saved whenever the port is open, even
            ' if the Try block stopped after Open.
            sIniFile = Data_Dir & "\Talsaro_Hardware.ini"
            sSection = "Hardware"
            sKeyName = "Com Port"

            sValue = Serial.PortName

            WritePrivateProfileString(sSection,
                                    sKeyName,
                                    sValue,
                                    sIniFile)

            ' Drops any bytes received before the reopen, so the next reply is read from an empty
            ' input buffer.
            Serial.DiscardInBuffer()
            ' Any Language value other than "Espanol", including an unset one, gets the English
            ' text.
            If Language = "English" Then
                Write_Monitor_Window("Serial port open: " & Serial.PortName & " at " & Serial.BaudRate & " baud")
                Write_Log("Serial port open: " & Serial.PortName & " at " & Serial.BaudRate & " baud")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Puerto serial abierto: " & Serial.PortName & " a " & Serial.BaudRate & " Baud")
                Write_Log("Puerto serial abierto: " & Serial.PortName & " a " & Serial.BaudRate & " Baud")
            Else
                Write_Monitor_Window("Serial port open: " & Serial.PortName & " at " & Serial.BaudRate & " baud")
                Write_Log("Serial port open: " & Serial.PortName & " at " & Serial.BaudRate & " baud")
            End If

            ' ComPort is updated only on success, so after a failure it still names the previous
            ' port.
            ComPort = Serial.PortName
        Else
            If Language = "English" Then
                Write_Monitor_Window("Serial port not found or in use")
                Write_Log("Serial port not found or in use")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Puerto serial no encontrado o en uso")
                Write_Log("Puerto serial no encontrado o en uso")
            Else
                Write_Monitor_Window("Serial port not found or in use")
                Write_Log("Serial port not found or in use")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends the new address SlimAddressSend to the device at the current Slim_Address, then
    ''' switches Slim_Address to the new value and stores it under Hardware / Address in the ini
    ''' file.
    ''' </summary>
    Public Sub ChangeSlimAddress()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 2            '4
        bHexBytes(5) = 101           '5
        bHexBytes(6) = 8           '6
        bHexBytes(7) = 1            ' Corresponds to above column #     
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 1           '12
        bHexBytes(13) = 255         '13
        ' The new address is a single byte, which is why SendLength is 16 rather than 17.
        bHexBytes(14) = SlimAddressSend         '14
        Write_bits(26) = False

        SendLength = 16
        CalculateRecieveBytes()

        ' Slim_Address changes only after the frame is handed to CalculateRecieveBytes, so byte 0
        ' of this frame carries the old address and frames built later carry the new one.
        Slim_Address = SlimAddressSend
        sIniFile = Data_Dir & "\Talsaro_Hardware.ini"
        sSection = "Hardware"
        sKeyName = "Address"
        sValue = SlimAddressSend
        bBypass_Poll = False
        WritePrivateProfileString(sSection,
                                    sKeyName,
                                    sValue,
                                    sIniFile)
        ' Slim_Address_ini is kept equal to the value just written to the file.
        Slim_Address_ini = Slim_Address

    End Sub

    ''' <summary>
    ''' Sends row 21, columns 0–4, as five words in one frame. That is 14 header bytes plus 10, or
    ''' 24 filled bytes, giving SendLength 25. Clears bit 27.
    ''' </summary>
    Public Sub ChangeCapChannel_0()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 2            '4
        ' Across ChangeCapChannel_0 to _9, byte 5 is 96 plus the channel number (96 to 105). _0
        ' and _5 send five consecutive columns starting at that channel; the others send one.
        bHexBytes(5) = 96           '5
        bHexBytes(6) = 42           '6
        bHexBytes(7) = 5            ' Corresponds to # of write variables     
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 2           '12
        bHexBytes(13) = 255         '13

        bByteOffset = 14            ' Set at lc 14
        iRowLoop = 21
        For iColumnLoop = 0 To 4
            WriteWord = Write_Map(iColumnLoop, iRowLoop) ' byte value
            WriteLoByte = WriteWord And &HFF
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(bByteOffset) = WriteHiByte
            bHexBytes(bByteOffset + 1) = WriteLoByte
            bByteOffset = bByteOffset + 2
        Next iColumnLoop

        Write_bits(27) = False

        SendLength = bByteOffset + 1
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Sends Write_Map(1,21) as one two-byte word, 17 in all, and clears bit 28.
    ''' </summary>
    Public Sub ChangeCapChannel_1()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 2            '4
        bHexBytes(5) = 97           '5
        bHexBytes(6) = 42           '6
        bHexBytes(7) = 1            ' Corresponds to above column #     
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 2           '12
        bHexBytes(13) = 255         '13

        WriteWord = Write_Map(1, 21) ' byte value
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        Write_bits(28) = False

        SendLength = 17
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Same as _1 for column 2, with byte 5 set to 98; clears bit 29.
    ''' </summary>
    Public Sub ChangeCapChannel_2()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 2            '4
        bHexBytes(5) = 98           '5
        bHexBytes(6) = 42           '6
        bHexBytes(7) = 1            ' Corresponds to above column #     
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 2           '12
        bHexBytes(13) = 255         '13

        WriteWord = Write_Map(2, 21) ' byte value
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        Write_bits(29) = False

        SendLength = 17
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Same as _1 for column 3, with byte 5 set to 99; clears bit 30.
    ''' </summary>
    Public Sub ChangeCapChannel_3()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 2            '4
        bHexBytes(5) = 99           '5
        bHexBytes(6) = 42           '6
        bHexBytes(7) = 1            ' Corresponds to above column #     
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 2           '12
        bHexBytes(13) = 255         '13

        WriteWord = Write_Map(3, 21) ' byte value
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        Write_bits(30) = False

        SendLength = 17
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Same as _1 for column 4, with byte 5 set to 100; clears bit 31.
    ''' </summary>
    Public Sub ChangeCapChannel_4()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 2            '4
        bHexBytes(5) = 100           '5
        bHexBytes(6) = 42           '6
        bHexBytes(7) = 1            ' Corresponds to above column #     
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 2           '12
        bHexBytes(13) = 255         '13

        WriteWord = Write_Map(4, 21) ' byte value
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        Write_bits(31) = False

        SendLength = 17
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Sends row 21, columns 5–9, as five words, with the same 25-byte length as _0; clears bit 51.
    ''' </summary>
    Public Sub ChangeCapChannel_5()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 2            '4
        bHexBytes(5) = 101           '5
        bHexBytes(6) = 42           '6
        bHexBytes(7) = 5            ' Corresponds to # of write variables     
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 2           '12
        bHexBytes(13) = 255         '13

        bByteOffset = 14            ' Set at lc 14
        iRowLoop = 21
        ' The loop starts at column 5, so bytes 14–23 hold columns 5 to 9 in order.
        For iColumnLoop = 5 To 9
            WriteWord = Write_Map(iColumnLoop, iRowLoop) ' byte value
            WriteLoByte = WriteWord And &HFF
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(bByteOffset) = WriteHiByte
            bHexBytes(bByteOffset + 1) = WriteLoByte
            bByteOffset = bByteOffset + 2
        Next iColumnLoop

        Write_bits(51) = False

        SendLength = bByteOffset + 1
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Sends the single word from column 6 with byte 5 set to 102; clears bit 52.
    ''' </summary>
    Public Sub ChangeCapChannel_6()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 2            '4
        bHexBytes(5) = 102           '5
        bHexBytes(6) = 42           '6
        bHexBytes(7) = 1            ' Corresponds to above column #     
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 2           '12
        bHexBytes(13) = 255         '13

        WriteWord = Write_Map(6, 21) ' byte value
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        Write_bits(52) = False

        SendLength = 17
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Sends the single word from column 7 with byte 5 set to 103; clears bit 53.
    ''' </summary>
    Public Sub ChangeCapChannel_7()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 2            '4
        bHexBytes(5) = 103           '5
        bHexBytes(6) = 42           '6
        bHexBytes(7) = 1            ' Corresponds to above column #     
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 2           '12
        bHexBytes(13) = 255         '13

        WriteWord = Write_Map(7, 21) ' byte value
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        Write_bits(53) = False

        SendLength = 17
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Sends the single word from column 8 with byte 5 set to 104; clears bit 54.
    ''' </summary>
    Public Sub ChangeCapChannel_8()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 2            '4
        bHexBytes(5) = 104           '5
        bHexBytes(6) = 42           '6
        bHexBytes(7) = 1            ' Corresponds to above column #     
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 2           '12
        bHexBytes(13) = 255         '13

        WriteWord = Write_Map(8, 21) ' byte value
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        Write_bits(54) = False

        SendLength = 17
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Sends the single word from column 9 with byte 5 set to 105; clears bit 55, the last of the
    ''' channel flags.
    ''' </summary>
    Public Sub ChangeCapChannel_9()

        bHexBytes(0) = Slim_Address '0
        bHexBytes(1) = 66           '1
        bHexBytes(2) = 0            '2
        bHexBytes(3) = 1            '3
        bHexBytes(4) = 2            '4
        bHexBytes(5) = 105           '5
        bHexBytes(6) = 42           '6
        bHexBytes(7) = 1            ' Corresponds to above column #     
        bHexBytes(8) = 1            '8
        bHexBytes(9) = 1            '9
        bHexBytes(10) = 0           '10
        bHexBytes(11) = 0           '11
        bHexBytes(12) = 2           '12
        bHexBytes(13) = 255         '13

        WriteWord = Write_Map(9, 21) ' byte value
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        Write_bits(55) = False

        SendLength = 17
        CalculateRecieveBytes()

    End Sub


End Class
