' Event handlers on the Configure form that turn operator clicks into changes of shared state. The
' alarm bypass buttons flip single entries of Alarm_Status and repaint themselves to match. The
' calibration buttons raise flags in Write_bits and switch which calibration grid columns are
' enabled. The autoset checkbox and the first-level tonnage button log the change and raise
' further Write_bits flags; the latter also writes Write_Map and may save the mode into the loaded
' job. Every bypass toggle ends by calling Configure_Apply_Or_Cancel, and the new gain fields open
' a shared NumPad form marked with a per-field Tag.
Imports System.IO.FileStream
Imports MySql.Data.MySqlClient


Partial Public Class Configure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Toggle pattern shared by every bypass button in this file. When the Alarm_Status entry
    ''' compares equal to True, it is cleared to 0 and the button shows red with Alarm_btn_Bypassed.
    ''' Otherwise it is set to 1 and the button shows lime with Alarm_btn_Active. The first index
    ''' picks the channel 0 to 9 and the other two pick the alarm group, here (8, 1, 0). Two clicks
    ''' return both the entry and the button to where they started.
    ''' </summary>
    Private Sub btnLowS8_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnLowS8_Byp.Click
        ' Any value that does not compare equal to True, not only 0, takes the Else branch and
        ' becomes 1.
        If Alarm_Status(8, 1, 0) = True Then ' Constants.ckloS = 1, Constants.cCh1 = 0
            btnLowS8_Byp.BackColor = Color.Red
            btnLowS8_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(8, 1, 0) = 0
        Else
            btnLowS8_Byp.BackColor = Color.Lime
            btnLowS8_Byp.Text = Alarm_btn_Active
            Alarm_Status(8, 1, 0) = 1
        End If
        ' Runs after both branches, so bypassing and re-activating reach Configure_Apply_Or_Cancel
        ' the same way.
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Same toggle as channel 8, on entry (9, 1, 0). The two LowS handlers are the only ones in
    ''' this file that use middle index 1.
    ''' </summary>
    Private Sub btnLowS9_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnLowS9_Byp.Click
        If Alarm_Status(9, 1, 0) = True Then ' Constants.ckloS = 1, Constants.cCh1 = 0
            btnLowS9_Byp.BackColor = Color.Red
            btnLowS9_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(9, 1, 0) = 0
        Else
            btnLowS9_Byp.BackColor = Color.Lime
            btnLowS9_Byp.Text = Alarm_btn_Active
            Alarm_Status(9, 1, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub

    ''' <summary>
    ''' Rev buttons 0 to 9 flip Alarm_Status(n, 0, 0). For example, clicking btnRev0 while (0, 0, 0)
    ''' is set leaves it at 0 with a red button. Clicking again stores 1 and turns the button lime.
    ''' </summary>
    Private Sub btnRev0_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnRev0_Byp.Click
        If Alarm_Status(0, 0, 0) = True Then      ' Constants.ckrevS = 0
            btnRev0_Byp.BackColor = Color.Red
            btnRev0_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(0, 0, 0) = 0
        Else
            btnRev0_Byp.BackColor = Color.Lime
            btnRev0_Byp.Text = Alarm_btn_Active
            Alarm_Status(0, 0, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnRev1_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnRev1_Byp.Click
        If Alarm_Status(1, 0, 0) = True Then      ' Constants.ckrevS = 0
            btnRev1_Byp.BackColor = Color.Red
            btnRev1_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(1, 0, 0) = 0
        Else
            btnRev1_Byp.BackColor = Color.Lime
            btnRev1_Byp.Text = Alarm_btn_Active
            Alarm_Status(1, 0, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnRev2_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnRev2_Byp.Click
        If Alarm_Status(2, 0, 0) = True Then      ' Constants.ckrevS = 0
            btnRev2_Byp.BackColor = Color.Red
            btnRev2_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(2, 0, 0) = 0
        Else
            btnRev2_Byp.BackColor = Color.Lime
            btnRev2_Byp.Text = Alarm_btn_Active
            Alarm_Status(2, 0, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Channel 3 of the Rev group: only the first index changes from handler to handler in this
    ''' group.
    ''' </summary>
    Private Sub btnRev3_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnRev3_Byp.Click
        If Alarm_Status(3, 0, 0) = True Then      ' Constants.ckrevS = 0
            btnRev3_Byp.BackColor = Color.Red
            btnRev3_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(3, 0, 0) = 0
        Else
            btnRev3_Byp.BackColor = Color.Lime
            btnRev3_Byp.Text = Alarm_btn_Active
            Alarm_Status(3, 0, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnRev4_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnRev4_Byp.Click
        If Alarm_Status(4, 0, 0) = True Then      ' Constants.ckrevS = 0
            btnRev4_Byp.BackColor = Color.Red
            btnRev4_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(4, 0, 0) = 0
        Else
            btnRev4_Byp.BackColor = Color.Lime
            btnRev4_Byp.Text = Alarm_btn_Active
            Alarm_Status(4, 0, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnRev5_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnRev5_Byp.Click
        If Alarm_Status(5, 0, 0) = True Then      ' Constants.ckrevS = 0
            btnRev5_Byp.BackColor = Color.Red
            btnRev5_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(5, 0, 0) = 0
        Else
            btnRev5_Byp.BackColor = Color.Lime
            btnRev5_Byp.Text = Alarm_btn_Active
            Alarm_Status(5, 0, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnRev6_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnRev6_Byp.Click
        If Alarm_Status(6, 0, 0) = True Then      ' Constants.ckrevS = 0
            btnRev6_Byp.BackColor = Color.Red
            btnRev6_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(6, 0, 0) = 0
        Else
            btnRev6_Byp.BackColor = Color.Lime
            btnRev6_Byp.Text = Alarm_btn_Active
            Alarm_Status(6, 0, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnRev7_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnRev7_Byp.Click
        If Alarm_Status(7, 0, 0) = True Then      ' Constants.ckrevS = 0
            btnRev7_Byp.BackColor = Color.Red
            btnRev7_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(7, 0, 0) = 0
        Else
            btnRev7_Byp.BackColor = Color.Lime
            btnRev7_Byp.Text = Alarm_btn_Active
            Alarm_Status(7, 0, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Entry (8, 0, 0) is separate from the (8, 1, 0) entry that btnLowS8_Byp flips, so the two
    ''' buttons for channel 8 never affect each other.
    ''' </summary>
    Private Sub btnRev8_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnRev8_Byp.Click
        If Alarm_Status(8, 0, 0) = True Then      ' Constants.ckrevS = 0
            btnRev8_Byp.BackColor = Color.Red
            btnRev8_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(8, 0, 0) = 0
        Else
            btnRev8_Byp.BackColor = Color.Lime
            btnRev8_Byp.Text = Alarm_btn_Active
            Alarm_Status(8, 0, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnRev9_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnRev9_Byp.Click
        If Alarm_Status(9, 0, 0) = True Then      ' Constants.ckrevS = 0
            btnRev9_Byp.BackColor = Color.Red
            btnRev9_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(9, 0, 0) = 0
        Else
            btnRev9_Byp.BackColor = Color.Lime
            btnRev9_Byp.Text = Alarm_btn_Active
            Alarm_Status(9, 0, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' High env buttons share middle index 3 with the low env buttons. The two groups are told
    ''' apart only by the last index, 8 here and 0 there, so btnHighEnv0 flips (0, 3, 8) while
    ''' btnLowEnv0 flips (0, 3, 0).
    ''' </summary>
    Private Sub btnHighEnv0_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnHighEnv0_Byp.Click
        If Alarm_Status(0, 3, 8) = True Then  ' Constants.chienv = 3, Constants.cExtra = 8
            btnHighEnv0_Byp.BackColor = Color.Red
            btnHighEnv0_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(0, 3, 8) = 0
        Else
            btnHighEnv0_Byp.BackColor = Color.Lime
            btnHighEnv0_Byp.Text = Alarm_btn_Active
            Alarm_Status(0, 3, 8) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnHighEnv1_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnHighEnv1_Byp.Click
        If Alarm_Status(1, 3, 8) = True Then  ' Constants.chienv = 3, Constants.cExtra = 8
            btnHighEnv1_Byp.BackColor = Color.Red
            btnHighEnv1_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(1, 3, 8) = 0
        Else
            btnHighEnv1_Byp.BackColor = Color.Lime
            btnHighEnv1_Byp.Text = Alarm_btn_Active
            Alarm_Status(1, 3, 8) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnHighEnv2_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnHighEnv2_Byp.Click
        If Alarm_Status(2, 3, 8) = True Then  ' Constants.chienv = 3, Constants.cExtra = 8
            btnHighEnv2_Byp.BackColor = Color.Red
            btnHighEnv2_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(2, 3, 8) = 0
        Else
            btnHighEnv2_Byp.BackColor = Color.Lime
            btnHighEnv2_Byp.Text = Alarm_btn_Active
            Alarm_Status(2, 3, 8) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Channel 3 high env entry (3, 3, 8); the button colour and text always follow the value just
    ''' stored.
    ''' </summary>
    Private Sub btnHighEnv3_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnHighEnv3_Byp.Click
        If Alarm_Status(3, 3, 8) = True Then  ' Constants.chienv = 3, Constants.cExtra = 8
            btnHighEnv3_Byp.BackColor = Color.Red
            btnHighEnv3_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(3, 3, 8) = 0
        Else
            btnHighEnv3_Byp.BackColor = Color.Lime
            btnHighEnv3_Byp.Text = Alarm_btn_Active
            Alarm_Status(3, 3, 8) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnHighEnv4_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnHighEnv4_Byp.Click
        If Alarm_Status(4, 3, 8) = True Then  ' Constants.chienv = 3, Constants.cExtra = 8
            btnHighEnv4_Byp.BackColor = Color.Red
            btnHighEnv4_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(4, 3, 8) = 0
        Else
            btnHighEnv4_Byp.BackColor = Color.Lime
            btnHighEnv4_Byp.Text = Alarm_btn_Active
            Alarm_Status(4, 3, 8) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnHighEnv5_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnHighEnv5_Byp.Click
        If Alarm_Status(5, 3, 8) = True Then  ' Constants.chienv = 3, Constants.cExtra = 8
            btnHighEnv5_Byp.BackColor = Color.Red
            btnHighEnv5_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(5, 3, 8) = 0
        Else
            btnHighEnv5_Byp.BackColor = Color.Lime
            btnHighEnv5_Byp.Text = Alarm_btn_Active
            Alarm_Status(5, 3, 8) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnHighEnv6_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnHighEnv6_Byp.Click
        If Alarm_Status(6, 3, 8) = True Then  ' Constants.chienv = 3, Constants.cExtra = 8
            btnHighEnv6_Byp.BackColor = Color.Red
            btnHighEnv6_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(6, 3, 8) = 0
        Else
            btnHighEnv6_Byp.BackColor = Color.Lime
            btnHighEnv6_Byp.Text = Alarm_btn_Active
            Alarm_Status(6, 3, 8) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnHighEnv7_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnHighEnv7_Byp.Click
        If Alarm_Status(7, 3, 8) = True Then  ' Constants.chienv = 3, Constants.cExtra = 8
            btnHighEnv7_Byp.BackColor = Color.Red
            btnHighEnv7_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(7, 3, 8) = 0
        Else
            btnHighEnv7_Byp.BackColor = Color.Lime
            btnHighEnv7_Byp.Text = Alarm_btn_Active
            Alarm_Status(7, 3, 8) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Entry (8, 3, 8), separate from the Rev (8, 0, 0), LowS (8, 1, 0) and low env (8, 3, 0)
    ''' entries for the same channel.
    ''' </summary>
    Private Sub btnHighEnv8_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnHighEnv8_Byp.Click
        If Alarm_Status(8, 3, 8) = True Then  ' Constants.chienv = 3, Constants.cExtra = 8
            btnHighEnv8_Byp.BackColor = Color.Red
            btnHighEnv8_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(8, 3, 8) = 0
        Else
            btnHighEnv8_Byp.BackColor = Color.Lime
            btnHighEnv8_Byp.Text = Alarm_btn_Active
            Alarm_Status(8, 3, 8) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnHighEnv9_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnHighEnv9_Byp.Click
        If Alarm_Status(9, 3, 8) = True Then  ' Constants.chienv = 3, Constants.cExtra = 8
            btnHighEnv9_Byp.BackColor = Color.Red
            btnHighEnv9_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(9, 3, 8) = 0
        Else
            btnHighEnv9_Byp.BackColor = Color.Lime
            btnHighEnv9_Byp.Text = Alarm_btn_Active
            Alarm_Status(9, 3, 8) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Low env toggles use (n, 3, 0). Changing the last index here would make these buttons collide
    ''' with the high env entries at (n, 3, 8).
    ''' </summary>
    Private Sub btnLowEnv0_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnLowEnv0_Byp.Click
        If Alarm_Status(0, 3, 0) = True Then  ' Constants.chienv = 3, Constants.cExtra = 0
            btnLowEnv0_Byp.BackColor = Color.Red
            btnLowEnv0_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(0, 3, 0) = 0
        Else
            btnLowEnv0_Byp.BackColor = Color.Lime
            btnLowEnv0_Byp.Text = Alarm_btn_Active
            Alarm_Status(0, 3, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnLowEnv1_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnLowEnv1_Byp.Click
        If Alarm_Status(1, 3, 0) = True Then  ' Constants.chienv = 3, Constants.cExtra = 0
            btnLowEnv1_Byp.BackColor = Color.Red
            btnLowEnv1_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(1, 3, 0) = 0
        Else
            btnLowEnv1_Byp.BackColor = Color.Lime
            btnLowEnv1_Byp.Text = Alarm_btn_Active
            Alarm_Status(1, 3, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnLowEnv2_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnLowEnv2_Byp.Click
        If Alarm_Status(2, 3, 0) = True Then  ' Constants.chienv = 3, Constants.cExtra = 0
            btnLowEnv2_Byp.BackColor = Color.Red
            btnLowEnv2_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(2, 3, 0) = 0
        Else
            btnLowEnv2_Byp.BackColor = Color.Lime
            btnLowEnv2_Byp.Text = Alarm_btn_Active
            Alarm_Status(2, 3, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Channel 3 low env entry (3, 3, 0), same red/lime toggle as the rest.
    ''' </summary>
    Private Sub btnLowEnv3_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnLowEnv3_Byp.Click
        If Alarm_Status(3, 3, 0) = True Then  ' Constants.chienv = 3, Constants.cExtra = 0
            btnLowEnv3_Byp.BackColor = Color.Red
            btnLowEnv3_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(3, 3, 0) = 0
        Else
            btnLowEnv3_Byp.BackColor = Color.Lime
            btnLowEnv3_Byp.Text = Alarm_btn_Active
            Alarm_Status(3, 3, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnLowEnv4_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnLowEnv4_Byp.Click
        If Alarm_Status(4, 3, 0) = True Then  ' Constants.chienv = 3, Constants.cExtra = 0
            btnLowEnv4_Byp.BackColor = Color.Red
            btnLowEnv4_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(4, 3, 0) = 0
        Else
            btnLowEnv4_Byp.BackColor = Color.Lime
            btnLowEnv4_Byp.Text = Alarm_btn_Active
            Alarm_Status(4, 3, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnLowEnv5_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnLowEnv5_Byp.Click
        If Alarm_Status(5, 3, 0) = True Then  ' Constants.chienv = 3, Constants.cExtra = 0
            btnLowEnv5_Byp.BackColor = Color.Red
            btnLowEnv5_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(5, 3, 0) = 0
        Else
            btnLowEnv5_Byp.BackColor = Color.Lime
            btnLowEnv5_Byp.Text = Alarm_btn_Active
            Alarm_Status(5, 3, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnLowEnv6_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnLowEnv6_Byp.Click
        If Alarm_Status(6, 3, 0) = True Then  ' Constants.chienv = 3, Constants.cExtra = 0
            btnLowEnv6_Byp.BackColor = Color.Red
            btnLowEnv6_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(6, 3, 0) = 0
        Else
            btnLowEnv6_Byp.BackColor = Color.Lime
            btnLowEnv6_Byp.Text = Alarm_btn_Active
            Alarm_Status(6, 3, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnLowEnv7_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnLowEnv7_Byp.Click
        If Alarm_Status(7, 3, 0) = True Then  ' Constants.chienv = 3, Constants.cExtra = 0
            btnLowEnv7_Byp.BackColor = Color.Red
            btnLowEnv7_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(7, 3, 0) = 0
        Else
            btnLowEnv7_Byp.BackColor = Color.Lime
            btnLowEnv7_Byp.Text = Alarm_btn_Active
            Alarm_Status(7, 3, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    Private Sub btnLowEnv8_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnLowEnv8_Byp.Click
        If Alarm_Status(8, 3, 0) = True Then  ' Constants.chienv = 3, Constants.cExtra = 0
            btnLowEnv8_Byp.BackColor = Color.Red
            btnLowEnv8_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(8, 3, 0) = 0
        Else
            btnLowEnv8_Byp.BackColor = Color.Lime
            btnLowEnv8_Byp.Text = Alarm_btn_Active
            Alarm_Status(8, 3, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub
    ''' <summary>
    ''' Last low env handler, entry (9, 3, 0); like every toggle it ends in
    ''' Configure_Apply_Or_Cancel.
    ''' </summary>
    Private Sub btnLowEnv9_Byp_Click(sender As System.Object, e As System.EventArgs) Handles btnLowEnv9_Byp.Click
        If Alarm_Status(9, 3, 0) = True Then  ' Constants.chienv = 3, Constants.cExtra = 0
            btnLowEnv9_Byp.BackColor = Color.Red
            btnLowEnv9_Byp.Text = Alarm_btn_Bypassed
            Alarm_Status(9, 3, 0) = 0
        Else
            btnLowEnv9_Byp.BackColor = Color.Lime
            btnLowEnv9_Byp.Text = Alarm_btn_Active
            Alarm_Status(9, 3, 0) = 1
        End If
        Configure_Apply_Or_Cancel()
    End Sub

    ''' <summary>
    ''' Does nothing unless bCaptureMode(1) is set. When it is set, the handler raises Write_bits(8)
    ''' and enables the tonnage column. It then sets the new gain, load cell and balance/gain
    ''' columns together: all disabled for a standard calibration, all enabled otherwise. This is
    ''' the reverse of the show balance and show gain buttons, which enable the new gain column only
    ''' in a standard calibration.
    ''' </summary>
    Private Sub btnCaptureLoad_Click(sender As System.Object, e As System.EventArgs) Handles btnCaptureLoad.Click
        If bCaptureMode(1) Then
            Write_bits(8) = True
            calEnableTonnageColumn(True)
            If bStandardCal Then
                calEnableNewGainColumn(False)
                calEnableLoadCellColumn(False)
                calEnableBalGainColumn(False)
            Else
                calEnableNewGainColumn(True)
                calEnableLoadCellColumn(True)
                calEnableBalGainColumn(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' MsgBox with vbYesNo returns vbYes or vbNo, and only vbYes has a Case. Answering No or
    ''' closing the box leaves Write_bits untouched, so the reset flag Write_bits(5) is raised only
    ''' on an explicit Yes.
    ''' </summary>
    Private Sub btnReinitializeCal_Click(sender As System.Object, e As System.EventArgs) Handles btnReinitializeCal.Click
        Select Case MsgBox("Resetting the calibration will cause the" & vbCrLf & "current calibration data to be lost." & vbCrLf & "All balance and gain values will be" & vbCrLf & "reset to their factory-default values." & vbCrLf & vbCrLf & "Do you still wish to reset the calibration?", vbYesNo, "Warning!")
            Case vbYes
                Write_bits(5) = True
        End Select
    End Sub

    ''' <summary>
    ''' Checked already holds the new state when a CheckBox raises Click, so the first branch
    ''' handles turning autoset on. Turning it on enables both autoset radio buttons. Either
    ''' direction sends one message to the monitor window and the log, and then sets Write_bits(32)
    ''' and bAutoSetChanged, so turning autoset off counts as a change too.
    ''' </summary>
    Private Sub chkEnableAutoset_Click(sender As System.Object, e As System.EventArgs) Handles chkEnableAutoset.Click

        Try


            'Check if Autoset is to be Enabled or if it's being disabled.
            If chkEnableAutoset.Checked = True Then
                rdAutoSetCap.Enabled = True
                rdAutosetBench.Enabled = True
                ' Language picks the message text. Any value other than English or Espanol falls
                ' back to the English text.
                If Language = "English" Then
                    Write_Monitor_Window("Autoset enabled")
                    Write_Log("Autoset enabled")
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Autoajuste habilitado")
                    Write_Log("Autoajuste habilitado")
                Else
                    Write_Monitor_Window("Autoset enabled")
                    Write_Log("Autoset enabled")
                End If
            Else
                ' When iMonModel is 3, the radio buttons stay enabled even with autoset switched
                ' off; every other model disables them.
                If iMonModel <> 3 Then
                    rdAutoSetCap.Enabled = False
                    rdAutosetBench.Enabled = False
                End If
                If Language = "English" Then
                    Write_Monitor_Window("Autoset disabled")
                    Write_Log("Autoset disabled")
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Autoajuste deshabilitado")
                    Write_Log("Autoajuste deshabilitado")
                Else
                    Write_Monitor_Window("Autoset disabled")
                    Write_Log("Autoset disabled")
                End If
            End If
            Write_bits(32) = 1
            bAutoSetChanged = True
        Catch ex As Exception
            ' The exception text is shown and then swallowed. Any steps after the failing call are
            ' skipped, so Write_bits(32) and bAutoSetChanged may be left unset.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Selects first-level tonnage mode. It paints this button orange and the five other mode
    ''' buttons WhiteSmoke, enables gbChannels, and logs the change. It then writes two Write_Map
    ''' entries and decides whether to save the mode into the job. Job_Settings(1) governs the save:
    ''' Prompt asks first, Always saves without asking, and any other value skips the save entirely.
    ''' </summary>
    Private Sub btnFirstLevel_Click(sender As System.Object, e As System.EventArgs) Handles btnFirstLevel.Click

        Try
            btnStandard.BackColor = Color.WhiteSmoke
            btnFirstLevel.BackColor = Color.Orange
            btnSTI.BackColor = Color.WhiteSmoke
            btnTFP.BackColor = Color.WhiteSmoke
            btnServo.BackColor = Color.WhiteSmoke
            btnMultiStrike.BackColor = Color.WhiteSmoke
            gbChannels.Enabled = True
            Write_Monitor_Window("Tonnage Mode set to First Level")
            Write_Log("Tonnage Mode set to First Level")


            ' Each Write_Map value is followed at once by its own Write_bits flag: (2, 7) is
            ' paired with flag 23, and (1, 7) below with flag 25.
            Write_Map(2, 7) = 4352 'Write_Map RM7
            Write_bits(23) = 1

            Write_Map(1, 7) = 0 'Write_Map Snap Shot
            Write_bits(25) = 1

            ' The Write_Map and Write_bits writes above are made whatever happens next. Declining
            ' the save, or having no job loaded, leaves the mode set on the form and in those
            ' arrays but not stored in the job.
            If Job_Settings(1) = "Prompt" Then
                ' A non-empty Job_Setpoints(199) is what counts as a loaded job here. Len returns
                ' 0 for both an empty string and Nothing, so either one leads to the no-job error.
                If Len(Job_Setpoints(199)) > 0 Then
                    ' Job_Settings(0) chooses how the question names the job: "Number" shows
                    ' Main.txtJobNumber, and any other value shows Main.txtJobName.
                    If Job_Settings(0) = "Number" Then
                        Result = MessageBox.Show("Do you want to save these settings to current job " + Main.txtJobNumber.Text, "Save Job Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Else
                        Result = MessageBox.Show("Do you want to save these settings to current job " + Main.txtJobName.Text, "Save Job Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If

                    ' Result is not declared in this handler, so the answer is kept in a variable
                    ' that lives beyond it. Only Yes writes "FIRST" as the job's Tonnage_Mode.
                    If Result = Windows.Forms.DialogResult.Yes Then
                        Job_Update_Job_Setting("Tonnage_Mode", "FIRST")
                    End If

                Else
                    MessageBox.Show("Can't update setpoints. No job loaded.", "Can't update setpoints.", MessageBoxButtons.OK, MessageBoxIcon.Error)

                End If

            ElseIf Job_Settings(1) = "Always" Then
                ' Always mode saves without asking but still needs a loaded job, and gives the
                ' same error message without one.
                If Len(Job_Setpoints(199)) > 0 Then
                    Job_Update_Job_Setting("Tonnage_Mode", "FIRST")
                Else
                    MessageBox.Show("Can't update setpoints. No job loaded.", "Can't update setpoints.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            ' As in the autoset handler, a failure is shown and swallowed, and the remaining steps
            ' of the Try block are skipped.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Raises Write_bits(7) and arranges the grid for balance. The tonnage and load cell columns
    ''' are disabled and the balance/gain column is enabled. The new gain column is enabled only
    ''' when bStandardCal is set.
    ''' </summary>
    Private Sub btnShowBalance_Click(sender As System.Object, e As System.EventArgs) Handles btnShowBalance.Click
        Write_bits(7) = 1
        calEnableTonnageColumn(False)
        calEnableLoadCellColumn(False)
        If bStandardCal Then
            calEnableNewGainColumn(True)
        Else
            calEnableNewGainColumn(False)
        End If
        calEnableBalGainColumn(True)
    End Sub

    ''' <summary>
    ''' Same as show balance except that it raises Write_bits(9) and enables the load cell column.
    ''' For example, with a non-standard calibration the enabled columns end up being load cell and
    ''' balance/gain only.
    ''' </summary>
    Private Sub btnShowGain_Click(sender As System.Object, e As System.EventArgs) Handles btnShowGain.Click
        Write_bits(9) = 1
        calEnableTonnageColumn(False)
        calEnableLoadCellColumn(True)
        If bStandardCal Then
            calEnableNewGainColumn(True)
        Else
            calEnableNewGainColumn(False)
        End If
        calEnableBalGainColumn(True)
    End Sub

    ''' <summary>
    ''' With Software_Keypad off, nothing happens and the field takes normal input. With it on, the
    ''' shared NumPad form is shown, given Tag 21 for this field and brought to the front. The Tag
    ''' is the only per-field value these handlers pass: Ch1 to Ch4 use 21 to 24, and Ch6 uses 134.
    ''' </summary>
    Private Sub NewGainCh1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NewGainCh1.MouseDown
        If Software_Keypad Then
            NumPad.Show()
            ' Tag is assigned after Show, so the keypad is already visible by the time its target
            ' value is set.
            NumPad.Tag = 21
            NumPad.BringToFront()
        End If
    End Sub
    Private Sub NewGainCh2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NewGainCh2.MouseDown
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 22
            NumPad.BringToFront()
        End If
    End Sub
    Private Sub NewGainCh3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NewGainCh3.MouseDown
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 23
            NumPad.BringToFront()
        End If
    End Sub
    Private Sub NewGainCh4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NewGainCh4.MouseDown
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 24
            NumPad.BringToFront()
        End If
    End Sub
    ''' <summary>
    ''' Ch6 uses Tag 134 rather than continuing the 21 to 24 run used by the Ch1 to Ch4 fields.
    ''' </summary>
    Private Sub NewGainCh6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NewGainCh6.MouseDown
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 134
            NumPad.BringToFront()
        End If
    End Sub

End Class
