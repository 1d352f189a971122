' Shows a press signature as curves in pbxSignature and loads that signature from one of three
' sources: a signature file, the live monitor arrays, or a second overlay file. Each file path
' sets shared format flags (the sws/swsx flag pair, bEnvelope) and, for files chosen in the
' dialog, fills returnSignature before it calls RecallSignature. RecallSignature picks a decoder
' from those flags. Every load path then calls SignatureDetails and, for files, invalidates
' pbxSignature to redraw. Nearly all state is shared class- or module-level data, so the flags
' must be set before the decode step runs.
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing
Partial Public Class Signature
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs once when the form loads, so the captions, pens and highlight states set here stay as
    ''' they are until the form is built again.
    ''' </summary>
    Private Sub Signature_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler Me.MouseDown, AddressOf MouseDownHandling
        MouseDownSetting(Me)
        ' The captions below come from the Sig_ text values, so Load_Language runs before any
        ' caption is assigned.
        Call Load_Language()

        Me.GroupBox2.Text = Sig_lbl_Slide
        Me.GroupBox3.Text = Sig_lbl_Views
        Me.cmdAll.Text = Sig_btn_All
        Me.cmdTotal.Text = Sig_btn_Total

        Me.GroupBox1.Text = Sig_lbl_Signature
        Me.btnRecallSig.Text = Sig_btn_Monitor
        Me.btnRecallAlarmSig.Text = Sig_btn_Alarm
        Me.btnOpenSigFile.Text = Sig_btn_File
        Me.btnSaveSig.Text = Sig_btn_Save
        Me.btnPrint.Text = Sig_btn_Print

        Me.GroupBox5.Text = Sig_lbl_Envelope

        Me.GroupBox6.Text = Sig_lbl_Overlay
        Me.btnOpenSigOverlay.Text = Sig_btn_Open
        Me.btnHideSigOverlay.Text = Sig_btn_Hide

        Me.btnDetail_Signal.Text = Sig_btn_Signal
        Me.btnDetail_CCM.Text = Sig_btn_CCM

        Me.btnDetail_HiEnv.Text = Sig_btn_HighEnv
        Me.btnDetail_LowEnv.Text = Sig_btn_LowEnv

        Me.lblDeg.Text = Sig_lbl_Deg
        Me.lblSignal.Text = Sig_btn_Signal
        Me.lblOverlay.Text = Sig_lbl_Overlay
        Me.lblLoad.Text = Sig_lbl_Load
        Me.lblHiEnv.Text = Sig_lbl_HighEnv
        Me.lblLowEnv.Text = Sig_lbl_LowEnv


        Try
            Updated_DP = Hardware_DP_Int  'Resets the Decimal place since this form only loads once so DP can't be updated to a different value. 
            ' Ten pens, each 2 pixels wide, one per curve index. The colours mirror around index
            ' 5: 1 and 9 are purple, 2 and 8 cyan, 3 and 7 orange, 4 and 6 light coral, 0 is white
            ' and 5 is yellow.
            ThickerSig_All(0) = New Pen(Color.White, 2.0F)
            ThickerSig_All(1) = New Pen(Color.Purple, 2.0F)
            ThickerSig_All(2) = New Pen(Color.Cyan, 2.0F)
            ThickerSig_All(3) = New Pen(Color.Orange, 2.0F)
            ThickerSig_All(4) = New Pen(Color.LightCoral, 2.0F)
            ThickerSig_All(5) = New Pen(Color.Yellow, 2.0F)
            ThickerSig_All(6) = New Pen(Color.LightCoral, 2.0F)
            ThickerSig_All(7) = New Pen(Color.Orange, 2.0F)
            ThickerSig_All(8) = New Pen(Color.Cyan, 2.0F)
            ThickerSig_All(9) = New Pen(Color.Purple, 2.0F)


            ' A Tag of 1 marks the button as already selected, and orange is the selected colour
            ' used across this form.
            If (cmdOuter.Tag = 1) Then cmdOuter.BackColor = Color.Orange
            If (cmdInner.Tag = 1) Then cmdInner.BackColor = Color.Orange


            ' Exactly one detail button ends up orange: 1 selects CCM, 2 high envelope, 3 low
            ' envelope, and any other value, 0 included, falls back to Signal.
            Select Case iDetail_Button
                Case 1
                    btnDetail_Signal.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
                    btnDetail_LowEnv.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
                    btnDetail_HiEnv.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
                    btnDetail_CCM.BackColor = Color.Orange
                Case 2
                    btnDetail_Signal.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
                    btnDetail_LowEnv.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
                    btnDetail_HiEnv.BackColor = Color.Orange
                    btnDetail_CCM.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
                Case 3
                    btnDetail_Signal.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
                    btnDetail_LowEnv.BackColor = Color.Orange
                    btnDetail_HiEnv.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
                    btnDetail_CCM.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
                Case Else
                    btnDetail_Signal.BackColor = Color.Orange
                    btnDetail_LowEnv.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
                    btnDetail_HiEnv.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
                    btnDetail_CCM.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
            End Select

            ' The degree setting is reset to 180 on every load, whatever value it held before.
            iDetail_Degree = 180
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Opens a signature by path without a dialog. Unlike OpenFile_FileOk it rejects no extension:
    ''' any name that is not sws or swsx is decoded as the sig format.
    ''' </summary>
    Public Sub OpenProject(ByVal fileName_load As String)
        Try
            FileName = fileName_load
            FileInfo = My.Computer.FileSystem.GetFileInfo(FileName)
            Dim len As Long = FileLen(FileName)

            If FileName = "" Then
                MsgBox("You must select a file", Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "File Error")
            End If

            ' A file longer than 5000 bytes is taken to carry envelope data. For example, a
            ' 4500-byte file leaves bEnvelope False.
            If len > 5000 Then
                bEnvelope = True
            Else
                bEnvelope = False
            End If

            ' The match is case-sensitive and checks only all-lowercase or all-uppercase endings,
            ' so a mixed-case name such as ".Sws" falls to the sig branch.
            If FileName.EndsWith("sws") Or FileName.EndsWith("SWS") Then
                Talsaro_Signature = True
                Talsaro_Old_Format = True
            ElseIf FileName.EndsWith("swsx") Or FileName.EndsWith("SWSX") Then
                Talsaro_Signature = True
                Talsaro_Old_Format = False
            Else
                Talsaro_Signature = False
            End If

            ' The flags above must already be set here, because RecallSignature chooses its
            ' decoder from them. SignatureDetails and the repaint then work on the decoded data.
            Call RecallSignature()
            Call SignatureDetails()
            pbxSignature.Invalidate()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Handles a file picked in the open dialog. Screen updates are paused first so live monitor
    ''' data does not replace the file data on screen.
    ''' </summary>
    Private Sub OpenFile_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFile.FileOk
        Try
            Screen_Update_Pause = True
            btnPause.BackColor = Color.Orange
            FileName = OpenFile.FileName
            FileInfo = My.Computer.FileSystem.GetFileInfo(FileName)
            Dim len As Long = FileLen(FileName)

            If FileName = "" Then
                MsgBox("You must select a file", Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "File Error")
            End If

            ' Only sws, swsx and sig endings in all-lower or all-upper case are loaded. Any other
            ' name gets the error message and changes no data.
            If (OpenFile.FileName.EndsWith("swsx") Or OpenFile.FileName.EndsWith("SWSX") Or OpenFile.FileName.EndsWith("sws") Or OpenFile.FileName.EndsWith("SWS") Or OpenFile.FileName.EndsWith("sig") Or OpenFile.FileName.EndsWith("SIG")) Then

                If len > 5000 Then
                    bEnvelope = True
                Else
                    bEnvelope = False
                End If

                If OpenFile.FileName.EndsWith("sws") Or OpenFile.FileName.EndsWith("SWS") Then
                    Talsaro_Signature = True
                    Talsaro_Old_Format = True
                ElseIf OpenFile.FileName.EndsWith("swsx") Or OpenFile.FileName.EndsWith("SWSX") Then
                    Talsaro_Signature = True
                    Talsaro_Old_Format = False
                Else
                    Talsaro_Signature = False
                End If

                ' Marks the data as coming from a file, not from the press.
                Sig_From_Monitor = False

                ' The whole file is read into returnSignature before decoding, because
                ' RecallSignature and the format routines read from that shared array by byte
                ' offset.
                returnSignature = My.Computer.FileSystem.ReadAllBytes(FileName)

                Call RecallSignature()
                Call SignatureDetails()

                pbxSignature.Invalidate()

            Else
                MsgBox("Incorrect file type. Only 'swsx', 'sws' or 'sig' files are supported", Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "File Error")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Loads a second signature to draw over the current one. sOverlay_Ext and the overlay flag
    ''' pair tell RecallOverlaySignature which layout to decode.
    ''' </summary>
    Private Sub OpenOverlaySig_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenOverlaySig.FileOk
        OverlayFileName = OpenOverlaySig.FileName
        Try
            If OverlayFileName = "" Then
                MsgBox("You must select a file", Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "File Error")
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
                ' Every name that is not sws or swsx, whatever its ending, is treated here as a
                ' sig overlay.
                sOverlay_Ext = "sig"
                Talsaro_Signature_Overlay = False
            End If

            Call RecallOverlaySignature()
            ' bOverlay is set only after RecallOverlaySignature returns without an exception, so a
            ' failed decode jumps to the Catch and does not turn the overlay on.
            bOverlay = True
            Call SignatureDetails()
            pbxSignature.Invalidate()

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Saves to the path the user confirmed. The default extension follows the format of the loaded
    ''' signature: sws for the sws/swsx family, otherwise sig.
    ''' </summary>
    Private Sub SaveFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFileDialog1.FileOk
        If Talsaro_Signature Then
            SaveFileDialog1.DefaultExt = "sws"
        Else
            SaveFileDialog1.DefaultExt = "sig"
        End If
        SaveFileName = SaveFileDialog1.FileName
        Call Save_Signature_File(SaveFileName)
    End Sub

    ''' <summary>
    ''' Turns one byte of returnSignature into a two-character hex string. A byte of 10 gives "A",
    ''' padded to "0A", while 255 gives "FF" unchanged. The result is also left in the shared
    ''' Hex_Value(0), and the next call overwrites it.
    ''' </summary>
    Function Add_Zero_Hex(ByVal Val As Integer)
        Hex_Value(0) = Hex(returnSignature(Val))
        If Hex_Value(0).Length = 1 Then
            Hex_Value(0) = "0" & Hex_Value(0)
        End If
        Return Hex_Value(0)
    End Function

    ''' <summary>
    ''' Same padding as Add_Zero_Hex, but it reads the overlay bytes in returnOverlay.
    ''' </summary>
    Function Add_Zero_Overlay_Hex(ByVal Val As Integer)
        Hex_Value(0) = Hex(returnOverlay(Val))
        If Hex_Value(0).Length = 1 Then
            Hex_Value(0) = "0" & Hex_Value(0)
        End If
        Return Hex_Value(0)
    End Function

    Public Sub Recall_Sig_From_Monitor()

        ' With On Error Resume Next, a failing statement is skipped and the rest still runs. That
        ' includes the hard-hit save; an error in that save is reported before the buttons are
        ' re-enabled.
        On Error Resume Next


        bDrawSignature(0) = True 'Signal
        bDrawSignature(1) = True 'Deg
        bDrawSignature(2) = True
        bDrawSignature(3) = True
        bDrawSignature(4) = True
        bDrawSignature(5) = True
        bDrawSignature(6) = True
        bDrawSignature(7) = True
        bDrawSignature(8) = True

        ' The channel loop runs from 0 through iChannels_To_Draw inclusive.
        iChannels_To_Draw = iNum_Channels
        Updated_DP = Hardware_DP_Int

        ' Points 35 through 284 are copied, 250 per channel. The same range bounds the CCMC
        ' position lookup below.
        For v = 0 To iChannels_To_Draw
            For jj = 35 To 284

                iSignature_Curve(v, jj) = Sigs(v, jj)


                ' This is the CCMC case: the upper byte of Map(2, 7) is &H50. The CCM curve is
                ' then looked up through the position curve. A position outside 35 to 284 repeats
                ' the previous point. At jj = 35 there is no previous point, so the direct value is
                ' used.
                If (Map(2, 7) And &HFF00) = &H5000 Then '---------CCMC
                    ' For example, if PosCurve(v, 40) is 100, then iCCM_Curve(v, 40) takes
                    ' CCMCurve(v, 100). The test reads Map(2, 7) for every channel, not Map(v, 7).
                    If (PosCurve(v, jj) >= 35 And PosCurve(v, jj) <= 284) Then
                        iCCM_Curve(v, jj) = CCMCurve(v, PosCurve(v, jj))
                    ElseIf jj > 35 Then
                        iCCM_Curve(v, jj) = iCCM_Curve(v, jj - 1)
                    Else
                        iCCM_Curve(v, jj) = CCMCurve(v, jj)

                    End If
                Else
                    iCCM_Curve(v, jj) = CCMCurve(v, jj)

                End If

                ' The envelope, benchmark and position curves are copied point for point, with no
                ' remapping.
                iHighEnv_Curve(v, jj) = HighEnvelope(v, jj)
                iLowEnv_Curve(v, jj) = LowEnvelope(v, jj)
                iBenchEnv_Curve(v, jj) = BmarkEnvelope(v, jj)
                iPos_Curve(v, jj) = PosCurve(v, jj)

            Next
            

            ' Each setpoint is scaled to display units, rounded to the hardware decimal places,
            ' scaled back and offset by 1024. With Map = 100, capacity 1000 and 0 places:
            ' 100*1000/1024 = 97.66, which rounds to 98, then 98*1.024 = 100.35, plus 1024 =
            ' 1124.35, which rounds to 1124.
            iSetpoints_Raw(v, 0) = Math.Round(Math.Round(Map(v, 23) * Map(v, 21) / 1024, Hardware_DP_Int) * (1024 / Map(v, 21)) + 1024)

            iSetpoints_Raw(v, 1) = Math.Round(Math.Round(Map(v, 22) * Map(v, 21) / 1024, Hardware_DP_Int) * (1024 / Map(v, 21)) + 1024)

            iSetpoints_Raw(v, 2) = Math.Round(Math.Round(Map(v, 24) * Map(v, 21) / 1024, Hardware_DP_Int) * (1024 / Map(v, 21)) + 1024)

            iSetpoints_Raw(v, 3) = Math.Round(Math.Round(Map(v, 17) * Map(v, 21) / 1024, Hardware_DP_Int) * (1024 / Map(v, 21)) + 1024)

            ' The capacity is kept per channel next to the setpoints that were scaled by it.
            Capacity(v) = Map(v, 21)


        Next

        ' Final draw flags: signal and degree are always on, indices 2 to 4 follow bAutoSet(10), 5
        ' to 7 are off, and 8 is on only in capture mode 5.
        bDrawSignature(0) = True 'Signal
        bDrawSignature(1) = True 'Deg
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

        ' Marks the data on screen as live press data before SignatureDetails runs.
        Sig_From_Monitor = True

        Call SignatureDetails()

        lblFileName.Text = "Downloaded From Press At " & Date.Now
        Dim Path_Info As String
        ' Clears any error skipped during the copying above, so the message below reports only
        ' failures from the hard-hit save.
        Err.Clear()
        'Automatically collect the HardHit Signature from the press if the network is established plus HardHit Signal or HighEnv has occured.
        If (Monitor_Mode(13) = True) Or (Monitor_Mode(14) = True) Then

            ' A valid network connection takes priority: the file goes to the press's Hardhit
            ' folder on the first network path. The local data folder is used only when there is
            ' no network and local hard-hit saving is on.
            If Software_Network = True And bNetwork_Connection_Valid = True Then
                ' Colons cannot appear in Windows file names, so the capture timestamp has them
                ' replaced with dashes to form the file name.
                Path_Info = Replace(HardHit_Timestamp, ":", "-") 'Convert to Capturing time.
                If My.Computer.FileSystem.DirectoryExists(Software_Network_Connections(0) & "\" & Software_Press_Name & "\Hardhit\") Then
                    Save_HardHit_Signature_File(Software_Network_Connections(0) & "\" & Software_Press_Name & "\Hardhit\" & Path_Info & ".swsx")
                Else
                    If Software_Press_Name = Nothing Then
                        Software_Press_Name = "Default"
                    End If
                    My.Computer.FileSystem.CreateDirectory(Software_Network_Connections(0) & "\" & Software_Press_Name & "\Hardhit\")
                    Save_HardHit_Signature_File(Software_Network_Connections(0) & "\" & Software_Press_Name & "\Hardhit\" & Path_Info & ".swsx")
                End If
            ElseIf Software_Save_Hardhit = True Then
                ' The local name comes from the current time as text, so both the time colons and
                ' the date slashes become dashes.
                Path_Info = Replace(Date.Now, ":", "-")
                Path_Info = Replace(Path_Info, "/", "-")
                If My.Computer.FileSystem.DirectoryExists(Data_Dir & "\Hardhit\") Then
                    Save_HardHit_Signature_File(Data_Dir & "\HardHit\" & Path_Info & ".swsx")
                Else
                    My.Computer.FileSystem.CreateDirectory(Data_Dir & "\Hardhit\")
                    Save_HardHit_Signature_File(Data_Dir & "\HardHit\" & Path_Info & ".swsx")
                End If
            End If

        End If

        If Err.Number <> 0 Then
            MsgBox(Err.Description, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "Signature Error")
        End If

        ' The alarm signature is marked as handled, even when no hard-hit file was written.
        Alarm_Signature_To_Be_Saved = False

        btnOpenSigOverlay.Enabled = True
        btnSaveSig.Enabled = True
        btnPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' Decodes returnSignature into the shared curve data. The sig layout is handled by
    ''' Old_File_Format after this method sets up offsets; sws also uses Old_File_Format and swsx
    ''' uses New_File_Format.
    ''' </summary>
    Public Sub RecallSignature()
        Try

            'Set Talsaro_Signature = False (this handles the previous signature format.)
            If Talsaro_Signature = False Then

                ' In the sig layout the byte at offset 4001 gives the decimal places.
                Decimal_Place = returnSignature(4001)

                ' Bytes are taken in pairs with the higher offset first, into slots 0 and 2, 1 and
                ' 3, 5 and 7, and 6 and 8. Hex here adds no leading zero, so a byte of 5 gives
                ' "5".
                FileCapacity_Hex(0) = Hex(returnSignature(4021))
                FileCapacity_Hex(2) = Hex(returnSignature(4020))

                FileCapacity_Hex(1) = Hex(returnSignature(4023))
                FileCapacity_Hex(3) = Hex(returnSignature(4022))

                FileCapacity_Hex(5) = Hex(returnSignature(4031))
                FileCapacity_Hex(7) = Hex(returnSignature(4030))

                FileCapacity_Hex(6) = Hex(returnSignature(4033))
                FileCapacity_Hex(8) = Hex(returnSignature(4032))

                ' Table a is filled with three runs of consecutive byte offsets, 2 to 8, 4100 to
                ' 4104 and 8196 to 8200, before Old_File_Format is called for the sig layout.
                a(0) = 2
                a(1) = 3
                a(2) = 4
                a(3) = 5
                a(4) = 6
                a(5) = 7
                a(6) = 8

                a(12) = 4100
                a(13) = 4101
                a(14) = 4102
                a(15) = 4103
                a(16) = 4104

                a(22) = 8196
                a(23) = 8197
                a(24) = 8198
                a(25) = 8199
                a(26) = 8200

                Call Old_File_Format()

            ElseIf Talsaro_Old_Format = True Then
                Call Old_File_Format()
            Else
                Call New_File_Format()
            End If


            ' The print, overlay and save buttons are enabled only after a decode has returned
            ' without an exception.
            btnPrint.Enabled = True
            btnOpenSigOverlay.Enabled = True
            btnSaveSig.Enabled = True
            lblFileName.Text = "Filename: " + FileName
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    
End Class
