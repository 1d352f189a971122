' Reads packed register words from the shared Map array and mirrors them onto the Child_Configure
' form, and opens that form as the configuration page. Update_Config_Comms_Screen splits 16-bit
' words into high and low bytes and uses them as status flags and radio-button selectors.
' Exit_Alnolor_Checkout shows the form, snapshots all of Map into Write_Map and loads job settings
' from an INI file. Serial_DataReceived passes serial-port data handling over to the form's UI
' thread.
Imports System.IO
Imports System.IO.File
Imports System.Net.Sockets
Imports SoftwareToolbox.OPCDataControl
Imports SoftwareToolbox.OPCDAL
Imports MySql.Data.MySqlClient
Imports System.Data.SqlServerCe
Imports SoftwareToolbox

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Public Sub Update_Config_Comms_Screen()
        Dim checkBits As Integer
        ' The low byte of this word becomes iBaud_Captured_rate(1) and the high byte stays as the
        ' address. For example, &H0302 gives rate code 2 and address 3.
        iSlim_Captured_Address = Map(5, 4)
        iBaud_Captured_rate(1) = iSlim_Captured_Address And &HFFS
        iSlim_Captured_Address >>= 8
        ' This word is split the same way: the high byte goes to element 2 and the low byte to
        ' element 3. The radio buttons below read element 1, not these two.
        iBaud_Captured_rate(2) = Map(6, 4)   'Baud Rate
        iBaud_Captured_rate(3) = iBaud_Captured_rate(2) And &HFFS
        iBaud_Captured_rate(2) >>= 8
        'If PLC status...
        checkBits = Map(13, 4) >> 8
        ' Only the high byte of Map(13,4) is tested. If bit 0 is clear, PLC settings stay
        ' editable. Otherwise bit 1 decides between connected and not connected, and the fields
        ' are locked in both cases. For example, a high byte of &H03 shows "Connected.".
        If (checkBits And &H1S) = 0 Then
            Child_Configure.lblPLCstatus.Text = "PLC Comms disabled."
            Child_Configure.lblPLCMssg.Visible = False
            Child_Configure.btnPLCupdate.Enabled = True
            Child_Configure.txtPLCIPAddr.Enabled = True
            Child_Configure.cbPLCDeviceNo.Enabled = True
        ElseIf (checkBits And &H2S) > 0 Then
            Child_Configure.lblPLCstatus.Text = "Connected."
            Child_Configure.lblPLCMssg.Visible = True
            Child_Configure.btnPLCupdate.Enabled = False
            Child_Configure.txtPLCIPAddr.Enabled = False
            Child_Configure.cbPLCDeviceNo.Enabled = False
        Else
            Child_Configure.lblPLCstatus.Text = "Not Connected. Check PLC Config."
            Child_Configure.lblPLCMssg.Visible = True
            Child_Configure.btnPLCupdate.Enabled = False
            Child_Configure.txtPLCIPAddr.Enabled = False
            Child_Configure.cbPLCDeviceNo.Enabled = False
        End If
        'Slim Address
        Child_Configure.AddressOfSlimtxt.Text = iSlim_Captured_Address.ToString()
        ' Each branch sets all five buttons explicitly, so exactly one is checked for codes 0 to
        ' 4. Any other code clears every button.
        If iBaud_Captured_rate(1) = 0 Then      '38400
            Child_Configure.Radio38400.Checked = True
            Child_Configure.Radio57600.Checked = False
            Child_Configure.Radio115.Checked = False
            Child_Configure.Radio230.Checked = False
            Child_Configure.Radio460.Checked = False
        ElseIf iBaud_Captured_rate(1) = 1 Then  '57600
            Child_Configure.Radio38400.Checked = False
            Child_Configure.Radio57600.Checked = True
            Child_Configure.Radio115.Checked = False
            Child_Configure.Radio230.Checked = False
            Child_Configure.Radio460.Checked = False
        ElseIf iBaud_Captured_rate(1) = 2 Then  '115200
            Child_Configure.Radio38400.Checked = False
            Child_Configure.Radio57600.Checked = False
            Child_Configure.Radio115.Checked = True
            Child_Configure.Radio230.Checked = False
            Child_Configure.Radio460.Checked = False
        ElseIf iBaud_Captured_rate(1) = 3 Then  '230400
            Child_Configure.Radio38400.Checked = False
            Child_Configure.Radio57600.Checked = False
            Child_Configure.Radio115.Checked = False
            Child_Configure.Radio230.Checked = True
            Child_Configure.Radio460.Checked = False
        ElseIf iBaud_Captured_rate(1) = 4 Then  '460800
            Child_Configure.Radio38400.Checked = False
            Child_Configure.Radio57600.Checked = False
            Child_Configure.Radio115.Checked = False
            Child_Configure.Radio230.Checked = False
            Child_Configure.Radio460.Checked = True
        Else
            Child_Configure.Radio38400.Checked = False
            Child_Configure.Radio57600.Checked = False
            Child_Configure.Radio115.Checked = False
            Child_Configure.Radio230.Checked = False
            Child_Configure.Radio460.Checked = False
        End If
        'BT Comms
        checkBits = CInt(Map(10, 7)) >> 8
        ' The bits are tested in order &H10, &H20, &H40, so the first one set wins. For example, a
        ' high byte of &H30 shows "Pairing...".
        If (checkBits And &H10) > 0 Then
            Child_Configure.lblBTPairStatus.Text = "Pairing..."
        ElseIf (checkBits And &H20) > 0 Then
            Child_Configure.lblBTPairStatus.Text = "Paired!"
        ElseIf (checkBits And &H40) > 0 Then
            Child_Configure.lblBTPairStatus.Text = "Connected."
        Else
            Child_Configure.lblBTPairStatus.Text = ""
        End If

    End Sub

    Public Sub Exit_Alnolor_Checkout()
        ' Write_bits(8) is raised only while capture mode slot 1 is active.
        If bCaptureMode(1) Then Write_bits(8) = True
        Child_Configure.MdiParent = Me
        Child_Configure.Show()
        ' The child form's position is set after Show, which places it over Main_Panel inside the
        ' MDI parent.
        Child_Configure.Left = Main_Panel.Left
        Child_Configure.Top = Main_Panel.Top
        Child_Configure.BringToFront()
        ' Both loop bounds are inclusive, so the copy covers 17 by 111 entries. Write_Map starts
        ' as an exact snapshot of the current Map.
        For map_a = 0 To 16
            For map_b = 0 To 110
                Write_Map(map_a, map_b) = Map(map_a, map_b)
            Next
        Next
        ' If the INI file is missing, the settings are not loaded. The problem is reported three
        ' ways: in a message box, in the monitor window and in the log.
        If My.Computer.FileSystem.FileExists(Data_Dir & "\TalsaRo_Job_Settings.ini") Then
            Configure.ReadJobSettingsINI()
        Else
            MsgBox("Could Not Located Job Settings INI File")
            Write_Monitor_Window("Could Not Located Job Settings INI File")
            Write_Log("Could Not Located Job Settings INI File")
        End If
        ' The Software group is the default tab. Its button is orange and the other tab buttons
        ' are reset to the highlight colour.
        Child_Configure.grpSettings.BringToFront()
        Child_Configure.btnSoftware.BackColor = Color.Orange
        Child_Configure.btnAlarm.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
        Child_Configure.btnBypass.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
        Child_Configure.btnComms.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
        Child_Configure.btnCalibrate.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
        ' Page_ID 5 goes with the Configure button, which is the only main button marked orange
        ' here.
        Page_ID = 5
        btnTonnage.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
        btnSignature.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
        btnSetpoints.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
        btnConfigure.BackColor = Color.Orange
        btnStatistics.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
    End Sub
    Public Sub Alnolor_Checkout_Function()

    End Sub

    Private Sub Serial_DataReceived(sender As Object, e As System.IO.Ports.SerialDataReceivedEventArgs)
        Try
            ' The port raises this event off the UI thread, so GetTheData2 is run through Invoke
            ' on the form's thread. Invoke waits until it finishes. Any exception from it is
            ' caught here and shown in a message box.
            Invoke(New myDelegate(AddressOf GetTheData2))
        Catch x As Exception
            MsgBox("Serial Data Recieved" & x.ToString)
        End Try
    End Sub
End Class
