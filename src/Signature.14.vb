' Writes the sampled signature buffers to CSV files, prunes old signature files by free disk space
' or by file count, loads a saved benchmark signature file into header and sample arrays, and
' handles the detail and cursor buttons of the signature form. Both CSV writers scale the same
' shared buffers (Sigs, CCMCurve, map_Capacity, Hardware_DP_Int) and write the same row layout:
' 250 sample rows, then a peak row, a capacity row and a trailer row. Load_Learned_Signature picks
' a file and reads its bytes into returnSavedBenchmark, then calls Store_Benchmark_Envelope, which
' must run after the bytes are in place because it parses that buffer. The buttons change
' iDetail_Button or iDetail_Degree and then call SignatureDetails.
Imports System.IO
Imports System.Data.OleDb
Imports System.Math
Imports Microsoft.VisualBasic.FileIO
Imports SoftwareToolbox.OPCDAL
Imports MySql.Data.MySqlClient


Partial Public Class Signature
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the current signature as a time-stamped CSV in a per-job AutoSave folder. If
    ''' Software_Sig_Dir is missing, it uses a fallback folder under Data_Dir, and it moves that
    ''' folder's files back once Software_Sig_Dir exists again.
    ''' </summary>
    Public Sub Save_Auto_Signature_File_CSV()
        Dim sFileContent As String
        Dim sFileName As String
        Dim timeNow As Date = Date.Now
        Dim strOutput As System.IO.StreamWriter
        Dim i As Integer
        Dim c As Integer
        Dim max_chan As Integer
        Dim jobNum As String
        Dim scDir As String
        Dim tmpChan(9) As Single
        Dim tmpChanCCM(9) As Single
        Dim peakSig(9) As Decimal
        Dim cap(9) As Decimal
        Dim bDisplaySigTiggerMsg As Boolean
        Dim iLastDataPoint As Integer
        Dim oldDir As String = ""

        max_chan = map_MaxChan
        bDisplaySigTiggerMsg = False

        ' From here on, any runtime error is skipped and execution resumes at the next statement,
        ' so failures do not end the method by themselves; the Nothing check on strOutput relies
        ' on this.
        On Error Resume Next

        'check permission for auto save
        If (My.Computer.FileSystem.DirectoryExists(Software_Sig_Dir) = False) Then
            ' bAutoSigDirUnavailable_CSV keeps its value between calls, which is how the next call
            ' can detect that the folder has come back.
            bAutoSigDirUnavailable_CSV = True
        Else
            'If signature directory needs to be changed from unavailable to available
            'then move all files from DataLog folder into the new directory
            If bAutoSigDirUnavailable_CSV = True Then
                ' Set only on a change from unavailable to available, so the fallback files are
                ' moved once and not on every save.
                bDisplaySigTiggerMsg = True
            End If
            bAutoSigDirUnavailable_CSV = False

        End If

        If Job_Setpoints(0) = Nothing Then
            ' When Job_Setpoints(0) is empty or Nothing, the job number comes from map_JobNo with
            ' its two bytes swapped. Example: &H0C01 gives 12 + (1 << 8) = 268, so the folder is
            ' "268"; a value of 5 is padded to "005".
            c = (map_JobNo And &HFF00) >> 8
            c = c + ((map_JobNo And &HFF) << 8)
            jobNum = String.Format("{0:000}", c)
        Else
            jobNum = Job_Setpoints(0)
        End If

        'create auto save directory for specific job# if it doesn't exist
        If bAutoSigDirUnavailable_CSV = True Then
            ' The fallback path follows the same AutoSave\job layout, so files can later be moved
            ' folder to folder.
            scDir = Data_Dir & "\DataLog\Signature\AutoSave\" & jobNum
        Else
            scDir = Software_Sig_Dir & "\AutoSave\" & jobNum

        End If

        ' CreateDirectory also creates any missing parent folders.
        If My.Computer.FileSystem.DirectoryExists(scDir) = False Then
            My.Computer.FileSystem.CreateDirectory(scDir)
        End If

        'if the auto save directory is available again then move all file from data log folder
        If bDisplaySigTiggerMsg Then
            oldDir = Data_Dir & "\DataLog\Signature\AutoSave\" & jobNum

            If My.Computer.FileSystem.DirectoryExists(oldDir) = True Then
                ' Only this job number's fallback folder is moved; fallback folders for other jobs
                ' stay where they are until a save for that job runs.
                Move_Files(oldDir, scDir, "csv")
            End If

        End If

        'set signature file name and save signature file
        sFileName = scDir & "\" & timeNow.ToString("yyyy_MM_dd_HH_mm_ss") & ".csv"
        ' The file name only goes down to the second, so a second save within the same second
        ' returns here and writes nothing.
        If (File.Exists(sFileName)) Then
            Exit Sub
        End If

        ' The file is opened for appending. A file that cannot be opened leaves strOutput empty,
        ' and the save then ends, naming the file in the monitoring window and the log.
        strOutput = My.Computer.FileSystem.OpenTextFileWriter(sFileName, True)
        If strOutput Is Nothing Then
            Report_Signature_Not_Saved(sFileName, Err.Description)
            Exit Sub
        End If
        sFileContent = ""

        ' Trigger modes 0 and 1 write buffer positions 0 to 249; any higher mode writes 35 to 284.
        ' Both ranges are 250 rows.
        If map_TriggerMode <= 1 Then
            iLastDataPoint = 0
        Else
            iLastDataPoint = 35
        End If

        'initialize peak signal array
        For c = 0 To 9
            ' All ten slots are cleared, and peaks start at 0, so a channel whose scaled values
            ' are all negative reports a peak of 0.
            peakSig(c) = 0
        Next

        For i = iLastDataPoint To (iLastDataPoint + 249)

            'get data point from polling buffer sig array
            For c = 0 To max_chan
                If bRev2 Then
                    ' Scales a raw value centred on 1024 to capacity units. Example: raw 1536,
                    ' capacity 5000, Hardware_DP_Int 1 gives (512 × 5000) / 1024 = 2500, then / 10
                    ' = 250.0; raw 1024 gives 0 and lower values give negatives.
                    tmpChan(c) = ((Sigs(c, i) - 1024) * map_Capacity(c)) / 1024 / (10 ^ (Hardware_DP_Int))
                    tmpChanCCM(c) = ((CCMCurve(c, i) - 1024) * map_Capacity(c)) / 1024 / Math.Pow(10, (Hardware_DP_Int))
                Else
                    ' Without bRev2, the raw value is only shifted by the decimal places. Example:
                    ' raw 2500 with Hardware_DP_Int 2 gives 25.00.
                    tmpChan(c) = Sigs(c, i) / (Math.Pow(10, (Hardware_DP_Int)))
                    tmpChanCCM(c) = CCMCurve(c, i) / (Math.Pow(10, (Hardware_DP_Int)))
                End If

                'get peak signal of each of the profile for later usage readings
                If tmpChan(c) > CType(peakSig(c), Single) Then
                    ' peakSig keeps the largest scaled sample seen for each channel across all 250
                    ' rows.
                    peakSig(c) = tmpChan(c)
                End If
            Next c

            If map_TriggerMode <= 1 Then
                ' The first column is a time (index × nTmSigInverval) in trigger modes 0 and 1,
                ' and the raw buffer index otherwise. Example: i = 10 with an interval of 2 writes
                ' "20".
                sFileContent = (i * nTmSigInverval).ToString
            Else
                sFileContent = i.ToString
            End If


            For c = 0 To max_chan
                ' FormatNumber fixes Hardware_DP_Int decimals and turns off digit grouping and
                ' parentheses, so no thousands separator adds a stray comma to the CSV row.
                sFileContent = sFileContent + "," + FormatNumber(tmpChan(c).ToString, Hardware_DP_Int, TriState.UseDefault, TriState.False, TriState.False)
            Next

            For c = 0 To max_chan
                'if the profile is HiEnv, LowEnv, LWECfg, and CCMCur then save capacity according to profile
                If c = 0 Or c = 1 Or c = 5 Or c = 6 Then
                    ' CCM columns are added only for channels 0, 1, 5 and 6 that are within
                    ' max_chan. Example: max_chan = 3 gives 1 + 4 + 2 = 7 columns per row.
                    sFileContent = sFileContent + "," + FormatNumber(tmpChanCCM(c).ToString, Hardware_DP_Int, TriState.UseDefault, TriState.False, TriState.False)
                End If
            Next c

            'delimit in file continue from page width to page width
            strOutput.WriteLine(sFileContent)
        Next i


        'one more line for peak sig 'PeakData'
        For c = 0 To max_chan
            ' Capacity is divided by the same power of ten as the samples, so the capacity row
            ' uses the same units as the peak row.
            cap(c) = map_Capacity(c) / Math.Pow(10, (Hardware_DP_Int))
        Next c

        sFileContent = ""

        For c = 0 To max_chan
            ' Unlike the sample rows, the peak and capacity rows have no leading index column, and
            ' each value ends with a comma.
            sFileContent = sFileContent + FormatNumber(peakSig(c).ToString, Hardware_DP_Int, TriState.UseDefault, TriState.False, TriState.False) + ","
        Next c

        strOutput.WriteLine(sFileContent)

        'newly add start      - Task 2179 Add functionality for Auto save signature
        'one more line for saving capacity for each profile from capacity file
        sFileContent = ""

        For c = 0 To max_chan
            sFileContent = sFileContent + FormatNumber(cap(c).ToString, Hardware_DP_Int, TriState.UseDefault, TriState.False, TriState.False) + ","
        Next c

        strOutput.WriteLine(sFileContent)
        'newly add end    - Task 2179 Add functionality for Auto save signature

        sFileContent = ""
        ' The trailer row starts with an empty field, followed by job number, max_chan, decimal
        ' places and the save time.
        strOutput.WriteLine(sFileContent + "," + jobNum + "," + max_chan.ToString + "," + Hardware_DP_Int.ToString + "," + timeNow.ToString("yyyy-MM-dd HH:mm:ss"))
        strOutput.Close()

    End Sub

    ''' <summary>
    ''' Writes the same CSV layout as the auto save to a file name chosen by the caller. It does not
    ''' pick a folder or move files, and it reports a failed open with a message box.
    ''' </summary>
    Public Sub Save_Signature_File_CSV(ByVal sFileName As String)
        Dim sFileContent As String
        Dim timeNow As Date = Date.Now
        Dim strOutput As System.IO.StreamWriter
        Dim i As Integer
        Dim c As Integer
        Dim max_chan As Integer
        Dim jobNum As String
        Dim iLastDataPoint As Integer
        Dim tmpChan(9) As Single
        Dim tmpChanCCM(9) As Single
        Dim peakSig(9) As Decimal
        Dim cap(9) As Decimal
        Dim tempString As String

        max_chan = map_MaxChan

        On Error Resume Next

        ' Job number is built the same way as in the auto save: the Job_Setpoints(0) text, or
        ' map_JobNo with its bytes swapped.
        If Job_Setpoints(0) = Nothing Then
            c = (map_JobNo And &HFF00) >> 8
            c = c + ((map_JobNo And &HFF) << 8)
            jobNum = String.Format("{0:000}", c)
        Else
            jobNum = Job_Setpoints(0)
        End If

        ' There is no existence check here, and the file is opened for appending, so an existing
        ' file gets these rows added after its current content. A file that cannot be opened
        ' leaves strOutput empty, and the save then ends with the message a failed .sig save
        ' shows.
        strOutput = My.Computer.FileSystem.OpenTextFileWriter(sFileName, True)
        If strOutput Is Nothing Then
            MessageBox.Show("Error Saving Signature.  Please Try Resaving.", "Saving Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        sFileContent = ""

        If map_TriggerMode <= 1 Then
            iLastDataPoint = 0
        Else
            iLastDataPoint = 35
        End If

        'initialize peak signal array
        For c = 0 To 9
            peakSig(c) = 0
        Next

        ' The row loop, scaling, peak tracking and column rules match
        ' Save_Auto_Signature_File_CSV, so files from either method have the same layout.
        For i = iLastDataPoint To (iLastDataPoint + 249)

            'get data point from polling buffer sig array
            For c = 0 To max_chan
                If bRev2 Then
                    tmpChan(c) = ((Sigs(c, i) - 1024) * map_Capacity(c)) / 1024 / (10 ^ (Hardware_DP_Int))
                    tmpChanCCM(c) = ((CCMCurve(c, i) - 1024) * map_Capacity(c)) / 1024 / Math.Pow(10, (Hardware_DP_Int))
                Else
                    tmpChan(c) = Sigs(c, i) / (Math.Pow(10, (Hardware_DP_Int)))
                    tmpChanCCM(c) = CCMCurve(c, i) / (Math.Pow(10, (Hardware_DP_Int)))
                End If

                'get peak signal of each of the profile for later usage readings
                If tmpChan(c) > CType(peakSig(c), Single) Then
                    peakSig(c) = tmpChan(c)
                End If
            Next

            If map_TriggerMode <= 1 Then
                sFileContent = (i * nTmSigInverval).ToString
            Else
                sFileContent = i.ToString
            End If


            For c = 0 To max_chan
                sFileContent = sFileContent + "," + FormatNumber(tmpChan(c).ToString, Hardware_DP_Int, TriState.UseDefault, TriState.False, TriState.False)
            Next

            For c = 0 To max_chan
                'if the profile is HiEnv, LowEnv, LWECfg, and CCMCur then save capacity according to profile
                If c = 0 Or c = 1 Or c = 5 Or c = 6 Then
                    sFileContent = sFileContent + "," + FormatNumber(tmpChanCCM(c).ToString, Hardware_DP_Int, TriState.UseDefault, TriState.False, TriState.False)
                End If
            Next c

            'delimit in file continue from page width to page width
            strOutput.WriteLine(sFileContent)
        Next i

        'one more line for peak sig 'PeakData'
        For c = 0 To max_chan
            cap(c) = map_Capacity(c) / Math.Pow(10, (Hardware_DP_Int))
        Next c

        sFileContent = ""

        For c = 0 To max_chan
            sFileContent = sFileContent + FormatNumber(peakSig(c).ToString, Hardware_DP_Int, TriState.UseDefault, TriState.False, TriState.False) + ","
        Next c

        strOutput.WriteLine(sFileContent)

        'newly add start      - Task 2179 Add functionality for Auto save signature
        'one more line for saving capacity for each profile from capacity file
        sFileContent = ""

        For c = 0 To max_chan
            sFileContent = sFileContent + FormatNumber(cap(c).ToString, Hardware_DP_Int, TriState.UseDefault, TriState.False, TriState.False) + ","
        Next c

        strOutput.WriteLine(sFileContent)
        'newly add end        - Task 2179 Add functionality for Auto save signature

        sFileContent = ""

        ' When both Hardware_Enet and Hardware_Serial are False, the trailer uses the stored
        ' sigFileCreatedDate rather than the current time.
        If Hardware_Enet = False And Hardware_Serial = False Then
            tempString = sigFileCreatedDate.ToString("yyyy-MM-dd HH:mm:ss")
        Else
            tempString = timeNow.ToString("yyyy-MM-dd HH:mm:ss")
        End If

        strOutput.WriteLine(sFileContent + "," + jobNum + "," + max_chan.ToString + "," + Hardware_DP_Int.ToString + "," + tempString)
        strOutput.Close()

    End Sub

    ''' <summary>
    ''' Deletes the oldest files directly in Software_Sig_Dir, one per pass, until
    ''' Get_Sig_Storage_Free_Space reaches SigStoreOutMBytes or no files are left.
    ''' </summary>
    Public Sub Delete_Old_Signatures_By_Size()

        Dim dirInfo As IO.DirectoryInfo = New IO.DirectoryInfo(Software_Sig_Dir)
        Dim FileInfo As System.IO.FileInfo
        Dim mInfo As System.IO.FileInfo = Nothing

        If My.Computer.FileSystem.DirectoryExists(Software_Sig_Dir) Then

            ' Free space is checked again after each deletion, so only as many files are removed
            ' as needed.
            Do While Get_Sig_Storage_Free_Space() < SigStoreOutMBytes
                ' GetFiles without a pattern lists every extension but only the top folder, so
                ' files in AutoSave and other subfolders are never removed here.
                For Each FileInfo In dirInfo.GetFiles()

                    ' The strict comparison keeps the first file found when creation times are
                    ' equal.
                    If mInfo Is Nothing OrElse FileInfo.CreationTime < mInfo.CreationTime Then mInfo = FileInfo

                Next FileInfo

                'nothing left to delete
                If mInfo Is Nothing Then Exit Do

                ' Clearing mInfo means the next pass looks for the oldest file again rather than
                ' reusing the deleted one.
                System.IO.File.Delete(Software_Sig_Dir & "\" & mInfo.Name)
                mInfo = Nothing
            Loop

        End If

    End Sub

    ''' <summary>
    ''' Trims files with the given extension, anywhere under Software_Sig_Dir\AutoSave including job
    ''' subfolders, by deleting the oldest first.
    ''' </summary>
    Public Sub Delete_Old_Signatures(ByVal fileExtension As String)

        Dim numFiles As Integer
        Dim sigAutoSavePath As String = Software_Sig_Dir & "\AutoSave"
        Dim dirInfo As IO.DirectoryInfo = New IO.DirectoryInfo(sigAutoSavePath)
        Dim FileInfo As System.IO.FileInfo
        Dim mInfo As System.IO.FileInfo = Nothing

        'Check whether directory exists or not
        If My.Computer.FileSystem.DirectoryExists(sigAutoSavePath) Then
            ' Files are counted across all job folders together, so the limit applies to the whole
            ' AutoSave tree.
            numFiles = dirInfo.GetFiles("*." & fileExtension, IO.SearchOption.AllDirectories).Length

            'if number of file equal or greater than Software limit then delete
            'old file and keep file count same as software limit
            Do While (numFiles > Software_Sig_Limit - 1)
                ' Files are kept at Software_Sig_Limit − 1 to leave room for one more save.
                ' Example: with a limit of 100 and 102 files, the three oldest go and 99 remain.
                For Each FileInfo In dirInfo.GetFiles("*." & fileExtension, IO.SearchOption.AllDirectories)
                    If mInfo Is Nothing OrElse FileInfo.CreationTime < mInfo.CreationTime Then mInfo = FileInfo
                Next FileInfo

                System.IO.File.Delete(mInfo.FullName)
                mInfo = Nothing
                ' The list is read again after each deletion, so the count matches what is
                ' actually on disk.
                numFiles = dirInfo.GetFiles("*." & fileExtension, IO.SearchOption.AllDirectories).Length
            Loop

        End If


    End Sub

    ''' <summary>
    ''' Finds the job's signature folder, loads the file that sorts last in it, or else the
    ''' installed default signature, and then refreshes the display through Signature_Update. The
    ''' Job_Lookup argument is not read; the folder comes from Job_Setpoints.
    ''' </summary>
    Public Sub Load_Learned_Signature(ByVal Job_Lookup As String)
        Dim counter2 As Integer
        Dim tpath As String = "C:\"
        Dim files As IO.FileInfo
        Dim tempPath As String

        counter2 = 0

        Try
            ' Folders are tried in this order: Job_Setpoints(0), then Job_Setpoints(1), then both
            ' joined with a dot; the first one that exists wins.
            If My.Computer.FileSystem.DirectoryExists(Data_Dir & "\Signature\" & Job_Setpoints(0)) Then
                tpath = Data_Dir & "\Signature\" & Job_Setpoints(0)
                bContinue_Benchmark_load = True
            ElseIf My.Computer.FileSystem.DirectoryExists(Data_Dir & "\Signature\" & Job_Setpoints(1)) Then
                tpath = Data_Dir & "\Signature\" & Job_Setpoints(1)
                bContinue_Benchmark_load = True
            ElseIf My.Computer.FileSystem.DirectoryExists(Data_Dir & "\Signature\" & Job_Setpoints(0) & "." & Job_Setpoints(1)) Then
                tpath = Data_Dir & "\Signature\" & Job_Setpoints(0) & "." & Job_Setpoints(1)
                bContinue_Benchmark_load = True
            Else
                ' The default-signature branch below runs only when none of the three folders
                ' exists.
                Write_Monitor_Window("There is no directory created for job " & Job_Setpoints(1) & ".  Please re-learn this job")
                Write_Log("There is no directory created for job " & Job_Setpoints(1) & ".  Please re-learn this job")
                bContinue_Benchmark_load = False
            End If

            If (bContinue_Benchmark_load) = True Then
                Default_Signature_Load = False
                ' dirinfo and allFiles are fields, so the file list stays available after this
                ' call.
                dirinfo = New IO.DirectoryInfo(tpath)
                allFiles = dirinfo.GetFiles("*.sig")

                If allFiles.Length = 0 Then
                    ' .swsx files are used only when the folder holds no .sig files at all. If
                    ' neither is found, nothing is loaded and the default file is not tried.
                    allFiles = dirinfo.GetFiles("*.swsx")
                End If

                If allFiles.Length = 0 Then
                    Write_Monitor_Window("Benchmark signature not found.")
                    Write_Log("Benchmark signature not found.")
                    bContinue_Benchmark_load = False
                End If

                If bContinue_Benchmark_load Then

                    ' clsCompareFileInfo sets the order; whichever file sorts last is the one
                    ' loaded.
                    Array.Sort(allFiles, New clsCompareFileInfo)

                    For Each files In allFiles
                        counter2 = counter2 + 1
                        ' Only the last element is read, so just one file's bytes go into
                        ' returnSavedBenchmark.
                        If counter2 = allFiles.Length Then
                            returnSavedBenchmark = My.Computer.FileSystem.ReadAllBytes(files.FullName.ToString)
                        End If
                    Next
                    Store_Benchmark_Envelope()
                End If
            Else
                ' The default signature is looked for in the Program Files (x86) folder named by
                ' the application's company and product.
                tempPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) + "\" + My.Application.Info.CompanyName + "\" + My.Application.Info.ProductName

                ' Default.sig is preferred over Default.swsx, and Default_Signature_Load records
                ' whether a default was loaded.
                If My.Computer.FileSystem.FileExists(tempPath & "\Signature\Default.sig".ToString) Then
                    Default_Signature_Load = True
                    returnSavedBenchmark = My.Computer.FileSystem.ReadAllBytes(tempPath & "\Signature\Default.sig".ToString)
                    Store_Benchmark_Envelope()
                ElseIf My.Computer.FileSystem.FileExists(tempPath & "\Signature\Default.swsx".ToString) Then
                    Default_Signature_Load = True
                    returnSavedBenchmark = My.Computer.FileSystem.ReadAllBytes(tempPath & "\Signature\Default.swsx".ToString)
                    Store_Benchmark_Envelope()
                Else
                    Default_Signature_Load = False
                    Write_Monitor_Window("Default signature not found.")
                    Write_Log("Default signature not found.")
                End If
            End If
            ' Signature_Update runs whether or not a file was loaded, but it is skipped when an
            ' exception occurs.
            Call Signature_Update()

        Catch ex As Exception
            ' Any failure, including a parse error in Store_Benchmark_Envelope, is shown as the
            ' full exception text.
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Parses returnSavedBenchmark into a header table and sample pairs. Byte 192 gives the record
    ''' count, and each 32-byte record starting at byte 208 describes one channel.
    ''' </summary>
    Public Sub Store_Benchmark_Envelope()

        Dim sig_cursor As Integer
        Dim last_val() As Integer

        Try

            ReDim last_val(1)

            ' The header array is sized count + 1 rows by 14 fields; the loop fills rows 0 to
            ' count − 1.
            iFile_Header(4) = returnSavedBenchmark(192)
            iFile_Header(5) = returnSavedBenchmark(193)

            'always using version 4 header
            ReDim iSaveBenchmark_Header(iFile_Header(4), 13)

            'convert to a hex value then change it to an integer (sig file has hex values stored the header info)
            For i As Integer = 0 To iFile_Header(4) - 1

                ' Fields 0, 1, 2, 4 and 6 use Hex(), which keeps the byte value unchanged.
                iSaveBenchmark_Header(i, 0) = Convert.ToInt32(Hex(returnSavedBenchmark(208 + i * 32)), 16)
                ' Field 1 picks the row of iSavedBenchmarkSig the samples go to. Example: record 2
                ' starts at 208 + 64 = 272, so its field 1 is byte 273.
                iSaveBenchmark_Header(i, 1) = Convert.ToInt32(Hex(returnSavedBenchmark(209 + i * 32)), 16)

                iSaveBenchmark_Header(i, 2) = Convert.ToInt32(Hex(returnSavedBenchmark(210 + i * 32)), 16)
                ' Two-byte fields pass the byte at the higher offset first to
                ' Convert_Hex_BitShift.
                iSaveBenchmark_Header(i, 3) = Convert_Hex_BitShift(returnSavedBenchmark(212 + i * 32), returnSavedBenchmark(211 + i * 32))
                iSaveBenchmark_Header(i, 4) = Convert.ToInt32(Hex(returnSavedBenchmark(213 + i * 32)), 16)
                iSaveBenchmark_Header(i, 5) = Convert_Hex_BitShift(returnSavedBenchmark(215 + i * 32), returnSavedBenchmark(214 + i * 32))
                iSaveBenchmark_Header(i, 6) = Convert.ToInt32(Hex(returnSavedBenchmark(216 + i * 32)), 16)

                ' Fields 7 to 13 are two-byte pairs; field 13 is used below as the file offset
                ' where this record's samples begin.
                iSaveBenchmark_Header(i, 7) = Convert_Hex_BitShift(returnSavedBenchmark(218 + i * 32), returnSavedBenchmark(217 + i * 32))
                iSaveBenchmark_Header(i, 8) = Convert_Hex_BitShift(returnSavedBenchmark(220 + i * 32), returnSavedBenchmark(219 + i * 32))
                iSaveBenchmark_Header(i, 9) = Convert_Hex_BitShift(returnSavedBenchmark(222 + i * 32), returnSavedBenchmark(221 + i * 32))
                iSaveBenchmark_Header(i, 10) = Convert_Hex_BitShift(returnSavedBenchmark(224 + i * 32), returnSavedBenchmark(223 + i * 32))
                iSaveBenchmark_Header(i, 11) = Convert_Hex_BitShift(returnSavedBenchmark(226 + i * 32), returnSavedBenchmark(225 + i * 32))
                iSaveBenchmark_Header(i, 12) = Convert_Hex_BitShift(returnSavedBenchmark(228 + i * 32), returnSavedBenchmark(227 + i * 32))
                iSaveBenchmark_Header(i, 13) = Convert_Hex_BitShift(returnSavedBenchmark(230 + i * 32), returnSavedBenchmark(229 + i * 32))

                'get the point where the signature data begins in the file 
                last_val(0) = -2
                ' Both indexes start two below the offsets they first read, because each loop pass
                ' adds 2 before reading. The first pair is therefore at offsets 0 and 1.
                last_val(1) = -1

                ' Only records whose field 2 equals 4 copy sample data; other records keep their
                ' header row only.
                Select Case iSaveBenchmark_Header(i, 2)
                    Case 4
                        ' When field 0 is 2, the samples go five rows above field 1, keeping them
                        ' apart from records that use field 1 directly.
                        If iSaveBenchmark_Header(i, 0) = 2 Then
                            For sig_cursor = 35 To 284
                                last_val(0) += 2
                                last_val(1) += 2

                                ' 250 byte pairs go to positions 35 to 284. Example: with a data
                                ' offset of 1000, position 35 reads bytes 1000 and 1001, and
                                ' position 284 reads bytes 1498 and 1499.
                                iSavedBenchmarkSig(iSaveBenchmark_Header(i, 1) + 5, sig_cursor, 0) = returnSavedBenchmark(iSaveBenchmark_Header(i, 13) + last_val(0))
                                iSavedBenchmarkSig(iSaveBenchmark_Header(i, 1) + 5, sig_cursor, 1) = returnSavedBenchmark(iSaveBenchmark_Header(i, 13) + last_val(1))
                            Next sig_cursor
                        Else
                            For sig_cursor = 35 To 284
                                last_val(0) += 2
                                last_val(1) += 2

                                'Note: Start from second byte every recond (value high order)
                                iSavedBenchmarkSig(iSaveBenchmark_Header(i, 1), sig_cursor, 0) = returnSavedBenchmark(iSaveBenchmark_Header(i, 13) + last_val(0))
                                ' The two bytes are stored separately in slots 0 and 1 and are not
                                ' combined here.
                                iSavedBenchmarkSig(iSaveBenchmark_Header(i, 1), sig_cursor, 1) = returnSavedBenchmark(iSaveBenchmark_Header(i, 13) + last_val(1))
                            Next sig_cursor
                        End If

                End Select

            Next i


        Catch ex As Exception
            ' A file too short for the offsets it declares fails here and shows the exception
            ' text.
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' The four detail buttons set iDetail_Button (0 Signal, 1 CCM, 2 HiEnv, 3 LowEnv), mark the
    ''' chosen button orange and the other three with ButtonHighlight, then call SignatureDetails.
    ''' </summary>
    Private Sub btnDetail_Signal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail_Signal.Click

        ' The index is set before SignatureDetails is called.
        iDetail_Button = 0
        btnDetail_Signal.BackColor = Color.Orange
        btnDetail_LowEnv.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnDetail_HiEnv.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnDetail_CCM.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)

        Call SignatureDetails()

    End Sub

    ''' <summary>
    ''' Selects index 1 and highlights the CCM button.
    ''' </summary>
    Private Sub btnDetail_CCM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail_CCM.Click

        iDetail_Button = 1
        btnDetail_Signal.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnDetail_LowEnv.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnDetail_HiEnv.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnDetail_CCM.BackColor = Color.Orange

        Call SignatureDetails()

    End Sub

    ''' <summary>
    ''' Selects index 2 and highlights the HiEnv button.
    ''' </summary>
    Private Sub btnDetail_HiEnv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail_HiEnv.Click

        iDetail_Button = 2
        btnDetail_Signal.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnDetail_LowEnv.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnDetail_HiEnv.BackColor = Color.Orange
        btnDetail_CCM.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)

        Call SignatureDetails()

    End Sub

    ''' <summary>
    ''' Selects index 3 and highlights the LowEnv button.
    ''' </summary>
    Private Sub btnDetail_LowEnv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail_LowEnv.Click

        iDetail_Button = 3
        btnDetail_Signal.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnDetail_LowEnv.BackColor = Color.Orange
        btnDetail_HiEnv.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnDetail_CCM.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)

        Call SignatureDetails()

    End Sub

    ''' <summary>
    ''' The four degree buttons move the cursor by ±10 or ±1 and keep it within iDegree_Min to
    ''' iDegree_Min + 249, which is 250 positions, one for each stored sample.
    ''' </summary>
    Private Sub btnDegreePlus10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDegreePlus10.Click

        ' Example: with iDegree_Min = 35 and a cursor at 280, +10 gives 290, which is clamped to
        ' 284.
        iDetail_Degree = iDetail_Degree + 10
        If iDetail_Degree < iDegree_Min Then
            iDetail_Degree = iDegree_Min
        ElseIf iDetail_Degree > iDegree_Min + 249 Then
            iDetail_Degree = iDegree_Min + 249
        End If

        ' The track bar holds an offset from iDegree_Min, so the 284 above shows as 249.
        trkBarCursor.Value = iDetail_Degree - iDegree_Min

        Call SignatureDetails()
        ' Invalidate makes the picture box repaint with the moved cursor.
        pbxSignature.Invalidate()

    End Sub

    ''' <summary>
    ''' Same clamping and refresh as the +10 button, with a step of 1.
    ''' </summary>
    Private Sub btnDegreePlus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDegreePlus1.Click

        iDetail_Degree = iDetail_Degree + 1
        If iDetail_Degree < iDegree_Min Then
            iDetail_Degree = iDegree_Min
        ElseIf iDetail_Degree > iDegree_Min + 249 Then
            iDetail_Degree = iDegree_Min + 249
        End If

        trkBarCursor.Value = iDetail_Degree - iDegree_Min

        Call SignatureDetails()
        pbxSignature.Invalidate()

    End Sub

    ''' <summary>
    ''' A step of −1; the lower clamp keeps the cursor at iDegree_Min or above.
    ''' </summary>
    Private Sub btnDegreeMinus1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDegreeMinus1.Click

        iDetail_Degree = iDetail_Degree - 1
        If iDetail_Degree < iDegree_Min Then
            iDetail_Degree = iDegree_Min
        ElseIf iDetail_Degree > iDegree_Min + 249 Then
            iDetail_Degree = iDegree_Min + 249
        End If

        trkBarCursor.Value = iDetail_Degree - iDegree_Min

        Call SignatureDetails()
        pbxSignature.Invalidate()

    End Sub

    ''' <summary>
    ''' A step of −10. Example: a cursor at 40 with iDegree_Min = 35 goes to 30 and is clamped to
    ''' 35.
    ''' </summary>
    Private Sub btnDegreeMinus10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDegreeMinus10.Click

        iDetail_Degree = iDetail_Degree - 10
        If iDetail_Degree < iDegree_Min Then
            iDetail_Degree = iDegree_Min
        ElseIf iDetail_Degree > iDegree_Min + 249 Then
            iDetail_Degree = iDegree_Min + 249
        End If

        trkBarCursor.Value = iDetail_Degree - iDegree_Min

        Call SignatureDetails()
        pbxSignature.Invalidate()

    End Sub

End Class
