' Manages the serial link to a device and builds outgoing command frames in the shared buffer
' bHexBytes, either to change the device address or to send channel settings taken from Write_Map.
' ChangeSerialPort reopens the port at a baud rate chosen by bRev2, and every frame builder also
' branches on bRev2. When bRev2 is set, a frame is binary: the address byte, a fixed header and
' big-endian 16-bit words, after which CalculateRecieveBytes runs. Otherwise the frame is ASCII
' digit characters ending in a carriage return, and the builder sets the expected reply size
' itself. None of the builders writes to the port; each leaves the frame and SendLength in shared
' fields and clears its own Write_bits entry.
Imports ZenleTro.Global_Variables
Imports ZenleTro.Global_Functions
Imports System
Imports MySql.Data.MySqlClient
Imports System.IO.File
Imports System.IO.StreamWriter
Imports System.IO.Directory
Imports Microsoft.VisualBasic
Imports System.IO.Ports

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reopens Serial on the port picked in the configuration list and saves the port name under
    ''' Hardware/Com Port in TalsaRo_Hardware.ini. The result is reported to the monitor window and
    ''' the log.
    ''' </summary>
    Sub ChangeSerialPort()
        ' Cleared before the attempt, so the flag stays cleared whether or not the port opens.
        bChangeSerial = False
        Try
            ' SerialPort rejects a PortName change while the port is open, so it must be closed
            ' before it is reconfigured.
            If Serial.IsOpen Then
                Serial.Close()

            End If

            With Serial
                ' An empty selection or a bad name throws here and goes to the Catch, leaving the
                ' port closed.
                .PortName = Child_Configure.ListBox1.SelectedItem
                ' The baud rate follows bRev2, so that flag must be set before this is called:
                ' 38400 for bRev2 devices, 9600 otherwise.
                If bRev2 = True Then
                    .BaudRate = 38400
                Else
                    .BaudRate = 9600
                End If
                .Parity = IO.Ports.Parity.None
                .DataBits = 8
                .StopBits = IO.Ports.StopBits.One
                ' If Open fails (port missing or busy), it throws, so the ini write below is
                ' skipped for a port that could not be opened.
                .Open()

                sIniFile = Data_Dir & "\TalsaRo_Hardware.ini"
                sSection = "Hardware"
                sKeyName = "Com Port"
                sValue = Serial.PortName
                WritePrivateProfileString(sSection, sKeyName, sValue, sIniFile)


            End With
        Catch ex As Exception
            ' Execution continues after the message box, so the IsOpen check below still reports
            ' the failure in the log.
            MsgBox(ex.ToString)
        End Try
        'Check to see if open


        If Serial.IsOpen Then
            ' This branch runs only on a successful open, so the ini file only ever receives a
            ' port that actually opened.
            sIniFile = Data_Dir & "\TalsaRo_Hardware.ini"
            sSection = "Hardware"
            sKeyName = "Com Port"
            sValue = Serial.PortName
            WritePrivateProfileString(sSection, sKeyName, sValue, sIniFile)
            ' Drops any bytes already buffered so that the next reply is read from a clean start.
            Serial.DiscardInBuffer()
            ' Any Language value other than English or Espanol falls back to the English text.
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
            ' ComPort changes only on success, so after a failure it still holds the previous port
            ' name.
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
    ''' Builds the frame that moves the device to SlimAddressSend, then records the new address
    ''' locally and in the ini file.
    ''' </summary>
    Sub ChangeSlimAddress()

        If bRev2 Then
            ' Byte 0 uses the current address, which is updated only further down, so the command
            ' reaches the device at its old address.
            bHexBytes(0) = (Slim_Address)
            bHexBytes(1) = 66
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = 101
            bHexBytes(6) = 8
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 1
            bHexBytes(13) = 255
            ' The new address is the only payload byte, and it follows the fixed 14-byte header.
            bHexBytes(14) = SlimAddressSend


            ' As in the other bRev2 frames, SendLength is two more than the last index written
            ' here (14 + 2). Index 15 is not filled by this method.
            SendLength = 16
            CalculateRecieveBytes()
        Else
            ' Adding 48 turns a value 0–9 into its ASCII digit, so address 3 becomes 51.
            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = 43
            bHexBytes(2) = 91
            bHexBytes(3) = 52
            ' map_SetupCnt is sent as two characters, high nibble first. For example, 0x25 gives
            ' 50 then 53.
            bHexBytes(4) = AscW(Chr(((map_SetupCnt And 240) >> 4) + 48))
            bHexBytes(5) = AscW(Chr((map_SetupCnt And 15) + 48))
            ' The new address is sent as two decimal digits. For example, 27 gives 50 ('2') then
            ' 55 ('7').
            bHexBytes(6) = AscW(Chr((SlimAddressSend \ 10) + 48))
            bHexBytes(7) = AscW(Chr(SlimAddressSend Mod 10 + 48))
            ' Bytes 9 and 10 between 40 and 41 are not written by this method.
            bHexBytes(8) = 40
            bHexBytes(11) = 41
            bHexBytes(12) = 13

            ' TCPBytesExpected mirrors the serial threshold so the same reply size applies on
            ' either transport.
            Serial.ReceivedBytesThreshold = 5
            TCPBytesExpected = Serial.ReceivedBytesThreshold
            ' In the ASCII frames, SendLength equals the index of the closing carriage return,
            ' which is 12 here.
            SendLength = 12
        End If
        ' Clears this request's entry in Write_bits whichever frame format was built.
        Write_bits(26) = False
        ' Updated only after the frame is built. Setting it earlier would put the new address in
        ' byte 0.
        Slim_Address = SlimAddressSend
        sIniFile = Data_Dir & "\TalsaRo_Hardware.ini"
        sSection = "Hardware"
        sKeyName = "Address"
        sValue = SlimAddressSend
        ' Re-enables polling so that normal polling resumes with the new address.
        bBypass_Poll = False
        WritePrivateProfileString(sSection, sKeyName, sValue, sIniFile)
        ' Keeps the in-memory copy equal to what was just written to the ini file.
        Slim_Address_ini = Slim_Address
    End Sub
       
    ''' <summary>
    ''' Builds one frame carrying five channel values: Write_Map row 21, columns 0–4 for bRev2, or
    ''' row 3, columns 3–7 for ASCII.
    ''' </summary>
    Sub ChangeCapChannel_0()

        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = 66
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = 96
            bHexBytes(6) = 42
            ' In both bRev2 multi-channel frames, byte 7 is 5 and five words follow. In the
            ' single-channel frames it is 1 and one word follows.
            bHexBytes(7) = 5
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 2
            bHexBytes(13) = 255
            ' Payload words start right after the 14-byte header, and the row is fixed at 21.
            bByteOffset = 14
            iRowLoop = 21

            'Create byte array of used values
            For iColumnLoop = 0 To 4
                WriteWord = Write_Map(iColumnLoop, iRowLoop)
                ' Splits the value into high and low bytes. For example, 0x1234 gives hi 0x12 (18)
                ' and lo 0x34 (52), sent high first.
                WriteLoByte = WriteWord And &HFF
                WriteHiByte = WriteWord And &HFF00
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = WriteHiByte
                bHexBytes(bByteOffset + 1) = WriteLoByte
                ' After five words the offset is 24, so bytes 14–23 hold the payload.
                bByteOffset = bByteOffset + 2
            Next

            Write_bits(27) = False
            ' 24 + 1 = 25, which leaves one byte past the payload, matching the other bRev2
            ' frames.
            SendLength = bByteOffset + 1

            CalculateRecieveBytes()

        Else
            Dim tempBytes() As Byte
            tempBytes = New Byte() {0, 0, 0, 1}

            ' Each ASCII group is byte 67 followed by a channel digit (48–52 here) and four
            ' characters from IntTo4Bytes, each element offset by 48.
            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = 43
            bHexBytes(2) = 67
            bHexBytes(3) = 48
            ' ASCII frames read Write_Map row 3 at column channel+3, so channel 0 is column 3.
            tempBytes = IntTo4Bytes(Write_Map(3, 3))
            bHexBytes(4) = AscW(Chr(tempBytes(0) + 48))
            bHexBytes(5) = AscW(Chr(tempBytes(1) + 48))
            bHexBytes(6) = AscW(Chr(tempBytes(2) + 48))
            bHexBytes(7) = AscW(Chr(tempBytes(3) + 48))
            bHexBytes(8) = 67
            bHexBytes(9) = 49
            tempBytes = IntTo4Bytes(Write_Map(4, 3))
            bHexBytes(10) = AscW(Chr(tempBytes(0) + 48))
            bHexBytes(11) = AscW(Chr(tempBytes(1) + 48))
            bHexBytes(12) = AscW(Chr(tempBytes(2) + 48))
            bHexBytes(13) = AscW(Chr(tempBytes(3) + 48))
            bHexBytes(14) = 67
            bHexBytes(15) = 50
            tempBytes = IntTo4Bytes(Write_Map(5, 3))
            bHexBytes(16) = AscW(Chr(tempBytes(0) + 48))
            bHexBytes(17) = AscW(Chr(tempBytes(1) + 48))
            bHexBytes(18) = AscW(Chr(tempBytes(2) + 48))
            bHexBytes(19) = AscW(Chr(tempBytes(3) + 48))
            bHexBytes(20) = 67
            bHexBytes(21) = 51
            tempBytes = IntTo4Bytes(Write_Map(6, 3))
            bHexBytes(22) = AscW(Chr(tempBytes(0) + 48))
            bHexBytes(23) = AscW(Chr(tempBytes(1) + 48))
            bHexBytes(24) = AscW(Chr(tempBytes(2) + 48))
            bHexBytes(25) = AscW(Chr(tempBytes(3) + 48))

            bHexBytes(26) = 67
            bHexBytes(27) = 52
            tempBytes = IntTo4Bytes(Write_Map(7, 3))
            bHexBytes(28) = AscW(Chr(tempBytes(0) + 48))
            bHexBytes(29) = AscW(Chr(tempBytes(1) + 48))
            bHexBytes(30) = AscW(Chr(tempBytes(2) + 48))
            bHexBytes(31) = AscW(Chr(tempBytes(3) + 48))

            ' The closing pattern 67, 39, 40, then bytes 35–36 left unset, then 41 and a carriage
            ' return (13) is the same in every ASCII channel frame.
            bHexBytes(32) = 67
            bHexBytes(33) = 39
            bHexBytes(34) = 40
            bHexBytes(37) = 41
            bHexBytes(38) = 13


            ' The reply size grows with the channel count. For example, iNum_Channels = 5 gives 29
            ' + 6 × 4 = 53 bytes.
            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)

            TCPBytesExpected = Serial.ReceivedBytesThreshold
            ' 38 is the index of the carriage return, because the five groups of six bytes fill
            ' indices 2–31.
            SendLength = 38

            Write_bits(27) = False
        End If
    End Sub

    ''' <summary>
    ''' Sends the value for channel 1 only, taken from row 21, column 1 for bRev2 or row 3, column 4
    ''' for ASCII.
    ''' </summary>
    Sub ChangeCapChannel_1()

        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = 66
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            ' Byte 5 is the only header byte that differs between the single-channel bRev2 frames.
            ' It runs from 97 for channel 1 to 102 for channel 6, except 101, which the
            ' multi-channel frame uses.
            bHexBytes(5) = 97
            bHexBytes(6) = 42
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 2
            bHexBytes(13) = 255
            ' Packs one word big-endian into bytes 14–15, so SendLength is 15 + 2 = 17.
            WriteWord = Write_Map(1, 21)
            WriteLoByte = WriteWord And &HFF
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(14) = WriteHiByte
            bHexBytes(15) = WriteLoByte
            Write_bits(28) = False
            SendLength = 17

            CalculateRecieveBytes()

        Else
            Dim tempBytes() As Byte

            tempBytes = New Byte() {0, 0, 0, 1}

            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = 43
            bHexBytes(2) = 67
            ' Byte 3 is ASCII '0' plus the channel number, and it matches the Write_Map column
            ' minus 3.
            bHexBytes(3) = 49

            tempBytes = IntTo4Bytes(Write_Map(4, 3))
            bHexBytes(4) = AscW(Chr(tempBytes(0) + 48))
            bHexBytes(5) = AscW(Chr(tempBytes(1) + 48))
            bHexBytes(6) = AscW(Chr(tempBytes(2) + 48))
            bHexBytes(7) = AscW(Chr(tempBytes(3) + 48))

            ' The single-channel ASCII frame closes at index 14, so bytes 11–12 between 40 and 41
            ' are left unset.
            bHexBytes(8) = 67
            bHexBytes(9) = 39
            bHexBytes(10) = 40
            bHexBytes(13) = 41
            bHexBytes(14) = 13
            ' The expected reply uses the same channel-count formula as the five-channel frame,
            ' even though only one value is sent.
            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)
            TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 14
            Write_bits(28) = False
        End If

    End Sub

    ''' <summary>
    ''' Same layout as the channel 1 frame, but for channel 2: column 2 of row 21, or column 5 of
    ''' row 3.
    ''' </summary>
    Sub ChangeCapChannel_2()
        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = 66
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = 98
            bHexBytes(6) = 42
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 2
            bHexBytes(13) = 255
            ' The value is sent high byte first at indices 14–15.
            WriteWord = Write_Map(2, 21)
            WriteLoByte = WriteWord And &HFF
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(14) = WriteHiByte
            bHexBytes(15) = WriteLoByte
            Write_bits(29) = False
            SendLength = 17

            CalculateRecieveBytes()

        Else
            Dim tempBytes() As Byte

            tempBytes = New Byte() {0, 0, 0, 1}

            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = 43
            bHexBytes(2) = 67
            bHexBytes(3) = 50

            ' Channel 2 reads ASCII column 5, which is 2 + 3.
            tempBytes = IntTo4Bytes(Write_Map(5, 3))
            bHexBytes(4) = AscW(Chr(tempBytes(0) + 48))
            bHexBytes(5) = AscW(Chr(tempBytes(1) + 48))
            bHexBytes(6) = AscW(Chr(tempBytes(2) + 48))
            bHexBytes(7) = AscW(Chr(tempBytes(3) + 48))

            bHexBytes(8) = 67
            bHexBytes(9) = 39
            bHexBytes(10) = 40
            bHexBytes(13) = 41
            bHexBytes(14) = 13
            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)
            TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 14
            Write_bits(29) = False
        End If
    End Sub

    ''' <summary>
    ''' Same layout as the channel 1 frame, but for channel 3: column 3 of row 21, or column 6 of
    ''' row 3.
    ''' </summary>
    Sub ChangeCapChannel_3()
        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = 66
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = 99
            bHexBytes(6) = 42
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 2
            bHexBytes(13) = 255
            ' The value is sent high byte first at indices 14–15.
            WriteWord = Write_Map(3, 21)
            WriteLoByte = WriteWord And &HFF
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(14) = WriteHiByte
            bHexBytes(15) = WriteLoByte
            Write_bits(30) = False
            SendLength = 17

            CalculateRecieveBytes()
        Else
            Dim tempBytes() As Byte

            tempBytes = New Byte() {0, 0, 0, 1}

            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = 43
            bHexBytes(2) = 67
            bHexBytes(3) = 51

            ' Channel 3 reads ASCII column 6, which is 3 + 3.
            tempBytes = IntTo4Bytes(Write_Map(6, 3))
            bHexBytes(4) = AscW(Chr(tempBytes(0) + 48))
            bHexBytes(5) = AscW(Chr(tempBytes(1) + 48))
            bHexBytes(6) = AscW(Chr(tempBytes(2) + 48))
            bHexBytes(7) = AscW(Chr(tempBytes(3) + 48))

            bHexBytes(8) = 67
            bHexBytes(9) = 39
            bHexBytes(10) = 40
            bHexBytes(13) = 41
            bHexBytes(14) = 13
            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)
            TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 14
            Write_bits(30) = False

        End If
    End Sub

    ''' <summary>
    ''' Same layout as the channel 1 frame, but for channel 4: column 4 of row 21, or column 7 of
    ''' row 3.
    ''' </summary>
    Sub ChangeCapChannel_4()
        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = 66
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = 100
            bHexBytes(6) = 42
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 2
            bHexBytes(13) = 255
            ' The value is sent high byte first at indices 14–15.
            WriteWord = Write_Map(4, 21)
            WriteLoByte = WriteWord And &HFF
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(14) = WriteHiByte
            bHexBytes(15) = WriteLoByte
            Write_bits(31) = False
            SendLength = 17

            CalculateRecieveBytes()

        Else
            Dim tempBytes() As Byte

            tempBytes = New Byte() {0, 0, 0, 1}

            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = 43
            bHexBytes(2) = 67
            bHexBytes(3) = 52
            ' Channel 4 reads ASCII column 7, which is 4 + 3.
            tempBytes = IntTo4Bytes(Write_Map(7, 3))
            bHexBytes(4) = AscW(Chr(tempBytes(0) + 48))
            bHexBytes(5) = AscW(Chr(tempBytes(1) + 48))
            bHexBytes(6) = AscW(Chr(tempBytes(2) + 48))
            bHexBytes(7) = AscW(Chr(tempBytes(3) + 48))
            bHexBytes(8) = 67
            bHexBytes(9) = 39
            bHexBytes(10) = 40
            bHexBytes(13) = 41
            bHexBytes(14) = 13
            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)
            TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 14
            Write_bits(31) = False
        End If
    End Sub

    ''' <summary>
    ''' Builds the second five-channel frame: row 21, columns 5–9 for bRev2, or row 3, columns 8–12
    ''' for ASCII, labelled with digits 53–57.
    ''' </summary>
    Sub ChangeCapChannel_5()
        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = 66
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = 101
            bHexBytes(6) = 42
            ' The word count of 5 matches the loop below, which packs columns 5 through 9.
            bHexBytes(7) = 5
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 2
            bHexBytes(13) = 255
            bByteOffset = 14
            iRowLoop = 21

            'Create byte array of used values
            For iColumnLoop = 5 To 9
                ' The same high-then-low split as in ChangeCapChannel_0, and the offset ends at
                ' 24.
                WriteWord = Write_Map(iColumnLoop, iRowLoop)
                WriteLoByte = WriteWord And &HFF
                WriteHiByte = WriteWord And &HFF00
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = WriteHiByte
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset = bByteOffset + 2
            Next

            Write_bits(51) = False
            ' As in ChangeCapChannel_0, 24 + 1 = 25 bytes.
            SendLength = bByteOffset + 1

            CalculateRecieveBytes()

        Else
            Dim tempBytes() As Byte

            tempBytes = New Byte() {0, 0, 0, 1}


            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = 43
            bHexBytes(2) = 67
            bHexBytes(3) = 53
            ' Each group's label digit equals its column minus 3, so column 8 is labelled 53
            ' ('5').
            tempBytes = IntTo4Bytes(Write_Map(8, 3))
            bHexBytes(4) = AscW(Chr(tempBytes(0) + 48))
            bHexBytes(5) = AscW(Chr(tempBytes(1) + 48))
            bHexBytes(6) = AscW(Chr(tempBytes(2) + 48))
            bHexBytes(7) = AscW(Chr(tempBytes(3) + 48))
            bHexBytes(8) = 67
            bHexBytes(9) = 54
            tempBytes = IntTo4Bytes(Write_Map(9, 3))
            bHexBytes(10) = AscW(Chr(tempBytes(0) + 48))
            bHexBytes(11) = AscW(Chr(tempBytes(1) + 48))
            bHexBytes(12) = AscW(Chr(tempBytes(2) + 48))
            bHexBytes(13) = AscW(Chr(tempBytes(3) + 48))
            bHexBytes(14) = 67
            bHexBytes(15) = 55
            tempBytes = IntTo4Bytes(Write_Map(10, 3))
            bHexBytes(16) = AscW(Chr(tempBytes(0) + 48))
            bHexBytes(17) = AscW(Chr(tempBytes(1) + 48))
            bHexBytes(18) = AscW(Chr(tempBytes(2) + 48))
            bHexBytes(19) = AscW(Chr(tempBytes(3) + 48))
            bHexBytes(20) = 67
            bHexBytes(21) = 56
            tempBytes = IntTo4Bytes(Write_Map(11, 3))
            bHexBytes(22) = AscW(Chr(tempBytes(0) + 48))
            bHexBytes(23) = AscW(Chr(tempBytes(1) + 48))
            bHexBytes(24) = AscW(Chr(tempBytes(2) + 48))
            bHexBytes(25) = AscW(Chr(tempBytes(3) + 48))
            bHexBytes(26) = 67
            bHexBytes(27) = 57
            tempBytes = IntTo4Bytes(Write_Map(12, 3))
            bHexBytes(28) = AscW(Chr(tempBytes(0) + 48))
            bHexBytes(29) = AscW(Chr(tempBytes(1) + 48))
            bHexBytes(30) = AscW(Chr(tempBytes(2) + 48))
            bHexBytes(31) = AscW(Chr(tempBytes(3) + 48))

            bHexBytes(32) = 67
            bHexBytes(33) = 39
            bHexBytes(34) = 40
            bHexBytes(37) = 41
            bHexBytes(38) = 13
            ' Same reply-size formula as the other ASCII frames. For example, iNum_Channels = 0
            ' gives 33.
            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)
            TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 38

            Write_bits(51) = False
        End If

    End Sub

    ''' <summary>
    ''' Sends the value for channel 6 only, taken from row 21, column 6 for bRev2 or row 3, column 9
    ''' for ASCII.
    ''' </summary>
    Sub ChangeCapChannel_6()

        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = 66
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = 102
            bHexBytes(6) = 42
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 2
            bHexBytes(13) = 255
            ' The value is sent high byte first at indices 14–15, giving SendLength 17.
            WriteWord = Write_Map(6, 21)
            WriteLoByte = WriteWord And &HFF
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(14) = WriteHiByte
            bHexBytes(15) = WriteLoByte
            Write_bits(52) = False
            SendLength = 17

            CalculateRecieveBytes()

        Else
            Dim tempBytes() As Byte

            tempBytes = New Byte() {0, 0, 0, 1}

            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = 43
            bHexBytes(2) = 67
            bHexBytes(3) = 54
            ' Channel 6 reads ASCII column 9 and is labelled 54 ('6'), in line with the column =
            ' channel + 3 rule.
            tempBytes = IntTo4Bytes(Write_Map(9, 3))
            bHexBytes(4) = AscW(Chr(tempBytes(0) + 48))
            bHexBytes(5) = AscW(Chr(tempBytes(1) + 48))
            bHexBytes(6) = AscW(Chr(tempBytes(2) + 48))
            bHexBytes(7) = AscW(Chr(tempBytes(3) + 48))
            bHexBytes(8) = 67
            bHexBytes(9) = 39
            bHexBytes(10) = 40
            bHexBytes(13) = 41
            bHexBytes(14) = 13
            ' The expected reply length again depends only on iNum_Channels, not on which channel
            ' is sent.
            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)
            TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 14
            Write_bits(52) = False
        End If
    End Sub


End Class
