Public Class SigStorageEmpty_Msg

    ''' <summary>
    ''' Shown while the free space on the signature drive is 500 MB or less. Automatic
    ''' signatures are no longer saved until space is freed.
    ''' </summary>
    Private Sub SigStorageEmpty_Msg_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        lblMessage.Text = "Signature storage is full: 500 MB or less is free on the drive of " & Software_Sig_Dir & "." & _
            vbCrLf & vbCrLf & "Automatic signatures are no longer being saved. Free some space on the drive."
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Close()
    End Sub

End Class
