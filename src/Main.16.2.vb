Imports System.Data.SqlServerCe
Imports System.Runtime.InteropServices
Imports SoftwareToolbox.OPCDAL
Imports SoftwareToolbox
Imports SoftwareToolbox.OPCDataControl
Imports MySql.Data.MySqlClient

Partial Public Class Main
    Inherits System.Windows.Forms.Form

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
