Imports System.IO
Imports System.IO.Ports
Imports System.Management

Partial Public Class Signature
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes a complete signature file to sFileName in three stages. First comes a file header
    ''' built from fixed text, the channel count, two option flags and the trigger mode. Then one
    ''' curve header is appended per curve, and then one block of samples per curve. The second and
    ''' third stages both branch on iPlace and loop up to file header byte 192, and they must visit
    ''' the same curve kinds in the same slot order. Each curve header records where its samples sit
    ''' by counting blocks, not by checking what was written. Nothing is returned; the file itself
    ''' is the result.
    ''' </summary>
    Public Sub Save_Signature_File(ByVal sFileName As String)

        ' A statement that raises an error is skipped, and execution carries on with the next
        ' one, so a failed conversion leaves the old byte in place. A failed create or write of
        ' the file instead ends the save at Save_Failed below, which removes the part written and
        ' shows the same message as the Case Else for an unrecognised channel layout. No error
        ' reaches the caller.
        On Error GoTo Save_Failed

        ' iPlace is assigned only after the file header has been written, from the four layout
        ' bytes, so its starting 0 never selects anything. The curve header pass and the data pass
        ' both switch on this one variable, which keeps the two passes on the same layout within a
        ' single save.
        Dim iPlace As Integer = 0
        ' A working total for the channel Select only. Each matched case copies it into byte 192,
        ' and nothing later reads the variable again. If iChannels_To_Draw matches no case, it
        ' stays 0, but that 0 is not written into the header.
        Dim iTotal_Number_Curves As Integer = 0

        ' "TT" fills bytes 0 and 1. byHold is reused for every text field below, so each copy must
        ' directly follow its own StrToByteArray call.
        byHold = StrToByteArray("TT")

        ' Bytes 0 and 1 take the two-character tag, and bytes 2 and 3 take constants. None of
        ' these four bytes depends on form state, so the file starts the same way on every save
        ' from this method.
        byFile_Header(0) = byHold(0)
        byFile_Header(1) = byHold(1)
        byFile_Header(2) = Convert.ToByte(3)         ' File Type
        byFile_Header(3) = Convert.ToByte(0)         ' File Version Number
        ' "SLIM" fills bytes 4 to 7. Bytes 8 to 23 are not set in this method.
        byHold = StrToByteArray("SLIM")
        ' "SLIM" is exactly four characters, so it fills bytes 4 to 7 completely and nothing
        ' spills into the range from 8 to 23 that follows.
        byFile_Header(4) = byHold(0)
        byFile_Header(5) = byHold(1)
        byFile_Header(6) = byHold(2)
        byFile_Header(7) = byHold(3)
        ' The next field starts at 56, so this field has 32 bytes. Only the 12 characters of the
        ' text are copied. The remaining bytes keep whatever byFile_Header already held, because
        ' the array is not cleared here.
        byHold = StrToByteArray("COMPANY NAME")
        ' Each text field is copied one index at a time, so the number of copy lines has to match
        ' the text length. A longer text needs more lines, and a shorter one would index past the
        ' end of byHold. Here bytes 24 to 35 are set, and 36 to 55 keep earlier contents.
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
        ' This field runs from 56 up to 75, because the next field starts at 76. Only 8 bytes are
        ' copied.
        byHold = StrToByteArray("DIE NAME")
        ' The eight characters land in bytes 56 to 63, and 64 to 75 are left as they were. The
        ' field starts at 24, 56, 76, 108 and 184 are fixed header positions, so a longer text
        ' must still end before the next field's first byte.
        byFile_Header(56) = byHold(0)
        byFile_Header(57) = byHold(1)
        byFile_Header(58) = byHold(2)
        byFile_Header(59) = byHold(3)
        byFile_Header(60) = byHold(4)
        byFile_Header(61) = byHold(5)
        byFile_Header(62) = byHold(6)
        byFile_Header(63) = byHold(7)
        ' This field runs from 76 up to 107. Only 11 bytes are copied.
        byHold = StrToByteArray("PART NUMBER")
        ' Bytes 76 to 86 are set here, and 87 to 107 are untouched for this field.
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
        ' This field runs from 108 up to 183. Only 16 bytes are copied.
        byHold = StrToByteArray("SIGNATURE REMARK")
        ' Sixteen characters land in bytes 108 to 123. The span from 124 up to 183 is not written
        ' by this method.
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
        ' The four bytes at 184 to 187 sit directly before the channel layout at 188. Longer text
        ' here would overwrite the layout bytes.
        byHold = StrToByteArray("DATE")
        ' Copying exactly four bytes keeps this field clear of byte 188, which the channel Select
        ' writes next and which feeds the iPlace sum.
        byFile_Header(184) = byHold(0)
        byFile_Header(185) = byHold(1)
        byFile_Header(186) = byHold(2)
        byFile_Header(187) = byHold(3)

        ' Bytes 188 to 191 hold the channel layout. Their sum becomes iPlace, which selects the
        ' header and data layout below: 2 channels give 3, 4 give 5, 7 give 8, and 9 give 10. Any
        ' other iChannels_To_Draw leaves bytes 188 to 192 holding whatever they held before.
        Select Case iChannels_To_Draw

            ' The four layout bytes here are 2, 1, 0 and 0, which sum to 3. The four cases give
            ' the sums 3, 5, 8 and 10, all different, so the later passes can tell the layouts
            ' apart by the sum alone. A new layout would need a sum that none of these already
            ' uses.
            Case 2
                byFile_Header(188) = Convert.ToByte(2)
                byFile_Header(189) = Convert.ToByte(1)

                byFile_Header(190) = Convert.ToByte(0)
                byFile_Header(191) = Convert.ToByte(0)

                ' The six base curves are 3 Sigs curves and 3 CCMCurve curves. bAutoSet(10) adds 3
                ' high, 3 low and 3 Bmark envelope curves, and iCaptureMode 5 adds 3 PosCurve
                ' curves. The possible totals are 6, 9, 15 and 18.
                iTotal_Number_Curves = 6
                ' bAutoSet(10) adds three envelope kinds of three curves each, which is 9. For
                ' example, with bAutoSet(10) on and iCaptureMode 4, the total is 6 + 9 = 15.
                If bAutoSet(10) Then
                    iTotal_Number_Curves += 9
                End If
                ' Only the exact value 5 counts; any other capture mode adds nothing. With
                ' bAutoSet(10) off and iCaptureMode 5, the total is 6 + 3 = 9, and that is the
                ' only way to reach 9 in this layout.
                If iCaptureMode = 5 Then
                    iTotal_Number_Curves += 3
                End If
                ' The count is kept in the header byte. Every later loop, array size and address
                ' reads it from byte 192, not from iTotal_Number_Curves. The largest total in any
                ' layout is 60, so it always fits in a byte.
                byFile_Header(192) = Convert.ToByte(iTotal_Number_Curves)

            ' The bytes 4, 1, 0 and 0 sum to 5, which selects the five-curves-per-kind layout in
            ' both later passes.
            Case 4
                byFile_Header(188) = Convert.ToByte(4)
                byFile_Header(189) = Convert.ToByte(1)
                byFile_Header(190) = Convert.ToByte(0)
                byFile_Header(191) = Convert.ToByte(0)

                ' For 4 channels, each kind has 5 curves. The possible totals are 10, 15, 25 and
                ' 30.
                iTotal_Number_Curves = 10
                ' Three envelope kinds of five curves add 15. With both options on, the total is
                ' 10 + 15 + 5 = 30, and with only iCaptureMode 5 it is 15.
                If bAutoSet(10) Then
                    iTotal_Number_Curves += 15
                End If
                If iCaptureMode = 5 Then
                    iTotal_Number_Curves += 5
                End If
                byFile_Header(192) = Convert.ToByte(iTotal_Number_Curves)

            ' For 7 channels, the layout bytes sum to 8 and each kind has 8 curves. The possible
            ' totals are 16, 24, 40 and 48.
            Case 7
                ' The sum is 4 + 1 + 2 + 1 = 8. Bytes 188 and 189 match the 4-channel case, so
                ' only bytes 190 and 191 set these two layouts apart.
                byFile_Header(188) = Convert.ToByte(4)
                byFile_Header(189) = Convert.ToByte(1)
                byFile_Header(190) = Convert.ToByte(2)
                byFile_Header(191) = Convert.ToByte(1)

                iTotal_Number_Curves = 16
                ' Three envelope kinds of eight curves add 24, giving 40 without iCaptureMode 5
                ' and 48 with it.
                If bAutoSet(10) Then
                    iTotal_Number_Curves += 24
                End If
                If iCaptureMode = 5 Then
                    iTotal_Number_Curves += 8
                End If
                byFile_Header(192) = Convert.ToByte(iTotal_Number_Curves)

            ' For 9 channels, the layout bytes sum to 10 and each kind has 10 curves. The possible
            ' totals are 20, 30, 50 and 60.
            Case 9
                ' The sum is 4 + 1 + 4 + 1 = 10. The 7-channel case shares bytes 188, 189 and 191
                ' with this one, so byte 190 alone moves the sum from 8 to 10.
                byFile_Header(188) = Convert.ToByte(4)
                byFile_Header(189) = Convert.ToByte(1)
                byFile_Header(190) = Convert.ToByte(4)
                byFile_Header(191) = Convert.ToByte(1)

                ' With both options on, the total is 20 + 30 + 10 = 60. That is the largest count
                ' in any layout, and it produces the largest data addresses.
                iTotal_Number_Curves = 20
                If bAutoSet(10) Then
                    iTotal_Number_Curves += 30
                End If
                If iCaptureMode = 5 Then
                    iTotal_Number_Curves += 10
                End If
                byFile_Header(192) = Convert.ToByte(iTotal_Number_Curves)
        End Select

        ' Bytes 193 to 195 hold the trigger settings. A 0 in byte 193 is what later makes sample
        ' curves start at offset 35. nTmSigInverval must be 0 to 255. Otherwise Convert.ToByte
        ' raises an OverflowException, and byte 194 keeps its previous value.
        If map_TriggerMode <= 1 Then
            ' Any map_TriggerMode of 1 or below takes this branch, including 0 and any negative
            ' value. Byte 193 is then 2, so curve header byte 6 becomes 0 and signature and
            ' CCMCurve samples are read from index 0 up to 249.
            byFile_Header(193) = Convert.ToByte(2)
            byFile_Header(194) = Convert.ToByte(nTmSigInverval)
            byFile_Header(195) = Convert.ToByte(0)
        Else
            ' With byte 193 at 0, signature and CCMCurve samples start at index 35, the same start
            ' the position and envelope curves use. Byte 194 is fixed at 1 here and does not
            ' depend on nTmSigInverval.
            byFile_Header(193) = Convert.ToByte(0)
            byFile_Header(194) = Convert.ToByte(1)
            byFile_Header(195) = Convert.ToByte(0)
        End If

        ' Passing False creates or overwrites the file, so this must be the first write; every
        ' later write appends. The whole byFile_Header array is written as it stands, and the
        ' address formula below takes that to be 208 bytes.
        My.Computer.FileSystem.WriteAllBytes(sFileName, byFile_Header, False)

        ' ReDim clears the array. Because byte 192 is used as an upper bound, the first dimension
        ' has one more row than there are curves.
        ReDim byCurve_Header(byFile_Header(192), 31)
        ' The upper bound of 284 equals 35 + 249, the last sample index the data section reads.
        ' ReDim also discards anything held before.
        ReDim byCurve_Data(byFile_Header(192), 284, 1)

        ' iPlace is the sum of the four layout bytes. For example, 7 channels give 4 + 1 + 2 + 1 =
        ' 8.
        iPlace = byFile_Header(188) + byFile_Header(189) + byFile_Header(190) + byFile_Header(191)
        ' This first pass over the layouts writes only curve headers. It must finish before the
        ' data pass starts, because the data blocks are appended after every header, and the
        ' addresses computed here count all the headers first.
        Select Case iPlace
            ' The two-channel layout, reached when iPlace is 3. Slots come in groups of three: 0
            ' to 2 are signature curves and 3 to 5 are CCMCurve curves. After them come either
            ' three position curves or the envelope groups, with position curves last when both
            ' options are on.
            Case 3
                ' One header is written per curve, in the order the data section below writes the
                ' curves. Data addresses are handed out by position in this loop, so both loops
                ' must use the same case ranges and the same curve-count tests. Otherwise a header
                ' points at another curve's samples.
                For c = 0 To byFile_Header(192) - 1
                    ' Bytes 0, 3, 4, 5 and 7 are the same for every curve in this layout. The 250
                    ' in byte 3 matches the 250 samples written per curve below.
                    byCurve_Single_Header(0) = Convert.ToByte(1)
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    ' Bytes 3 to 8 are set the same way in all four layouts. Only byte 6 varies,
                    ' and then only with the trigger byte, so a curve's kind and channel are
                    ' carried by bytes 0 to 2 alone.
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)

                    ' Byte 6 is 35 only when file header byte 193 is 0, which happens when
                    ' map_TriggerMode is above 1. This same byte is read back as the start index
                    ' for the Sigs and CCMCurve samples in the data section. Changing the trigger
                    ' bytes therefore also moves where those samples are taken from.
                    If byFile_Header(193) = 0 Then
                        byCurve_Single_Header(6) = Convert.ToByte(35)
                    Else
                        byCurve_Single_Header(6) = Convert.ToByte(0)
                    End If

                    ' Byte 7 is a constant 0, and byte 8 is the same Hardware_DP_Int value for
                    ' every curve in the save.
                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    ' Hardware_DP_Int must fit in a byte. Otherwise byte 8 keeps its previous
                    ' value, as the error is skipped.
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)


                    ' Each case below writes bytes 1, 2 and 9 to 20, and the lines around this
                    ' Select write bytes 0, 3 to 8, 21 and 22. So every byte from 0 to 22 is set
                    ' for each curve, and nothing in that range carries over from the previous
                    ' curve. Slots past the curve count are never reached, because the loop stops
                    ' at byte 192 minus 1.
                    Select Case c

                        ' Signature curves carry the channel capacity, then the setpoints in index
                        ' order 2, 1, 0, 3 into bytes 11 to 18. This order is fixed by the file
                        ' layout and is not ascending. Bytes 19 and 20 are always 0.
                        Case 0, 1, 2
                            ' Byte 1 is the channel index and byte 2 the kind; kind 0 marks a
                            ' signature curve. Here the channel index equals c, which is also the
                            ' Sigs row the data pass reads for this slot.
                            byCurve_Single_Header(1) = Convert.ToByte(c)
                            byCurve_Single_Header(2) = Convert.ToByte(0)
                            ' Hi_Lo_Byte leaves its two result bytes in the shared
                            ' Hi_Low_Byte_Return, and the next call overwrites them. Both bytes
                            ' must be copied before calling it again. Index 0 is stored at the
                            ' lower header offset.
                            Hi_Lo_Byte(map_Capacity(c))
                            ' The capacity goes into bytes 9 and 10 in the order
                            ' Hi_Low_Byte_Return holds its two results, element 0 first. The
                            ' setpoint pairs below use the same order.
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        ' CCMCurve curves have type 1, and their capacity and setpoint bytes are
                        ' all zero. Byte 1 is the channel index 0 to 2.
                        Case 3, 4, 5
                            ' For example, c = 4 gives channel 1, so the CCMCurve data for this
                            ' slot is later taken from row 1.
                            byCurve_Single_Header(1) = Convert.ToByte(c - 3)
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

                        Case 6, 7, 8
                            ' Slots 6 to 8 hold a curve count of 9 only when bAutoSet(10) is off
                            ' and iCaptureMode is 5, so they are position curves (type 8). With 15
                            ' or 18 curves, the envelope block comes first, so these slots are
                            ' high-envelope curves (type 2).
                            If byFile_Header(192) = 9 Then
                                ' Type 8 marks a position curve. c - 6 maps slots 6, 7 and 8 to
                                ' channels 0, 1 and 2, which are also the PosCurve rows the data
                                ' pass reads for these slots.
                                byCurve_Single_Header(1) = Convert.ToByte(c - 6)
                                byCurve_Single_Header(2) = Convert.ToByte(8)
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
                                ' Type 2 marks a high envelope. The channel index is again c - 6,
                                ' so HighEnvelope row 0 lands in slot 6 when the envelope block is
                                ' present.
                                byCurve_Single_Header(1) = Convert.ToByte(c - 6)
                                byCurve_Single_Header(2) = Convert.ToByte(2)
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

                        ' Low-envelope curves (type 3) exist only when bAutoSet(10) is on.
                        Case 9, 10, 11
                            ' With 15 or 18 curves, slots 9 to 11 map to LowEnvelope channels 0 to
                            ' 2.
                            byCurve_Single_Header(1) = Convert.ToByte(c - 9)
                            byCurve_Single_Header(2) = Convert.ToByte(3)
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

                        ' Bmark envelope curves are type 4. They occupy slots 12 to 14 only when
                        ' bAutoSet(10) is on.
                        Case 12, 13, 14
                            ' c - 12 maps slot 13, for example, to Bmark channel 1.
                            byCurve_Single_Header(1) = Convert.ToByte(c - 12)
                            byCurve_Single_Header(2) = Convert.ToByte(4)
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

                        ' These position curves (type 8) are reached only with 18 curves, meaning
                        ' both bAutoSet(10) and iCaptureMode 5 are on.
                        Case 15, 16, 17
                            ' c - 15 gives channels 0 to 2 for the last three slots of the largest
                            ' two-channel file.
                            byCurve_Single_Header(1) = Convert.ToByte(c - 15)
                            byCurve_Single_Header(2) = Convert.ToByte(8)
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

                    ' The first curve's data starts right after all headers, and each later curve
                    ' starts 512 bytes further on. For example, 2 channels with 6 curves gives 208
                    ' + 6 * 32 = 400 for curve 0 and 400 + 5 * 512 = 2960 for curve 5. The formula
                    ' counts 208 bytes of file header and 32 bytes per curve header. If either
                    ' written array changes length, the addresses stop matching the file.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        ' Every curve block is counted as 512 bytes, although the data pass fills
                        ' only indices 0 to 499 with 250 two-byte samples. Continuing the 6-curve
                        ' example, curve 1 starts at 912 and curve 2 at 1424. If the arrays have
                        ' the lengths the formula counts, that file ends at 2960 + 512 = 3472
                        ' bytes.
                        iFirst_Data_Address += 512
                    End If

                    ' The data address is stored in two bytes, so it must stay below 65536. The
                    ' largest layout, 60 curves, starts at 208 + 60 * 32 = 2128 and ends its last
                    ' address at 2128 + 59 * 512 = 32336.
                    Hi_Lo_Byte(iFirst_Data_Address)

                    ' Bytes 21 and 22 take the address in the same element order used for
                    ' capacities and setpoints, element 0 first.
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))

                    ' This appends the whole byCurve_Single_Header array. The address formula
                    ' counts it as 32 bytes. Any bytes past index 22 are not set in this method.
                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)

                Next c

            ' This is the 4-channel layout. It is the same scheme as the 2-channel one, but with
            ' five curves per kind and possible totals of 10, 15, 25 and 30.
            Case 5
                ' The loop bound comes from byte 192 again. With 15 curves, for example, it visits
                ' slots 0 to 14 and never reaches the low envelope, Bmark or final position cases.
                For c = 0 To byFile_Header(192) - 1
                    byCurve_Single_Header(0) = Convert.ToByte(1)
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)

                    If byFile_Header(193) = 0 Then
                        byCurve_Single_Header(6) = Convert.ToByte(35)
                    Else
                        byCurve_Single_Header(6) = Convert.ToByte(0)
                    End If

                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)

                    Select Case c

                        ' Slots 0 to 4 are the five signature curves. Byte 1 equals c, the same
                        ' index used for map_Capacity and iSetpoints_Raw.
                        Case 0, 1, 2, 3, 4
                            byCurve_Single_Header(1) = Convert.ToByte(c)
                            byCurve_Single_Header(2) = Convert.ToByte(0)
                            Hi_Lo_Byte(map_Capacity(c))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 5, 6, 7, 8, 9
                            ' c - 5 maps slots 5 to 9 onto channels 0 to 4 of the CCMCurve kind.
                            byCurve_Single_Header(1) = Convert.ToByte(c - 5)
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

                        Case 10, 11, 12, 13, 14
                            ' A count of 15 means that only position curves follow the CCMCurve
                            ' block, so slots 10 to 14 are type 8. With 25 or 30 curves, they are
                            ' high envelopes.
                            If byFile_Header(192) = 15 Then
                                ' In the 15-curve case, c - 10 maps slots 10 to 14 onto PosCurve
                                ' channels 0 to 4.
                                byCurve_Single_Header(1) = Convert.ToByte(c - 10)
                                byCurve_Single_Header(2) = Convert.ToByte(8)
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
                                ' With 25 or 30 curves, these slots hold high envelopes for
                                ' channels 0 to 4.
                                byCurve_Single_Header(1) = Convert.ToByte(c - 10)
                                byCurve_Single_Header(2) = Convert.ToByte(2)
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

                        ' Type 3 low envelopes occupy slots 15 to 19 only when bAutoSet(10) is on,
                        ' and c - 15 gives channels 0 to 4.
                        Case 15, 16, 17, 18, 19
                            byCurve_Single_Header(1) = Convert.ToByte(c - 15)
                            byCurve_Single_Header(2) = Convert.ToByte(3)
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

                        ' Type 4 Bmark envelopes, channels 0 to 4 from c - 20.
                        Case 20, 21, 22, 23, 24
                            byCurve_Single_Header(1) = Convert.ToByte(c - 20)
                            byCurve_Single_Header(2) = Convert.ToByte(4)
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

                        ' These slots exist only with 30 curves, when both options are on, so the
                        ' position curves sit after every envelope block.
                        Case 25, 26, 27, 28, 29
                            byCurve_Single_Header(1) = Convert.ToByte(c - 25)
                            byCurve_Single_Header(2) = Convert.ToByte(8)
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

                    ' In this layout with 10 curves, the first address is 208 + 10 * 32 = 528, and
                    ' curve 9 starts at 528 + 9 * 512 = 5136.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address += 512
                    End If

                    Hi_Lo_Byte(iFirst_Data_Address)

                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))

                    ' Each pass of the loop appends one header, so the headers follow the file
                    ' header directly, in slot order.
                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)

                Next c

            ' In the 7-channel layout, each kind has 8 curves. The first five get byte 0 = 1 and
            ' the last three get byte 0 = 2, so byte 0 is set inside each case. Byte 1 counts from
            ' 0 within each of those runs.
            Case 8

                ' The seven-channel layout, iPlace 8. Unlike the two smaller layouts, byte 0 is
                ' not set here before the Select. Every case below has to set it, or the previous
                ' curve's value would stay in place.
                For c = 0 To byFile_Header(192) - 1
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)

                    If byFile_Header(193) = 0 Then
                        byCurve_Single_Header(6) = Convert.ToByte(35)
                    Else
                        byCurve_Single_Header(6) = Convert.ToByte(0)
                    End If

                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)

                    Select Case c

                        ' Slots 0 to 4 form the first run of signature curves, with byte 0 = 1 and
                        ' byte 1 = c.
                        Case 0, 1, 2, 3, 4
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(c)
                            byCurve_Single_Header(2) = Convert.ToByte(0)
                            Hi_Lo_Byte(map_Capacity(c))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        ' Byte 1 is the index within this run, 0 to 2. Capacity and setpoints,
                        ' however, are taken from the overall channel index, 5 to 7.
                        Case 5, 6, 7
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 5)
                            byCurve_Single_Header(2) = Convert.ToByte(0)
                            Hi_Lo_Byte(map_Capacity(c))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 8, 9, 10, 11, 12
                            ' CCMCurve slots 8 to 12 repeat the split into runs. Byte 0 is 1 and
                            ' byte 1 is c - 8, so slot 10 is channel 2 of the first run.
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 8)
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

                        ' Slots 13 to 15 are the second run, so c - 13 restarts the index at 0;
                        ' slot 14, for example, gets byte 1 = 1.
                        Case 13, 14, 15
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 13)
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

                        Case 16, 17, 18, 19, 20
                            ' A count of 24 (16 + 8) arises only without bAutoSet(10) and with
                            ' iCaptureMode 5. Only then are slots 16 to 23 position curves.
                            If byFile_Header(192) = 24 Then
                                ' Position curves of the first run get byte 1 = c - 16, so slots
                                ' 16 to 20 carry 0 to 4.
                                byCurve_Single_Header(0) = Convert.ToByte(1)
                                byCurve_Single_Header(1) = Convert.ToByte(c - 16)
                                byCurve_Single_Header(2) = Convert.ToByte(8)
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
                                ' With 40 or 48 curves, these five slots are the first run's high
                                ' envelopes.
                                byCurve_Single_Header(0) = Convert.ToByte(1)
                                byCurve_Single_Header(1) = Convert.ToByte(c - 16)
                                byCurve_Single_Header(2) = Convert.ToByte(2)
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

                        ' This applies the same count test to the last three channels of the slot
                        ' 16 to 23 block, which keep byte 0 = 2.
                        Case 21, 22, 23
                            If byFile_Header(192) = 24 Then
                                ' Second-run position curves: c - 21 maps slots 21 to 23 onto 0 to
                                ' 2.
                                byCurve_Single_Header(0) = Convert.ToByte(2)
                                byCurve_Single_Header(1) = Convert.ToByte(c - 21)
                                byCurve_Single_Header(2) = Convert.ToByte(8)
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
                                ' Second-run high envelopes, also indexed from slot 21.
                                byCurve_Single_Header(0) = Convert.ToByte(2)
                                byCurve_Single_Header(1) = Convert.ToByte(c - 21)
                                byCurve_Single_Header(2) = Convert.ToByte(2)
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

                        ' Low envelopes of the first run, present only with bAutoSet(10); c - 24
                        ' gives 0 to 4.
                        Case 24, 25, 26, 27, 28
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 24)
                            byCurve_Single_Header(2) = Convert.ToByte(3)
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

                        ' Low envelopes of the second run; c - 29 gives 0 to 2.
                        Case 29, 30, 31
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 29)
                            byCurve_Single_Header(2) = Convert.ToByte(3)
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

                        ' Bmark envelopes of the first run, slots 32 to 36, indexed from c - 32.
                        Case 32, 33, 34, 35, 36
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 32)
                            byCurve_Single_Header(2) = Convert.ToByte(4)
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

                        ' Bmark envelopes of the second run, slots 37 to 39, indexed from c - 37.
                        Case 37, 38, 39
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 37)
                            byCurve_Single_Header(2) = Convert.ToByte(4)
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

                        ' These position curves follow all the envelope blocks and exist only with
                        ' 48 curves.
                        Case 40, 41, 42, 43, 44
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 40)
                            byCurve_Single_Header(2) = Convert.ToByte(8)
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

                        ' Second-run position curves, slots 45 to 47, with byte 1 taken from c -
                        ' 45.
                        Case 45, 46, 47
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 45)
                            byCurve_Single_Header(2) = Convert.ToByte(8)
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

                    ' With 16 curves, the first address is 208 + 16 * 32 = 720, and curve 15
                    ' starts at 720 + 15 * 512 = 8400. With 48 curves, the first address is 1744
                    ' and the last is 25808.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address += 512
                    End If

                    Hi_Lo_Byte(iFirst_Data_Address)

                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))

                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)

                Next c

            ' In the 9-channel layout, each kind has 10 curves: five with byte 0 = 1 and five with
            ' byte 0 = 2. The possible totals are 20, 30, 50 and 60.
            Case 10
                ' The nine-channel layout, iPlace 10. As in the seven-channel case, byte 0 is
                ' chosen inside each case rather than before the Select.
                For c = 0 To byFile_Header(192) - 1
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)

                    If byFile_Header(193) = 0 Then
                        byCurve_Single_Header(6) = Convert.ToByte(35)
                    Else
                        byCurve_Single_Header(6) = Convert.ToByte(0)
                    End If

                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)

                    Select Case c

                        ' First run of signature curves, with byte 0 = 1. Capacity and setpoints
                        ' come from index c.
                        Case 0, 1, 2, 3, 4
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(c)
                            byCurve_Single_Header(2) = Convert.ToByte(0)
                            Hi_Lo_Byte(map_Capacity(c))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        ' Byte 1 is the index within this run, 0 to 4. Capacity and setpoints use
                        ' the overall channel index, 5 to 9.
                        Case 5, 6, 7, 8, 9
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 5)
                            byCurve_Single_Header(2) = Convert.ToByte(0)
                            Hi_Lo_Byte(map_Capacity(c))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        ' CCMCurve slots 10 to 14, first run; c - 10 gives channels 0 to 4.
                        Case 10, 11, 12, 13, 14
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 10)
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

                        ' CCMCurve slots 15 to 19, second run; c - 15 restarts the index at 0.
                        Case 15, 16, 17, 18, 19
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 15)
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

                        Case 20, 21, 22, 23, 24
                            ' A total of 30 can only be 20 + 10, which means iCaptureMode 5
                            ' without bAutoSet(10). Only then are slots 20 to 29 position curves.
                            ' With 50 or 60 curves, they are high envelopes.
                            If byFile_Header(192) = 30 Then
                                byCurve_Single_Header(0) = Convert.ToByte(1)
                                byCurve_Single_Header(1) = Convert.ToByte(c - 20)
                                byCurve_Single_Header(2) = Convert.ToByte(8)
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
                                byCurve_Single_Header(0) = Convert.ToByte(1)
                                byCurve_Single_Header(1) = Convert.ToByte(c - 20)
                                byCurve_Single_Header(2) = Convert.ToByte(2)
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

                        ' The same 30-curve test as the slots before it, applied to the second
                        ' run. These slots keep byte 0 = 2 and count byte 1 from c - 25.
                        Case 25, 26, 27, 28, 29
                            If byFile_Header(192) = 30 Then
                                byCurve_Single_Header(0) = Convert.ToByte(2)
                                byCurve_Single_Header(1) = Convert.ToByte(c - 25)
                                byCurve_Single_Header(2) = Convert.ToByte(8)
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
                                byCurve_Single_Header(0) = Convert.ToByte(2)
                                byCurve_Single_Header(1) = Convert.ToByte(c - 25)
                                byCurve_Single_Header(2) = Convert.ToByte(2)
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

                        ' Low envelopes start at slot 30 whenever bAutoSet(10) is on, right after
                        ' the 20 signature and CCMCurve slots.
                        Case 30, 31, 32, 33, 34
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 30)
                            byCurve_Single_Header(2) = Convert.ToByte(3)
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

                        ' Second run of low envelopes, with byte 1 taken from c - 35.
                        Case 35, 36, 37, 38, 39
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 35)
                            byCurve_Single_Header(2) = Convert.ToByte(3)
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

                        ' Bmark envelopes of the first run, slots 40 to 44.
                        Case 40, 41, 42, 43, 44
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 40)
                            byCurve_Single_Header(2) = Convert.ToByte(4)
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

                        ' Bmark envelopes of the second run, slots 45 to 49.
                        Case 45, 46, 47, 48, 49
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 45)
                            byCurve_Single_Header(2) = Convert.ToByte(4)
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

                        ' Position curves after all the envelopes, present only with 60 curves.
                        Case 50, 51, 52, 53, 54
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 50)
                            byCurve_Single_Header(2) = Convert.ToByte(8)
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

                        ' Second-run position curves, with byte 1 taken from c - 55.
                        Case 55, 56, 57, 58, 59
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(c - 55)
                            byCurve_Single_Header(2) = Convert.ToByte(8)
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

                    ' With 50 curves, the first address is 208 + 50 * 32 = 1808, and curve 49
                    ' starts at 1808 + 49 * 512 = 26896.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address += 512
                    End If

                    Hi_Lo_Byte(iFirst_Data_Address)

                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))

                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)

                Next c


            ' Only iPlace values of 3, 5, 8 and 10 have a layout. By this point the file already
            ' holds the file header and nothing else. This message is the only sign of the
            ' failure, and no curve headers or data are appended afterwards.
            Case Else
                ' This is the same box and caption Save_Failed shows, so the user sees one dialog
                ' for both an unknown layout and a failed write. Unlike Save_Failed, this path
                ' does not call Delete_Partial_Signature_File, so the header-only file stays on
                ' disk.
                MessageBox.Show("Error Saving Signature.  Please Try Resaving.", "Saving Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select

        ' The data pass has no Case Else. If the layout was not recognised, nothing follows the
        ' file header in the file.
        Select Case iPlace
            ' The data pass for the two-channel layout. The slot ranges below mirror the header
            ' pass case for case. Moving a range in one pass but not the other would put samples
            ' under a header of a different kind.
            Case 3
                ' The curves are written in the same order the header loop assigned their
                ' addresses.
                For c = 0 To byFile_Header(192) - 1
                    ' Each slot in this layout writes exactly one block, so the number of blocks
                    ' equals byte 192. The address of slot c is therefore the first address plus c
                    ' * 512.
                    Select Case c

                        Case 0, 1, 2
                            ' Each curve holds 250 two-byte samples in bytes 0 to 498 and 499 of
                            ' the buffer, which matches the 250 in curve header byte 3. The sample
                            ' index is the start offset plus d / 2. Because d is always even, d /
                            ' 2 is a whole number, even though "/" divides as floating point. The
                            ' start offset is byCurve_Single_Header(6), which the header loop
                            ' above set last. It is the same for every curve in one save, so
                            ' reading it here after the loop gives the right value.
                            For d = 0 To 498 Step 2
                                ' With bRev2 set, the Sigs sample is stored as it stands, with no
                                ' capacity scaling. Without bRev2, it is shifted into the range
                                ' centred on 1024.
                                If bRev2 Then
                                    Hi_Lo_Byte(Sigs(c, byCurve_Single_Header(6) + (d / 2)))
                                Else
                                    ' Without bRev2 the sample is scaled so that zero maps to 1024
                                    ' and plus or minus map_Capacity maps to 2048 or 0. For
                                    ' example, with a capacity of 100, a sample of 50 gives 50 *
                                    ' 1024 / 100 + 1024 = 1536. CInt rounds halves to even, so a
                                    ' sample of 25 at a capacity of 2048 gives 1036.5, which
                                    ' becomes 1036. A zero capacity makes the division or the CInt
                                    ' fail. That error is skipped, so Hi_Lo_Byte is not called and
                                    ' the bytes from the previous Hi_Lo_Byte call are stored
                                    ' instead.
                                    Hi_Lo_Byte(CInt(Sigs(c, byCurve_Single_Header(6) + (d / 2)) * 1024 / map_Capacity(c) + 1024))
                                End If
                                ' Each sample takes two consecutive buffer bytes, so sample n sits
                                ' at d = 2n and 2n + 1. The last sample, n = 249, uses bytes 498
                                ' and 499.
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            ' The whole byCurve_Single_Data array is appended. The header
                            ' addresses step by 512 per curve, so the file lines up only if this
                            ' write is 512 bytes long.
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' CCMCurve slots use the same start offset from header byte 6 as the
                        ' signature slots, so both kinds cover the same sample window.
                        Case 3, 4, 5
                            For d = 0 To 498 Step 2
                                If bRev2 Then
                                    ' The CCMCurve row is the channel index, c - 3. It is scaled
                                    ' by that same channel's capacity.
                                    Hi_Lo_Byte(CCMCurve(c - 3, byCurve_Single_Header(6) + (d / 2)))
                                Else
                                    ' For example, with a capacity of 200 and a CCMCurve sample of
                                    ' -50, the value is -50 * 1024 / 200 + 1024 = 768.
                                    Hi_Lo_Byte(CInt(CCMCurve(c - 3, byCurve_Single_Header(6) + (d / 2)) * 1024 / map_Capacity(c - 3) + 1024))
                                End If
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        Case 6, 7, 8
                            ' This is the same curve-count test as in the header loop. It keeps
                            ' the data written here matching the type byte written in the header
                            ' for these slots.
                            If byFile_Header(192) = 9 Then
                                For d = 0 To 498 Step 2
                                    ' Position and envelope curves always start at sample 35,
                                    ' whatever header byte 6 says. They are stored as they are,
                                    ' without the capacity scaling, whether or not bRev2 is set.
                                    Hi_Lo_Byte(PosCurve(c - 6, 35 + (d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            Else
                                ' HighEnvelope row c - 6 fills slots 6 to 8 when the curve count
                                ' is 15 or 18.
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 6, 35 + (d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            End If
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' Low envelopes, rows 0 to 2, taken from samples 35 to 284.
                        Case 9, 10, 11
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(c - 9, 35 + (d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' Bmark envelopes, rows 0 to 2, from the same fixed window starting at 35.
                        Case 12, 13, 14
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(c - 12, 35 + (d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' These position curves are reached only with 18 curves, after all three
                        ' envelope blocks.
                        Case 15, 16, 17
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(c - 15, 35 + (d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                    End Select

                Next c

            ' The data pass for the four-channel layout, in the same slot order as its header
            ' pass.
            Case 5
                For c = 0 To byFile_Header(192) - 1
                    Select Case c

                        Case 0, 1, 2, 3, 4
                            ' This is the same sample conversion as in the 2-channel layout, over
                            ' channels 0 to 4.
                            For d = 0 To 498 Step 2
                                If bRev2 Then
                                    Hi_Lo_Byte(Sigs(c, byCurve_Single_Header(6) + (d / 2)))
                                Else
                                    Hi_Lo_Byte(CInt(Sigs(c, byCurve_Single_Header(6) + (d / 2)) * 1024 / map_Capacity(c) + 1024))
                                End If
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' The CCMCurve row and the capacity both use c - 5. Slot 7, for example,
                        ' reads row 2 and scales it by map_Capacity(2).
                        Case 5, 6, 7, 8, 9
                            For d = 0 To 498 Step 2
                                If bRev2 Then
                                    Hi_Lo_Byte(CCMCurve(c - 5, byCurve_Single_Header(6) + (d / 2)))
                                Else
                                    Hi_Lo_Byte(CInt(CCMCurve(c - 5, byCurve_Single_Header(6) + (d / 2)) * 1024 / map_Capacity(c - 5) + 1024))
                                End If
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        Case 10, 11, 12, 13, 14
                            ' This is the same count test as in the header loop for slots 10 to
                            ' 14.
                            If byFile_Header(192) = 15 Then
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(c - 10, 35 + (d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            Else
                                ' HighEnvelope rows 0 to 4 are used when the count is 25 or 30.
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 10, 35 + (d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            End If
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' Low envelopes, rows c - 15, present only with bAutoSet(10).
                        Case 15, 16, 17, 18, 19
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(c - 15, 35 + (d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' Bmark envelopes, rows c - 20.
                        Case 20, 21, 22, 23, 24
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(c - 20, 35 + (d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' Position curves, rows c - 25, reached only with 30 curves.
                        Case 25, 26, 27, 28, 29
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(c - 25, 35 + (d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                    End Select

                Next c

            ' The data pass for the seven-channel layout. The header pass splits each kind into
            ' runs of five and three, but this pass takes each kind as one range of eight. The row
            ' index here is c minus the start of that whole range.
            Case 8
                For c = 0 To byFile_Header(192) - 1
                    Select Case c

                        ' Sigs rows 0 to 7 span both runs of channels. Their headers split them
                        ' into byte 0 = 1 and byte 0 = 2, but the data takes them in one sequence.
                        Case 0, 1, 2, 3, 4, 5, 6, 7

                            For d = 0 To 498 Step 2
                                If bRev2 Then
                                    Hi_Lo_Byte(Sigs(c, byCurve_Single_Header(6) + (d / 2)))
                                Else
                                    Hi_Lo_Byte(CInt(Sigs(c, byCurve_Single_Header(6) + (d / 2)) * 1024 / map_Capacity(c) + 1024))
                                End If
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' CCMCurve rows 0 to 7 come from c - 8, and each row is scaled by the
                        ' capacity of the same row.
                        Case 8, 9, 10, 11, 12, 13, 14, 15

                            For d = 0 To 498 Step 2
                                If bRev2 Then
                                    Hi_Lo_Byte(CCMCurve(c - 8, byCurve_Single_Header(6) + (d / 2)))
                                Else
                                    Hi_Lo_Byte(CInt(CCMCurve(c - 8, byCurve_Single_Header(6) + (d / 2)) * 1024 / map_Capacity(c - 8) + 1024))
                                End If
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        Case 16, 17, 18, 19, 20, 21, 22, 23
                            ' A count of 24 is the same test as in the header loop, so slots 16 to
                            ' 23 hold PosCurve samples only when their headers say type 8.
                            If byFile_Header(192) = 24 Then
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(c - 16, 35 + (d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            Else
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 16, 35 + (d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            End If
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' Low envelopes, rows 0 to 7 from c - 24, covering both header runs, slots
                        ' 24 to 28 and 29 to 31.
                        Case 24, 25, 26, 27, 28, 29, 30, 31
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(c - 24, 35 + (d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' Bmark envelopes, rows 0 to 7 from c - 32.
                        Case 32, 33, 34, 35, 36, 37, 38, 39
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(c - 32, 35 + (d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' Position curves, rows 0 to 7, reached only with 48 curves.
                        Case 40, 41, 42, 43, 44, 45, 46, 47
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(c - 40, 35 + (d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                    End Select

                Next c


            ' The data pass for the nine-channel layout, which takes each kind as one range of
            ' ten.
            Case 10
                For c = 0 To byFile_Header(192) - 1
                    Select Case c

                        ' Sigs rows 0 to 9 are read straight by c, across both runs of five
                        ' channels.
                        Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9
                            For d = 0 To 498 Step 2
                                If bRev2 Then
                                    Hi_Lo_Byte(Sigs(c, byCurve_Single_Header(6) + (d / 2)))
                                Else
                                    Hi_Lo_Byte(CInt(Sigs(c, byCurve_Single_Header(6) + (d / 2)) * 1024 / map_Capacity(c) + 1024))
                                End If
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' CCMCurve rows 0 to 9 via c - 10, each scaled by map_Capacity of the same
                        ' row.
                        Case 10, 11, 12, 13, 14, 15, 16, 17, 18, 19
                            For d = 0 To 498 Step 2
                                If bRev2 Then
                                    Hi_Lo_Byte(CCMCurve(c - 10, byCurve_Single_Header(6) + (d / 2)))
                                Else
                                    Hi_Lo_Byte(CInt(CCMCurve(c - 10, byCurve_Single_Header(6) + (d / 2)) * 1024 / map_Capacity(c - 10) + 1024))
                                End If
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        Case 20, 21, 22, 23, 24, 25, 26, 27, 28, 29
                            ' A count of 30 is the same test as in the header loop for slots 20 to
                            ' 29.
                            If byFile_Header(192) = 30 Then
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(c - 20, 35 + (d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            Else
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 20, 35 + (d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            End If
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' Low envelopes, rows c - 30.
                        Case 30, 31, 32, 33, 34, 35, 36, 37, 38, 39
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(c - 30, 35 + (d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' Bmark envelopes, rows c - 40.
                        Case 40, 41, 42, 43, 44, 45, 46, 47, 48, 49
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(c - 40, 35 + (d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' Position curves, rows c - 50, reached only with 60 curves.
                        Case 50, 51, 52, 53, 54, 55, 56, 57, 58, 59
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(c - 50, 35 + (d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                    End Select

                Next c


        End Select
        ' Leaves before the handler label, so a save that finishes normally does not run the
        ' delete call or the error message below.
        Exit Sub

' On Error GoTo sends each raised error here, whichever stage of the save raised it.
Save_Failed:
        ' Only a failed create or write of the file ends the save; any other error resumes at the
        ' next statement.
        If Not Is_File_Error(Err.GetException()) Then Resume Next
        ' Passes the same path every write in this save used, so the file removed is the one this
        ' call was building.
        Delete_Partial_Signature_File(sFileName)
        ' There is no Resume after this point, so the method ends here, and any curve headers or
        ' data not yet written are never appended.
        MessageBox.Show("Error Saving Signature.  Please Try Resaving.", "Saving Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub


End Class
