Public Class Signature_Select

    ''' <summary>
    ''' The monitor keeps 25 signatures, 0 the most recent and 24 the oldest: their curve blocks
    ''' start at address high byte &amp;H06 + 3 * Signature_Number and end below the alarm
    ''' signature at &amp;H51 (Signature_Monitor_Poll_0_4).
    ''' </summary>
    Private Sub Signature_Select_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Load_Language never fills the two headings, so they keep their designer text then.
        If Sig_lbl_SelectSig <> "" Then lblSelectSig.Text = Sig_lbl_SelectSig
        lblRecent.Text = Sig_lbl_Recent
        lblOldest.Text = Sig_lbl_Oldest
        btnSelect.Text = Sig_btn_Select
        btnCancel.Text = Sig_btn_Cancel
        trkSignature.Value = 0
        Show_Selected()
    End Sub

    Private Sub trkSignature_Scroll(sender As System.Object, e As System.EventArgs) Handles trkSignature.Scroll
        Show_Selected()
    End Sub

    Private Sub Show_Selected()
        If Sig_lbl_SigSelected <> "" Then
            lblSigSelected.Text = Sig_lbl_SigSelected & " " & (trkSignature.Value + 1).ToString
        Else
            lblSigSelected.Text = "Signature Selected: " & (trkSignature.Value + 1).ToString
        End If
    End Sub

    ''' <summary>
    ''' Queues the signature poll (bit 39) for the chosen signature; Signature_Update then shows it
    ''' through Recall_Sig_From_Monitor because Monitor_Recall is set.
    ''' </summary>
    Private Sub btnSelect_Click(sender As System.Object, e As System.EventArgs) Handles btnSelect.Click
        Signature_Number = trkSignature.Value
        Monitor_Recall = True
        Write_bits(39) = True
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub

End Class
