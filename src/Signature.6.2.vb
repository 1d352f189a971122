' Shows a signature in pbxSignature and lets the operator toggle outer and inner display, select a
' quadrant by clicking, print, open, save or recall signatures, and refresh from the monitor.
' Buttons keep their on/off state in Tag, then call SignatureDetails and invalidate the picture
' box so the repaint reflects the new state. The picture box Tag holds 0 or a quadrant code from 3
' to 6. Signature_Update saves any pending learned signature first, then reloads from the monitor
' unless updates are paused.
Partial Public Class Signature
    Inherits System.Windows.Forms.Form

#Region "DECLERATIONS"

#End Region

    Private Sub cmdOuter_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdOuter.Click
        ' Tag works as a toggle where 1 means on (orange) and any other value counts as off.
        ' SignatureDetails runs before Invalidate so the repaint uses the recomputed details.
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

    Private Sub cmdInner_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdInner.Click
        ' This uses the same toggle scheme as cmdOuter, with its own Tag.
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

    Private Sub pbxSignature_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbxSignature.Click
        Select Case pbxSignature.Tag
            Case 0
                ' The cursor's screen position is made relative to the box by subtracting the
                ' Main, form and box offsets, with X shifted a further 9. It is then compared with
                ' half the width and height: 3 is top-left, 4 top-right, 5 bottom-left and 6
                ' bottom-right. For example, with width 400, offsets summing to 100 and cursor X
                ' 250, the result is 250-100-9=141, which is at most 200, so the left half.
                ' Midpoints fall to the left or top.
                If Cursor.Position.X - (Main.Left + Me.Left + pbxSignature.Left) - 9 <= CInt(pbxSignature.Width / 2) And Cursor.Position.Y - (Main.Top + Me.Top + pbxSignature.Top) <= CInt((pbxSignature.Height) / 2) Then
                    pbxSignature.Tag = 3
                ElseIf Cursor.Position.X - (Main.Left + Me.Left + pbxSignature.Left) - 9 > CInt(pbxSignature.Width / 2) And Cursor.Position.Y - (Main.Top + Me.Top + pbxSignature.Top) <= CInt((pbxSignature.Height) / 2) Then
                    pbxSignature.Tag = 4
                ElseIf Cursor.Position.X - (Main.Left + Me.Left + pbxSignature.Left) - 9 <= CInt(pbxSignature.Width / 2) And Cursor.Position.Y - (Main.Top + Me.Top + pbxSignature.Top) > CInt((pbxSignature.Height) / 2) Then
                    pbxSignature.Tag = 5
                ElseIf Cursor.Position.X - (Main.Left + Me.Left + pbxSignature.Left) - 9 > CInt(pbxSignature.Width / 2) And Cursor.Position.Y - (Main.Top + Me.Top + pbxSignature.Top) > CInt((pbxSignature.Height) / 2) Then
                    pbxSignature.Tag = 6
                End If
            Case Else
                ' Any nonzero Tag, meaning a quadrant is already chosen, resets to 0, so clicks
                ' alternate between selecting and clearing.
                pbxSignature.Tag = 0
        End Select
        pbxSignature.Invalidate()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPrint.Click
        Dim Result As DialogResult
        Result = PrintDialog1.ShowDialog()
        If Result = Windows.Forms.DialogResult.OK Then
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintDocument1.PrinterSettings.PrinterName = PrintDialog1.PrinterSettings.PrinterName
            ' Color_Print is true only when the printer supports color and the dialog's page
            ' settings request it.
            If PrintDocument1.PrinterSettings.SupportsColor = True Then
                If PrintDialog1.PrinterSettings.DefaultPageSettings.Color = True Then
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

    Private Sub btnOpenSigFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOpenSigFile.Click
        OpenFile.ShowDialog()
    End Sub

    Private Sub btnOpenSigOverlay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOpenSigOverlay.Click
        OpenOverlaySig.ShowDialog()
    End Sub

    Private Sub btnHideSigOverlay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHideSigOverlay.Click
        bOverlay = False
        pbxSignature.Invalidate()
        btnHideSigOverlay.Enabled = False
    End Sub

    Private Sub btnSaveSig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSaveSig.Click
        Dim Temp_File_Name(1) As String
        ' Slashes and colons become hyphens so the label text can serve as a file name, e.g.
        ' "12/03 10:15" becomes "12-03 10-15".
        Temp_File_Name(0) = Replace(lblFileName.Text, "/", "-")
        Temp_File_Name(1) = Replace(Temp_File_Name(0), ":", "-")
        SaveFileDialog1.FileName = Temp_File_Name(1)
        ' With the software keypad, the name is edited in AlphaPad under Tag 25 instead of the
        ' save dialog, though SaveFileDialog1.FileName is still preset.
        If Software_Keypad = True Then
            AlphaPad.Show()
            AlphaPad.Tag = 25
            AlphaPad.txtEntry.Text = Temp_File_Name(1)
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        Else
            SaveFileDialog1.ShowDialog()
        End If
    End Sub

    Private Sub btnRecallSig_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRecallSig.Click
        Signature_Select.Show()
        Signature_Select.BringToFront()
    End Sub

    Public Function Hi_Lo_Byte(ByVal Value As Integer)
        'It takes an integer and will return 2 numbers the low byte and the high byte
        Hi_Low_Byte_Return(0) = Value And 255
        Hi_Low_Byte_Return(1) = Value And 65280
        Hi_Low_Byte_Return(1) = Hi_Low_Byte_Return(1) >> 8
        Return Hi_Low_Byte_Return
    End Function

    Public Sub Signature_Update()
        SignatureUpdated = False
        ' A pending learned signature is saved before the flags change and the recall runs.
        If bLearned_Signature_To_Be_Downloaded = True Then
            bLearned_Signature_To_Be_Downloaded = False
            Save_Learned_Signature_File()
        End If
        Talsaro_Signature = True
        Talsaro_Old_Format = False
        ' A monitor recall request sets the pause and recalls once, so the check below does not
        ' recall again. Without a request, a recall happens only while unpaused.
        If Monitor_Recall = True Then
            Monitor_Recall = False
            Screen_Update_Pause = True
            btnPause.BackColor = Color.Orange
            Recall_Sig_From_Monitor()
        End If
        If Screen_Update_Pause = False Then
            Recall_Sig_From_Monitor()
        End If
        pbxSignature.Invalidate()
    End Sub

End Class
