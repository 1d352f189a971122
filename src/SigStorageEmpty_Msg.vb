''' <summary>
''' The storage warning of SigStorageLow_Msg, for the drive that is full.
''' </summary>
Public Class SigStorageEmpty_Msg

    ''' <summary>
    ''' Shown while the free space on the signature drive is 500 MB or less. Automatic
    ''' signatures are no longer saved until space is freed.
    ''' </summary>
    Private Sub SigStorageEmpty_Msg_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        lblMessage.Text = "Signature storage is full: 500 MB or less is free on the drive of " & Software_Sig_Dir & "." & _
            vbCrLf & vbCrLf & "Automatic signatures are no longer being saved. Free some space on the drive."
    End Sub

End Class
