' Resets the signature number when a new signature is seen, and raises write bit 39 for new
' signatures and for learned-signature downloads.
Imports SoftwareToolbox.OPCClientAdvanced
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports SoftwareToolbox

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Update_Signature_Screen"

    Public Sub Update_Signature_Screen()
        'Auto Signature
        If Software_Auto_Sig = True Then  'User has selected software based auto sig
            Signature_Number = 0
        Else
            ' Fires only once Map(0, 5) differs from the stored Counter and AutoSigDelay has
            ' reached 1. Storing the new value and zeroing the delay stops one change from firing
            ' twice.
            If Screen_Update_Pause = False AndAlso (Map(0, 5) <> Counter And AutoSigDelay >= 1) Then
                Signature_Number = 0
                Counter = Map(0, 5)
                AutoSigDelay = 0
                Write_bits(39) = True
            End If
        End If
    End Sub

#End Region

    Public Sub Learned_Signature_To_Be_Downloaded()
        ' Uses the same write bit 39 as the auto signature. The flag sets this request apart as a
        ' download.
        bLearned_Signature_To_Be_Downloaded = True
        Write_bits(39) = True
    End Sub
End Class
