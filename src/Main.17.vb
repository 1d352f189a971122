' Builds request frames for one unit in the shared buffer bHexBytes. Every routine writes the unit
' address at byte 0, then a header and its own payload, and sets SendLength. Most routines then
' call CalculateRecieveBytes and reset the Write_bits entry tied to that request. Sixteen-bit
' values are copied from Write_Map through the WriteWord, WriteHiByte and WriteLoByte scratch
' fields, high byte first. Only TurnLearn_On and TurnLearn_Off also build an older ASCII-digit
' frame, chosen by bRev2. Option Strict Off lets these mixed numeric results be stored without
' explicit conversions.
Option Strict Off
Option Explicit On

Imports System.IO.Ports

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the learn-on request in one of two formats, depending on bRev2.
    ''' </summary>
    Sub TurnLearn_On()

        If bRev2 Then
            ' The binary form puts the raw Slim_Address value in byte 0. Bytes 13 and 14 carry
            ' this request's payload, which is 3, 2 here and 2, 0 in TurnLearn_Off.
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = 66
            bHexBytes(2) = 0
            ' Byte 3 equals the number of ten-byte blocks in the frame, and each block starts with
            ' 2. There is 1 block here, 2 in SendNew_Gain (at 4 and 14) and 4 in ChangeIPAddress
            ' (at 4, 14, 24 and 34).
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
            bHexBytes(13) = 3
            bHexBytes(14) = 2

            Write_bits(3) = False
            ' SendLength is the last index written (14) plus 2, the same rule as the other
            ' single-block frames.
            SendLength = 16
            CalculateRecieveBytes()
        Else
            ' Or 2 sets bit 1 and keeps the other bits, so an iHdrAvgMode of 5 (101b) is sent as 7
            ' (111b). iHdrLED gets the same treatment.
            Dim iHdrAvgModeNew As Integer = iHdrAvgMode Or 2
            Dim iHdrLEDMode As Integer = iHdrLED Or 2

            ' Each field is sent as the character code of its digit. Chr(x + 48) followed by AscW
            ' gives 48 to 57 for x from 0 to 9, so an address of 3 becomes 51. Values above 9 run
            ' past the digits, so 10 gives 58.
            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = 43
            bHexBytes(2) = 64
            bHexBytes(3) = 45
            bHexBytes(4) = AscW(Chr(iHdrMaxChan + 48))
            bHexBytes(5) = AscW(Chr(iHdrDecPt + 48))
            bHexBytes(6) = AscW(Chr(iHdrDiagMode + 48))
            bHexBytes(7) = AscW(Chr(iHdrTimeMode + 48))
            bHexBytes(8) = AscW(Chr(iHdrAvgModeNew + 48))
            bHexBytes(9) = AscW(Chr(iHdrStop + 48))
            bHexBytes(10) = AscW(Chr(iHdrShunt + 48))
            bHexBytes(11) = AscW(Chr(iHdrLEDMode + 48))
            bHexBytes(12) = 40
            bHexBytes(15) = 41
            bHexBytes(16) = 13

            Write_bits(3) = False
            ' The SerialPort raises DataReceived only once at least 5 bytes are buffered, and
            ' TCPBytesExpected takes the same count. This branch sets both directly instead of
            ' calling CalculateRecieveBytes.
            Serial.ReceivedBytesThreshold = 5
            TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 16
        End If

    End Sub


    ''' <summary>
    ''' Mirror of TurnLearn_On that produces the learn-off request in the same two formats.
    ''' </summary>
    Sub TurnLearn_Off()

        If bRev2 Then
            bHexBytes(0) = Slim_Address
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
            ' The payload 2, 0 is the only difference from the binary frame in TurnLearn_On.
            bHexBytes(13) = 2
            bHexBytes(14) = 0


            Write_bits(4) = False
            SendLength = 16
            CalculateRecieveBytes()
        Else
            ' And 13 (1101b) keeps bits 0, 2 and 3 and clears bit 1 and every higher bit. It
            ' undoes the Or 2 from TurnLearn_On: 7 becomes 5, and 18 (10010b) becomes 0.
            Dim iHdrAvgModeNew As Integer = iHdrAvgMode And 13
            Dim iHdrLEDMode As Integer = iHdrLED And 13

            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = 43
            bHexBytes(2) = 64
            bHexBytes(3) = 45
            bHexBytes(4) = AscW(Chr(iHdrMaxChan + 48))
            bHexBytes(5) = AscW(Chr(iHdrDecPt + 48))
            bHexBytes(6) = AscW(Chr(iHdrDiagMode + 48))
            bHexBytes(7) = AscW(Chr(iHdrTimeMode + 48))
            bHexBytes(8) = AscW(Chr(iHdrAvgModeNew + 48))
            bHexBytes(9) = AscW(Chr(iHdrStop + 48))
            bHexBytes(10) = AscW(Chr(iHdrShunt + 48))
            bHexBytes(11) = AscW(Chr(iHdrLEDMode + 48))
            bHexBytes(12) = 40
            bHexBytes(15) = 41
            bHexBytes(16) = 13

            Write_bits(4) = False
            Serial.ReceivedBytesThreshold = 5
            TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 16
        End If
    End Sub

    ''' <summary>
    ''' Fixed single-block frame whose only input is Slim_Address; the payload is 128, 255.
    ''' </summary>
    Sub Initialize_Gain()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 98
        bHexBytes(6) = 15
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

        Write_bits(5) = False
    End Sub

    ''' <summary>
    ''' Two-block frame (byte 3 = 2). The first block carries ColumnNumber at byte 7. The second
    ''' block is followed by one word per row of Write_Map, taken from column 9, and then a 255 end
    ''' byte.
    ''' </summary>
    Sub SendNew_Gain()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 2
        bHexBytes(4) = 2
        bHexBytes(5) = 96
        bHexBytes(6) = 18
        bHexBytes(7) = ColumnNumber
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 2
        bHexBytes(13) = 255
        bHexBytes(14) = 2
        bHexBytes(15) = 98
        bHexBytes(16) = 15
        bHexBytes(17) = 1
        bHexBytes(18) = 1
        bHexBytes(19) = 1
        bHexBytes(20) = 0
        bHexBytes(21) = 0
        bHexBytes(22) = 1
        bHexBytes(23) = 16

        ' Word data starts right after the second block, which ends with 16 at byte 23.
        bByteOffset = 24

        ' With ColumnIndexer = 3 the four words fill bytes 24 to 31 and bByteOffset ends at 32.
        ' The 255 lands at byte 32 and SendLength becomes 34. A negative ColumnIndexer skips the
        ' loop, which leaves 255 at byte 24 and a length of 26.
        For iColumnLoop = 0 To ColumnIndexer
            'this gives a MSB/LSB array of this number in HEX
            WriteWord = Write_Map(iColumnLoop, 9)
            ' For example, a WriteWord of 4660 (&H1234) gives a low byte of 52 (&H34). The masked
            ' &H1200 divided by 256 gives a high byte of 18 (&H12).
            WriteLoByte = WriteWord And &HFF&
            WriteHiByte = WriteWord And &HFF00&
            WriteHiByte = WriteHiByte \ 2 ^ 8
            bHexBytes(bByteOffset) = WriteHiByte                'Address MSB
            bHexBytes(bByteOffset + 1) = WriteLoByte            'Address LSB
            bByteOffset += 2
        Next

        bHexBytes(bByteOffset) = 255
        SendLength = bByteOffset + 2
        CalculateRecieveBytes()

        Write_bits(6) = False
    End Sub

    ''' <summary>
    ''' Write_bits(7) is checked before Write_bits(8), and both are reset at the end whichever
    ''' branch ran. If neither is set, bytes 13 and 14 are not written and keep what the previous
    ''' frame left in the shared buffer.
    ''' </summary>
    Sub Track_On_Off()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 98
        bHexBytes(6) = 15
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1

        If Write_bits(7) = True Then
            bHexBytes(13) = 10
            bHexBytes(14) = 2
            If bBal2AutoZero2Gain = True Then
                ' This is step 1 of the sequence tracked by bBal2AutoZero2Gain. AutoZero_On_Off
                ' moves it to 2, and Gain_On_Off ends it.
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
    ''' Same header as Track_On_Off. Write_bits(9) takes priority over Write_bits(10), and both
    ''' flags are reset afterwards.
    ''' </summary>
    Sub Gain_On_Off()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 98
        bHexBytes(6) = 15
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        If Write_bits(9) = True Then
            bHexBytes(13) = 10
            bHexBytes(14) = 255
            If bBal2AutoZero2Gain = True Then
                ' Ends the bBal2AutoZero2Gain sequence by resetting the flag and step to 0. After
                ' this, Track_On_Off and AutoZero_On_Off stop advancing iBal2AZ2GainStep.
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
    ''' Write_bits(11) sends 4, 255 and Write_bits(12) sends 4, 0, with flag 11 checked first. Both
    ''' flags are reset after the frame is built.
    ''' </summary>
    Sub AutoZero_On_Off()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 98
        bHexBytes(6) = 15
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        If Write_bits(11) Then
            bHexBytes(13) = 4
            bHexBytes(14) = 255
            If bBal2AutoZero2Gain = True Then
                ' Advances the sequence to step 2, but only while bBal2AutoZero2Gain is still set.
                iBal2AZ2GainStep = 2
            End If
        ElseIf Write_bits(12) Then
            bHexBytes(13) = 4
            bHexBytes(14) = 0
        End If
        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(11) = False
        Write_bits(12) = False
    End Sub

    ''' <summary>
    ''' Fixed single-block frame with payload 32, 255. It resets Write_bits(83).
    ''' </summary>
    Sub AutoGainAdjust_On_Off()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 98
        bHexBytes(6) = 15
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 32
        bHexBytes(14) = 255

        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(83) = False
    End Sub

    ''' <summary>
    ''' Fixed single-block frame with payload 5, 0. It also resets Write_bits(83).
    ''' </summary>
    Sub ClearADCError()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 98
        bHexBytes(6) = 15
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 5
        bHexBytes(14) = 0

        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(83) = False
    End Sub

    ''' <summary>
    ''' Byte 13 is fixed, and byte 14 depends only on b1MegShunt.
    ''' </summary>
    Sub ChangeShuntResistor()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 98
        bHexBytes(6) = 15
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 32
        If b1MegShunt Then
            bHexBytes(14) = 0
        Else
            bHexBytes(14) = 255
        End If
        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(67) = False
    End Sub

    ''' <summary>
    ''' Sends the single word from Write_Map(5, 14) in one block.
    ''' </summary>
    Sub ChangeSTIValue()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 101
        bHexBytes(6) = 28
        bHexBytes(7) = 5
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 2
        bHexBytes(13) = 255

        'this gives a MSB/LSB array of this number in HEX
        WriteWord = Write_Map(5, 14)
        WriteLoByte = WriteWord And &HFF&
        WriteHiByte = WriteWord And &HFF00&
        WriteHiByte = WriteHiByte \ 2 ^ 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte

        ' The same high and low bytes are repeated in four more pairs, filling bytes 14 to 23 with
        ' five copies of the word. SendLength 25 is the last index plus 2.
        bHexBytes(16) = WriteHiByte
        bHexBytes(17) = WriteLoByte
        bHexBytes(18) = WriteHiByte
        bHexBytes(19) = WriteLoByte
        bHexBytes(20) = WriteHiByte
        bHexBytes(21) = WriteLoByte
        bHexBytes(22) = WriteHiByte
        bHexBytes(23) = WriteLoByte
        SendLength = 25
        CalculateRecieveBytes()
        Write_bits(68) = False

    End Sub

    ''' <summary>
    ''' Four-block frame (byte 3 = 4) followed by seven words from Write_Map.
    ''' </summary>
    Sub ChangeIPAddress()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 4
        bHexBytes(4) = 2
        bHexBytes(5) = 101
        bHexBytes(6) = 10
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 2
        bHexBytes(13) = 255
        bHexBytes(14) = 2
        bHexBytes(15) = 102
        bHexBytes(16) = 8
        bHexBytes(17) = 1
        bHexBytes(18) = 2
        bHexBytes(19) = 1
        bHexBytes(20) = 0
        bHexBytes(21) = 0
        bHexBytes(22) = 2
        bHexBytes(23) = 255
        bHexBytes(24) = 2
        bHexBytes(25) = 103
        bHexBytes(26) = 8
        bHexBytes(27) = 1
        bHexBytes(28) = 2
        bHexBytes(29) = 1
        bHexBytes(30) = 0
        bHexBytes(31) = 0
        bHexBytes(32) = 2
        bHexBytes(33) = 255
        bHexBytes(34) = 2
        bHexBytes(35) = 102
        bHexBytes(36) = 12
        bHexBytes(37) = 2
        bHexBytes(38) = 1
        bHexBytes(39) = 1
        bHexBytes(40) = 0
        bHexBytes(41) = 0
        bHexBytes(42) = 2
        bHexBytes(43) = 255

        ' The words follow the fourth block, high byte first, in this order: (5,5) at byte 44,
        ' (6,4) at 46, (6,5) at 48, (7,4) at 50, (7,5) at 52, (6,6) at 54 and (7,6) at 56.
        WriteWord = Write_Map(5, 5)
        WriteLoByte = WriteWord And &HFF&
        WriteHiByte = WriteWord And &HFF00&
        WriteHiByte = WriteHiByte \ 2 ^ 8
        bHexBytes(44) = WriteHiByte
        bHexBytes(45) = WriteLoByte

        WriteWord = Write_Map(6, 4)
        WriteLoByte = WriteWord And &HFF&
        WriteHiByte = WriteWord And &HFF00&
        WriteHiByte = WriteHiByte \ 2 ^ 8
        bHexBytes(46) = WriteHiByte
        bHexBytes(47) = WriteLoByte

        WriteWord = Write_Map(6, 5)
        WriteLoByte = WriteWord And &HFF&
        WriteHiByte = WriteWord And &HFF00&
        WriteHiByte = WriteHiByte \ 2 ^ 8
        bHexBytes(48) = WriteHiByte
        bHexBytes(49) = WriteLoByte

        WriteWord = Write_Map(7, 4)
        WriteLoByte = WriteWord And &HFF&
        WriteHiByte = WriteWord And &HFF00&
        WriteHiByte = WriteHiByte \ 2 ^ 8
        bHexBytes(50) = WriteHiByte
        bHexBytes(51) = WriteLoByte

        WriteWord = Write_Map(7, 5)
        WriteLoByte = WriteWord And &HFF&
        WriteHiByte = WriteWord And &HFF00&
        WriteHiByte = WriteHiByte \ 2 ^ 8
        bHexBytes(52) = WriteHiByte
        bHexBytes(53) = WriteLoByte

        WriteWord = Write_Map(6, 6)
        WriteLoByte = WriteWord And &HFF&
        WriteHiByte = WriteWord And &HFF00&
        WriteHiByte = WriteHiByte \ 2 ^ 8
        bHexBytes(54) = WriteHiByte
        bHexBytes(55) = WriteLoByte

        WriteWord = Write_Map(7, 6)
        WriteLoByte = WriteWord And &HFF&
        WriteHiByte = WriteWord And &HFF00&
        WriteHiByte = WriteHiByte \ 2 ^ 8
        bHexBytes(56) = WriteHiByte
        bHexBytes(57) = WriteLoByte

        ' 59 is the last index (57) plus 2.
        SendLength = 59
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Byte 14 is 0 when bPLC_Comms_On is False and 255 otherwise.
    ''' </summary>
    Sub PLCcomm_On_Off()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 109
        bHexBytes(6) = 8
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 1
        If bPLC_Comms_On = False Then
            bHexBytes(14) = 0             'comms off
        Else
            bHexBytes(14) = 255             'comms on
        End If

        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(71) = False

    End Sub

    ''' <summary>
    ''' Both bytes 13 and 14 change with bPLC_Full_Comms, not only the value byte.
    ''' </summary>
    Sub ChangePLCcommsMode()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 109
        bHexBytes(6) = 8
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        If bPLC_Full_Comms = True Then
            bHexBytes(13) = 28
            bHexBytes(14) = 0             'full comms = true  0 = full comms   255 = address only
        Else
            bHexBytes(13) = 4
            bHexBytes(14) = 255             'full comms = false
        End If

        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(82) = False
    End Sub

    ''' <summary>
    ''' Two-block frame with two words, from Write_Map(14, 4) and (14, 5), at bytes 24 to 27. It is
    ''' followed by a single device byte at 28, so SendLength is 30.
    ''' </summary>
    Sub ChangePLCAddress()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 2
        bHexBytes(4) = 2
        bHexBytes(5) = 110
        bHexBytes(6) = 8
        bHexBytes(7) = 1
        bHexBytes(8) = 2
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 2
        bHexBytes(13) = 255
        bHexBytes(14) = 2
        bHexBytes(15) = 109
        bHexBytes(16) = 9
        bHexBytes(17) = 1
        bHexBytes(18) = 1
        bHexBytes(19) = 1
        bHexBytes(20) = 0
        bHexBytes(21) = 0
        bHexBytes(22) = 1
        bHexBytes(23) = 255

        WriteWord = Write_Map(14, 4)
        WriteLoByte = WriteWord And &HFF&
        WriteHiByte = WriteWord And &HFF00&
        WriteHiByte = WriteHiByte \ 2 ^ 8
        bHexBytes(24) = WriteHiByte
        bHexBytes(25) = WriteLoByte

        WriteWord = Write_Map(14, 5)
        WriteLoByte = WriteWord And &HFF&
        WriteHiByte = WriteWord And &HFF00&
        WriteHiByte = WriteHiByte \ 2 ^ 8
        bHexBytes(26) = WriteHiByte
        bHexBytes(27) = WriteLoByte

        ' Takes the combo box's SelectedIndex as is, so the order of the list on Child_Configure
        ' sets the value that is sent.
        bHexBytes(28) = Child_Configure.cbPLCDeviceNo.SelectedIndex

        Write_bits(72) = False
        SendLength = 30
        CalculateRecieveBytes()

    End Sub

    Sub ChangeCalVoltage()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 107
        bHexBytes(6) = 16
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 255
        ' As in ChangePLCAddress, the value sent is the position of the selection in cbCalVoltage.
        bHexBytes(14) = Child_Configure.cbCalVoltage.SelectedIndex

        Write_bits(80) = False
        SendLength = 16
        CalculateRecieveBytes()
    End Sub

    ''' <summary>
    ''' Byte 14 is 1 when Write_bits(85) is set and 2 otherwise. Write_bits(84) and Write_bits(85)
    ''' are both reset afterwards.
    ''' </summary>
    Sub ChangeCalMode()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 107
        bHexBytes(6) = 14
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        If Write_bits(85) = True Then
            bHexBytes(13) = 255
            bHexBytes(14) = 1
        Else
            bHexBytes(13) = 255
            bHexBytes(14) = 2
        End If
        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(84) = False
        Write_bits(85) = False
    End Sub

    Sub ToggleOutputs()
        Dim i As Integer
        Dim iOutputstate As Integer = 0

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 98
        bHexBytes(6) = 8
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 255
        ' Builds a bit mask from CheckoutOutputs, starting with entry 2. Each pass shifts left and
        ' then sets bit 0, so entry 2 ends in bit 2 and entry 0 in bit 0. For example, entries 0
        ' and 2 True with entry 1 False give 101b = 5.
        For i = 2 To 0 Step -1
            iOutputstate <<= 1
            If CheckoutOutputs(i) Then
                iOutputstate = iOutputstate Or &H1
            End If
        Next
        bHexBytes(14) = iOutputstate
        SendLength = 16
        CalculateRecieveBytes()

        Write_bits(73) = False

    End Sub

    ''' <summary>
    ''' Sends the single word from Write_Map(5, 6) at bytes 14 and 15. SendLength 17 is the last
    ''' index plus 2.
    ''' </summary>
    Sub ChangePNTCPport()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 101
        bHexBytes(6) = 12
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 2
        bHexBytes(13) = 255

        'this gives a MSB/LSB array of this number in HEX
        WriteWord = Write_Map(5, 6)
        WriteLoByte = WriteWord And &HFF&
        WriteHiByte = WriteWord And &HFF00&
        WriteHiByte = WriteHiByte \ 2 ^ 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        SendLength = 17
        CalculateRecieveBytes()
        Write_bits(74) = False
    End Sub

    Sub ChangeTonnageFilter()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 103
        bHexBytes(6) = 15
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 255
        ' iTonFilter is stored unchanged as the one payload byte.
        bHexBytes(14) = iTonFilter
        SendLength = 16
        CalculateRecieveBytes()

        Write_bits(75) = False
    End Sub

    ''' <summary>
    ''' Two-block frame. The second block ends with 2 at byte 24, and a 16-byte name field follows
    ''' at bytes 25 to 40.
    ''' </summary>
    Sub ChangeBTAlias()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 2
        bHexBytes(4) = 2
        bHexBytes(5) = 106
        bHexBytes(6) = 14
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 2
        bHexBytes(14) = 2
        bHexBytes(15) = 106
        bHexBytes(16) = 16
        bHexBytes(17) = 1
        bHexBytes(18) = 8
        bHexBytes(19) = 1
        bHexBytes(20) = 0
        bHexBytes(21) = 0
        bHexBytes(22) = 2
        bHexBytes(23) = 255
        bHexBytes(24) = 2

        ' Zeroing the whole field first means a shorter name is padded with zeros rather than
        ' leftover bytes from an earlier frame.
        For i As Integer = 0 To 15
            bHexBytes(25 + i) = 0
        Next

        Dim AliasStr() As Byte = StrToByteArray(Com_lbl_BTname)

        ' Copies at most 16 bytes and stops early at the end of the array. A 20-byte name keeps
        ' its first 16 bytes, a 5-byte name fills 25 to 29, and an empty array leaves the field
        ' all zero.
        If AliasStr.Length > 0 Then
            For i As Integer = 0 To 15
                If i = AliasStr.Length Then Exit For
                bHexBytes(25 + i) = AliasStr(i)
            Next
        End If

        ' 42 is the last field index (40) plus 2.
        SendLength = 42
        CalculateRecieveBytes()

        Write_bits(76) = False

    End Sub

    ''' <summary>
    ''' Fixed frame with payload 1, 255 and the same header as ChangeBTAlias's first block, which
    ''' uses 2 in byte 13.
    ''' </summary>
    Sub ChangeBTDiscoverable()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 106
        bHexBytes(6) = 14
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 1
        bHexBytes(14) = 255

        SendLength = 16
        CalculateRecieveBytes()

        Write_bits(77) = False

    End Sub

    ''' <summary>
    ''' Differs from ChangeBTDiscoverable only in byte 13 (4 instead of 1), and resets
    ''' Write_bits(78).
    ''' </summary>
    Sub ClearBTDevices()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 106
        bHexBytes(6) = 14
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 4
        bHexBytes(14) = 255

        SendLength = 16
        CalculateRecieveBytes()

        Write_bits(78) = False

    End Sub

End Class
