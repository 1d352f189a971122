' Writes the current learned signature set to a new time-stamped .swsx binary file and builds it
' in three appended passes over shared form-level buffers. A fixed file header in byFile_Header
' goes first and creates or replaces the file; bytes 188 to 192 hold the channel layout and the
' curve count. Next comes one curve header per curve, built in byCurve_Single_Header, each
' recording where its samples will sit. Last, each curve's samples are split into byte pairs in
' byCurve_Single_Data and appended in the same curve order. A failed file write jumps to a label
' that reports and deletes the partial file.
Partial Public Class Signature
    Inherits Form


    ''' <summary>
    ''' Takes no arguments and returns nothing. Every input comes from shared fields: Job_Setpoints,
    ''' Data_Dir, iChannels_To_Draw, bAutoSet, iCaptureMode, Hardware_DP_Int, Map, iSetpoints_Raw
    ''' and the curve arrays Sigs, CCMCurve, PosCurve, HighEnvelope, LowEnvelope and BmarkEnvelope.
    ''' It also fills shared buffers as it goes, such as byFile_Header, byCurve_Single_Header,
    ''' byCurve_Single_Data, time_formated and iFirst_Data_Address, so code that reads them
    ''' afterwards sees the values of the last save. Each call writes a new file named by the
    ''' current time rather than updating an earlier file.
    ''' </summary>
    Sub Save_Learned_Signature_File()
        ' The default key is both setpoints joined by a dot. Each branch of the folder lookup
        ' below assigns key_used again, so this starting value only matters if that lookup
        ' changes.
        Dim key_used As String = CStr(Job_Setpoints(0)) & "." & CStr(Job_Setpoints(1))

        Dim path As String
        Dim x As Integer
        Dim y As Integer

        ' Existing folders are tried in a fixed order, and the first match wins: the first
        ' setpoint alone, then the second alone, then the dotted pair. For setpoints 12 and 3 the
        ' checks are Signature\12, Signature\3 and Signature\12.3. A folder named 12 therefore
        ' takes the file even when a folder 12.3 also exists. The lookup is only for reuse; the
        ' path built later always uses key_used, whatever branch set it.
        If My.Computer.FileSystem.DirectoryExists(CStr(Data_Dir & "\Signature\" & Job_Setpoints(0))) Then
            ' The setpoint is assigned without CStr, so this relies on implicit conversion to
            ' String. That gives the same text that the & concatenation produced for the existence
            ' check just above.
            key_used = Job_Setpoints(0)
        ElseIf My.Computer.FileSystem.DirectoryExists(CStr(Data_Dir & "\Signature\" & Job_Setpoints(1))) Then
            ' Reached only when no folder is named after the first setpoint alone. The second
            ' setpoint alone then becomes the key and the folder name.
            key_used = Job_Setpoints(1)
        ElseIf My.Computer.FileSystem.DirectoryExists(CStr(Data_Dir & "\Signature\" & CStr(Job_Setpoints(0)) & "." & CStr(Job_Setpoints(1)))) Then
            ' This is the same dotted key as the default. The branch reuses a folder that already
            ' exists instead of creating one.
            key_used = CStr(Job_Setpoints(0)) & "." & CStr(Job_Setpoints(1))
        Else 'Neither one found, create new directory with the Part Number.
            ' No folder matched, so the dotted pair names a new folder under Signature. Later
            ' saves for the same setpoints then find it in the third check.
            key_used = CStr(Job_Setpoints(0)) & "." & CStr(Job_Setpoints(1))
            ' The folder must exist before the first WriteAllBytes. This call runs before On Error
            ' GoTo Save_Failed, so a failure here ends the method with an exception instead of
            ' being handled there.
            My.Computer.FileSystem.CreateDirectory(Data_Dir & "\Signature\" & key_used)
        End If

        ' Date.Now is read once so that all six fields come from one instant. Reading it once per
        ' field could mix the hour before a rollover with the minute after it, which would give a
        ' stamp that never occurred.
        Dim save_time As Date = Date.Now
        ' The fields go into the shared time_formated array. After the method returns, elements 0
        ' to 5 still hold this save's parts and element 6 holds the joined stamp.
        time_formated(0) = save_time.Year
        time_formated(1) = save_time.Month
        time_formated(2) = save_time.Day
        time_formated(3) = save_time.Hour
        time_formated(4) = save_time.Minute
        time_formated(5) = save_time.Second

        ' The fields are joined without zero padding: date parts with hyphens, a space, then time
        ' parts with hyphens instead of colons, because a colon is not allowed in a Windows file
        ' name. A month of 7 is written as 7, not 07, so names do not sort by time as plain text.
        ' Two saves for the same key within one second produce the same name.
        time_formated(6) = time_formated(0) & "-" & time_formated(1) & "-" & time_formated(2) & " " & time_formated(3) & "-" & time_formated(4) & "-" & time_formated(5)

        ' The full target is the chosen key folder under Data_Dir\Signature, with the name L- plus
        ' the stamp and the extension .swsx. It is set before the On Error statement, so the
        ' cleanup label always has a path to report and delete. Every write below uses this same
        ' path.
        path = CStr(Data_Dir & "\Signature\" & key_used & "\" & "L-" & time_formated(6) & ".swsx")


        ' From here to the end, any statement that raises an error is skipped and execution moves
        ' on to the next one. For example, Convert.ToByte on a value above 255 or below 0 raises
        ' an overflow, so that byte is not assigned and the slot keeps whatever it held before.
        ' A failed create or write of the file instead jumps to Save_Failed, which removes the
        ' partly written file and names it in the monitoring window and the log. The folder
        ' checks above are not covered by this.
        On Error GoTo Save_Failed

        ' Both are reset before reuse. y becomes the curve count stored at byte 192. x is later
        ' reassigned to the sum of the layout bytes, and that sum picks which curve ranges the two
        ' passes walk.
        x = 0
        y = 0
        ' byHold is a shared scratch buffer, reassigned for each text field. Only as many bytes as
        ' the literal has characters are copied, and the copy assumes StrToByteArray returns at
        ' least that many. Bytes 0 and 1 take the two letters, bytes 2 and 3 take the numbers 1
        ' and 0, and bytes 4 to 7 take the next four letters.
        byHold = StrToByteArray("TT")
        byFile_Header(0) = byHold(0)
        byFile_Header(1) = byHold(1)
        byFile_Header(2) = Convert.ToByte(1)
        byFile_Header(3) = Convert.ToByte(0)
        byHold = StrToByteArray("SLIM")
        byFile_Header(4) = byHold(0)
        byFile_Header(5) = byHold(1)
        byFile_Header(6) = byHold(2)
        byFile_Header(7) = byHold(3)
        ' Text fields sit at fixed offsets: bytes 24 to 35 take these 12 characters, and the next
        ' fields start at 56, 76, 108 and 184. Bytes between the fields, such as 8 to 23 or 36 to
        ' 55, are not written by this method. They keep whatever byFile_Header already held, so a
        ' reader must not expect them to be zero.
        byHold = StrToByteArray("COMPANY NAME")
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
        ' Eight characters go into bytes 56 to 63; bytes 64 to 75 are left as they were.
        byHold = StrToByteArray("DIE NAME")
        byFile_Header(56) = byHold(0)
        byFile_Header(57) = byHold(1)
        byFile_Header(58) = byHold(2)
        byFile_Header(59) = byHold(3)
        byFile_Header(60) = byHold(4)
        byFile_Header(61) = byHold(5)
        byFile_Header(62) = byHold(6)
        byFile_Header(63) = byHold(7)
        ' Eleven characters go into bytes 76 to 86; bytes 87 to 107 are not written here.
        byHold = StrToByteArray("PART NUMBER")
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
        ' Sixteen characters go into bytes 108 to 123, the longest text field this method writes.
        ' Bytes 124 to 183 keep their earlier contents.
        byHold = StrToByteArray("SIGNATURE REMARK")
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
        ' Four characters go into bytes 184 to 187, directly ahead of the layout bytes at 188.
        byHold = StrToByteArray("DATE")
        byFile_Header(184) = byHold(0)
        byFile_Header(185) = byHold(1)
        byFile_Header(186) = byHold(2)
        byFile_Header(187) = byHold(3)

        ' Only the counts 2, 4, 7 and 9 are handled. Any other value leaves bytes 188 to 192 as an
        ' earlier call set them, and the layout sum taken after the header write decides what
        ' happens next. The count written to byte 192 is the only size information later passes
        ' use.
        Select Case iChannels_To_Draw 'Layout starts at byte 188
            Case 2 'Channel 2
                ' The two-channel layout is 2, 1, 0, 0, whose sum of 3 later selects the
                ' two-channel curve ranges.
                byFile_Header(188) = Convert.ToByte(2)
                byFile_Header(189) = Convert.ToByte(1)
                byFile_Header(190) = Convert.ToByte(0)
                byFile_Header(191) = Convert.ToByte(0)
                ' The base count of 6 is three signature curves plus three CCM curves. Automatic
                ' setting adds three more groups of three, read later from HighEnvelope,
                ' LowEnvelope and BmarkEnvelope, which makes 9 more. Capture mode 5 adds one
                ' further group of three. The possible counts are 6, 9, 15 and 18; with both
                ' options on, 6 + 9 + 3 = 18.
                y = (4 + 2)
                If bAutoSet(10) = True Then y = y + 9
                If iCaptureMode = 5 Then y = y + 3
                ' This is the curve count. Every later loop runs from 0 to this value minus 1, and
                ' the first data address is derived from it. Whether the count is exactly the
                ' mode-5-only value decides what the third curve group holds.
                byFile_Header(192) = Convert.ToByte(y)
            Case 4 'Channel 4
                ' The four-channel layout is 4, 1, 0, 0, with a sum of 5. Five signatures plus
                ' five CCM curves give the base of 10. The three envelope groups add 15 and
                ' capture mode 5 adds 5, so the counts are 10, 15, 25 or 30.
                byFile_Header(188) = Convert.ToByte(4)
                byFile_Header(189) = Convert.ToByte(1)
                byFile_Header(190) = Convert.ToByte(0)
                byFile_Header(191) = Convert.ToByte(0)
                y = (4 + 6)
                If bAutoSet(10) = True Then y = y + 15
                If iCaptureMode = 5 Then y = y + 5
                byFile_Header(192) = Convert.ToByte(y)
            Case 7 'Channel 7
                ' The seven-channel layout is 4, 1, 2, 1, with a sum of 8. Each group has 8
                ' curves, which the curve headers split into 5 in set 1 and 3 in set 2. The base
                ' is 16, the envelopes add 24 and mode 5 adds 8, so the counts are 16, 24, 40 or
                ' 48.
                byFile_Header(188) = Convert.ToByte(4)
                byFile_Header(189) = Convert.ToByte(1)
                byFile_Header(190) = Convert.ToByte(2)
                byFile_Header(191) = Convert.ToByte(1)
                y = (4 + 6 + 6)
                If bAutoSet(10) = True Then y = y + 24
                If iCaptureMode = 5 Then y = y + 8
                byFile_Header(192) = Convert.ToByte(y)
            Case 9 'Channel 9
                ' The nine-channel layout is 4, 1, 4, 1, with a sum of 10. Each group has 10
                ' curves, split 5 and 5 between the two curve sets. The counts are 20, 30, 50 or
                ' 60; 60 is the largest count any branch can produce, well inside one byte.
                byFile_Header(188) = Convert.ToByte(4)
                byFile_Header(189) = Convert.ToByte(1)
                byFile_Header(190) = Convert.ToByte(4)
                byFile_Header(191) = Convert.ToByte(1)
                y = (4 + 6 + 6 + 4)
                If bAutoSet(10) = True Then y = y + 30
                If iCaptureMode = 5 Then y = y + 10
                byFile_Header(192) = Convert.ToByte(y)
        End Select

        'This byte cannot be set.  It is calculated when reading back in.
        byFile_Header(193) = Convert.ToByte(0) 'Calculation done on reading back in:CPos>1)*200)+1000+(iFirst_Setpoint*10)

        ' The first write uses append False, so it creates the file or truncates one already at
        ' this path. Every later write appends, so the order of writes sets the file layout: the
        ' file header, then one header per curve, then one data block per curve, all in curve
        ' order. If this write fails, the cleanup label runs.
        My.Computer.FileSystem.WriteAllBytes(path, byFile_Header, False)

        ' ReDim without Preserve recreates these shared arrays empty. The bounds are inclusive, so
        ' a count of 15 gives rows 0 to 15, with 32 header bytes per row and sample indices 0 to
        ' 284. The 284 matches the top of the 35 to 284 range that the data pass reads.
        ReDim byCurve_Header(byFile_Header(192), 31)
        ReDim byCurve_Data(byFile_Header(192), 284, 1)

        ' Adding the four layout bytes turns the channel count into a selector: 2 channels give 3,
        ' 4 give 5, 7 give 8 and 9 give 10. The sum is read back from the header bytes, so an
        ' unmatched channel count falls through to whatever layout an earlier call left in them.
        x = byFile_Header(188) + byFile_Header(189) + byFile_Header(190) + byFile_Header(191)

        ' This is the first pass: one curve header per curve, built and appended within each loop
        ' iteration. Each branch covers every curve number that its possible counts can reach. For
        ' the two-channel layout that is up to 17, for a count of 18.
        Select Case x
            Case 3
                ' A count of 0 would give an upper bound of -1 and write no curve headers.
                ' byCurve_Single_Header is reused for every curve, and bytes the current branch
                ' does not assign keep the previous curve's values. That is why each branch writes
                ' bytes 1, 2 and 9 to 20 itself.
                For c = 0 To (byFile_Header(192) - 1)
                    ' In the two- and four-channel layouts the curve set is 1 for every curve, so
                    ' it is set once before the branch. The seven- and nine-channel loops set it
                    ' inside each branch instead.
                    byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"

                    ' Bytes 3 to 8 get the same values for every curve in all four layouts. Only
                    ' byte 8 depends on state: Hardware_DP_Int, which must fit in 0 to 255 for
                    ' Convert.ToByte.
                    byCurve_Single_Header(3) = Convert.ToByte(250) 'Byte 4 CCM Acc=25.0%
                    byCurve_Single_Header(4) = Convert.ToByte(0) 'Byte 5 CCM Mode
                    byCurve_Single_Header(5) = Convert.ToByte(2) 'Byte 6 Envelop Set
                    byCurve_Single_Header(6) = Convert.ToByte(35) 'Byte 7 sample rate.  TT2 will set it to 35
                    byCurve_Single_Header(7) = Convert.ToByte(0) 'Byte 8 HW Vers
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int) 'Byte 9 decimal place

                    ' Curve numbers fall into consecutive groups of three, one group per curve
                    ' kind, in the same order the data pass reads them. Byte 2 holds the kind
                    ' code, which matches the source array read later: 0 is Sigs, 1 is CCMCurve, 2
                    ' is HighEnvelope, 3 is LowEnvelope, 4 is BmarkEnvelope and 8 is PosCurve.
                    Select Case c
                        Case 0 To 2
                            ' Only signature curves carry real limits. Their position is c itself,
                            ' 0 to 2, and the same c indexes Map and iSetpoints_Raw.
                            byCurve_Single_Header(1) = Convert.ToByte(c) 'Byte 2 CPos "Setpoint Channel Position"
                            byCurve_Single_Header(2) = Convert.ToByte(0) 'Byte 3 Type "Displacement or Force"
                            ' Hi_Lo_Byte leaves its result in the shared Hi_Low_Byte_Return pair,
                            ' so each pair must be copied out before the next call overwrites it.
                            ' Element 0 goes to the lower offset, so every two-byte value in this
                            ' file is stored high byte first.
                            Hi_Lo_Byte(Map(c, 21)) 'map of the setpoint in CPos 
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'byte 11 Max Setpoint Low Byte
                            ' iSetpoints_Raw columns are written in the order 2, 1, 0, 3 into the
                            ' byte pairs 11-12, 13-14, 15-16 and 17-18, not in column order. Any
                            ' reader of the file must use the same pairing.
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2)) 'Upper
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'Byte 13 Upper
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1)) 'Lower
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0)) 'Time
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'byte 16 time
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'Byte 17 time
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3)) 'Force
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            ' Bytes 19 and 20 are zeroed for every curve kind in every layout.
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 3 To 5
                            ' CCM curves start their position at 0 by subtracting the group start,
                            ' so curves 3, 4 and 5 get positions 0, 1 and 2. All limit bytes are
                            ' zeroed because only signature curves carry setpoints.
                            byCurve_Single_Header(1) = Convert.ToByte(c - 3) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(1) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 6 To 8
                            ' A count of exactly 9 means automatic setting is off and capture mode
                            ' 5 is on (6 + 3), so this third group is the positive-curve group
                            ' with kind 8. With the other counts that reach this group, 15 or 18,
                            ' it is the high envelope group with kind 2.
                            If byFile_Header(192) = 9 Then 'Emv HI- Positive
                                byCurve_Single_Header(1) = Convert.ToByte(c - 6) 'Curve position 0-7
                                byCurve_Single_Header(2) = Convert.ToByte(8) 'Displacement (0) or Force (1)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                                byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                                byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(1) = Convert.ToByte(c - 6) 'Curve position 0-7
                                byCurve_Single_Header(2) = Convert.ToByte(2) 'Displacement (0) or Force (1)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                                byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                                byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If

                        Case 9 To 11
                            ' The low envelope group, kind 3, exists only when automatic setting
                            ' has raised the count to 15 or 18.
                            byCurve_Single_Header(1) = Convert.ToByte(c - 9) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(3) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 12 To 14
                            ' The Bmark envelope group, kind 4, is the last group of the
                            ' automatic-setting block.
                            byCurve_Single_Header(1) = Convert.ToByte(c - 12) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(4) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 15 To 17
                            ' Reached only with a count of 18, when automatic setting and capture
                            ' mode 5 are both on. The mode-5 group then comes last and uses kind
                            ' 8, the same code that the count-9 case gives curves 6 to 8.
                            byCurve_Single_Header(1) = Convert.ToByte(c - 15) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(8) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                    End Select

                    ' The first curve's data address comes from the count, and each later curve
                    ' steps by 512. For a count of 15, curve 0 starts at 208 + 15 * 32 = 688,
                    ' curve 1 at 1200, and curve 14 at 688 + 14 * 512 = 7856. Even the largest
                    ' count, 60, ends at 2128 + 59 * 512 = 32336, which fits in the two bytes at
                    ' 21 and 22.
                    If c = 0 Then
                        'Start of data is based on the bFile_Header(192) which is how many curves are saved.
                        'This is calculated in the refresh_screen routine as follows:
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        ' iFirst_Data_Address is a shared field carried from one iteration to the
                        ' next. The c = 0 branch must run first in each loop to reset it;
                        ' otherwise the addresses would continue from the previous save.
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If

                    ' By the recombination in the comment beside byte 22, 688 is stored as 2 and
                    ' 176, because 2 * 256 + 176 = 688.
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'To Save this number back to the file, take the number 230 and calculate as follows:
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1)) '(Hi_Low_Byte_Return(0) * 256) + Hi_Low_Byte_Return(1) 
                    ' Each curve header is appended as soon as it is built, so the header for
                    ' curve c lands right after the header for curve c - 1. Bytes above 22 are not
                    ' assigned in this method.
                    My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Header, True)
                Next
            ' The four-channel layout follows the two-channel scheme with groups of five. It
            ' covers curve numbers 0 to 29 for the largest count of 30.
            Case 5
                For c = 0 To (byFile_Header(192) - 1)
                    byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"

                    byCurve_Single_Header(3) = Convert.ToByte(250) 'Byte 4 CCM Acc=25.0%
                    byCurve_Single_Header(4) = Convert.ToByte(0) 'Byte 5 CCM Mode
                    byCurve_Single_Header(5) = Convert.ToByte(2) 'Byte 6 Envelop Set
                    byCurve_Single_Header(6) = Convert.ToByte(35) 'Byte 7 sample rate.  TT2 will set it to 35
                    byCurve_Single_Header(7) = Convert.ToByte(0) 'Byte 8 HW Vers
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int) 'Byte 9 decimal place

                    Select Case c
                        Case 0 To 4
                            ' Signature curves 0 to 4 take positions 0 to 4 and read their limits
                            ' from rows 0 to 4 of Map and iSetpoints_Raw.
                            byCurve_Single_Header(1) = Convert.ToByte(c) 'Byte 2 CPos "Setpoint Channel Position"
                            byCurve_Single_Header(2) = Convert.ToByte(0) 'Byte 3 Type "Displacement or Force"
                            Hi_Lo_Byte(Map(c, 21)) 'map of the setpoint in CPos 
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'byte 11 Max Setpoint Low Byte
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2)) 'Upper
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'Byte 13 Upper
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1)) 'Lower
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0)) 'Time
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'byte 16 time
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'Byte 17 time
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3)) 'Force
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 5 To 9
                            ' The CCM group is curves 5 to 9, at positions 0 to 4, with all limits
                            ' zeroed.
                            byCurve_Single_Header(1) = Convert.ToByte(c - 5) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(1) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 10 To 14
                            ' Here a count of 15 is 10 + 5, with automatic setting off and capture
                            ' mode 5 on, so curves 10 to 14 are the positive group with kind 8.
                            ' With a count of 25 or 30 they are the high envelope group with kind
                            ' 2.
                            If byFile_Header(192) = 15 Then 'Emv HI- Positive
                                byCurve_Single_Header(1) = Convert.ToByte(c - 10) 'Curve position 0-7
                                byCurve_Single_Header(2) = Convert.ToByte(8) 'Displacement (0) or Force (1)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                                byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                                byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(1) = Convert.ToByte(c - 10) 'Curve position 0-7
                                byCurve_Single_Header(2) = Convert.ToByte(2) 'Displacement (0) or Force (1)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                                byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                                byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If

                        Case 15 To 19
                            ' The low envelope group, kind 3, exists only for counts 25 and 30.
                            byCurve_Single_Header(1) = Convert.ToByte(c - 15) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(3) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 20 To 24
                            ' The Bmark envelope group, kind 4, is curves 20 to 24.
                            byCurve_Single_Header(1) = Convert.ToByte(c - 20) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(4) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 25 To 29
                            ' Only a count of 30 reaches curves 25 to 29: the capture mode 5 group
                            ' placed after the envelopes, with kind 8.
                            byCurve_Single_Header(1) = Convert.ToByte(c - 25) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(8) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                    End Select

                    ' The address rule is the same as in the two-channel loop. For a count of 30
                    ' the first block starts at 208 + 960 = 1168.
                    If c = 0 Then

                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If

                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'To Save this number back to the file, take the number 230 and calculate as follows:
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1)) '(Hi_Low_Byte_Return(0) * 256) + Hi_Low_Byte_Return(1) 
                    My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Header, True)
                Next
            ' In the seven-channel layout each group of eight curves is split across two curve
            ' sets: five in set 1 at positions 0 to 4 and three in set 2 at positions 0 to 2. Byte
            ' 0 is therefore assigned in every branch rather than once before the Select.
            Case 8
                For c = 0 To (byFile_Header(192) - 1)
                    byCurve_Single_Header(3) = Convert.ToByte(250) 'Byte 4 CCM Acc=25.0%
                    byCurve_Single_Header(4) = Convert.ToByte(0) 'Byte 5 CCM Mode
                    byCurve_Single_Header(5) = Convert.ToByte(2) 'Byte 6 Envelop Set
                    byCurve_Single_Header(6) = Convert.ToByte(35) 'Byte 7 sample rate.  TT2 will set it to 35
                    byCurve_Single_Header(7) = Convert.ToByte(0) 'Byte 8 HW Vers
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int) 'Byte 9 decimal place

                    Select Case c
                        Case 0 To 4

                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"
                            ' Curves 0 to 4 are signatures in set 1, with limits from rows 0 to 4.
                            byCurve_Single_Header(1) = Convert.ToByte(c) 'Byte 2 CPos "Setpoint Channel Position"
                            byCurve_Single_Header(2) = Convert.ToByte(0) 'Byte 3 Type "Displacement or Force"
                            Hi_Lo_Byte(Map(c, 21)) 'map of the setpoint in CPos 
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'byte 11 Max Setpoint Low Byte
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2)) 'Upper
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'Byte 13 Upper
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1)) 'Lower
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0)) 'Time
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'byte 16 time
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'Byte 17 time
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3)) 'Force
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 5 To 7
                            ' Curves 5 to 7 are signatures in set 2. Their positions start again
                            ' at 0 (c - 5), but Map and iSetpoints_Raw are still read at row c, so
                            ' rows 5 to 7 of those arrays feed set 2 positions 0 to 2.
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 5) 'Byte 2 CPos "Setpoint Channel Position"
                            byCurve_Single_Header(2) = Convert.ToByte(0) 'Byte 3 Type "Displacement or Force"
                            Hi_Lo_Byte(Map(c, 21)) 'map of the setpoint in CPos 
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'byte 11 Max Setpoint Low Byte
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2)) 'Upper
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'Byte 13 Upper
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1)) 'Lower
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0)) 'Time
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'byte 16 time
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'Byte 17 time
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3)) 'Force
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 8 To 12

                            ' The CCM group starts here with curves 8 to 12 in set 1, at positions
                            ' 0 to 4.
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 8) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(1) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 13 To 15
                            ' CCM curves 13 to 15 sit in set 2 at positions 0 to 2, which
                            ' completes the base count of 16.
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 13) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(1) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)


                        Case 16 To 20
                            ' A count of 24 is 16 + 8, meaning capture mode 5 without automatic
                            ' setting, so curves 16 to 23 are the positive group with kind 8. With
                            ' a count of 40 or 48 they are the high envelopes with kind 2. Curves
                            ' 16 to 20 form the set-1 half.
                            If byFile_Header(192) = 24 Then 'Ccm Hi
                                byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"
                                byCurve_Single_Header(1) = Convert.ToByte(c - 16) 'Curve position 0-7
                                byCurve_Single_Header(2) = Convert.ToByte(8) 'Displacement (0) or Force (1)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                                byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                                byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"
                                byCurve_Single_Header(1) = Convert.ToByte(c - 16) 'Curve position 0-7
                                byCurve_Single_Header(2) = Convert.ToByte(2) 'Displacement (0) or Force (1)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                                byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                                byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If
                        Case 21 To 23
                            ' The same count test decides the set-2 half of the group, curves 21
                            ' to 23 at positions 0 to 2.
                            If byFile_Header(192) = 24 Then 'Ccm Low
                                byCurve_Single_Header(0) = Convert.ToByte(2) 'Byte 1 "Curve Set"
                                byCurve_Single_Header(1) = Convert.ToByte(c - 21) 'Curve position 0-7
                                byCurve_Single_Header(2) = Convert.ToByte(8) 'Displacement (0) or Force (1)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                                byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                                byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(0) = Convert.ToByte(2) 'Byte 1 "Curve Set"
                                byCurve_Single_Header(1) = Convert.ToByte(c - 21) 'Curve position 0-7
                                byCurve_Single_Header(2) = Convert.ToByte(2) 'Displacement (0) or Force (1)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                                byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                                byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If

                        Case 24 To 28
                            ' The low envelopes, kind 3, are curves 24 to 28 in set 1 and 29 to 31
                            ' in set 2. They exist only for counts 40 and 48.
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 24) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(3) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 29 To 31
                            ' This is the set-2 half of the low envelope group, at positions 0 to
                            ' 2.
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 29) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(3) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 32 To 36
                            ' The Bmark envelopes, kind 4, are split into curves 32 to 36 in set 1
                            ' and 37 to 39 in set 2.
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 32) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(4) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 37 To 39
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 37) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(4) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)


                        Case 40 To 44
                            ' Curves 40 to 47 exist only for a count of 48. They are the capture
                            ' mode 5 group placed after the envelopes, with kind 8, split into
                            ' curves 40 to 44 in set 1 and 45 to 47 in set 2.
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 40) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(8) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)


                        Case 45 To 47
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 45) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(8) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                    End Select

                    ' For a count of 48, curve 0 starts at 208 + 48 * 32 = 1744 and curve 47 at
                    ' 1744 + 47 * 512 = 25808.
                    If c = 0 Then
                        'Start of data is based on the bFile_Header(192) which is how many curves are saved.
                        'This is calculated in the refresh_screen routine as follows:
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If

                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'To Save this number back to the file, take the number 230 and calculate as follows:
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1)) '(Hi_Low_Byte_Return(0) * 256) + Hi_Low_Byte_Return(1) 
                    My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Header, True)
                Next
            ' In the nine-channel layout each group of ten is split five and five between curve
            ' sets 1 and 2. Positions run 0 to 4 in each half, and the branches come in pairs of
            ' five curves.
            Case 10
                For c = 0 To (byFile_Header(192) - 1)
                    byCurve_Single_Header(3) = Convert.ToByte(250) 'Byte 4 CCM Acc=25.0%
                    byCurve_Single_Header(4) = Convert.ToByte(0) 'Byte 5 CCM Mode
                    byCurve_Single_Header(5) = Convert.ToByte(2) 'Byte 6 Envelop Set
                    byCurve_Single_Header(6) = Convert.ToByte(35) 'Byte 7 sample rate.  TT2 will set it to 35
                    byCurve_Single_Header(7) = Convert.ToByte(0) 'Byte 8 HW Vers
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int) 'Byte 9 decimal place

                    Select Case c
                        Case 0 To 4

                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"
                            ' The first signature half: curves 0 to 4 in set 1, with limits from
                            ' rows 0 to 4.
                            byCurve_Single_Header(1) = Convert.ToByte(c) 'Byte 2 CPos "Setpoint Channel Position"
                            byCurve_Single_Header(2) = Convert.ToByte(0) 'Byte 3 Type "Displacement or Force"
                            Hi_Lo_Byte(Map(c, 21)) 'map of the setpoint in CPos 
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'byte 11 Max Setpoint Low Byte
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2)) 'Upper
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'Byte 13 Upper
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1)) 'Lower
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0)) 'Time
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'byte 16 time
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'Byte 17 time
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3)) 'Force
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 5 To 9
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Byte 1 "Curve Set"
                            ' The second signature half: position is c - 5, but Map and
                            ' iSetpoints_Raw are read at row c, so rows 5 to 9 are used.
                            byCurve_Single_Header(1) = Convert.ToByte(c - 5) 'Byte 2 CPos "Setpoint Channel Position"
                            byCurve_Single_Header(2) = Convert.ToByte(0) 'Byte 3 Type "Displacement or Force"
                            Hi_Lo_Byte(Map(c, 21)) 'map of the setpoint in CPos 
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'byte 11 Max Setpoint Low Byte
                            Hi_Lo_Byte(iSetpoints_Raw(c, 2)) 'Upper
                            byCurve_Single_Header(11) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'Byte 13 Upper
                            Hi_Lo_Byte(iSetpoints_Raw(c, 1)) 'Lower
                            byCurve_Single_Header(13) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(14) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Hi_Lo_Byte(iSetpoints_Raw(c, 0)) 'Time
                            byCurve_Single_Header(15) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'byte 16 time
                            byCurve_Single_Header(16) = Convert.ToByte(Hi_Low_Byte_Return(1)) 'Byte 17 time
                            Hi_Lo_Byte(iSetpoints_Raw(c, 3)) 'Force
                            byCurve_Single_Header(17) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(18) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 10 To 14

                            ' The CCM group is curves 10 to 19, split into the halves 10 to 14 and
                            ' 15 to 19.
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 10) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(1) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 15 To 19
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 15) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(1) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 20 To 24
                            ' A count of 30 is 20 + 10, meaning capture mode 5 alone, so curves 20
                            ' to 29 are the positive group with kind 8. For counts of 50 and 60
                            ' they are the high envelopes with kind 2.
                            If byFile_Header(192) = 30 Then 'Ccm Hi
                                byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"
                                byCurve_Single_Header(1) = Convert.ToByte(c - 20) 'Curve position 0-7
                                byCurve_Single_Header(2) = Convert.ToByte(8) 'Displacement (0) or Force (1)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                                byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                                byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"
                                byCurve_Single_Header(1) = Convert.ToByte(c - 20) 'Curve position 0-7
                                byCurve_Single_Header(2) = Convert.ToByte(2) 'Displacement (0) or Force (1)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                                byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                                byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If
                        Case 25 To 29
                            ' The set-2 half of the same group is decided by the same count test.
                            If byFile_Header(192) = 30 Then 'Ccm Low
                                byCurve_Single_Header(0) = Convert.ToByte(2) 'Byte 1 "Curve Set"
                                byCurve_Single_Header(1) = Convert.ToByte(c - 25) 'Curve position 0-7
                                byCurve_Single_Header(2) = Convert.ToByte(8) 'Displacement (0) or Force (1)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                                byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                                byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            Else
                                byCurve_Single_Header(0) = Convert.ToByte(2) 'Byte 1 "Curve Set"
                                byCurve_Single_Header(1) = Convert.ToByte(c - 25) 'Curve position 0-7
                                byCurve_Single_Header(2) = Convert.ToByte(2) 'Displacement (0) or Force (1)
                                byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                                byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                                byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                                byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                                byCurve_Single_Header(13) = Convert.ToByte(0)
                                byCurve_Single_Header(14) = Convert.ToByte(0)
                                byCurve_Single_Header(15) = Convert.ToByte(0)
                                byCurve_Single_Header(16) = Convert.ToByte(0)
                                byCurve_Single_Header(17) = Convert.ToByte(0)
                                byCurve_Single_Header(18) = Convert.ToByte(0)
                                byCurve_Single_Header(19) = Convert.ToByte(0)
                                byCurve_Single_Header(20) = Convert.ToByte(0)
                            End If

                        Case 30 To 34
                            ' The low envelopes, kind 3, are curves 30 to 39 and exist only for
                            ' counts 50 and 60.
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 30) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(3) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 35 To 39
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 35) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(3) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 40 To 44
                            ' The Bmark envelopes, kind 4, are curves 40 to 49.
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 40) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(4) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 45 To 49
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 45) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(4) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                        Case 50 To 54
                            ' Curves 50 to 59 exist only for a count of 60, when capture mode 5 is
                            ' on together with automatic setting; they use kind 8 again.
                            byCurve_Single_Header(0) = Convert.ToByte(1) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 50) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(8) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)


                        Case 55 To 59
                            byCurve_Single_Header(0) = Convert.ToByte(2) 'Byte 1 "Curve Set"
                            byCurve_Single_Header(1) = Convert.ToByte(c - 55) 'Curve position 0-7
                            byCurve_Single_Header(2) = Convert.ToByte(8) 'Displacement (0) or Force (1)
                            byCurve_Single_Header(9) = Convert.ToByte(0) 'byte 10 Max Setpoint Hi Byte
                            byCurve_Single_Header(10) = Convert.ToByte(0) 'byte 11 Max Setpoint Low Byte
                            byCurve_Single_Header(11) = Convert.ToByte(0) 'Byte 12 Upper
                            byCurve_Single_Header(12) = Convert.ToByte(0) 'Byte 13 Upper
                            byCurve_Single_Header(13) = Convert.ToByte(0)
                            byCurve_Single_Header(14) = Convert.ToByte(0)
                            byCurve_Single_Header(15) = Convert.ToByte(0)
                            byCurve_Single_Header(16) = Convert.ToByte(0)
                            byCurve_Single_Header(17) = Convert.ToByte(0)
                            byCurve_Single_Header(18) = Convert.ToByte(0)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)

                    End Select

                    ' For a count of 60 the first block starts at 208 + 1920 = 2128 and the last
                    ' one, for curve 59, at 32336.
                    If c = 0 Then
                        'Start of data is based on the bFile_Header(192) which is how many curves are saved.
                        'This is calculated in the refresh_screen routine as follows:
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If

                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0)) 'To Save this number back to the file, take the number 230 and calculate as follows:
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1)) '(Hi_Low_Byte_Return(0) * 256) + Hi_Low_Byte_Return(1) 
                    My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Header, True)
                Next
            ' Reached when the layout sum is none of 3, 5, 8 or 10. The header has already been
            ' written, so the file stays on disk holding only the file header. The second Select
            ' below then matches nothing, and the method returns normally without passing through
            ' the cleanup label.
            Case Else
                MessageBox.Show("Error Saving Signature.  Please Try Resaving.", "Saving Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Select
        ' This is the second pass: the sample data, one block per curve, in the same curve order
        ' as the headers. The addresses stored in the headers assume the blocks are appended in
        ' exactly this order, one per curve.
        Select Case x
            Case 3
                ' The group boundaries here match the kind codes from the first pass. Sigs
                ' supplies kind 0, CCMCurve kind 1, PosCurve or HighEnvelope the third group, then
                ' LowEnvelope, BmarkEnvelope and PosCurve again.
                For c = 0 To (byFile_Header(192) - 1)
                    Select Case c
                        Case 0 To 2 'Signatures
                            ' d steps over the even offsets 0 to 498, which is 250 iterations. d /
                            ' 2 is floating division but exact for even d, so the source index
                            ' runs 35, 36 and so on up to 284, and samples before index 35 are not
                            ' saved. Each sample is split high byte first into offsets d and d +
                            ' 1, giving 500 bytes per curve.
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(Sigs(c, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            ' The block is appended once per curve, after all 250 samples are in
                            ' the buffer.
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 3 To 5 'CCM Curve
                            For d = 0 To 498 Step 2
                                ' CCMCurve rows start from 0 by subtracting the group start, so
                                ' curve 3 reads row 0.
                                Hi_Lo_Byte(CCMCurve(c - 3, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 6 To 8 'Positive Curves
                            ' This is the same count-9 test as in the header pass, so the data
                            ' source agrees with the kind byte: PosCurve for kind 8 and
                            ' HighEnvelope for kind 2.
                            If byFile_Header(192) = 9 Then
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(c - 6, (35 + (d / 2))))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            Else
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 6, (35 + (d / 2))))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            End If
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 9 To 11 'Low Curve
                            For d = 0 To 498 Step 2
                                ' Reads LowEnvelope rows 0 to 2, matching the kind 3 headers.
                                Hi_Lo_Byte(LowEnvelope(c - 9, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 12 To 14 'Bmarks
                            For d = 0 To 498 Step 2
                                ' Reads BmarkEnvelope rows 0 to 2, matching the kind 4 headers.
                                Hi_Lo_Byte(BmarkEnvelope(c - 12, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        ' Only a count of 18 reaches these curves. They read PosCurve rows 0 to 2
                        ' again, the same rows the count-9 case reads for curves 6 to 8.
                        Case 15, 16, 17 'Chan 7. High Envelope
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(c - 15, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                    End Select
                Next
            ' The four-channel data uses groups of five; each group reads its array at row c minus
            ' the group start: 0, 5, 10, 15, 20 or 25.
            Case 5
                For c = 0 To (byFile_Header(192) - 1)
                    Select Case c
                        Case 0 To 4 'signatures
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(Sigs(c, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 5 To 9 'CCM Curve
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(CCMCurve(c - 5, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 10 To 14 'Positive Curves
                            ' A count of 15 selects PosCurve, matching kind 8 in the header pass.
                            If byFile_Header(192) = 15 Then
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(c - 10, (35 + (d / 2))))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            Else
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 10, (35 + (d / 2))))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            End If
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 15 To 19 'Low Curves
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(c - 15, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 20 To 24 'Bmarks
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(c - 20, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        ' Only a count of 30 reaches curves 25 to 29.
                        Case 25 To 29 'Chan 7 High Envelope
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(c - 25, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                    End Select
                Next
            ' The seven-channel data uses groups of eight with no split into curve sets, because
            ' the set halves exist only in the headers. Curve 13, for example, is set 2 position 0
            ' in its header and reads CCMCurve row 5 here.
            Case 8
                For c = 0 To (byFile_Header(192) - 1)
                    Select Case c
                        Case 0 To 7 'signature
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(Sigs(c, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 8 To 15 'CCM Curve
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(CCMCurve(c - 8, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 16 To 23 'Positive Curves
                            ' A count of 24 selects PosCurve for curves 16 to 23, as in the header
                            ' pass.
                            If byFile_Header(192) = 24 Then
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(c - 16, (35 + (d / 2))))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            Else
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 16, (35 + (d / 2))))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            End If
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)

                        Case 24 To 31 'Low Curves
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(c - 24, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 32 To 39 'Bmarks
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(c - 32, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        ' Curves 40 to 47 exist only for a count of 48.
                        Case 40 To 47 'Chan 7 High Envelope
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(c - 40, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                    End Select
                Next
            ' The nine-channel data uses groups of ten. Curve 57, for example, reads PosCurve row
            ' 7, and its header holds set 2 position 2 with kind 8.
            Case 10
                For c = 0 To (byFile_Header(192) - 1)
                    Select Case c
                        Case 0 To 9 'Signatures
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(Sigs(c, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 10 To 19 'CCM Curve
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(CCMCurve(c - 10, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 20 To 29 'Positive Curves
                            ' A count of 30 selects PosCurve, as in the header pass.
                            If byFile_Header(192) = 30 Then
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(c - 20, (35 + (d / 2))))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            Else
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 20, (35 + (d / 2))))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            End If
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 30 To 39 'Low Curves
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(c - 30, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 40 To 49 'Bmarks
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(c - 40, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                        Case 50 To 59 'Chan 7 High Envelope
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(c - 50, (35 + (d / 2))))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(path, byCurve_Single_Data, True)
                    End Select
                Next
        End Select
        ' Keeps normal completion from falling through into the error label.
        Exit Sub

' Entered from any error raised after the On Error statement, with Err holding that error.
Save_Failed:
        ' Only a failed create or write of the file ends the save; any other error resumes at the
        ' next statement.
        If Not Is_File_Error(Err.GetException()) Then Resume Next
        ' Runs only for file errors. An error raised while reporting or deleting is not caught by
        ' this handler and passes to the caller, because a VB handler that is already active is
        ' not entered again.
        Report_Signature_Not_Saved(path, Err.Description)
        ' Runs after the report, which already has the path as text. The partial file holds
        ' whatever headers and blocks were appended before the write that failed.
        Delete_Partial_Signature_File(path)
    End Sub
End Class
