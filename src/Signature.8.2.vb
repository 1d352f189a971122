' Writes the current signature curves to a binary file in three passes: the file header, then one
' header per curve, then one data block per curve, all appended in that order. The value of
' iChannels_To_Draw sets four mode bytes and a curve count in the file header. The curve count
' also depends on bAutoSet(10) and iCaptureMode. The sum of the four mode bytes then selects the
' same layout branch in both later passes, so header k and data block k always describe the same
' curve. The routine fills class-level buffers (byFile_Header, byCurve_Single_Header,
' byCurve_Single_Data, byHold) and reads each two-byte value from Hi_Low_Byte_Return right after
' calling Hi_Lo_Byte. Each curve header stores the file offset of its data block, computed from
' the curve count.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Drawing.Drawing2D


Partial Public Class Signature
    Inherits System.Windows.Forms.Form

#Region "Reading/Writing Signature File"
    ''' <summary>
    ''' Produces the whole file in one call with nothing returned. The first write replaces any
    ''' existing file at sFileName, and every later write appends to it. The curve count stored in
    ''' byte 192 bounds every loop that follows. Each curve header's bytes 21-22 point at the data
    ''' block that the second pass writes for the same index. Callers must fill Sigs, CCMCurve,
    ''' HighEnvelope, LowEnvelope, BmarkEnvelope, PosCurve, Map and iSetpoints_Raw first, because
    ''' nothing here checks them before their rows are read.
    ''' </summary>
    Public Sub Save_HardHit_Signature_File(ByVal sFileName As String)
        ' ************************************************************************************
        ' Program Name: Save_HardHit_Signature_File
        '
        ' Purpose:  This function process the binary signature file
        '
        ' Called Files: N/A
        '
        ' Date: 06/20/08
        ' updated: 08/22/08
        ' updated for Slim 2: 10/12/09, referes to multiple processes (I, ii, iii)
        ' Updated for Talsaro 5.0 - NOV11
        ' ************************************************************************************
        Dim curves_saved As Integer
        Dim offset As Integer
        ' m later holds the sum of header bytes 188-191. Both the curve-header pass and the
        ' curve-data pass branch on it, so the two passes always follow the same layout.
        Dim m, channel_data_type As Integer

        ' No error is skipped: a failed Convert.ToByte or a failed write ends the routine and the
        ' exception reaches the caller, so a partial save is never reported as complete.
        On Error GoTo 0

        offset = 0
        channel_data_type = 0

        'File Header
        byHold = StrToByteArray("TT") : byFile_Header(0) = byHold(0) : byFile_Header(1) = byHold(1)
        ' Bytes 0-1 were just taken from the two-character tag on the line above. Bytes 2 and 3
        ' are fixed at 1 and 0, and the next line puts a four-byte tag into bytes 4-7. No line in
        ' this routine writes bytes 8-23, so they keep whatever byFile_Header held before the
        ' call.
        byFile_Header(2) = Convert.ToByte(1) : byFile_Header(3) = Convert.ToByte(0)
        byHold = StrToByteArray("SLIM") : byFile_Header(4) = byHold(0) : byFile_Header(5) = byHold(1) : byFile_Header(6) = byHold(2) : byFile_Header(7) = byHold(3)
        ' Only the characters of the literal are copied. The next fields start at 56, 76, 108 and
        ' 184, so the rest of each field's space keeps whatever byFile_Header already held. Each
        ' copy assumes StrToByteArray returns at least as many bytes as are indexed; a shorter
        ' result raises an error that reaches the caller.
        byHold = StrToByteArray("COMPANY NAME") : byFile_Header(24) = byHold(0) : byFile_Header(25) = byHold(1) : byFile_Header(26) = byHold(2) : byFile_Header(27) = byHold(3) : byFile_Header(28) = byHold(4) : byFile_Header(29) = byHold(5)
        ' The copy stops at byte 35, twelve bytes in all, one for each character of the literal.
        ' Bytes 36-55 are not written here.
        byFile_Header(30) = byHold(6) : byFile_Header(31) = byHold(7) : byFile_Header(32) = byHold(8) : byFile_Header(33) = byHold(9) : byFile_Header(34) = byHold(10) : byFile_Header(35) = byHold(11)
        ' Eight bytes go into 56-63, one per character of the literal, and bytes 64-75 are not
        ' written.
        byHold = StrToByteArray("DIE NAME") : byFile_Header(56) = byHold(0) : byFile_Header(57) = byHold(1) : byFile_Header(58) = byHold(2) : byFile_Header(59) = byHold(3) : byFile_Header(60) = byHold(4) : byFile_Header(61) = byHold(5) : byFile_Header(62) = byHold(6) : byFile_Header(63) = byHold(7)
        ' Eleven bytes in all land in 76-86 across this line and the next, and bytes 87-107 are
        ' not written.
        byHold = StrToByteArray("PART NUMBER") : byFile_Header(76) = byHold(0) : byFile_Header(77) = byHold(1) : byFile_Header(78) = byHold(2) : byFile_Header(79) = byHold(3) : byFile_Header(80) = byHold(4) : byFile_Header(81) = byHold(5)
        byFile_Header(82) = byHold(6) : byFile_Header(83) = byHold(7) : byFile_Header(84) = byHold(8) : byFile_Header(85) = byHold(9) : byFile_Header(86) = byHold(10)
        ' Sixteen bytes in all land in 108-123 across this line and the next two, and bytes
        ' 124-183 are not written.
        byHold = StrToByteArray("SIGNATURE REMARK") : byFile_Header(108) = byHold(0) : byFile_Header(109) = byHold(1) : byFile_Header(110) = byHold(2) : byFile_Header(111) = byHold(3) : byFile_Header(112) = byHold(4)
        byFile_Header(113) = byHold(5) : byFile_Header(114) = byHold(6) : byFile_Header(115) = byHold(7) : byFile_Header(116) = byHold(8) : byFile_Header(117) = byHold(9) : byFile_Header(118) = byHold(10) : byFile_Header(119) = byHold(11)
        byFile_Header(120) = byHold(12) : byFile_Header(121) = byHold(13) : byFile_Header(122) = byHold(14) : byFile_Header(123) = byHold(15)
        ' Four bytes fill 184-187, and the mode bytes begin directly after them at 188.
        byHold = StrToByteArray("DATE") : byFile_Header(184) = byHold(0) : byFile_Header(185) = byHold(1) : byFile_Header(186) = byHold(2) : byFile_Header(187) = byHold(3)
        ' Only the values 2, 4, 7 and 9 are handled. Any other value leaves bytes 188-192 exactly
        ' as they were from an earlier call, so the layout chosen below then depends on that old
        ' content.
        Select Case iChannels_To_Draw 'how many channels?
            Case 2 'single process
                ' Single-process mode writes 2, 1, 0, 0 into bytes 188-191, which sum to 3. Case 3
                ' below picks this sum up in both later passes.
                byFile_Header(188) = Convert.ToByte(2) : byFile_Header(189) = Convert.ToByte(1) : byFile_Header(190) = Convert.ToByte(0) : byFile_Header(191) = Convert.ToByte(0)
                ' The base of 6 covers the three signature curves (indices 0-2) and the three CCM
                ' curves (3-5) in the layout below. bAutoSet(10) adds three each of the H, L and B
                ' envelopes, and capture mode 5 adds three position curves. The possible counts
                ' are therefore 6, 9, 15 and 18.
                curves_saved = 6
                If bAutoSet(10) = True Then curves_saved += 9
                ' Where the position curves go depends on the other flag. With 9 curves (mode 5
                ' only) they take indices 6-8. With 18 curves (both flags) they take 15-17, after
                ' the three envelope groups.
                If iCaptureMode = 5 Then curves_saved += 3
                ' Byte 192 is the curve count that sets the length of every loop in both later
                ' passes. The largest count any branch can store is 60, in quad mode with both
                ' flags set, so Convert.ToByte never overflows here.
                byFile_Header(192) = Convert.ToByte(curves_saved)
            Case 4 'dual process
                ' Dual-process mode writes 4, 1, 0, 0, which sums to 5. Each curve kind gets five
                ' entries, so the counts are 10, 15, 25 or 30.
                byFile_Header(188) = Convert.ToByte(4) : byFile_Header(189) = Convert.ToByte(1) : byFile_Header(190) = Convert.ToByte(0) : byFile_Header(191) = Convert.ToByte(0)
                curves_saved = 10
                If bAutoSet(10) = True Then curves_saved += 15
                If iCaptureMode = 5 Then curves_saved += 5
                byFile_Header(192) = Convert.ToByte(curves_saved)
            Case 7 'triple process
                ' Triple-process mode writes 4, 1, 2, 1, which sums to 8. Each curve kind gets
                ' eight entries, so the counts are 16, 24, 40 or 48. In the header pass each group
                ' of eight splits into five process-1 curves followed by three process-2 curves.
                byFile_Header(188) = Convert.ToByte(4) : byFile_Header(189) = Convert.ToByte(1) : byFile_Header(190) = Convert.ToByte(2) : byFile_Header(191) = Convert.ToByte(1)
                curves_saved = 16
                If bAutoSet(10) = True Then curves_saved += 24
                If iCaptureMode = 5 Then curves_saved += 8
                byFile_Header(192) = Convert.ToByte(curves_saved)
            Case 9 'quad process
                ' Quad-process mode writes 4, 1, 4, 1, which sums to 10. Each curve kind gets ten
                ' entries, so the counts are 20, 30, 50 or 60. In the header pass each group of
                ' ten splits into five process-1 curves followed by five process-2 curves.
                byFile_Header(188) = Convert.ToByte(4) : byFile_Header(189) = Convert.ToByte(1) : byFile_Header(190) = Convert.ToByte(4) : byFile_Header(191) = Convert.ToByte(1)
                curves_saved = 20
                If bAutoSet(10) = True Then curves_saved += 30
                If iCaptureMode = 5 Then curves_saved += 10
                byFile_Header(192) = Convert.ToByte(curves_saved)
        End Select
        ' Byte 193 is always 0. The next statement writes byFile_Header with append set to False,
        ' which creates or truncates the file, so the header always starts at offset 0. The data
        ' offsets computed later assume 208 bytes before the first curve header and 32 bytes per
        ' curve header. They match real file positions only while byFile_Header and
        ' byCurve_Single_Header are written at those lengths.
        byFile_Header(193) = Convert.ToByte(0) 'fill in when we reintroduce Navigation

        'write the file header to the signature file
        My.Computer.FileSystem.WriteAllBytes(sFileName, byFile_Header, False)

        '**** Write out each curve header to the file ****
        ReDim byCurve_Header(byFile_Header(192), 31)  'one header for each curve
        ' This statement and the one above it are ReDim without Preserve, so both arrays are
        ' reallocated and zeroed, and their upper bounds are inclusive. With 18 curves, for
        ' example, byCurve_Header becomes 19 rows of 32 bytes and byCurve_Data becomes 19 x 285 x
        ' 2. The data passes below fill byCurve_Single_Header and byCurve_Single_Data instead of
        ' these arrays.
        ReDim byCurve_Data(byFile_Header(192), 284, 1)  'an array to hold the Amptiude and Phase raw data

        ' The four handled modes give four different sums: single 2+1+0+0 = 3, dual 4+1+0+0 = 5,
        ' triple 4+1+2+1 = 8 and quad 4+1+4+1 = 10. The sum alone is therefore enough to pick the
        ' layout.
        m = byFile_Header(188) + byFile_Header(189) + byFile_Header(190) + byFile_Header(191)
        ' Each branch appends headers in ascending curve index. The data pass appends blocks in
        ' the same order, and that shared order is what makes the 512-byte address steps land on
        ' the right block.
        Select Case m
            Case 3 'single process
                For i = 0 To byFile_Header(192) - 1
                    ' In the single and dual layouts byte 0 is always 1. The triple and quad
                    ' layouts instead set it inside each range to tell process 1 from process 2.
                    byCurve_Single_Header(0) = Convert.ToByte(1) 'CH1
                    ' Bytes 3-8 are identical for every curve in every mode. Hardware_DP_Int must
                    ' lie in 0-255, or Convert.ToByte raises an error that ends the save.
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)
                    byCurve_Single_Header(6) = Convert.ToByte(35)
                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)
                    ' In this layout, indices 0-2 are signatures, 3-5 CCM, 6-8 the H envelope or
                    ' the first position set, 9-11 L, 12-14 B and 15-17 the second position set.
                    ' Byte 1 is the channel number within the group, restarting at 0. Byte 2 is
                    ' the kind code: 0 signature, 1 CCM, 2 H envelope, 3 L envelope, 4 B envelope,
                    ' 8 position.
                    Select Case i
                        Case 0 To 2  'Signature 
                            byCurve_Single_Header(1) = Convert.ToByte(i)
                            byCurve_Single_Header(2) = 0
                            ' Hi_Lo_Byte puts its two bytes in Hi_Low_Byte_Return, element 0
                            ' first, and the next call overwrites them. Each pair must therefore
                            ' be copied out before the next call. Map and iSetpoints_Raw need a
                            ' row for every signature index used: up to 2 here, 4 in dual, 7 in
                            ' triple and 9 in quad.
                            Hi_Lo_Byte(Map(i, 21))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            ' The setpoint columns go out in the order 2, 1, 0, then 3, filling
                            ' bytes 11-12, 13-14, 15-16 and 17-18. Anything that reads the file
                            ' must take them in that same order.
                            Hi_Lo_Byte(iSetpoints_Raw(i, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            ' Bytes 19-20 are zero for every curve kind in every layout.
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' CCM curves carry no map or setpoint values, so bytes 9-20 are all zero.
                        ' The same holds for every envelope and position curve below.
                        Case 3 To 5  'CCM 
                            byCurve_Single_Header(1) = Convert.ToByte(i - 3)
                            byCurve_Single_Header(2) = Convert.ToByte(1)
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 6 To 8  'H Env 1 or Pos Env 1
                            ' A count of exactly 9 occurs only when capture mode 5 is on and
                            ' bAutoSet(10) is off. In that case indices 6-8 are the only extra
                            ' curves and hold position data. With a count of 15 or 18 the same
                            ' indices hold H envelopes, and with a count of 6 this range is never
                            ' reached.
                            If byFile_Header(192) = 9 Then
                                byCurve_Single_Header(1) = Convert.ToByte(i - 6) 'CHX
                                ' The first and second position sets share kind code 8. Only their
                                ' place in the file tells them apart.
                                byCurve_Single_Header(2) = Convert.ToByte(8) 'Pos Env 1
                                byCurve_Single_Header(9) = Convert.ToByte(0)
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(1) = Convert.ToByte(i - 6) 'CHX
                                byCurve_Single_Header(2) = Convert.ToByte(2) 'H Env 1
                                byCurve_Single_Header(9) = Convert.ToByte(0)
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If
                        ' The L, B and second-position ranges are reached only when the count is
                        ' 15 or 18, that is, when bAutoSet(10) is on. Indices 15-17 exist only
                        ' with the count of 18.
                        Case 9 To 11  'L Env 1 
                            byCurve_Single_Header(1) = Convert.ToByte(i - 9) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(3) 'L Env 1
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 12 To 14  'B Env 1 
                            byCurve_Single_Header(1) = Convert.ToByte(i - 12) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(4) 'B Env 1
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' The channel number for the second position set restarts at 0 (i - 15),
                        ' just as it does for the first set at indices 6-8.
                        Case 15 To 17  'Pos Env 2 
                            byCurve_Single_Header(1) = Convert.ToByte(i - 15) 'CHx
                            byCurve_Single_Header(2) = Convert.ToByte(8) 'Pos Env 2
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                    End Select
                    ' The first data block sits after 208 bytes plus 32 per curve header, and each
                    ' later block is 512 bytes further on. With 18 curves, curve 0 is at 208 +
                    ' 18*32 = 784, curve 1 at 1296 and curve 17 at 784 + 17*512 = 9488. The
                    ' multiplication is done in Integer because 32 is an Integer literal, so it
                    ' does not overflow the Byte count.
                    If i = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        ' iFirst_Data_Address is class state and not a local. After the loop it
                        ' holds the address of the last curve's block, not the first.
                        iFirst_Data_Address += 512
                    End If
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    ' The address fills bytes 21-22, and the header is then appended. Every
                    ' WriteAllBytes call opens and closes the file on its own, so one curve header
                    ' means one file open. Bytes above 22 are never set in any branch, so they
                    ' carry over from earlier contents of byCurve_Single_Header.
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))

                    '**** Write out curve header to the file ****
                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)
                Next
            Case 5 'dual process: Sig, CCM, H Env 1/Pos Env 1, L Env 1, B Env 1, Pos Env 2
                For i = 0 To byFile_Header(192) - 1
                    ' This follows the single-process path except that each group has five curves,
                    ' so the ranges shift by 5. Indices 0-4 are signatures, 5-9 CCM, 10-14 H or
                    ' position, 15-19 L, 20-24 B and 25-29 the second position set.
                    byCurve_Single_Header(0) = Convert.ToByte(1) 'CH1
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)
                    byCurve_Single_Header(6) = Convert.ToByte(35)
                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)
                    Select Case i
                        Case 0 To 4  'Signature, Setpoints/Alarms
                            byCurve_Single_Header(1) = Convert.ToByte(i)
                            byCurve_Single_Header(2) = 0
                            ' In this layout the signature headers read rows 0-4 of Map and
                            ' iSetpoints_Raw, indexed directly by i.
                            Hi_Lo_Byte(Map(i, 21))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 5 To 9  'CCM
                            byCurve_Single_Header(1) = Convert.ToByte(i - 5)
                            byCurve_Single_Header(2) = Convert.ToByte(1)
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 10 To 14  'H Env 1 or Pos Env 1
                            ' A count of 15 is the dual total with capture mode 5 on and
                            ' bAutoSet(10) off (10 + 5). Only in that case do indices 10-14 hold
                            ' position curves.
                            If byFile_Header(192) = 15 Then
                                byCurve_Single_Header(1) = Convert.ToByte(i - 10) 'CHX
                                byCurve_Single_Header(2) = Convert.ToByte(8) 'Pos Env 1
                                byCurve_Single_Header(9) = Convert.ToByte(0)
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(1) = Convert.ToByte(i - 10) 'CHX
                                byCurve_Single_Header(2) = Convert.ToByte(2) 'H Env 1
                                byCurve_Single_Header(9) = Convert.ToByte(0)
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If
                        ' The L, B and second-position ranges appear only at counts of 25 or 30.
                        ' Indices 25-29 exist only at 30.
                        Case 15 To 19  'L Env 1 
                            byCurve_Single_Header(1) = Convert.ToByte(i - 15) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(3) 'L Env 1
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 20 To 24  'B Env 1 
                            byCurve_Single_Header(1) = Convert.ToByte(i - 20) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(4) 'B Env 1
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 25 To 29  'Pos Env 2 
                            byCurve_Single_Header(1) = Convert.ToByte(i - 25) 'CHx
                            byCurve_Single_Header(2) = Convert.ToByte(8) 'Pos Env 2
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                    End Select
                    If i = 0 Then
                        ' With the largest dual layout of 30 curves, the first block is at 208 +
                        ' 960 = 1168 and the last at 1168 + 29*512 = 16016.
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address += 512
                    End If
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))

                    '**** Write out curve header to the file ****
                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)
                Next
            Case 8 'triple process
                For i = 0 To byFile_Header(192) - 1
                    ' Unlike the single and dual loops, this loop sets no byte 0 before the
                    ' Select. Every range from 0 to 47 assigns it, so no value carries over from
                    ' the previous curve.
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)
                    byCurve_Single_Header(6) = Convert.ToByte(35)
                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)
                    Select Case i
                        ' In the triple layout each kind takes eight indices: five for process 1
                        ' (byte 0 = 1), then three for process 2 (byte 0 = 2). Byte 1 restarts at
                        ' 0 for process 2.
                        Case 0 To 4  'Signature, Setpoints/Alarms
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Process 1
                            byCurve_Single_Header(1) = Convert.ToByte(i)
                            byCurve_Single_Header(2) = 0
                            Hi_Lo_Byte(Map(i, 21))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' Process-2 signatures use rows 5-7 of Map and iSetpoints_Raw, indexed
                        ' directly by i, while their channel byte holds 0-2. Index 6, for example,
                        ' stores channel 1 but reads Map(6, 21).
                        Case 5 To 7  'Signature, Setpoints/Alarms
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Process 2
                            byCurve_Single_Header(1) = Convert.ToByte(i - 5) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(0)
                            Hi_Lo_Byte(Map(i, 21))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' CCM curves take indices 8-12 for process 1 (channels 0-4) and 13-15 for
                        ' process 2 (channels 0-2). Bytes 9-20 stay zero, as for every
                        ' non-signature curve.
                        Case 8 To 12  'CCM 
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Process 1
                            byCurve_Single_Header(1) = Convert.ToByte(i - 8) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(1) 'C C M
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 13 To 15  'CCM 
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Process 2
                            byCurve_Single_Header(1) = Convert.ToByte(i - 13) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(1) 'CCM
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 16 To 20  'H Env 1 or Pos Env 1
                            ' A count of 24 is 16 + 8, which means capture mode 5 on and
                            ' bAutoSet(10) off. Only then do indices 16-23 hold position curves
                            ' instead of H envelopes. The same test repeats for the process-2 part
                            ' at 21-23.
                            If byFile_Header(192) = 24 Then
                                byCurve_Single_Header(0) = Convert.ToByte(1) 'Process 1
                                byCurve_Single_Header(1) = Convert.ToByte(i - 16) 'CHX
                                byCurve_Single_Header(2) = Convert.ToByte(8) 'Pos Env 1
                                byCurve_Single_Header(9) = Convert.ToByte(0)
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(0) = Convert.ToByte(1) 'Process 1
                                byCurve_Single_Header(1) = Convert.ToByte(i - 16) 'CHX
                                byCurve_Single_Header(2) = Convert.ToByte(2) 'H Env 1
                                byCurve_Single_Header(9) = Convert.ToByte(0)
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If
                        Case 21 To 23  'H Env 1 or Pos Env 1
                            ' The test must match the one for 16-20. Otherwise the process-1 and
                            ' process-2 parts of one group would get different kind codes.
                            If byFile_Header(192) = 24 Then
                                byCurve_Single_Header(0) = Convert.ToByte(2) 'Process 2
                                byCurve_Single_Header(1) = Convert.ToByte(i - 21) 'CHX
                                byCurve_Single_Header(2) = Convert.ToByte(8) 'Pos Env 1
                                byCurve_Single_Header(9) = Convert.ToByte(0)
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(0) = Convert.ToByte(2) 'Process 2
                                byCurve_Single_Header(1) = Convert.ToByte(i - 21) 'CHX
                                byCurve_Single_Header(2) = Convert.ToByte(2) 'H Env 1
                                byCurve_Single_Header(9) = Convert.ToByte(0)
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If
                        ' Indices 24-47 are reached only at counts of 40 or 48, that is, with
                        ' bAutoSet(10) on. The second position set at 40-47 exists only at 48.
                        Case 24 To 28  'L Env 1 
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Process 1
                            byCurve_Single_Header(1) = Convert.ToByte(i - 24) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(3) 'L Env 1
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 29 To 31  'L Env 1 
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Process 2
                            byCurve_Single_Header(1) = Convert.ToByte(i - 29) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(3) 'L Env 1
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 32 To 36  'B Env 1 
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Process 1
                            byCurve_Single_Header(1) = Convert.ToByte(i - 32) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(4) 'B Env 1
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 37 To 39  'B Env 1 
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Process 2
                            byCurve_Single_Header(1) = Convert.ToByte(i - 37) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(4) 'B Env 1
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 40 To 44  'Pos Env 2 
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Process 1
                            byCurve_Single_Header(1) = Convert.ToByte(i - 40) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(8) 'Pos Env 2
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 45 To 47  'Pos Env 2 
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Process 2
                            byCurve_Single_Header(1) = Convert.ToByte(i - 45) 'CHx
                            byCurve_Single_Header(2) = Convert.ToByte(8) 'Pos Env 2
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                    End Select
                    If i = 0 Then
                        ' For the 48-curve triple layout, the first block is at 208 + 1536 = 1744
                        ' and the last at 1744 + 47*512 = 25808.
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address += 512
                    End If
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))

                    '**** Write out curve header to the file ****
                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)
                Next
            Case 10 'quad process
                For i = 0 To byFile_Header(192) - 1
                    ' The quad layout follows the same scheme as triple, with ten indices per kind
                    ' split five and five. Byte 0 again comes from each range and not from a line
                    ' before the Select.
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)
                    byCurve_Single_Header(6) = Convert.ToByte(35)
                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)
                    Select Case i
                        Case 0 To 4  'Signature, Setpoints/Alarms
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Process 1
                            byCurve_Single_Header(1) = Convert.ToByte(i)
                            byCurve_Single_Header(2) = 0
                            Hi_Lo_Byte(Map(i, 21))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' Process-2 signatures read rows 5-9 of Map and iSetpoints_Raw, indexed by
                        ' i, and store channels 0-4 in byte 1.
                        Case 5 To 9  'Signature, Setpoints/Alarms
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Process 2
                            byCurve_Single_Header(1) = Convert.ToByte(i - 5) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(0)
                            Hi_Lo_Byte(Map(i, 21))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(i, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' The CCM curves are indices 10-14 for process 1 and 15-19 for process 2,
                        ' with channels 0-4 in each.
                        Case 10 To 14  'CCM 
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Process 1
                            byCurve_Single_Header(1) = Convert.ToByte(i - 10) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(1) 'C C M
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 15 To 19  'CCM 
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Process 2
                            byCurve_Single_Header(1) = Convert.ToByte(i - 15) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(1) 'CCM
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 20 To 24  'H Env 1 or Pos Env 1
                            ' A count of 30 is 20 + 10, meaning capture mode 5 on and bAutoSet(10)
                            ' off. Only then are indices 20-29 position curves, and both process
                            ' parts use this same test.
                            If byFile_Header(192) = 30 Then
                                byCurve_Single_Header(0) = Convert.ToByte(1) 'Process 1
                                byCurve_Single_Header(1) = Convert.ToByte(i - 20) 'CHX
                                byCurve_Single_Header(2) = Convert.ToByte(8) 'Pos Env 1
                                byCurve_Single_Header(9) = Convert.ToByte(0)
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(0) = Convert.ToByte(1) 'Process 1
                                byCurve_Single_Header(1) = Convert.ToByte(i - 20) 'CHX
                                byCurve_Single_Header(2) = Convert.ToByte(2) 'H Env 1
                                byCurve_Single_Header(9) = Convert.ToByte(0)
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If
                        Case 25 To 29  'H Env 1 or Pos Env 1
                            If byFile_Header(192) = 30 Then
                                byCurve_Single_Header(0) = Convert.ToByte(2) 'Process 2
                                byCurve_Single_Header(1) = Convert.ToByte(i - 25) 'CHX
                                byCurve_Single_Header(2) = Convert.ToByte(8) 'Pos Env 1
                                byCurve_Single_Header(9) = Convert.ToByte(0)
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(0) = Convert.ToByte(2) 'Process 2
                                byCurve_Single_Header(1) = Convert.ToByte(i - 25) 'CHX
                                byCurve_Single_Header(2) = Convert.ToByte(2) 'H Env 1
                                byCurve_Single_Header(9) = Convert.ToByte(0)
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If
                        ' Indices 30-59 exist only at counts of 50 or 60, that is, with
                        ' bAutoSet(10) on. The second position set at 50-59 exists only at 60.
                        Case 30 To 34  'L Env 1 
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Process 1
                            byCurve_Single_Header(1) = Convert.ToByte(i - 30) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(3) 'L Env 1
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 35 To 39  'L Env 1 
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Process 2
                            byCurve_Single_Header(1) = Convert.ToByte(i - 35) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(3) 'L Env 1
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 40 To 44  'B Env 1 
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Process 1
                            byCurve_Single_Header(1) = Convert.ToByte(i - 40) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(4) 'B Env 1
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 45 To 49  'B Env 1 
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Process 2
                            byCurve_Single_Header(1) = Convert.ToByte(i - 45) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(4) 'B Env 1
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 50 To 54  'Pos Env 2 
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Process 1
                            byCurve_Single_Header(1) = Convert.ToByte(i - 50) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(8) 'Pos Env 2
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 55 To 59  'Pos Env 2 
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Process 2
                            byCurve_Single_Header(1) = Convert.ToByte(i - 55) 'CHX
                            byCurve_Single_Header(2) = Convert.ToByte(8) 'Pos Env 2
                            byCurve_Single_Header(9) = Convert.ToByte(0)
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                    End Select
                    If i = 0 Then
                        ' For the largest layout of 60 curves, the first block is at 208 + 60*32 =
                        ' 2128. The last is at 2128 + 59*512 = 32336, the highest address this
                        ' routine can write.
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address += 512
                    End If
                    ' Just as in the other layouts, the address pair is the last thing set before
                    ' the header is appended.
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))

                    '**** Write out curve header to the file ****
                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)
                Next
            ' This branch runs only when the sum is not 3, 5, 8 or 10, which needs leftover mode
            ' bytes from an unhandled iChannels_To_Draw. By then the file header is already on
            ' disk. No curve headers follow, the data pass below also matches no case, and the
            ' routine returns normally after the message.
            Case Else
                MessageBox.Show("Error Saving Signature.  Please Try Resaving.", "Saving Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select

        '***************************************************************************************
        '*******************                  Curve Data  ******************************
        '***************************************************************************************

        Select Case m

            ' The index ranges repeat those of the header pass for the same sum, so data block i
            ' sits at the address stored in header i. Changing a range in one pass without the
            ' other would pair headers with the wrong data.
            Case 3
                'Single Process with 2 CHs
                For i = 0 To byFile_Header(192) - 1
                    Select Case i
                        Case 0 To 2 'Write Signatures
                            ' The loop runs 250 times for j = 0, 2, ..., 498. Point 35 + j/2 runs
                            ' from 35 (j = 0) to 284 (j = 498), so points 0-34 of each curve are
                            ' not saved. The division is floating, but j is even, so the index is
                            ' exact. Each point fills bytes j and j+1, covering 0-499.
                            For j = 0 To 498 Step 2
                                ' Signatures come from Sigs rows 0-2, and the source arrays need
                                ' columns up to 284. The header addresses step 512, so the file
                                ' layout matches them only if byCurve_Single_Data is 512 bytes
                                ' long. Bytes 500 onward are never set by this loop.
                                Hi_Lo_Byte(Sigs(i, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 3 To 5 'CCM Data
                            For j = 0 To 498 Step 2
                                ' The CCM curves at indices 3-5 read CCMCurve rows 0-2.
                                Hi_Lo_Byte(CCMCurve(i - 3, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 6 To 8 'H Env 1 or Pos Env 1
                            ' This test must stay identical to the one in the header pass.
                            ' Otherwise the header would carry kind code 8 over H-envelope data,
                            ' or code 2 over position data.
                            If byFile_Header(192) = 9 Then
                                For j = 0 To 498 Step 2
                                    ' The first position set reads PosCurve rows 0-2. The second
                                    ' position set at indices 15-17 reads the same rows. Only one
                                    ' of the two ever exists in a given file: at 9 curves the
                                    ' first, at 18 the second.
                                    Hi_Lo_Byte(PosCurve(i - 6, (35 + (j / 2))))
                                    byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                                'Write out curve data
                                My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                            Else
                                For j = 0 To 498 Step 2
                                    ' Rows 0-2 of HighEnvelope supply the H envelopes, which are
                                    ' present at 15 or 18 curves.
                                    Hi_Lo_Byte(HighEnvelope(i - 6, (35 + (j / 2))))
                                    byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                                'Write out curve data
                                My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                            End If
                        Case 9 To 11 'L Env 1 
                            For j = 0 To 498 Step 2
                                ' Rows 0-2 of LowEnvelope supply the L envelopes, written only
                                ' when bAutoSet(10) gave a count of 15 or 18.
                                Hi_Lo_Byte(LowEnvelope(i - 9, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 12 To 14 'B Env 1 
                            For j = 0 To 498 Step 2
                                ' Rows 0-2 of BmarkEnvelope supply the B envelopes, under the same
                                ' condition as the L envelopes.
                                Hi_Lo_Byte(BmarkEnvelope(i - 12, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 15 To 17 'Pos Env 2 
                            For j = 0 To 498 Step 2
                                ' Only the 18-curve layout reaches this range. Its blocks start at
                                ' 784 + 15*512 = 8464.
                                Hi_Lo_Byte(PosCurve(i - 15, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                    End Select
                Next
            ' The dual data pass uses groups of five that line up one-to-one with the header
            ' ranges. Each source array is read at rows 0-4.
            Case 5 'dual process
                For i = 0 To byFile_Header(192) - 1
                    Select Case i
                        Case 0 To 4 'Write Signatures
                            For j = 0 To 498 Step 2
                                Hi_Lo_Byte(Sigs(i, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 5 To 9 'CCM spectral values
                            For j = 0 To 498 Step 2
                                Hi_Lo_Byte(CCMCurve(i - 5, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 10 To 14 'H Env 1 or Pos Env 1
                            ' A count of 15 matches the header pass, where indices 10-14 carry
                            ' kind code 8.
                            If byFile_Header(192) = 15 Then 'Pos Env 1
                                For j = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(i - 10, (35 + (j / 2))))
                                    byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                                'Write out curve data
                                My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                            Else
                                For j = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(i - 10, (35 + (j / 2))))
                                    byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                                'Write out curve data
                                My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                            End If
                        Case 15 To 19 'L Env 1 
                            For j = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(i - 15, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 20 To 24 'B Env 1 
                            For j = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(i - 20, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        ' Reached only at 30 curves. The second position set again reads PosCurve
                        ' rows 0-4, the same rows the first set uses at 15 curves.
                        Case 25 To 29 'Pos Env 2 
                            For j = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(i - 25, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                    End Select
                Next i
            ' Here the data groups are eight wide while the header pass splits each group into
            ' five and three. Rows 0-4 of each source therefore go with the process-1 headers and
            ' rows 5-7 with the process-2 headers. Header 13, for example, is process-2 CCM
            ' channel 0, and its block holds CCMCurve row 5.
            Case 8 'triple process
                For i = 0 To byFile_Header(192) - 1
                    Select Case i
                        ' Sigs rows 0-7 line up with the signature headers. Process-2 headers 5-7
                        ' read Map rows 5-7, and their data comes from Sigs rows 5-7.
                        Case 0 To 7 'Write Signatures
                            For j = 0 To 498 Step 2
                                Hi_Lo_Byte(Sigs(i, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 8 To 15 'CCM spectral values
                            For j = 0 To 498 Step 2
                                Hi_Lo_Byte(CCMCurve(i - 8, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 16 To 23 'H Env 1 or Pos Env 1
                            ' A count of 24 matches the header test, so indices 16-23 carry
                            ' position data from PosCurve rows 0-7.
                            If byFile_Header(192) = 24 Then 'Pos Env 1
                                For j = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(i - 16, (35 + (j / 2))))
                                    byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                                'Write out curve data
                                My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                            Else
                                For j = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(i - 16, (35 + (j / 2))))
                                    byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                                'Write out curve data
                                My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                            End If
                        ' The L envelopes (rows 0-7) appear only at 40 or 48 curves, and the B
                        ' envelopes follow in the next range.
                        Case 24 To 31 'L Env 1 
                            For j = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(i - 24, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 32 To 39 'B Env 1 
                            For j = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(i - 32, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        ' Reached only at 48 curves. These blocks read PosCurve rows 0-7, the same
                        ' rows the first position set uses in the 24-curve layout.
                        Case 40 To 47 'Pos Env 2 
                            For j = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(i - 40, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                    End Select
                Next i
            ' The quad data groups are ten wide, pairing rows 0-4 with the process-1 headers and
            ' rows 5-9 with the process-2 headers. Header 15, for example, is process-2 CCM
            ' channel 0, and its block holds CCMCurve row 5.
            Case 10 'quad process
                For i = 0 To byFile_Header(192) - 1
                    Select Case i
                        Case 0 To 9 'Write out Signatures
                            For j = 0 To 498 Step 2
                                Hi_Lo_Byte(Sigs(i, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 10 To 19 'Write out CCM Curves
                            For j = 0 To 498 Step 2
                                Hi_Lo_Byte(CCMCurve(i - 10, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 20 To 29
                            ' A count of 30 matches the header test for indices 20-29, so they
                            ' carry PosCurve rows 0-9. Otherwise they carry HighEnvelope rows 0-9.
                            If byFile_Header(192) = 30 Then 'Pos Env 1
                                For j = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(i - 20, (35 + (j / 2))))
                                    byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                                'Write out curve data
                                My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                            Else
                                For j = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(i - 20, (35 + (j / 2))))
                                    byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                                'Write out curve data
                                My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                            End If
                        ' The L envelopes (rows 0-9) exist only at 50 or 60 curves.
                        Case 30 To 39
                            For j = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(i - 30, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        ' The B envelopes read BmarkEnvelope rows 0-9 under the same condition.
                        Case 40 To 49 'B Env 1 
                            For j = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(i - 40, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        ' Reached only at 60 curves. The last of these blocks starts at 32336, the
                        ' address stored in header 59. The routine writes nothing after it, and no
                        ' file handle stays open, because each WriteAllBytes call opens and closes
                        ' the file itself.
                        Case 50 To 59
                            For j = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(i - 50, (35 + (j / 2))))
                                byCurve_Single_Data(j) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(j + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            'Write out curve data
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                    End Select
                Next i
        End Select

    End Sub

#End Region

End Class
