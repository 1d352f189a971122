' Writes a binary signature file under Data_Dir\DataLog\Signature, named from the current time, in
' three passes: one file header from byFile_Header, then one curve header per curve from
' byCurve_Single_Header, then one data block per curve from byCurve_Single_Data. The curve count
' at header byte 192 comes from iChannels_To_Draw, bAutoSet(10) and iCaptureMode, and the sum of
' header bytes 188 to 191 picks which of four layouts both later passes follow. The header pass
' and the data pass must group curve indexes the same way, because each curve header stores the
' offset where its data block is expected. Hi_Lo_Byte returns its result through the shared
' Hi_Low_Byte_Return, so each call must be read before the next one. Any runtime error after the
' handler is armed deletes the partial file and shows a message.
Partial Public Class Signature
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the current signatures and their companion curves as a new file and returns nothing.
    ''' Callers must have filled Sigs, CCMCurve, HighEnvelope, LowEnvelope, BmarkEnvelope, PosCurve,
    ''' Map and iSetpoints_Raw for every row the chosen layout reads. The method never sizes
    ''' byFile_Header, byCurve_Single_Header or byCurve_Single_Data and never clears the bytes it
    ''' leaves unset, so their lengths and leftover contents from earlier use go into the file as
    ''' they are.
    ''' </summary>
    Public Sub Save_Auto_Signature_File()
        Dim Auto_Signature_File As String

        ' The folder is created on demand, so the first save on a machine works. This runs before
        ' the error handler is armed, so a failure to create the folder is raised to the caller
        ' instead of reaching the Save_Error message.
        If Not My.Computer.FileSystem.DirectoryExists(Data_Dir & "\DataLog\Signature") Then
            My.Computer.FileSystem.CreateDirectory(Data_Dir & "\DataLog\Signature")
        End If


        ' The time is read once into Save_Time, so all six parts come from the same instant.
        ' Reading DateTime.Now separately for each part could mix values from both sides of a
        ' second or minute boundary.
        Dim Save_Time As DateTime = DateTime.Now
        ' time_formated is a shared array. Its first six slots hold the numeric parts and slot 6
        ' holds the joined text. The parts are not zero padded: a month of 3 becomes "3", not
        ' "03". File names therefore vary in width and do not sort by time when compared as text.
        time_formated(0) = Save_Time.Year
        time_formated(1) = Save_Time.Month
        time_formated(2) = Save_Time.Day
        time_formated(3) = Save_Time.Hour
        time_formated(4) = Save_Time.Minute
        time_formated(5) = Save_Time.Second
        ' Parts are joined as year-month-day, a space, then hour-minute-second with dashes, so the
        ' name contains no colon, which Windows file names cannot hold. Two saves in the same
        ' second produce the same name. The header write below uses append False, so the later
        ' save replaces the earlier file.
        time_formated(6) = time_formated(0) & "-" & time_formated(1) & "-" & time_formated(2) & " " & time_formated(3) & "-" & time_formated(4) & "-" & time_formated(5)

        ' The full path is Data_Dir\DataLog\Signature\A-<time>.swsx. The error handler passes this
        ' same variable to Delete_Partial_Signature_File, so it has to be assigned before the
        ' handler is armed, as it is here.
        Auto_Signature_File = Data_Dir & "\DataLog\Signature\" & "A-" & time_formated(6) & ".swsx"

        'Curve_Counter
        'Byte 0: Plot ID = 1
        'Byte 1: Curve ID 0,1,2 - First Channel
        'Byte 2: CountS
        'Byte 3-4: Points = 250
        'Byte 5-6: Stride (is the normal size = 2)
        'Byte 7: Reserve
        'Byte 8: DP
        'Byte 9-10: Type
        'Byte 11-12: Show (Curve is shown)
        'Byte 13-14: XPoint (Reading Point)
        'Byte 15-16: YPoint 2 (Upper Reading)
        'Byte 17-18: YPoint 1 (PosCurve)
        'Byte 19-20: YPoint 0 (Lower Reading)

        Dim bytes_read As Integer
        Dim curve_ID As Integer
        Dim Data_Curve_Size As Integer
        ' From here on, any runtime error stops the save, removes the partly written file and
        ' shows an error message. This includes a Convert.ToByte on a value outside 0 to 255 and a
        ' failed append. Any code added below this line behaves the same way.
        On Error GoTo Save_Error
        curve_ID = 0
        bytes_read = 0

        ' Header bytes 0 to 3 are the first two bytes StrToByteArray returns for the two-letter
        ' text, followed by 1 and 0. Only indexes 0 and 1 of byHold are copied. A result shorter
        ' than two bytes raises IndexOutOfRangeException, which jumps to Save_Error.
        byHold = StrToByteArray("TT")
        byFile_Header(0) = byHold(0)
        byFile_Header(1) = byHold(1)
        byFile_Header(2) = Convert.ToByte(1)
        byFile_Header(3) = Convert.ToByte(0)

        ' Bytes 4 to 7 take indexes 0 to 3 of the result. Each text field from here on is copied
        ' index by index into a fixed slot. A longer result is cut at the slot width, and a
        ' shorter one raises an index error that ends the save.
        byHold = StrToByteArray("SLIM")
        byFile_Header(4) = byHold(0)
        byFile_Header(5) = byHold(1)
        byFile_Header(6) = byHold(2)
        byFile_Header(7) = byHold(3)

        ' This is the slot at 24 to 35, twelve bytes: byHold index N lands at N + 24, so index 0
        ' goes to 8 + 16 and index 11 to 19 + 16. Bytes 8 to 23 are not written anywhere in this
        ' method and keep whatever byFile_Header already held.
        byHold = StrToByteArray("COMPANY NAME")
        byFile_Header(8 + 16) = byHold(0)
        byFile_Header(9 + 16) = byHold(1)
        byFile_Header(10 + 16) = byHold(2)
        byFile_Header(11 + 16) = byHold(3)
        byFile_Header(12 + 16) = byHold(4)
        byFile_Header(13 + 16) = byHold(5)
        byFile_Header(14 + 16) = byHold(6)
        byFile_Header(15 + 16) = byHold(7)
        byFile_Header(16 + 16) = byHold(8)
        byFile_Header(17 + 16) = byHold(9)
        byFile_Header(18 + 16) = byHold(10)
        byFile_Header(19 + 16) = byHold(11)

        ' This is the slot at 56 to 63, eight bytes (24 + 32 through 31 + 32). The gap at 36 to 55
        ' is left as it was.
        byHold = StrToByteArray("DIE NAME")
        byFile_Header(24 + 32) = byHold(0)
        byFile_Header(25 + 32) = byHold(1)
        byFile_Header(26 + 32) = byHold(2)
        byFile_Header(27 + 32) = byHold(3)
        byFile_Header(28 + 32) = byHold(4)
        byFile_Header(29 + 32) = byHold(5)
        byFile_Header(30 + 32) = byHold(6)
        byFile_Header(31 + 32) = byHold(7)

        ' This is the slot at 76 to 86, eleven bytes (40 + 36 through 50 + 36). Bytes 64 to 75 are
        ' left untouched.
        byHold = StrToByteArray("PART NUMBER")
        byFile_Header(40 + 36) = byHold(0)
        byFile_Header(41 + 36) = byHold(1)
        byFile_Header(42 + 36) = byHold(2)
        byFile_Header(43 + 36) = byHold(3)
        byFile_Header(44 + 36) = byHold(4)
        byFile_Header(45 + 36) = byHold(5)
        byFile_Header(46 + 36) = byHold(6)
        byFile_Header(47 + 36) = byHold(7)
        byFile_Header(48 + 36) = byHold(8)
        byFile_Header(49 + 36) = byHold(9)
        byFile_Header(50 + 36) = byHold(10)

        ' This is the slot at 108 to 123, sixteen bytes and the widest text slot in the header.
        ' Bytes 87 to 107 are left untouched.
        byHold = StrToByteArray("SIGNATURE REMARK")
        byFile_Header(60 + 48) = byHold(0)
        byFile_Header(61 + 48) = byHold(1)
        byFile_Header(62 + 48) = byHold(2)
        byFile_Header(63 + 48) = byHold(3)
        byFile_Header(64 + 48) = byHold(4)
        byFile_Header(65 + 48) = byHold(5)
        byFile_Header(66 + 48) = byHold(6)
        byFile_Header(67 + 48) = byHold(7)
        byFile_Header(68 + 48) = byHold(8)
        byFile_Header(69 + 48) = byHold(9)
        byFile_Header(70 + 48) = byHold(10)
        byFile_Header(71 + 48) = byHold(11)
        byFile_Header(72 + 48) = byHold(12)
        byFile_Header(73 + 48) = byHold(13)
        byFile_Header(74 + 48) = byHold(14)
        byFile_Header(75 + 48) = byHold(15)

        ' This is the slot at 184 to 187, four bytes, and bytes 124 to 183 are left untouched. The
        ' save time built above goes only into the file name. This slot receives the bytes of the
        ' four-letter literal.
        byHold = StrToByteArray("DATE")
        byFile_Header(60 + 124) = byHold(0)
        byFile_Header(61 + 124) = byHold(1)
        byFile_Header(62 + 124) = byHold(2)
        byFile_Header(63 + 124) = byHold(3)

        ' Total_Curve_Counter becomes header byte 192, the number of curve headers and data blocks
        ' written below. Each count must match the case labels in both later passes. In the header
        ' pass, an index with no matching case repeats the previous curve's bytes. In the data
        ' pass, it appends no block.
        Dim Total_Curve_Counter As Integer
        ' Bytes 188 to 191 hold four values whose sum, read back below as Data_Curve_Size, picks
        ' the layout: 2+1+0+0 = 3, 4+1+0+0 = 5, 4+1+2+1 = 8 and 4+1+4+1 = 10. Any other
        ' iChannels_To_Draw value leaves bytes 188 to 192 as the shared array last held them, and
        ' the rest of the method follows those older bytes.
        Select Case iChannels_To_Draw
            ' The count here is base 6, plus 9 when bAutoSet(10) is set, plus 3 when iCaptureMode
            ' is 5, giving 6, 9, 15 or 18. A count of exactly 9 is the one that later makes the
            ' third group of curves position curves rather than high envelopes.
            Case 2
                byFile_Header(60 + 128) = 2
                byFile_Header(61 + 128) = 1
                byFile_Header(62 + 128) = 0
                byFile_Header(63 + 128) = 0
                Total_Curve_Counter = 6
                If bAutoSet(10) Then
                    Total_Curve_Counter = Total_Curve_Counter + 9
                End If
                If iCaptureMode = 5 Then
                    Total_Curve_Counter = Total_Curve_Counter + 3
                End If
                ' Convert.ToByte cannot overflow here, since 18 is the largest count this case
                ' produces.
                byFile_Header(192) = Convert.ToByte(Total_Curve_Counter)
            ' The count here is base 10, plus 15 and plus 5: 10, 15, 25 or 30. In this layout a
            ' count of 15 puts position curves in the third group.
            Case 4
                byFile_Header(60 + 128) = 4
                byFile_Header(61 + 128) = 1
                byFile_Header(62 + 128) = 0
                byFile_Header(63 + 128) = 0
                Total_Curve_Counter = 10
                If bAutoSet(10) Then
                    Total_Curve_Counter = Total_Curve_Counter + 15
                End If
                If iCaptureMode = 5 Then
                    Total_Curve_Counter = Total_Curve_Counter + 5
                End If
                byFile_Header(192) = Convert.ToByte(Total_Curve_Counter)
            ' The count here is base 16, plus 24 and plus 8: 16, 24, 40 or 48. Each kind of curve
            ' has eight members, five under program counter 1 and three under 2. A count of 24
            ' puts position curves in the third group.
            Case 7
                byFile_Header(60 + 128) = 4
                byFile_Header(61 + 128) = 1
                byFile_Header(62 + 128) = 2
                byFile_Header(63 + 128) = 1
                Total_Curve_Counter = 16
                If bAutoSet(10) Then
                    Total_Curve_Counter = Total_Curve_Counter + 24
                End If
                If iCaptureMode = 5 Then
                    Total_Curve_Counter = Total_Curve_Counter + 8
                End If
                byFile_Header(192) = Convert.ToByte(Total_Curve_Counter)

            ' The count here is base 20, plus 30 and plus 10: 20, 30, 50 or 60, with ten curves of
            ' each kind, five per program counter. A count of 30 puts position curves in the third
            ' group. The largest value, 60, is well inside the 0 to 255 range that Convert.ToByte
            ' accepts.
            Case 9
                byFile_Header(60 + 128) = 4
                byFile_Header(61 + 128) = 1
                byFile_Header(62 + 128) = 4
                byFile_Header(63 + 128) = 1
                Total_Curve_Counter = 20
                If bAutoSet(10) Then
                    Total_Curve_Counter = Total_Curve_Counter + 30
                End If
                If iCaptureMode = 5 Then
                    Total_Curve_Counter = Total_Curve_Counter + 10
                End If
                byFile_Header(192) = Convert.ToByte(Total_Curve_Counter)
        End Select

        ' Byte 193 is cleared explicitly. It is the last file header byte this method sets.
        byFile_Header(193) = Convert.ToByte(0)


        ' Append False creates or truncates the file, so this write must stay first, because every
        ' later write appends. The whole byFile_Header array is written, so its length, set
        ' elsewhere, fixes how many bytes come before the curve headers. The data offsets below
        ' start at 208 + 32 per curve, so they line up with the blocks when this array holds 208
        ' bytes and each curve header holds 32.
        My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byFile_Header, False)

        ' ReDim without Preserve replaces both arrays with zero-filled ones sized from byte 192.
        ' With 18 curves, byCurve_Header becomes 19 by 32 and byCurve_Data becomes 19 by 285 by 2.
        ' The upper bound of 284 equals the last sample index the data pass reads, 35 + 498 / 2.
        ReDim byCurve_Header(byFile_Header(192), 31)
        ReDim byCurve_Data(byFile_Header(192), 284, 1)
        ' The sum of the four channel bytes set by the iChannels_To_Draw Select, which can only be
        ' 3, 5, 8 or 10 when one of its cases ran.
        Data_Curve_Size = byFile_Header(188) + byFile_Header(189) + byFile_Header(190) + byFile_Header(191)
        ' Header pass. Each branch walks curve indexes 0 to count - 1, fills byCurve_Single_Header
        ' and appends it. The buffer is shared and never cleared between curves. Any byte a case
        ' does not set, such as those past 22, or byte 0 in branches that set it per case, carries
        ' over from the previous curve or from an earlier save.
        Select Case Data_Curve_Size
            Case 3 'One Channel Selected
                ' The bound is read back from byte 192, which was set together with
                ' Total_Curve_Counter above. Byte minus the Integer 1 gives an Integer, so a count
                ' of 0 makes the bound -1 and the loop writes no headers.
                For c = 0 To byFile_Header(192) - 1

                    ' Byte 0 and bytes 3 to 8 are the same for every curve in the one- and
                    ' two-channel layouts, so they are set before the Select. Bytes 3 and 4 give
                    ' 250, the number of samples the data pass writes per curve, since d runs 0 to
                    ' 498 in steps of 2. Byte 6 is 35, which equals the first sample index the
                    ' data pass reads.
                    byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)
                    byCurve_Single_Header(6) = Convert.ToByte(35)
                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    ' Hardware_DP_Int must lie in 0 to 255 for Convert.ToByte. Outside that range
                    ' the save stops with an error message.
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)
                    ' Index groups in this layout, with the value written to byte 2: 0 to 2
                    ' signatures (0), 3 to 5 (1), 6 to 8 (8 or 2), 9 to 11 (3), 12 to 14 (4), 15
                    ' to 17 (8). Byte 1 restarts at 0 in each group, so curve 7 gets byte 1 = 1.
                    ' The data pass reads Sigs, CCMCurve, PosCurve or HighEnvelope, LowEnvelope,
                    ' BmarkEnvelope and PosCurve over the same ranges, so both groupings must
                    ' change together.
                    Select Case c
                        Case 0, 1, 2
                            byCurve_Single_Header(1) = Convert.ToByte(c) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(0)
                            ' Only signature curves carry settings. Bytes 9 to 18 take Map(c, 21),
                            ' then iSetpoints_Raw(c, 2), (c, 1), (c, 0) and (c, 3), in that order.
                            ' Each value goes through Hi_Lo_Byte, and its two entries in
                            ' Hi_Low_Byte_Return are read before the next call overwrites them. An
                            ' entry outside 0 to 255 makes Convert.ToByte throw, and the save
                            ' stops.
                            Hi_Lo_Byte(Map(c, 21))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' Companion curves carry no settings, so bytes 9 to 20 are zero. Only byte
                        ' 1, the position within the group (c - 3), and byte 2, set to 1, tell
                        ' these headers apart.
                        Case 3, 4, 5
                            byCurve_Single_Header(1) = Convert.ToByte(c - 3) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 6, 7, 8
                            ' With exactly 9 curves (capture mode 5 without bAutoSet(10)), this
                            ' group holds position curves and gets byte 2 = 8. With 15 or 18 it
                            ' holds high envelopes and gets byte 2 = 2. With 6 the loop never gets
                            ' here. The data pass applies the same test on byte 192 to choose its
                            ' source array.
                            If byFile_Header(192) = 9 Then
                                byCurve_Single_Header(1) = Convert.ToByte(c - 6) 'Which Curve
                                byCurve_Single_Header(2) = Convert.ToByte(8)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(1) = Convert.ToByte(c - 6) 'Which Curve
                                byCurve_Single_Header(2) = Convert.ToByte(2)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If
                        ' This group exists only with 15 or 18 curves. With 6 or 9 the loop ends
                        ' before reaching these indexes.
                        Case 9, 10, 11
                            byCurve_Single_Header(1) = Convert.ToByte(c - 9) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(3)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' This is the group whose data comes from BmarkEnvelope, with byte 2 = 4.
                        ' It too is present only with 15 or 18 curves.
                        Case 12, 13, 14
                            byCurve_Single_Header(1) = Convert.ToByte(c - 12) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(4)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' Reached only with 18 curves. This second set of position curves uses the
                        ' same byte 2 value, 8, that indexes 6 to 8 get when the count is 9.
                        Case 15, 16, 17 'Reserved for the Ch.1 curve ChartPos
                            byCurve_Single_Header(1) = Convert.ToByte(c - 15) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(8)      'CountF (afterwards) (point to next curve)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                    End Select
                    ' The first data block starts after 208 bytes plus one 32-byte header per
                    ' curve, and each later block starts 512 bytes further on. With 6 curves: 208
                    ' + 6 * 32 = 400 for curve 0, then 912, 1424, 1936, 2448 and 2960.
                    ' iFirst_Data_Address is a shared field, so it is reset at c = 0 instead of
                    ' continuing from a previous save.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512

                    End If
                    ' The address goes into bytes 21 and 22 through Hi_Lo_Byte. The largest
                    ' address any layout produces is 208 + 1920 + 59 * 512 = 32336 for curve 59 of
                    ' 60, which stays below 65536.
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))
                    ' Append True adds this header after the file header and the headers already
                    ' written, so headers land in index order. The whole array is written, so its
                    ' length, set elsewhere, is the header size that the 32-per-curve offset
                    ' arithmetic relies on.
                    My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Header, True)

                Next
            ' Two-channel layout with 10, 15, 25 or 30 curves. Groups widen from three indexes to
            ' five: 0 to 4 signatures, 5 to 9 (byte 2 = 1), 10 to 14 position curves or high
            ' envelopes, 15 to 19 (3), 20 to 24 (4) and 25 to 29 (8). Byte 0 is still 1 for every
            ' curve.
            Case 5 '2 Channels Selected
                For c = 0 To byFile_Header(192) - 1

                    byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)
                    byCurve_Single_Header(6) = Convert.ToByte(35)
                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)
                    Select Case c
                        ' As in the one-channel branch, only the five signature curves get Map and
                        ' iSetpoints_Raw values, read at row c, so rows 0 to 4 of both must be
                        ' filled.
                        Case 0, 1, 2, 3, 4
                            byCurve_Single_Header(1) = Convert.ToByte(c) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(0)
                            Hi_Lo_Byte(Map(c, 21))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 5, 6, 7, 8, 9
                            byCurve_Single_Header(1) = Convert.ToByte(c - 5) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 10, 11, 12, 13, 14
                            ' A count of 15 means capture mode 5 without bAutoSet(10), so the
                            ' third group holds position curves (8). With 25 or 30 it holds high
                            ' envelopes (2). With 10 the loop stops at index 9.
                            If byFile_Header(192) = 15 Then
                                byCurve_Single_Header(1) = Convert.ToByte(c - 10) 'Which Curve
                                byCurve_Single_Header(2) = Convert.ToByte(8)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(1) = Convert.ToByte(c - 10) 'Which Curve
                                byCurve_Single_Header(2) = Convert.ToByte(2)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If
                        ' Indexes 15 and up exist only with 25 or 30 curves, and 25 to 29 only
                        ' with 30.
                        Case 15, 16, 17, 18, 19
                            byCurve_Single_Header(1) = Convert.ToByte(c - 15) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(3)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 20, 21, 22, 23, 24
                            byCurve_Single_Header(1) = Convert.ToByte(c - 20) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(4)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 25, 26, 27, 28, 29
                            byCurve_Single_Header(1) = Convert.ToByte(c - 25) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(8)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                    End Select
                    ' Offsets work as in the one-channel branch. With 30 curves, curve 0 starts at
                    ' 208 + 960 = 1168 and curve 29 at 1168 + 29 * 512 = 16016.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512

                    End If
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))
                    My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Header, True)

                Next
            ' Three-channel layout with 16, 24, 40 or 48 curves. Byte 0 changes within each kind,
            ' so it is set inside every case rather than before the Select. Each kind has five
            ' curves with byte 0 = 1 followed by three with byte 0 = 2, and byte 1 restarts at 0
            ' in each of those sub-groups.
            Case 8 '3 Channels Selected
                For c = 0 To byFile_Header(192) - 1

                    ' Bytes 3 to 8 are shared by all curves here. Byte 0 is left to each case
                    ' below.
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)
                    byCurve_Single_Header(6) = Convert.ToByte(35)
                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)
                    Select Case c
                        ' Curves 0 to 7 are all signatures and take settings from rows 0 to 7 of
                        ' Map and iSetpoints_Raw, so all eight rows must be filled.
                        Case 0, 1, 2, 3, 4
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(0)
                            Hi_Lo_Byte(Map(c, 21))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' Program-2 signatures. Byte 0 = 2 and byte 1 = c - 5, so curve 6 is
                        ' stored as program 2, curve 1. Its settings still come from row 6, not
                        ' row 1.
                        Case 5, 6, 7
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 5) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(0)
                            Hi_Lo_Byte(Map(c, 21))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' Companion curves 8 to 15 all get byte 2 = 1. Byte 0 and byte 1 split
                        ' five plus three as for the signatures, so curve 14 is stored as program
                        ' 2, curve 1.
                        Case 8, 9, 10, 11, 12
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 8) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 13, 14, 15
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 13) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 16, 17, 18, 19, 20
                            ' A count of 24 (capture mode 5 without bAutoSet(10)) makes indexes 16
                            ' to 23 position curves (8). With 40 or 48 they are high envelopes
                            ' (2). With 16 the loop ends at 15. Both sub-groups, 16 to 20 and 21
                            ' to 23, test the same condition, so all eight stay the same kind as
                            ' each other and as the data pass.
                            If byFile_Header(192) = 24 Then
                                byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                                byCurve_Single_Header(1) = Convert.ToByte(c - 16) 'Which Curve
                                byCurve_Single_Header(2) = Convert.ToByte(8)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                                byCurve_Single_Header(1) = Convert.ToByte(c - 16) 'Which Curve
                                byCurve_Single_Header(2) = Convert.ToByte(2)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If
                        ' Program-2 counterpart of the previous group. Because it uses the same
                        ' test on byte 192, its three curves always have the same byte 2 as the
                        ' five before them.
                        Case 21, 22, 23
                            If byFile_Header(192) = 24 Then
                                byCurve_Single_Header(0) = Convert.ToByte(2) 'Program Counter
                                byCurve_Single_Header(1) = Convert.ToByte(c - 21) 'Which Curve
                                byCurve_Single_Header(2) = Convert.ToByte(8)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(0) = Convert.ToByte(2) 'Program Counter
                                byCurve_Single_Header(1) = Convert.ToByte(c - 21) 'Which Curve
                                byCurve_Single_Header(2) = Convert.ToByte(2)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If
                        ' Indexes 24 and up exist only with 40 or 48 curves, and 40 to 47 only
                        ' with 48. The same five-plus-three pattern repeats with byte 2 = 3, then
                        ' 4, then 8.
                        Case 24, 25, 26, 27, 28
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 24) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(3)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 29, 30, 31
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 29) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(3)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 32, 33, 34, 35, 36
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 32) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(4)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 37, 38, 39
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 37) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(4)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 40, 41, 42, 43, 44
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 40) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(8)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 45, 46, 47
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 45) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(8)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                    End Select
                    ' Offsets work as in the other branches. With 48 curves, curve 0 starts at 208
                    ' + 1536 = 1744 and curve 47 at 1744 + 47 * 512 = 25808.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512

                    End If
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))
                    My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Header, True)

                Next
            ' Four-channel layout with 20, 30, 50 or 60 curves. Every kind has ten curves, five
            ' with byte 0 = 1 and five with byte 0 = 2, so the groups step by five and byte 1 runs
            ' 0 to 4 in each.
            Case 10 '4 Channels Selected
                For c = 0 To byFile_Header(192) - 1

                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)
                    byCurve_Single_Header(6) = Convert.ToByte(35)
                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)
                    Select Case c
                        ' Signature curves 0 to 4 use rows 0 to 4 of Map and iSetpoints_Raw.
                        ' Together with the next group, rows 0 to 9 must be filled.
                        Case 0, 1, 2, 3, 4
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(0)
                            Hi_Lo_Byte(Map(c, 21))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' Program-2 signatures. The settings row is c, not the stored curve
                        ' number, so curve 7 reads row 7 but is stored as program 2, curve 2.
                        Case 5, 6, 7, 8, 9
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 5) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(0)
                            Hi_Lo_Byte(Map(c, 21))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2))
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1))
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0))
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3))
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' Companion curves 10 to 19 get byte 2 = 1, five per program counter.
                        Case 10, 11, 12, 13, 14
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 10) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 15, 16, 17, 18, 19
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 15) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 20, 21, 22, 23, 24
                            ' A count of 30 (capture mode 5 without bAutoSet(10)) turns indexes 20
                            ' to 29 into position curves (8). With 50 or 60 they are high
                            ' envelopes (2). With 20 the loop stops at 19.
                            If byFile_Header(192) = 30 Then
                                byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                                byCurve_Single_Header(1) = Convert.ToByte(c - 20) 'Which Curve
                                byCurve_Single_Header(2) = Convert.ToByte(8)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                                byCurve_Single_Header(1) = Convert.ToByte(c - 20) 'Which Curve
                                byCurve_Single_Header(2) = Convert.ToByte(2)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If
                        ' Program-2 half of the same kind, using the same count test so all ten
                        ' curves agree with each other and with the data pass.
                        Case 25, 26, 27, 28, 29
                            If byFile_Header(192) = 30 Then
                                byCurve_Single_Header(0) = Convert.ToByte(2) 'Program Counter
                                byCurve_Single_Header(1) = Convert.ToByte(c - 25) 'Which Curve
                                byCurve_Single_Header(2) = Convert.ToByte(8)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(0) = Convert.ToByte(2) 'Program Counter
                                byCurve_Single_Header(1) = Convert.ToByte(c - 25) 'Which Curve
                                byCurve_Single_Header(2) = Convert.ToByte(2)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                                byCurve_Single_Header(10) = Convert.ToByte(0)
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                                byCurve_Single_Header(12) = Convert.ToByte(0)
                                byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If
                        ' Indexes 30 to 49 appear only with 50 or 60 curves, and 50 to 59 only
                        ' with 60.
                        Case 30, 31, 32, 33, 34
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 30) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(3)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 35, 36, 37, 38, 39
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 35) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(3)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 40, 41, 42, 43, 44
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 40) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(4)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 45, 46, 47, 48, 49
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 45) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(4)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 50, 51, 52, 53, 54
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 50) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(8)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 55, 56, 57, 58, 59
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Program Counter
                            byCurve_Single_Header(1) = Convert.ToByte(c - 55) 'Which Curve
                            byCurve_Single_Header(2) = Convert.ToByte(8)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'Type
                            byCurve_Single_Header(10) = Convert.ToByte(0)
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Show (Curve is shown)
                            byCurve_Single_Header(12) = Convert.ToByte(0)
                            byCurve_Single_Header(13) = Convert.ToByte(0) 'XPoint (Reading Point)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0) 'YPoint 2 (Upper Reading)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0) 'YPoint 1 (PosCurve)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0) 'YPoint 0 (Lower Reading)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                    End Select
                    ' With 60 curves the first block is at 208 + 1920 = 2128, the largest first
                    ' offset any layout produces.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512

                    End If
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))
                    My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Header, True)

                Next
            ' A sum other than 3, 5, 8 or 10 shows this message, but the method neither stops nor
            ' deletes anything. The file header already written stays on disk, the data Select
            ' below matches no case, and the method returns through Exit Sub.
            Case Else
                MessageBox.Show("Error Saving Signature.  Please Try Resaving.", "Saving Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Select

        ' Data pass. For each curve index, in the same order as the headers, it fills one block of
        ' 250 two-byte samples and appends it. Source arrays are indexed by row and sample, and
        ' samples 35 to 284 are taken, so every source array needs at least 285 columns.
        Select Case Data_Curve_Size
            Case 3
                For c = 0 To byFile_Header(192) - 1
                    Select Case c
                        Case 0, 1, 2
                            ' d steps through the even offsets 0 to 498, and the sample index is
                            ' 35 + d / 2. The / operator gives a Double, and CInt turns it back
                            ' into an exact integer because d is even: d = 0 reads sample 35, d =
                            ' 2 reads 36 and d = 498 reads 284. Each sample goes through
                            ' Hi_Lo_Byte, and its two result entries fill offsets d and d + 1.
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(Sigs(c, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            ' The whole byCurve_Single_Data array is appended, so each block's
                            ' size on disk is that array's length, set elsewhere, while the header
                            ' offsets step by 512. Only offsets 0 to 499 are rewritten here, so
                            ' any bytes beyond them keep values from earlier use.
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        ' The CCMCurve row restarts at 0 for this group (c - 3), matching byte 1
                        ' in the curve header.
                        Case 3, 4, 5
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(CCMCurve(c - 3, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        Case 6, 7, 8
                            ' This test must match the header pass. With 9 curves this group
                            ' writes PosCurve rows 0 to 2. Otherwise it writes HighEnvelope rows 0
                            ' to 2.
                            If byFile_Header(192) = 9 Then
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(c - 6, CInt(35 + d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next d
                            Else
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 6, CInt(35 + d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next d
                            End If

                            ' One append for each curve in this group, whichever source array was
                            ' chosen above.
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        ' LowEnvelope rows c - 9 are read only when the count is 15 or 18.
                        Case 9, 10, 11
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(c - 9, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        ' BmarkEnvelope rows c - 12 are read only when the count is 15 or 18.
                        Case 12, 13, 14
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(c - 12, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        ' Reached only with 18 curves. It writes PosCurve rows 0 to 2 again, after
                        ' the BmarkEnvelope group, matching the second set of position headers.
                        Case 15, 16, 17
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(c - 15, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                    End Select
                Next c
            ' Two-channel data uses the same sequence of sources with groups of five, reading rows
            ' c - 5, c - 10, c - 15, c - 20 and c - 25 for each group in turn.
            Case 5
                For c = 0 To byFile_Header(192) - 1
                    Select Case c
                        Case 0, 1, 2, 3, 4
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(Sigs(c, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        Case 5, 6, 7, 8, 9
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(CCMCurve(c - 5, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        Case 10, 11, 12, 13, 14
                            ' A count of 15 selects PosCurve rows 0 to 4 here, matching the header
                            ' pass. Otherwise the rows come from HighEnvelope.
                            If byFile_Header(192) = 15 Then
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(c - 10, CInt(35 + d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next d
                            Else
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 10, CInt(35 + d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next d
                            End If
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        Case 15, 16, 17, 18, 19
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(c - 15, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        Case 20, 21, 22, 23, 24
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(c - 20, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        Case 25, 26, 27, 28, 29
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(c - 25, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                    End Select
                Next c

            ' Three-channel data groups are eight wide. The headers split each group into program
            ' 1 and program 2 sub-groups, but the data rows run straight through: curve 13 reads
            ' CCMCurve row 5, while its header stores program 2, curve 0.
            Case 8
                For c = 0 To byFile_Header(192) - 1
                    Select Case c
                        ' Sigs rows 0 to 7 are read directly at row c.
                        Case 0, 1, 2, 3, 4, 5, 6, 7
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(Sigs(c, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        Case 8, 9, 10, 11, 12, 13, 14, 15
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(CCMCurve(c - 8, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        Case 16, 17, 18, 19, 20, 21, 22, 23
                            ' A count of 24 picks PosCurve rows 0 to 7. Otherwise the rows come
                            ' from HighEnvelope, as in the header pass.
                            If byFile_Header(192) = 24 Then
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(c - 16, CInt(35 + d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next d
                            Else
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 16, CInt(35 + d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next d
                            End If
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        Case 24, 25, 26, 27, 28, 29, 30, 31
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(c - 24, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        Case 32, 33, 34, 35, 36, 37, 38, 39
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(c - 32, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        Case 40, 41, 42, 43, 44, 45, 46, 47
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(c - 40, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                    End Select
                Next c

            ' Four-channel data groups are ten wide, with rows c - 10 through c - 50. For example,
            ' curve 47 reads BmarkEnvelope row 7, while its header stores program 2, curve 2.
            Case 10
                For c = 0 To byFile_Header(192) - 1
                    Select Case c
                        ' Sigs rows 0 to 9 are read at row c, the same rows whose settings went
                        ' into the headers.
                        Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(Sigs(c, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        Case 10, 11, 12, 13, 14, 15, 16, 17, 18, 19
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(CCMCurve(c - 10, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        Case 20, 21, 22, 23, 24, 25, 26, 27, 28, 29
                            ' A count of 30 picks PosCurve rows 0 to 9. Otherwise the rows come
                            ' from HighEnvelope, matching the header pass.
                            If byFile_Header(192) = 30 Then
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(c - 20, CInt(35 + d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next d
                            Else
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 20, CInt(35 + d / 2)))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next d
                            End If
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        Case 30, 31, 32, 33, 34, 35, 36, 37, 38, 39
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(c - 30, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        Case 40, 41, 42, 43, 44, 45, 46, 47, 48, 49
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(c - 40, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                        ' Reached only with 60 curves. If each block takes 512 bytes, these last
                        ' ten blocks end at offset 2128 + 60 * 512 = 32848.
                        Case 50, 51, 52, 53, 54, 55, 56, 57, 58, 59
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(c - 50, CInt(35 + d / 2)))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next d
                            My.Computer.FileSystem.WriteAllBytes(Auto_Signature_File, byCurve_Single_Data, True)
                    End Select
                Next c
        End Select
        ' Exit Sub keeps a successful save from falling into the error handler below, which would
        ' delete the file just written.
        Exit Sub

' Reached from any runtime error once the handler is armed. The file is removed first, so a failed
' save leaves no partial signature, and then the message is shown. The error is not rethrown, so
' the caller sees a normal return.
Save_Error:
        Delete_Partial_Signature_File(Auto_Signature_File)
        MessageBox.Show("Error Saving Signature.  Please Try Resaving.", "Saving Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
    End Sub

    ''' <summary>
    ''' Deletes the named file if it exists and swallows every exception, whether from the existence
    ''' check or from the delete. This matters because it runs inside Save_Error, where an escaping
    ''' exception would go straight to the caller before the message is shown. A missing file, for
    ''' example when the error happened before the file header was written, is skipped.
    ''' </summary>
    Private Sub Delete_Partial_Signature_File(ByVal File_Name As String)
        Try
            If My.Computer.FileSystem.FileExists(File_Name) Then
                My.Computer.FileSystem.DeleteFile(File_Name)
            End If
        Catch ex As Exception
        End Try
    End Sub

End Class
