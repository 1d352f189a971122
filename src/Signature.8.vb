' Runs the signature screen, which plots each channel's curve from the shared signature arrays and
' lets the user pick which corners and channels to see, print the plot, toggle envelopes and
' overlay, pause updates, and save or recall signatures. The view mode is kept in
' pbxSignature.Tag, and the outer/inner channel choice is kept in cmdOuter.Tag and cmdInner.Tag.
' Handlers change that state, then call Invalidate, so the screen is redrawn by pbxSignature_Paint
' through Draw_Signature. Printing draws through the same Draw_Signature, using the page margins
' instead of the picture box. Signature_Update is the refresh entry point: it sets the format
' flags, fetches a new signature from the monitor unless paused, and redraws.
Partial Public Class Signature
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Signature Buttons"
    ''' <summary>
    ''' Flips cmdOuter.Tag between 1 (outer channels shown, orange) and 0 whatever the sender, so
    ''' Button1 acts as a second cmdOuter. An unset Tag compares as 0 in VB's late-bound comparison,
    ''' so the first click turns the outer channels on.
    ''' </summary>
    Private Sub cmdOuter_Click(sender As Object, e As EventArgs) Handles cmdOuter.Click, Button1.Click
        If cmdOuter.Tag = 1 Then
            cmdOuter.Tag = 0
            cmdOuter.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        Else
            cmdOuter.Tag = 1
            cmdOuter.BackColor = Color.Orange
        End If
        SignatureDetails()
        pbxSignature.Invalidate()
    End Sub

    ''' <summary>
    ''' Same toggle for cmdInner.Tag. Draw_Signature still shows no inner channels while
    ''' iChannels_To_Draw is 4 or less.
    ''' </summary>
    Private Sub cmdInner_Click(sender As Object, e As EventArgs) Handles cmdInner.Click, Button2.Click

        If cmdInner.Tag = 1 Then
            cmdInner.Tag = 0
            cmdInner.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        Else
            cmdInner.Tag = 1
            cmdInner.BackColor = Color.Orange
        End If
        SignatureDetails()
        pbxSignature.Invalidate()
    End Sub

    Private Sub trkBarCursor_Scroll(sender As Object, e As EventArgs) Handles trkBarCursor.Scroll
        ' The track bar holds an offset from iDegree_Min. For example, iDegree_Min 100 with the
        ' bar at 30 gives iDetail_Degree 130, and Draw_Sig_Panel draws the cursor at point 30.
        iDetail_Degree = trkBarCursor.Value + iDegree_Min
        SignatureDetails()
        pbxSignature.Invalidate()
    End Sub

    Private Sub pbxSignature_Click(sender As Object, e As EventArgs) Handles pbxSignature.Click

        ' A click in the four-quadrant view (Tag 0) zooms into the quadrant under the cursor (3
        ' top-left, 4 top-right, 5 bottom-left, 6 bottom-right), and a click in any other view
        ' returns to Tag 0. The cursor's screen position minus Main, Me and pbxSignature offsets
        ' (X also less 9) is compared with half the box size. For example, width 600 and an X
        ' offset of 320 give 311 > 300, so the click counts as the right half.
        Select Case pbxSignature.Tag
            Case 0
                If ((((Cursor.Position.X - (Main.Left + Me.Left + pbxSignature.Left)) - 9) <= (CInt(pbxSignature.Width / 2))) And (((Cursor.Position.Y - (Main.Top + Me.Top + pbxSignature.Top)) <= CInt(pbxSignature.Height / 2)))) Then
                    pbxSignature.Tag = 3
                ElseIf ((((Cursor.Position.X - (Main.Left + Me.Left + pbxSignature.Left)) - 9) > (CInt(pbxSignature.Width / 2))) And (((Cursor.Position.Y - (Main.Top + Me.Top + pbxSignature.Top)) <= CInt(pbxSignature.Height / 2)))) Then
                    pbxSignature.Tag = 4
                ElseIf ((((Cursor.Position.X - (Main.Left + Me.Left + pbxSignature.Left)) - 9) <= (CInt(pbxSignature.Width / 2))) And (((Cursor.Position.Y - (Main.Top + Me.Top + pbxSignature.Top)) > CInt(pbxSignature.Height / 2)))) Then
                    pbxSignature.Tag = 5
                ElseIf ((((Cursor.Position.X - (Main.Left + Me.Left + pbxSignature.Left)) - 9) > (CInt(pbxSignature.Width / 2))) And (((Cursor.Position.Y - (Main.Top + Me.Top + pbxSignature.Top)) > CInt(pbxSignature.Height / 2)))) Then
                    pbxSignature.Tag = 6
                End If
            Case Else
                pbxSignature.Tag = 0
        End Select

        ' The lower quadrants are corners 3 and 4. With 2 channels and only outer on, iOuterMax is
        ' 2, and with 7 channels and only inner on, channels 8 and 9 do not exist. Either way that
        ' quadrant has nothing to plot, so the view stays at Tag 0 and the rest of the handler is
        ' skipped.
        If ((pbxSignature.Tag = 5) Or (pbxSignature.Tag = 6)) Then
            If (iChannels_To_Draw = 2) And (cmdOuter.Tag = 1) And (cmdInner.Tag = 0) Then
                pbxSignature.Tag = 0
                Exit Sub
            ElseIf (iChannels_To_Draw = 7) And (cmdOuter.Tag = 0) And (cmdInner.Tag = 1) Then
                pbxSignature.Tag = 0
                Exit Sub
            End If
        End If

        ' With no channels there are no corners, so the total view is forced, matching the same
        ' rule in Draw_Signature.
        If (iChannels_To_Draw = 0) Then
            pbxSignature.Tag = 2
        End If

        SignatureDetails()

        ' A view change hides the legend panels and clears the highlight on cmdAll and cmdTotal.
        pnlSigLegendTitleBar.Visible = False
        pnlSigLegend.Visible = False
        pnlSigLegendInner.Visible = False

        pbxSignature.Invalidate()

        cmdAll.BackColor = SystemColors.ButtonFace
        cmdTotal.BackColor = SystemColors.ButtonFace
    End Sub

    ''' <summary>
    ''' Performs the same view switch as a click on pbxSignature, so code can step the display out
    ''' of, or into, a corner view using the current cursor position.
    ''' </summary>
    Private Sub pbxSigReturnToCornerDisplay()

        Select Case pbxSignature.Tag
            Case 0
                If ((((Cursor.Position.X - (Main.Left + Me.Left + pbxSignature.Left)) - 9) <= (CInt(pbxSignature.Width / 2))) And (((Cursor.Position.Y - (Main.Top + Me.Top + pbxSignature.Top)) <= CInt(pbxSignature.Height / 2)))) Then
                    pbxSignature.Tag = 3
                ElseIf ((((Cursor.Position.X - (Main.Left + Me.Left + pbxSignature.Left)) - 9) > (CInt(pbxSignature.Width / 2))) And (((Cursor.Position.Y - (Main.Top + Me.Top + pbxSignature.Top)) <= CInt(pbxSignature.Height / 2)))) Then
                    pbxSignature.Tag = 4
                ElseIf ((((Cursor.Position.X - (Main.Left + Me.Left + pbxSignature.Left)) - 9) <= (CInt(pbxSignature.Width / 2))) And (((Cursor.Position.Y - (Main.Top + Me.Top + pbxSignature.Top)) > CInt(pbxSignature.Height / 2)))) Then
                    pbxSignature.Tag = 5
                ElseIf ((((Cursor.Position.X - (Main.Left + Me.Left + pbxSignature.Left)) - 9) > (CInt(pbxSignature.Width / 2))) And (((Cursor.Position.Y - (Main.Top + Me.Top + pbxSignature.Top)) > CInt(pbxSignature.Height / 2)))) Then
                    pbxSignature.Tag = 6
                End If
            Case Else
                pbxSignature.Tag = 0
        End Select



        If ((pbxSignature.Tag = 5) Or (pbxSignature.Tag = 6)) Then
            If (iChannels_To_Draw = 2) And (cmdOuter.Tag = 1) And (cmdInner.Tag = 0) Then
                pbxSignature.Tag = 0
                Exit Sub
            ElseIf (iChannels_To_Draw = 7) And (cmdOuter.Tag = 0) And (cmdInner.Tag = 1) Then
                pbxSignature.Tag = 0
                Exit Sub
            End If
        End If


        If (iChannels_To_Draw = 0) Then
            pbxSignature.Tag = 2
        End If

        SignatureDetails()

        pnlSigLegendTitleBar.Visible = False
        pnlSigLegend.Visible = False
        pnlSigLegendInner.Visible = False

        pbxSignature.Invalidate()

        cmdAll.BackColor = SystemColors.ButtonFace
        cmdTotal.BackColor = SystemColors.ButtonFace
    End Sub



#End Region

#Region "Print"
    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim PrintAnswer As DialogResult
        ' Settings are applied only when the dialog returns OK. Print then raises PrintPage once,
        ' which draws the plot in landscape through Draw_Signature.
        PrintAnswer = PrintDialog1.ShowDialog()
        If PrintAnswer = Windows.Forms.DialogResult.OK Then
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Color_Print is True only when the printer supports colour and the dialog's default
            ' page settings ask for it. In every other case it is False.
            If PrintDocument1.PrinterSettings.SupportsColor = True Then
                If (PrintDialog1.PrinterSettings.DefaultPageSettings.Color = True) Then
                    PrintDocument1.DefaultPageSettings.Color = True
                    Color_Print = True
                Else
                    PrintDocument1.DefaultPageSettings.Color = False
                    Color_Print = False
                End If
            Else
                Color_Print = False
            End If
            PrintDocument1.Print()
        End If
    End Sub

#Region "Variables"
#End Region

#End Region

#Region "File Save/Open"
    Private Sub btnOpenSigFile_Click(sender As Object, e As EventArgs) Handles btnOpenSigFile.Click
        ' Both dialogs accept the same three signature extensions. The dialog result is not read
        ' here.
        OpenFile.Filter = "Signature Files (*.sig, *.swsx, *.sws)|*.sig; *.swsx; *.sws"
        OpenFile.ShowDialog()
    End Sub

    Private Sub btnOpenSigOverlay_Click(sender As Object, e As EventArgs) Handles btnOpenSigOverlay.Click
        OpenOverlaySig.Filter = "Signature Files (*.sig, *.swsx, *.sws)|*.sig; *.swsx; *.sws"
        OpenOverlaySig.ShowDialog()
    End Sub

#End Region

#Region "Variables"
#End Region

#Region "Overlay"
    Private Sub btnHideSigOverlay_Click(sender As Object, e As EventArgs) Handles btnHideSigOverlay.Click
        ' Draw_Sig_Panel adds the overlay curve only while bOverlay is True. The button text names
        ' the next action, so it reads Show while the overlay is hidden.
        Select Case bOverlay
            Case True
                bOverlay = False
                pbxSignature.Invalidate()
                btnHideSigOverlay.Text = Sig_btn_Show
            Case Else
                bOverlay = True
                pbxSignature.Invalidate()
                btnHideSigOverlay.Text = Sig_btn_Hide
        End Select
    End Sub
#End Region

#Region "Save/Recall"
    Private Sub btnSaveSig_Click(sender As Object, e As EventArgs) Handles btnSaveSig.Click
        Dim SaveNewDate As String() = New String(1) {}
        ' The file name shown on screen is made usable as a file name by turning "/" and ":" into
        ' "-". For example, "a/b:c" becomes "a-b-c".
        SaveNewDate(0) = Replace(lblFileName.Text, "/", "-")
        SaveNewDate(1) = Replace(SaveNewDate(0), ":", "-")

        SaveFileDialog1.FileName = SaveNewDate(1)
        SaveFileDialog1.Filter = "TalsaRo Signature (*.sig)|*.sig|CSV Signature (*.csv)|*.csv"
        If Talsaro_Signature = True Then
            SaveFileDialog1.DefaultExt = "sig"
        Else
            SaveFileDialog1.DefaultExt = "sig"
        End If

        ' With the software keypad on, the name is typed on AlphaPad (Tag 25) with the suggested
        ' name pre-selected, instead of in the save dialog.
        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 25
            AlphaPad.txtEntry.Text = SaveNewDate(1)
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        Else
            SaveFileDialog1.ShowDialog()
        End If
    End Sub

    Private Sub btnRecallSig_Click(sender As Object, e As EventArgs) Handles btnRecallSig.Click
        Signature_Select.Show()
        Signature_Select.BringToFront()
    End Sub
#End Region

#Region "Functions"
    ''' <summary>
    ''' Splits the low 16 bits of Value into a low byte (element 0) and a high byte (element 1). For
    ''' example, &amp;H1234 gives &amp;H34 and &amp;H12, and bits above 15 are dropped. The shared
    ''' Hi_Low_Byte_Return is filled and returned, so each call overwrites the values an earlier
    ''' caller holds.
    ''' </summary>
    Function Hi_Lo_Byte(ByVal Value As Integer)
        Hi_Low_Byte_Return(0) = Value And 255
        Hi_Low_Byte_Return(1) = Value And &HFF00
        Hi_Low_Byte_Return(1) >>= 8

        Return Hi_Low_Byte_Return
    End Function


#End Region

#Region "Envelope/Pause/Alarm/Legend"
    Private Sub btnEnvelope_Click(sender As Object, e As EventArgs) Handles btnEnvelope.Click
        ' Tag 1 = envelopes drawn, as Main sets it with the enveloping state; the text names
        ' what the next click does (Main.5.vb btnSignature_Click uses the same rule).
        If btnEnvelope.Tag = 1 Then
            btnEnvelope.Tag = 0
            btnEnvelope.Text = Sig_btn_Show
        Else
            btnEnvelope.Tag = 1
            btnEnvelope.Text = Sig_btn_Hide
        End If
        pbxSignature.Invalidate()
    End Sub

    Private Sub btnPause_Click(sender As Object, e As EventArgs) Handles btnPause.Click
        ' Screen_Update_Pause is the flag opening a file sets; orange shows the paused state.
        If Screen_Update_Pause Then
            Screen_Update_Pause = False
            btnPause.BackColor = SystemColors.ButtonFace
        Else
            Screen_Update_Pause = True
            btnPause.BackColor = Color.Orange
        End If
    End Sub

    Private Sub btnRecallAlarmSig_Click(sender As Object, e As EventArgs) Handles btnRecallAlarmSig.Click
        ' Bit 59 fetches the alarm signature, as tmrAlarm_Tick does. Monitor_Recall makes
        ' Signature_Update show it and pause, as a recall from the monitor does.
        Monitor_Recall = True
        Write_bits(59) = True
    End Sub

    Private Sub btnSigLegendHide_Click(sender As Object, e As EventArgs) Handles btnSigLegendHide.Click
        pnlSigLegendTitleBar.Visible = False
        pnlSigLegend.Visible = False
        pnlSigLegendInner.Visible = False
    End Sub
#End Region

#Region "Drawing"
    Private Sub pbxSignature_Paint(sender As Object, e As PaintEventArgs) Handles pbxSignature.Paint
        Draw_Signature(e.Graphics, pbxSignature.ClientRectangle)
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Draw_Signature(e.Graphics, e.MarginBounds)
    End Sub

    ''' <summary>
    ''' Draws the view chosen by pbxSignature.Tag: 0 the four corners in quadrants (LR, RR, LF,
    ''' RF), 1 all corners in one plot with the legend colours, 2 the total, 3 to 6 one corner.
    ''' cmdOuter/cmdInner pick channels 0-4 and/or the inner channels 5-9.
    ''' </summary>
    Private Sub Draw_Signature(ByVal g As Graphics, ByVal r As Rectangle)
        ' Inner channels are drawn only when selected and when more than four channels exist.
        ' Outer corners are capped at channel 4.
        Dim bOuter As Boolean = (cmdOuter.Tag = 1)
        Dim bInner As Boolean = (cmdInner.Tag = 1) And (iChannels_To_Draw > 4)
        Dim iOuterMax As Integer = Math.Min(iChannels_To_Draw, 4)
        ' Val of the Tag joined to "" turns an unset Tag into 0, which is the four-quadrant view.
        Dim iView As Integer = CInt(Val(pbxSignature.Tag & ""))
        Dim chans As New List(Of Integer)

        Using bg As New SolidBrush(pbxSignature.BackColor)
            g.FillRectangle(bg, r)
        End Using

        If iChannels_To_Draw = 0 Then iView = 2
        Select Case iView
            Case 1
                For iCh = 1 To iChannels_To_Draw
                    ' The all-corners view skips channel 0 (total) and channel 5, the inner total.
                    ' For example, with 9 channels and both buttons on, it plots 1-4 and 6-9.
                    If iCh <> 5 And ((iCh < 5 And bOuter) Or (iCh > 5 And bInner)) Then chans.Add(iCh)
                Next
                Draw_Sig_Panel(g, r, chans, True)
            Case 2 To 6
                ' Total is corner 0; views 3 to 6 are corners 1 to 4.
                Dim iCorner As Integer = iView - 2
                If bOuter And iCorner <= iOuterMax Then chans.Add(iCorner)
                ' For example, view 4 is corner 2, which plots channel 2 and, if at least 7
                ' channels exist, inner channel 7.
                If bInner And iCorner + 5 <= iChannels_To_Draw Then chans.Add(iCorner + 5)
                Draw_Sig_Panel(g, r, chans, False)
            Case Else
                For iCorner = 1 To 4
                    chans = New List(Of Integer)
                    If bOuter And iCorner <= iOuterMax Then chans.Add(iCorner)
                    If bInner And iCorner + 5 <= iChannels_To_Draw Then chans.Add(iCorner + 5)
                    ' Corners go left to right, then top to bottom. Even corners take the right
                    ' half and corners 3 and 4 take the bottom half.
                    Dim q As New Rectangle(r.Left + If(iCorner Mod 2 = 0, r.Width \ 2, 0), r.Top + If(iCorner > 2, r.Height \ 2, 0), r.Width \ 2, r.Height \ 2)
                    Draw_Sig_Panel(g, q, chans, False)
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Tons at point k (0 to 249) of one curve. Curve words are 1024 = 0 tons and 2048 = full
    ''' capacity, as SignatureDetails reads them; other-format signal rows are already counts.
    ''' </summary>
    Private Function Sig_Point_Tons(ByVal curve(,) As Integer, ByVal iCh As Integer, ByVal k As Integer) As Double
        ' In degree mode, point k is read from index k + 35, and in time mode from index k.
        Dim idx As Integer = If(bTimeBased, k, k + 35)
        If curve Is iSignature_Curve And Not Talsaro_Signature Then Return iSignature(iCh, idx, 0) / 10 ^ Updated_DP
        ' Example: capacity 1000, Updated_DP 1 and word 1536 give 1000 / 10 * 512 / 1024 = 50
        ' tons.
        Return Capacity(iCh) / 10 ^ Updated_DP * (curve(iCh, idx) - 1024) / 1024
    End Function

    ''' <summary>
    ''' A raw word of 0 (-100 % of capacity) means no sample yet, so it is not drawn.
    ''' </summary>
    Private Function Sig_Point_Valid(ByVal curve(,) As Integer, ByVal iCh As Integer, ByVal k As Integer) As Boolean
        ' Non-Talsaro signal rows have no empty-sample marker, so every point counts.
        If curve Is iSignature_Curve And Not Talsaro_Signature Then Return True
        Return curve(iCh, If(bTimeBased, k, k + 35)) <> 0
    End Function

    Private Sub Draw_Sig_Panel(ByVal g As Graphics, ByVal r As Rectangle, ByVal chans As List(Of Integer), ByVal bAll As Boolean)
        ' curves, curvePens and owners are parallel lists: entry n is drawn with pen n using
        ' channel owners(n). The three lists must stay the same length.
        Dim curves As New List(Of Integer(,))
        Dim curvePens As New List(Of Pen)
        Dim owners As New List(Of Integer)
        ' Starting at 0 and 1 keeps zero on the scale and prevents a zero-height range when every
        ' point is flat or missing.
        Dim yMin As Double = 0
        Dim yMax As Double = 1

        ' Curves in drawing order: envelope bands, CCM, overlay, then the signal on top.
        For Each iCh In chans
            If btnEnvelope.Tag = 1 Then
                ' Each envelope bound is added twice: first with the shade pen, then with a thin
                ' SteelBlue line drawn over it.
                curves.Add(iHighEnv_Curve) : curvePens.Add(shadeEnvPen) : owners.Add(iCh)
                curves.Add(iLowEnv_Curve) : curvePens.Add(shadeEnvPen) : owners.Add(iCh)
                curves.Add(iHighEnv_Curve) : curvePens.Add(Pens.SteelBlue) : owners.Add(iCh)
                curves.Add(iLowEnv_Curve) : curvePens.Add(Pens.SteelBlue) : owners.Add(iCh)
            End If
            If Talsaro_Signature And bDrawSignature(1) And Not bAll Then
                curves.Add(iCCM_Curve) : curvePens.Add(shadeCCMPen) : owners.Add(iCh)
            End If
            If bOverlay Then
                curves.Add(iOverlay_Curve) : curvePens.Add(ThickerBlueSig) : owners.Add(iCh)
            End If
            curves.Add(iSignature_Curve) : owners.Add(iCh)
            If bAll Then
                curvePens.Add(ThickerSig_All(iCh))
            Else
                curvePens.Add(If(iCh > 4, ThickerInnerSig, ThickerBlackSig))
            End If
        Next

        ' The scale covers every drawn point and the high setpoint, with 10 % head room.
        For n = 0 To curves.Count - 1
            For k = 0 To 249
                If Sig_Point_Valid(curves(n), owners(n), k) Then
                    yMax = Math.Max(yMax, Sig_Point_Tons(curves(n), owners(n), k))
                    yMin = Math.Min(yMin, Sig_Point_Tons(curves(n), owners(n), k))
                End If
            Next
        Next
        For Each iCh In chans
            yMax = Math.Max(yMax, HiSetpt(iCh) / 10 ^ Updated_DP)
        Next
        ' Only the top gets head room. For example, a peak of 50 tons gives a top of 55, while
        ' yMin stays at the lowest point or 0.
        yMax = yMax * 1.1

        ' Plot area inside the panel, leaving room for the axis labels.
        Dim p As New Rectangle(r.Left + 45, r.Top + 8, Math.Max(r.Width - 55, 10), Math.Max(r.Height - 28, 10))
        ' xOf maps points 0 to 249 across the plot width, and yOf maps yMin to the bottom edge and
        ' yMax to the top.
        Dim xOf = Function(k As Double) CSng(p.Left + k * p.Width / 249)
        Dim yOf = Function(v As Double) CSng(p.Bottom - (v - yMin) * p.Height / (yMax - yMin))

        For n = 1 To 9
            g.DrawLine(FaintGridPen, p.Left + n * p.Width \ 10, p.Top, p.Left + n * p.Width \ 10, p.Bottom)
            g.DrawLine(FaintGridPen, p.Left, p.Top + n * p.Height \ 10, p.Right, p.Top + n * p.Height \ 10)
        Next
        g.DrawRectangle(MajorGridPen, p)
        g.DrawLine(MajorGridPen, p.Left, yOf(0), p.Right, yOf(0))
        ' Six axis labels are drawn every 50 points, from iDegree_Min in degrees or as point times
        ' nTmSigInverval in time mode. The last one is shifted 24 px left so it stays inside the
        ' panel.
        For n = 0 To 5
            Dim iAxis As Integer = iDegree_Min + n * 50
            If bTimeBased Then iAxis = n * 50 * nTmSigInverval
            g.DrawString(iAxis.ToString, pbxSignature.Font, graphLabelBrush, xOf(n * 50) - If(n = 5, 24, 10), p.Bottom + 2)
            g.DrawString(Format(yMin + n * (yMax - yMin) / 5, Sig_DP_String), pbxSignature.Font, graphLabelBrush, r.Left + 1, yOf(yMin + n * (yMax - yMin) / 5) - 7)
        Next

        ' High and low setpoint markers, when the setting shows them.
        For Each iCh In chans
            ' A setpoint of 0 means none, so no marker is drawn for it.
            If Software_Setpoint_Markers And HiSetpt(iCh) <> 0 Then g.DrawLine(shadeSetpointPen, p.Left, yOf(HiSetpt(iCh) / 10 ^ Updated_DP), p.Right, yOf(HiSetpt(iCh) / 10 ^ Updated_DP))
            If Software_Setpoint_Markers And LoSetpt(iCh) <> 0 Then g.DrawLine(shadeSetpointPen, p.Left, yOf(LoSetpt(iCh) / 10 ^ Updated_DP), p.Right, yOf(LoSetpt(iCh) / 10 ^ Updated_DP))
        Next

        For n = 0 To curves.Count - 1
            Dim pts As New List(Of PointF)
            For k = 0 To 249
                ' Invalid points are left out, so the line joins straight across a gap. A curve
                ' with fewer than two valid points is skipped, because DrawLines needs at least
                ' two.
                If Sig_Point_Valid(curves(n), owners(n), k) Then pts.Add(New PointF(xOf(k), yOf(Sig_Point_Tons(curves(n), owners(n), k))))
            Next
            If pts.Count > 1 Then g.DrawLines(curvePens(n), pts.ToArray)
        Next

        ' Detail cursor at iDetail_Degree, the point the +/-1, +/-10 buttons and track bar move.
        If iDetail_Degree >= iDegree_Min And iDetail_Degree <= iDegree_Min + 249 Then
            g.DrawLine(Pens.DarkGreen, xOf(iDetail_Degree - iDegree_Min), p.Top, xOf(iDetail_Degree - iDegree_Min), p.Bottom)
        End If
    End Sub
#End Region

#Region "Signature Display Initializtion"

    Sub Signature_Update()

        ' SignatureUpdated is cleared at the start of each refresh.
        SignatureUpdated = False

        'Checks For new Learned Signature, (Signature sent from Monitor, later to be saved from PC)
        If bLearned_Signature_To_Be_Downloaded Then
            ' The flag is cleared before saving, so the learned signature is saved only once per
            ' download request.
            bLearned_Signature_To_Be_Downloaded = False
            Save_Learned_Signature_File()
        End If

        ' These flags choose how Sig_Point_Tons reads curves: both Talsaro formats decode curve
        ' words, while the third case reads iSignature counts directly.
        If bRev2 Then
            Talsaro_Signature = True
            Talsaro_Old_Format = False
        ElseIf (iMonModel = 0) Or (iMonModel = 6) Then
            Talsaro_Signature = True
            Talsaro_Old_Format = True
        Else
            Talsaro_Signature = False
            Talsaro_Old_Format = False
        End If

        ' A monitor recall pauses updates first, so the unpaused check below does not fetch a
        ' second time. Later calls fetch nothing until the pause is lifted.
        If Monitor_Recall Then
            Monitor_Recall = False
            Screen_Update_Pause = True
            btnPause.BackColor = Color.Orange
            Recall_Sig_From_Monitor()
        End If

        If Screen_Update_Pause = False Then
            Recall_Sig_From_Monitor()
        End If

        ' The redraw happens even when paused, so changes to the view or format flags still show.
        pbxSignature.Invalidate()

    End Sub

#End Region


End Class
