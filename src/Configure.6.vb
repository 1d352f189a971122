' Switches the Configure form between its alarm, bypass, communications and calibration pages.
' Each page button first runs exitTrackMode while Page_ID still names the page being left, then
' highlights itself orange and resets the other buttons. It then brings its group box forward,
' copies Map into Write_Map and sets Page_ID, which the file's own comments say a timer in the
' main form reacts to. The alarm, comms and calibration pages also fill their controls from shared
' state such as iNum_Channels, Hardware_DP_Int, BaudRate, ComStartStop and map_STINo. A pair of
' helpers locks and unlocks navigation on this form and on Main while an edit waits for Apply or
' Cancel, and toggles bBypass_Poll.
Option Explicit On

Partial Public Class Configure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the alarms page and lays out the capacitance boxes and decimal-point buttons to match
    ''' the current channel count and decimal setting.
    ''' </summary>
    Private Sub btnAlarm_Click(sender As System.Object, e As System.EventArgs) Handles btnAlarm.Click
        'Set previous active buttons to default color
        exitTrackMode()

        ' exitTrackMode has just run while Page_ID still holds the previous page, which is how it
        ' detects leaving calibration (page 7); moving it after the Page_ID assignment below would
        ' stop it from ever firing here.
        btnSoftware.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnAlarm.BackColor = Color.Orange
        btnBypass.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnComms.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnCalibrate.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)

        ' BringToFront puts this group on top of its sibling controls, so it is the page the user
        ' sees.
        grpAlarms.BringToFront()

        'Upload Write_Map (Fix for EPC bug)
        For map_a = 0 To 16
            ' Bounds are inclusive, so 17 by 111 entries (1887 in all) are copied; both arrays
            ' must be at least that size. map_a and map_b are not declared in this method, and
            ' with Option Explicit On they must exist at class or module level, so every page
            ' handler reuses the same two variables.
            For map_b = 0 To 110
                ' Every entry in this range of Write_Map is overwritten with Map, so anything
                ' staged in Write_Map but not yet in Map is replaced on each page switch.
                Write_Map(map_a, map_b) = Map(map_a, map_b)
            Next
        Next

        'Set checkout button
        If Alnolor_User = True Then
            ' This is re-evaluated on every visit, so a change to Alnolor_User shows up on the
            ' next page switch.
            btnCheckout.Visible = True
        Else
            btnCheckout.Visible = False
        End If

        ' Set before the layout work below; btnCalibrate_Click and exitTrackMode compare Page_ID
        ' against 7, so 6 marks this page as not calibration.
        Page_ID = 6

        'Enable capacitance text-boxes on this window if hardware calibration is supported
        If chkEnableAutoset.Checked = True Then
            rdAutoSetCap.Enabled = True
            rdAutosetBench.Enabled = True
        ElseIf iMonModel <> 3 Then
            rdAutoSetCap.Enabled = False
            rdAutosetBench.Enabled = False
        End If

        'Outer Row capacitance boxes
        Select Case iNum_Channels

            ' Only the counts 0, 2, 4, 6, 7, 8 and 9 are handled; a count such as 1, 3, 5 or above
            ' 9 matches no case and leaves every capacitance box and label as it was.
            Case 0 'IMD - Load Cell APS

                txtCap0.Enabled = True
                txtCap1.Visible = False
                txtCap2.Visible = False
                txtCap3.Visible = False
                txtCap4.Visible = False
                txtCap5.Enabled = False
                txtCap6.Enabled = False
                txtCap7.Enabled = False
                txtCap8.Enabled = False
                txtCap9.Enabled = False
                lblCap1.Visible = False
                lblCap2.Visible = False
                lblCap3.Visible = False
                lblCap4.Visible = False
                grpCap_Inner.Visible = False

            ' Two channels enable three boxes (txtCap0 to txtCap2), hide txtCap3 and txtCap4 with
            ' their labels, disable txtCap5 to txtCap9 and hide the inner row.
            Case 2 ' 2 Channel
                txtCap0.Enabled = True
                txtCap1.Enabled = True
                txtCap2.Enabled = True
                txtCap3.Visible = False
                txtCap4.Visible = False
                txtCap5.Enabled = False
                txtCap6.Enabled = False
                txtCap7.Enabled = False
                txtCap8.Enabled = False
                txtCap9.Enabled = False
                lblCap3.Visible = False
                lblCap4.Visible = False
                grpCap_Inner.Visible = False

            Case 4
                txtCap0.Enabled = True
                txtCap1.Enabled = True
                txtCap2.Enabled = True
                txtCap3.Enabled = True
                txtCap4.Enabled = True
                txtCap5.Enabled = False
                txtCap6.Enabled = False
                txtCap7.Enabled = False
                txtCap8.Enabled = False
                txtCap9.Enabled = False
                grpCap_Inner.Visible = False

            ' Cases 6 and 7 give the same layout: eight boxes (txtCap0 to txtCap7) usable, txtCap8
            ' and txtCap9 hidden with their labels, and the inner row shown.
            Case 6
                txtCap0.Enabled = True
                txtCap1.Enabled = True
                txtCap2.Enabled = True
                txtCap3.Enabled = True
                txtCap4.Enabled = True
                txtCap5.Enabled = True
                txtCap6.Enabled = True
                txtCap7.Enabled = True
                txtCap8.Visible = False
                txtCap9.Visible = False
                lblCap8.Visible = False
                lblCap9.Visible = False
                grpCap_Inner.Visible = True

            Case 7
                txtCap0.Enabled = True
                txtCap1.Enabled = True
                txtCap2.Enabled = True
                txtCap3.Enabled = True
                txtCap4.Enabled = True
                txtCap5.Enabled = True
                txtCap6.Enabled = True
                txtCap7.Enabled = True
                txtCap8.Visible = False
                txtCap9.Visible = False
                lblCap8.Visible = False
                lblCap9.Visible = False
                grpCap_Inner.Visible = True

            ' Cases 8 and 9 give the same layout and enable all ten boxes.
            Case 8
                txtCap0.Enabled = True
                txtCap1.Enabled = True
                txtCap2.Enabled = True
                txtCap3.Enabled = True
                txtCap4.Enabled = True
                txtCap5.Enabled = True
                txtCap6.Enabled = True
                txtCap7.Enabled = True
                txtCap8.Enabled = True
                txtCap9.Enabled = True
                grpCap_Inner.Visible = True

            Case 9
                txtCap0.Enabled = True
                txtCap1.Enabled = True
                txtCap2.Enabled = True
                txtCap3.Enabled = True
                txtCap4.Enabled = True
                txtCap5.Enabled = True
                txtCap6.Enabled = True
                txtCap7.Enabled = True
                txtCap8.Enabled = True
                txtCap9.Enabled = True
                grpCap_Inner.Visible = True

        End Select

        'Show the selected Decimal Point on the Button
        Select Case Hardware_DP_Int
            Case 1
                btnDP0.BackColor = Color.WhiteSmoke
                btnDP1.BackColor = Color.Orange
                btnDP2.BackColor = Color.WhiteSmoke
                btnDP3.BackColor = Color.WhiteSmoke

            Case 2
                btnDP0.BackColor = Color.WhiteSmoke
                btnDP1.BackColor = Color.WhiteSmoke
                btnDP2.BackColor = Color.Orange
                btnDP3.BackColor = Color.WhiteSmoke

            Case 3
                btnDP0.BackColor = Color.WhiteSmoke
                btnDP1.BackColor = Color.WhiteSmoke
                btnDP2.BackColor = Color.WhiteSmoke
                btnDP3.BackColor = Color.Orange

            ' Any value other than 1, 2 or 3, including 0 or a negative or larger number,
            ' highlights btnDP0.
            Case Else
                btnDP0.BackColor = Color.Orange
                btnDP1.BackColor = Color.WhiteSmoke
                btnDP2.BackColor = Color.WhiteSmoke
                btnDP3.BackColor = Color.WhiteSmoke

        End Select

        'Changing Pages_ID's triggers an update in the main.VB timer
    End Sub
    ''' <summary>
    ''' Shows the bypass page; it does the shared page-switch steps only and adds no page-specific
    ''' setup.
    ''' </summary>
    Private Sub btnBypass_Click(sender As System.Object, e As System.EventArgs) Handles btnBypass.Click
        'Set previous active buttons to default color
        exitTrackMode()

        btnSoftware.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnAlarm.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnBypass.BackColor = Color.Orange
        btnComms.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnCalibrate.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)

        grpBypass.BringToFront()

        'Upload Write_Map (Fix for EPC bug)
        For map_a = 0 To 16
            For map_b = 0 To 110
                Write_Map(map_a, map_b) = Map(map_a, map_b)
            Next
        Next

        Page_ID = 8

        'Changing Pages_ID's triggers an update in the main.VB timer

    End Sub
    ''' <summary>
    ''' Shows the communications page, lists the serial ports and reflects the stored baud rate and
    ''' the run state of communication.
    ''' </summary>
    Private Sub btnComms_Click(sender As System.Object, e As System.EventArgs) Handles btnComms.Click
        Dim Port As String

        'Set previous active buttons to default color
        exitTrackMode()

        btnSoftware.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnAlarm.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnBypass.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnComms.BackColor = Color.Orange
        btnCalibrate.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)

        grpComms.BringToFront()

        'Upload Write_Map (Fix for EPC bug)
        For map_a = 0 To 16
            For map_b = 0 To 110
                Write_Map(map_a, map_b) = Map(map_a, map_b)
            Next
        Next

        'Changing Pages_ID's triggers an update in the main.VB timer
        Page_ID = 9

        'Clear list box
        ListBox1.Items.Clear()

        'Populate ListBox with COM Ports
        For Each Port In My.Computer.Ports.SerialPortNames
            ' The list is cleared first and rebuilt from the ports present at click time, so a
            ' port plugged in later appears only after the page is opened again.
            ListBox1.Items.Add(Port)
        Next

        'Check appropriate radio button
        Select Case BaudRate
            ' A BaudRate outside these five values matches no case and leaves the radio buttons as
            ' they were.
            Case 38400
                Radio38400.Checked = True
                Radio57600.Checked = False
                Radio115.Checked = False
                Radio230.Checked = False
                Radio460.Checked = False
            Case 57600
                Radio38400.Checked = False
                Radio57600.Checked = True
                Radio115.Checked = False
                Radio230.Checked = False
                Radio460.Checked = False
            Case 115200
                Radio38400.Checked = False
                Radio57600.Checked = False
                Radio115.Checked = True
                Radio230.Checked = False
                Radio460.Checked = False
            Case 230400
                Radio38400.Checked = False
                Radio57600.Checked = False
                Radio115.Checked = False
                Radio230.Checked = True
                Radio460.Checked = False
            Case 460800
                Radio38400.Checked = False
                Radio57600.Checked = False
                Radio115.Checked = False
                Radio230.Checked = False
                Radio460.Checked = True
        End Select

        'Set the buttons and matching text
        If ComStartStop = True Then
            ' While communication is running the port list is disabled, so the port selection
            ' cannot be changed until communication stops.
            ListBox1.Enabled = False

            If Language = "English" Then
                Comstartbutton.Text = "Communication Running"
            ElseIf Language = "Espanol" Then
                Comstartbutton.Text = "Comunicaciones trabajando"
            Else
                ' Any Language other than "Espanol" gets the English text, including an empty or
                ' unexpected value.
                Comstartbutton.Text = "Communication Running"
            End If

            Comstartbutton.BackColor = Color.LimeGreen
        Else
            ListBox1.Enabled = True

            If Language = "English" Then
                Comstartbutton.Text = "Communication Not Running"
            ElseIf Language = "Espanol" Then
                Comstartbutton.Text = "Comunicaciones no trabajando"
            Else
                Comstartbutton.Text = "Communication Not Running"
            End If

            Comstartbutton.BackColor = Color.Yellow
        End If

    End Sub
    ''' <summary>
    ''' Unlike the other page buttons this handler does not call exitTrackMode, and it sets Page_ID
    ''' only at the end, so the check below still sees the page being left.
    ''' </summary>
    Private Sub btnCalibrate_Click(sender As System.Object, e As System.EventArgs) Handles btnCalibrate.Click
        btnSoftware.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnAlarm.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnBypass.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnComms.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnCalibrate.BackColor = Color.Orange

        grpCalibration.BringToFront()

        ' The guard makes a second click while already on the calibration page leave the load cell
        ' entries and column states untouched, instead of wiping them.
        If Page_ID <> 7 Then
            'Clear calibration binding textboxes
            txtLRLoad_Cell.Clear()
            txtRRLoad_Cell.Clear()
            txtLFLoad_Cell.Clear()
            txtRFLoad_Cell.Clear()
            txtCH6Load_Cell.Clear()
            txtCH7Load_Cell.Clear()
            txtCH8Load_Cell.Clear()
            txtCH9Load_Cell.Clear()

            calEnableTonnageColumn(True)

            If bStandardCal = True Then
                calEnableNewGainColumn(False)
                calEnableLoadCellColumn(False)
                ' map_TonMode And 2 tests one bit, and Not of the Boolean becomes -1 when mixed
                ' with an integer in Or. For example, a mode of 6 gives 2, which is nonzero. A
                ' mode of 5 with calibration supported gives 0 Or 0 = 0, so the balance gain
                ' column is disabled. Calibration being unsupported always makes it nonzero.
                If ((map_TonMode And 2) Or (Not tonMonitor.bCalibrationSupported)) <> 0 Then
                    calEnableBalGainColumn(True)
                Else
                    calEnableBalGainColumn(False)
                End If
            Else
                ' The non-standard path enables all three editable columns, whatever the mode bits
                ' are.
                calEnableNewGainColumn(True)
                calEnableLoadCellColumn(True)
                calEnableBalGainColumn(True)
            End If
        End If

        'Upload Write_Map (Fix for EPC bug)
        For map_a = 0 To 16
            For map_b = 0 To 110
                Write_Map(map_a, map_b) = Map(map_a, map_b)
            Next
        Next

        'Enable text box, not used in software cal mode
        'This is a work around the map
        If btnSTI.BackColor = Color.Orange Then
            ' The STI button's orange back colour serves as its selected state. Color equality
            ' compares more than the ARGB value, so the button must be set with Color.Orange
            ' itself for this test to match.
            STItxt.Enabled = True
        Else
            STItxt.Enabled = False
        End If

        ' The high byte of map_STINo is the fine part, and the low byte shifted left by 4 is the
        ' coarse part. For example, &H0312 gives fine 3 and coarse &H12 << 4 = 288, so the
        ' displayed value is 291.
        STI_Fine = (map_STINo And &HFF00) >> 8
        STI_Course = (map_STINo And &HFF) << 4
        STI_Value = STI_Course + STI_Fine

        ' The numeric value reaches Text through implicit conversion.
        STItxt.Text = STI_Value

        ' This is evaluated on every visit, as on the alarms page, so a change to Alnolor_User
        ' shows on the next switch.
        If Alnolor_User = True Then
            btnCheckout.Visible = True
        Else
            btnCheckout.Visible = False
        End If

        'Changing Pages_ID's triggers an update in the main.VB timer
        Page_ID = 7
    End Sub
    ''' <summary>
    ''' Raises Write_bits(8) only when leaving calibration (Page_ID 7) while bCaptureMode(1) is set;
    ''' nothing in this file clears the bit again.
    ''' </summary>
    Private Sub exitTrackMode()
        'Exit out of central tracking mode
        If Page_ID = 7 AndAlso bCaptureMode(1) Then
            Write_bits(8) = True
        End If
    End Sub
    ''' <summary>
    ''' Locks navigation while a change is pending: it shows Apply and Cancel, disables every page
    ''' button here and the main form's buttons and panel, and sets bBypass_Poll. It must be paired
    ''' with Configure_Apply_Or_Cancel_Done, or the user stays locked out.
    ''' </summary>
    Private Sub Configure_Apply_Or_Cancel()

        btnApply.Visible = True
        btnCancel.Visible = True
        btnSoftware.Enabled = False
        btnAlarm.Enabled = False
        btnBypass.Enabled = False
        btnComms.Enabled = False
        btnCalibrate.Enabled = False

        Main.btnLogin.Enabled = False
        Main.btnConfigure.Enabled = False
        Main.btnSetpoints.Enabled = False
        Main.btnStatistics.Enabled = False
        Main.btnSignature.Enabled = False
        Main.btnMaximizer.Enabled = False
        Main.btnTonnage.Enabled = False
        Main.Panel1.Enabled = False

        bBypass_Poll = True
    End Sub
    ''' <summary>
    ''' This is the exact inverse of Configure_Apply_Or_Cancel. It re-enables every control without
    ''' any condition, so a button disabled for some other reason is enabled here as well.
    ''' </summary>
    Private Sub Configure_Apply_Or_Cancel_Done()

        btnApply.Visible = False
        btnCancel.Visible = False
        btnSoftware.Enabled = True
        btnBypass.Enabled = True
        btnComms.Enabled = True
        btnAlarm.Enabled = True
        btnCalibrate.Enabled = True

        Main.btnLogin.Enabled = True
        Main.btnConfigure.Enabled = True
        Main.btnSetpoints.Enabled = True
        Main.btnStatistics.Enabled = True
        Main.btnSignature.Enabled = True
        Main.btnMaximizer.Enabled = True
        Main.btnTonnage.Enabled = True
        Main.Panel1.Enabled = True

        bBypass_Poll = False
    End Sub

    ''' <summary>
    ''' It has no Handles clause, so it runs only if attached elsewhere with AddHandler; ReadUserINI
    ''' runs before the change-password pad is shown.
    ''' </summary>
    Private Sub btnChangePass_Click(sender As System.Object, e As System.EventArgs)
        Call ReadUserINI()
        AlphaPad_ChangePass.Show()
        AlphaPad_ChangePass.BringToFront()
    End Sub

End Class
