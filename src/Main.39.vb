' Unpacks the raw register table Map into the form's map_ fields in one of two layouts, and keeps
' the signature auto-save folders within their limits. ParseMap picks the layout from bRev2. The
' rev2 path copies words and byte halves directly. The other path reads per-channel values at
' column i + 3, then calls ParseAlarms and ParseModeAndConfig to build, from flags it has just
' read, the mode, config and alarm fields that the rev2 path reads directly. The daily timer
' checks free signature storage and raises low or empty warnings, while two timer and
' BackgroundWorker pairs prune the oldest .csv and .sig files in the current job's AutoSave
' folder; each timer disables itself before starting its worker, and the worker's completion
' handler re-enables it.
Imports System.IO

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Map is indexed as Map(column, row) of 16-bit words, and many fields share one word: the
    ''' upper byte is taken by &gt;&gt; 8 and the lower by And &amp;HFF, so a word of &amp;H0305
    ''' gives 3 from the upper byte and 5 from the lower.
    ''' </summary>
    Private Sub ParseMap()
        Dim i As Integer

        ' Rev2 layout: fields sit at fixed cells and already hold their final encoding, so no
        ' derived fields are built on this path.
        If (bRev2 = True) Then
            map_DowntimeUpper = Map(3, 4)
            map_DowntimeLower = Map(3, 5)
            map_RsvrOffset = Map(4, 4)
            map_Address = Map(5, 4) >> 8
            map_Baud = Map(5, 4) And &HFF
            map_ROM = Map(8, 4)
            map_RunMode = Map(0, 5) >> 8
            map_FreeRunCnt = Map(0, 5) And &HFF
            map_JobNo = Map(1, 5)
            map_SPM = Map(2, 5)
            map_RsvrPos = Map(4, 5)
            map_RsvrStatus = Map(8, 5)
            map_DiagMode = Map(9, 5)
            ' map_DiagMode keeps the whole word at (9, 5) while map_LoginLevel takes only its
            ' lower byte.
            map_LoginLevel = Map(9, 5) And &HFF
            map_MaxChan = Map(0, 7) >> 8
            map_PressType = Map(1, 7) >> 8
            map_DecPt = Map(1, 7) And &HFF
            map_CaptureMode = Map(2, 7) >> 8
            map_TonMode = Map(2, 7) And &HFF
            map_DelayPos = Map(3, 7)
            map_DelayTime = Map(4, 7)
            map_Threshold = Map(5, 7)
            map_SetupCnt = Map(6, 7) >> 8
            map_AutosetMode = Map(7, 7) >> 8
            map_TonFilter = Map(7, 7) And &HFF
            map_TriggerMode = Map(8, 7) >> 8
            map_CalibrationVoltage = Map(11, 8) >> 8
            map_STINo = Map(5, 14)
            map_PartCntUpper = Map(11, 26)
            map_PartCntLower = Map(11, 27)
            map_BatchLimUpper = Map(13, 24)
            map_BatchLimLower = Map(13, 25)
            map_BatchCntUpper = Map(13, 26)
            map_BatchCntLower = Map(13, 27)

            ' Ten channels, one per column 0 to 9, with each per-channel field on its own row.
            For i = 0 To 9
                map_CalNum(i) = Map(i, 9)
                map_AutoSetPct(i) = Map(i, 16)
                map_RevSetpt(i) = Map(i, 17)
                map_CapAlm(i) = Map(i, 18) >> 8
                map_RevAlm(i) = Map(i, 18) And &HFF
                map_HiAlm(i) = Map(i, 19) >> 8
                map_LoAlm(i) = Map(i, 19) And &HFF
                map_Capacity(i) = Map(i, 21)
                map_HiSetpt(i) = Map(i, 22)
                map_LoSetpt(i) = Map(i, 23)
                map_BMarkTons(i) = Map(i, 24)
                map_PeakTons(i) = Map(i, 25)
                map_B4Tons(i) = Map(i, 26)
                map_FirstLvlTons(i) = Map(i, 27)
                map_SecondLvlTons(i) = Map(i, 28)
                map_PtInTimeTons(i) = Map(i, 29)
                map_TFPTons(i) = Map(i, 30)
                map_LastAlm(i) = Map(i, 31)
                map_RevTons(i) = Map(i, 32)
                map_HighestHi(i) = Map(i, 33)
                map_LowestLo(i) = Map(i, 34)
                map_TrackTons(i) = Map(i, 35)
                map_LastHiAlm(i) = Map(i, 36)
                map_LastLoAlm(i) = Map(i, 37)
                map_HiAlmCnt(i) = Map(i, 38)
                map_LoAlmCnt(i) = Map(i, 39)
                map_CCMAlm(i) = Map(i, 46) >> 8
                map_HiEnvAlm(i) = Map(i, 47) >> 8
                map_LoEnvAlm(i) = Map(i, 47) And &HFF
            Next
        Else
            ' Older layout: general settings sit in columns 0 to 8, with rows shared by many
            ' fields.
            map_MaxChan = Map(0, 0) >> 8
            map_DecPt = Map(0, 0) And &HFF
            map_DiagMode = Map(0, 1) >> 8
            map_TimeMode = Map(0, 1) And &HFF
            map_AvgMode = Map(0, 2) >> 8
            map_Stop = Map(0, 2) And &HFF
            map_Shunt = Map(0, 3) >> 8
            map_LED = Map(0, 3) And &HFF
            map_JobNo = Map(0, 4)
            ' Two words form one 32-bit status, (0, 5) as the upper half and (0, 6) as the lower;
            ' for instance 1 and 2 give &H10002.
            map_Status = ((Map(0, 5) << 16) + (Map(0, 6)))

            map_PctBenchCap = Map(3, 0) >> 8
            map_HiImmed = Map(3, 0) And &HFF
            map_TFPNo1 = Map(5, 0)
            map_TFPNo2 = Map(7, 0)
            map_STINo = Map(8, 0)
            map_DelayTime = Map(3, 4)
            map_DelayPos = Map(4, 4)
            map_RsvrOffset = Map(5, 4)
            map_RsvrPos = Map(6, 4)
            map_Threshold = Map(3, 27)
            map_CntHi = Map(4, 27)
            map_CntLo = Map(5, 27)
            map_SPM = Map(6, 27)
            map_SetupCnt = Map(7, 27) >> 8
            map_Address = Map(7, 27) And &HFF
            map_ROM = Map(3, 28)
            map_BatchLimUpper = Map(3, 29)
            map_BatchLimLower = Map(4, 29)
            map_DowntimeUpper = Map(5, 29)
            map_DowntimeLower = Map(6, 29)
            map_BatchCntUpper = Map(3, 30)
            map_BatchCntLower = Map(4, 30)
            map_PartCntUpper = Map(5, 30)
            map_PartCntLower = Map(6, 30)
            map_BaudUpperLower = Map(7, 31)

            ' Channel data starts at column 3, so channel i is read from column i + 3 of each row.
            For i = 0 To 9
                map_AvgTons(i) = Map(i + 3, 1)
                map_BMarkTons(i) = Map(i + 3, 2)
                map_Capacity(i) = Map(i + 3, 3)
                ' A zero capacity becomes 1, so a channel capacity read from this layout is never
                ' zero.
                If (map_Capacity(i) = 0) Then
                    map_Capacity(i) = 1
                End If
                map_FirstLvlTons(i) = Map(i + 3, 6)
                map_HighestHi(i) = Map(i + 3, 7)
                map_HiSetpt(i) = Map(i + 3, 8)
                map_LastHiAlm(i) = Map(i + 3, 9)
                map_LastAlm(i) = Map(i + 3, 10)
                map_LowestLo(i) = Map(i + 3, 11)
                map_LoSetpt(i) = Map(i + 3, 12)
                map_LastLoAlm(i) = Map(i + 3, 13)
                map_PeakTons(i) = Map(i + 3, 14)
                map_PtInTimeTons(i) = Map(i + 3, 16)
                map_B4Tons(i) = Map(i + 3, 17)
                map_RevTons(i) = Map(i + 3, 18)
                map_SecondLvlTons(i) = Map(i + 3, 19)
                map_TrackTons(i) = Map(i + 3, 20)
                map_RevPct(i) = Map(i + 3, 21)
                map_VariationDisp(i) = Map(i + 3, 22)
                map_RevSetpt(i) = Map(i + 3, 23)
                map_HiAlmCnt(i) = Map(i + 3, 24)
                map_LoAlmCnt(i) = Map(i + 3, 25)
            Next
            ' This layout has no ton filter or free-run count, so the filter is cleared and the
            ' free-run count reuses the lower part count word.
            map_TonFilter = 0
            map_FreeRunCnt = map_PartCntLower

            Dim iVal As Integer = 0
            Dim iVal2 As Integer = 0
            ' Row 5 packs two autoset codes per channel. Unless iMonModel is 5, each byte is
            ' converted: codes up to 10 are doubled, 11 to 15 map to 25 to 45 in steps of 5, and
            ' anything larger becomes 0. For example 7 gives 14 and 13 gives (13 - 10) * 5 + 20 =
            ' 35.
            For i = 0 To 9
                iVal = (Map(i + 3, 5) And &HFF)
                If iMonModel <> 5 Then
                    If iVal <= 10 Then iVal *= 2 Else If iVal <= 15 Then iVal = ((iVal - 10) * 5) + 20 Else iVal = 0
                End If
                ' The converted lower byte moves to the upper byte and the upper byte's result
                ' goes to the lower, so the halves are swapped; a raw &H0D07 becomes 14 << 8 plus
                ' 35, which is &H0E23.
                iVal = iVal << 8
                iVal2 = (Map(i + 3, 5) >> 8)
                If iMonModel <> 5 Then
                    If iVal2 <= 10 Then iVal2 *= 2 Else If iVal2 <= 15 Then iVal2 = ((iVal2 - 10) * 5) + 20 Else iVal2 = 0
                End If
                map_AutoSetPct(i) = (iVal + iVal2)
            Next

            ' Order matters: ParseAlarms needs map_MaxChan, map_PeakTons and map_HiSetpt, and
            ' ParseModeAndConfig needs the flag fields, all set above.
            ParseAlarms()
            ParseModeAndConfig()
        End If

    End Sub
    ''' <summary>
    ''' Builds bit fields from the older layout's separate flag bytes; each block starts from 0 and
    ''' ORs in one bit per source flag, so bits not listed stay clear.
    ''' </summary>
    Private Sub ParseModeAndConfig()
        Dim iVal As Integer
        Dim iVal2 As Integer
        Dim iVal3 As Integer
        Dim iVal4 As Integer
        Dim iVal5 As Integer
        Dim iVal6 As Integer
        '******************************************************************************************************************
        'Mode
        '******************************************************************************************************************
        iVal = 0
        'BatchOn
        If (((map_LED And &H2) And ((map_AvgMode And &H2) = 0)) <> 0) Then iVal = iVal Or &H1
        'BatchOff
        If (((map_LED And &H2) And (map_AvgMode And &H2)) <> 0) Then iVal = iVal Or &H2
        'HiAlm
        If ((map_LED And &H1) <> 0) Then iVal = iVal Or &H4
        'Stop
        If ((map_HiImmed <> 0) And (map_Stop <> 0)) Then iVal = iVal Or &H20
        'HiImmed
        If ((map_HiImmed = 0) And (map_Stop <> 0)) Then iVal = iVal Or &H40
        ' VB comparisons yield True as -1, so And with a masked flag keeps that flag's bits.
        ' BatchOn (&H1) needs LED bit &H2 with AvgMode bit &H2 clear, and BatchOff (&H2) needs
        ' both set, so LED = 2 and AvgMode = 2 give &H2. The &H20 and &H40 bits both need a
        ' nonzero Stop and differ only in whether HiImmed is set.
        map_RunMode = iVal
        'Press Type
        iVal4 = 0
        ' Press type 1 needs TimeMode 0 and Shunt bit &H2; otherwise DecPt bit &H4 gives type 2,
        ' and neither gives 0.
        If (((map_TimeMode = 0) And (map_Shunt And &H2)) <> 0) Then
            iVal4 = 1
        ElseIf ((map_DecPt And &H4) <> 0) Then
            iVal4 = 2
        End If
        map_PressType = iVal4
        '******************************************************************************************************************
        'Shunt
        '******************************************************************************************************************
        iVal2 = 0
        If ((map_Shunt And &H2) <> 0) Then iVal2 = iVal2 Or &H1
        ' Capture mode keeps the shunt flag in bit 0 and the whole time mode in the upper byte;
        ' TimeMode 3 with Shunt bit &H2 set gives &H301.
        iVal2 = iVal2 Or (map_TimeMode << 8)
        map_CaptureMode = iVal2
        '******************************************************************************************************************
        'LED
        '******************************************************************************************************************
        iVal3 = 0
        'ScaleDisconnected &H1 =1
        'Pk Hld Set Mode LED &H2=2
        If ((map_LED And &H4) <> 0) Then iVal3 = iVal3 Or &H2
        'Direct Ton &H8=8
        If ((map_Shunt And &H8) <> 0) Then iVal3 = iVal3 Or &H8
        ' Only bits &H2 and &H8 can be set here; bit &H1 is never set on this path.
        map_TonMode = iVal3

        '******************************************************************************************************************
        'AverageMode
        '******************************************************************************************************************
        iVal5 = 0
        'BatchLimitBased &H1 =1
        'Analog Errors &H2=2
        If ((map_AvgMode And &H2) <> 0) Then iVal5 = iVal5 Or &H2
        ' Bits &H2 and &H4 are copied from AvgMode and &H8 means PctBenchCap is nonzero; bit &H1
        ' is never set here.
        If ((map_AvgMode And &H4) <> 0) Then iVal5 = iVal5 Or &H4
        If ((map_PctBenchCap <> 0)) Then iVal5 = iVal5 Or &H8
        map_AutosetMode = iVal5

        '******************************************************************************************************************
        'Trigger Mode
        '******************************************************************************************************************
        iVal6 = 0
        ' Threshold 0 maps to trigger mode 1 and exactly 1024 to mode 2; any other value gives 0.
        If (map_Threshold = 0) Then
            iVal6 = &H1
        ElseIf (map_Threshold = 1024) Then
            iVal6 = &H2
        End If
        map_TriggerMode = iVal6

        '******************************************************************************************************************
        'Reservoir Status
        '******************************************************************************************************************
        iVal6 = 0
        ' Reads the map_TriggerMode set just above, so this block must stay after it; status bit
        ' &H1 needs mode 2 and a reservoir position of exactly 999.
        If ((map_TriggerMode = 2) And (map_RsvrPos = 999)) Then
            iVal6 = iVal6 Or &H1
        End If
        map_RsvrStatus = iVal6

        '******************************************************************************************************************
        'BAUD
        '******************************************************************************************************************
        iVal = 0
        ' The upper byte of the baud word selects the code: 0 gives 6, 1 gives 0, and any other
        ' value gives 2; the lower byte is not used.
        If (map_BaudUpperLower >> 8 = 0) Then iVal = 6 Else If (map_BaudUpperLower >> 8 = 1) Then iVal = 0 Else iVal = 2
        map_Baud = iVal


    End Sub
    ''' <summary>
    ''' Builds per-channel alarm codes from four channel bitmask words; every code starts at 1 and
    ''' gains &amp;H4 when that alarm applies, so each stored value is 1 or 5.
    ''' </summary>
    Private Sub ParseAlarms()
        Dim j As Integer

        'Capacity Alarm
        Dim iVal1 As Integer = 0
        'Rev Alarm
        Dim iVal2 As Integer = 0
        'HiAlarm
        Dim iVal3 As Integer = 0
        'LoAlarm
        Dim iVal4 As Integer = 0
        'CCM Alarm
        Dim iVal5 As Integer = 0
        'HiEnv
        Dim iVal6 As Integer = 0
        'LoEnv
        Dim iVal7 As Integer = 0


        Dim iValCapAlm As Integer
        Dim iValHiEnvAlm As Integer
        Dim iValLoEnvAlm As Integer

        Dim iValCCMAlm As Integer


        ' Each word holds one bit per channel, with bit 0 for channel 0.
        iValCapAlm = Map(1, 14)
        iValHiEnvAlm = Map(2, 14)
        iValLoEnvAlm = Map(1, 15)
        iValCCMAlm = Map(1, 18)

        ' When tonMonitor.bStatCCMAlarms is False the LoEnv and CCM masks are cleared, so the
        ' branches that test them cannot fire.
        If (tonMonitor.bStatCCMAlarms = False) Then
            iValLoEnvAlm = 0
            iValCCMAlm = 0
        End If

        ' Runs from 0 to map_MaxChan inclusive, so a MaxChan of 9 covers ten channels.
        For j = 0 To map_MaxChan
            iVal1 = 1 'Capacity
            iVal2 = 1 'Rev
            iVal3 = 1 'HiAlarm
            iVal4 = 1 'LoAlarm
            iVal5 = 1 'CCM
            iVal6 = 1 'HiEnv
            iVal7 = 1 'LoEnv


            ' With the channel's bit set in the (1, 14) word, the first matching case wins. Peak
            ' tons of 1024 or more is a capacity alarm; then the (1, 15) bit gives CCM, the (1,
            ' 18) bit gives Rev, peak at or above the high setpoint gives HiAlarm, the (2, 14) bit
            ' sets both envelope alarms, and anything else still counts as HiAlarm. Without the
            ' (1, 14) bit, the (2, 14) bit alone gives LoAlarm.
            If ((iValCapAlm And &H1) <> 0) Then
                If (map_PeakTons(j) >= 1024) Then
                    iVal1 = iVal1 Or &H4
                ElseIf ((iValLoEnvAlm And &H1) <> 0) Then
                    iVal5 = iVal5 Or &H4
                ElseIf ((iValCCMAlm And &H1 And IIf(iMonModel = 3, 1, 0)) <> 0) Then
                    iVal2 = iVal2 Or &H4
                ElseIf (map_PeakTons(j) >= map_HiSetpt(j)) Then
                    iVal3 = iVal3 Or &H4
                ElseIf ((iValHiEnvAlm And &H1) <> 0) Then
                    iVal6 = iVal6 Or &H4
                    iVal7 = iVal7 Or &H4
                Else
                    iVal3 = iVal3 Or &H4
                End If
            Else
                If ((iValHiEnvAlm And &H1) <> 0) Then
                    iVal4 = iVal4 Or &H4
                End If
            End If

            map_CapAlm(j) = iVal1
            map_RevAlm(j) = iVal2
            map_HiAlm(j) = iVal3
            map_LoAlm(j) = iVal4
            map_CCMAlm(j) = iVal5
            map_HiEnvAlm(j) = iVal6
            map_LoEnvAlm(j) = iVal7
            ' Shifting after storing moves the next channel's bit into bit 0; masks cleared
            ' earlier stay 0.
            iValCapAlm = iValCapAlm >> 1
            iValHiEnvAlm = iValHiEnvAlm >> 1
            iValLoEnvAlm = iValLoEnvAlm >> 1
            iValCCMAlm = iValCCMAlm >> 1
        Next
    End Sub
    ''' <summary>
    ''' Acts only when signatures are auto-saved without a limit, and otherwise turns itself off.
    ''' Free space above 1000 is good and stops the timer. Above 500 it shows the low warning, and
    ''' at 500 or less it shows the empty warning and sets both the low and out flags; in both
    ''' warning cases the timer stays enabled, so the check repeats on its next tick.
    ''' </summary>
    Private Sub tmrDaily_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrDaily.Tick
        Const CON_STOR_GOOD As Integer = 1000
        Const CON_STOR_LOW As Integer = 500
        Dim dFreeSpace As Double

        If (Software_Auto_Sig = True) And (Software_Limit_Sigs = False) Then
            dFreeSpace = Get_Sig_Storage_Free_Space()

            If (dFreeSpace > CON_STOR_GOOD) Then
                bSigFreeSpaceGood = True
                bSigFreeSpaceLow = False
                bSigFreeSpaceOut = False
                tmrDaily.Enabled = False
            ElseIf (dFreeSpace > CON_STOR_LOW) Then
                SigStorageLow_Msg.Show()
                bSigFreeSpaceGood = False
                bSigFreeSpaceLow = True
                bSigFreeSpaceOut = False
                tmrDaily.Enabled = True
            Else
                SigStorageEmpty_Msg.Show()
                bSigFreeSpaceGood = False
                bSigFreeSpaceLow = True
                bSigFreeSpaceOut = True
                tmrDaily.Enabled = True
            End If
        Else
            tmrDaily.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Trims the current job's AutoSave folder to Software_Sig_Limit .csv files, deleting the
    ''' oldest by last write time first; files in subfolders are not counted or touched.
    ''' </summary>
    Public Sub Maintain_Signatures_CSV()
        Dim jobNoInt As Integer

        Dim signaturedirectory As String
        Dim count As Integer
        Dim oldfile As FileInfo = Nothing
        Dim jobnum As String

        'If the job isn't loaded into Job_Setpoints 0 yet--which it never will be during startup-- then do this manually
        If (Job_Setpoints(0) = vbNullString) Then
            ' With no job loaded, the job number comes from map_JobNo with its two bytes swapped
            ' and is padded to three digits: &H0700 gives 7 + 0 and formats as 007, and &H0501
            ' gives 5 + 256 = 261.
            jobNoInt = (map_JobNo And &HFF00) >> 8
            jobNoInt = jobNoInt + ((map_JobNo And 255) << 8)
            jobnum = String.Format("{0:000}", jobNoInt)
        Else
            jobnum = Job_Setpoints(0)
        End If

        signaturedirectory = Software_Sig_Dir & "\AutoSave\" & jobnum


        ' A missing folder means there is nothing to prune, so the method simply returns.
        If My.Computer.FileSystem.DirectoryExists(signaturedirectory) Then
            Dim binder As New DirectoryInfo(signaturedirectory)

            count = binder.GetFiles("*.csv", System.IO.SearchOption.TopDirectoryOnly).Length

            'Don't just delete a fixed number because there may already be excess files, perhaps from a time the old 
            'software was running or a setting change
            If (count > Software_Sig_Limit) Then
                'only call this API if we really need to, it's slow to call, and this is a background function so it's not hurting user experience
                Dim L_FileList() As FileInfo = New DirectoryInfo(signaturedirectory).GetFiles("*.csv", SearchOption.TopDirectoryOnly)
                'To clean up the mess the software left in the past, as well as any manual changes, instead of deleting from the list in order,
                'first sort the list, by date modified
                Dim fileListSorted = From file As FileInfo In L_FileList Order By file.LastWriteTime

                'Then, delete until we are back at the limit
                While count > Software_Sig_Limit
                    ' The sorted query is ascending by LastWriteTime, so the oldest files go
                    ' first; each delete lowers count and the loop exits once count reaches the
                    ' limit, so with a limit of 50 and 53 files the three oldest are deleted.
                    For Each oldfile In fileListSorted
                        File.Delete(oldfile.FullName)
                        count = count - 1
                        If count <= Software_Sig_Limit Then Exit For
                    Next
                End While
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pruning as the CSV method, applied to .sig files in the same job folder and against the
    ''' same Software_Sig_Limit.
    ''' </summary>
    Public Sub Maintain_Signatures_SWSX()
        Dim jobNoInt As Integer

        Dim signaturedirectory As String
        Dim count As Integer
        Dim oldfile As FileInfo = Nothing
        Dim jobnum As String

        'If the job isn't loaded into Job_Setpoints 0 yet--which it never will be during startup-- then do this manually
        If (Job_Setpoints(0) = vbNullString) Then
            jobNoInt = (map_JobNo And &HFF00) >> 8
            jobNoInt = jobNoInt + ((map_JobNo And 255) << 8)
            jobnum = String.Format("{0:000}", jobNoInt)
        Else
            jobnum = Job_Setpoints(0)
        End If

        signaturedirectory = Software_Sig_Dir & "\AutoSave\" & jobnum


        If My.Computer.FileSystem.DirectoryExists(signaturedirectory) Then
            Dim binder As New DirectoryInfo(signaturedirectory)

            count = binder.GetFiles("*.sig", System.IO.SearchOption.TopDirectoryOnly).Length

            'Don't just delete a fixed number because there may already be excess files, perhaps from a time the old 
            'software was running or a setting change
            If (count > Software_Sig_Limit) Then
                'only call this API if we really need to, it's slow to call, and this is a background function so it's not hurting user experience
                Dim L_FileList() As FileInfo = New DirectoryInfo(signaturedirectory).GetFiles("*.sig", SearchOption.TopDirectoryOnly)
                'To clean up the mess the software left in the past, as well as any manual changes, instead of deleting from the list in order,
                'first sort the list, by date modified
                Dim fileListSorted = From file As FileInfo In L_FileList Order By file.LastWriteTime

                'Then, delete until we are back at the limit
                While count > Software_Sig_Limit
                    For Each oldfile In fileListSorted
                        ' A delete that throws ends the run here; the exception reaches
                        ' BkgndWorker_SWSX_Maint_RunWorkerCompleted as e.Error, and the remaining
                        ' excess files wait for the next run.
                        File.Delete(oldfile.FullName)
                        count = count - 1
                        If count <= Software_Sig_Limit Then Exit For
                    Next
                End While
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs the CSV pruning on the worker's thread, off the UI thread.
    ''' </summary>
    Private Sub BkgndWorker_CSV_Maint_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BkgndWorker_CSV_Maint.DoWork
        Maintain_Signatures_CSV()
    End Sub

    ''' <summary>
    ''' With CSV saving off the timer is disabled, and only the completion handler, which follows a
    ''' worker run, turns it back on. When pruning applies, the timer is disabled before
    ''' RunWorkerAsync so a later tick cannot start the worker while it is busy, which would throw.
    ''' In any other case the timer keeps ticking without doing work.
    ''' </summary>
    Private Sub tmrMaintenance_CSV_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMaintenance_CSV.Tick

        If bSaveCSVsigs = False Then
            tmrMaintenance_CSV.Enabled = False
        ElseIf (Software_Auto_Sig = True) And (Software_Limit_Sigs = True) Then
            tmrMaintenance_CSV.Enabled = False
            BkgndWorker_CSV_Maint.RunWorkerAsync()
        End If
    End Sub

    Private Sub BkgndWorker_CSV_Maint_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BkgndWorker_CSV_Maint.RunWorkerCompleted

        ' If a delete throws, for instance on a locked file, the maintenance method stops there.
        ' The exception arrives here in e.Error, which is written to the monitor window and the
        ' log, and the timer restarts anyway.
        If e.Error IsNot Nothing Then
            Write_Monitor_Window("CSV signature maintenance failed: " & e.Error.Message)
            Write_Log("CSV signature maintenance failed: " & e.Error.Message)
        End If
        ' Re-enabled whether or not the run failed, so pruning is retried on the next tick.
        tmrMaintenance_CSV.Enabled = True
    End Sub
    Private Sub BkgndWorker_SWSX_Maint_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BkgndWorker_SWSX_Maint.DoWork
        Maintain_Signatures_SWSX()
    End Sub

    ''' <summary>
    ''' Unlike the CSV timer, this one does not check bSaveCSVsigs. It disables itself before
    ''' starting the worker for the same reason, and stays enabled but idle when pruning does not
    ''' apply.
    ''' </summary>
    Private Sub tmrMaintenance_SWSX_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrMaintenance_SWSX.Tick
        If (Software_Auto_Sig = True) And (Software_Limit_Sigs = True) Then
            tmrMaintenance_SWSX.Enabled = False
            BkgndWorker_SWSX_Maint.RunWorkerAsync()
        End If
    End Sub
    Private Sub BkgndWorker_SWSX_Maint_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BkgndWorker_SWSX_Maint.RunWorkerCompleted
        ' Failures are reported first; the timer then restarts regardless, as in the CSV handler.
        If e.Error IsNot Nothing Then
            Write_Monitor_Window("Signature maintenance failed: " & e.Error.Message)
            Write_Log("Signature maintenance failed: " & e.Error.Message)
        End If
        tmrMaintenance_SWSX.Enabled = True
    End Sub
End Class
