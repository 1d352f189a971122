' Each handler sets pbxSignature.Tag to a view code from 1 to 6, calls SignatureDetails, adjusts
' legend visibility and invalidates the picture box so it repaints. The cmdAll and cmdTotal
' buttons toggle: clicking again in the same view returns to the corner display. All other views
' hide the legend.
Partial Public Class Signature
    Inherits System.Windows.Forms.Form

    Private Sub Button21_Click(sender As Object, e As EventArgs) Handles cmdAll.Click
        ' A second click while view 1 is active leaves it through pbxSigReturnToCornerDisplay
        ' instead of reapplying it.
        If pbxSignature.Tag = 1 Then
            pbxSigReturnToCornerDisplay()
        Else
            ' Only one of cmdAll and cmdTotal is highlighted at a time.
            cmdAll.BackColor = System.Drawing.Color.Orange
            cmdTotal.BackColor = System.Drawing.SystemColors.ButtonFace
            ' Tag is set before SignatureDetails runs.
            pbxSignature.Tag = 1
            SignatureDetails()
            pnlSigLegendTitleBar.Visible = True
            pnlSigLegend.Visible = True
            ' Channels are only hidden here, never reshown; with 6 channels the inner panel shows
            ' and CH8/CH9 are hidden, with 3 the inner panel, CH3 and CH4 are hidden, and with 1
            ' CH2 too.
            If iChannels_To_Draw > 4 Then
                pnlSigLegendInner.Visible = True
                If iChannels_To_Draw < 9 Then
                    pnlSigLegendCH8.Visible = False
                    pnlSigLegendCH9.Visible = False
                    lblSigLegendCH8.Visible = False 'These need hiding too or displaying in wrong place
                    lblSigLegendCH9.Visible = False
                End If
            Else
                pnlSigLegendInner.Visible = False
                If iChannels_To_Draw < 4 Then
                    pnlSigLegendCH3.Visible = False
                    pnlSigLegendCH4.Visible = False
                    lblSigLegendCH3.Visible = False
                    lblSigLegendCH4.Visible = False
                    If iChannels_To_Draw < 2 Then
                        pnlSigLegendCH2.Visible = False
                        lblSigLegendCH2.Visible = False
                    End If
                End If
            End If
        End If
        ' Invalidate runs in both branches so the toggle back to the corner display also repaints.
        pbxSignature.Invalidate()
    End Sub

    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles cmdTotal.Click
        ' Same toggle as cmdAll, keyed on view 2.
        If pbxSignature.Tag = 2 Then
            pbxSigReturnToCornerDisplay()
        Else
            cmdTotal.BackColor = System.Drawing.Color.Orange
            cmdAll.BackColor = System.Drawing.SystemColors.ButtonFace
            pbxSignature.Tag = 2
            SignatureDetails()
            pnlSigLegendTitleBar.Visible = False
            pnlSigLegend.Visible = False
            pnlSigLegendInner.Visible = False
        End If
        pbxSignature.Invalidate()
    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles cmdLR.Click
        ' Views 3 to 6 do not toggle; each click reselects its view and hides all three legend
        ' panels.
        pbxSignature.Tag = 3
        SignatureDetails()
        pnlSigLegendTitleBar.Visible = False
        pnlSigLegend.Visible = False
        pnlSigLegendInner.Visible = False
        pbxSignature.Invalidate()
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles cmdRR.Click
        pbxSignature.Tag = 4
        SignatureDetails()
        pnlSigLegendTitleBar.Visible = False
        pnlSigLegend.Visible = False
        pnlSigLegendInner.Visible = False
        pbxSignature.Invalidate()
    End Sub

    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles cmdLF.Click
        pbxSignature.Tag = 5
        SignatureDetails()
        pnlSigLegendTitleBar.Visible = False
        pnlSigLegend.Visible = False
        pnlSigLegendInner.Visible = False
        pbxSignature.Invalidate()
    End Sub

    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles cmdRF.Click
        pbxSignature.Tag = 6
        SignatureDetails()
        pnlSigLegendTitleBar.Visible = False
        pnlSigLegend.Visible = False
        pnlSigLegendInner.Visible = False
        pbxSignature.Invalidate()
    End Sub

End Class
