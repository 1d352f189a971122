' Builds the request frames that poll a connected monitor for each settings page, and the frame
' that writes bypass-alarm values back to it. Each routine fills the shared bHexBytes buffer from
' index 0 and sets SendLength, but nothing is transmitted here, so these must run before whatever
' sends the buffer. In block form (bRev2, and always for Bypass_Alarms_send) a header of address,
' function byte, zero and block count is followed by 10-byte blocks, and CalculateRecieveBytes
' works out the reply size. Otherwise a short frame carries one command byte picked by pollNum,
' and the expected reply length, built from iNum_Channels and iMonModel, goes to both
' Serial.ReceivedBytesThreshold and TCPBytesExpected.
Imports System
Imports System.IO.Ports
Imports System.Math
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Imports SoftwareToolbox
Imports System.Net.Sockets


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the setpoints-page request. Block form reads five regions in one frame. The other
    ''' branch asks for one item chosen by pollNum, so covering several items takes several calls
    ''' with different pollNum values.
    ''' </summary>
    Public Sub Setpoints_Page_Poll()
        ' bRev2 chooses between the block frame and the short legacy frame. Both write into
        ' bHexBytes from index 0, and neither clears the buffer first.
        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H41
            bHexBytes(2) = &H0
            ' Index 3 holds the number of 10-byte blocks that follow: 5 here, at indexes 4-13,
            ' 14-23, 24-33, 34-43 and 44-53. If a block is added or removed, this byte and
            ' SendLength must change together.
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
            ' Blocks 2 to 4 carry ColumnNumber where blocks 1 and 5 use fixed bytes, so only these
            ' three reads follow the column selected elsewhere in the class.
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
            ' For block frames the reply length comes from CalculateRecieveBytes rather than from
            ' the threshold arithmetic used in the Else branch.
            CalculateRecieveBytes()
            ' Indexes 0 to 53 are filled (54 bytes), and SendLength is one more, 55. The same
            ' relation, 4 + 10 × blocks + 1, holds in each block-format routine here.
            SendLength = 55
        Else
            ' Legacy frames send the address as an ASCII digit. Slim_Address 3 becomes 48 + 3 =
            ' 51, the code for '3'; addresses above 9 land past '9', for example 10 gives 58.
            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            ' Indexes 5 and 6 are not written in this branch, so they keep whatever the previous
            ' frame left there.
            bHexBytes(3) = &H27
            bHexBytes(4) = &H28
            bHexBytes(7) = &H29
            bHexBytes(8) = &HD

            ' pollNum picks the single command byte at index 2. Values outside the listed cases,
            ' including negatives, fall back to &H4E, the same command as case 4.
            Select Case pollNum
                Case 0
                    bHexBytes(2) = &H42
                    ' The expected reply is 25 bytes plus 4 per channel, counting one extra
                    ' channel. With iNum_Channels = 4 that is 25 + 5 × 4 = 45. iMonModel 2 or 3
                    ' adds 4, giving 49; the two If tests are exclusive, so the addition happens
                    ' at most once. SerialPort raises DataReceived only once this many bytes are
                    ' buffered.
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case 1
                    bHexBytes(2) = &H45
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case 2
                    bHexBytes(2) = &H48
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case 3
                    bHexBytes(2) = &H4C
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case 4
                    bHexBytes(2) = &H4E
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case 5
                    bHexBytes(2) = &H52
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case 6
                    bHexBytes(2) = &H57
                    ' Command 6 uses the plain channel formula with no iMonModel adjustment, so
                    ' models 2 and 3 expect the same 45 bytes for four channels as other models
                    ' do.
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                Case Else
                    bHexBytes(2) = &H4E
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
            End Select


            ' TCPBytesExpected copies the serial threshold so a TCP link waits for the same reply
            ' size. The threshold is written whichever link is used.
            TCPBytesExpected = Serial.ReceivedBytesThreshold
            ' Fixed length for the short legacy frame. Only the command byte at index 2 varies
            ' with pollNum.
            SendLength = 8
        End If
    End Sub

    ''' <summary>
    ''' Builds the statics-page request: three blocks in block form, or one of eight legacy commands
    ''' selected by pollNum 0 to 7.
    ''' </summary>
    Public Sub Statics_Page_Poll()
        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H41
            bHexBytes(2) = &H0
            ' Three blocks follow, at indexes 4, 14 and 24. The last two use ColumnNumber, with
            ' second bytes &H3E and &HB4.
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
            ' SendLength is 4 + 3 × 10 + 1 = 35.
            SendLength = 35
        Else
            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            bHexBytes(3) = &H27
            bHexBytes(4) = &H28
            bHexBytes(7) = &H29
            bHexBytes(8) = &HD

            ' Unlike the other poll routines, the reply length here does not depend on pollNum, so
            ' it is computed once after the Select.
            Select Case pollNum
                Case 0
                    bHexBytes(2) = &H47
                Case 1
                    bHexBytes(2) = &H49
                Case 2
                    bHexBytes(2) = &H4A
                Case 3
                    bHexBytes(2) = &H4B
                Case 4
                    bHexBytes(2) = &H4D
                Case 5
                    bHexBytes(2) = &H4E
                Case 6
                    bHexBytes(2) = &H58
                Case 7
                    bHexBytes(2) = &H59
                ' A pollNum of 8 or above, or a negative one, reuses the &H4E command of case 5.
                Case Else
                    bHexBytes(2) = &H4E
            End Select

            ' Same formula as elsewhere: 8 channels give 25 + 9 × 4 = 61, or 65 for iMonModel 2 or
            ' 3.
            Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
            If iMonModel = 3 Then
                Serial.ReceivedBytesThreshold += 4
            End If
            If iMonModel = 2 Then
                Serial.ReceivedBytesThreshold += 4
            End If
            TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 8
        End If
    End Sub

    ''' <summary>
    ''' Builds the calibration-page request. In block form, the second ColumnNumber block's address
    ''' byte depends on Hardware_Capture_Mode.
    ''' </summary>
    Public Sub Calibration_Page_Poll()
        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H41
            bHexBytes(2) = &H0
            ' Four blocks follow. Byte 8 of the first block is 5 here, where the setpoints,
            ' statics and bypass pages put 1.
            bHexBytes(3) = &H4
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
            ' The initial &H32 equals the Case Else value, so any mode other than 1, 17, 33 or 49
            ' (including 0) reads from &H32.
            Dim Capmodebyte As Byte = &H32
            ' Modes step by 16 and the selected byte steps by 2: 1 gives &H34, 17 gives &H36, 33
            ' gives &H38 and 49 gives &H3A. Any other mode needs a new case here to reach a
            ' different byte.
            Select Case Hardware_Capture_Mode

                Case 1
                    Capmodebyte = &H34
                Case 17
                    Capmodebyte = &H36
                Case 33
                    Capmodebyte = &H38
                Case 49
                    Capmodebyte = &H3A
                Case Else
                    Capmodebyte = &H32
            End Select
            bHexBytes(24) = &H2
            bHexBytes(25) = &H60
            bHexBytes(26) = Capmodebyte
            bHexBytes(27) = ColumnNumber
            bHexBytes(28) = &H1
            bHexBytes(29) = &H1
            bHexBytes(30) = &H0
            bHexBytes(31) = &H0
            bHexBytes(32) = &H2
            bHexBytes(33) = &H0
            bHexBytes(34) = &H2
            ' The fourth block uses &H6B instead of &H60 and fixed bytes instead of ColumnNumber,
            ' so it does not follow the selected column.
            bHexBytes(35) = &H6B
            bHexBytes(36) = &HE
            bHexBytes(37) = &H1
            bHexBytes(38) = &H2
            bHexBytes(39) = &H1
            bHexBytes(40) = &H0
            bHexBytes(41) = &H0
            bHexBytes(42) = &H2
            bHexBytes(43) = &H0
            CalculateRecieveBytes()
            ' SendLength is 4 + 4 × 10 + 1 = 45.
            SendLength = 45
        Else

            ' Same legacy header layout as the other pages. Only index 2 and the expected length
            ' vary with pollNum.
            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            bHexBytes(3) = &H27
            bHexBytes(4) = &H28
            bHexBytes(7) = &H29
            bHexBytes(8) = &HD

            Select Case pollNum
                Case 0
                    bHexBytes(2) = &H4E
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case 1
                    bHexBytes(2) = &H54
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case 2
                    bHexBytes(2) = &H5B
                    ' Commands 2 and 3 expect a fixed 41 bytes regardless of channel count.
                    ' Command 2 adds 8 for iMonModel 2 or 3 (49), while command 3 adds 4 (45).
                    Serial.ReceivedBytesThreshold = 41
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 8
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 8
                    End If
                Case 3
                    bHexBytes(2) = &H5E
                    Serial.ReceivedBytesThreshold = 41
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case Else
                    bHexBytes(2) = &H4E
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
            End Select


            TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 8
        End If
    End Sub

    ''' <summary>
    ''' Writes bypass-alarm settings. There is no bRev2 check, so this frame is always built in
    ''' block form, with function byte &amp;H42 and the data appended after the block headers.
    ''' </summary>
    Public Sub Bypass_Alarms_send()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        ' Two blocks at ColumnNumber, addressing &H24 and &H5C. These are the same pair that
        ' Bypass_Alarms_Poll reads in its second and third blocks. Byte 8 is 2 in each block, and
        ' each block's data is two rows of Write_Map.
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
        ' The last header byte of each block is &HFF here, where the read blocks use 0.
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
        ' Write data starts right after the two 10-byte block headers, at index 24.
        bByteOffset = 24
        ' Rows 18 and 19 of Write_Map supply the data for the &H24 block, covering columns 0 to
        ' ColumnIndexer within each row. Rows 46 and 47 below supply the &H5C block, so the row
        ' order must match the block order.
        For iRowLoop = 18 To 19
            For iColumnLoop = 0 To ColumnIndexer
                WriteWord = Write_Map(iColumnLoop, iRowLoop)
                ' Each word is split big-endian: &H1234 gives high byte &H12, written first, then
                ' low byte &H34. Masking with &HFF00 before the shift keeps only bits 8 to 15.
                WriteLoByte = WriteWord And &HFF
                WriteHiByte = WriteWord And &HFF00
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = WriteHiByte
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset = bByteOffset + 2
            Next
        Next
        ' Data for the second block. bByteOffset carries on from the first loop, so the two
        ' regions sit back to back.
        For iRowLoop = 46 To 47
            For iColumnLoop = 0 To ColumnIndexer
                WriteWord = Write_Map(iColumnLoop, iRowLoop)
                WriteLoByte = WriteWord And &HFF
                WriteHiByte = WriteWord And &HFF00
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(bByteOffset) = WriteHiByte
                bHexBytes(bByteOffset + 1) = WriteLoByte
                bByteOffset = bByteOffset + 2
            Next
        Next
        ' bByteOffset equals the bytes filled. With ColumnIndexer 3 (four columns), each region is
        ' 2 rows × 4 × 2 = 16 bytes, so the offset ends at 24 + 32 = 56 and SendLength is 57.
        ' bHexBytes must hold at least 24 + 8 × (ColumnIndexer + 1) bytes.
        SendLength = bByteOffset + 1
        ' Clears bSend_Data as soon as the write frame is built.
        bSend_Data = False
        CalculateRecieveBytes()
    End Sub

    ''' <summary>
    ''' Reads back the bypass-alarm values: three blocks in block form, or one of six legacy
    ''' commands selected by pollNum.
    ''' </summary>
    Public Sub Bypass_Alarms_Poll()
        If bRev2 Then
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
            ' Blocks two and three address the same &H24 and &H5C regions at ColumnNumber that
            ' Bypass_Alarms_send writes, so a read after a write covers those values.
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
        Else

            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            bHexBytes(3) = &H27
            bHexBytes(4) = &H28
            bHexBytes(7) = &H29
            bHexBytes(8) = &HD

            Select Case pollNum
                Case 0
                    bHexBytes(2) = &H4E
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case 1
                    bHexBytes(2) = &H48
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case 2
                    bHexBytes(2) = &H4C
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                ' Commands &H5B and &H5E use the same fixed lengths here as in
                ' Calibration_Page_Poll: 41 bytes, plus 8 or plus 4 for iMonModel 2 or 3.
                Case 3
                    bHexBytes(2) = &H5B
                    Serial.ReceivedBytesThreshold = 41
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 8
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 8
                    End If
                Case 4
                    bHexBytes(2) = &H5E
                    Serial.ReceivedBytesThreshold = 41
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case 5
                    ' Command &H40 returns to the channel-based length, 45 bytes for four
                    ' channels, or 49 for iMonModel 2 or 3.
                    bHexBytes(2) = &H40
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case Else
                    bHexBytes(2) = &H4E
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
            End Select


            TCPBytesExpected = Serial.ReceivedBytesThreshold
                SendLength = 8
        End If
    End Sub
    ''' <summary>
    ''' Requests the whole map in one exchange, with a fixed frame in both forms: one block with no
    ''' column byte, or a 19-byte legacy frame whose reply length is a fixed 834 bytes.
    ''' </summary>
    Public Sub Fill_Map_Poll()

        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H41
            bHexBytes(2) = &H0
            ' One block follows, and none of its bytes depends on the selected column.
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
        Else
            ' Unlike the other legacy frames, this one carries a fixed parameter run at indexes 2
            ' to 13 and a closing group at indexes 14, 17 and 18.
            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            bHexBytes(2) = &H4F
            bHexBytes(3) = &H2A
            bHexBytes(4) = &H30
            bHexBytes(5) = &H31
            bHexBytes(6) = &H43
            bHexBytes(7) = &H30
            bHexBytes(8) = &H32 '2
            bHexBytes(9) = &H30
            bHexBytes(10) = &H38
            bHexBytes(11) = &H30
            bHexBytes(12) = &H30
            bHexBytes(13) = &H44
            ' Indexes 15 and 16 are not written here and keep their previous contents.
            bHexBytes(14) = &H28
            bHexBytes(17) = &H29
            bHexBytes(18) = &HD


            ' The reply length here does not scale with iNum_Channels or iMonModel, and
            ' TCPBytesExpected is set to the same 834 directly.
            Serial.ReceivedBytesThreshold = 834
            TCPBytesExpected = 834
            SendLength = 18
        End If
    End Sub
    ''' <summary>
    ''' Builds the trigger-configuration request: two fixed blocks in block form, or one of six
    ''' legacy commands.
    ''' </summary>
    Public Sub Config_Trigger_Poll()

        If bRev2 Then
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H41
            bHexBytes(2) = &H0
            bHexBytes(3) = &H2
            bHexBytes(4) = &H2
            bHexBytes(5) = &H60
            ' Neither block uses ColumnNumber, so the block-form request is the same for any
            ' selected column.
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
            ' SendLength is 4 + 2 × 10 + 1 = 25.
            SendLength = 25
        Else


            bHexBytes(0) = AscW(Chr(Slim_Address + 48))
            bHexBytes(1) = &H2B
            bHexBytes(3) = &H27
            bHexBytes(4) = &H28
            bHexBytes(7) = &H29
            bHexBytes(8) = &HD

            ' Only commands 0, 1 and 5, plus the default, use the channel formula. Commands 2 to 4
            ' use fixed lengths.
            Select Case pollNum
                Case 0
                    bHexBytes(2) = &H40
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case 1
                    bHexBytes(2) = &H43
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case 2
                    bHexBytes(2) = &H44
                    ' Command 2 sets the length outright rather than adding to a base: 41 for
                    ' iMonModel 2 or 3, otherwise 29, with no channel term.
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold = 41
                    ElseIf iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold = 41
                    Else
                        Serial.ReceivedBytesThreshold = 29
                    End If

                Case 3
                    ' Commands 3 and 4 expect 41 bytes, or 49 for iMonModel 2 or 3, regardless of
                    ' channel count.
                    bHexBytes(2) = &H5B
                    Serial.ReceivedBytesThreshold = 41
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 8
                    ElseIf iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 8

                    End If
                Case 4
                    bHexBytes(2) = &H5F
                    Serial.ReceivedBytesThreshold = 41
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 8
                    ElseIf iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 8
                    End If
                Case 5
                    bHexBytes(2) = &H4E
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                Case Else
                    bHexBytes(2) = &H4E
                    Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                    If iMonModel = 3 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
                    If iMonModel = 2 Then
                        Serial.ReceivedBytesThreshold += 4
                    End If
            End Select


            ' As in the other legacy branches, the TCP count mirrors the serial threshold chosen
            ' above, so a new case needs only to set the threshold.
            TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 8
        End If
    End Sub

End Class
