' Writes a signature file from the form's captured curves. A fixed header block is built in the
' shared byFile_Header array and written first, which creates or replaces the file. One header and
' one 250-sample block per curve are then appended. The curve count comes from iChannels_To_Draw,
' bAutoSet(10) and iCaptureMode, and is kept in header byte 192, which every later loop reads
' back. The sum of header bytes 188 to 191 picks one of four curve layouts, used once for headers
' and once for data, so both passes must put each curve at the same index.
Option Explicit On

Partial Public Class Signature
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads form state: Sigs, CCMCurve, PosCurve, HighEnvelope, LowEnvelope, BmarkEnvelope,
    ''' map_Capacity, iSetpoints_Raw, bRev2, map_TriggerMode and nTmSigInverval. It leaves
    ''' byFile_Header, byCurve_Single_Header, byCurve_Single_Data, byCurve_Header, byCurve_Data and
    ''' iFirst_Data_Address holding the values of this save. None of these shared arrays is cleared
    ''' first, so any byte this method does not assign keeps what an earlier save or other code put
    ''' there.
    ''' </summary>
    Public Sub Save_HardHit_Signature_File(ByVal sFileName As String)
        ' Any run-time error below moves on to the next statement instead of ending the method,
        ' for example an array index out of range, except a failed create or write of the file:
        ' that ends the save at Save_Failed below, which removes the part written and names the
        ' file in the monitoring window and the log. No error reaches the caller.
        On Error GoTo Save_Failed
        ' Holds the sum of header bytes 188 to 191. The four channel cases give 3, 5, 8 or 10, and
        ' both layout selects below branch on this sum rather than on iChannels_To_Draw.
        Dim Setpoint_Size As Integer
        ' Built up per channel case and copied into byte 192. If iChannels_To_Draw matches no case
        ' it stays 0 and is never stored, so byte 192 keeps its earlier value.
        Dim NumChannels As Integer = 0
        Setpoint_Size = 0


        ' Header bytes 0 to 7 are the two-byte mark, a file type of 3, a revision of 0 and the
        ' four-byte mark. byHold is a shared scratch array, overwritten by each StrToByteArray
        ' call before its bytes are copied.
        byHold = Global_Functions.StrToByteArray("TT")
        byFile_Header(0) = byHold(0) 'DBYTE Session Signature Mark
        byFile_Header(1) = byHold(1) 'DBYTE Session Signature Mark
        byFile_Header(2) = 3         'DBYTE File_Type
        byFile_Header(3) = 0         'DBYTE Rev
        byHold = Global_Functions.StrToByteArray("SLIM")
        byFile_Header(4) = byHold(0)  'DBYTE MARK
        byFile_Header(5) = byHold(1)  'DBYTE MARK
        byFile_Header(6) = byHold(2)  'DBYTE MARK
        byFile_Header(7) = byHold(3)  'DBYTE MARK

        'Company Name at 24 length 12
        byHold = Global_Functions.StrToByteArray("COMPANY NAME")
        ' Each text field is copied byte by byte to fixed offsets, so the number of assignments
        ' sets its length on disk, not the text. The gaps between fields (8 to 23, 36 to 55, 64 to
        ' 75, 87 to 107 and 124 to 183) are not written here.
        byFile_Header(24) = byHold(0)
        byFile_Header(25) = byHold(1)
        byFile_Header(26) = byHold(2)
        byFile_Header(27) = byHold(3)
        byFile_Header(28) = byHold(4)
        byFile_Header(29) = byHold(5)
        byFile_Header(30) = byHold(6)
        byFile_Header(31) = byHold(7)
        byFile_Header(32) = byHold(8)
        byFile_Header(33) = byHold(9)
        byFile_Header(34) = byHold(10)
        byFile_Header(35) = byHold(11)

        'Die Name at 56 length 8
        byHold = Global_Functions.StrToByteArray("DIE NAME")
        byFile_Header(56) = byHold(0)
        byFile_Header(57) = byHold(1)
        byFile_Header(58) = byHold(2)
        byFile_Header(59) = byHold(3)
        byFile_Header(60) = byHold(4)
        byFile_Header(61) = byHold(5)
        byFile_Header(62) = byHold(6)
        byFile_Header(63) = byHold(7)

        'Part # at 76 length 11
        byHold = Global_Functions.StrToByteArray("PART NUMBER")
        byFile_Header(76) = byHold(0)
        byFile_Header(77) = byHold(1)
        byFile_Header(78) = byHold(2)
        byFile_Header(79) = byHold(3)
        byFile_Header(80) = byHold(4)
        byFile_Header(81) = byHold(5)
        byFile_Header(82) = byHold(6)
        byFile_Header(83) = byHold(7)
        byFile_Header(84) = byHold(8)
        byFile_Header(85) = byHold(9)
        byFile_Header(86) = byHold(10)

        'Signature Remark at 108 length 16
        byHold = Global_Functions.StrToByteArray("SIGNATURE REMARK")
        byFile_Header(108) = byHold(0)
        byFile_Header(109) = byHold(1)
        byFile_Header(110) = byHold(2)
        byFile_Header(111) = byHold(3)
        byFile_Header(112) = byHold(4)
        byFile_Header(113) = byHold(5)
        byFile_Header(114) = byHold(6)
        byFile_Header(115) = byHold(7)
        byFile_Header(116) = byHold(8)
        byFile_Header(117) = byHold(9)
        byFile_Header(118) = byHold(10)
        byFile_Header(119) = byHold(11)
        byFile_Header(120) = byHold(12)
        byFile_Header(121) = byHold(13)
        byFile_Header(122) = byHold(14)
        byFile_Header(123) = byHold(15)


        'Date at 184 to 187
        byHold = Global_Functions.StrToByteArray("DATE")
        ' Bytes 184 to 187 receive the four bytes of this literal text. No clock value is read
        ' anywhere in this method.
        byFile_Header(184) = byHold(0)
        byFile_Header(185) = byHold(1)
        byFile_Header(186) = byHold(2)
        byFile_Header(187) = byHold(3)

        ' Bytes 188 to 191 are four small counts whose sum becomes Setpoint_Size: 2 gives 2+1+0+0
        ' = 3, 4 gives 4+1+0+0 = 5, 7 gives 4+1+2+1 = 8 and 9 gives 4+1+4+1 = 10. Any other value
        ' writes none of bytes 188 to 192. The layout chosen below then follows whatever those
        ' bytes already held.
        Select Case iChannels_To_Draw
            Case 2 '2 Channel
                byFile_Header(188) = 2
                byFile_Header(189) = 1
                byFile_Header(190) = 0
                byFile_Header(191) = 0

                ' Three-curve groups: 6 base curves, 9 more when bAutoSet(10) is set and 3 more
                ' when iCaptureMode is 5, giving 6, 9, 15 or 18. The exact totals matter later. A
                ' count of 9 (capture mode 5 without auto set) makes curves 6 to 8 positive
                ' current curves, while 15 or 18 make them high envelopes followed by low and
                ' benchmark envelopes.
                NumChannels = 6
                If bAutoSet(10) Then NumChannels += 9
                If iCaptureMode = 5 Then NumChannels += 3

                ' Byte 192 is the bound every later loop reads back instead of NumChannels. The
                ' largest count any case here produces is 60, well inside the 0 to 255 a Byte
                ' element can hold.
                byFile_Header(192) = NumChannels 'Number of Channels to Write

            Case 4 '4 Channel
                byFile_Header(188) = 4
                byFile_Header(189) = 1
                byFile_Header(190) = 0
                byFile_Header(191) = 0

                ' Same rule with five-curve groups: 10 base, 15 more for auto set and 5 more for
                ' capture mode 5, giving 10, 15, 25 or 30. Only a count of 15 puts positive
                ' current curves at indices 10 to 14.
                NumChannels = 10
                If bAutoSet(10) Then NumChannels += 15
                If iCaptureMode = 5 Then NumChannels += 5


                byFile_Header(192) = NumChannels 'Number of Channels to Write

            Case 7 '8 Channel
                byFile_Header(188) = 4
                byFile_Header(189) = 1
                byFile_Header(190) = 2
                byFile_Header(191) = 1

                ' Eight-curve groups give 16, 24 (capture mode 5 only), 40 (auto set only) or 48.
                ' Byte 190 is 2 here, so the sum is 4+1+2+1 = 8 and the eight-curve layout is
                ' chosen below.
                NumChannels = 16
                If bAutoSet(10) Then NumChannels += 24
                If iCaptureMode = 5 Then NumChannels += 8

                byFile_Header(192) = NumChannels 'Number of Channels to Write


            Case 9 '10 Channel
                byFile_Header(188) = 4
                byFile_Header(189) = 1
                byFile_Header(190) = 4
                byFile_Header(191) = 1

                ' Ten-curve groups give 20, 30, 50 or 60. Byte 190 is 4 here, so the sum is 10. At
                ' 60 curves the header and data addresses reach their largest values in this
                ' method.
                NumChannels = 20
                If bAutoSet(10) Then NumChannels += 30
                If iCaptureMode = 5 Then NumChannels += 10

                byFile_Header(192) = NumChannels 'Number of Channels to Write

        End Select



        ' A trigger mode of 1 or less marks the file as short diagnostic signatures and stores
        ' nTmSigInverval in byte 194, which must be 0 to 255 because the array holds bytes. Any
        ' other mode marks full signatures with byte 194 set to 1. Byte 193 also decides below
        ' whether signature and CCM samples start at index 0 or at 35.
        If map_TriggerMode <= 1 Then
            byFile_Header(193) = 2 'Signature Type 0-All Signatures 2-Diagnostic Short
            byFile_Header(194) = nTmSigInverval
            byFile_Header(195) = 0
        Else
            byFile_Header(193) = 0 'Signature Type 0-All Signatures 2-Diagnostic Short
            byFile_Header(194) = 1
            byFile_Header(195) = 0
        End If

        ' Append is False here, so the file is created, or an existing file of that name is
        ' replaced. Every later write appends, so this call must stay first, or the curves would
        ' be added to whatever the old file held. If it fails, Save_Failed runs and nothing more
        ' is written.
        My.Computer.FileSystem.WriteAllBytes(sFileName, byFile_Header, False)


        ' ReDim without Preserve discards the earlier contents. VB upper bounds are inclusive, so
        ' with 15 curves the first dimension runs 0 to 15. The second bound of byCurve_Data, 284,
        ' equals the highest sample index the data pass reads, 35 + 249.
        ReDim byCurve_Header(byFile_Header(192), 31)
        ReDim byCurve_Data(byFile_Header(192), 284, 1)

        ' For example, iChannels_To_Draw = 7 stored 4, 1, 2 and 1, so the sum is 8 and the
        ' eight-curve branch runs. This select and the data select below must list the same cases,
        ' or headers would be written without matching data blocks.
        Setpoint_Size = byFile_Header(188) + byFile_Header(189) + byFile_Header(190) + byFile_Header(191)

        Select Case Setpoint_Size
            ' Layout for 15 curves: 0-2 signatures (code 0), 3-5 CCM (code 1), 6-8 high envelope
            ' (code 2), 9-11 low envelope (code 3) and 12-14 benchmark (code 4). Eighteen curves
            ' add 15-17 with code 8, and nine curves put code 8 at 6-8 instead of code 2. Byte 1
            ' is the index within a group and byte 2 is the group code.
            Case 3
                For c = 0 To byFile_Header(192) - 1
                    ' Bytes set alike for every curve in this layout: byte 0 is 1, and byte 3 is
                    ' 250, the number of two-byte samples each data block below holds. Bytes 4, 5,
                    ' 7 and 8 are also the same for every curve of one save.
                    byCurve_Single_Header(0) = 1
                    byCurve_Single_Header(3) = 250
                    byCurve_Single_Header(4) = 0
                    byCurve_Single_Header(5) = 2

                    ' Byte 6 is the starting sample index: 35 for full signatures and 0 for short
                    ' ones. The data pass reads it back for signature and CCM curves after this
                    ' loop has ended. That works because the value is identical for every curve of
                    ' one save.
                    If byFile_Header(193) = 0 Then ' 0 = FULL signatures

                        byCurve_Single_Header(6) = 35
                    Else

                        byCurve_Single_Header(6) = 0
                    End If

                    byCurve_Single_Header(7) = 0
                    byCurve_Single_Header(8) = Hardware_DP_Int
                    Select Case c
                        Case 0, 1, 2 'Signatures

                            byCurve_Single_Header(1) = c
                            byCurve_Single_Header(2) = 0

                            ' Capacity and four raw setpoints are stored as two-byte values. Each
                            ' pair is read from Hi_Low_Byte_Return right after its Hi_Lo_Byte
                            ' call, because the next call overwrites it. The setpoint columns go
                            ' out in the order 2, 1, 0, 3, not ascending, and whatever reads bytes
                            ' 11 to 18 relies on that order.
                            Hi_Lo_Byte(map_Capacity(c))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0


                        Case 3, 4, 5 'Long Term CCM
                            byCurve_Single_Header(1) = c - 3
                            byCurve_Single_Header(2) = 1

                            ' Zeros are written explicitly rather than skipped, because
                            ' byCurve_Single_Header is reused for every curve. Without them, the
                            ' buffer would still hold the previous signature's capacity and
                            ' setpoints.
                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        Case 6, 7, 8 'Positive Current Curve
                            ' A count of exactly 9 means capture mode 5 without auto set, so these
                            ' three curves get code 8. With 15 or 18 curves they get code 2. The
                            ' data pass makes the same test to choose PosCurve or HighEnvelope,
                            ' and the two tests must stay in step.
                            If byFile_Header(192) = 9 Then
                                byCurve_Single_Header(1) = c - 6
                                byCurve_Single_Header(2) = 8

                                byCurve_Single_Header(9) = 0
                                byCurve_Single_Header(10) = 0

                                byCurve_Single_Header(11) = 0
                                byCurve_Single_Header(12) = 0

                                byCurve_Single_Header(13) = 0
                                byCurve_Single_Header(14) = 0

                                byCurve_Single_Header(15) = 0
                                byCurve_Single_Header(16) = 0

                                byCurve_Single_Header(17) = 0
                                byCurve_Single_Header(18) = 0

                                byCurve_Single_Header(19) = 0
                                byCurve_Single_Header(20) = 0
                            Else
                                byCurve_Single_Header(1) = c - 6
                                byCurve_Single_Header(2) = 2

                                byCurve_Single_Header(9) = 0
                                byCurve_Single_Header(10) = 0

                                byCurve_Single_Header(11) = 0
                                byCurve_Single_Header(12) = 0

                                byCurve_Single_Header(13) = 0
                                byCurve_Single_Header(14) = 0

                                byCurve_Single_Header(15) = 0
                                byCurve_Single_Header(16) = 0

                                byCurve_Single_Header(17) = 0
                                byCurve_Single_Header(18) = 0

                                byCurve_Single_Header(19) = 0
                                byCurve_Single_Header(20) = 0

                            End If


                        ' Indices 9 to 17 exist only when the count is 15 or 18. With 6 or 9
                        ' curves the loop ends before reaching them.
                        Case 9, 10, 11 'Low Enveolpe
                            byCurve_Single_Header(1) = c - 9
                            byCurve_Single_Header(2) = 3

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        Case 12, 13, 14 'Benchmark
                            byCurve_Single_Header(1) = c - 12
                            byCurve_Single_Header(2) = 4

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        ' Reached only with 18 curves (auto set and capture mode 5). These take
                        ' code 8, like the capture-only case at indices 6 to 8, and their data
                        ' also comes from PosCurve.
                        Case 15, 16, 17 'Short Term Both Curves
                            byCurve_Single_Header(1) = c - 15
                            byCurve_Single_Header(2) = 8

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                    End Select

                    ' Data blocks follow all curve headers. The first starts after a 208-byte area
                    ' plus 32 bytes per header: 15 curves give 208 + 480 = 688. Each later curve
                    ' adds 512, so curve 14 starts at 688 + 14 × 512 = 7856. iFirst_Data_Address
                    ' is a shared field, so it is restarted at curve 0 on every save.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If

                    ' The address goes into bytes 21 and 22 through the same Hi_Lo_Byte handoff.
                    ' The largest value these layouts produce, 32336 for the last of 60 curves,
                    ' fits in two bytes.
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Hi_Low_Byte_Return(0)
                    byCurve_Single_Header(22) = Hi_Low_Byte_Return(1)

                    ' Each append writes the whole byCurve_Single_Header array, so its length, not
                    ' the 23 bytes set here, fixes the size of a curve header on disk. Bytes
                    ' beyond 22 are written as they stand. The 32 bytes per header used in the
                    ' address above has to agree with that length.
                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)

                Next c


            ' Five-curve groups: 0-4 signatures and 5-9 CCM. At 15 curves, 10-14 get code 8. At 25
            ' curves, 10-14 are high envelopes, 15-19 low envelopes and 20-24 benchmarks, and 30
            ' curves add 25-29 with code 8.
            Case 5
                For c = 0 To byFile_Header(192) - 1
                    byCurve_Single_Header(0) = 1
                    byCurve_Single_Header(3) = 250
                    byCurve_Single_Header(4) = 0
                    byCurve_Single_Header(5) = 2

                    If byFile_Header(193) = 0 Then ' 0 = FULL signatures

                        byCurve_Single_Header(6) = 35
                    Else

                        byCurve_Single_Header(6) = 0
                    End If

                    byCurve_Single_Header(7) = 0
                    byCurve_Single_Header(8) = Hardware_DP_Int

                    Select Case c
                        ' Signature curves index map_Capacity and iSetpoints_Raw directly by curve
                        ' number, so both arrays need at least five rows for this layout.
                        Case 0, 1, 2, 3, 4 'Signatures

                            byCurve_Single_Header(1) = c
                            byCurve_Single_Header(2) = 0

                            Hi_Lo_Byte(map_Capacity(c))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0


                        Case 5, 6, 7, 8, 9 'Long Term CCM
                            byCurve_Single_Header(1) = c - 5
                            byCurve_Single_Header(2) = 1

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        Case 10, 11, 12, 13, 14 'Positive Current Curve
                            ' Fifteen is the capture-only count (10 + 5), which puts code 8 here.
                            ' At 25 or 30 curves these indices get code 2, and the data pass reads
                            ' HighEnvelope for them.
                            If byFile_Header(192) = 15 Then
                                byCurve_Single_Header(1) = c - 10
                                byCurve_Single_Header(2) = 8

                                byCurve_Single_Header(9) = 0
                                byCurve_Single_Header(10) = 0

                                byCurve_Single_Header(11) = 0
                                byCurve_Single_Header(12) = 0

                                byCurve_Single_Header(13) = 0
                                byCurve_Single_Header(14) = 0

                                byCurve_Single_Header(15) = 0
                                byCurve_Single_Header(16) = 0

                                byCurve_Single_Header(17) = 0
                                byCurve_Single_Header(18) = 0

                                byCurve_Single_Header(19) = 0
                                byCurve_Single_Header(20) = 0
                            Else
                                byCurve_Single_Header(1) = c - 10
                                byCurve_Single_Header(2) = 2

                                byCurve_Single_Header(9) = 0
                                byCurve_Single_Header(10) = 0

                                byCurve_Single_Header(11) = 0
                                byCurve_Single_Header(12) = 0

                                byCurve_Single_Header(13) = 0
                                byCurve_Single_Header(14) = 0

                                byCurve_Single_Header(15) = 0
                                byCurve_Single_Header(16) = 0

                                byCurve_Single_Header(17) = 0
                                byCurve_Single_Header(18) = 0

                                byCurve_Single_Header(19) = 0
                                byCurve_Single_Header(20) = 0

                            End If


                        Case 15, 16, 17, 18, 19 'Low Enveolpe
                            byCurve_Single_Header(1) = c - 15
                            byCurve_Single_Header(2) = 3

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        ' Benchmarks exist only at 25 or 30 curves. Byte 1 restarts at 0 through c
                        ' − 20, so curve 22 is stored as group index 2.
                        Case 20, 21, 22, 23, 24 'Benchmark
                            byCurve_Single_Header(1) = c - 20
                            byCurve_Single_Header(2) = 4

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        Case 25, 26, 27, 28, 29 'Short Term Both Curves
                            byCurve_Single_Header(1) = c - 25
                            byCurve_Single_Header(2) = 8

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                    End Select

                    ' Same address rule: 25 curves give 208 + 25 × 32 = 1008 for curve 0. Curve 24
                    ' then starts at 1008 + 24 × 512 = 13296.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If

                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Hi_Low_Byte_Return(0)
                    byCurve_Single_Header(22) = Hi_Low_Byte_Return(1)

                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)

                Next c


            ' Each eight-curve group is split into a run of five with byte 0 = 1 and a run of
            ' three with byte 0 = 2, and byte 1 restarts at 0 in each run. At 48 curves: 0-7
            ' signatures, 8-15 CCM, 16-23 high envelope, 24-31 low envelope, 32-39 benchmark and
            ' 40-47 code 8.
            Case 8
                For c = 0 To byFile_Header(192) - 1

                    ' Byte 0 is not set before the select in this layout. Each case sets it,
                    ' because its value depends on which run of the group the curve falls in.
                    byCurve_Single_Header(3) = 250
                    byCurve_Single_Header(4) = 0
                    byCurve_Single_Header(5) = 2

                    If byFile_Header(193) = 0 Then ' 0 = FULL signatures

                        byCurve_Single_Header(6) = 35
                    Else

                        byCurve_Single_Header(6) = 0
                    End If

                    byCurve_Single_Header(7) = 0
                    byCurve_Single_Header(8) = Hardware_DP_Int

                    Select Case c
                        Case 0, 1, 2, 3, 4 'Signatures
                            byCurve_Single_Header(0) = 1
                            byCurve_Single_Header(1) = c
                            byCurve_Single_Header(2) = 0

                            Hi_Lo_Byte(map_Capacity(c))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0


                        ' Signatures 5 to 7 still read map_Capacity(c) and iSetpoints_Raw(c, …)
                        ' with the full curve number, while byte 1 restarts at c − 5. For example,
                        ' curve 6 is stored with byte 0 = 2 and byte 1 = 1 and carries the
                        ' capacity and setpoints of row 6.
                        Case 5, 6, 7 'Signatures
                            byCurve_Single_Header(0) = 2
                            byCurve_Single_Header(1) = c - 5
                            byCurve_Single_Header(2) = 0

                            Hi_Lo_Byte(map_Capacity(c))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        Case 8, 9, 10, 11, 12 'Long Term CCM
                            byCurve_Single_Header(0) = 1
                            byCurve_Single_Header(1) = c - 8
                            byCurve_Single_Header(2) = 1

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        ' The second run of CCM curves takes byte 0 = 2 and byte 1 = c − 13, so
                        ' curve 15 is stored as index 2 of that run. Their samples still come from
                        ' CCMCurve rows 5 to 7.
                        Case 13, 14, 15 'Long Term CCM
                            byCurve_Single_Header(0) = 2
                            byCurve_Single_Header(1) = c - 13
                            byCurve_Single_Header(2) = 1

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        Case 16, 17, 18, 19, 20 'Positive Current Curve
                            ' Twenty-four is 16 + 8, capture mode 5 without auto set, so curves
                            ' 16-23 take code 8. At 40 or 48 curves they are high envelopes with
                            ' code 2. The same count test chooses their data source below.
                            If byFile_Header(192) = 24 Then
                                byCurve_Single_Header(0) = 1
                                byCurve_Single_Header(1) = c - 16
                                byCurve_Single_Header(2) = 8

                                byCurve_Single_Header(9) = 0
                                byCurve_Single_Header(10) = 0

                                byCurve_Single_Header(11) = 0
                                byCurve_Single_Header(12) = 0

                                byCurve_Single_Header(13) = 0
                                byCurve_Single_Header(14) = 0

                                byCurve_Single_Header(15) = 0
                                byCurve_Single_Header(16) = 0

                                byCurve_Single_Header(17) = 0
                                byCurve_Single_Header(18) = 0

                                byCurve_Single_Header(19) = 0
                                byCurve_Single_Header(20) = 0
                            Else
                                byCurve_Single_Header(0) = 1
                                byCurve_Single_Header(1) = c - 16
                                byCurve_Single_Header(2) = 2

                                byCurve_Single_Header(9) = 0
                                byCurve_Single_Header(10) = 0

                                byCurve_Single_Header(11) = 0
                                byCurve_Single_Header(12) = 0

                                byCurve_Single_Header(13) = 0
                                byCurve_Single_Header(14) = 0

                                byCurve_Single_Header(15) = 0
                                byCurve_Single_Header(16) = 0

                                byCurve_Single_Header(17) = 0
                                byCurve_Single_Header(18) = 0

                                byCurve_Single_Header(19) = 0
                                byCurve_Single_Header(20) = 0

                            End If


                        Case 21, 22, 23 'Positive Current Curve
                            If byFile_Header(192) = 24 Then
                                byCurve_Single_Header(0) = 2
                                byCurve_Single_Header(1) = c - 21
                                byCurve_Single_Header(2) = 8

                                byCurve_Single_Header(9) = 0
                                byCurve_Single_Header(10) = 0

                                byCurve_Single_Header(11) = 0
                                byCurve_Single_Header(12) = 0

                                byCurve_Single_Header(13) = 0
                                byCurve_Single_Header(14) = 0

                                byCurve_Single_Header(15) = 0
                                byCurve_Single_Header(16) = 0

                                byCurve_Single_Header(17) = 0
                                byCurve_Single_Header(18) = 0

                                byCurve_Single_Header(19) = 0
                                byCurve_Single_Header(20) = 0
                            Else
                                byCurve_Single_Header(0) = 2
                                byCurve_Single_Header(1) = c - 21
                                byCurve_Single_Header(2) = 2

                                byCurve_Single_Header(9) = 0
                                byCurve_Single_Header(10) = 0

                                byCurve_Single_Header(11) = 0
                                byCurve_Single_Header(12) = 0

                                byCurve_Single_Header(13) = 0
                                byCurve_Single_Header(14) = 0

                                byCurve_Single_Header(15) = 0
                                byCurve_Single_Header(16) = 0

                                byCurve_Single_Header(17) = 0
                                byCurve_Single_Header(18) = 0

                                byCurve_Single_Header(19) = 0
                                byCurve_Single_Header(20) = 0

                            End If


                        ' Indices 24 to 47 exist only at 40 or 48 curves. Each code keeps the same
                        ' five-then-three split in bytes 0 and 1.
                        Case 24, 25, 26, 27, 28 'Long Term Envelope
                            byCurve_Single_Header(0) = 1
                            byCurve_Single_Header(1) = c - 24
                            byCurve_Single_Header(2) = 3

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        Case 29, 30, 31 'Long Term Envelope
                            byCurve_Single_Header(0) = 2
                            byCurve_Single_Header(1) = c - 29
                            byCurve_Single_Header(2) = 3

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0


                        Case 32, 33, 34, 35, 36 'Long Term Benchmark
                            byCurve_Single_Header(0) = 1
                            byCurve_Single_Header(1) = c - 32
                            byCurve_Single_Header(2) = 4

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0


                        Case 37, 38, 39 'Long Term Benchmark
                            byCurve_Single_Header(0) = 2
                            byCurve_Single_Header(1) = c - 37
                            byCurve_Single_Header(2) = 4

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0


                        ' Reached only at 48 curves, when auto set and capture mode 5 are both on.
                        ' Together with 45-47 these are the last headers in the file.
                        Case 40, 41, 42, 43, 44 'Positive Current Curves
                            byCurve_Single_Header(0) = 1
                            byCurve_Single_Header(1) = c - 40
                            byCurve_Single_Header(2) = 8

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        Case 45, 46, 47 'Positive Current Curves
                            byCurve_Single_Header(0) = 2
                            byCurve_Single_Header(1) = c - 45
                            byCurve_Single_Header(2) = 8

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0


                    End Select

                    ' At 40 curves the first block starts at 208 + 40 × 32 = 1488. Curve 39 then
                    ' starts at 1488 + 39 × 512 = 21456.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If

                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Hi_Low_Byte_Return(0)
                    byCurve_Single_Header(22) = Hi_Low_Byte_Return(1)

                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)

                Next c

            ' Ten-curve groups, split five and five between byte 0 = 1 and byte 0 = 2. At 60
            ' curves: 0-9 signatures, 10-19 CCM, 20-29 high envelope, 30-39 low envelope, 40-49
            ' benchmark and 50-59 code 8. At 30 curves, 20-29 take code 8 instead.
            Case 10
                For c = 0 To byFile_Header(192) - 1

                    byCurve_Single_Header(3) = 250
                    byCurve_Single_Header(4) = 0
                    byCurve_Single_Header(5) = 2

                    If byFile_Header(193) = 0 Then ' 0 = FULL signatures

                        byCurve_Single_Header(6) = 35
                    Else

                        byCurve_Single_Header(6) = 0
                    End If

                    byCurve_Single_Header(7) = 0
                    byCurve_Single_Header(8) = Hardware_DP_Int
                    Select Case c
                        Case 0, 1, 2, 3, 4 'Signatures 0-4
                            byCurve_Single_Header(0) = 1
                            byCurve_Single_Header(1) = c
                            byCurve_Single_Header(2) = 0

                            Hi_Lo_Byte(map_Capacity(c))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0


                        ' The second five signatures use byte 0 = 2 and byte 1 = c − 5, while
                        ' capacity and setpoints come from rows 5 to 9 of map_Capacity and
                        ' iSetpoints_Raw.
                        Case 5, 6, 7, 8, 9 'Signatures 5-9
                            byCurve_Single_Header(0) = 2
                            byCurve_Single_Header(1) = c - 5
                            byCurve_Single_Header(2) = 0

                            Hi_Lo_Byte(map_Capacity(c))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        Case 10, 11, 12, 13, 14 'Long Term CCM 10-14
                            byCurve_Single_Header(0) = 1
                            byCurve_Single_Header(1) = c - 10
                            byCurve_Single_Header(2) = 1

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        Case 15, 16, 17, 18, 19 'Long Term CCM 15 - 19
                            byCurve_Single_Header(0) = 2
                            byCurve_Single_Header(1) = c - 15
                            byCurve_Single_Header(2) = 1

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        Case 20, 21, 22, 23, 24 'Positive Current Curve 20-24
                            ' Thirty is 20 + 10, capture mode 5 without auto set, so code 8 goes
                            ' here. At 50 or 60 curves these are high envelopes with code 2.
                            If byFile_Header(192) = 30 Then
                                byCurve_Single_Header(0) = 1
                                byCurve_Single_Header(1) = c - 20
                                byCurve_Single_Header(2) = 8

                                byCurve_Single_Header(9) = 0
                                byCurve_Single_Header(10) = 0

                                byCurve_Single_Header(11) = 0
                                byCurve_Single_Header(12) = 0

                                byCurve_Single_Header(13) = 0
                                byCurve_Single_Header(14) = 0

                                byCurve_Single_Header(15) = 0
                                byCurve_Single_Header(16) = 0

                                byCurve_Single_Header(17) = 0
                                byCurve_Single_Header(18) = 0

                                byCurve_Single_Header(19) = 0
                                byCurve_Single_Header(20) = 0
                            Else
                                byCurve_Single_Header(0) = 1
                                byCurve_Single_Header(1) = c - 20
                                byCurve_Single_Header(2) = 2

                                byCurve_Single_Header(9) = 0
                                byCurve_Single_Header(10) = 0

                                byCurve_Single_Header(11) = 0
                                byCurve_Single_Header(12) = 0

                                byCurve_Single_Header(13) = 0
                                byCurve_Single_Header(14) = 0

                                byCurve_Single_Header(15) = 0
                                byCurve_Single_Header(16) = 0

                                byCurve_Single_Header(17) = 0
                                byCurve_Single_Header(18) = 0

                                byCurve_Single_Header(19) = 0
                                byCurve_Single_Header(20) = 0

                            End If


                        Case 25, 26, 27, 28, 29 'Positive Current Curve 25 - 29
                            If byFile_Header(192) = 30 Then
                                byCurve_Single_Header(0) = 2
                                byCurve_Single_Header(1) = c - 25
                                byCurve_Single_Header(2) = 8

                                byCurve_Single_Header(9) = 0
                                byCurve_Single_Header(10) = 0

                                byCurve_Single_Header(11) = 0
                                byCurve_Single_Header(12) = 0

                                byCurve_Single_Header(13) = 0
                                byCurve_Single_Header(14) = 0

                                byCurve_Single_Header(15) = 0
                                byCurve_Single_Header(16) = 0

                                byCurve_Single_Header(17) = 0
                                byCurve_Single_Header(18) = 0

                                byCurve_Single_Header(19) = 0
                                byCurve_Single_Header(20) = 0
                            Else
                                byCurve_Single_Header(0) = 2
                                byCurve_Single_Header(1) = c - 25
                                byCurve_Single_Header(2) = 2

                                byCurve_Single_Header(9) = 0
                                byCurve_Single_Header(10) = 0

                                byCurve_Single_Header(11) = 0
                                byCurve_Single_Header(12) = 0

                                byCurve_Single_Header(13) = 0
                                byCurve_Single_Header(14) = 0

                                byCurve_Single_Header(15) = 0
                                byCurve_Single_Header(16) = 0

                                byCurve_Single_Header(17) = 0
                                byCurve_Single_Header(18) = 0

                                byCurve_Single_Header(19) = 0
                                byCurve_Single_Header(20) = 0

                            End If

                        Case 30, 31, 32, 33, 34 'Long Term Envelope 30 -34
                            byCurve_Single_Header(0) = 1
                            byCurve_Single_Header(1) = c - 30
                            byCurve_Single_Header(2) = 3

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        Case 35, 36, 37, 38, 39 'Long Term Envelope 35 -39
                            byCurve_Single_Header(0) = 2
                            byCurve_Single_Header(1) = c - 35
                            byCurve_Single_Header(2) = 3

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        Case 40, 41, 42, 43, 44 'Long Term Benchmark 40 - 44
                            byCurve_Single_Header(0) = 1
                            byCurve_Single_Header(1) = c - 40
                            byCurve_Single_Header(2) = 4

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        Case 45, 46, 47, 48, 49 'Long Term Benchmark 45 - 49
                            byCurve_Single_Header(0) = 2
                            byCurve_Single_Header(1) = c - 45
                            byCurve_Single_Header(2) = 4

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        ' Reached only at 60 curves. With the next case, these are the last ten
                        ' headers before the data blocks.
                        Case 50, 51, 52, 53, 54 'Short Term Both Curves for Post Hit  50-54
                            byCurve_Single_Header(0) = 1
                            byCurve_Single_Header(1) = c - 50
                            byCurve_Single_Header(2) = 8

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                        Case 55, 56, 57, 58, 59 'Short Term Both Curves for Post Hit 55-59
                            byCurve_Single_Header(0) = 2
                            byCurve_Single_Header(1) = c - 55
                            byCurve_Single_Header(2) = 8

                            byCurve_Single_Header(9) = 0
                            byCurve_Single_Header(10) = 0

                            byCurve_Single_Header(11) = 0
                            byCurve_Single_Header(12) = 0

                            byCurve_Single_Header(13) = 0
                            byCurve_Single_Header(14) = 0

                            byCurve_Single_Header(15) = 0
                            byCurve_Single_Header(16) = 0

                            byCurve_Single_Header(17) = 0
                            byCurve_Single_Header(18) = 0

                            byCurve_Single_Header(19) = 0
                            byCurve_Single_Header(20) = 0

                    End Select

                    ' At 60 curves the first block starts at 208 + 1920 = 2128. Curve 59 starts at
                    ' 2128 + 59 × 512 = 32336, the largest address this method stores.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If

                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Hi_Low_Byte_Return(0)
                    byCurve_Single_Header(22) = Hi_Low_Byte_Return(1)

                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)

                Next c


            ' Reached when the sum of bytes 188 to 191 is not 3, 5, 8 or 10. The file header has
            ' already been written by then, and the data select below has no matching case either.
            ' The file therefore keeps only that header, and the method returns normally after the
            ' message.
            Case Else
                MessageBox.Show("Error Saving Signature.  Please Try Resaving.", "Saving Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Select


        ' The data pass walks the same layouts in the same curve order as the header pass, so
        ' block c is written in step with header c's address. Each block holds 250 values: d runs
        ' 0, 2, … 498, and d / 2 gives sample offsets 0 to 249.
        Select Case Setpoint_Size
            Case 3
                For c = 0 To byFile_Header(192) - 1
                    Select Case c
                        Case 0, 1, 2
                            ' The first signature sample is at byCurve_Single_Header(6) + 0, which
                            ' is 35 for full and 0 for short signatures. It is taken from the
                            ' buffer as the last header left it. d / 2 is floating division, but d
                            ' is always even, so the index is a whole number.
                            d = 0
                            Do
                                ' With bRev2 the raw sample is stored. Otherwise it is scaled to
                                ' the curve's capacity and offset by 1024. A sample of 500 with
                                ' capacity 2000 gives 500 × 1024 / 2000 + 1024 = 1280. A sample
                                ' equal to the capacity gives 2048, zero gives 1024 and minus the
                                ' capacity gives 0.
                                If bRev2 Then
                                    Hi_Lo_Byte(Sigs(c, byCurve_Single_Header(6) + d / 2))
                                Else
                                    Hi_Lo_Byte(((Sigs(c, byCurve_Single_Header(6) + d / 2) * 1024) / map_Capacity(c)) + 1024)
                                End If
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            ' Appends the whole data buffer for this curve. Bytes 0 to 499 were
                            ' just filled, and any further bytes of byCurve_Single_Data go out as
                            ' they stand.
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        Case 3, 4, 5
                            d = 0
                            Do
                                If bRev2 Then
                                    ' CCM curves use the same start offset and scaling. They are
                                    ' indexed from 0 within their group (c − 3) and scaled by the
                                    ' matching signature's capacity, map_Capacity(c − 3), so curve
                                    ' 4 uses row 1 of both.
                                    Hi_Lo_Byte(CCMCurve(c - 3, byCurve_Single_Header(6) + d / 2))
                                Else
                                    Hi_Lo_Byte(((CCMCurve(c - 3, byCurve_Single_Header(6) + d / 2) * 1024) / map_Capacity(c - 3)) + 1024)
                                End If
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        Case 6, 7, 8
                            ' Same count test as the header pass: at exactly 9 curves these blocks
                            ' come from PosCurve, otherwise from HighEnvelope. That way each block
                            ' matches the code 8 or code 2 in its header.
                            If byFile_Header(192) = 9 Then

                                d = 0
                                Do
                                    ' Envelope and current curves start at sample 35 in every case
                                    ' and are stored unscaled, whatever bRev2 and the signature
                                    ' type are.
                                    Hi_Lo_Byte(PosCurve(c - 6, 35 + d / 2))
                                    byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                    d = d + 2
                                Loop While d <= 249 * 2
                            Else
                                d = 0
                                Do
                                    Hi_Lo_Byte(HighEnvelope(c - 6, 35 + d / 2))
                                    byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                    d = d + 2
                                Loop While d <= 249 * 2
                            End If

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        Case 9, 10, 11
                            d = 0
                            Do
                                Hi_Lo_Byte(LowEnvelope(c - 9, 35 + d / 2))
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        Case 12, 13, 14

                            d = 0
                            Do
                                Hi_Lo_Byte(BmarkEnvelope(c - 12, 35 + d / 2))
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        ' These blocks come from PosCurve rows 0 to 2, the same rows used at
                        ' indices 6 to 8 when the count is 9.
                        Case 15, 16, 17 'Both Curves
                            d = 0
                            Do
                                Hi_Lo_Byte(PosCurve(c - 15, 35 + d / 2))
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                    End Select

                Next c

            ' Five-curve groups, in the same order as the header pass: signatures 0-4, CCM 5-9,
            ' then PosCurve or HighEnvelope, LowEnvelope, BmarkEnvelope and PosCurve again. Each
            ' group reads rows 0 to 4 of its array.
            Case 5
                For c = 0 To byFile_Header(192) - 1
                    Select Case c
                        Case 0, 1, 2, 3, 4
                            d = 0
                            Do
                                If bRev2 Then
                                    Hi_Lo_Byte(Sigs(c, byCurve_Single_Header(6) + d / 2))
                                Else
                                    Hi_Lo_Byte(((Sigs(c, byCurve_Single_Header(6) + d / 2) * 1024) / map_Capacity(c)) + 1024)
                                End If
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        Case 5, 6, 7, 8, 9
                            d = 0
                            Do
                                If bRev2 Then
                                    Hi_Lo_Byte(CCMCurve(c - 5, byCurve_Single_Header(6) + d / 2))
                                Else
                                    ' CCM row c − 5 is scaled by map_Capacity(c − 5). For example,
                                    ' curve 7 uses CCMCurve row 2 and the capacity of signature 2.
                                    Hi_Lo_Byte(((CCMCurve(c - 5, byCurve_Single_Header(6) + d / 2) * 1024) / map_Capacity(c - 5)) + 1024)
                                End If
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        Case 10, 11, 12, 13, 14
                            ' Fifteen curves (capture mode 5 only) store PosCurve here, matching
                            ' the code 8 headers at indices 10 to 14.
                            If byFile_Header(192) = 15 Then

                                d = 0
                                Do
                                    Hi_Lo_Byte(PosCurve(c - 10, 35 + d / 2))
                                    byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                    d = d + 2
                                Loop While d <= 249 * 2
                            Else
                                d = 0
                                Do
                                    Hi_Lo_Byte(HighEnvelope(c - 10, 35 + d / 2))
                                    byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                    d = d + 2
                                Loop While d <= 249 * 2
                            End If

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        Case 15, 16, 17, 18, 19
                            d = 0
                            Do
                                Hi_Lo_Byte(LowEnvelope(c - 15, 35 + d / 2))
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        Case 20, 21, 22, 23, 24

                            d = 0
                            Do
                                Hi_Lo_Byte(BmarkEnvelope(c - 20, 35 + d / 2))
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        Case 25, 26, 27, 28, 29 'Both Curves
                            d = 0
                            Do
                                Hi_Lo_Byte(PosCurve(c - 25, 35 + d / 2))
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                    End Select

                Next c

            ' The five-then-three split lives only in header bytes 0 and 1. The data pass treats
            ' each group of eight as one range (c, c − 8, c − 16 and so on) and reads rows 0 to 7
            ' of each array.
            Case 8
                For c = 0 To byFile_Header(192) - 1
                    Select Case c
                        Case 0, 1, 2, 3, 4, 5, 6, 7
                            d = 0
                            Do
                                If bRev2 Then
                                    Hi_Lo_Byte(Sigs(c, byCurve_Single_Header(6) + d / 2))
                                Else
                                    Hi_Lo_Byte(((Sigs(c, byCurve_Single_Header(6) + d / 2) * 1024) / map_Capacity(c)) + 1024)
                                End If
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        Case 8, 9, 10, 11, 12, 13, 14, 15
                            d = 0
                            Do
                                If bRev2 Then
                                    Hi_Lo_Byte(CCMCurve(c - 8, byCurve_Single_Header(6) + d / 2))
                                Else
                                    ' CCM scaling uses map_Capacity(c − 8). For example, curve 14
                                    ' reads CCMCurve row 6 and the capacity of signature 6, which
                                    ' the header pass stored in the run with byte 0 = 2.
                                    Hi_Lo_Byte(((CCMCurve(c - 8, byCurve_Single_Header(6) + d / 2) * 1024) / map_Capacity(c - 8)) + 1024)
                                End If
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        Case 16, 17, 18, 19, 20, 21, 22, 23
                            ' Twenty-four curves is the capture-only count, so PosCurve is stored
                            ' to match the code 8 headers at 16-23. At 40 or 48 curves
                            ' HighEnvelope is used.
                            If byFile_Header(192) = 24 Then

                                d = 0
                                Do
                                    Hi_Lo_Byte(PosCurve(c - 16, 35 + d / 2))
                                    byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                    d = d + 2
                                Loop While d <= 249 * 2
                            Else
                                d = 0
                                Do
                                    Hi_Lo_Byte(HighEnvelope(c - 16, 35 + d / 2))
                                    byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                    d = d + 2
                                Loop While d <= 249 * 2
                            End If

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        Case 24, 25, 26, 27, 28, 29, 30, 31
                            d = 0
                            Do
                                Hi_Lo_Byte(LowEnvelope(c - 24, 35 + d / 2))
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        Case 32, 33, 34, 35, 36, 37, 38, 39

                            d = 0
                            Do
                                Hi_Lo_Byte(BmarkEnvelope(c - 32, 35 + d / 2))
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        ' Reached only at 48 curves. These are the last eight blocks, from
                        ' PosCurve rows 0 to 7.
                        Case 40, 41, 42, 43, 44, 45, 46, 47 'Both Curves
                            d = 0
                            Do
                                Hi_Lo_Byte(PosCurve(c - 40, 35 + d / 2))
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                    End Select

                Next c

            ' Ten rows per group: rows 0 to 9 of Sigs, CCMCurve, the envelopes and PosCurve, with
            ' curve offsets 0, 10, 20, 30, 40 and 50.
            Case 10
                For c = 0 To byFile_Header(192) - 1

                    Select Case c
                        Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9
                            d = 0
                            Do
                                If bRev2 Then
                                    Hi_Lo_Byte(Sigs(c, byCurve_Single_Header(6) + d / 2))
                                Else
                                    Hi_Lo_Byte(((Sigs(c, byCurve_Single_Header(6) + d / 2) * 1024) / map_Capacity(c)) + 1024)
                                End If
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        Case 10, 11, 12, 13, 14, 15, 16, 17, 18, 19
                            d = 0
                            Do
                                If bRev2 Then
                                    Hi_Lo_Byte(CCMCurve(c - 10, byCurve_Single_Header(6) + d / 2))
                                Else
                                    ' CCM row c − 10 is scaled by map_Capacity(c − 10). For
                                    ' example, curve 13 uses CCMCurve row 3 and the capacity of
                                    ' signature 3.
                                    Hi_Lo_Byte(((CCMCurve(c - 10, byCurve_Single_Header(6) + d / 2) * 1024) / map_Capacity(c - 10)) + 1024)
                                End If
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        Case 20, 21, 22, 23, 24, 25, 26, 27, 28, 29
                            ' Thirty curves (capture mode 5 only) store PosCurve rows 0 to 9 here.
                            ' At 50 or 60 curves HighEnvelope is stored, matching the code 2
                            ' headers.
                            If byFile_Header(192) = 30 Then

                                d = 0
                                Do
                                    Hi_Lo_Byte(PosCurve(c - 20, 35 + d / 2))
                                    byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                    d = d + 2
                                Loop While d <= 249 * 2
                            Else
                                d = 0
                                Do
                                    Hi_Lo_Byte(HighEnvelope(c - 20, 35 + d / 2))
                                    byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                    d = d + 2
                                Loop While d <= 249 * 2
                            End If

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        Case 30, 31, 32, 33, 34, 35, 36, 37, 38, 39
                            d = 0
                            Do
                                Hi_Lo_Byte(LowEnvelope(c - 30, 35 + d / 2))
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        Case 40, 41, 42, 43, 44, 45, 46, 47, 48, 49

                            d = 0
                            Do
                                Hi_Lo_Byte(BmarkEnvelope(c - 40, 35 + d / 2))
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        ' Reached only at 60 curves. These blocks end the file, the last starting
                        ' at address 32336.
                        Case 50, 51, 52, 53, 54, 55, 56, 57, 58, 59 'Both Curves
                            d = 0
                            Do
                                Hi_Lo_Byte(PosCurve(c - 50, 35 + d / 2))
                                byCurve_Single_Data(d) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(d + 1) = Hi_Low_Byte_Return(1)
                                d = d + 2
                            Loop While d <= 249 * 2

                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                    End Select

                Next c

        End Select
        ' Stops a normal finish from falling through into the Save_Failed handler below.
        Exit Sub

Save_Failed:
        ' Only a failed create or write of the file ends the save; any other error resumes at the
        ' next statement.
        If Not Is_File_Error(Err.GetException()) Then Resume Next
        ' The failure is reported while Err still describes it, and only then is the partial file
        ' removed. The handler ends at End Sub, so the error is cleared and the caller gets
        ' control back normally.
        Report_Signature_Not_Saved(sFileName, Err.Description)
        Delete_Partial_Signature_File(sFileName)
    End Sub


End Class
