' Saves and reloads the settings edited on this configuration form. Each text field turns yellow
' on click, where the on-screen keypad may also open, and on Enter it writes the settings, turns
' white again and logs the change. The job-settings and OPC sections each have a write method that
' overwrites an INI file in Data_Dir and then calls its read method, so the shared variables
' always come from what was just saved. The Initialize methods put default values on the form
' before writing them. Checkboxes for the network, external application, OPC and HardHit saving
' enable or disable the related controls and save the settings straight away.
Imports System.Data.OleDb
Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class Configure
    Inherits System.Windows.Forms.Form

#Region "External Application Interface"

    ''' <summary>
    ''' When Software_Keypad is true, the AlphaPad keypad opens already loaded with the field's
    ''' current text, fully selected, and its Tag is set to 11. Every keypad handler in this form
    ''' uses a different Tag number. The field turns yellow whether or not the keypad opens.
    ''' </summary>
    Private Sub txtServiceName_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtServiceName.MouseDown

        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 11
            AlphaPad.txtEntry.Text = txtServiceName.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        ' Yellow means the field may hold an edit that is not saved yet. Only the Enter branch of
        ' a KeyPress handler turns it white again.
        txtServiceName.BackColor = Color.Yellow

    End Sub
#End Region

#Region "External Application Service"
    Private Sub txtService_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtService.MouseDown

        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 12
            AlphaPad.txtEntry.Text = txtService.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtService.BackColor = Color.Yellow

    End Sub
    ''' <summary>
    ''' Every key press marks the field yellow. Only Enter (character code 13) saves all software
    ''' settings through WriteSoftwareINI, clears the mark and logs the new value.
    ''' </summary>
    Private Sub txtService_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtService.KeyPress

        txtService.BackColor = Color.Yellow
        If (Asc(e.KeyChar) = 13) Then
            WriteSoftwareINI()
            txtService.BackColor = Color.White
            ' Marking Enter as handled stops the TextBox from processing it any further once it
            ' has been used to save.
            e.Handled = True
            Write_Monitor_Window("External application service changed to " & txtService.Text)
            Write_Log("External application service changed to " & txtService.Text)
        End If

    End Sub
#End Region

#Region "Job Setting"
    ''' <summary>
    ''' Opening the StreamWriter with append set to False replaces the whole file each time. The
    ''' writer is created before the Try, so an error while opening it goes to the caller and not to
    ''' this message box.
    ''' </summary>
    Sub WriteJobSettingsINI()

        Dim file As New System.IO.StreamWriter(Data_Dir & "\TalsaRo_Job_Settings.ini", False)

        Try

            file.WriteLine("[Settings]")
            ' Lookup is always written as Name, whatever value Job_Settings(0) holds.
            file.WriteLine("Lookup=Name")
            file.WriteLine("Save=" & cbSave.SelectedItem)
            file.WriteLine("Login=" & cbLogin.SelectedItem)
            file.Close()
            ' Re-reading straight after the write loads Job_Settings from the file on disk, so the
            ' array matches what was saved.
            ReadJobSettingsINI()

        Catch ex As Exception
            MessageBox.Show("Write Job Settings Error", "Job Settings Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    ''' <summary>
    ''' Defaults are held in Job_Settings and shown in the two combo boxes. WriteJobSettingsINI then
    ''' saves the SelectedItem of each combo, and its read-back overwrites Job_Settings with
    ''' whatever the file now holds.
    ''' </summary>
    Sub InitializeJobSettingsINI()

        Job_Settings(0) = "Name"
        Job_Settings(1) = "Always"
        Job_Settings(2) = "Setup"

        cbSave.Text = Job_Settings(1)
        cbLogin.Text = Job_Settings(2)

        WriteJobSettingsINI()

    End Sub

    ''' <summary>
    ''' Loads the three keys of the [Settings] section into Job_Settings indices 0 to 2. Lookup,
    ''' Save and Login each use their own 128-space buffer, and an empty default is used when a key
    ''' is missing.
    ''' </summary>
    Sub ReadJobSettingsINI()

        Dim FILEPATH As String
        Dim SectionName As String
        Dim Key As String
        Dim [DEFAULT] As String = ""
        Dim VALUE(2) As String

        Try

            FILEPATH = Data_Dir & "\TalsaRo_Job_Settings.ini"

            VALUE(0) = Space(128)
            VALUE(1) = Space(128)
            VALUE(2) = Space(128)

            SectionName = "Settings"
            Key = "Lookup"

            GetPrivateProfileString(SectionName, Key, [DEFAULT], VALUE(0), 128, FILEPATH)
            ' Left keeps the trimmed length minus one characters, so the last non-space character
            ' in the buffer is dropped. For example, a trimmed buffer of 7 characters gives 6. If
            ' the trimmed buffer is empty, the length passed is -1, and the exception that follows
            ' is shown by the Catch below.
            Job_Settings(0) = Microsoft.VisualBasic.Left(VALUE(0), (VALUE(0).Trim.Length - 1))

            Key = "Save"

            GetPrivateProfileString(SectionName, Key, [DEFAULT], VALUE(1), 128, FILEPATH)
            Job_Settings(1) = Microsoft.VisualBasic.Left(VALUE(1), (VALUE(1).Trim.Length - 1))

            Key = "Login"

            GetPrivateProfileString(SectionName, Key, [DEFAULT], VALUE(2), 128, FILEPATH)
            Job_Settings(2) = Microsoft.VisualBasic.Left(VALUE(2), (VALUE(2).Trim.Length - 1))

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub
#End Region

#Region "Slide Labels"
    Private Sub txtSlide_Outer_Label_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSlide_Outer_Label.MouseDown

        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 13
            AlphaPad.txtEntry.Text = txtSlide_Outer_Label.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtSlide_Outer_Label.BackColor = Color.Yellow

    End Sub
    Private Sub txtSlide_Inner_Label_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSlide_Inner_Label.MouseDown

        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 14
            AlphaPad.txtEntry.Text = txtSlide_Inner_Label.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtSlide_Inner_Label.BackColor = Color.Yellow

    End Sub
    Private Sub txtSlide_Outer_Label_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSlide_Outer_Label.KeyPress

        txtSlide_Outer_Label.BackColor = Color.Yellow
        If (Asc(e.KeyChar) = 13) Then
            WriteSoftwareINI()
            txtSlide_Outer_Label.BackColor = Color.White
            e.Handled = True

            ' Language picks the message text. Any value other than English or Espanol falls back
            ' to the English text.
            If Language = "English" Then
                Write_Monitor_Window("Outer slide label changed to " & txtSlide_Outer_Label.Text)
                Write_Log("Outer slide label changed to " & txtSlide_Outer_Label.Text)
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Etiqueta de Slide de afuera cambiada a " & txtSlide_Outer_Label.Text)
                Write_Log("Etiqueta de Slide de afuera cambiada a " & txtSlide_Outer_Label.Text)
            Else
                Write_Monitor_Window("Outer slide label changed to " & txtSlide_Outer_Label.Text)
                Write_Log("Outer slide label changed to " & txtSlide_Outer_Label.Text)
            End If

        End If

    End Sub
    Private Sub txtSlide_Inner_Label_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSlide_Inner_Label.KeyPress

        txtSlide_Inner_Label.BackColor = Color.Yellow
        If (Asc(e.KeyChar) = 13) Then
            WriteSoftwareINI()
            txtSlide_Inner_Label.BackColor = Color.White
            e.Handled = True

            If Language = "English" Then
                Write_Monitor_Window("Inner slide label changed to " & txtSlide_Inner_Label.Text)
                Write_Log("Inner slide label changed to " & txtSlide_Inner_Label.Text)
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Etiqueta de Slide de adentro cambiada a " & txtSlide_Inner_Label.Text)
                Write_Log("Etiqueta de Slide de adentro cambiada a " & txtSlide_Inner_Label.Text)
            Else
                Write_Monitor_Window("Inner slide label changed to " & txtSlide_Inner_Label.Text)
                Write_Log("Inner slide label changed to " & txtSlide_Inner_Label.Text)
            End If

        End If

    End Sub
#End Region

#Region "Network"
    ''' <summary>
    ''' The Click handler runs only for user clicks. Enabling the network turns on its connection
    ''' fields and status label, and disabling it turns them off. The settings are saved in both
    ''' cases.
    ''' </summary>
    Private Sub chkNetwork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNetwork.Click

        If chkNetwork.Checked = True Then
            Write_Monitor_Window("Network enabled")
            Write_Log("Network enabled")
            btnNetwork_TestConnection.Enabled = True
            txtNetwork_Pathname.Enabled = True
            txtNetwork_IP.Enabled = True
            txtNetwork_DBUsername.Enabled = True
            txtNetwork_DBPassword.Enabled = True
            txtNetwork_Pressname.Enabled = True
            lblNetwork_Status.Visible = True
            ' While the network is on, HardHit saving is unchecked and locked. Setting Checked in
            ' code does not raise chkSaveHardhit_Click, so Software_Save_Hardhit is not changed
            ' here.
            chkSaveHardhit.Checked = False
            chkSaveHardhit.Enabled = False
        Else
            Write_Monitor_Window("Network disabled")
            Write_Log("Network disabled")
            btnNetwork_TestConnection.Enabled = False
            txtNetwork_Pathname.Enabled = False
            txtNetwork_IP.Enabled = False
            txtNetwork_DBUsername.Enabled = False
            txtNetwork_DBPassword.Enabled = False
            txtNetwork_Pressname.Enabled = False
            lblNetwork_Status.Visible = False
            ' Turning the network off unlocks the HardHit checkbox but leaves it unchecked.
            chkSaveHardhit.Enabled = True
        End If
        WriteSoftwareINI()

    End Sub
    ''' <summary>
    ''' Despite its name, this handler is attached to txtNetwork_Pathname.
    ''' </summary>
    Private Sub txtNetwork_Servername_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNetwork_Pathname.MouseDown

        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 20
            AlphaPad.txtEntry.Text = txtNetwork_Pathname.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtNetwork_Pathname.BackColor = Color.Yellow

    End Sub
    Private Sub txtNetwork_IP_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNetwork_IP.MouseDown

        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 21
            AlphaPad.txtEntry.Text = txtNetwork_IP.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtNetwork_IP.BackColor = Color.Yellow

    End Sub
    Private Sub txtNetwork_DBUsername_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNetwork_DBUsername.MouseDown

        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 22
            AlphaPad.txtEntry.Text = txtNetwork_DBUsername.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtNetwork_DBUsername.BackColor = Color.Yellow

    End Sub
    Private Sub txtNetwork_DBPassword_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNetwork_DBPassword.MouseDown

        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 23
            AlphaPad.txtEntry.Text = txtNetwork_DBPassword.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtNetwork_DBPassword.BackColor = Color.Yellow

    End Sub
    Private Sub txtNetwork_Pressname_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNetwork_Pressname.MouseDown

        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 24
            AlphaPad.txtEntry.Text = txtNetwork_Pressname.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtNetwork_Pressname.BackColor = Color.Yellow

    End Sub

    Private Sub txtNetwork_Servername_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNetwork_Pathname.KeyPress

        txtNetwork_Pathname.BackColor = Color.Yellow
        If (Asc(e.KeyChar) = 13) Then
            WriteSoftwareINI()
            txtNetwork_Pathname.BackColor = Color.White
            e.Handled = True
            Write_Monitor_Window("Network path name changed to " & txtNetwork_Pathname.Text)
            Write_Log("Network path name changed to " & txtNetwork_Pathname.Text)
        End If

    End Sub
    Private Sub txtNetwork_IP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNetwork_IP.KeyPress

        txtNetwork_IP.BackColor = Color.Yellow
        If (Asc(e.KeyChar) = 13) Then
            WriteSoftwareINI()
            txtNetwork_IP.BackColor = Color.White
            e.Handled = True
            Write_Monitor_Window("Server IP address changed to " & txtNetwork_IP.Text)
            Write_Log("Server  IP address changed to " & txtNetwork_IP.Text)
        End If

    End Sub
    Private Sub txtNetwork_DBUsername_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNetwork_DBUsername.KeyPress

        txtNetwork_DBUsername.BackColor = Color.Yellow
        If (Asc(e.KeyChar) = 13) Then
            WriteSoftwareINI()
            txtNetwork_DBUsername.BackColor = Color.White
            e.Handled = True
            Write_Monitor_Window("Server database username changed to " & txtNetwork_DBUsername.Text)
            Write_Log("Server database username changed to " & txtNetwork_DBUsername.Text)
        End If

    End Sub
    Private Sub txtNetwork_DBPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNetwork_DBPassword.KeyPress

        txtNetwork_DBPassword.BackColor = Color.Yellow
        If (Asc(e.KeyChar) = 13) Then
            WriteSoftwareINI()
            txtNetwork_DBPassword.BackColor = Color.White
            e.Handled = True
            ' The password message leaves out the new value, so the password is never written to
            ' the monitor window or the log.
            Write_Monitor_Window("Server database password changed")
            Write_Log("Server database password changed")
        End If

    End Sub
    Private Sub txtNetwork_Pressname_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNetwork_Pressname.KeyPress

        txtNetwork_Pressname.BackColor = Color.Yellow
        If (Asc(e.KeyChar) = 13) Then
            WriteSoftwareINI()
            txtNetwork_Pressname.BackColor = Color.White
            e.Handled = True
            Write_Monitor_Window("Press name changed to " & txtNetwork_Pressname.Text)
            Write_Log("Press name changed to " & txtNetwork_Pressname.Text)
        End If

    End Sub
    Private Sub btnNetwork_TestConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNetwork_TestConnection.Click

        ' The test uses Software_Network and Software_Network_Connections, not the text boxes. An
        ' edit counts only after it has been saved and loaded into those values. Entries 1 to 3
        ' are the host, user and password; the database name is always alnolor.
        If Software_Network = True Then

            ' The connection string is rebuilt from the loaded settings array each time the button
            ' is pressed.
            With connect
                .ConnectionString = "Database=alnolor;Data Source=" & Software_Network_Connections(1) & ";User Id=" & Software_Network_Connections(2) & ";Password=" & Software_Network_Connections(3)
            End With

            ' Only MySqlException is caught here, so any other exception from Open goes to the
            ' caller. The success path closes the connection before the Finally block disposes it.
            Try
                connect.Open()
                bNetwork_Connection_Valid = True
                lblNetwork_Status.Text = "Connection Status: Valid"
                lblNetwork_Status.ForeColor = Color.DarkGreen
                MsgBox("Connection Success!")
                connect.Close()
            Catch ex As MySqlException
                lblNetwork_Status.Text = "Connection Status: Invalid"
                lblNetwork_Status.ForeColor = Color.Red
                bNetwork_Connection_Valid = False
                MessageBox.Show("Error Connecting to Database: " & ex.Message)
            Finally
                ' Dispose runs after both success and failure. When Software_Network is False, the
                ' button does nothing and the status label keeps its old text.
                connect.Dispose()
            End Try

        End If

    End Sub
    Private Sub btnChangePass_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangePass.Click

        AlphaPad_ChangePass.Show()
        AlphaPad_ChangePass.BringToFront()

    End Sub
#End Region

#Region "Hotkey Configuration"
    ''' <summary>
    ''' Applies the checkbox state to the hotkey controls, then saves the settings.
    ''' </summary>
    Private Sub chkExternalApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkExternalApp.Click

        If chkExternalApp.Checked = True Then
            Update_Hotkey_Appearance(True)
        Else
            Update_Hotkey_Appearance(False)
        End If

        WriteSoftwareINI()

    End Sub
    ''' <summary>
    ''' Bool enables or disables the external-application fields and shows or hides the maximizer
    ''' button on Main.
    ''' </summary>
    Sub Update_Hotkey_Appearance(ByVal Bool As Boolean)

        chkExtAppMinimized.Enabled = Bool
        txtMaximizerApp.Enabled = Bool
        txtMaximizerLabel.Enabled = Bool
        txtServiceName.Enabled = Bool
        txtService.Enabled = Bool
        btnBrowseAppPath.Enabled = Bool
        Main.btnMaximizer.Visible = Bool

        ' The service name "Minimized" is treated as a special case. It ticks the minimized box
        ' and disables the path, service name and service fields again, leaving only the label and
        ' the minimized checkbox editable. For example, Bool = True with "Minimized" leaves two of
        ' the six controls enabled.
        If Bool = True And txtServiceName.Text = "Minimized" Then
            chkExtAppMinimized.Checked = True
            txtMaximizerApp.Enabled = False
            txtServiceName.Enabled = False
            txtService.Enabled = False
            btnBrowseAppPath.Enabled = False
        End If

    End Sub
#End Region

#Region "Alnolor OPC"
    ''' <summary>
    ''' The file is written first, so the saved Enabled flag already matches the checkbox before
    ''' Main starts or stops OPC.
    ''' </summary>
    Private Sub chkOPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOPC.Click

        If chkOPC.Checked Then

            With Me
                .WriteOPCINI()
                Main.OPC_Tags()
                ' While OPC is on, its server and tag fields are read-only and cannot be changed
                ' under a running connection.
                .txtOPC_ServerName.ReadOnly = True
                .txtOPC_ServerIP.ReadOnly = True
                .txtOPC_JobTag.ReadOnly = True
                .txtOPC_LoginTag.ReadOnly = True
            End With


        Else

            With Me
                .WriteOPCINI()
                Main.OPC_Tags_Disable()

                .txtOPC_ServerName.ReadOnly = False
                .txtOPC_ServerIP.ReadOnly = False
                .txtOPC_JobTag.ReadOnly = False
                .txtOPC_LoginTag.ReadOnly = False

                If Language = "English" Then
                    .lblOPCStatus.Text = "Disabled"
                ElseIf Language = "Espanol" Then
                    .lblOPCStatus.Text = "Desabilitado"
                Else
                    .lblOPCStatus.Text = "Disabled"
                End If

                .lblOPCStatus.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.Control)

                ' With OPC off, the live job and login values show X in place of tag readings.
                .lblOPC_JobValue.Text = "X"
                .lblOPC_LoginValue.Text = "X"
            End With

        End If

    End Sub
    ''' <summary>
    ''' One Leave handler serves all four OPC fields. Because sender is declared as Object,
    ''' BackColor is resolved at run time. Leaving a field saves it even without Enter, but nothing
    ''' is logged.
    ''' </summary>
    Private Sub OPC_NoFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOPC_ServerIP.Leave, txtOPC_LoginTag.Leave, txtOPC_ServerName.Leave, txtOPC_JobTag.Leave

        sender.backcolor = Color.White

        WriteOPCINI()

    End Sub
    ''' <summary>
    ''' The constructor is called without an append argument, so the OPC file is replaced on every
    ''' write. Enabled is written as True or False from the checkbox.
    ''' </summary>
    Sub WriteOPCINI()

        Dim file As New System.IO.StreamWriter(Data_Dir & "\TalsaRo_OPC.ini")

        Try
            file.WriteLine("[OPC]")

            If chkOPC.Checked Then
                file.WriteLine("Enabled=True")
            Else
                file.WriteLine("Enabled=False")
            End If

            file.WriteLine("Server_Name=" & txtOPC_ServerName.Text)
            file.WriteLine("Server_IP=" & txtOPC_ServerIP.Text)
            file.WriteLine("Job=" & txtOPC_JobTag.Text)
            file.WriteLine("Login=" & txtOPC_LoginTag.Text)

            file.Close()

            ' Re-reading the file after closing it reloads the OPC settings from the saved values.
            ReadOPCINI()
        Catch ex As Exception
            MessageBox.Show("Write OPC INI Error", "User OPC Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
    Sub InitializeOPCINI()

        ' Setting Checked in code does not raise chkOPC_Click, so Main's OPC tag methods are not
        ' called here. Only the file is written, with OPC disabled.
        chkOPC.Checked = False
        txtOPC_ServerName.Text = "CimQuestInc.IGOPCAB.1"
        txtOPC_ServerIP.Text = "127.0.0.1"
        txtOPC_JobTag.Text = "Device1.Job_Number"
        txtOPC_LoginTag.Text = "Device1.Login_Level"

        WriteOPCINI()

    End Sub

    Private Sub txtOPC_ServerName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOPC_ServerName.KeyPress

        txtOPC_ServerName.BackColor = Color.Yellow
        If (Asc(e.KeyChar) = 13) Then
            WriteOPCINI()
            txtOPC_ServerName.BackColor = Color.White
            e.Handled = True
            Write_Monitor_Window("OPC Server name changed to " & txtOPC_ServerName.Text)
            Write_Log("OPC Server name changed to " & txtOPC_ServerName.Text)
        End If

    End Sub
    Private Sub txtOPC_ServerIP_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOPC_ServerIP.KeyPress

        txtOPC_ServerIP.BackColor = Color.Yellow
        If (Asc(e.KeyChar) = 13) Then
            WriteOPCINI()
            txtOPC_ServerIP.BackColor = Color.White
            e.Handled = True
            Write_Monitor_Window("OPC Server IP changed to " & txtOPC_ServerIP.Text)
            Write_Log("OPC Server IP changed to " & txtOPC_ServerIP.Text)
        End If

    End Sub
    Private Sub txtOPC_JobTag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOPC_JobTag.KeyPress

        txtOPC_JobTag.BackColor = Color.Yellow
        If (Asc(e.KeyChar) = 13) Then
            WriteOPCINI()
            txtOPC_JobTag.BackColor = Color.White
            e.Handled = True
            Write_Monitor_Window("OPC job tag changed to " & txtOPC_JobTag.Text)
            Write_Log("OPC job tag changed to " & txtOPC_JobTag.Text)
        End If

    End Sub
    Private Sub txtOPC_LoginTag_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOPC_LoginTag.KeyPress

        txtOPC_LoginTag.BackColor = Color.Yellow
        If (Asc(e.KeyChar) = 13) Then
            WriteOPCINI()
            txtOPC_LoginTag.BackColor = Color.White
            e.Handled = True
            Write_Monitor_Window("OPC login tag changed to " & txtOPC_LoginTag.Text)
            Write_Log("OPC login tag changed to " & txtOPC_LoginTag.Text)
        End If

    End Sub
#End Region

#Region "Report Path"
    ''' <summary>
    ''' Only an OK result changes the path. Cancel leaves txtNetwork_Pathname and the saved settings
    ''' as they were.
    ''' </summary>
    Private Sub btnBrowseNetworkFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseNetworkFolder.Click

        Dim result As DialogResult
        result = FolderBrowserDialog1.ShowDialog()
        ' The chosen folder replaces the text, and the change is logged before the settings are
        ' saved. Any exception from logging or saving is shown in full in a message box.
        If result = DialogResult.OK Then
            txtNetwork_Pathname.Text = FolderBrowserDialog1.SelectedPath

            Try
                Write_Monitor_Window("Network path name changed to " & txtNetwork_Pathname.Text)
                Write_Log("Network path name changed to " & txtNetwork_Pathname.Text)

                WriteSoftwareINI()

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End If

    End Sub
#End Region

#Region "Save Hardhit"
    ''' <summary>
    ''' Software_Save_Hardhit follows the checkbox state, and the settings are saved after the
    ''' message is written.
    ''' </summary>
    Private Sub chkSaveHardhit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSaveHardhit.Click

        If chkSaveHardhit.Checked Then
            If Language = "English" Then
                Write_Monitor_Window("Automatic HardHit save enabled")
                Write_Log("Automatic HardHit save enabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Automatic Hardhit save enabled")
                Write_Log("Automatic Hardhit save enabled")
            Else
                Write_Monitor_Window("Automatic HardHit save enabled")
                Write_Log("Automatic HardHit save enabled")
            End If
            Software_Save_Hardhit = True
        Else
            If Language = "English" Then
                Write_Monitor_Window("Automatic HardHit save disabled")
                Write_Log("Automatic HardHit save disabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Automatic Hardhit save disabled")
                Write_Log("Automatic Hardhit save disabled")
            Else
                Write_Monitor_Window("Automatic HardHit save disabled")
                Write_Log("Automatic HardHit save disabled")
            End If
            Software_Save_Hardhit = False
        End If

        WriteSoftwareINI()

    End Sub
#End Region

#Region "Employee Checkout"
    ''' <summary>
    ''' Main.Load_Alnolor_Checkout must run first, because the map_ values copied below come from
    ''' it.
    ''' </summary>
    Private Sub btnCheckout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckout.Click

        '-Load Alnolor Mapping index file and alnolor config file for employee checkout
        Main.Load_Alnolor_Checkout()

        'Set checkout values to load values

        CheckoutCapacity(0) = map_Capacity(0)
        ' CheckoutCapacity entries 0 to 9 are copied one by one from map_Capacity, along with the
        ' capture position, time mode and decimal point.
        CheckoutCapacity(1) = map_Capacity(1)
        CheckoutCapacity(2) = map_Capacity(2)
        CheckoutCapacity(3) = map_Capacity(3)
        CheckoutCapacity(4) = map_Capacity(4)
        CheckoutCapacity(5) = map_Capacity(5)
        CheckoutCapacity(6) = map_Capacity(6)
        CheckoutCapacity(7) = map_Capacity(7)
        CheckoutCapacity(8) = map_Capacity(8)
        CheckoutCapacity(9) = map_Capacity(9)

        CheckoutCaptPosition = map_DelayPos

        CheckoutTimeMode = map_CaptureMode

        CheckoutDecimalPoint = map_DecPt

        'Disable access to the system
        Main.btnLogin.Enabled = False
        ' Main's login, configure, setpoints, statistics, signature, maximizer and tonnage
        ' buttons, and Panel1, are disabled. Nothing in this handler turns them back on.
        Main.btnConfigure.Enabled = False
        Main.btnSetpoints.Enabled = False
        Main.btnStatistics.Enabled = False
        Main.btnSignature.Enabled = False
        Main.btnMaximizer.Enabled = False
        Main.btnTonnage.Enabled = False
        Main.Panel1.Enabled = False

    End Sub
    Private Sub GroupBox4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox4.Enter

    End Sub
#End Region

End Class
