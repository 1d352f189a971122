Partial Public Class Signature
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region "Signature Buttons"
    Private Sub cmdOuter_Click(sender As Object, e As EventArgs) Handles cmdOuter.Click, Button1.Click
        ' A Tag of 1 means selected and shown in orange. A Tag that is not 1, including an unset
        ' one, is treated as off, so the first click selects.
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
        ' The cursor degree is offset by iDegree_Min, so track bar value 0 maps to iDegree_Min.
        iDetail_Degree = trkBarCursor.Value + iDegree_Min
        SignatureDetails()
        pbxSignature.Invalidate()
    End Sub

    Private Sub pbxSignature_Click(sender As Object, e As EventArgs) Handles pbxSignature.Click

        ' Tag 0 is the full view and 3 to 6 are the zoomed quadrants (top-left, top-right,
        ' bottom-left, bottom-right). Any click while zoomed returns to 0.
        Select Case pbxSignature.Tag
            Case 0
                ' Cursor.Position is in screen coordinates, so the form and picture box offsets
                ' are subtracted to get a point inside the picture box. X is shifted a further 9
                ' pixels before the halves are compared. A point exactly on a midline counts as
                ' left or top.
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

        ' The lower quadrants are refused with 2 channels and only outer selected, or 7 channels
        ' and only inner. The exit skips SignatureDetails, the legend hiding and Invalidate.
        If ((pbxSignature.Tag = 5) Or (pbxSignature.Tag = 6)) Then
            If (iChannels_To_Draw = 2) And (cmdOuter.Tag = 1) And (cmdInner.Tag = 0) Then
                pbxSignature.Tag = 0
                Exit Sub
            ElseIf (iChannels_To_Draw = 7) And (cmdOuter.Tag = 0) And (cmdInner.Tag = 1) Then
                pbxSignature.Tag = 0
                Exit Sub
            End If
        End If

        ' With no channels to draw, Tag 2 overrides whichever quadrant was chosen.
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

    ''' <summary>
    ''' This repeats the click logic and reads the cursor position at call time, so the quadrant
    ''' chosen depends on where the mouse is when it is called.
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
        PrintAnswer = PrintDialog1.ShowDialog()
        If PrintAnswer = Windows.Forms.DialogResult.OK Then
            ' Landscape is forced on every print.
            PrintDocument1.DefaultPageSettings.Landscape = True
            ' The printer chosen in the dialog is copied here so the print goes to it.
            PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Color_Print stays False whenever the printer lacks color, whatever the dialog's page
            ' setting says.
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
        Select Case bOverlay
            Case True
                bOverlay = False
                pbxSignature.Invalidate()
                ' The button text names the action the next click will perform.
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
        ' The slashes and colons in the label text are not allowed in Windows file names, so they
        ' become dashes.
        SaveNewDate(0) = Replace(lblFileName.Text, "/", "-")
        SaveNewDate(1) = Replace(SaveNewDate(0), ":", "-")

        SaveFileDialog1.FileName = SaveNewDate(1)
        SaveFileDialog1.Filter = "TalsaRo Signature (*.sig)|*.sig|CSV Signature (*.csv)|*.csv"
        If Talsaro_Signature = True Then
            SaveFileDialog1.DefaultExt = "sig"
        Else
            SaveFileDialog1.DefaultExt = "sig"
        End If

        ' With the software keypad, the name is typed in AlphaPad, prefilled with the cleaned
        ' name, instead of in the save dialog.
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
    ''' Returns the low and high bytes of the low 16 bits; higher bits are dropped. For example,
    ''' 4660 (&amp;H1234) gives 52 (&amp;H34) and 18 (&amp;H12). Hi_Low_Byte_Return must hold at
    ''' least two elements before the call. The same array is returned every time, so each call
    ''' overwrites the previous result.
    ''' </summary>
    Function Hi_Lo_Byte(ByVal Value As Integer)
        Hi_Low_Byte_Return(0) = Value And 255
        Hi_Low_Byte_Return(1) = Value And &HFF00
        Hi_Low_Byte_Return(1) >>= 8

        Return Hi_Low_Byte_Return
    End Function


#End Region

#Region "Signature Display Initializtion"

    Sub Signature_Update()

        SignatureUpdated = False

        'Checks For new Learned Signature, (Signature sent from Monitor, later to be saved from PC)
        If bLearned_Signature_To_Be_Downloaded Then
            ' The flag is cleared before the save, so the save runs only once even if it fails.
            bLearned_Signature_To_Be_Downloaded = False
            Save_Learned_Signature_File()
        End If

        ' bRev2 takes precedence over the model check.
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

        ' Pause is set before the recall, so the unpaused recall below is skipped and only one
        ' recall happens on this pass.
        If Monitor_Recall Then
            Monitor_Recall = False
            Screen_Update_Pause = True
            btnPause.BackColor = Color.Orange
            Recall_Sig_From_Monitor()
        End If

        ' While not paused, the signature is pulled from the monitor on every update.
        If Screen_Update_Pause = False Then
            Recall_Sig_From_Monitor()
        End If

        pbxSignature.Invalidate()

    End Sub

#End Region


End Class
