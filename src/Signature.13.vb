' Writes one automatic signature capture to a binary file named by time, under a per-job folder.
' It uses the preferred signature directory when that exists and a data-log fallback when it does
' not, and it moves the job's fallback files across once the preferred directory is back. The file
' is built in three passes that must stay in step: the file header from the shared byFile_Header
' array, then one curve header per curve, then one data block per curve in the same slot order.
' The layout in iChannels_To_Draw sets the channel and curve counts in the header, and those
' header bytes then decide which curve kinds are written and where each block sits. The buffers,
' setpoints and curve sources it reads or fills are shared fields rather than locals, so their
' contents carry over from one save to the next.
Imports ZenleTro.Global_Variables
Imports System.IO
Partial Public Class Signature
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects the shared capture sources read in the data pass (Sigs, CCMCurve, PosCurve,
    ''' HighEnvelope, LowEnvelope, BmarkEnvelope), the per-channel map_ settings and the mode flags
    ''' to describe the capture being saved when it is called. It returns nothing. Its result is the
    ''' file on disk, plus what it leaves in byFile_Header, byCurve_Single_Header,
    ''' byCurve_Single_Data, iSetpoints_Raw, iFirst_Data_Address and the fallback flag.
    ''' </summary>
    Public Sub Save_Auto_Signature_File()
        Dim sFile, sFolder, sFolderHardHit, sFolderOrig As String
        Dim bMove As Boolean
        ' Read once, so the file name below uses the moment the save began, however long the
        ' folder checks and moves take.
        Dim dt As Date = Date.Now

        ' bMove becomes true only on the one save that finds the preferred directory again after a
        ' save that had to use the fallback. Every other save leaves files where they are.
        bMove = False
        'Check for the availability of the directory
        If My.Computer.FileSystem.DirectoryExists(Software_Sig_Dir) = False Then 'If Not available then we will save to the alternate location
            ' The flag is not local, so it outlives this call. It is how the next save that finds
            ' the directory knows that files were left in the fallback.
            bAutoSigDirUnavailable_SIG = True
        Else 'If it is available
            ' Tested before the flag is cleared two lines down. Reversing the two would lose the
            ' record that the fallback was used, and no move would happen.
            If bAutoSigDirUnavailable_SIG = True Then 'And it was once unavailable, then
                bMove = True 'We will want to move the files from the alternate location to the preferred location
            End If
            ' Cleared on every save that finds the directory, so the move runs at most once each
            ' time the directory comes back.
            bAutoSigDirUnavailable_SIG = False
        End If

        Dim JobNo As String
        Dim JobNoInt, CurveCountChecker, CountChecker2, counter, File_Number As Integer

        ' In Visual Basic a String compared with = Nothing is also true for an empty string. A
        ' blank job entry therefore falls back to the job number taken from map_JobNo as well.
        If Job_Setpoints(0) = Nothing Then
            ' These two lines swap the two low bytes of map_JobNo. Example: &H0C00 gives (&H0C00
            ' And &HFF00) >> 8 = 12 and (&H0C00 And &HFF) << 8 = 0, so JobNoInt is 12, and &H0100
            ' gives 1. The masks drop any bits above the low 16.
            JobNoInt = (map_JobNo And &HFF00) >> 8
            JobNoInt = JobNoInt + ((map_JobNo And &HFF) << 8)
            ' The 000 format pads to at least three digits: 12 becomes 012 and 7 becomes 007,
            ' while 1234 stays 1234.
            JobNo = String.Format("{0:000}", JobNoInt)
        Else
            JobNo = Job_Setpoints(0)
        End If
        If bAutoSigDirUnavailable_SIG = True Then
            ' Fallback path under Data_Dir. It keeps the same AutoSave\job layout as the preferred
            ' path, so the move below can go folder for folder using the same JobNo.
            sFolder = Data_Dir & "\DataLog\Signature\AutoSave\" & JobNo
        Else
            ' Preferred path. Job 12, for example, saves under Software_Sig_Dir\AutoSave\012.
            sFolder = Software_Sig_Dir & "\AutoSave\" & JobNo 'Form the directory
        End If
        ' My.Computer.FileSystem.CreateDirectory also creates any missing parent folders, so the
        ' AutoSave level need not exist beforehand.
        If My.Computer.FileSystem.DirectoryExists(sFolder) = False Then
            My.Computer.FileSystem.CreateDirectory(sFolder) 'Check if it exists, if not, create it
        End If
        ' The move runs after the preferred job folder has been created above, so that destination
        ' already exists when Move_Files is called.
        If bMove = True Then
            ' Only the fallback folder for the current job number is passed. Fallback folders of
            ' other job numbers are not part of this move, and because the flag is already
            ' cleared, later saves do not move them either.
            sFolderOrig = Data_Dir & "\DataLog\Signature\AutoSave\" & JobNo 'Form the directory
            If My.Computer.FileSystem.DirectoryExists(sFolderOrig) = True Then
                Move_Files(sFolderOrig, sFolder, "sig")
            End If
            ' The HardHit fallback folder is not split by job, so it is moved as a whole, and only
            ' when Software_Save_Hardhit is set. With the setting off, its files stay in the
            ' fallback.
            If Software_Save_Hardhit = True Then 'If the setting is checked, copy the current file to the "Hard_Hit" folder
                sFolderOrig = Data_Dir & "\DataLog\Signature\HardHit"
                sFolderHardHit = Software_Sig_Dir & "\HardHit"
                If My.Computer.FileSystem.DirectoryExists(sFolderOrig) = True Then
                    Move_Files(sFolderOrig, sFolderHardHit, "sig")
                End If
            End If
        End If

        ' Two saves in the same second get the same name. The header write below, with append set
        ' to False, then replaces the earlier file instead of adding to it.
        sFile = sFolder & "\" & dt.ToString("yyyy_MM_dd_HH_mm_ss") & ".sig" 'Setup the signature file name.  It will always include the seconds.

        ' From here on, any failing statement is skipped and the next one runs. Errors from the
        ' folder checks, folder creation and moves above still reach the caller. Convert.ToByte
        ' throws for values outside 0 to 255, so an out-of-range value leaves its slot holding
        ' what an earlier save put there, and the file is still written. A failed create or write
        ' of the file instead ends the save at Save_Failed below, which removes the part written
        ' and names the file in the monitoring window and the log; that error does not reach the
        ' caller, the poll timer.
        On Error GoTo Save_Failed
        File_Number = 0
        CurveCountChecker = 0
        ' Only as many bytes as listed are copied from each converted string into fixed header
        ' positions. A string yielding fewer bytes leaves later slots unset, as the errors are
        ' skipped.
        byHold = Global_Functions.StrToByteArray("TT")
        ' The file header begins with the two bytes of "TT", then bytes 2 and 3 set to 3 and 0,
        ' then "SLIM" in bytes 4 to 7. Every field sits at a fixed index, so anything reading
        ' these files depends on these exact positions.
        byFile_Header(0) = byHold(0)
        byFile_Header(1) = byHold(1)
        byFile_Header(2) = Convert.ToByte(3)
        byFile_Header(3) = Convert.ToByte(0)
        byHold = Global_Functions.StrToByteArray("SLIM")
        byFile_Header(4) = byHold(0)
        byFile_Header(5) = byHold(1)
        byFile_Header(6) = byHold(2)
        byFile_Header(7) = byHold(3)
        ' "COMPANY NAME" has 12 characters and fills bytes 24 to 35 exactly. Each text field here
        ' is filled only for the length of its literal: 8 bytes for DIE NAME, 11 for PART NUMBER,
        ' 16 for SIGNATURE REMARK.
        byHold = Global_Functions.StrToByteArray("COMPANY NAME")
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
        ' Bytes between the text fields (8 to 23, 36 to 55, 64 to 75, 87 to 107 and 124 to 183)
        ' are never assigned in this method, so they keep whatever byFile_Header held before this
        ' save.
        byHold = Global_Functions.StrToByteArray("DIE NAME")
        byFile_Header(56) = byHold(0)
        byFile_Header(57) = byHold(1)
        byFile_Header(58) = byHold(2)
        byFile_Header(59) = byHold(3)
        byFile_Header(60) = byHold(4)
        byFile_Header(61) = byHold(5)
        byFile_Header(62) = byHold(6)
        byFile_Header(63) = byHold(7)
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
        ' These four bytes hold the literal text DATE, not the save time. dt is used only to build
        ' the file name.
        byHold = Global_Functions.StrToByteArray("DATE")
        byFile_Header(184) = byHold(0)
        byFile_Header(185) = byHold(1)
        byFile_Header(186) = byHold(2)
        byFile_Header(187) = byHold(3)
        ' Bytes 188 to 191 hold four channel counts whose sum becomes ActiveChannels below: 2+1 =
        ' 3, 4+1 = 5, 4+1+2+1 = 8 and 4+1+4+1 = 10 for the four layouts. For any other
        ' iChannels_To_Draw, none of bytes 188 to 192 is written, and they keep the values from
        ' the previous save.
        Select Case iChannels_To_Draw
            Case 2
                byFile_Header(188) = Convert.ToByte(2)
                byFile_Header(189) = Convert.ToByte(1)
                byFile_Header(190) = Convert.ToByte(0)
                byFile_Header(191) = Convert.ToByte(0)
                ' The curve-count rule is the same in every case, with N = ActiveChannels: 2N
                ' curves for signature and CCM, plus 3N when bAutoSet(10) is set, plus N when
                ' iCaptureMode is 5. For N = 3 that gives 6, 15, 9 or 18. Byte 192 carries the
                ' count to every loop below.
                CountChecker2 = 6
                ' bAutoSet(10) adds three curves per channel, the slots that later hold high, low
                ' and BMark envelopes.
                If bAutoSet(10) = True Then
                    CountChecker2 = CountChecker2 + 9
                End If
                ' Capture mode 5 adds one curve per channel, the slots that later hold PosCurve
                ' data.
                If iCaptureMode = 5 Then
                    CountChecker2 = CountChecker2 + 3
                End If
                byFile_Header(192) = Convert.ToByte(CountChecker2)
            ' N = 5: 10 base curves, 25 with bAutoSet(10), 15 with capture mode 5 alone, 30 with
            ' both.
            Case 4
                byFile_Header(188) = Convert.ToByte(4)
                byFile_Header(189) = Convert.ToByte(1)
                byFile_Header(190) = Convert.ToByte(0)
                byFile_Header(191) = Convert.ToByte(0)
                CountChecker2 = 10
                If bAutoSet(10) = True Then
                    CountChecker2 = CountChecker2 + 15
                End If
                If iCaptureMode = 5 Then
                    CountChecker2 = CountChecker2 + 5
                End If
                byFile_Header(192) = Convert.ToByte(CountChecker2)
            ' N = 8, split as 4+1 in the first two counts and 2+1 in the last two: 16, 40, 24 or
            ' 48 curves.
            Case 7
                byFile_Header(188) = Convert.ToByte(4)
                byFile_Header(189) = Convert.ToByte(1)
                byFile_Header(190) = Convert.ToByte(2)
                byFile_Header(191) = Convert.ToByte(1)
                CountChecker2 = 16
                If bAutoSet(10) = True Then
                    CountChecker2 = CountChecker2 + 24
                End If
                If iCaptureMode = 5 Then
                    CountChecker2 = CountChecker2 + 8
                End If
                byFile_Header(192) = Convert.ToByte(CountChecker2)
            ' N = 10, split as 4+1 and 4+1: 20, 50, 30 or 60 curves. Sixty is the largest count
            ' any layout produces, well within one byte.
            Case 9
                byFile_Header(188) = Convert.ToByte(4)
                byFile_Header(189) = Convert.ToByte(1)
                byFile_Header(190) = Convert.ToByte(4)
                byFile_Header(191) = Convert.ToByte(1)
                CountChecker2 = 20
                If bAutoSet(10) = True Then
                    CountChecker2 = CountChecker2 + 30
                End If
                If iCaptureMode = 5 Then
                    CountChecker2 = CountChecker2 + 10
                End If
                byFile_Header(192) = Convert.ToByte(CountChecker2)
        End Select
        ' Byte 193 decides the sample offset later stored in every curve header. When it is 2,
        ' signature and CCM data start at sample 0; when it is 0, they start at sample 35. Trigger
        ' modes 0 and 1, and any negative value, take this first branch.
        If map_TriggerMode <= 1 Then
            byFile_Header(193) = Convert.ToByte(2)
            ' nTmSigInverval must lie in 0 to 255 to be stored. In the other branch, byte 194 is
            ' fixed at 1.
            byFile_Header(194) = Convert.ToByte(nTmSigInverval)
            byFile_Header(195) = Convert.ToByte(0)
        Else
            ' With byte 193 at 0, every curve header gets 35 in byte 6, so signature and CCM
            ' blocks skip their first 35 samples.
            byFile_Header(193) = Convert.ToByte(0)
            byFile_Header(194) = Convert.ToByte(1)
            byFile_Header(195) = Convert.ToByte(0)
        End If
        ' Append False creates the file or truncates an existing one, so the file header is always
        ' the first bytes and everything after it is appended. The whole byFile_Header array is
        ' written, so its length is the header size on disk.
        My.Computer.FileSystem.WriteAllBytes(sFile, byFile_Header, False)
        ' ReDim without Preserve discards any earlier contents. Upper bounds are inclusive, so
        ' with 9 curves byCurve_Header has 10 rows of 32 bytes and byCurve_Data has 10 x 285 x 2
        ' elements.
        ReDim byCurve_Header(byFile_Header(192), 31)
        ReDim byCurve_Data(byFile_Header(192), 284, 1)
        Dim ActiveChannels As Integer
        ' The sum of the four counts in bytes 188 to 191, which the Select Case blocks below must
        ' match. Example: iChannels_To_Draw = 7 gives 4 + 1 + 2 + 1 = 8.
        ActiveChannels = byFile_Header(188) + byFile_Header(189) + byFile_Header(190) + byFile_Header(191)
        ' Loops over channels, not curves. Only rows 0 to N - 1 of iSetpoints_Raw get fresh
        ' values, and any rows past N keep what an earlier save left.
        For counter = 0 To (ActiveChannels - 1)
            ' Each setpoint is snapped to Hardware_DP_Int decimal places in capacity units, then
            ' mapped back to counts offset by 1024. Example: map_LoSetpt 300, map_Capacity 100,
            ' Hardware_DP_Int 0 gives 300 x 100 / 1024 = 29.296875, rounded to 29, times 1024 /
            ' 100 = 296.96, plus 1024 = 1320.96 before it is stored. Math.Round sends halves to
            ' the even neighbour. A zero capacity gives NaN here, not an exception.
            iSetpoints_Raw(counter, 0) = Math.Round(map_LoSetpt(counter) * map_Capacity(counter) / 1024, Hardware_DP_Int) * (1024 / map_Capacity(counter)) + 1024
            ' Column 0 comes from map_LoSetpt, 1 from map_HiSetpt, 2 from map_BMarkTons and 3 from
            ' map_RevSetpt, each with the same snapping and offset.
            iSetpoints_Raw(counter, 1) = Math.Round(map_HiSetpt(counter) * map_Capacity(counter) / 1024, Hardware_DP_Int) * (1024 / map_Capacity(counter)) + 1024
            iSetpoints_Raw(counter, 2) = Math.Round(map_BMarkTons(counter) * map_Capacity(counter) / 1024, Hardware_DP_Int) * (1024 / map_Capacity(counter)) + 1024
            iSetpoints_Raw(counter, 3) = Math.Round(map_RevSetpt(counter) * map_Capacity(counter) / 1024, Hardware_DP_Int) * (1024 / map_Capacity(counter)) + 1024
        Next
        ' Writes one curve header per curve, in slot order from 0 to count - 1. Byte 2 of each
        ' header names the source of the matching data block in the second pass: 0 Sigs, 1
        ' CCMCurve, 2 HighEnvelope, 3 LowEnvelope, 4 BmarkEnvelope, 8 PosCurve. Byte 1 is the
        ' index within its kind and group.
        Select Case ActiveChannels
            Case 3
                For c = 0 To (byFile_Header(192) - 1)
                    ' With three or five channels every curve is in group 1, so byte 0 is set to 1
                    ' once per curve, before the slot is chosen.
                    byCurve_Single_Header(0) = Convert.ToByte(1)
                    ' Bytes 3 to 5 are the same for every curve in every layout. The value 250
                    ' matches the number of two-byte values each data block carries.
                    byCurve_Single_Header(3) = Convert.ToByte(250)
                    byCurve_Single_Header(4) = Convert.ToByte(0)
                    byCurve_Single_Header(5) = Convert.ToByte(2)
                    ' Byte 6 is 35 when byte 193 is 0 and 0 otherwise. The data pass reads it back
                    ' as the first sample index for Sigs and CCMCurve, so the header pass must run
                    ' first.
                    If byFile_Header(193) = 0 Then
                        byCurve_Single_Header(6) = Convert.ToByte(35)
                    Else
                        byCurve_Single_Header(6) = Convert.ToByte(0)
                    End If

                    byCurve_Single_Header(7) = Convert.ToByte(0)
                    ' Byte 8 repeats Hardware_DP_Int, the same decimal count used to snap the
                    ' setpoints stored in bytes 11 to 18. It must lie in 0 to 255.
                    byCurve_Single_Header(8) = Convert.ToByte(Hardware_DP_Int)
                    Select Case c
                        Case 0 To 2 'First 3 must be the position curves
                            ' Byte 1 is the channel, 0 to 2, and type 0 means this slot's data
                            ' block comes from Sigs for that same channel.
                            byCurve_Single_Header(1) = Convert.ToByte(c)
                            byCurve_Single_Header(2) = Convert.ToByte(0)
                            ' Hi_Lo_Byte leaves its result in the shared Hi_Low_Byte_Return, so
                            ' each call must be followed by its two reads before the next call
                            ' overwrites them. Every two-byte field in this file is stored in the
                            ' order those two entries come back.
                            Hi_Lo_Byte(map_Capacity(c))
                            byCurve_Single_Header(9) = Convert.ToByte(Hi_Low_Byte_Return(0))
                            byCurve_Single_Header(10) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            ' Setpoint order in the header: column 2 in bytes 11 and 12, column 1
                            ' in 13 and 14, column 0 in 15 and 16, column 3 in 17 and 18.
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
                            ' Bytes 19 and 20 are zero for every curve. Bytes 21 and 22 receive
                            ' the data address after the slot is chosen.
                            byCurve_Single_Header(19) = Convert.ToByte(0)
                            byCurve_Single_Header(20) = Convert.ToByte(0)
                        ' CCM slots carry no capacity or setpoints in their header, so bytes 9 to
                        ' 20 are all zero.
                        Case 3 To 5 'Second 3 are CCM Curves
                            ' c - 3 restarts the index at 0 for the CCM block, so slot 4 is
                            ' channel 1.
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
                        Case 6 To 8 'Up next, is the Hi Envelope
                            ' A count of 9 means capture mode 5 without bAutoSet(10): 6 base
                            ' curves plus 3, and no envelopes. The three slots after CCM then hold
                            ' the PosCurve set as type 8. With 15 or 18 curves they hold high
                            ' envelopes as type 2, and the PosCurve set, if present, moves to
                            ' slots 15 to 17.
                            If byFile_Header(192) = 9 Then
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
                                ' Type 2 for channels 0 to 2 when the envelope slots exist.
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
                        ' Slots 9 to 14 exist only when bAutoSet(10) added nine curves. With 6 or
                        ' 9 curves the loop ends before reaching them.
                        Case 9 To 11 'Next we add the Low Envelope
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
                        Case 12 To 14 'Finally, we have the BMark Envelope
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
                        ' Type 8 again, the same kind written at slots 6 to 8 when there are no
                        ' envelopes. These slots exist only with 18 curves.
                        Case 15 To 17 'Rev Envelope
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
                    ' Data starts right after the last curve header, counting 208 bytes of file
                    ' header and 32 per curve header, and each later block starts 512 bytes
                    ' further on. Example with 9 curves: slot 0 at 208 + 9 x 32 = 496, slot 1 at
                    ' 1008, slot 8 at 496 + 8 x 512 = 4592. These offsets hold only while
                    ' byFile_Header, byCurve_Single_Header and byCurve_Single_Data are 208, 32 and
                    ' 512 bytes long.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))
                    ' Appended in slot order, so the curve headers follow the file header with no
                    ' gap, and all of them are on disk before any data block.
                    My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Header, True)
                Next
            ' Five channels, all in group 1: slots 0 to 4 are signatures and 5 to 9 are CCM, then
            ' envelopes and PosCurve follow in blocks of five. Counts are 10, 15, 25 or 30.
            Case 5
                For c = 0 To (byFile_Header(192) - 1)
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
                    Select Case c 'Legend 1=Position Channel 2=CCM 3=Hi Envelope  4=Low Envelope, 5=BMark Envelope 6=Rev Envelope
                        ' Only signature slots carry capacity and setpoints, taken for channels 0
                        ' to 4. Every other slot zeroes bytes 9 to 20.
                        Case 0 To 4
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
                        Case 5 To 9
                            ' Five CCM slots, with c - 5 giving channels 0 to 4.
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
                        Case 10 To 14 'Up next, is the Hi Envelope
                            ' Fifteen curves means capture mode 5 without bAutoSet(10), so slots
                            ' 10 to 14 hold PosCurve as type 8. With 25 or 30 curves they are high
                            ' envelopes as type 2.
                            If byFile_Header(192) = 15 Then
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
                        Case 15 To 19 'Next we add the Low Envelope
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
                        Case 20 To 24 'Finally, we have the BMark Envelope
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
                        Case 25 To 29 'Rev Envelope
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
                    ' Example with 30 curves: slot 0 at 208 + 30 x 32 = 1168, slot 29 at 1168 + 29
                    ' x 512 = 16016.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))
                    My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Header, True)
                Next
            ' Eight channels in two groups. Byte 0 is 1 for the five channels of group 1 and 2 for
            ' the three of group 2, and byte 1 counts from 0 within the group. Byte 0 is set
            ' inside each slot here, so every branch must set it.
            Case 8
                For c = 0 To (byFile_Header(192) - 1)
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
                        Case 0 To 4 'Position Curves
                            ' Slots 0 to 7 carry capacity and setpoints for channels 0 to 7 in
                            ' order, the first five as group 1. Their data blocks come from Sigs
                            ' rows 0 to 7.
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
                        ' map_Capacity and iSetpoints_Raw are indexed by slot, here channels 5 to
                        ' 7, while byte 1 restarts at 0 for group 2.
                        Case 5 To 7 'CCM Curves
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
                        ' Slots 8 to 15 are type 1, so their data blocks come from CCMCurve rows 0
                        ' to 7. Group and index follow the same 5 + 3 split as the signature
                        ' slots.
                        Case 8 To 12 'Hi Envelopes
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
                        Case 13 To 15 'Low Envelopes
                            ' The group 2 part of the type 1 block: c - 13 gives indices 0 to 2,
                            ' and the data pass fills these slots from CCMCurve rows 5 to 7.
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
                        Case 16 To 20 'Home Curves
                            ' Twenty-four curves means capture mode 5 without bAutoSet(10), so
                            ' slots 16 to 23 hold PosCurve as type 8. With 40 or 48 curves they
                            ' are high envelopes as type 2.
                            If byFile_Header(192) = 24 Then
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
                        ' The same test for the three group 2 channels in slots 21 to 23, so the
                        ' whole block of eight changes type together.
                        Case 21 To 23 'Mtr Load Curves
                            If byFile_Header(192) = 24 Then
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
                        Case 24 To 28 'Lead Pos Envelopes
                            ' Slots 24 to 31 are type 3, read from LowEnvelope rows 0 to 7: five
                            ' in group 1, three in group 2.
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
                        Case 29 To 31 'Lead Neg Envelopes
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
                        Case 32 To 36 'Rev Pos Envelopes
                            ' Type 4 block, slots 32 to 39, read from BmarkEnvelope rows 0 to 7.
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
                        Case 37 To 39 'Rev Neg Envelopes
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
                        Case 40 To 44 'Mid Pos Envelopes
                            ' Type 8 block at the end, slots 40 to 47. It exists only with 48
                            ' curves, and its data comes from PosCurve rows 0 to 7.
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
                        Case 45 To 47 'Mid Neg Envelopes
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
                    ' Example with 48 curves: slot 0 at 208 + 48 x 32 = 1744, slot 47 at 1744 + 47
                    ' x 512 = 25808.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))
                    My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Header, True)
                Next
            ' Ten channels in two groups of five. Slots 0 to 9 are signatures and 10 to 19 are
            ' CCM, then each remaining kind takes a block of ten, group 1 first. Counts are 20,
            ' 30, 50 or 60.
            Case 10
                For c = 0 To (byFile_Header(192) - 1)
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
                        Case 0 To 4 'Position Curves
                            ' As in the eight-channel layout, byte 0 is set per slot: slots 0 to 4
                            ' are group 1 and slots 5 to 9 are group 2 of the signature block.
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
                        Case 5 To 9 'CCM Curves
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
                        Case 10 To 14 'Upper Envelopes
                            ' Type 1 block, slots 10 to 19, split 5 + 5 between the groups. Its
                            ' data comes from CCMCurve rows 0 to 9.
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
                        Case 15 To 19 'Lower Envelopes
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
                        Case 20 To 24 'Home Pos
                            ' Thirty curves means capture mode 5 without bAutoSet(10), so slots 20
                            ' to 29 hold PosCurve as type 8. With 50 or 60 curves they are high
                            ' envelopes as type 2. Slots 25 to 29 repeat the test so both groups
                            ' change together.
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
                        Case 25 To 29 'Home Neg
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
                        Case 30 To 34 'Mtr Load Pos
                            ' Type 3 block, slots 30 to 39, read from LowEnvelope rows 0 to 9.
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
                        Case 35 To 39 'Mtr Load Neg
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
                        Case 40 To 44 'Rev Pos
                            ' Type 4 block, slots 40 to 49, read from BmarkEnvelope rows 0 to 9.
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
                        Case 45 To 49 'Rev Neg 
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
                        Case 50 To 54 'Mid Pos
                            ' Type 8 block, slots 50 to 59. It exists only with 60 curves and is
                            ' read from PosCurve rows 0 to 9.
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
                        Case 55 To 59 'Mid Neg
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
                    ' The largest case, 60 curves: slot 0 at 208 + 60 x 32 = 2128 and slot 59 at
                    ' 2128 + 59 x 512 = 32336, which still fits in two bytes.
                    If c = 0 Then
                        iFirst_Data_Address = 208 + (byFile_Header(192) * 32)
                    Else
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If
                    Hi_Lo_Byte(iFirst_Data_Address)
                    byCurve_Single_Header(21) = Convert.ToByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = Convert.ToByte(Hi_Low_Byte_Return(1))
                    My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Header, True)
                Next
            ' Reached when bytes 188 to 191 sum to anything other than 3, 5, 8 or 10. No curve
            ' headers are written, and the data pass below has no matching case either. The
            ' handler is not reached, so the header-only file stays on disk.
            Case Else
                MessageBox.Show("Error Saving Signature.  Please Try Resaving.", "Saving Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Select
        ' Second pass: one data block per curve, in the same slot order as the headers, so block k
        ' lands at the address written into header k. The slot ranges here must keep matching the
        ' type bytes chosen in the first pass.
        Select Case ActiveChannels
            Case 3
                ' Three channels: Sigs for slots 0 to 2, CCMCurve for 3 to 5, then the optional
                ' blocks of three.
                For c = 0 To (byFile_Header(192) - 1)
                    Select Case c
                        Case 0 To 2
                            ' 250 values per block. The source index starts at byte 6 of the last
                            ' curve header written, which every curve set alike: samples 0 to 249
                            ' when byte 6 is 0, and 35 to 284 when it is 35. Only bytes 0 to 499
                            ' of byCurve_Single_Data are filled here.
                            For d = 0 To 498 Step 2
                                ' With bRev2 the values are written as they are stored. Otherwise
                                ' each value is mapped to counts the same way as the setpoints.
                                ' Example with map_Capacity 100: 50 gives 50 x 10.24 + 1024 =
                                ' 1536, 0 gives 1024, 100 gives 2048 and -100 gives 0.
                                If bRev2 = True Then
                                    Hi_Lo_Byte(Sigs(c, (byCurve_Single_Header(6) + d / 2)))
                                Else
                                    ' CInt rounds to the nearest whole number, with halves going
                                    ' to even. Example: 12.3 with capacity 100 gives 125.952 +
                                    ' 1024 = 1149.952, stored as 1150.
                                    Hi_Lo_Byte(CInt(Sigs(c, byCurve_Single_Header(6) + d / 2) * 1024 / map_Capacity(c) + 1024))
                                End If
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            ' Each block is appended directly after the previous one, which is why
                            ' the header pass could compute every address in advance.
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 3 To 5
                            For d = 0 To 498 Step 2
                                If bRev2 = True Then
                                    ' CCM slot c uses channel c - 3 both for the source row and
                                    ' for the capacity that scales it.
                                    Hi_Lo_Byte(CCMCurve(c - 3, byCurve_Single_Header(6) + d / 2))
                                Else
                                    Hi_Lo_Byte(CInt(CCMCurve(c - 3, byCurve_Single_Header(6) + d / 2) * 1024 / map_Capacity(c - 3) + 1024))
                                End If
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 6 To 8
                            ' Mirrors the header pass. With 9 curves, slots 6 to 8 read PosCurve,
                            ' matching the type 8 written there; otherwise they read HighEnvelope,
                            ' matching type 2.
                            If byFile_Header(192) = 9 Then
                                For d = 0 To 498 Step 2
                                    ' Envelope and PosCurve blocks always read samples 35 to 284,
                                    ' whatever byte 6 holds. They are written without scaling and
                                    ' regardless of bRev2. d / 2.0 is exact for even d.
                                    Hi_Lo_Byte(PosCurve(c - 6, 35 + d / 2.0))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            Else
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 6, 35 + d / 2.0))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            End If
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 9 To 11
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(c - 9, 35 + d / 2.0))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        ' BmarkEnvelope rows 0 to 2 for slots 12 to 14, matching their type 4
                        ' headers.
                        Case 12 To 14
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(c - 12, 35 + d / 2.0))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 15 To 17
                            For d = 0 To 498 Step 2
                                ' PosCurve again, for the type 8 slots at the end of an 18-curve
                                ' file.
                                Hi_Lo_Byte(PosCurve(c - 15, 35 + d / 2.0))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                    End Select
                Next
            Case 5
                For c = 0 To (byFile_Header(192) - 1)
                    Select Case c
                        Case 0 To 4
                            For d = 0 To 498 Step 2
                                If bRev2 = True Then
                                    Hi_Lo_Byte(Sigs(c, byCurve_Single_Header(6) + d / 2))
                                Else
                                    ' The same mapping as in the three-channel case, here for
                                    ' channels 0 to 4, each with its own capacity.
                                    Hi_Lo_Byte(CInt(Sigs(c, byCurve_Single_Header(6) + d / 2) * 1024 / map_Capacity(c) + 1024))
                                End If
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 5 To 9
                            For d = 0 To 498 Step 2
                                If bRev2 = True Then
                                    Hi_Lo_Byte(CCMCurve(c - 5, byCurve_Single_Header(6) + d / 2))
                                Else
                                    Hi_Lo_Byte(CInt(CCMCurve(c - 5, byCurve_Single_Header(6) + d / 2) * 1024 / map_Capacity(c - 5) + 1024))
                                End If
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 10 To 14
                            ' Fifteen curves: slots 10 to 14 read PosCurve, matching their type 8
                            ' headers. With 25 or 30 curves they read HighEnvelope.
                            If byFile_Header(192) = 15 Then
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(c - 10, 35 + d / 2.0))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            Else
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 10, 35 + d / 2.0))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            End If
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 15 To 19
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(c - 15, 35 + d / 2.0))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 20 To 24
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(c - 20, 35 + d / 2.0))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 25 To 29
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(c - 25, 35 + d / 2.0))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                    End Select
                Next
            ' Unlike the header pass, which splits channels into groups, the data pass numbers
            ' them straight through. Slots 0 to 7 read Sigs rows 0 to 7 and slots 8 to 15 read
            ' CCMCurve rows 0 to 7, so data rows and header slots line up channel for channel.
            Case 8
                For c = 0 To (byFile_Header(192) - 1)
                    Select Case c
                        Case 0 To 7
                            For d = 0 To 498 Step 2
                                If bRev2 = True Then
                                    Hi_Lo_Byte(Sigs(c, byCurve_Single_Header(6) + d / 2))
                                Else
                                    Hi_Lo_Byte(CInt(Sigs(c, byCurve_Single_Header(6) + d / 2) * 1024 / map_Capacity(c) + 1024))
                                End If
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 8 To 15
                            For d = 0 To 498 Step 2
                                If bRev2 = True Then
                                    Hi_Lo_Byte(CCMCurve(c - 8, byCurve_Single_Header(6) + d / 2))
                                Else
                                    ' Channel c - 8 supplies both the CCM row and the capacity
                                    ' that scales it.
                                    Hi_Lo_Byte(CInt(CCMCurve(c - 8, byCurve_Single_Header(6) + d / 2) * 1024 / map_Capacity(c - 8) + 1024))
                                End If
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 16 To 23
                            ' Twenty-four curves: slots 16 to 23 read PosCurve, matching their
                            ' type 8 headers. With 40 or 48 curves they read HighEnvelope.
                            If byFile_Header(192) = 24 Then
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(c - 16, 35 + d / 2.0))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            Else
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 16, 35 + d / 2.0))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            End If
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 24 To 31
                            ' LowEnvelope rows 0 to 7 for the type 3 slots 24 to 31.
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(c - 24, 35 + d / 2.0))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 32 To 39
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(c - 32, 35 + d / 2.0))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        ' PosCurve rows 0 to 7, present only with 48 curves.
                        Case 40 To 47
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(c - 40, 35 + d / 2.0))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                    End Select
                Next
            ' Ten channels, numbered straight through: Sigs rows 0 to 9, CCMCurve rows 0 to 9,
            ' then ten slots for each remaining kind.
            Case 10
                For c = 0 To (byFile_Header(192) - 1)
                    Select Case c
                        Case 0 To 9
                            ' Sigs rows 0 to 9, each scaled by its own channel's capacity unless
                            ' bRev2 is set.
                            For d = 0 To 498 Step 2
                                If bRev2 = True Then
                                    Hi_Lo_Byte(Sigs(c, byCurve_Single_Header(6) + d / 2))
                                Else
                                    Hi_Lo_Byte(CInt(Sigs(c, byCurve_Single_Header(6) + d / 2) * 1024 / map_Capacity(c) + 1024))
                                End If
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 10 To 19
                            For d = 0 To 498 Step 2
                                If bRev2 = True Then
                                    Hi_Lo_Byte(CCMCurve(c - 10, byCurve_Single_Header(6) + d / 2))
                                Else
                                    Hi_Lo_Byte(CInt(CCMCurve(c - 10, byCurve_Single_Header(6) + d / 2) * 1024 / map_Capacity(c - 10) + 1024))
                                End If
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 20 To 29
                            ' Thirty curves: slots 20 to 29 read PosCurve. With 50 or 60 curves
                            ' they read HighEnvelope.
                            If byFile_Header(192) = 30 Then
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(PosCurve(c - 20, 35 + d / 2.0))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            Else
                                For d = 0 To 498 Step 2
                                    Hi_Lo_Byte(HighEnvelope(c - 20, 35 + d / 2.0))
                                    byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                                Next
                            End If
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 30 To 39
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(LowEnvelope(c - 30, 35 + d / 2.0))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        Case 40 To 49
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(BmarkEnvelope(c - 40, 35 + d / 2.0))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                        ' PosCurve rows 0 to 9, present only with 60 curves.
                        Case 50 To 59
                            For d = 0 To 498 Step 2
                                Hi_Lo_Byte(PosCurve(c - 50, 35 + d / 2.0))
                                byCurve_Single_Data(d) = Convert.ToByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(d + 1) = Convert.ToByte(Hi_Low_Byte_Return(1))
                            Next
                            My.Computer.FileSystem.WriteAllBytes(sFile, byCurve_Single_Data, True)
                    End Select
                Next
        End Select
        ' Keeps the normal path from running on into the handler below.
        Exit Sub

' Reached for every error raised after the handler is armed. sFile is always set by then, because
' the handler is armed only after the name is built.
Save_Failed:
        ' Only a failed create or write of the file ends the save; any other error resumes at the
        ' next statement.
        If Not Is_File_Error(Err.GetException()) Then Resume Next
        ' The failure is reported, with the path and the text of the failing error, before the
        ' file is removed. The method then ends at End Sub.
        Report_Signature_Not_Saved(sFile, Err.Description)
        Delete_Partial_Signature_File(sFile)
    End Sub

End Class
