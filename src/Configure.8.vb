' Handlers for a configuration form: they restore or persist option fields, set the decimal place
' and the tonnage mode inside one packed integer word, and toggle per-channel alarm stop buttons.
' The decimal-place and tonnage handlers read the current word from Map, rewrite only one byte of
' it into Write_Map, raise a Write_bits flag, and then log the change to the monitor window and
' the log. The tonnage handlers can then save the new mode to the loaded job, depending on the
' Job_Settings(1) policy. The alarm buttons flip an Alarm_Status entry and then call
' Configure_Apply_Or_Cancel, while Cancel and focus loss clear bBypass_Poll.
Imports System.IO
Imports System.IO.Directory
Imports System.Globalization

Partial Public Class Configure
    Inherits System.Windows.Forms.Form

#Region "Empty Controls"

    ''' <summary>
    ''' Discards unsaved edits. When Page_ID is 5 it copies the stored Software_* values back into
    ''' the app, label and checkbox controls and clears their highlight colours. It then reloads the
    ''' INI options and clears bBypass_Poll for every page.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Only page 5 is restored field by field. Any other Page_ID skips straight to the
            ' shared cleanup below.
            Select Case Page_ID
                Case 5
                    txtMaximizerApp.Text = Software_App_Name
                    txtSigSaveDirectory.Text = Software_Sig_Dir
                    txtMaximizerApp.BackColor = Color.White
                    txtMaximizerLabel.Text = Software_App_Label
                    txtMaximizerLabel.BackColor = Color.White
                    txtChannel0_Label.Text = Software_Corner_Name(0)
                    txtChannel0_Label.BackColor = Color.White
                    txtChannel1_Label.Text = Software_Corner_Name(1)
                    txtChannel1_Label.BackColor = Color.White
                    txtChannel2_Label.Text = Software_Corner_Name(2)
                    txtChannel2_Label.BackColor = Color.White
                    txtChannel3_Label.Text = Software_Corner_Name(3)
                    txtChannel3_Label.BackColor = Color.White
                    txtChannel4_Label.Text = Software_Corner_Name(4)
                    txtChannel4_Label.BackColor = Color.White
                    chkEnableVirtualKeypad.Checked = Software_Keypad
                    ' Checkboxes go back to the system Control colour rather than white, which
                    ' matches the form background instead of a text box.
                    chkEnableVirtualKeypad.BackColor = Color.FromKnownColor(KnownColor.Control)
                    chkDataLogging.Checked = Software_Data_Log
                    chkDataLogging.BackColor = Color.FromKnownColor(KnownColor.Control)
                    chkSetupDataEntry.Checked = Software_Setup_Data
                    chkSetupDataEntry.BackColor = Color.FromKnownColor(KnownColor.Control)
                    chkOperatorResetAlarms.Checked = Software_Operator_Reset
                    chkOperatorResetAlarms.BackColor = Color.FromKnownColor(KnownColor.Control)
                    chkResetAlarmsPass.Checked = Software_Reset_Without_Pass
                    chkResetAlarmsPass.BackColor = Color.FromKnownColor(KnownColor.Control)
                    chkExitWoutPwd.Checked = Software_Exit_Without_Pass
                    chkExitWoutPwd.BackColor = Color.FromKnownColor(KnownColor.Control)
                    chkExternalJob.Checked = Software_External_Management
                    chkExternalJob.BackColor = Color.FromKnownColor(KnownColor.Control)
                    chkExternalApp.Checked = Software_External_App
                    chkExternalApp.BackColor = Color.FromKnownColor(KnownColor.Control)
            End Select
            ' The apply/cancel state is finished first, then options are reloaded from the INI,
            ' and polling is resumed last.
            Configure_Apply_Or_Cancel_Done()
            Load_Config_Options_INI()
            bBypass_Poll = False
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' KCode is a String, but it is compared against numbers, so VB converts it numerically before
    ''' each comparison. It returns False (do not trap) for ASCII digit codes 48–57, backspace (8)
    ''' and '.' (46), and True for every other code.
    ''' </summary>
    Private Function TrapKey(ByVal KCode As String) As Boolean
        If (KCode >= 48 And KCode <= 57) Or KCode = 8 Or KCode = 46 Then
            TrapKey = False
        Else
            TrapKey = True
        End If
    End Function

    ''' <summary>
    ''' Shared Leave handler for the text fields: it drops the edit highlight and clears
    ''' bBypass_Poll once the user leaves a field.
    ''' </summary>
    Private Sub Control_NoFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSigSaveDirectory.Leave, txtSigLimit.Leave, txtMaximizerApp.Leave, txtMaximizerLabel.Leave, txtChannel0_Label.Leave, txtChannel1_Label.Leave, txtChannel2_Label.Leave, txtChannel3_Label.Leave, txtChannel4_Label.Leave, txtChannel5_Label.Leave, txtChannel6_Label.Leave, txtChannel7_Label.Leave, txtChannel8_Label.Leave, txtChannel9_Label.Leave, txtSlide_Inner_Label.Leave, txtSlide_Outer_Label.Leave, txtNetwork_IP.Leave, txtNetwork_Pathname.Leave, txtNetwork_Pressname.Leave, txtNetwork_DBUsername.Leave, txtNetwork_DBPassword.Leave, txtPress_Label.Leave
        ' Late-bound property set on the sender; this works for any control in the Handles list
        ' because each one has a BackColor.
        sender.backcolor = Color.White
        bBypass_Poll = False
    End Sub

#End Region


    ''' <summary>
    ''' Selects 0 decimal places. It highlights only this button of the four and writes 0 into the
    ''' low byte of the packed settings word, keeping the high byte.
    ''' </summary>
    Private Sub btnDP0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDP0.Click
        Try
            btnDP0.BackColor = Color.Orange
            btnDP1.BackColor = Color.WhiteSmoke
            btnDP2.BackColor = Color.WhiteSmoke
            btnDP3.BackColor = Color.WhiteSmoke

            Dim Out_Value As Integer = 0
            Dim TempTons As Integer = 0
            ' The settings word lives at Map(1, 7) when bRev2 is set and at Map(0, 0) otherwise,
            ' and each is written back to the same slot in Write_Map.
            If bRev2 Then
                Out_Value = Map(1, 7)    'Get Current Value
                ' Masking with &HFF00 keeps the high byte and clears the low byte. For example,
                ' &H0203 becomes &H0200, and adding 0 gives &H0200.
                TempTons = Out_Value And &HFF00    'Save Tonnage Mode
                Out_Value = 0 + TempTons   'Combine Old and New Tonnage Mode
                Write_Map(1, 7) = Out_Value  'Write Out New Value
            Else
                Out_Value = Map(0, 0)    'Get Current Value
                TempTons = Out_Value And &HFF00    'Save Tonnage Mode
                Out_Value = 0 + TempTons 'Combine Old and New Tonnage Mode
                Write_Map(0, 0) = Out_Value  'Write Out New Value
            End If

            Write_bits(25) = True   'Flag Slow Data To Write

            ' Language picks the message text, and any value other than "Espanol" falls back to
            ' English.
            Select Case Language
                Case "English"
                    Write_Monitor_Window("Decimal place set to 0")
                    Write_Log("Decimal place set to 0")
                Case "Espanol"
                    Write_Monitor_Window("Punto decimal ajustado a 0")
                    Write_Log("Punto decimal ajustado a 0")
                Case Else
                    Write_Monitor_Window("Decimal place set to 0")
                    Write_Log("Decimal place set to 0")
            End Select
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the 0 handler, but the low byte becomes 1.
    ''' </summary>
    Private Sub btnDP1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDP1.Click
        Try
            btnDP0.BackColor = Color.WhiteSmoke
            btnDP1.BackColor = Color.Orange
            btnDP2.BackColor = Color.WhiteSmoke
            btnDP3.BackColor = Color.WhiteSmoke

            Dim Out_Value As Integer = 0
            Dim TempTons As Integer = 0
            If bRev2 Then
                Out_Value = Map(1, 7)    'Get Current Value
                TempTons = Out_Value And &HFF00    'Save Tonnage Mode
                ' Example: a current word of &H0203 is masked to &H0200, and adding 1 gives
                ' &H0201.
                Out_Value = 1 + TempTons 'Combine Old and New Tonnage Mode
                Write_Map(1, 7) = Out_Value  'Write Out New Value
            Else
                Out_Value = Map(0, 0)    'Get Current Value
                TempTons = Out_Value And &HFF00    'Save Tonnage Mode
                Out_Value = 1 + TempTons 'Combine Old and New Tonnage Mode
                Write_Map(0, 0) = Out_Value  'Write Out New Value
            End If

            Write_bits(25) = True   'Flag Slow Data To Write

            Select Case Language
                Case "English"
                    Write_Monitor_Window("Decimal place set to 1")
                    Write_Log("Decimal place set to 1")
                Case "Espanol"
                    Write_Monitor_Window("Punto decimal ajustado a 1")
                    Write_Log("Punto decimal ajustado a 1")
                Case Else
                    Write_Monitor_Window("Decimal place set to 1")
                    Write_Log("Decimal place set to 1")
            End Select
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the 0 handler, but the low byte becomes 2.
    ''' </summary>
    Private Sub btnDP2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDP2.Click
        Try
            btnDP0.BackColor = Color.WhiteSmoke
            btnDP1.BackColor = Color.WhiteSmoke
            btnDP2.BackColor = Color.Orange
            btnDP3.BackColor = Color.WhiteSmoke

            Dim Out_Value As Integer = 0
            Dim TempTons As Integer = 0
            If bRev2 Then
                Out_Value = Map(1, 7)    'Get Current Value
                TempTons = Out_Value And &HFF00    'Save Tonnage Mode
                ' Example: a current word of &H0100 stays &H0100 after masking, and adding 2 gives
                ' &H0102.
                Out_Value = 2 + TempTons  'Combine Old and New Tonnage Mode
                Write_Map(1, 7) = Out_Value  'Write Out New Value
            Else
                Out_Value = Map(0, 0)    'Get Current Value
                TempTons = Out_Value And &HFF00    'Save Tonnage Mode
                Out_Value = 2 + TempTons 'Combine Old and New Tonnage Mode
                Write_Map(0, 0) = Out_Value  'Write Out New Value
            End If

            Write_bits(25) = True   'Flag Slow Data To Write

            Select Case Language
                Case "English"
                    Write_Monitor_Window("Decimal place set to 2")
                    Write_Log("Decimal place set to 2")
                Case "Espanol"
                    Write_Monitor_Window("Punto decimal ajustado a 2")
                    Write_Log("Punto decimal ajustado a 2")
                Case Else
                    Write_Monitor_Window("Decimal place set to 2")
                    Write_Log("Decimal place set to 2")
            End Select
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Same as the 0 handler, but the low byte becomes 3.
    ''' </summary>
    Private Sub btnDP3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDP3.Click
        Try
            btnDP0.BackColor = Color.WhiteSmoke
            btnDP1.BackColor = Color.WhiteSmoke
            btnDP2.BackColor = Color.WhiteSmoke
            btnDP3.BackColor = Color.Orange

            Dim Out_Value As Integer = 0
            Dim TempTons As Integer = 0
            If bRev2 Then
                Out_Value = Map(1, 7)    'Get Current Value
                TempTons = Out_Value And &HFF00    'Save Tonnage Mode
                ' Example: a current word of &H0201 is masked to &H0200, and adding 3 gives
                ' &H0203. Values up to &HFF fit without touching the high byte.
                Out_Value = 3 + TempTons 'Combine Old and New Tonnage Mode
                Write_Map(1, 7) = Out_Value  'Write Out New Value
            Else
                Out_Value = Map(0, 0)    'Get Current Value
                TempTons = Out_Value And &HFF00    'Save Tonnage Mode
                Out_Value = 3 + TempTons 'Combine Old and New Tonnage Mode
                Write_Map(0, 0) = Out_Value  'Write Out New Value
            End If

            Write_bits(25) = True   'Flag Slow Data To Write

            Select Case Language
                Case "English"
                    Write_Monitor_Window("Decimal place set to 3")
                    Write_Log("Decimal place set to 3")
                Case "Espanol"
                    Write_Monitor_Window("Punto decimal ajustado a 3")
                    Write_Log("Punto decimal ajustado a 3")
                Case Else
                    Write_Monitor_Window("Decimal place set to 3")
                    Write_Log("Decimal place set to 3")
            End Select
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets tonnage mode Standard. It highlights this mode button, enables the channel group,
    ''' rewrites the high byte of Map(1, 7) to 00, zeroes Write_Map(2, 7), and then applies the
    ''' job-save policy.
    ''' </summary>
    Private Sub btnStandard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStandard.Click
        Try
            btnStandard.BackColor = Color.Orange
            btnSTI.BackColor = Color.WhiteSmoke
            btnTFP.BackColor = Color.WhiteSmoke
            btnFirstLevel.BackColor = Color.WhiteSmoke
            btnServo.BackColor = Color.WhiteSmoke
            btnMultiStrike.BackColor = Color.WhiteSmoke

            ' Standard mode leaves the channel count editable, while STI disables it.
            gbChannels.Enabled = True

            Write_Map(1, 7) = Map(1, 7)    'Get Current Value
            Parse_Return = Map(1, 7)
            ' Hex gives no leading zeros, so the string is left-padded to four digits and
            ' character positions 3–4 always hold the low byte.
            Hex_Value(0) = Hex(Parse_Return)
            Select Case Hex_Value(0).Length
                Case 4
                Case 3
                    Hex_Value(0) = "0" & Hex_Value(0)
                Case 2
                    Hex_Value(0) = "00" & Hex_Value(0)
                Case 1
                    Hex_Value(0) = "000" & Hex_Value(0)
                Case 0
                    Hex_Value(0) = "0000"
            End Select
            ' Example: Map(1, 7) = &H0102 gives "102", which is padded to "0102", and Mid takes
            ' "02".
            Hex_Value(1) = Mid(Hex_Value(0), 3, 2)
            ' Prefixing "00" makes the high byte 0 and keeps the low byte. "0102" therefore
            ' becomes "0002", which parses to 2.
            Hex_Value(2) = "00" & Hex_Value(1)
            Write_Monitor_Window("Tonnage Mode set to Standard")
            Write_Log("Tonnage Mode set to Standard")

            Write_Map(1, 7) = Integer.Parse(Hex_Value(2), NumberStyles.HexNumber)
            Write_bits(25) = True   'Flag Slow Data To Write

            ' Standard writes 0 to slot (2, 7), and its separate flag (bit 23) is raised so that
            ' slot is sent too.
            Write_Map(2, 7) = 0
            Write_bits(23) = True   'Flag Slow Data To Write

            ' "Prompt" asks before saving to the job, "Always" saves without asking, and any other
            ' value never saves.
            If Job_Settings(1) = "Prompt" Then
                ' A non-empty Job_Setpoints(199) is what counts as a loaded job here. When it is
                ' empty, the user is told that nothing can be saved.
                If Len(Job_Setpoints(199)) > 0 Then
                    ' The prompt names the job by number or by name, depending on Job_Settings(0).
                    If Job_Settings(0) = "Number" Then
                        Result = MessageBox.Show("Do you want to save these settings to current job " & Main.txtJobNumber.Text, "Save Job Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Else
                        Result = MessageBox.Show("Do you want to save these settings to current job " & Main.txtJobName.Text, "Save Job Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If
                    If Result = Windows.Forms.DialogResult.Yes Then
                        Job_Update_Job_Setting("Tonnage_Mode", "STANDARD")
                    End If
                Else
                    MessageBox.Show("Can't update setpoints. No job loaded.", "Can't update setpoints.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                If Job_Settings(1) = "Always" Then
                    If Len(Job_Setpoints(199)) > 0 Then
                        Job_Update_Job_Setting("Tonnage_Mode", "STANDARD")
                    Else
                        MessageBox.Show("Can't update setpoints. No job loaded.", "Can't update setpoints.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sets tonnage mode STI. It runs only when iNum_Channels equals 9; any other count shows the
    ''' notice and returns before any colours or map values change.
    ''' </summary>
    Private Sub btnSTI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSTI.Click
        If iNum_Channels <> 9 Then
            Select Case Language
                Case "English"
                    MessageBox.Show("STI Mode Requires 8 Channels." & vbNewLine & "You Must First Change Channels to 8", "Attention!", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case "Espanol"
                    MessageBox.Show("El modo STI requiere 8 canales." & vbNewLine & "Primero debe cambiar los canales a 8", "atención", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case Else
                    MessageBox.Show("STI Mode Requires 8 Channels." & vbNewLine & "You Must First Change Channels to 8", "Attention!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select

            Exit Sub
        End If
        Try
            btnStandard.BackColor = Color.WhiteSmoke
            btnSTI.BackColor = Color.Orange
            btnTFP.BackColor = Color.WhiteSmoke
            btnFirstLevel.BackColor = Color.WhiteSmoke
            btnServo.BackColor = Color.WhiteSmoke
            btnMultiStrike.BackColor = Color.WhiteSmoke

            ' STI disables the channel group so the channel count cannot be changed while this
            ' mode is selected.
            gbChannels.Enabled = False

            Write_Map(1, 7) = Map(1, 7)    'Get Current Value
            Parse_Return = Map(1, 7)
            Hex_Value(0) = Hex(Parse_Return)
            Select Case Hex_Value(0).Length
                Case 4
                Case 3
                    Hex_Value(0) = "0" & Hex_Value(0)
                Case 2
                    Hex_Value(0) = "00" & Hex_Value(0)
                Case 1
                    Hex_Value(0) = "000" & Hex_Value(0)
                Case 0
                    Hex_Value(0) = "0000"
            End Select
            Hex_Value(1) = Mid(Hex_Value(0), 3, 2)
            ' High byte 01: "0002" becomes "0102", which parses to &H102 = 258.
            Hex_Value(2) = "01" & Hex_Value(1)
            Write_Monitor_Window("Tonnage Mode set to STI")
            Write_Log("Tonnage Mode set to STI")

            Write_Map(1, 7) = Integer.Parse(Hex_Value(2), NumberStyles.HexNumber)
            Write_bits(25) = True   'Flag Slow Data To Write

            ' STI writes &H100 to slot (2, 7), where Standard writes 0.
            Write_Map(2, 7) = &H100
            Write_bits(23) = True   'Flag Slow Data To Write

            If Job_Settings(1) = "Prompt" Then
                If Len(Job_Setpoints(199)) > 0 Then
                    If Job_Settings(0) = "Number" Then
                        Result = MessageBox.Show("Do you want to save these settings to current job " & Main.txtJobNumber.Text, "Save Job Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Else
                        Result = MessageBox.Show("Do you want to save these settings to current job " & Main.txtJobName.Text, "Save Job Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If
                    If Result = Windows.Forms.DialogResult.Yes Then
                        ' The job record stores the mode as the text "STI", the same token passed
                        ' for Standard and TFP.
                        Job_Update_Job_Setting("Tonnage_Mode", "STI")
                    End If
                Else
                    MessageBox.Show("Can't update setpoints. No job loaded.", "Can't update setpoints.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                If Job_Settings(1) = "Always" Then
                    If Len(Job_Setpoints(199)) > 0 Then
                        Job_Update_Job_Setting("Tonnage_Mode", "STI")
                    Else
                        MessageBox.Show("Can't update setpoints. No job loaded.", "Can't update setpoints.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Sets tonnage mode TFP with high byte 02. The channel group is enabled and no channel-count
    ''' check is made.
    ''' </summary>
    Private Sub btnTFP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTFP.Click
        Try
            btnStandard.BackColor = Color.WhiteSmoke
            btnSTI.BackColor = Color.WhiteSmoke
            btnTFP.BackColor = Color.Orange
            btnFirstLevel.BackColor = Color.WhiteSmoke
            btnServo.BackColor = Color.WhiteSmoke
            btnMultiStrike.BackColor = Color.WhiteSmoke

            gbChannels.Enabled = True

            Write_Map(1, 7) = Map(1, 7)    'Get Current Value
            Parse_Return = Map(1, 7)
            Hex_Value(0) = Hex(Parse_Return)
            Select Case Hex_Value(0).Length
                Case 4
                Case 3
                    Hex_Value(0) = "0" & Hex_Value(0)
                Case 2
                    Hex_Value(0) = "00" & Hex_Value(0)
                Case 1
                    Hex_Value(0) = "000" & Hex_Value(0)
                Case 0
                    Hex_Value(0) = "0000"
            End Select
            Hex_Value(1) = Mid(Hex_Value(0), 3, 2)
            ' Example: a low byte of "05" gives "0205", which is &H205 = 517.
            Hex_Value(2) = "02" & Hex_Value(1)
            Write_Monitor_Window("Tonnage Mode set to TFP")
            Write_Log("Tonnage Mode set to TFP")

            ' Unlike Standard and STI, TFP writes only slot (1, 7) and flag 25, and leaves slot
            ' (2, 7) and flag 23 untouched.
            Write_Map(1, 7) = Integer.Parse(Hex_Value(2), NumberStyles.HexNumber)
            Write_bits(25) = True   'Flag Slow Data To Write

            If Job_Settings(1) = "Prompt" Then
                If Len(Job_Setpoints(199)) > 0 Then
                    If Job_Settings(0) = "Number" Then
                        Result = MessageBox.Show("Do you want to save these settings to current job " & Main.txtJobNumber.Text, "Save Job Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    Else
                        Result = MessageBox.Show("Do you want to save these settings to current job " & Main.txtJobName.Text, "Save Job Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If
                    If Result = Windows.Forms.DialogResult.Yes Then
                        Job_Update_Job_Setting("Tonnage_Mode", "TFP")
                    End If
                Else
                    MessageBox.Show("Can't update setpoints. No job loaded.", "Can't update setpoints.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                If Job_Settings(1) = "Always" Then
                    If Len(Job_Setpoints(199)) > 0 Then
                        Job_Update_Job_Setting("Tonnage_Mode", "TFP")
                    Else
                        MessageBox.Show("Can't update setpoints. No job loaded.", "Can't update setpoints.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Private Sub cbLookup_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs)
        WriteJobSettingsINI()
    End Sub
    ''' <summary>
    ''' Committing a new selection in either combo box immediately rewrites the job settings INI;
    ''' there is no separate apply step.
    ''' </summary>
    Private Sub cbSave_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbSave.SelectionChangeCommitted
        WriteJobSettingsINI()
    End Sub
    Private Sub cbLogin_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbLogin.SelectionChangeCommitted
        WriteJobSettingsINI()
    End Sub

    ''' <summary>
    ''' Opens the file picker on the folder and file name currently in the app path box; the chosen
    ''' path is taken in the FileOk handler.
    ''' </summary>
    Private Sub btnBrowseAppPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseAppPath.Click
        Dim strPath As String
        Dim strFileName As String
        Dim tFile As FileInfo

        ' FileInfo is built from the current text only to split it into directory and name; the
        ' file does not have to exist for this.
        tFile = My.Computer.FileSystem.GetFileInfo(txtMaximizerApp.Text)
        strPath = tFile.DirectoryName
        strFileName = tFile.Name

        'Set OpenFileDialog to starting location
        OpenAppDialog.InitialDirectory = strPath
        OpenAppDialog.FileName = strFileName

        OpenAppDialog.ShowDialog()
    End Sub

    ''' <summary>
    ''' Accepting the dialog stores the new path, marks the box as changed, logs the change, and
    ''' writes the software INI straight away.
    ''' </summary>
    Private Sub OpenAppDialog_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenAppDialog.FileOk
        Try
            txtMaximizerApp.Text = OpenAppDialog.FileName
            ' Tag = 1 marks this text box as modified.
            txtMaximizerApp.Tag = 1
            Write_Monitor_Window("External application changed to " & txtMaximizerApp.Text)
            Write_Log("External application changed to " & txtMaximizerApp.Text)
            WriteSoftwareINI()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Toggles the stop behaviour for entry (0, 0). If the flag is True it becomes False and the
    ''' button shows red with the Alarm_btn_Immediate text; if it is False it becomes True and the
    ''' button shows yellow with the Alarm_btn_Top text.
    ''' </summary>
    Private Sub btnCap_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_Stop.Click
        If Alarm_Status(0, 0, 9) = True Then
            btnCap_Stop.BackColor = Color.Red
            btnCap_Stop.Text = Alarm_btn_Immediate
            Alarm_Status(0, 0, 9) = False
        Else
            btnCap_Stop.BackColor = Color.Yellow
            btnCap_Stop.Text = Alarm_btn_Top
            Alarm_Status(0, 0, 9) = True
        End If
        ' Every alarm-button handler ends by calling Configure_Apply_Or_Cancel after the flag has
        ' flipped.
        Configure_Apply_Or_Cancel()
    End Sub

    ''' <summary>
    ''' Same toggle as above, but on first index 5 rather than 0, for the CH59 button.
    ''' </summary>
    Private Sub btnCap_Stop_CH59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCap_Stop_CH59.Click
        If Alarm_Status(5, 0, 9) = True Then
            btnCap_Stop_CH59.BackColor = Color.Red
            btnCap_Stop_CH59.Text = Alarm_btn_Immediate
            Alarm_Status(5, 0, 9) = False
        Else
            btnCap_Stop_CH59.BackColor = Color.Yellow
            btnCap_Stop_CH59.Text = Alarm_btn_Top
            Alarm_Status(5, 0, 9) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub

    ''' <summary>
    ''' Same toggle on entry (0, 2, 9).
    ''' </summary>
    Private Sub btnCCM_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCCM_Stop.Click
        If Alarm_Status(0, 2, 9) = True Then
            btnCCM_Stop.BackColor = Color.Red
            btnCCM_Stop.Text = Alarm_btn_Immediate
            Alarm_Status(0, 2, 9) = False
        Else
            btnCCM_Stop.BackColor = Color.Yellow
            btnCCM_Stop.Text = Alarm_btn_Top
            Alarm_Status(0, 2, 9) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub

    ''' <summary>
    ''' Same toggle on entry (5, 2, 9), the CH59 counterpart of the button above.
    ''' </summary>
    Private Sub btnCCM_Stop_CH59_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCCM_Stop_CH59.Click
        If Alarm_Status(5, 2, 9) = True Then
            btnCCM_Stop_CH59.BackColor = Color.Red
            btnCCM_Stop_CH59.Text = Alarm_btn_Immediate
            Alarm_Status(5, 2, 9) = False
        Else
            btnCCM_Stop_CH59.BackColor = Color.Yellow
            btnCCM_Stop_CH59.Text = Alarm_btn_Top
            Alarm_Status(5, 2, 9) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub

    ''' <summary>
    ''' Same toggle on entry (0, 1, 9). The red/Immediate and yellow/Top pairing matches the other
    ''' alarm buttons.
    ''' </summary>
    Private Sub btnHighS_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHighS_Stop.Click
        If Alarm_Status(0, 1, 9) = True Then
            btnHighS_Stop.BackColor = Color.Red
            btnHighS_Stop.Text = Alarm_btn_Immediate
            Alarm_Status(0, 1, 9) = False
        Else
            btnHighS_Stop.BackColor = Color.Yellow
            btnHighS_Stop.Text = Alarm_btn_Top
            Alarm_Status(0, 1, 9) = True
        End If
        Configure_Apply_Or_Cancel()
    End Sub
End Class
