' Builds outgoing command frames in the shared bHexBytes buffer, one method per device setting,
' taking each value from Write_Map, bAutoSet or related fields. Most methods pick one of two
' layouts by bRev2. The binary layout is sent with SendLength 16 or 17 and gets its reply size
' from CalculateRecieveBytes. The ASCII-digit layout writes its reply size straight into
' Serial.ReceivedBytesThreshold and copies it into TCPBytesExpected. Enable_Autoset, the
' enveloping methods and ChangeTurnsRatio always use the binary layout. Nothing here transmits,
' and each method clears its own Write_bits entry, so a frame must be sent before another method
' overwrites the buffer.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO.Ports
Imports System.Math
Imports System.DateTime
Imports Microsoft.Win32
Imports MySql.Data
Imports MySql.Data.MySqlClient
Partial Public Class Main
    Inherits System.Windows.Forms.Form


#Region " Declarations..."

#End Region


#Region " Change Capacitance Channel 7 "
    ''' <summary>
    ''' Channels 7, 8 and 9 differ only in four things: the register byte (&amp;H67 to &amp;H69),
    ''' the Write_Map row (7 to 9 for binary, 10 to 12 for legacy), the legacy byte at index 3, and
    ''' the Write_bits entry (53 to 55). A change to one of these methods usually has to be repeated
    ''' in the other two.
    ''' </summary>
    Public Sub ChangeCapChannel_7()
        If bRev2 Then
            ' Bytes 0 to 13 of the binary frame are a fixed header. Byte 12 equals the number of
            ' value bytes after index 13, here 2. In every binary frame in this class, SendLength
            ' is 15 plus that count.
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = &H67
            bHexBytes(6) = &H2A
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 2
            bHexBytes(13) = &HFF

            ' The 16-bit setting is split big-endian. For example, 0x1234 puts WriteHiByte 0x12 at
            ' index 14 and WriteLoByte 0x34 at index 15. Bits above the low 16 are dropped by the
            ' masks.
            WriteWord = Write_Map(7, 21)

            WriteLoByte = WriteWord And &HFF
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8

            bHexBytes(14) = WriteHiByte
            bHexBytes(15) = WriteLoByte
            Write_bits(53) = False
            SendLength = 17

            ' The binary layout gets its reply size from CalculateRecieveBytes, while the legacy
            ' branch sets a fixed threshold instead.
            CalculateRecieveBytes()
        Else
            Dim TempByte(3) As Byte
            Dim BytesArray() As Byte

            TempByte(0) = &H0
            TempByte(1) = &H0
            TempByte(2) = &H0
            TempByte(3) = &H1
            BytesArray = TempByte

            ' The legacy frame is made of ASCII characters. The address and each value byte are
            ' offset by 48, so 0 to 9 become the characters '0' to '9'. For example, address 3 is
            ' sent as 51.
            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            bHexBytes(2) = &H43
            bHexBytes(3) = &H37
            ' Each of the four bytes returned by IntTo4Bytes becomes one offset character at
            ' indices 4 to 7, in the order returned.
            BytesArray = IntTo4Bytes(Write_Map(10, 3))


            bHexBytes(4) = AscW(Chr(BytesArray(0) + 48))
            bHexBytes(5) = AscW(Chr(BytesArray(1) + 48))
            bHexBytes(6) = AscW(Chr(BytesArray(2) + 48))
            bHexBytes(7) = AscW(Chr(BytesArray(3) + 48))

            ' Index 8 repeats the command byte from index 2. The frame closes with &H29 and a
            ' carriage return (&HD) at index 14.
            bHexBytes(8) = &H43
            bHexBytes(9) = &H27
            bHexBytes(10) = &H28

            bHexBytes(13) = &H29
            bHexBytes(14) = &HD

            ' The expected reply grows with channel count: 29 bytes plus 4 per channel, counting
            ' from zero. For example, iNum_Channels 8 gives 29 + 9*4 = 65. TCPBytesExpected copies
            ' this value so the TCP path waits for the same length.
            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)
            TCPBytesExpected = Serial.ReceivedBytesThreshold

            SendLength = 14
            Write_bits(53) = False
        End If

    End Sub
#End Region

#Region " Change Capacitance Channel 8 "
    ''' <summary>
    ''' This is the same frame as ChangeCapChannel_7, but with register &amp;H68, Write_Map rows 8
    ''' and 11, and Write_bits(54).
    ''' </summary>
    Public Sub ChangeCapChannel_8()
        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = &H68
            bHexBytes(6) = &H2A
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 2
            bHexBytes(13) = &HFF

            WriteWord = Write_Map(8, 21)

            WriteLoByte = WriteWord And &HFF
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8

            bHexBytes(14) = WriteHiByte
            bHexBytes(15) = WriteLoByte
            Write_bits(54) = False
            SendLength = 17

            CalculateRecieveBytes()
        Else

            Dim TempByte(3) As Byte
            Dim BytesArray() As Byte

            TempByte(0) = &H0
            TempByte(1) = &H0
            TempByte(2) = &H0
            TempByte(3) = &H1
            BytesArray = TempByte

            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            bHexBytes(2) = &H43
            bHexBytes(3) = &H38
            BytesArray = IntTo4Bytes(Write_Map(11, 3))


            bHexBytes(4) = AscW(Chr(BytesArray(0) + 48))
            bHexBytes(5) = AscW(Chr(BytesArray(1) + 48))
            bHexBytes(6) = AscW(Chr(BytesArray(2) + 48))
            bHexBytes(7) = AscW(Chr(BytesArray(3) + 48))

            bHexBytes(8) = &H43
            bHexBytes(9) = &H27
            bHexBytes(10) = &H28

            bHexBytes(13) = &H29
            bHexBytes(14) = &HD

            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)
            TCPBytesExpected = Serial.ReceivedBytesThreshold

            SendLength = 14
            Write_bits(54) = False
        End If

    End Sub
#End Region

#Region " Change Capacitance Channel 9 "
    ''' <summary>
    ''' This is the same frame as ChangeCapChannel_7, but with register &amp;H69, Write_Map rows 9
    ''' and 12, and Write_bits(55).
    ''' </summary>
    Public Sub ChangeCapChannel_9()
        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = &H69
            bHexBytes(6) = &H2A
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 2
            bHexBytes(13) = &HFF

            WriteWord = Write_Map(9, 21)

            WriteLoByte = WriteWord And &HFF
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8

            bHexBytes(14) = WriteHiByte
            bHexBytes(15) = WriteLoByte
            Write_bits(55) = False
            SendLength = 17

            CalculateRecieveBytes()
        Else
            Dim TempByte(3) As Byte
            Dim BytesArray() As Byte

            TempByte(0) = &H0
            TempByte(1) = &H0
            TempByte(2) = &H0
            TempByte(3) = &H1
            BytesArray = TempByte

            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            bHexBytes(2) = &H43
            bHexBytes(3) = &H39
            BytesArray = IntTo4Bytes(Write_Map(12, 3))


            bHexBytes(4) = AscW(Chr(BytesArray(0) + 48))
            bHexBytes(5) = AscW(Chr(BytesArray(1) + 48))
            bHexBytes(6) = AscW(Chr(BytesArray(2) + 48))
            bHexBytes(7) = AscW(Chr(BytesArray(3) + 48))

            bHexBytes(8) = &H43
            bHexBytes(9) = &H27
            bHexBytes(10) = &H28

            bHexBytes(13) = &H29
            bHexBytes(14) = &HD

            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)
            TCPBytesExpected = Serial.ReceivedBytesThreshold

            SendLength = 14
            Write_bits(55) = False
        End If

    End Sub
#End Region

#Region " Enable AutoSet "
    ''' <summary>
    ''' This frame always uses the binary layout, whatever bRev2 is. Bytes 5 and 6 match the
    ''' enveloping and percent-benchmark frames, and byte 13 tells them apart with 2, 4 or 8. The
    ''' single value byte at index 14 is either 0 or &amp;HFF.
    ''' </summary>
    Public Sub Enable_Autoset()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = &H67
        bHexBytes(6) = &HE
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 2


        ' The polarity is inverted here: bAutoSet(9) True sends 0, and False sends &HFF.
        ' bAutoSet(9) itself is left unchanged.
        If bAutoSet(9) = True Then
            bHexBytes(14) = 0
        Else
            bHexBytes(14) = &HFF
        End If

        ' 16 is 15 plus the one value byte announced at index 12.
        SendLength = 16
        CalculateRecieveBytes()

        Write_bits(32) = False

    End Sub
#End Region

#Region " Enable Percent Cap Benchmark "
    ''' <summary>
    ''' Unlike Enable_Autoset, this frame checks bRev2. Its binary form shares bytes 5 and 6 with
    ''' the other flag frames and uses selector 8 at index 13.
    ''' </summary>
    Public Sub ChangePercentCapBMark()
        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = &H67
            bHexBytes(6) = 14
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 1
            bHexBytes(13) = 8


            ' Here True sends &HFF, the opposite polarity from Enable_Autoset. Because Or is used
            ' rather than OrElse, both tests are evaluated.
            If IsNothing(bPerCap) Or bPerCap = False Then
                bHexBytes(14) = 0
            Else
                bHexBytes(14) = &HFF
            End If

            SendLength = 16
            CalculateRecieveBytes()

            Write_bits(33) = False
        Else
            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            bHexBytes(2) = &H40
            bHexBytes(3) = &H30
            ' The legacy form packs its fields as characters. Index 4 is the high nibble of
            ' map_PctBenchCap, index 5 is '0' or '1' for bPerCap, and indices 6 and 7 are the high
            ' and low nibbles of map_HiImmed. For example, map_HiImmed &H3A gives 3+48=51 and
            ' 10+48=58.
            bHexBytes(4) = ((map_PctBenchCap And &HF0) >> 4) + 48
            If IsNothing(bPerCap) Or bPerCap = False Then
                bHexBytes(5) = &H30
            Else
                bHexBytes(5) = &H31
            End If
            bHexBytes(6) = ((map_HiImmed And &HF0) >> 4) + 48
            bHexBytes(7) = (map_HiImmed And &HF) + 48
            bHexBytes(8) = &H40
            bHexBytes(9) = &H27
            bHexBytes(10) = &H28
            bHexBytes(13) = &H29
            bHexBytes(14) = &HD

            ' This uses the same channel-based reply size as the capacitance channel frames.
            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)
            TCPBytesExpected = Serial.ReceivedBytesThreshold

            SendLength = 14
            Write_bits(33) = False
        End If

    End Sub
#End Region

#Region " Enable Enveloping "
    ''' <summary>
    ''' This method toggles enveloping. It sends the opposite of the current bAutoSet(10), then
    ''' flips that flag and sets btnEnvelope.Tag on Child_Signature to 1 for on or 0 for off. The
    ''' flag and tag therefore follow the last frame built, not a device reply.
    ''' </summary>
    Public Sub Enable_Enveloping()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = &H67
        bHexBytes(6) = &HE
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 4

        If bAutoSet(10) = True Then
            bHexBytes(14) = 0
            bAutoSet(10) = False
            Child_Signature.btnEnvelope.Tag = 0
        Else
            bHexBytes(14) = &HFF
            bAutoSet(10) = True
            Child_Signature.btnEnvelope.Tag = 1
        End If

        SendLength = 16
        CalculateRecieveBytes()

        ' The toggle clears Write_bits(34). The INI variants below clear their own entries
        ' instead.
        Write_bits(34) = False

    End Sub
    ''' <summary>
    ''' This forces enveloping on rather than toggling. It updates bAutoSet(10) and the button tag
    ''' the same way as the toggle, but clears Write_bits(65).
    ''' </summary>
    Public Sub INI_Enable_Enveloping()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = &H67
        bHexBytes(6) = &HE
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 4

        bHexBytes(14) = &HFF
        bAutoSet(10) = True
        Child_Signature.btnEnvelope.Tag = 1

        SendLength = 16
        CalculateRecieveBytes()

        Write_bits(65) = False

    End Sub
    ''' <summary>
    ''' This forces enveloping off, updating bAutoSet(10) and the tag to match, and clears
    ''' Write_bits(66).
    ''' </summary>
    Public Sub INI_Disable_Enveloping()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = &H67
        bHexBytes(6) = &HE
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 4

        bHexBytes(14) = 0
        bAutoSet(10) = False
        Child_Signature.btnEnvelope.Tag = 0

        SendLength = 16
        CalculateRecieveBytes()

        Write_bits(66) = False

    End Sub
#End Region

#Region " Change Threshold "
    ''' <summary>
    ''' The binary branch sends Write_Map(5, 7) unscaled. The legacy branch scales a different entry
    ''' by capacity.
    ''' </summary>
    Public Sub ChangeThreshold()
        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = &H65
            bHexBytes(6) = &HE
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 2
            bHexBytes(13) = &HFF

            ' The word goes through the same big-endian split as the other binary word frames.
            WriteWord = Write_Map(5, 7)

            WriteLoByte = WriteWord And &HFF
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8

            bHexBytes(14) = WriteHiByte
            bHexBytes(15) = WriteLoByte
            Write_bits(35) = False
            SendLength = 17

            CalculateRecieveBytes()
        Else
            Dim TempByte(3) As Byte
            Dim BytesArray() As Byte

            TempByte(0) = &H0
            TempByte(1) = &H0
            TempByte(2) = &H0
            TempByte(3) = &H0
            BytesArray = TempByte

            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            bHexBytes(2) = &H5B
            bHexBytes(3) = &H30
            ' The legacy value is Write_Map(3, 27) times map_Capacity(0), divided by 1024 with
            ' floating division. For example, 512 with capacity 2048 gives 1024 before IntTo4Bytes
            ' splits it.
            BytesArray = IntTo4Bytes(Write_Map(3, 27) * map_Capacity(0) / 1024)

            bHexBytes(4) = AscW(Chr(BytesArray(0) + 48))
            bHexBytes(5) = AscW(Chr(BytesArray(1) + 48))
            bHexBytes(6) = AscW(Chr(BytesArray(2) + 48))
            bHexBytes(7) = AscW(Chr(BytesArray(3) + 48))

            bHexBytes(8) = &H5B
            bHexBytes(9) = &H27
            bHexBytes(10) = &H28

            bHexBytes(13) = &H29
            bHexBytes(14) = &HD

            ' Legacy frames set the reply size directly instead of calling CalculateRecieveBytes:
            ' the page 91 reply, 41 bytes, or 49 for models 2 and 3.
            Serial.ReceivedBytesThreshold = 41
            If iMonModel = 3 OrElse iMonModel = 2 Then Serial.ReceivedBytesThreshold += 8
            TCPBytesExpected = Serial.ReceivedBytesThreshold

            SendLength = 14
            Write_bits(35) = False
        End If

    End Sub
#End Region

#Region " Change Resolver Offset "
    ''' <summary>
    ''' The two branches read different Write_Map entries: (4, 4) for binary and (5, 4) for legacy.
    ''' </summary>
    Public Sub ChangeResolverOffset()
        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = &H64
            bHexBytes(6) = &H8
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 2
            bHexBytes(13) = &HFF

            WriteWord = Write_Map(4, 4)

            WriteLoByte = WriteWord And &HFF
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8

            bHexBytes(14) = WriteHiByte
            bHexBytes(15) = WriteLoByte
            Write_bits(36) = False
            SendLength = 17

            CalculateRecieveBytes()
        Else
            Dim TempByte(3) As Byte
            Dim BytesArray() As Byte

            TempByte(0) = &H0
            TempByte(1) = &H0
            TempByte(2) = &H0
            TempByte(3) = &H0
            BytesArray = TempByte


            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            bHexBytes(2) = &H44
            bHexBytes(3) = &H32

            ' The legacy frame here uses &H44 at indices 2 and 8 and &H32 at index 3, with the
            ' same four-character value field as the other legacy frames.
            BytesArray = IntTo4Bytes(Write_Map(5, 4))

            bHexBytes(4) = AscW(Chr(BytesArray(0) + 48))
            bHexBytes(5) = AscW(Chr(BytesArray(1) + 48))
            bHexBytes(6) = AscW(Chr(BytesArray(2) + 48))
            bHexBytes(7) = AscW(Chr(BytesArray(3) + 48))

            bHexBytes(8) = &H44
            bHexBytes(9) = &H27
            bHexBytes(10) = &H28

            bHexBytes(13) = &H29
            bHexBytes(14) = &HD

            ' This is a fixed 41-byte reply. Unlike ChangeThreshold, it gets no extra 8 bytes for
            ' models 2 and 3.
            Serial.ReceivedBytesThreshold = 41
            TCPBytesExpected = Serial.ReceivedBytesThreshold

            SendLength = 14
            Write_bits(36) = False
        End If

    End Sub
#End Region

#Region " Change TurnsRatio "

    ''' <summary>
    ''' This frame always uses the binary layout. It shares register byte &amp;H64 with the resolver
    ''' offset frame, but differs in byte 6 (&amp;HC instead of &amp;H8) and in the Write_Map column
    ''' (6 instead of 4).
    ''' </summary>
    Public Sub ChangeTurnsRatio()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = &H64
        bHexBytes(6) = &HC
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 2
        bHexBytes(13) = &HFF

        ' The word is split into high and low bytes the same way as in the other binary word
        ' frames.
        WriteWord = Write_Map(4, 6)

        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8

        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        Write_bits(81) = False
        SendLength = 17

        CalculateRecieveBytes()
    End Sub

#End Region

#Region " Change NumberOfChannels "
    ''' <summary>
    ''' The binary branch writes Write_Map(0, 7) as a word under register &amp;H60. The legacy
    ''' branch instead sends a full header of digit fields.
    ''' </summary>
    Public Sub ChangeNumberOfChannels()
        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = 0
            bHexBytes(3) = 1
            bHexBytes(4) = 2
            bHexBytes(5) = &H60
            bHexBytes(6) = &HE
            bHexBytes(7) = 1
            bHexBytes(8) = 1
            bHexBytes(9) = 1
            bHexBytes(10) = 0
            bHexBytes(11) = 0
            bHexBytes(12) = 2
            bHexBytes(13) = &HFF

            WriteWord = Write_Map(0, 7)

            WriteLoByte = WriteWord And &HFF
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte = WriteHiByte >> 8

            bHexBytes(14) = WriteHiByte
            bHexBytes(15) = WriteLoByte
            Write_bits(37) = False
            SendLength = 17

            CalculateRecieveBytes()
        Else
            Dim NumberOfchannels As Integer
            ' The channel count is the high byte of Write_Map(0, 0). For example, &H0800 gives 8.
            NumberOfchannels = (Write_Map(0, 0) >> 8)

            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            bHexBytes(2) = &H40
            bHexBytes(3) = &H2D

            ' Indices 4 to 11 hold eight header fields, each sent as one character offset by 48.
            ' Values 0 to 9 give '0' to '9'.
            bHexBytes(4) = AscW(VB.Chr(NumberOfchannels + 48))
            bHexBytes(5) = AscW(VB.Chr(iHdrDecPt + 48))
            bHexBytes(6) = AscW(VB.Chr(iHdrDiagMode + 48))
            bHexBytes(7) = AscW(VB.Chr(iHdrTimeMode + 48))
            bHexBytes(8) = AscW(VB.Chr(iHdrAvgMode + 48))
            bHexBytes(9) = AscW(VB.Chr(iHdrStop + 48))
            bHexBytes(10) = AscW(VB.Chr(iHdrShunt + 48))
            bHexBytes(11) = AscW(VB.Chr(iHdrLED + 48))

            ' This layout is longer than the other legacy frames. The &H28 sits at index 12, and
            ' the closing &H29 and carriage return sit at indices 15 and 16.
            bHexBytes(12) = &H28
            bHexBytes(15) = &H29
            bHexBytes(16) = &HD

            Write_bits(37) = False
            ' This command expects only a 5-byte reply, which is much shorter than the
            ' channel-based sizes used elsewhere.
            Serial.ReceivedBytesThreshold = 5
            TCPBytesExpected = Serial.ReceivedBytesThreshold

            SendLength = 16
        End If

    End Sub
#End Region

End Class
