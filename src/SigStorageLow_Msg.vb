Public Class SigStorageLow_Msg

    ''' <summary>
    ''' Shown while the free space on the signature drive is 1000 MB or less but above 500 MB.
    ''' Automatic signatures are still saved.
    ''' </summary>
    Private Sub SigStorageLow_Msg_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        lblMessage.Text = "Signature storage is low: 1000 MB or less is free on the drive of " & Software_Sig_Dir & "." & _
            vbCrLf & vbCrLf & "Automatic signatures are still being saved. Free some space on the drive."
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Close()
    End Sub

End Class
