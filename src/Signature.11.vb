Partial Public Class Signature
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the current learned curves as a new .sig file. It writes a header, one descriptor per
    ''' curve, then one data block per curve, appending each in that order to the same file. The
    ''' layout depends on iNum_Channels, bAutoSet(10) and iCaptureMode. byFile_Header,
    ''' byCurve_Single_Header and byCurve_Single_Data keep their contents between calls, so anything
    ''' not set here carries over.
    ''' </summary>
    Public Sub Save_Learned_Signature_File()
        ' Every branch below reassigns this name, so this first value is never used as it stands.
        Dim Signature_Header_File_Name As String = Job_Setpoints(0) + "." + Job_Setpoints(1)
        ' Curve_Count numbers curves across all groups in file order and picks both the descriptor
        ' and the data source.
        Dim Curve_Count As Integer

        'Create signature directory if it doesn't exist
        If (My.Computer.FileSystem.DirectoryExists(Data_Dir + "\Signature\" + Job_Setpoints(0))) Then
            ' Folders are checked in this order: Job_Setpoints(0) alone, then Job_Setpoints(1)
            ' alone, then both joined with a dot. The first that exists is used. Only when none
            ' exists is the joined folder created, so an existing folder named after either value
            ' alone wins over the joined one.
            Signature_Header_File_Name = Job_Setpoints(0)
        ElseIf (My.Computer.FileSystem.DirectoryExists(Data_Dir + "\Signature\" + Job_Setpoints(1))) Then
            ' Reached only when no folder named after Job_Setpoints(0) alone exists. Example: with
            ' Job_Setpoints(0) = "A" and Job_Setpoints(1) = "B", and only a folder B present under
            ' Signature, the file is saved under Signature\B and no A.B folder is made.
            Signature_Header_File_Name = Job_Setpoints(1)
        ElseIf (My.Computer.FileSystem.DirectoryExists(Data_Dir + "\Signature\" + Job_Setpoints(0) + "." + Job_Setpoints(1))) Then
            ' The joined folder already exists, so nothing is created. The name is the same one
            ' the Else branch builds, so files saved before and after the folder was made end up
            ' in the same place.
            Signature_Header_File_Name = Job_Setpoints(0) + "." + Job_Setpoints(1)
        Else
            ' This is the same joined name as the branch above. The branches differ only in
            ' whether the folder still has to be made.
            Signature_Header_File_Name = Job_Setpoints(0) + "." + Job_Setpoints(1)
            ' My.Computer.FileSystem.CreateDirectory also creates any missing parent folders, so a
            ' missing Signature folder under Data_Dir is created here too. The folder exists
            ' before File_Name is built, so the header write below has a directory to create the
            ' file in.
            My.Computer.FileSystem.CreateDirectory(Data_Dir + "\Signature\" + Signature_Header_File_Name)
        End If

        'Create the name of the file
        Dim File_Name As String
        ' The time parts are not zero-padded, so 9:05:07 becomes "9-5-7". Names therefore do not
        ' sort in time order as text. Two saves within the same second produce the same name, and
        ' the later one replaces the earlier one at 163. All six parts come from one reading of
        ' the clock.
        Dim Save_Time As Date = DateTime.Now
        ' time_formated is a shared array, not a local one, so slots 0 to 6 still hold this save's
        ' stamp after the method returns and are overwritten by the next save. CStr gives plain
        ' digits: four for a current year, and one or two for each other part.
        time_formated(0) = CStr(Save_Time.Year)
        time_formated(1) = CStr(Save_Time.Month)
        time_formated(2) = CStr(Save_Time.Day)
        time_formated(3) = CStr(Save_Time.Hour)
        time_formated(4) = CStr(Save_Time.Minute)
        time_formated(5) = CStr(Save_Time.Second)
        ' Slot 6 joins the three date parts with hyphens, the three time parts with hyphens, and
        ' the two halves with a single space. Example: hour 14, minute 3 and second 9 give a time
        ' part of "14-3-9", and the space then sits inside the file name.
        time_formated(6) = time_formated(0) + "-" + time_formated(1) + "-" + time_formated(2) + " " + time_formated(3) + "-" + time_formated(4) + "-" + time_formated(5)
        ' The full path is Data_Dir, then Signature, then the chosen folder, then a name made of
        ' L-, the stamp and .sig. Save_Failed needs File_Name to report and remove the file. It is
        ' assigned before the handler is installed, so the handler always has a path to work with.
        File_Name = Data_Dir + "\Signature\" + Signature_Header_File_Name + "\L-" + time_formated(6) + ".sig"

        ' From here on, any run-time error is skipped and execution carries on at the next
        ' statement with no message, for example an out-of-range index. A failed create or write
        ' of the file instead jumps to Save_Failed, which removes the partly written file and
        ' names it in the monitoring window and the log; that error does not reach the caller.
        ' Errors from the folder lookup and creation above still reach the caller.
        On Error GoTo Save_Failed

        ' Curve_Name_Count is the byte position within a data block, stepping by two.
        Dim Curve_Name_Count As Integer = 0
        ' Hold_Number collects the curve count inside the channel Select before it is copied into
        ' byte 192. When no channel case matches it stays 0, and it is not read at all.
        Dim Hold_Number As Integer = 0
        ' hold_Byte is replaced by each StrToByteArray result below, so its length follows each
        ' text in turn and nothing carries over from one text to the next.
        Dim hold_Byte() As Byte

        'Create file header
        '0 And 1		Signature File Header
        '2				File Version Number (3 using this for this file type)
        '3				Specific File Type (0 = Individual Signatures, 1 = Overall Signatures)
        '192				Total Number of Signatures

        hold_Byte = StrToByteArray("TT")
        ' Header bytes 0-1, 4-7, 24-35, 56-63, 76-86, 108-123 and 184-187 take the leading bytes
        ' of fixed text, and 188-193 hold the layout and the count. Bytes in between are not
        ' touched by this method and keep whatever byFile_Header already holds. Each copy takes as
        ' many bytes as its text has characters. A shorter result from StrToByteArray raises an
        ' index error, which is skipped and leaves that slot unchanged.
        byFile_Header(0) = hold_Byte(0)
        ' Bytes 0 and 1 take the first two bytes of the two-letter text, so every file written
        ' here starts with that fixed pair.
        byFile_Header(1) = hold_Byte(1)
        ' Bytes 2 and 3 come from numeric constants rather than text, so they are set even when
        ' StrToByteArray returns a short array.
        byFile_Header(2) = Convert.ToByte(3)
        byFile_Header(3) = Convert.ToByte(0)

        ' Four characters fill bytes 4 to 7. Bytes 8 to 23 are not written here, so whatever
        ' byFile_Header held there is saved unchanged.
        hold_Byte = StrToByteArray("SLIM")
        byFile_Header(4) = hold_Byte(0)
        byFile_Header(5) = hold_Byte(1)
        byFile_Header(6) = hold_Byte(2)
        byFile_Header(7) = hold_Byte(3)

        ' Twelve characters fill bytes 24 to 35. Bytes 36 to 55 are not written and keep their
        ' earlier contents. A longer text here would need more assignments and would begin to use
        ' that gap.
        hold_Byte = StrToByteArray("COMPANY NAME")
        byFile_Header(24) = hold_Byte(0)
        byFile_Header(25) = hold_Byte(1)
        byFile_Header(26) = hold_Byte(2)
        byFile_Header(27) = hold_Byte(3)
        byFile_Header(28) = hold_Byte(4)
        byFile_Header(29) = hold_Byte(5)
        byFile_Header(30) = hold_Byte(6)
        byFile_Header(31) = hold_Byte(7)
        byFile_Header(32) = hold_Byte(8)
        byFile_Header(33) = hold_Byte(9)
        byFile_Header(34) = hold_Byte(10)
        byFile_Header(35) = hold_Byte(11)

        ' Eight characters fill bytes 56 to 63. Bytes 64 to 75 are left as they were.
        hold_Byte = StrToByteArray("DIE NAME")
        byFile_Header(56) = hold_Byte(0)
        byFile_Header(57) = hold_Byte(1)
        byFile_Header(58) = hold_Byte(2)
        byFile_Header(59) = hold_Byte(3)
        byFile_Header(60) = hold_Byte(4)
        byFile_Header(61) = hold_Byte(5)
        byFile_Header(62) = hold_Byte(6)
        byFile_Header(63) = hold_Byte(7)

        ' Eleven characters fill bytes 76 to 86. Bytes 87 to 107 are left as they were.
        hold_Byte = StrToByteArray("PART NUMBER")
        byFile_Header(76) = hold_Byte(0)
        byFile_Header(77) = hold_Byte(1)
        byFile_Header(78) = hold_Byte(2)
        byFile_Header(79) = hold_Byte(3)
        byFile_Header(80) = hold_Byte(4)
        byFile_Header(81) = hold_Byte(5)
        byFile_Header(82) = hold_Byte(6)
        byFile_Header(83) = hold_Byte(7)
        byFile_Header(84) = hold_Byte(8)
        byFile_Header(85) = hold_Byte(9)
        byFile_Header(86) = hold_Byte(10)

        ' Sixteen characters fill bytes 108 to 123, the longest text in the header. Bytes 124 to
        ' 183 are left as they were.
        hold_Byte = StrToByteArray("SIGNATURE REMARK")
        byFile_Header(108) = hold_Byte(0)
        byFile_Header(109) = hold_Byte(1)
        byFile_Header(110) = hold_Byte(2)
        byFile_Header(111) = hold_Byte(3)
        byFile_Header(112) = hold_Byte(4)
        byFile_Header(113) = hold_Byte(5)
        byFile_Header(114) = hold_Byte(6)
        byFile_Header(115) = hold_Byte(7)
        byFile_Header(116) = hold_Byte(8)
        byFile_Header(117) = hold_Byte(9)
        byFile_Header(118) = hold_Byte(10)
        byFile_Header(119) = hold_Byte(11)
        byFile_Header(120) = hold_Byte(12)
        byFile_Header(121) = hold_Byte(13)
        byFile_Header(122) = hold_Byte(14)
        byFile_Header(123) = hold_Byte(15)

        ' Four characters fill bytes 184 to 187, directly before the four layout bytes that start
        ' at 188.
        hold_Byte = StrToByteArray("DATE")
        byFile_Header(184) = hold_Byte(0)
        byFile_Header(185) = hold_Byte(1)
        byFile_Header(186) = hold_Byte(2)
        byFile_Header(187) = hold_Byte(3)

        ' Only 2, 4, 7 and 9 channels fill bytes 188 to 192. Any other value leaves whatever those
        ' bytes already held, and the curve count and layout below are then taken from them. The
        ' curve count is two groups, plus three groups when bAutoSet(10) is True, plus one group
        ' when iCaptureMode is 5. Groups are 3, 5, 8 or 10 curves. Counts per case (base, autoset,
        ' capture mode 5, both): 2 channels give 6, 15, 9, 18. 4 channels give 10, 25, 15, 30. 7
        ' channels give 16, 40, 24, 48. 9 channels give 20, 50, 30, 60.
        Select Case iNum_Channels
            ' The two-channel layout bytes are 2, 1, 0, 0. The base of 6 is two groups of three
            ' curves, Sigs and then CCMCurve.
            Case 2
                byFile_Header(188) = Convert.ToByte(2)
                byFile_Header(189) = Convert.ToByte(1)
                byFile_Header(190) = Convert.ToByte(0)
                byFile_Header(191) = Convert.ToByte(0)
                Hold_Number = 6
                ' bAutoSet(10) adds three groups, nine curves, which are written as HighEnvelope,
                ' LowEnvelope and BmarkEnvelope.
                If bAutoSet(10) = True Then Hold_Number = Hold_Number + 9
                ' Capture mode 5 adds one group of three curves, written from PosCurve.
                If iCaptureMode = 5 Then Hold_Number = Hold_Number + 3
                ' The largest count any case produces is 60, which fits in one byte.
                byFile_Header(192) = Convert.ToByte(Hold_Number)
            ' The four-channel layout bytes are 4, 1, 0, 0. The base of 10 is two groups of five
            ' curves, and each extra is a multiple of five: three groups for bAutoSet(10) and one
            ' for capture mode 5.
            Case 4
                byFile_Header(188) = Convert.ToByte(4)
                byFile_Header(189) = Convert.ToByte(1)
                byFile_Header(190) = Convert.ToByte(0)
                byFile_Header(191) = Convert.ToByte(0)
                Hold_Number = 10
                If bAutoSet(10) = True Then Hold_Number = Hold_Number + 15
                If iCaptureMode = 5 Then Hold_Number = Hold_Number + 5
                byFile_Header(192) = Convert.ToByte(Hold_Number)
            ' The seven-channel layout bytes are 4, 1, 2, 1. Groups are eight curves, so the base
            ' is 16 and the extras are 24 and 8. The descriptors below split each group of eight
            ' into a set of five and a set of three.
            Case 7
                byFile_Header(188) = Convert.ToByte(4)
                byFile_Header(189) = Convert.ToByte(1)
                byFile_Header(190) = Convert.ToByte(2)
                byFile_Header(191) = Convert.ToByte(1)
                Hold_Number = 16
                If bAutoSet(10) = True Then Hold_Number = Hold_Number + 24
                If iCaptureMode = 5 Then Hold_Number = Hold_Number + 8
                byFile_Header(192) = Convert.ToByte(Hold_Number)
            ' The nine-channel layout bytes are 4, 1, 4, 1. Groups are ten curves, so the base is
            ' 20 and the extras are 30 and 10. The descriptors below split each group into two
            ' sets of five.
            Case 9
                byFile_Header(188) = Convert.ToByte(4)
                byFile_Header(189) = Convert.ToByte(1)
                byFile_Header(190) = Convert.ToByte(4)
                byFile_Header(191) = Convert.ToByte(1)
                Hold_Number = 20
                If bAutoSet(10) = True Then Hold_Number = Hold_Number + 30
                If iCaptureMode = 5 Then Hold_Number = Hold_Number + 10
                byFile_Header(192) = Convert.ToByte(Hold_Number)
        End Select

        ' Byte 193 is cleared after the Select, so it is 0 for every channel count, including
        ' counts that match no case.
        byFile_Header(193) = Convert.ToByte(0)


        ' The header is written first with append off, which creates the file or replaces one of
        ' the same name. Every later write appends, so descriptors and data land in the order they
        ' are produced. If the layout turns out to be unsupported below, the file still exists
        ' holding only this header.
        My.Computer.FileSystem.WriteAllBytes(File_Name, byFile_Header, False)

        ' ReDim without Preserve discards and zeroes both arrays. Upper bounds are inclusive, so
        ' the first dimension holds count + 1 entries and the second dimension of byCurve_Data
        ' runs 0 to 284.
        ReDim byCurve_Header(byFile_Header(192), 31)
        ReDim byCurve_Data(byFile_Header(192), 284, 1)

        ' Dispatch is on the sum of bytes 188 to 191, not on iNum_Channels. Two channels give
        ' 2+1+0+0 = 3, four give 5, seven give 4+1+2+1 = 8 and nine give 4+1+4+1 = 10. In every
        ' branch the group size equals that sum. Changing any of those four bytes above changes
        ' which branch runs here and in the data section at 979. The two Selects must keep the
        ' same case values.
        Select Case byFile_Header(188) + byFile_Header(189) + byFile_Header(190) + byFile_Header(191)
            ' This is the two-channel layout, in groups of three. Each pass rebuilds
            ' byCurve_Single_Header for one curve and appends it. After this loop the file holds
            ' the header followed by the descriptors, and no data yet.
            Case 3
                ' With a count of 0, count - 1 is -1 and no descriptors are written.
                For Curve_Count = 0 To byFile_Header(192) - 1
                    ' Bytes 0 and 3 to 8 are the same for every curve in this layout. Byte 8 takes
                    ' Hardware_DP_Int, which Convert.ToByte rejects outside 0 to 255. That error
                    ' is skipped and byte 8 keeps its previous value.
                    byCurve_Single_Header(0) = Convert.ToByte(1)
                    ' Byte 3 holds 250, equal to the number of two-byte values in each data block
                    ' below. Byte 6 holds 35, equal to the first source column those blocks read.
                    ' These bytes are rewritten on every pass, even though their values never
                    ' change within one save.
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)
                    byCurve_Single_Header(6) = Convert.ToByte(35)
                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)

                    ' Curves go in groups of three in a fixed order: 0-2 from Sigs and 3-5 from
                    ' CCMCurve. Next comes PosCurve at 6-8 when the total is 9. Otherwise it is
                    ' HighEnvelope 6-8, LowEnvelope 9-11, BmarkEnvelope 12-14 and, with 18 curves,
                    ' PosCurve 15-17. Byte 1 is the index within the group. Byte 2 is 0 for Sigs,
                    ' 1 for CCMCurve, 2 for HighEnvelope, 3 for LowEnvelope, 4 for BmarkEnvelope
                    ' and 8 for PosCurve. The data section at 982 follows the same order, and the
                    ' offsets depend on it matching.
                    Select Case Curve_Count
                        ' Only the Sigs curves carry capacity and setpoints. Bytes 9-10 take
                        ' map_Capacity, and bytes 11-18 take iSetpoints_Raw columns in the order
                        ' 2, 1, 0, 3, two bytes each. The row is Curve_Count itself, so
                        ' map_Capacity and iSetpoints_Raw need at least as many rows as the group
                        ' size.
                        Case 0, 1, 2
                            ' Byte 1 is the raw Curve_Count here because the Sigs group starts at
                            ' curve 0. In every later group it is Curve_Count minus the first
                            ' curve of that group.
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count)
                            ' The integer literal 0 is stored into the Byte slot. Tag 0 goes with
                            ' the data block that reads Sigs row Curve_Count.
                            byCurve_Single_Header(2) = 0
                            ' Capacity is read from map_Capacity at the same index as the Sigs row
                            ' the data section writes for this curve, so the descriptor and its
                            ' block refer to the same entry.
                            Hi_Lo_Byte(map_Capacity(Curve_Count))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)
                            ' Bytes 19 and 20 are zero even for Sigs curves. No branch in any
                            ' layout gives them another value.
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' Curves outside the Sigs group have no capacity or setpoints, so bytes 9
                        ' to 20 are zero. Every byte from 1 to 22 is set on every pass because
                        ' byCurve_Single_Header is reused across iterations. Any byte left out
                        ' would carry the previous curve's value.
                        Case 3, 4, 5
                            ' Byte 1 restarts at 0 for CCMCurve. Example: curve 4 gets byte 1 = 1
                            ' and byte 2 = 1, and its data block reads CCMCurve row 1.
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 3)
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
                        ' Curves 6 to 8 hold a different group depending on the total, so the tag
                        ' here is chosen from byte 192 rather than from Curve_Count alone.
                        Case 6, 7, 8
                            ' A total of 9 only arises with capture mode 5 and bAutoSet(10) False.
                            ' In that case the extra group sits right after CCMCurve and is tagged
                            ' 8, like the PosCurve group at 15-17. With 15 or 18 curves this slot
                            ' is the HighEnvelope group. The same test picks the data source at
                            ' 998, so the two must change together. With 6 curves the loop never
                            ' reaches this case.
                            If byFile_Header(192) = 9 Then
                                ' Example with a total of 9: curve 7 gets byte 1 = 1 and tag 8,
                                ' and its data block reads PosCurve row 1.
                                byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 6)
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
                                ' This branch is reached with 15 or 18 curves and holds the
                                ' HighEnvelope group, tagged 2.
                                byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 6)
                                ' Example with 15 curves: curve 8 gets byte 1 = 2 and tag 2, and
                                ' its data block reads HighEnvelope row 2.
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
                        Case 9, 10, 11
                            ' This is LowEnvelope, tag 3, reached only when bAutoSet(10) is True.
                            ' Example: curve 10 gets byte 1 = 1 and its block reads LowEnvelope
                            ' row 1.
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 9)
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
                        Case 12, 13, 14
                            ' This is BmarkEnvelope, tag 4. Example: curve 14 gets byte 1 = 2, and
                            ' with 15 curves it is the last descriptor written.
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 12)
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
                        ' PosCurve is tagged 8 here and is only reached with 18 curves.
                        Case 15, 16, 17
                            ' Example: curve 16 gets byte 1 = 1, and its data block reads PosCurve
                            ' row 1.
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 15)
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

                    ' Data offsets are computed here, not measured from the file. The first block
                    ' starts after a 208-byte region plus 32 bytes per descriptor, and each later
                    ' block starts 512 bytes after the one before. With 6 curves the first block
                    ' is at 208 + 6*32 = 400, the second at 912 and the sixth at 400 + 5*512 =
                    ' 2960. With 60 curves the first is at 2128 and the last at 2128 + 59*512 =
                    ' 32336. If the header, descriptor or data block sizes change, these constants
                    ' must change with them, or the stored offsets will not point at the data
                    ' appended below. The value is rebuilt at curve 0 because iFirst_Data_Address
                    ' keeps its value between calls.
                    If Curve_Count = 0 Then
                        'We need to skip the first set of data
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        ' Each later curve moves on by 512, so this value depends on the pass
                        ' before it. Skipping a pass or changing the loop order would shift every
                        ' offset after that point.
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If

                    ' Hi_Lo_Byte leaves its two result bytes in Hi_Low_Byte_Return, which every
                    ' call overwrites. Both bytes are therefore copied out before the next call.
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Hi_Low_Byte_Return(0)
                    byCurve_Single_Header(22) = Hi_Low_Byte_Return(1)

                    ' Each descriptor is appended as soon as it is built, so descriptor order is
                    ' curve order. The whole of byCurve_Single_Header goes out, including any
                    ' bytes from 23 on, which this method never sets.
                    My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Header, True)
                Next Curve_Count
            ' This is the four-channel layout, in groups of five. The loop, the shared bytes, the
            ' offset and the write match the two-channel branch. Only the case boundaries, the
            ' group starts that are subtracted and the total tested in the third group differ.
            Case 5
                For Curve_Count = 0 To byFile_Header(192) - 1
                    ' Byte 0 is set once, before the inner Select, because it is 1 for every curve
                    ' in this layout. In the seven- and nine-channel layouts it moves into each
                    ' branch.
                    byCurve_Single_Header(0) = Convert.ToByte(1)
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)
                    byCurve_Single_Header(6) = Convert.ToByte(35)
                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)

                    ' This is the same scheme as the three-channel layout, in groups of five, with
                    ' byte 0 always 1. The order is Sigs 0-4, then CCMCurve 5-9, then PosCurve
                    ' 10-14 when the total is 15. Otherwise it is HighEnvelope 10-14, LowEnvelope
                    ' 15-19, BmarkEnvelope 20-24 and, with 30 curves, PosCurve 25-29.
                    Select Case Curve_Count
                        ' Sigs rows 0 to 4 are used, so map_Capacity and iSetpoints_Raw need at
                        ' least five rows for this layout.
                        Case 0, 1, 2, 3, 4
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count)
                            byCurve_Single_Header(2) = 0
                            Hi_Lo_Byte(map_Capacity(Curve_Count))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 5, 6, 7, 8, 9
                            ' Example: curve 7 gets byte 1 = 2 and tag 1, and its block reads
                            ' CCMCurve row 2.
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 5)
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
                            ' Fifteen curves in this layout means capture mode 5 with bAutoSet(10)
                            ' False. In the three-channel layout, 15 means the opposite mix, so
                            ' each test belongs to its own branch. The test at 1054 picks the data
                            ' source the same way.
                            If byFile_Header(192) = 15 Then
                                ' Example with 15 curves: curve 12 gets byte 1 = 2 and tag 8,
                                ' within the last group in the file.
                                byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 10)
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
                                ' With 25 or 30 curves this group is HighEnvelope, tag 2. Example:
                                ' curve 13 gets byte 1 = 3 and reads HighEnvelope row 3.
                                byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 10)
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
                        Case 15, 16, 17, 18, 19
                            ' This is LowEnvelope, tag 3. With 15 curves the loop stops at 14, so
                            ' this case is reached only when bAutoSet(10) is True.
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 15)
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
                        Case 20, 21, 22, 23, 24
                            ' This is BmarkEnvelope, tag 4. Example: curve 22 gets byte 1 = 2.
                            ' With 25 curves, curve 24 is the last descriptor.
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 20)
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
                        Case 25, 26, 27, 28, 29
                            ' This is PosCurve at the end, tag 8, reached only with 30 curves.
                            ' Example: curve 29 gets byte 1 = 4.
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 25)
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

                    ' Because 32 is an Integer literal, byFile_Header(192) * 32 is worked out as
                    ' Integer and cannot overflow the Byte it starts from. Example with 25 curves:
                    ' the first block is at 208 + 800 = 1008, and curve 24 gets 1008 + 24 * 512 =
                    ' 13296.
                    If Curve_Count = 0 Then
                        'We need to skip the first set of data
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If

                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Hi_Low_Byte_Return(0)
                    byCurve_Single_Header(22) = Hi_Low_Byte_Return(1)

                    My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Header, True)
                Next Curve_Count
            ' This is the seven-channel layout, in groups of eight. Unlike the two layouts above,
            ' byte 0 is not shared, so each branch must set it, or the previous curve's value
            ' would be written.
            Case 8
                For Curve_Count = 0 To byFile_Header(192) - 1
                    ' Byte 0 is set inside each branch here, not with the shared bytes, because it
                    ' depends on where the curve falls within its group.
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)
                    byCurve_Single_Header(6) = Convert.ToByte(35)
                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)

                    ' Groups are eight curves, but byte 0 splits each group into two sets. It is 1
                    ' for the first five curves of a group and 2 for the last three, and byte 1
                    ' restarts at 0 in each set. Example: curve 13 gets byte 0 = 2, byte 1 = 0,
                    ' byte 2 = 1. The order is Sigs 0-7, then CCMCurve 8-15, then PosCurve 16-23
                    ' when the total is 24. Otherwise it is HighEnvelope 16-23, LowEnvelope 24-31,
                    ' BmarkEnvelope 32-39 and, with 48 curves, PosCurve 40-47.
                    Select Case Curve_Count
                        Case 0, 1, 2, 3, 4
                            ' This is the first set of the Sigs group: byte 0 = 1 and byte 1 =
                            ' Curve_Count, from 0 to 4.
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count)
                            byCurve_Single_Header(2) = 0
                            Hi_Lo_Byte(map_Capacity(Curve_Count))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' Capacity and setpoints for the second set are read from rows 5 to 7, the
                        ' raw Curve_Count, while byte 1 restarts at 0. The data section also reads
                        ' Sigs rows 5 to 7 for these curves.
                        Case 5, 6, 7
                            ' Example: curve 6 gets byte 0 = 2, byte 1 = 1 and tag 0, and takes
                            ' its capacity from map_Capacity(6), not map_Capacity(1). This layout
                            ' therefore needs rows 0 to 7 of map_Capacity and iSetpoints_Raw.
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 5)
                            byCurve_Single_Header(2) = 0
                            Hi_Lo_Byte(map_Capacity(Curve_Count))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 8, 9, 10, 11, 12
                            ' Example: curve 10 gets byte 0 = 1, byte 1 = 2 and tag 1, and its
                            ' data block reads CCMCurve row 2.
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 8)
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
                        Case 13, 14, 15
                            ' Example: curve 15 gets byte 0 = 2, byte 1 = 2 and tag 1, and its
                            ' data block reads CCMCurve row 7.
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 13)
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
                            ' The third group is split five and three like the others. Its tag
                            ' depends on the total: 8 for PosCurve when there are 24 curves,
                            ' otherwise 2 for HighEnvelope. The same test is repeated in the next
                            ' case so that both sets of the group get the same tag.
                            If byFile_Header(192) = 24 Then
                                byCurve_Single_Header(0) = Convert.ToByte(1)
                                byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 16)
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
                                ' Example with 40 curves: curve 18 gets byte 0 = 1, byte 1 = 2 and
                                ' tag 2, and reads HighEnvelope row 2.
                                byCurve_Single_Header(0) = Convert.ToByte(1)
                                byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 16)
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
                        Case 21, 22, 23
                            ' Example with 24 curves: curve 22 gets byte 0 = 2, byte 1 = 1 and tag
                            ' 8, and its data block reads PosCurve row 6.
                            If byFile_Header(192) = 24 Then
                                byCurve_Single_Header(0) = Convert.ToByte(2)
                                byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 21)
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
                                byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 21)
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
                        Case 24, 25, 26, 27, 28
                            ' This is the first set of LowEnvelope. With 24 curves the loop ends
                            ' at 23, so this case and every later one need bAutoSet(10) True.
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 24)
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
                        Case 29, 30, 31
                            ' Example: curve 30 gets byte 0 = 2, byte 1 = 1 and tag 3, and reads
                            ' LowEnvelope row 6.
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 29)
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
                        Case 32, 33, 34, 35, 36
                            ' This is the first set of BmarkEnvelope, tag 4. Example: curve 34
                            ' gets byte 1 = 2 and reads BmarkEnvelope row 2.
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 32)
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
                        Case 37, 38, 39
                            ' This is the second set of BmarkEnvelope. With 40 curves, curve 39
                            ' gets byte 0 = 2 and byte 1 = 2 and is the last descriptor.
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 37)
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
                        Case 40, 41, 42, 43, 44
                            ' This is PosCurve at the end, reached only with 48 curves. Example:
                            ' curve 40 gets byte 0 = 1, byte 1 = 0 and tag 8.
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 40)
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
                        Case 45, 46, 47
                            ' Example: curve 47, the last of 48, gets byte 0 = 2 and byte 1 = 2,
                            ' and reads PosCurve row 7.
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 45)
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

                    ' Example with 48 curves: the first block is at 208 + 1536 = 1744, and curve
                    ' 47's block is at 1744 + 47 * 512 = 25808.
                    If Curve_Count = 0 Then
                        'We need to skip the first set of data
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If

                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Hi_Low_Byte_Return(0)
                    byCurve_Single_Header(22) = Hi_Low_Byte_Return(1)

                    My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Header, True)
                Next Curve_Count
            ' This is the nine-channel layout, in groups of ten, each split five and five by byte
            ' 0. As in the seven-channel branch, each branch sets byte 0 itself.
            Case 10
                For Curve_Count = 0 To byFile_Header(192) - 1
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)
                    byCurve_Single_Header(6) = Convert.ToByte(35)
                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)

                    ' Groups are ten curves, split five and five by byte 0, with byte 1 restarting
                    ' at 0 in each half. Example: curve 37 gets byte 0 = 2, byte 1 = 2, byte 2 =
                    ' 3. The order is Sigs 0-9, then CCMCurve 10-19, then PosCurve 20-29 when the
                    ' total is 30. Otherwise it is HighEnvelope 20-29, LowEnvelope 30-39,
                    ' BmarkEnvelope 40-49 and, with 60 curves, PosCurve 50-59.
                    Select Case Curve_Count
                        Case 0, 1, 2, 3, 4
                            ' This is the first half of the Sigs group: byte 0 = 1 and byte 1 =
                            ' Curve_Count, from 0 to 4.
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count)
                            byCurve_Single_Header(2) = 0
                            Hi_Lo_Byte(map_Capacity(Curve_Count))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' As in the seven-channel layout, the second set reads map_Capacity and
                        ' iSetpoints_Raw rows 5 to 9 directly, while byte 1 counts 0 to 4.
                        Case 5, 6, 7, 8, 9
                            ' Example: curve 9 gets byte 0 = 2, byte 1 = 4 and tag 0, and reads
                            ' map_Capacity(9). This layout therefore needs ten rows in
                            ' map_Capacity and iSetpoints_Raw.
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 5)
                            byCurve_Single_Header(2) = 0
                            Hi_Lo_Byte(map_Capacity(Curve_Count))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)
                            Hi_Lo_Byte(iSetpoints_Raw(Curve_Count, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        Case 10, 11, 12, 13, 14
                            ' Example: curve 12 gets byte 0 = 1, byte 1 = 2 and tag 1, and its
                            ' data block reads CCMCurve row 2.
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 10)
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
                        Case 15, 16, 17, 18, 19
                            ' Example: curve 19 gets byte 0 = 2, byte 1 = 4 and tag 1, and its
                            ' data block reads CCMCurve row 9.
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 15)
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
                            ' The third group is PosCurve, tag 8, only when the total is 30. With
                            ' 50 or 60 curves it is HighEnvelope, tag 2. The next case makes the
                            ' same test for the second half of the group.
                            If byFile_Header(192) = 30 Then
                                byCurve_Single_Header(0) = Convert.ToByte(1)
                                byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 20)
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
                                ' Example with 50 curves: curve 21 gets byte 0 = 1, byte 1 = 1 and
                                ' tag 2, and reads HighEnvelope row 1.
                                byCurve_Single_Header(0) = Convert.ToByte(1)
                                byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 20)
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
                        Case 25, 26, 27, 28, 29
                            If byFile_Header(192) = 30 Then
                                ' Example with 30 curves: curve 29, the last, gets byte 0 = 2,
                                ' byte 1 = 4 and tag 8, and reads PosCurve row 9.
                                byCurve_Single_Header(0) = Convert.ToByte(2)
                                byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 25)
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
                                byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 25)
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
                        Case 30, 31, 32, 33, 34
                            ' This is the first half of LowEnvelope. With 30 curves the loop ends
                            ' at 29, so this case and every later one need bAutoSet(10) True.
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 30)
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
                        Case 35, 36, 37, 38, 39
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 35)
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
                        Case 40, 41, 42, 43, 44
                            ' This is the first half of BmarkEnvelope, tag 4. Example: curve 42
                            ' gets byte 0 = 1 and byte 1 = 2, and reads BmarkEnvelope row 2.
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 40)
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
                        Case 45, 46, 47, 48, 49
                            ' With 50 curves, curve 49 gets byte 0 = 2 and byte 1 = 4 and is the
                            ' last descriptor written.
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 45)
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
                        Case 50, 51, 52, 53, 54
                            ' This is PosCurve at the end, reached only with 60 curves. Example:
                            ' curve 53 gets byte 0 = 1 and byte 1 = 3, and reads PosCurve row 3.
                            byCurve_Single_Header(0) = Convert.ToByte(1)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 50)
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
                        Case 55, 56, 57, 58, 59
                            ' Example: curve 59, the last of 60, gets byte 0 = 2 and byte 1 = 4,
                            ' and reads PosCurve row 9.
                            byCurve_Single_Header(0) = Convert.ToByte(2)
                            byCurve_Single_Header(1) = Convert.ToByte(Curve_Count - 55)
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

                    ' Example with 30 curves: the first block is at 208 + 960 = 1168, and curve 29
                    ' gets 1168 + 29 * 512 = 16016.
                    If Curve_Count = 0 Then
                        'We need to skip the first set of data
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If

                    ' The largest offset any layout passes here is 32336, for the last of 60
                    ' curves.
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Hi_Low_Byte_Return(0)
                    byCurve_Single_Header(22) = Hi_Low_Byte_Return(1)

                    My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Header, True)
                Next Curve_Count
            ' None of the four channel cases produces these sums, so they can only come from bytes
            ' left from an earlier state. After the message, the data section also matches
            ' nothing, and the file keeps only its header.
            Case 4, 6, 7, 9
                'As of now we do not support file types 4, 6, 7, or 9.
                MessageBox.Show("Error Saving Signature.  Please Try Resaving.", "Saving Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' This is reached, for example, when iNum_Channels matched no case and bytes 188
            ' to 191 were all zero. The file still holds the header written at 163.
            Case Else
                ' Execution carries on once the box is closed. The data Select below finds no
                ' branch for this sum either, so the method ends at Exit Sub without entering
                ' Save_Failed, and the file is kept with only its header.
                MessageBox.Show("Error Saving Signature.  Please Try Resaving.", "Saving Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select


        ' The data section writes one block per curve in the same order as the descriptors, 250
        ' two-byte values each. Source arrays are read at columns 35 to 284, so each source needs
        ' at least 285 columns.
        Select Case byFile_Header(188) + byFile_Header(189) + byFile_Header(190) + byFile_Header(191)
            ' This is the two-channel data, with three rows per source, each read at Curve_Count
            ' minus the first curve of its group.
            Case 3
                ' Curve_Count is reused from the descriptor loop and restarts at 0 here, so the
                ' same numbering drives both passes.
                For Curve_Count = 0 To byFile_Header(192) - 1
                    ' Curves are matched only by the listed ranges. For each count the channel
                    ' cases produce, every value from 0 to count - 1 falls in one of them.
                    Select Case Curve_Count
                        Case 0, 1, 2
                            ' Curve_Name_Count steps 0, 2, ..., 498, giving 250 values in bytes 0
                            ' to 499 of byCurve_Single_Data. It is always even, so the division by
                            ' 2 is exact. Example: 0 reads column 35 and 498 reads column 284.
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' The / operator yields a Double, which is converted to the array
                                ' index. For every even Curve_Name_Count this equals integer
                                ' division. Sigs is read at row Curve_Count, from 0 to 2.
                                Hi_Lo_Byte(Sigs(Curve_Count, (Curve_Name_Count / 2) + 35))
                                ' The first byte in Hi_Low_Byte_Return goes to the even position
                                ' and the second to the odd one, so each pair appears in the file
                                ' in the order Hi_Low_Byte_Return holds it.
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            ' The whole of byCurve_Single_Data is appended, one block per curve.
                            ' Any bytes past 499 go out with whatever they already held, and the
                            ' descriptor offsets advance 512 per block.
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        ' This is CCMCurve rows 0 to 2, at Curve_Count minus 3.
                        Case 3, 4, 5
                            For Curve_Name_Count = 0 To 498 Step 2
                                Hi_Lo_Byte(CCMCurve(Curve_Count - 3, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        ' With 6 curves the loop ends at 5, so this case is not reached.
                        Case 6, 7, 8
                            ' This must use the same test as 216, so that a block's source matches
                            ' the tag in its descriptor.
                            If byFile_Header(192) = 9 Then
                                For Curve_Name_Count = 0 To 498 Step 2
                                    ' Example with 9 curves: curve 8 reads PosCurve row 2 and is
                                    ' the last block.
                                    Hi_Lo_Byte(PosCurve(Curve_Count - 6, (Curve_Name_Count / 2) + 35))
                                    byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                                Next Curve_Name_Count
                            Else
                                For Curve_Name_Count = 0 To 498 Step 2
                                    ' Example with 15 curves: curve 6 reads HighEnvelope row 0.
                                    Hi_Lo_Byte(HighEnvelope(Curve_Count - 6, (Curve_Name_Count / 2) + 35))
                                    byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                                Next Curve_Name_Count
                            End If
                            ' One write follows the If, whichever loop filled the buffer, so there
                            ' is still one block per curve.
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 9, 10, 11
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' This is LowEnvelope rows 0 to 2, reached only when bAutoSet(10)
                                ' is True.
                                Hi_Lo_Byte(LowEnvelope(Curve_Count - 9, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 12, 13, 14
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' This is BmarkEnvelope rows 0 to 2. With 15 curves, curve 14 is
                                ' the last block written.
                                Hi_Lo_Byte(BmarkEnvelope(Curve_Count - 12, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        ' PosCurve's final group is only reached when the total is 18.
                        Case 15, 16, 17
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' Example: curve 17, the last of 18, reads PosCurve row 2.
                                Hi_Lo_Byte(PosCurve(Curve_Count - 15, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                    End Select

                Next Curve_Count
            ' This is the four-channel data, with five rows per source, in the same order as its
            ' descriptors.
            Case 5
                For Curve_Count = 0 To byFile_Header(192) - 1
                    Select Case Curve_Count
                        Case 0, 1, 2, 3, 4
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' Sigs rows 0 to 4 are read, so Sigs needs at least five rows for
                                ' this layout.
                                Hi_Lo_Byte(Sigs(Curve_Count, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 5, 6, 7, 8, 9
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' Example: curve 9 reads CCMCurve row 4.
                                Hi_Lo_Byte(CCMCurve(Curve_Count - 5, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 10, 11, 12, 13, 14
                            ' This must use the same test as 354.
                            If byFile_Header(192) = 15 Then
                                For Curve_Name_Count = 0 To 498 Step 2
                                    ' Example with 15 curves: curve 14 reads PosCurve row 4 and is
                                    ' the last block.
                                    Hi_Lo_Byte(PosCurve(Curve_Count - 10, (Curve_Name_Count / 2) + 35))
                                    byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                                Next Curve_Name_Count
                            Else
                                For Curve_Name_Count = 0 To 498 Step 2
                                    ' Example with 25 curves: curve 10 reads HighEnvelope row 0.
                                    Hi_Lo_Byte(HighEnvelope(Curve_Count - 10, (Curve_Name_Count / 2) + 35))
                                    byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                                Next Curve_Name_Count
                            End If
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 15, 16, 17, 18, 19
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' This is LowEnvelope rows 0 to 4. With 15 curves the loop never
                                ' gets here.
                                Hi_Lo_Byte(LowEnvelope(Curve_Count - 15, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 20, 21, 22, 23, 24
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' This is BmarkEnvelope rows 0 to 4. Example: curve 22 reads row
                                ' 2.
                                Hi_Lo_Byte(BmarkEnvelope(Curve_Count - 20, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 25, 26, 27, 28, 29
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' This is PosCurve rows 0 to 4, only with 30 curves. Example:
                                ' curve 27 reads row 2.
                                Hi_Lo_Byte(PosCurve(Curve_Count - 25, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                    End Select

                Next Curve_Count
            ' This is the seven-channel data, with eight rows per source.
            Case 8
                For Curve_Count = 0 To byFile_Header(192) - 1
                    Select Case Curve_Count
                        ' Here groups are taken whole, Sigs rows 0-7, CCMCurve rows 0-7 and so on,
                        ' while the descriptors above split each group into sets of five and three
                        ' by byte 0. The block order is the same, so the offsets still line up.
                        Case 0, 1, 2, 3, 4, 5, 6, 7
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' Sigs rows 0 to 7 are read, the same rows whose capacity and
                                ' setpoints the descriptors took.
                                Hi_Lo_Byte(Sigs(Curve_Count, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 8, 9, 10, 11, 12, 13, 14, 15
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' Example: curve 13, whose descriptor shows byte 0 = 2 and byte 1
                                ' = 0, reads CCMCurve row 5.
                                Hi_Lo_Byte(CCMCurve(Curve_Count - 8, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 16, 17, 18, 19, 20, 21, 22, 23
                            ' This must use the same test as 530 and 564.
                            If byFile_Header(192) = 24 Then
                                For Curve_Name_Count = 0 To 498 Step 2
                                    ' Example with 24 curves: curve 23 reads PosCurve row 7 and is
                                    ' the last block.
                                    Hi_Lo_Byte(PosCurve(Curve_Count - 16, (Curve_Name_Count / 2) + 35))
                                    byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                                Next Curve_Name_Count
                            Else
                                For Curve_Name_Count = 0 To 498 Step 2
                                    ' Example with 40 curves: curve 21 reads HighEnvelope row 5.
                                    Hi_Lo_Byte(HighEnvelope(Curve_Count - 16, (Curve_Name_Count / 2) + 35))
                                    byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                                Next Curve_Name_Count
                            End If
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 24, 25, 26, 27, 28, 29, 30, 31
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' This is LowEnvelope rows 0 to 7, reached only when bAutoSet(10)
                                ' is True.
                                Hi_Lo_Byte(LowEnvelope(Curve_Count - 24, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 32, 33, 34, 35, 36, 37, 38, 39
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' This is BmarkEnvelope rows 0 to 7. With 40 curves, curve 39 is
                                ' the last block.
                                Hi_Lo_Byte(BmarkEnvelope(Curve_Count - 32, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 40, 41, 42, 43, 44, 45, 46, 47
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' This is PosCurve rows 0 to 7, only with 48 curves. Example:
                                ' curve 45 reads row 5.
                                Hi_Lo_Byte(PosCurve(Curve_Count - 40, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                    End Select

                Next Curve_Count
            ' This is the nine-channel data, with ten rows per source.
            Case 10
                For Curve_Count = 0 To byFile_Header(192) - 1
                    Select Case Curve_Count
                        ' Groups of ten are taken whole here, Sigs rows 0-9 first, matching the
                        ' five-and-five descriptor split above in order.
                        Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' Sigs rows 0 to 9 are read, so Sigs needs ten rows for this
                                ' layout.
                                Hi_Lo_Byte(Sigs(Curve_Count, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 10, 11, 12, 13, 14, 15, 16, 17, 18, 19
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' Example: curve 17 reads CCMCurve row 7. Its descriptor shows
                                ' byte 0 = 2 and byte 1 = 2.
                                Hi_Lo_Byte(CCMCurve(Curve_Count - 10, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 20, 21, 22, 23, 24, 25, 26, 27, 28, 29
                            ' This must use the same test as 793 and 827.
                            If byFile_Header(192) = 30 Then
                                For Curve_Name_Count = 0 To 498 Step 2
                                    ' Example with 30 curves: curve 25 reads PosCurve row 5.
                                    Hi_Lo_Byte(PosCurve(Curve_Count - 20, (Curve_Name_Count / 2) + 35))
                                    byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                                Next Curve_Name_Count
                            Else
                                For Curve_Name_Count = 0 To 498 Step 2
                                    ' Example with 60 curves: curve 29 reads HighEnvelope row 9.
                                    Hi_Lo_Byte(HighEnvelope(Curve_Count - 20, (Curve_Name_Count / 2) + 35))
                                    byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                    byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                                Next Curve_Name_Count
                            End If
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 30, 31, 32, 33, 34, 35, 36, 37, 38, 39
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' This is LowEnvelope rows 0 to 9, reached only when bAutoSet(10)
                                ' is True.
                                Hi_Lo_Byte(LowEnvelope(Curve_Count - 30, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 40, 41, 42, 43, 44, 45, 46, 47, 48, 49
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' This is BmarkEnvelope rows 0 to 9. With 50 curves, curve 49 is
                                ' the last block.
                                Hi_Lo_Byte(BmarkEnvelope(Curve_Count - 40, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                        Case 50, 51, 52, 53, 54, 55, 56, 57, 58, 59
                            For Curve_Name_Count = 0 To 498 Step 2
                                ' This is PosCurve rows 0 to 9, only with 60 curves. Example:
                                ' curve 59 reads row 9, and its block starts at 32336.
                                Hi_Lo_Byte(PosCurve(Curve_Count - 50, (Curve_Name_Count / 2) + 35))
                                byCurve_Single_Data(Curve_Name_Count) = Hi_Low_Byte_Return(0)
                                byCurve_Single_Data(Curve_Name_Count + 1) = Hi_Low_Byte_Return(1)
                            Next Curve_Name_Count
                            My.Computer.FileSystem.WriteAllBytes(File_Name, byCurve_Single_Data, True)
                    End Select

                Next Curve_Count
        End Select
        ' Exit Sub keeps a normal finish, or a finish after the unsupported-layout message, from
        ' running on into Save_Failed.
        Exit Sub

' Control reaches this label for every run-time error raised after the On Error statement, not
' just file errors. The test below sorts them.
Save_Failed:
        ' Only a failed create or write of the file ends the save; any other error resumes at the
        ' next statement.
        If Not Is_File_Error(Err.GetException()) Then Resume Next
        ' The report is made before the delete, while Err still holds the description of this
        ' error.
        Report_Signature_Not_Saved(File_Name, Err.Description)
        ' File_Name is the same path that the header write and every append used, so the file
        ' removed is the one this call created or replaced.
        Delete_Partial_Signature_File(File_Name)
    End Sub

End Class
