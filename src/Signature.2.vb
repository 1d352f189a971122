' Shows a recorded signature and its curves on the form, taken either from a file or from data
' already held from the press monitor. Loading the form sets the captions, pens, legend colours
' and the selected detail button, then calls SignatureDetails, and opens any pending remote file.
' Each file path reads the raw bytes into returnSignature (or returnOverlay for an overlay), sets
' the format flags, then runs RecallSignature or RecallOverlaySignature, SignatureDetails and a
' repaint of pbxSignature, in that order. Recall_Sig_From_Monitor copies the shared monitor arrays
' into the display arrays, picks which curves to draw, and can save hard-hit files. All of this
' works through class-level or shared state rather than return values.
Imports System.IO
Imports System.IO.Ports
Partial Public Class Signature
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Load_Language runs before LoadSignaturePage, which then assigns the Sig_* strings to the
    ''' control captions.
    ''' </summary>
    Private Sub Signature_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AddHandler Me.MouseDown, AddressOf MouseDownHandling
        Call MouseDownSetting(Me)
        Call Load_Language()

        LoadSignaturePage()

    End Sub
    ''' <summary>
    ''' Every exception after the captions are set is caught and shown as a message box with its
    ''' full text, so a failed load leaves the form open in whatever state it reached.
    ''' </summary>
    Sub LoadSignaturePage()

        GroupBox2.Text = Sig_lbl_Slide
        GroupBox3.Text = Sig_lbl_Views
        cmdAll.Text = Sig_btn_All
        cmdTotal.Text = Sig_btn_Total
        GroupBox1.Text = Sig_lbl_Signature
        btnRecallSig.Text = Sig_btn_Monitor
        btnRecallAlarmSig.Text = Sig_btn_Alarm
        btnOpenSigFile.Text = Sig_btn_File
        btnSaveSig.Text = Sig_btn_Save
        btnPrint.Text = Sig_btn_Print
        GroupBox5.Text = Sig_lbl_Envelope
        GroupBox6.Text = Sig_lbl_Overlay
        btnOpenSigOverlay.Text = Sig_btn_Open
        btnHideSigOverlay.Text = Sig_btn_Hide
        btnDetail_Signal.Text = Sig_btn_Signal
        btnDetail_CCM.Text = Sig_btn_CCM
        btnDetail_HiEnv.Text = Sig_btn_HighEnv
        btnDetail_LowEnv.Text = Sig_btn_LowEnv
        lblDeg.Text = Sig_lbl_Deg
        lblSignal.Text = Sig_btn_Signal
        lblOverlay.Text = Sig_lbl_Overlay
        lblLoad.Text = Sig_lbl_Load
        lblHiEnv.Text = Sig_lbl_HighEnv
        lblLowEnv.Text = Sig_lbl_LowEnv

        ' With neither Ethernet nor serial hardware, both recall buttons are disabled. Otherwise
        ' they keep their designer state.
        If Hardware_Enet = False And Hardware_Serial = False Then
            btnRecallSig.Enabled = False
            btnRecallAlarmSig.Enabled = False
        End If

        Try
            ' The hardware decimal count goes into Updated_DP first, because Update_Sig_DP reads
            ' only Updated_DP.
            Updated_DP = Hardware_DP_Int
            Call Update_Sig_DP()

            ' The pen index lines up with the channel number: legend panels 1–4 and 6–9 below use
            ' the same colours as pens 1–4 and 6–9. Pens 0 (white) and 5 (yellow) have no legend
            ' panel here.
            ThickerSig_All(0) = New Pen(Color.White, 2!)
            ThickerSig_All(1) = New Pen(Color.Purple, 2!)
            ThickerSig_All(2) = New Pen(Color.Cyan, 2!)
            ThickerSig_All(3) = New Pen(Color.DarkOrange, 2!)
            ThickerSig_All(4) = New Pen(Color.Fuchsia, 2!)
            ThickerSig_All(5) = New Pen(Color.Yellow, 2!)
            ThickerSig_All(6) = New Pen(Color.MediumPurple, 2!)
            ThickerSig_All(7) = New Pen(Color.Blue, 2!)
            ThickerSig_All(8) = New Pen(Color.Gold, 2!)
            ThickerSig_All(9) = New Pen(Color.DeepPink, 2!)

            pnlSigLegendCH1.BackColor = Color.Purple
            pnlSigLegendCH2.BackColor = Color.Cyan
            pnlSigLegendCH3.BackColor = Color.DarkOrange
            pnlSigLegendCH4.BackColor = Color.Fuchsia
            pnlSigLegendCH6.BackColor = Color.MediumPurple
            pnlSigLegendCH7.BackColor = Color.Blue
            pnlSigLegendCH8.BackColor = Color.Gold
            pnlSigLegendCH9.BackColor = Color.DeepPink

            ' Each legend label takes the Software_Corner_Name entry at the same index as its pen
            ' and panel.
            lblSigLegendCH1.Text = Software_Corner_Name(1)
            lblSigLegendCH2.Text = Software_Corner_Name(2)
            lblSigLegendCH3.Text = Software_Corner_Name(3)
            lblSigLegendCH4.Text = Software_Corner_Name(4)
            lblSigLegendCH6.Text = Software_Corner_Name(6)
            lblSigLegendCH7.Text = Software_Corner_Name(7)
            lblSigLegendCH8.Text = Software_Corner_Name(8)
            lblSigLegendCH9.Text = Software_Corner_Name(9)

            ' A Tag of 1 marks the toggle as active, and it is shown orange. Any other Tag leaves
            ' the designer colour.
            If cmdOuter.Tag = 1 Then
                cmdOuter.BackColor = Color.Orange
            End If
            If cmdInner.Tag = 1 Then
                cmdInner.BackColor = Color.Orange
            End If

            ' Exactly one detail button ends up orange: 1 picks CCM, 2 high envelope, 3 low
            ' envelope, and any other value, including 0, picks Signal.
            Select Case iDetail_Button
                Case 1
                    btnDetail_Signal.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
                    btnDetail_LowEnv.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
                    btnDetail_HiEnv.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
                    btnDetail_CCM.BackColor = Color.Orange
                Case 2
                    btnDetail_Signal.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
                    btnDetail_LowEnv.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
                    btnDetail_HiEnv.BackColor = Color.Orange
                    btnDetail_CCM.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
                Case 3
                    btnDetail_Signal.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
                    btnDetail_LowEnv.BackColor = Color.Orange
                    btnDetail_HiEnv.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
                    btnDetail_CCM.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
                Case Else
                    btnDetail_Signal.BackColor = Color.Orange
                    btnDetail_LowEnv.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
                    btnDetail_HiEnv.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
                    btnDetail_CCM.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
            End Select

            ' The degree is reset to 180 on every load, before SignatureDetails runs.
            iDetail_Degree = 180
            Call SignatureDetails()

            ' The remote-open request is used only once: the flag is cleared before OpenProject so
            ' that a later load does not reopen the same file.
            If bOpenRemoteSigFile = True Then
                bOpenRemoteSigFile = False
                OpenProject(strRemoteSigFileOpen)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' Loads a signature file by path, with no extension filter. Names ending in sws or SWS set the
    ''' old Talsaro_Signature format and swsx or SWSX the new one. The EndsWith checks are
    ''' case-sensitive, so a mixed-case ending such as "Sws", or any other extension, goes to
    ''' Determine_File_Format, which is called only after returnSignature has been filled.
    ''' </summary>
    Public Sub OpenProject(ByVal fileName_load As String)

        Try
            FileName = fileName_load
            FileInfo = My.Computer.FileSystem.GetFileInfo(FileName)
            Dim sizeFile As Long = FileLen(FileName)

            If FileName = "" Then
                MsgBox("You must select a file", MsgBoxStyle.Exclamation, "File Error")
            End If
            ' More than 5000 bytes sets bEnvelope: a 6000-byte file gives True, and a file of
            ' exactly 5000 bytes gives False.
            If sizeFile > 5000 Then
                bEnvelope = True
            Else
                bEnvelope = False
            End If
            ' This marks the displayed data as coming from a file rather than from the monitor.
            Sig_From_Monitor = False
            returnSignature = My.Computer.FileSystem.ReadAllBytes(FileName)

            If FileName.EndsWith("sws") Or FileName.EndsWith("SWS") Then
                Talsaro_Signature = True
                Talsaro_Old_Format = True
            ElseIf FileName.EndsWith("swsx") Or FileName.EndsWith("SWSX") Then
                Talsaro_Signature = True
                Talsaro_Old_Format = False
            Else
                Call Determine_File_Format()
            End If

            ' The order matters: the bytes are recalled into curves, the details are refreshed
            ' from them, and only then is the picture box invalidated so that it repaints with the
            ' new data.
            RecallSignature()
            SignatureDetails()
            pbxSignature.Invalidate()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Maps a decimal count of 0 to 3 to a format string with that many zeros after the point. For
    ''' example, 2 gives "0.00", so 12.5 shows as "12.50". Negative values and values above 3 fall
    ''' back to "0".
    ''' </summary>
    Sub Update_Sig_DP()

        If Updated_DP = 0 Then
            Sig_DP_String = "0"
        ElseIf Updated_DP = 1 Then
            Sig_DP_String = "0.0"
        ElseIf Updated_DP = 2 Then
            Sig_DP_String = "0.00"
        ElseIf Updated_DP = 3 Then
            Sig_DP_String = "0.000"
        Else
            Sig_DP_String = "0"
        End If

    End Sub

    ''' <summary>
    ''' Works like OpenProject but first pauses screen updates, marking btnPause orange, and only
    ''' accepts the listed extensions. The pause is not released here.
    ''' </summary>
    Private Sub OpenFile_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFile.FileOk

        Try
            Screen_Update_Pause = True
            btnPause.BackColor = Color.Orange
            FileName = OpenFile.FileName

            FileInfo = My.Computer.FileSystem.GetFileInfo(FileName)
            Dim sizeFile As Long = FileLen(FileName)

            If FileName = "" Then
                MsgBox("You must select a file", MsgBoxStyle.Exclamation, "File Error")
            End If

            ' Only all-lowercase or all-uppercase endings pass. Anything else reaches the
            ' "Incorrect file type" message and nothing is loaded.
            If OpenFile.FileName.EndsWith("swsx") Or OpenFile.FileName.EndsWith("SWSX") Or OpenFile.FileName.EndsWith("sws") _
                Or OpenFile.FileName.EndsWith("SWS") Or OpenFile.FileName.EndsWith("sig") Or OpenFile.FileName.EndsWith("SIG") Then

                ' This uses the same 5000-byte envelope threshold as OpenProject.
                If sizeFile > 5000 Then
                    bEnvelope = True
                Else
                    bEnvelope = False
                End If
                Sig_From_Monitor = False
                returnSignature = My.Computer.FileSystem.ReadAllBytes(FileName)

                If OpenFile.FileName.EndsWith("sws") Or OpenFile.FileName.EndsWith("SWS") Then
                    Talsaro_Signature = True
                    Talsaro_Old_Format = True
                ElseIf OpenFile.FileName.EndsWith("swsx") Or OpenFile.FileName.EndsWith("SWSX") Then
                    Talsaro_Signature = True
                    Talsaro_Old_Format = False
                Else
                    ' Files ending in sig or SIG reach this branch, and their format is decided
                    ' from the bytes already read.
                    Call Determine_File_Format()
                End If

                RecallSignature()
                SignatureDetails()
                pbxSignature.Invalidate()
            Else
                MsgBox("Incorrect file type. Only 'swsx', 'sws' or 'sig' files are supported", MsgBoxStyle.Exclamation, "File Error")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' This handler has no extension rejection: anything other than sws or swsx is treated as
    ''' "sig". Only that branch reads bytes into returnOverlay here, before
    ''' Determine_File_Format_Overlay. For sws and swsx, only sOverlay_Ext and the format flags are
    ''' set.
    ''' </summary>
    Private Sub OpenOverlaySig_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenOverlaySig.FileOk

        OverlayFileName = OpenOverlaySig.FileName

        Try
            If OverlayFileName = "" Then
                MsgBox("You must select a file", MsgBoxStyle.Exclamation, "File Error")
            End If

            If OpenOverlaySig.FileName.EndsWith("sws") Or OpenOverlaySig.FileName.EndsWith("SWS") Then
                sOverlay_Ext = "sws"
                Talsaro_Signature_Overlay = True
                Talsaro_Overlay_Old_Format = True
            ElseIf OpenOverlaySig.FileName.EndsWith("swsx") Or OpenOverlaySig.FileName.EndsWith("SWSX") Then
                sOverlay_Ext = "swsx"
                Talsaro_Signature_Overlay = True
                Talsaro_Overlay_Old_Format = False
            Else
                sOverlay_Ext = "sig"
                returnOverlay = My.Computer.FileSystem.ReadAllBytes(OverlayFileName)
                Call Determine_File_Format_Overlay()
            End If

            ' bOverlay is set only after RecallOverlaySignature returns without throwing, so a
            ' failed overlay load leaves the flag as it was.
            RecallOverlaySignature()
            bOverlay = True
            SignatureDetails()
            pbxSignature.Invalidate()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
    ''' <summary>
    ''' FilterIndex is 1-based: 1 saves the signature format and 2 saves CSV. Any other index saves
    ''' nothing.
    ''' </summary>
    Private Sub SaveFileDialog1_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk

        SaveFileName = SaveFileDialog1.FileName

        If SaveFileDialog1.FilterIndex = 1 Then
            Call Save_Signature_File(SaveFileName)
        ElseIf SaveFileDialog1.FilterIndex = 2 Then
            Call Save_Signature_File_CSV(SaveFileName)
        End If

    End Sub
    ''' <summary>
    ''' Returns the byte at index Val of returnSignature as two uppercase hex digits; for example,
    ''' 10 gives "A", padded to "0A", and 255 gives "FF". Hex_Value(0) is scratch space shared with
    ''' Add_Zero_Overlay_Hex, so each call overwrites it. An index outside the array throws.
    ''' </summary>
    Function Add_Zero_Hex(ByVal Val As Integer)

        Hex_Value(0) = Hex(returnSignature(Val))
        If Hex_Value(0).Length = 1 Then
            Hex_Value(0) = "0" + Hex_Value(0)
        End If
        Return Hex_Value(0)

    End Function
    ''' <summary>
    ''' This is the same padding, applied to returnOverlay instead of returnSignature.
    ''' </summary>
    Function Add_Zero_Overlay_Hex(ByVal Val As Integer)

        Hex_Value(0) = Hex(returnOverlay(Val))
        If Hex_Value(0).Length = 1 Then
            Hex_Value(0) = "0" + Hex_Value(0)
        End If
        Return Hex_Value(0)

    End Function
    ''' <summary>
    ''' Loads the most recent monitor capture into the display arrays. Because of On Error Resume
    ''' Next, a failing statement anywhere in the routine is skipped and execution continues with
    ''' the next one, with no message.
    ''' </summary>
    Sub Recall_Sig_From_Monitor()

        On Error Resume Next

        Dim i, j As Integer
        Dim filepath_File_HH, sTime_Stamp As String
        Dim iStart_Sig As Integer = 35
        Dim iEnd_Sig As Integer = 284
        Dim bOldFilesExist As Boolean = False
        Dim dtNow As DateTime = DateTime.Now

        bDrawSignature(0) = True
        bDrawSignature(1) = True
        bDrawSignature(2) = True
        bDrawSignature(3) = True
        bDrawSignature(4) = True
        bDrawSignature(5) = True
        bDrawSignature(6) = True
        bDrawSignature(7) = True
        bDrawSignature(8) = True

        ' Only the older layout reads the time-based flag from the header. With bRev2 set,
        ' bTimeBased keeps its previous value.
        If bRev2 = False Then
            If mySigHeader.bTimeValid <> 0 Then
                bTimeBased = True
            Else
                bTimeBased = False
            End If
        End If

        ' Both windows cover 250 samples: 0–249 when time-based, and 35–284 otherwise.
        If bTimeBased = True Then
            iStart_Sig = 0
            iEnd_Sig = 249
        Else
            iStart_Sig = 35
            iEnd_Sig = 284
        End If
        iChannels_To_Draw = iNum_Channels

        Updated_DP = Hardware_DP_Int
        Call Update_Sig_DP()

        ' The bound is inclusive, so iNum_Channels + 1 channels are copied, starting at channel 0.
        For j = 0 To iChannels_To_Draw
            For i = iStart_Sig To iEnd_Sig
                ' Rev2 data goes into separate curve arrays. The older layout keeps the signature
                ' in plane 0 of iSignature and CCM in plane 1.
                If bRev2 = True Then
                    iSignature_Curve(j, i) = Sigs(j, i)
                Else
                    iSignature(j, i, 0) = Sigs(j, i)
                End If

                If bRev2 = True Then
                    ' Under this map flag and model, the CCM sample is looked up by the position
                    ' curve rather than by index. A position outside 35..284 repeats the previous
                    ' sample, or uses its own index at the first sample of the window.
                    If (Map(2, 7) And &HFF00) = &H5000 And (iMonModel = 10 Or iMonModel = 11) Then
                        If PosCurve(j, i) >= 35 And PosCurve(j, i) <= 284 Then
                            iCCM_Curve(j, i) = CCMCurve(j, PosCurve(j, i))
                        ElseIf i > iStart_Sig Then
                            iCCM_Curve(j, i) = iCCM_Curve(j, i - 1)
                        Else
                            iCCM_Curve(j, i) = CCMCurve(j, i)
                        End If
                    Else
                        iCCM_Curve(j, i) = CCMCurve(j, i)
                    End If
                Else
                    iSignature(j, i, 1) = CCMCurve(j, i)
                End If
                ' The envelope, benchmark and position curves are copied the same way for both
                ' layouts.
                iHighEnv_Curve(j, i) = HighEnvelope(j, i)
                iLowEnv_Curve(j, i) = LowEnvelope(j, i)
                iBenchEnv_Curve(j, i) = BmarkEnvelope(j, i)

                iPos_Curve(j, i) = PosCurve(j, i)

            Next i

            ' Map setpoints are in 1024ths of capacity. Each one is converted to tons, rounded to
            ' Hardware_DP_Int decimals, converted back, and offset by 1024. For example, with
            ' capacity 200, a map value of 512 and 1 decimal: 512×200/1024 = 100.0, LoSetpt =
            ' 100.0, and raw = 100×1024/200 + 1024 = 1536. Rebuilding from the rounded tons keeps
            ' the raw line at the value that is displayed.
            Capacity(j) = map_Capacity(j)

            iSetpoints_Raw(j, 0) = (Math.Round((map_LoSetpt(j) * map_Capacity(j) / 1024#), Hardware_DP_Int) * (1024 / map_Capacity(j)) + 1024)
            LoSetpt(j) = (Math.Round((map_LoSetpt(j) * map_Capacity(j) / 1024#), Hardware_DP_Int))

            iSetpoints_Raw(j, 1) = (Math.Round((map_HiSetpt(j) * map_Capacity(j) / 1024#), Hardware_DP_Int) * (1024 / map_Capacity(j)) + 1024)
            HiSetpt(j) = (Math.Round((map_HiSetpt(j) * map_Capacity(j) / 1024#), Hardware_DP_Int))

            ' The benchmark (index 2) and reverse (index 3) setpoints get only raw values, with no
            ' displayed ton value.
            iSetpoints_Raw(j, 2) = (Math.Round((map_BMarkTons(j) * map_Capacity(j) / 1024#), Hardware_DP_Int) * (1024 / map_Capacity(j)) + 1024)
            iSetpoints_Raw(j, 3) = (Math.Round((map_RevSetpt(j) * map_Capacity(j) / 1024#), Hardware_DP_Int) * (1024 / map_Capacity(j)) + 1024)
        Next j

        ' This is the final choice of curves to draw, covering every index from 0 to 8: indices 0
        ' and 1 on, 2–4 following bAutoSet(10), 5–7 off, and 8 on only in capture mode 5.
        bDrawSignature(0) = True
        bDrawSignature(1) = True

        If bAutoSet(10) = True Then
            bDrawSignature(2) = True
            bDrawSignature(3) = True
            bDrawSignature(4) = True
        Else
            bDrawSignature(2) = False
            bDrawSignature(3) = False
            bDrawSignature(4) = False
        End If

        bDrawSignature(5) = False
        bDrawSignature(6) = False
        bDrawSignature(7) = False

        If iCaptureMode = 5 Then
            bDrawSignature(8) = True
        Else
            bDrawSignature(8) = False
        End If

        ' The source flag is set before SignatureDetails runs.
        Sig_From_Monitor = True
        Call SignatureDetails()
        lblFileName.Text = "Downloaded From Press At " & DateTime.Now

        ' Hard-hit files are written only in monitor modes 13 or 14. With a valid network
        ' connection, the file goes under the first network connection, the press name and
        ' Hardhit, named from HardHit_Timestamp with colons turned into dashes. A press name of
        ' Nothing becomes "Default" before the folder is created.
        If Monitor_Mode(13) = True Or Monitor_Mode(14) = True Then
            If Software_Network = True And bNetwork_Connection_Valid = True Then
                sTime_Stamp = Replace(HardHit_Timestamp, ":", "-")

                If My.Computer.FileSystem.DirectoryExists(Software_Network_Connections(0) & "\" & Software_Press_Name & "\Hardhit\") Then

                Else
                    If Software_Press_Name = Nothing Then
                        Software_Press_Name = "Default"
                    End If
                    My.Computer.FileSystem.CreateDirectory(Software_Network_Connections(0) & "\" & Software_Press_Name & "\Hardhit\")
                End If

                Call Save_HardHit_Signature_File(Software_Network_Connections(0) & "\" & Software_Press_Name & "\Hardhit\" & sTime_Stamp & ".sig")
            Else
                ' A local save needs both Software_Save_Hardhit and a pending alarm save. If
                ' Software_Sig_Dir is missing, bAutoSigDirUnavailable_HH records the fallback
                ' under Data_Dir. When the folder is back on a later call, bOldFilesExist triggers
                ' moving the fallback .sig files into it.
                If Software_Save_Hardhit = True Then
                    If Alarm_Signature_To_Be_Saved = True Then
                        sTime_Stamp = Replace(DateTime.Now, ":", "-")
                        sTime_Stamp = Replace(sTime_Stamp, "/", "-")

                        If My.Computer.FileSystem.DirectoryExists(Software_Sig_Dir) = False Then
                            bAutoSigDirUnavailable_HH = True
                        Else
                            If bAutoSigDirUnavailable_HH = True Then
                                bOldFilesExist = True
                            End If
                            bAutoSigDirUnavailable_HH = False
                        End If

                        If bAutoSigDirUnavailable_HH = True Then
                            filepath_File_HH = Data_Dir & "\DataLog\Signature\HardHit"
                        Else
                            filepath_File_HH = Software_Sig_Dir & "\HardHit"
                        End If

                        If My.Computer.FileSystem.DirectoryExists(filepath_File_HH) Then

                        Else
                            My.Computer.FileSystem.CreateDirectory(filepath_File_HH)
                        End If

                        If bOldFilesExist Then
                            Dim filepath_old_auto As String = Data_Dir & "\DataLog\Signature\HardHit"
                            If My.Computer.FileSystem.DirectoryExists(filepath_old_auto) = True Then
                                Move_Files(filepath_old_auto, filepath_File_HH, "sig")
                            End If
                        End If

                        ' The file name comes from dtNow with underscores only, so it has no ':'
                        ' or '/' characters.
                        Dim filepath_file_final As String = filepath_File_HH & "\" & dtNow.ToString("yyyy_MM_dd_HH_mm_ss") & ".sig"
                        Save_HardHit_Signature_File(filepath_file_final)

                    End If
                End If
            End If
        End If

        ' This tracks the same availability for the AutoSave folder with its own flag.
        ' bOldFilesExist can also have been set by the hard-hit branch above. Either way, on
        ' recovery the fallback AutoSave directories are moved and, if hard hits are saved, every
        ' fallback HardHit file as well.
        If My.Computer.FileSystem.DirectoryExists(Software_Sig_Dir) = False Then
            bAutoSigDirUnavailable = True
        Else
            If bAutoSigDirUnavailable = True Then
                bOldFilesExist = True
            End If
            bAutoSigDirUnavailable = False
        End If

        If bOldFilesExist = True Then
            Dim filepath_auto As String = Data_Dir & "\DataLog\Signature\AutoSave"
            Dim filepath_old_auto As String = Software_Sig_Dir & "\AutoSave"
            If My.Computer.FileSystem.DirectoryExists(filepath_auto) = True Then
                Call Move_Directories(filepath_auto, filepath_old_auto)
            End If

            If Software_Save_Hardhit = True Then
                filepath_auto = Data_Dir & "\DataLog\Signature\HardHit"
                filepath_old_auto = Software_Sig_Dir & "\HardHit"
                If My.Computer.FileSystem.DirectoryExists(filepath_auto) = True Then
                    Call Move_Files(filepath_auto, filepath_old_auto, "*")
                End If
            End If
        End If

        ' Clearing this flag makes each alarm save request apply to only one recall.
        Alarm_Signature_To_Be_Saved = False

        ' With monitor data in place, overlay, save and print become available, and bVer2Sig is
        ' set.
        btnOpenSigOverlay.Enabled = True
        btnSaveSig.Enabled = True
        btnPrint.Enabled = True
        bVer2Sig = True

    End Sub

End Class
