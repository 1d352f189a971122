' Builds an outgoing setpoints message in the shared bHexBytes buffer and then calls
' CalculateRecieveBytes. A fixed 54-byte header carries Slim_Address and ColumnNumber. Selected
' rows of Write_Map are then appended column by column as two-byte words, followed by one flag
' byte taken from bAutoSet(9). bByteOffset advances through the buffer and ends up defining
' SendLength. Write_Map, ColumnIndexer, ColumnNumber and Slim_Address must therefore be set before
' this runs.
Imports SoftwareToolbox.DAL
Imports SoftwareToolbox.OPCDataControl
Imports SoftwareToolbox.Clients
Imports MySql.Data.MySqlClient
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Sub Setpoints_Page_Send() 'function 42 and 66
        ' Header bytes are constants except this address and ColumnNumber at indexes 7, 17 and 27.
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H5 'Data length
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60
        bHexBytes(6) = &H20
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

        ' Appended data starts right after the header, at index 54.
        bByteOffset = 54

        ' Each word is written high byte first: a WriteWord of &H1234 puts &H12 at bByteOffset and
        ' &H34 at the next index, then the offset moves on by 2.
        For iRowLoop = 16 To 17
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

        ' Rows 18 to 21 are not sent; only rows 22 and 23 follow rows 16 and 17.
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

        ' Rows 24 to 39 are skipped, and rows 40 to 44 go out with every column up to
        ' ColumnIndexer.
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

        ' Row 45 sends columns 0 to 3 only, whatever ColumnIndexer is.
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

        ' The flag byte is written at the current offset but does not advance it.
        If bAutoSet(9) = True Then
            bHexBytes(bByteOffset) = &HFF
        Else
            bHexBytes(bByteOffset) = &H0
        End If
        bSend_Data = False
        ' With ColumnIndexer = 3, nine full rows of four words give 72 bytes and row 45 adds 8, so
        ' the flag lands at 134 and SendLength is 136.
        SendLength = bByteOffset + 2

        CalculateRecieveBytes()
    End Sub
End Class
