Imports System.Data.SqlServerCe
Imports System.Runtime.InteropServices
Imports SoftwareToolbox.OPCDAL
Imports SoftwareToolbox
Imports SoftwareToolbox.OPCDataControl
Imports MySql.Data.MySqlClient

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Single-block frame. bPLC_Comms_On maps to 0 when off and 255 when on, with nothing in
    ''' between.
    ''' </summary>
    Public Sub PLCcomm_On_Off()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H6D ' Command Request, Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &H8
        bHexBytes(7) = &H1
        bHexBytes(8) = &H1  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H1
        bHexBytes(13) = &H1
        If bPLC_Comms_On = False Then
            bHexBytes(14) = 0
        Else
            bHexBytes(14) = 255
        End If
        ' In every builder SendLength is two past the last index written. The final byte of the
        ' sent range is therefore not filled by this method.
        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(71) = False

    End Sub

    ''' <summary>
    ''' Two blocks, both ending in &amp;HFF, at bytes 13 and 23. The first targets &amp;H6E/&amp;H8
    ''' and the second &amp;H6D/&amp;H9. The two address words follow at 24 to 27 and the device
    ''' number follows at 28.
    ''' </summary>
    Public Sub ChangePLCAddress()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H2
        bHexBytes(4) = &H2
        bHexBytes(5) = &H6E ' Command Request, Array, Unsigned 16 Bit BCD, 2 elements, Binary value, Checksum & End Char
        bHexBytes(6) = &H8
        bHexBytes(7) = &H1
        bHexBytes(8) = &H2
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        ' Values to Change
        bHexBytes(14) = &H2
        bHexBytes(15) = &H6D ' Array, 16 Bit BCD (high byte first), Binary Value, Unknown Byte, # Elements in Array, Checksum & End Char
        bHexBytes(16) = &H9
        bHexBytes(17) = &H1
        bHexBytes(18) = &H1
        bHexBytes(19) = &H1
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        bHexBytes(22) = &H1
        bHexBytes(23) = &HFF ' End byte array

        ' Only the low 16 bits of the Write_Map value are sent, high byte first. For example, 4660
        ' (&H1234) goes out as &H12 then &H34, and 70000 (&H11170) loses its top bits and goes out
        ' as &H11 then &H70.
        WriteWord = Write_Map(14, 4)
        WriteLoByte = CByte(WriteWord And &HFF)
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte >>= 8
        bHexBytes(24) = CByte(WriteHiByte)
        bHexBytes(25) = WriteLoByte

        ' The second word follows the first directly, again high byte first.
        WriteWord = Write_Map(14, 5)
        WriteLoByte = CByte(WriteWord And &HFF)
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte >>= 8
        bHexBytes(26) = CByte(WriteHiByte)
        bHexBytes(27) = WriteLoByte
        ' Child_Configure must already be assigned before this runs. SelectedIndex is -1 when
        ' nothing is selected, and CByte cannot convert that, so a device number has to be chosen
        ' first.
        bHexBytes(28) = CByte(Child_Configure.cbPLCDeviceNo.SelectedIndex)

        Write_bits(72) = False
        SendLength = 30
        CalculateRecieveBytes()

    End Sub

    Public Sub ToggleOutputs()
        Dim iByteBuilder As Integer = 0

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H62 ' Command Request, Array, Unsigned Byte (8 Bit), Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &H8
        bHexBytes(7) = &H1
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H1
        bHexBytes(13) = &HFF
        ' Start byte array definition
        For i As Integer = 2 To 0 Step -1
            iByteBuilder <<= 1
            If CheckoutOutputs(i) Then iByteBuilder = iByteBuilder Or &H1
        Next
        bHexBytes(14) = CByte(iByteBuilder)

        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(73) = False

    End Sub

    ''' <summary>
    ''' The port word comes from Write_Map(5, 6), high byte at 14. Ports above 65535 cannot be
    ''' represented and lose their upper bits.
    ''' </summary>
    Public Sub ChangePNTCPport()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H65 ' Command Request, Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &HC
        bHexBytes(7) = &H1
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' end byte array
        ' Values to Change
        WriteWord = Write_Map(5, 6)
        WriteLoByte = CByte(WriteWord And &HFF)
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte >>= 8
        bHexBytes(14) = CByte(WriteHiByte)
        bHexBytes(15) = WriteLoByte
        SendLength = 17
        CalculateRecieveBytes()
        Write_bits(74) = False

    End Sub

    ''' <summary>
    ''' iTonFilter goes out as a single byte. CByte raises an OverflowException for values outside 0
    ''' to 255.
    ''' </summary>
    Public Sub ChangeTonnageFilter()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H67 ' Command Request, Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &HF
        bHexBytes(7) = &H1
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H1
        bHexBytes(13) = &HFF ' end byte array
        ' Values to Change
        bHexBytes(14) = CByte(iTonFilter)
        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(75) = False

    End Sub

    ''' <summary>
    ''' Two blocks. The first targets the same &amp;H6A/&amp;HE object as the discoverable and
    ''' clear-devices frames, with &amp;H2 in byte 13. The second carries a fixed 16-byte alias
    ''' field starting at byte 25.
    ''' </summary>
    Public Sub ChangeBTAlias()
        Dim byteStr As Byte()
        ' Set BTName
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H2
        bHexBytes(4) = &H2
        bHexBytes(5) = &H6A ' Command Request, Array, Unsigned Char (8 bit elements),2 Elements, Binary value, Checksum & End Char
        bHexBytes(6) = &HE
        bHexBytes(7) = &H1
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H1
        bHexBytes(13) = &H2
        ' parameter set
        bHexBytes(14) = &H2
        bHexBytes(15) = &H6A ' Command Request, Array, Unsigned Char (8 bit elements),2 Elements, Binary value, Checksum & End Char
        bHexBytes(16) = &H10 ' (16)
        bHexBytes(17) = &H1  ' byte command
        bHexBytes(18) = &H8  ' byte number of elements
        bHexBytes(19) = &H1  ' Unknown byte
        bHexBytes(20) = &H0  ' Unknown byte
        bHexBytes(21) = &H0  ' 0 byte offset
        bHexBytes(22) = &H2  ' Byte to write
        bHexBytes(23) = &HFF ' End byte array
        bHexBytes(24) = &H2  ' Change to Unicode
        ' The alias field is always 16 bytes. Zeroing it first means a shorter name never carries
        ' tail bytes left in the buffer by an earlier, longer one.
        For j As Integer = 0 To 15
            bHexBytes(25 + j) = &H0   ' create a zero filled 16 character length alias
        Next j
        byteStr = StrToByteArray(Com_lbl_BTname)            ' Convert our string to a byte array
        ' An empty name sends 16 zero bytes. A name longer than 16 bytes is cut at 16. A 6-byte
        ' name fills bytes 25 to 30 and leaves 31 to 40 zero.
        If byteStr.Length > 0 Then                          ' if we have length, anything >0
            For i As Integer = 0 To 15                      ' build a 16 character string with our name
                If (i = byteStr.Length) Then Exit For       ' Exit the string when we need to...
                bHexBytes(25 + i) = byteStr(i)              '        leaving zeros on the end
            Next i
        End If
        ' The alias field ends at byte 40.
        SendLength = 42
        CalculateRecieveBytes()
        Write_bits(76) = False

    End Sub

    ''' <summary>
    ''' Same object as ClearBTDevices. The two frames differ only in byte 13: &amp;H1 here, &amp;H4
    ''' there.
    ''' </summary>
    Public Sub ChangeBTDiscoverable()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2 ' header
        bHexBytes(5) = &H6A ' Command Request, Array, Unsigned byte, 1 element, binary value, checksum & end char
        bHexBytes(6) = &HE
        bHexBytes(7) = &H1
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H1
        bHexBytes(13) = &H1 ' indicate we are setting discoverable
        bHexBytes(14) = &HFF ' end byte array
        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(77) = False
    End Sub

    Public Sub ClearBTDevices()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2 ' header
        bHexBytes(5) = &H6A ' Command Request, Array, Unsigned byte, 1 element, binary value, checksum & end char
        bHexBytes(6) = &HE
        bHexBytes(7) = &H1
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H1
        bHexBytes(13) = &H4 ' indicate we are clearing devices
        bHexBytes(14) = &HFF ' end byte array
        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(78) = False

    End Sub

    ''' <summary>
    ''' Each counter is cleared in two frames of five columns. Byte 5 is &amp;H60 for columns 0 to 4
    ''' and &amp;H65 for 5 to 9. Byte 6 selects the counter and is the same in both halves. Each
    ''' column takes two bytes from offset 14. The Write_bits index of the 5 to 9 half is always 31
    ''' above that of the 0 to 4 half: 13 and 44 here, through 19 and 50 for the reverse counters.
    ''' </summary>
    Public Sub Clear_HighestLoad_0_4()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60 ' Command Request, Array,Unsigned byte, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &H42
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        ' Values to Change, 16 Bit value (high byte first)
        bHexBytes(14) = &H0 ' Column 0 Highest Load
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0 ' Column 1 Highest Load
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0 ' Column 2 Highest Load
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0 ' Column 3 Highest Load
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0 ' Column 4 Highest Load
        bHexBytes(23) = &H0
        Write_bits(13) = False
        SendLength = 25
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Covers columns 5 to 9 only; columns 0 to 4 go in a separate frame.
    ''' </summary>
    Public Sub Clear_HighestLoad_5_9()
        ' If you have more than 5 columns
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H65 ' Command Request, Array,Unsigned byte, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &H42
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        ' Values to Change, 16 Bit value (high byte first)
        bHexBytes(14) = &H0 ' Column 5 Highest Load
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0 ' Column 6 Highest Load
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0 ' Column 7 Highest Load
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0 ' Column 8 Highest Load
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0 ' Column 9 Highest Load
        bHexBytes(23) = &H0
        Write_bits(44) = False
        SendLength = 25
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Unlike the other clear routines, lowest load is not zeroed. Each column is written with
    ''' Write_Map(column, 34) instead. Column n lands at 14 + 2 × n, so column 2 fills bytes 18 and
    ''' 19.
    ''' </summary>
    Public Sub Clear_LowestLoad_0_4()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60 ' Command Request, Array,Unsigned byte, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &H44
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        bByteOffset = 14
        For iColumnLoop = 0 To 4
            ' Values to Change
            WriteWord = Write_Map(iColumnLoop, 34)
            WriteLoByte = CByte(WriteWord And &HFF)
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte >>= 8
            bHexBytes(bByteOffset) = CByte(WriteHiByte)
            bHexBytes(bByteOffset + 1) = WriteLoByte
            bByteOffset += 2
        Next iColumnLoop
        Write_bits(14) = False
        SendLength = 25
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Column n lands at 14 + 2 × (n − 5), so column 7 fills bytes 18 and 19. Values above 65535
    ''' keep only their low 16 bits.
    ''' </summary>
    Public Sub Clear_LowestLoad_5_9()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H65 ' Command Request, Array,Unsigned byte, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &H44
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        bByteOffset = 14
        For iColumnLoop = 5 To 9
            ' Values to Change
            WriteWord = Write_Map(iColumnLoop, 34)
            WriteLoByte = CByte(WriteWord And &HFF)
            WriteHiByte = WriteWord And &HFF00
            WriteHiByte >>= 8
            bHexBytes(bByteOffset) = CByte(WriteHiByte)
            bHexBytes(bByteOffset + 1) = WriteLoByte
            bByteOffset += 2
        Next iColumnLoop
        Write_bits(45) = False
        SendLength = 25
        CalculateRecieveBytes()

    End Sub

    Public Sub Clear_CapAlarms_0_4()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60 ' Command Request, Array,Unsigned byte, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &HB4
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        ' Values to Change, 16 Bit value (high byte first)
        bHexBytes(14) = &H0 ' Column 0 Cap Alarms
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0 ' Column 1 Cap Alarms
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0 ' Column 2 Cap Alarms
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0 ' Column 3 Cap Alarms
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0 ' Column 4 Cap Alarms
        bHexBytes(23) = &H0
        Write_bits(15) = False
        SendLength = 25
        CalculateRecieveBytes()

    End Sub

    Public Sub Clear_CapAlarms_5_9()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H65 ' Command Request, Array,Unsigned byte, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &HB4
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        ' Values to Change, 16 Bit value (high byte first)
        bHexBytes(14) = &H0 ' Column 5 Cap Alarms
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0 ' Column 6 Cap Alarms
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0 ' Column 7 Cap Alarms
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0 ' Column 8 Cap Alarms
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0 ' Column 9 Cap Alarms
        bHexBytes(23) = &H0
        Write_bits(46) = False
        SendLength = 25
        CalculateRecieveBytes()

    End Sub

    Public Sub Clear_CCMAlarms_0_4()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60 ' Command Request, Array,Unsigned byte, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &HB6
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        ' Values to Change, 16 Bit value (high byte first)
        bHexBytes(14) = &H0 ' Column 0 CCM Alarms
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0 ' Column 1 CCM Alarms
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0 ' Column 2 CCM Alarms
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0 ' Column 3 CCM Alarms
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0 ' Column 4 CCM Alarms
        bHexBytes(23) = &H0
        Write_bits(16) = False
        SendLength = 25
        CalculateRecieveBytes()

    End Sub

    Public Sub Clear_CCMAlarms_5_9()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H65 ' Command Request, Array,Unsigned byte, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &HB6
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        ' Values to Change, 16 Bit value (high byte first)
        bHexBytes(14) = &H0 ' Column 5 CCM Alarms
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0 ' Column 6 CCM Alarms
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0 ' Column 7 CCM Alarms
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0 ' Column 8 CCM Alarms
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0 ' Column 9 CCM Alarms
        bHexBytes(23) = &H0
        Write_bits(47) = False
        SendLength = 25
        CalculateRecieveBytes()

    End Sub

    Public Sub Clear_HighAlarmCnt_0_4()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60 ' Command Request, Array,Unsigned byte, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &H4C
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        ' Values to Change, 16 Bit value (high byte first)
        bHexBytes(14) = &H0 ' Column 0 High Alarm Counter
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0 ' Column 1 High Alarm Counter
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0 ' Column 2 High Alarm Counter
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0 ' Column 3 High Alarm Counter
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0 ' Column 4 High Alarm Counter
        bHexBytes(23) = &H0
        Write_bits(17) = False
        SendLength = 25
        CalculateRecieveBytes()

    End Sub

    Public Sub Clear_HighAlarmCnt_5_9()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H65 ' Command Request, Array,Unsigned byte, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &H4C
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        ' Values to Change, 16 Bit value (high byte first)
        bHexBytes(14) = &H0 ' Column 5 High Alarm Counter
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0 ' Column 6 High Alarm Counter
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0 ' Column 7 High Alarm Counter
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0 ' Column 8 High Alarm Counter
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0 ' Column 9 High Alarm Counter
        bHexBytes(23) = &H0
        Write_bits(48) = False
        SendLength = 25
        CalculateRecieveBytes()

    End Sub

    Public Sub Clear_LowAlarmCnt_0_4()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60 ' Command Request, Array,Unsigned byte, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &H4E
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        ' Values to Change, 16 Bit value (high byte first)
        bHexBytes(14) = &H0 ' Column 0 Low Alarm Counter
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0 ' Column 1 Low Alarm Counter
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0 ' Column 2 Low Alarm Counter
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0 ' Column 3 Low Alarm Counter
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0 ' Column 4 Low Alarm Counter
        bHexBytes(23) = &H0
        Write_bits(18) = False
        SendLength = 25
        CalculateRecieveBytes()

    End Sub

    Public Sub Clear_LowAlarmCnt_5_9()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H65 ' Command Request, Array,Unsigned byte, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &H4E
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        ' Values to Change, 16 Bit value (high byte first)
        bHexBytes(14) = &H0 ' Column 5 Low Alarm Counter
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0 ' Column 6 Low Alarm Counter
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0 ' Column 7 Low Alarm Counter
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0 ' Column 8 Low Alarm Counter
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0 ' Column 9 Low Alarm Counter
        bHexBytes(23) = &H0
        Write_bits(49) = False
        SendLength = 25
        CalculateRecieveBytes()

    End Sub

    Public Sub Clear_ReverseAlarmCnt_0_4()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60 ' Command Request, Array,Unsigned byte, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &HB8
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        ' Values to Change, 16 Bit value (high byte first)
        bHexBytes(14) = &H0 ' Column 0 Reverse Alarm Counter
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0 ' Column 1 Reverse Alarm Counter
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0 ' Column 2 Reverse Alarm Counter
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0 ' Column 3 Reverse Alarm Counter
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0 ' Column 4 Reverse Alarm Counter
        bHexBytes(23) = &H0
        Write_bits(19) = False
        SendLength = 25
        CalculateRecieveBytes()

    End Sub

    Public Sub Clear_ReverseAlarmCnt_5_9()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H65 ' Command Request, Array,Unsigned byte, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(6) = &HB8
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        ' Values to Change, 16 Bit value (high byte first)
        bHexBytes(14) = &H0 ' Column 5 Reverse Alarm Counter
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0 ' Column 6 Reverse Alarm Counter
        bHexBytes(17) = &H0
        bHexBytes(18) = &H0 ' Column 7 Reverse Alarm Counter
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0 ' Column 8 Reverse Alarm Counter
        bHexBytes(21) = &H0
        bHexBytes(22) = &H0 ' Column 9 Reverse Alarm Counter
        bHexBytes(23) = &H0
        Write_bits(50) = False
        SendLength = 25
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Clears five 32-bit values in one frame, written from byte 14 to 33. Byte 7 is &amp;HA here,
    ''' where the 16-bit column clears use &amp;H5.
    ''' </summary>
    Public Sub Clear_TonnageDisplay()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60 ' Command Request, Array,Unsigned byte, Binary Value, Unknown byte, # of fields, Checksum & End Char
        ' bReverse picks the object: &H40 in reverse mode, &H32 otherwise. The same flag switches
        ' the second block of Tonnage_Page_Poll to &H40.
        If bReverse Then
            bHexBytes(6) = &H40
        Else
            bHexBytes(6) = &H32 ' Tonnage Alarm Column 0 parameter object
        End If
        bHexBytes(7) = &HA  ' Array, Binary Value, Unknown byte, # of fields, Checksum & End Char
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF ' End Byte Array
        ' Column 4 Values to Change
        bHexBytes(14) = &H0 ' Array, 32 Bit value (high byte first), Binary Value, Unknown Byte, # Elements in Array, Checksum & End Char
        bHexBytes(15) = &H0
        bHexBytes(16) = &H0
        bHexBytes(17) = &H0
        ' Column 3 Values to Change
        bHexBytes(18) = &H0 ' Array, 32 Bit value (high byte first), Binary Value, Unknown Byte, # Elements in Array, Checksum & End Char
        bHexBytes(19) = &H0
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        ' Column 2 Values to Change
        bHexBytes(22) = &H0 ' Array, 32 Bit value (high byte first), Binary Value, Unknown Byte, # Elements in Array, Checksum & End Char
        bHexBytes(23) = &H0
        bHexBytes(24) = &H0
        bHexBytes(25) = &H0
        ' Column 1 Values to Change
        bHexBytes(26) = &H0 ' Array, 32 Bit value (high byte first), Binary Value, Unknown Byte, # Elements in Array, Checksum & End Char
        bHexBytes(27) = &H0
        bHexBytes(28) = &H0
        bHexBytes(29) = &H0
        ' Column 0 Values to Change
        bHexBytes(30) = &H0 ' Array, 32 Bit value (high byte first), Binary Value, Unknown Byte, # Elements in Array, Checksum & End Char
        bHexBytes(31) = &H0
        bHexBytes(32) = &H0
        bHexBytes(33) = &H0
        Write_bits(20) = False
        SendLength = 35
        CalculateRecieveBytes()

    End Sub

    ''' <summary>
    ''' Read request: byte 1 is &amp;H41 here, while every write builder uses &amp;H42. The frame is
    ''' four ten-byte blocks, each led by &amp;H2, at offsets 4, 14, 24 and 34. Each block ends with
    ''' &amp;H0 at its tenth byte where the write frames end their blocks with &amp;HFF.
    ''' </summary>
    Public Sub Tonnage_Page_Poll()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H41
        bHexBytes(2) = &H0
        ' Byte 3 always equals the number of &H2-led blocks in the frame: 1 for most writes, 2 in
        ' ChangePLCAddress and ChangeBTAlias, 4 here. Adding or removing a block means changing
        ' this byte with it.
        bHexBytes(3) = &H4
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
        ' Command/response data to be independant of header
        bHexBytes(14) = &H2
        ' ============  column highest load
        bHexBytes(15) = &H60
        bHexBytes(16) = &H20 ' Highest
        bHexBytes(17) = ColumnNumber
        bHexBytes(18) = &H9    ' float
        bHexBytes(19) = &H1
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        bHexBytes(22) = &H2
        bHexBytes(23) = &H0
        ' With bReverse set, the second block always reads object &H40 and Hardware_Capture_Mode
        ' is not looked at.
        If bReverse Then
            '============== column cam break load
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
        Else
            ' Only modes 1, 17, 33 and 49 pick their own object. Any other value, 0 included,
            ' falls to &H32. The five variants differ only in byte 26.
            Select Case Hardware_Capture_Mode
                Case 1
                    ' column cam break end
                    bHexBytes(24) = &H2
                    bHexBytes(25) = &H60
                    bHexBytes(26) = &H34 ' Cam Break End
                    bHexBytes(27) = ColumnNumber
                    bHexBytes(28) = &H1
                    bHexBytes(29) = &H1
                    bHexBytes(30) = &H0
                    bHexBytes(31) = &H0
                    bHexBytes(32) = &H2
                    bHexBytes(33) = &H0
                Case 17
                    bHexBytes(24) = &H2
                    bHexBytes(25) = &H60
                    bHexBytes(26) = &H36 ' Cam Break start
                    bHexBytes(27) = ColumnNumber
                    bHexBytes(28) = &H1
                    bHexBytes(29) = &H1
                    bHexBytes(30) = &H0
                    bHexBytes(31) = &H0
                    bHexBytes(32) = &H2
                    bHexBytes(33) = &H0
                Case 33
                    bHexBytes(24) = &H2
                    bHexBytes(25) = &H60
                    bHexBytes(26) = &H38 ' Eccentric break end
                    bHexBytes(27) = ColumnNumber
                    bHexBytes(28) = &H1
                    bHexBytes(29) = &H1
                    bHexBytes(30) = &H0
                    bHexBytes(31) = &H0
                    bHexBytes(32) = &H2
                    bHexBytes(33) = &H0
                Case 49
                    bHexBytes(24) = &H2
                    bHexBytes(25) = &H60
                    bHexBytes(26) = &H3A ' eccentric break start
                    bHexBytes(27) = ColumnNumber
                    bHexBytes(28) = &H1
                    bHexBytes(29) = &H1
                    bHexBytes(30) = &H0
                    bHexBytes(31) = &H0
                    bHexBytes(32) = &H2
                    bHexBytes(33) = &H0
                Case Else
                    bHexBytes(24) = &H2
                    bHexBytes(25) = &H60
                    bHexBytes(26) = &H32 'Drive "degrees when max tonnage occurred
                    bHexBytes(27) = ColumnNumber
                    bHexBytes(28) = &H1
                    bHexBytes(29) = &H1
                    bHexBytes(30) = &H0
                    bHexBytes(31) = &H0
                    bHexBytes(32) = &H2
                    bHexBytes(33) = &H0
            End Select
        End If
        '============== Start bit clutch end pointer
        bHexBytes(34) = &H2
        bHexBytes(35) = &H60
        bHexBytes(36) = &HE
        bHexBytes(37) = &HA
        bHexBytes(38) = &H1
        bHexBytes(39) = &H1
        bHexBytes(40) = &H0
        bHexBytes(41) = &H0
        bHexBytes(42) = &H2
        bHexBytes(43) = &H0
        CalculateRecieveBytes()
        SendLength = 45
    End Sub

End Class
