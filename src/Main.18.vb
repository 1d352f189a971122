Imports System.Data.OleDb
Imports System.IO.Ports
Imports Microsoft.VisualBasic.Devices
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Highest K-Value, 0-4
    Public Sub Clear_HighestLoad_0_4()
        ' Builds the clear frame for highest load on channels 0–4. bRev2 picks the binary frame;
        ' otherwise an ASCII frame is built. Both branches reset Write_bits(13).
        If (bRev2 = True) Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = &H0
            bHexBytes(3) = &H1
            bHexBytes(4) = &H2
            ' Byte 5 selects the channel group: &H60 for 0–4 and &H65 for 5–9. Byte 6 selects the
            ' value: &H42 highest, &H44 lowest, &HB4 capacity alarms, &HB6 CCM alarms, &H4C alarm
            ' count.
            bHexBytes(5) = &H60
            bHexBytes(6) = &H42 '0x42
            bHexBytes(7) = &H5
            bHexBytes(8) = &H1
            bHexBytes(9) = &H1
            bHexBytes(10) = &H0
            bHexBytes(11) = &H0
            bHexBytes(12) = &H2
            bHexBytes(13) = &HFF
            ' Bytes 14–23 carry five 16-bit words, one per channel, high byte first. Here they are
            ' all zero.
            bHexBytes(14) = &H0
            bHexBytes(15) = &H0
            bHexBytes(16) = &H0
            bHexBytes(17) = &H0
            bHexBytes(18) = &H0
            bHexBytes(19) = &H0
            bHexBytes(20) = &H0
            bHexBytes(21) = &H0
            bHexBytes(22) = &H0
            bHexBytes(23) = &H0

            ' This routine only stages bytes in bHexBytes and sends nothing itself, so the flag is
            ' already False before any frame leaves the buffer.
            Write_bits(13) = False

            ' A SendLength of 25 spans indexes 0–24. This branch assigns only 0–23, so index 24 is
            ' not written by this routine.
            SendLength = 25

            ' The binary branch leaves the reply size to CalculateRecieveBytes instead of the
            ' fixed 29 + 4-per-channel formula the ASCII branch uses. It is called last, after
            ' bHexBytes and SendLength are set.
            CalculateRecieveBytes()
        Else
            Dim arrayByte() As Byte = {0, 0, 0, 0}
            ' Adding 48 turns a value 0–9 into ASCII '0'–'9'. An address above 9 gives a non-digit
            ' character.
            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            ' For values under 128, AscW(Chr(x)) returns x, so byte 0 is just Slim_Address + 48.
            ' Example: address 3 gives 51, &H33, the character '3'. Byte 1, &H2B, is the ASCII '+'
            ' character and is the same in every ASCII frame in this file.
            bHexBytes(1) = &H2B
            ' ASCII fields start at indexes 2, 8, 14, 20 and 26. Each holds a marker byte, the
            ' channel digit, then four value characters. The digits are &H30–&H34 here and
            ' &H35–&H39 in the 5–9 routines.
            bHexBytes(2) = &H47
            ' &H47 is the ASCII letter 'G' and begins every field of this routine. &H30 is the
            ' digit '0', marking channel 0.
            bHexBytes(3) = &H30
            ' IntTo4Bytes is passed 0 for every channel, so all five fields encode the same value.
            ' This matches the all-zero words of the binary branch.
            arrayByte = IntTo4Bytes(0)
            ' Each byte from IntTo4Bytes is shifted by 48, so only per-byte values 0–9 come out as
            ' digits.
            bHexBytes(4) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(5) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(6) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(7) = AscW(Chr(arrayByte(3) + 48))
            ' A field starts at 2 + 6 * k for channel k within its group. Example: channel 3 gives
            ' 2 + 18 = 20, so its marker is at 20 and its digit '3' is at 21.
            bHexBytes(8) = &H47
            bHexBytes(9) = &H31
            arrayByte = IntTo4Bytes(0)
            bHexBytes(10) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(11) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(12) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(13) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(14) = &H47
            bHexBytes(15) = &H32
            arrayByte = IntTo4Bytes(0)
            bHexBytes(16) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(17) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(18) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(19) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(20) = &H47
            bHexBytes(21) = &H33
            arrayByte = IntTo4Bytes(0)
            bHexBytes(22) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(23) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(24) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(25) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(26) = &H47
            bHexBytes(27) = &H34
            arrayByte = IntTo4Bytes(0)
            bHexBytes(28) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(29) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(30) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(31) = AscW(Chr(arrayByte(3) + 48))
            ' After the fifth field, a sixth copy of the marker sits at index 32. It is followed
            ' by &H27 and &H28 at 33–34 and &H29 at 37, which are the ASCII characters apostrophe,
            ' '(' and ')'.
            bHexBytes(32) = &H47
            bHexBytes(33) = &H27
            bHexBytes(34) = &H28
            ' Indexes 35 and 36 are not assigned in this branch, so they keep whatever an earlier
            ' frame left in the shared buffer.
            bHexBytes(37) = &H29
            ' &HD is a carriage return and ends the ASCII frame at index 38.
            bHexBytes(38) = &HD


            ' The expected reply length grows by 4 bytes per channel. Example: iNum_Channels = 9
            ' gives 29 + 10 * 4 = 69 bytes.
            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)

            ' This is copied so a network link waits for the same reply length as the serial port.
            TCPBytesExpected = Serial.ReceivedBytesThreshold

            ' Both branches set SendLength, 38 here against 25 for binary, so after either branch
            ' it matches the layout just written.
            SendLength = 38

            ' Each routine has its own Write_bits index: 13–17 for channels 0–4 and 44–48 for
            ' channels 5–9, always 31 apart.
            Write_bits(13) = False
        End If

    End Sub

    'Highest K-Value, 5-9
    Public Sub Clear_HighestLoad_5_9()
        ' Same as Clear_HighestLoad_0_4 but for channels 5–9: group byte &H65, channel digits
        ' '5'–'9', and Write_bits(44).
        If (bRev2 = True) Then
            ' This routine writes every byte itself rather than sharing code with the 0–4 version.
            ' Any change to either layout has to be repeated here.
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = &H0
            bHexBytes(3) = &H1
            bHexBytes(4) = &H2
            bHexBytes(5) = &H65
            bHexBytes(6) = &H42 '0x42
            bHexBytes(7) = &H5
            bHexBytes(8) = &H1
            bHexBytes(9) = &H1
            bHexBytes(10) = &H0
            bHexBytes(11) = &H0
            bHexBytes(12) = &H2
            bHexBytes(13) = &HFF
            ' The data words stay zero here as well. Neither highest-load clear reads Write_Map or
            ' map_Capacity.
            bHexBytes(14) = &H0
            bHexBytes(15) = &H0
            bHexBytes(16) = &H0
            bHexBytes(17) = &H0
            bHexBytes(18) = &H0
            bHexBytes(19) = &H0
            bHexBytes(20) = &H0
            bHexBytes(21) = &H0
            bHexBytes(22) = &H0
            bHexBytes(23) = &H0

            Write_bits(44) = False

            SendLength = 25

            CalculateRecieveBytes()
        Else
            Dim arrayByte() As Byte = {0, 0, 0, 0}
            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            bHexBytes(2) = &H47
            ' &H35 is '5', which is 48 + 5. The ASCII fields carry the absolute channel number,
            ' not the position within the group.
            bHexBytes(3) = &H35
            ' IntTo4Bytes(0) again feeds all five fields, so channels 5–9 are cleared to the same
            ' value as channels 0–4.
            arrayByte = IntTo4Bytes(0)
            bHexBytes(4) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(5) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(6) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(7) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(8) = &H47
            bHexBytes(9) = &H36
            arrayByte = IntTo4Bytes(0)
            bHexBytes(10) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(11) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(12) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(13) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(14) = &H47
            bHexBytes(15) = &H37
            arrayByte = IntTo4Bytes(0)
            bHexBytes(16) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(17) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(18) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(19) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(20) = &H47
            bHexBytes(21) = &H38
            arrayByte = IntTo4Bytes(0)
            bHexBytes(22) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(23) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(24) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(25) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(26) = &H47
            bHexBytes(27) = &H39
            arrayByte = IntTo4Bytes(0)
            bHexBytes(28) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(29) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(30) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(31) = AscW(Chr(arrayByte(3) + 48))
            ' Bytes 32–38 repeat the 0–4 trailer exactly. Between groups, only the channel digits
            ' differ in the ASCII frame.
            bHexBytes(32) = &H47
            bHexBytes(33) = &H27
            bHexBytes(34) = &H28
            bHexBytes(37) = &H29
            bHexBytes(38) = &HD


            ' Example for this group: with iNum_Channels = 7, the threshold is 29 + 8 * 4 = 61
            ' bytes.
            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)

            TCPBytesExpected = Serial.ReceivedBytesThreshold

            SendLength = 38

            ' Write_bits(44) is the last assignment here but comes before SendLength in the binary
            ' branch. Either way it is False when the routine returns.
            Write_bits(44) = False
        End If

    End Sub

    'Lowest K-Value, 0-4
    Public Sub Clear_LowestLoad_0_4()
        ' Unlike the highest-load clear, this one sends stored values rather than zeros. The rev2
        ' frame uses Write_Map column 34 and the ASCII frame uses map_Capacity.
        If (bRev2 = True) Then
            ' The header matches the highest-load clear except value byte 6, which is &H44 here.
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = &H0
            bHexBytes(3) = &H1
            bHexBytes(4) = &H2
            bHexBytes(5) = &H60
            bHexBytes(6) = &H44
            bHexBytes(7) = &H5
            bHexBytes(8) = &H1
            bHexBytes(9) = &H1
            bHexBytes(10) = &H0
            bHexBytes(11) = &H0
            bHexBytes(12) = &H2
            bHexBytes(13) = &HFF
            ' bByteOffset is not local to this method, so it must be reset to 14 here. Otherwise
            ' the words would start wherever its last use left it, such as 24 after a previous run
            ' of this loop.
            bByteOffset = 14
            ' Each channel's word is split high byte first into bytes 14–23, and bByteOffset ends
            ' at 24. Example: &H1234 gives &H12 then &H34. Only the low 16 bits of each Write_Map
            ' value are sent.
            For iColumnLoop = 0 To 4
                ' Row iColumnLoop of Write_Map supplies the word for channel iColumnLoop. Example:
                ' channel 2 writes bytes 14 + 2 * 2 = 18 and 19.
                WriteWord = Write_Map(iColumnLoop, 34)
                ' Masking with &HFF keeps bits 0–7. Example: 300 (&H012C) gives a low byte of
                ' &H2C, which is 44.
                WriteLoByte = WriteWord And (&HFF)
                WriteHiByte = WriteWord And (&HFF00)
                ' The shift brings bits 8–15 down into the range 0–255 so the value fits in a
                ' byte.
                WriteHiByte = WriteHiByte >> 8
                ' Continuing the example, 300 puts &H01 at the even offset and &H2C at the odd one
                ' after it.
                bHexBytes(bByteOffset) = WriteHiByte
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset = bByteOffset + 2
            Next iColumnLoop
            ' The flag is cleared only after all five words are copied. If reading Write_Map
            ' throws, Write_bits(14) keeps its earlier value.
            Write_bits(14) = False
            SendLength = 25
            CalculateRecieveBytes()
        Else
            Dim arrayByte() As Byte = {0, 0, 0, 0}
            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            ' Marker &H4B is the ASCII letter 'K'. It starts each field of this routine in place
            ' of the 'G' used by the highest-load clear.
            bHexBytes(2) = &H4B
            bHexBytes(3) = &H30
            ' map_Capacity(n) is sent for channel n, in channel order 0–4.
            arrayByte = IntTo4Bytes(map_Capacity(0))
            ' Example: if IntTo4Bytes returned 1, 2, 3, 4, the characters would be '1' '2' '3'
            ' '4'. A returned byte of 10 would give ':', which is 58, rather than a digit.
            bHexBytes(4) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(5) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(6) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(7) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(8) = &H4B
            bHexBytes(9) = &H31
            arrayByte = IntTo4Bytes(map_Capacity(1))
            bHexBytes(10) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(11) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(12) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(13) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(14) = &H4B
            bHexBytes(15) = &H32
            arrayByte = IntTo4Bytes(map_Capacity(2))
            bHexBytes(16) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(17) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(18) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(19) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(20) = &H4B
            bHexBytes(21) = &H33
            arrayByte = IntTo4Bytes(map_Capacity(3))
            bHexBytes(22) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(23) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(24) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(25) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(26) = &H4B
            bHexBytes(27) = &H34
            arrayByte = IntTo4Bytes(map_Capacity(4))
            bHexBytes(28) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(29) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(30) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(31) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(32) = &H4B
            bHexBytes(33) = &H27
            bHexBytes(34) = &H28
            bHexBytes(37) = &H29
            bHexBytes(38) = &HD


            ' The binary branch calls CalculateRecieveBytes, but this branch computes the
            ' threshold inline with the same formula as the other ASCII clears.
            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)

            TCPBytesExpected = Serial.ReceivedBytesThreshold

            SendLength = 38

            Write_bits(14) = False
        End If

    End Sub

    'Lowest K-Value, 5-9
    Public Sub Clear_LowestLoad_5_9()
        ' This is the channels 5–9 counterpart. Write_Map rows 5–9 land in bytes 14–23 the same
        ' way.
        If (bRev2 = True) Then
            ' The header bytes are identical to Clear_LowestLoad_0_4 except the group byte, &H65
            ' at index 5.
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = &H0
            bHexBytes(3) = &H1
            bHexBytes(4) = &H2
            bHexBytes(5) = &H65
            bHexBytes(6) = &H44
            bHexBytes(7) = &H5
            bHexBytes(8) = &H1
            bHexBytes(9) = &H1
            bHexBytes(10) = &H0
            bHexBytes(11) = &H0
            bHexBytes(12) = &H2
            bHexBytes(13) = &HFF
            ' Resetting to 14 means rows 5–9 fill the same bytes 14–23 that rows 0–4 fill for the
            ' other group. The group byte, not the offset, tells the two apart.
            bByteOffset = 14
            ' Channel 9's word lands at 14 + 2 * (9 - 5) = 22 and 23, and channel 5's at 14 and
            ' 15.
            For iColumnLoop = 5 To 9
                WriteWord = Write_Map(iColumnLoop, 34)
                WriteLoByte = WriteWord And (&HFF)
                WriteHiByte = WriteWord And (&HFF00)
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = WriteHiByte
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset = bByteOffset + 2
            Next iColumnLoop
            Write_bits(45) = False
            SendLength = 25
            CalculateRecieveBytes()
        Else
            Dim arrayByte() As Byte = {0, 0, 0, 0}
            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            bHexBytes(2) = &H4B
            ' &H35 is '5', and the following markers carry '6' to '9' at indexes 9, 15, 21 and 27.
            bHexBytes(3) = &H35
            ' map_Capacity(5) through map_Capacity(9) fill the five fields in order.
            arrayByte = IntTo4Bytes(map_Capacity(5))
            bHexBytes(4) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(5) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(6) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(7) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(8) = &H4B
            bHexBytes(9) = &H36
            arrayByte = IntTo4Bytes(map_Capacity(6))
            bHexBytes(10) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(11) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(12) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(13) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(14) = &H4B
            bHexBytes(15) = &H37
            arrayByte = IntTo4Bytes(map_Capacity(7))
            bHexBytes(16) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(17) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(18) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(19) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(20) = &H4B
            bHexBytes(21) = &H38
            arrayByte = IntTo4Bytes(map_Capacity(8))
            bHexBytes(22) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(23) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(24) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(25) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(26) = &H4B
            bHexBytes(27) = &H39
            arrayByte = IntTo4Bytes(map_Capacity(9))
            bHexBytes(28) = AscW(Chr(arrayByte(0) + 48))
            bHexBytes(29) = AscW(Chr(arrayByte(1) + 48))
            bHexBytes(30) = AscW(Chr(arrayByte(2) + 48))
            bHexBytes(31) = AscW(Chr(arrayByte(3) + 48))
            bHexBytes(32) = &H4B
            bHexBytes(33) = &H27
            bHexBytes(34) = &H28
            bHexBytes(37) = &H29
            bHexBytes(38) = &HD


            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)

            TCPBytesExpected = Serial.ReceivedBytesThreshold

            SendLength = 38

            Write_bits(45) = False
        End If

    End Sub

    'Capacity Alarms, 0-4, also called "Upper Limit" of r75-79
    Public Sub Clear_CapAlarms_0_4()
        ' There is no bRev2 check here. This routine always builds the binary frame and never sets
        ' ReceivedBytesThreshold or TCPBytesExpected.
        bHexBytes(0) = Slim_Address
        ' Value byte 6 is &HB4 and all five data words are zero. So the only differences from the
        ' binary highest-load clear are byte 6 and the Write_bits index.
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60
        bHexBytes(6) = &HB4
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF
        bHexBytes(14) = &H0
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0
        bHexBytes(23) = &H0

        ' Write_bits(15) is cleared whatever bRev2 holds, since this routine has only the one
        ' frame.
        Write_bits(15) = False

        SendLength = 25

        ' With no ASCII branch, even when bRev2 is False this routine stages a 25-byte binary
        ' frame and relies on CalculateRecieveBytes for the reply size.
        CalculateRecieveBytes()

    End Sub

    'Capacity Alarms, 5-9
    Public Sub Clear_CapAlarms_5_9()
        ' This is the channels 5–9 version; only byte 5 (&H65) and Write_bits(46) differ.
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        ' Group byte &H65 selects channels 5–9, and the value byte stays &HB4 as in the 0–4
        ' capacity alarm clear.
        bHexBytes(5) = &H65
        bHexBytes(6) = &HB4
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF
        bHexBytes(14) = &H0
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0
        bHexBytes(23) = &H0

        Write_bits(46) = False

        SendLength = 25

        ' CalculateRecieveBytes runs after SendLength is set, the same order every binary frame in
        ' this file uses.
        CalculateRecieveBytes()

    End Sub

    'CCM Alarms, 0-4
    Public Sub Clear_CCMAlarms_0_4()
        ' Builds the same binary-only frame as the capacity alarm clear, with value byte &HB6 and
        ' Write_bits(16).
        bHexBytes(0) = Slim_Address
        ' Apart from byte 6, this frame is byte for byte the capacity alarm clear for the same
        ' group, so a header change has to be made in both.
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60
        bHexBytes(6) = &HB6
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF
        bHexBytes(14) = &H0
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0
        bHexBytes(23) = &H0

        ' As in the capacity alarm clears, this flag is reset with no bRev2 test.
        Write_bits(16) = False

        SendLength = 25

        CalculateRecieveBytes()
    End Sub

    'CCM Alarms, 5-9
    Public Sub Clear_CCMAlarms_5_9()
        ' This is the channels 5–9 version, with byte 5 set to &H65 and Write_bits(47).
        bHexBytes(0) = Slim_Address
        ' Only byte 6, &HB6 here against &HB4, distinguishes this frame from the one built by
        ' Clear_CapAlarms_5_9.
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H65
        bHexBytes(6) = &HB6
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF
        bHexBytes(14) = &H0
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0
        bHexBytes(23) = &H0

        Write_bits(47) = False

        SendLength = 25

        CalculateRecieveBytes()
    End Sub

    'Highest Alarm Count, 0-4
    Public Sub Clear_HighAlarmCnt_0_4()
        ' Clears the highest alarm count. The ASCII branch writes literal '0' characters instead
        ' of calling IntTo4Bytes.
        If (bRev2 = True) Then
            ' The binary branch is the highest-load clear with value byte &H4C in place of &H42,
            ' and the data words stay zero.
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = &H0
            bHexBytes(3) = &H1
            bHexBytes(4) = &H2
            bHexBytes(5) = &H60
            bHexBytes(6) = &H4C
            bHexBytes(7) = &H5
            bHexBytes(8) = &H1
            bHexBytes(9) = &H1
            bHexBytes(10) = &H0
            bHexBytes(11) = &H0
            bHexBytes(12) = &H2
            bHexBytes(13) = &HFF
            bHexBytes(14) = &H0
            bHexBytes(15) = &H0
            bHexBytes(16) = &H0
            bHexBytes(17) = &H0
            bHexBytes(18) = &H0
            bHexBytes(19) = &H0
            bHexBytes(20) = &H0
            bHexBytes(21) = &H0
            bHexBytes(22) = &H0
            bHexBytes(23) = &H0

            Write_bits(17) = False

            SendLength = 25

            CalculateRecieveBytes()
        Else
            ' No arrayByte is declared in this branch because every value character is a fixed
            ' literal.
            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            ' Marker &H58 is the ASCII letter 'X'. It appears at each field start and again at
            ' index 32, before the &H27, &H28, &H29 trailer.
            bHexBytes(2) = &H58
            bHexBytes(3) = &H30
            ' The four &H30 bytes are the ASCII '0' value characters for channel 0.
            bHexBytes(4) = &H30
            bHexBytes(5) = &H30
            bHexBytes(6) = &H30
            bHexBytes(7) = &H30
            bHexBytes(8) = &H58
            bHexBytes(9) = &H31
            bHexBytes(10) = &H30
            bHexBytes(11) = &H30
            bHexBytes(12) = &H30
            bHexBytes(13) = &H30
            bHexBytes(14) = &H58
            bHexBytes(15) = &H32
            bHexBytes(16) = &H30
            bHexBytes(17) = &H30
            bHexBytes(18) = &H30
            bHexBytes(19) = &H30
            bHexBytes(20) = &H58
            bHexBytes(21) = &H33
            bHexBytes(22) = &H30
            bHexBytes(23) = &H30
            bHexBytes(24) = &H30
            bHexBytes(25) = &H30
            bHexBytes(26) = &H58
            bHexBytes(27) = &H34
            bHexBytes(28) = &H30
            bHexBytes(29) = &H30
            bHexBytes(30) = &H30
            bHexBytes(31) = &H30
            bHexBytes(32) = &H58
            bHexBytes(33) = &H27
            bHexBytes(34) = &H28
            bHexBytes(37) = &H29
            bHexBytes(38) = &HD

            ' The reply size uses the same formula as the other ASCII clears, so it does not
            ' depend on the fields being literal zeros.
            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)

            TCPBytesExpected = Serial.ReceivedBytesThreshold

            SendLength = 38

            Write_bits(17) = False
        End If

    End Sub

    'Highest Alarm Count, 5-9
    Public Sub Clear_HighAlarmCnt_5_9()
        ' This is the channels 5–9 version, with byte 5 set to &H65 and Write_bits(48).
        If (bRev2 = True) Then
            ' The binary header is that of Clear_HighAlarmCnt_0_4 with group byte &H65, and value
            ' byte &H4C is unchanged.
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H42
            bHexBytes(2) = &H0
            bHexBytes(3) = &H1
            bHexBytes(4) = &H2
            bHexBytes(5) = &H65
            bHexBytes(6) = &H4C
            bHexBytes(7) = &H5
            bHexBytes(8) = &H1
            bHexBytes(9) = &H1
            bHexBytes(10) = &H0
            bHexBytes(11) = &H0
            bHexBytes(12) = &H2
            bHexBytes(13) = &HFF
            bHexBytes(14) = &H0
            bHexBytes(15) = &H0
            bHexBytes(16) = &H0
            bHexBytes(17) = &H0
            bHexBytes(18) = &H0
            bHexBytes(19) = &H0
            bHexBytes(20) = &H0
            bHexBytes(21) = &H0
            bHexBytes(22) = &H0
            bHexBytes(23) = &H0

            Write_bits(48) = False

            SendLength = 25

            CalculateRecieveBytes()
        Else
            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            bHexBytes(2) = &H58
            ' The channel digits run from &H35 to &H39 for channels 5–9.
            bHexBytes(3) = &H35
            ' Value characters are literal '0' for channels 5–9 as well, 20 bytes of &H30 across
            ' the five fields.
            bHexBytes(4) = &H30
            bHexBytes(5) = &H30
            bHexBytes(6) = &H30
            bHexBytes(7) = &H30
            bHexBytes(8) = &H58
            bHexBytes(9) = &H36
            bHexBytes(10) = &H30
            bHexBytes(11) = &H30
            bHexBytes(12) = &H30
            bHexBytes(13) = &H30
            bHexBytes(14) = &H58
            bHexBytes(15) = &H37
            bHexBytes(16) = &H30
            bHexBytes(17) = &H30
            bHexBytes(18) = &H30
            bHexBytes(19) = &H30
            bHexBytes(20) = &H58
            bHexBytes(21) = &H38
            bHexBytes(22) = &H30
            bHexBytes(23) = &H30
            bHexBytes(24) = &H30
            bHexBytes(25) = &H30
            bHexBytes(26) = &H58
            bHexBytes(27) = &H39
            bHexBytes(28) = &H30
            bHexBytes(29) = &H30
            bHexBytes(30) = &H30
            bHexBytes(31) = &H30
            bHexBytes(32) = &H58
            bHexBytes(33) = &H27
            bHexBytes(34) = &H28
            bHexBytes(37) = &H29
            bHexBytes(38) = &HD

            ' As in every ASCII routine, the threshold depends only on iNum_Channels. Example:
            ' iNum_Channels = 0 gives 29 + 1 * 4 = 33.
            Serial.ReceivedBytesThreshold = 29 + ((iNum_Channels + 1) * 4)

            TCPBytesExpected = Serial.ReceivedBytesThreshold

            SendLength = 38

            ' Write_bits(48) is the last of the 44–48 flags for the 5–9 group, and it is False on
            ' return from either branch.
            Write_bits(48) = False
        End If

    End Sub
End Class
