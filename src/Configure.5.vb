' Moves the software and hardware settings between this configuration form's controls, shared
' settings variables and two key=value INI files in the data directory. Writers build each file
' line by line from the controls or variables and then call a reader, so the variables always
' reflect what was just saved. ReadHardwareINI counts the keys it recognizes and rewrites the file
' when the count is not nine, which fills in missing keys with the current values. To prevent
' endless mutual calls, it always calls WriteHardwareINI(False), which does not read the file
' back. The "old" region reads and writes the three-key COMMUNICATIONS layout; its writer and
' initializer hand off to the new hardware routines.
Option Strict Off
Option Explicit On

Imports System.IO

Partial Public Class Configure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each line is written as key=value straight from a control. Text boxes are written as typed,
    ''' so a value that itself contains "=" ends up in a line that has more than one "=". After
    ''' Close the file is complete, and ReadSoftwareINI(True) then parses that finished file rather
    ''' than a partly written one. A failure in any WriteLine only shows a fixed message box; the
    ''' exception text is not shown.
    ''' </summary>
    Sub WriteSoftwareINI()
        Dim s As StreamWriter
        s = New StreamWriter(Data_Dir & "\TalsaRo_Software.ini")

        Try
            s.WriteLine("[Software]")

            s.WriteLine("Keypad" & "=" & chkEnableVirtualKeypad.Checked.ToString)
            s.WriteLine("External_App" & "=" & chkExternalApp.Checked.ToString)
            s.WriteLine("Automatic_Signature" & "=" & chkSignatureAnalysis.Checked.ToString)
            s.WriteLine("Automatic_HardHit_Save" & "=" & chkSaveHardhit.Checked.ToString)
            s.WriteLine("Auto_Sig_Dir" & "=" & txtSigSaveDirectory.Text)
            s.WriteLine("Limit_Signatures" & "=" & chkLimitSigs.Checked.ToString)
            s.WriteLine("Sig_Limit" & "=" & txtSigLimit.Text)
            s.WriteLine("Setpoint_Markers" & "=" & chkSetpointMarkers.Checked.ToString)
            s.WriteLine("Network" & "=" & chkNetwork.Checked.ToString)
            s.WriteLine("External_Job_Management" & "=" & chkExternalJob.Checked.ToString)
            s.WriteLine("Serial_Job_Load" & "=" & chkSerialJob.Checked.ToString)
            s.WriteLine("Prompt_For_Comms" & "=" & chkPromptForEnet.Checked.ToString)

            s.WriteLine("Window_Appearance" & "=" & Software_Window_Appearance)
            s.WriteLine("Window_On_Top" & "=" & cbKeepOnTop.Checked.ToString)

            ' Full_Screen is derived, not read from a control. For example, "FullScreen" writes
            ' True, while "Normal" or "Fixed" writes False.
            If Software_Window_Appearance = "FullScreen" Then
                s.WriteLine("Full_Screen" & "=" & "True")
            Else
                s.WriteLine("Full_Screen" & "=" & "False")
            End If

            s.WriteLine("Reset_Without_Password" & "=" & chkResetAlarmsPass.Checked.ToString)
            s.WriteLine("Operator_Reset" & "=" & chkOperatorResetAlarms.Checked.ToString)
            s.WriteLine("Setup_Data" & "=" & chkSetupDataEntry.Checked.ToString)
            s.WriteLine("Data_Log" & "=" & chkDataLogging.Checked.ToString)

            s.WriteLine("Exit_Without_Password" & "=" & chkExitWoutPwd.Checked.ToString)

            s.WriteLine("App_Service_Name" & "=" & txtServiceName.Text)
            s.WriteLine("App_Name" & "=" & txtMaximizerApp.Text)
            s.WriteLine("App_Label" & "=" & txtMaximizerLabel.Text)
            s.WriteLine("App_Service" & "=" & txtService.Text)

            s.WriteLine("Software_Corner_Name_Total" & "=" & txtChannel0_Label.Text)
            s.WriteLine("Software_Corner_Name_LR" & "=" & txtChannel1_Label.Text)
            s.WriteLine("Software_Corner_Name_RR" & "=" & txtChannel2_Label.Text)
            s.WriteLine("Software_Corner_Name_LF" & "=" & txtChannel3_Label.Text)
            s.WriteLine("Software_Corner_Name_RF" & "=" & txtChannel4_Label.Text)
            s.WriteLine("Software_Corner_Name_Total_Inside" & "=" & txtChannel5_Label.Text)
            s.WriteLine("Software_Corner_Name_LR_Inside" & "=" & txtChannel6_Label.Text)
            s.WriteLine("Software_Corner_Name_RR_Inside" & "=" & txtChannel7_Label.Text)
            s.WriteLine("Software_Corner_Name_LF_Inside" & "=" & txtChannel8_Label.Text)
            s.WriteLine("Software_Corner_Name_RF_Inside" & "=" & txtChannel9_Label.Text)

            s.WriteLine("Software_Press_Name" & "=" & txtPress_Label.Text)

            s.WriteLine("Software_Outer_Slide_Name" & "=" & txtSlide_Outer_Label.Text)
            s.WriteLine("Software_Inner_Slide_Name" & "=" & txtSlide_Inner_Label.Text)

            s.WriteLine("Network_Path_Name" & "=" & txtNetwork_Pathname.Text)

            s.WriteLine("Network_Server_IP" & "=" & txtNetwork_IP.Text)
            s.WriteLine("Network_DB_Username" & "=" & txtNetwork_DBUsername.Text)
            s.WriteLine("Network_DB_Password" & "=" & txtNetwork_DBPassword.Text)

            s.WriteLine("Network_Press_Name" & "=" & txtNetwork_Pressname.Text)

            s.WriteLine("Logout_Timer" & "=" & txtLogoutMinutes.Text)

            s.WriteLine("Language" & "=" & cb_Language.Text)

            s.WriteLine("Data_Dir" & "=" & Data_Dir)

            ' If no item is selected, SelectedItem is Nothing, and VB's & treats that as an empty
            ' string, so the line is written as "Mon_Model=" with no value.
            s.WriteLine("Mon_Model=" & cbMonitorModel.SelectedItem)

            s.Close()

            ReadSoftwareINI(True)

        Catch e As Exception
            MessageBox.Show("Write Software INI Error", "Software INI Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Puts factory defaults into every control and then writes them to the software INI file,
    ''' replacing whatever it held. It also sets Software_Window_Appearance and Language directly,
    ''' because the writer takes the window appearance from that variable rather than from the radio
    ''' buttons.
    ''' </summary>
    Public Sub InitializeSoftwareINI()

        chkEnableVirtualKeypad.Checked = True
        chkExternalApp.Checked = True
        chkSignatureAnalysis.Checked = False
        txtSigSaveDirectory.Text = Data_Dir & "\DataLog\Signature"
        chkSaveHardhit.Checked = False
        chkLimitSigs.Checked = True
        txtSigLimit.Text = "1000"
        chkSetpointMarkers.Checked = True
        chkNetwork.Checked = False
        chkExternalJob.Checked = False
        chkSerialJob.Checked = False
        ' Prompting for Ethernet is turned on only when a monitor model has been chosen, the
        ' program is not starting in viewer mode, and the model is one of the two names tested
        ' here. Every other case leaves it off.
        If (strMonModelChosen <> vbNullString And bStartInVeiwerMode = False) And (strMonModelChosen = "ZT-SLIM" Or strMonModelChosen = "LS-ZT") Then
            chkPromptForEnet.Checked = True
        Else
            chkPromptForEnet.Checked = False
        End If

        Software_Window_Appearance = "Normal"
        rbWinNormal.Checked = True
        cbKeepOnTop.Checked = False

        chkResetAlarmsPass.Checked = False
        chkOperatorResetAlarms.Checked = True
        chkSetupDataEntry.Checked = True
        chkDataLogging.Checked = False

        chkExitWoutPwd.Checked = False

        txtServiceName.Text = "notepad"
        txtMaximizerApp.Text = "c:\windows\notepad.exe"
        txtMaximizerLabel.Text = "Notepad"
        txtService.Text = "notepad"

        txtChannel0_Label.Text = "CH0"
        txtChannel1_Label.Text = "CH1"
        txtChannel2_Label.Text = "CH2"
        txtChannel3_Label.Text = "CH3"
        txtChannel4_Label.Text = "CH4"
        txtChannel5_Label.Text = "CH5"
        txtChannel6_Label.Text = "CH6"
        txtChannel7_Label.Text = "CH7"
        txtChannel8_Label.Text = "CH8"
        txtChannel9_Label.Text = "CH9"

        txtPress_Label.Text = "1-A"

        txtSlide_Outer_Label.Text = "Outer"
        txtSlide_Inner_Label.Text = "Inner"

        txtNetwork_Pathname.Text = "c:\hardhit"

        txtNetwork_IP.Text = "127.0.0.1"
        txtNetwork_DBUsername.Text = "root"
        txtNetwork_DBPassword.Text = "1234"

        txtNetwork_Pressname.Text = "1-A"

        Language = "English"
        cb_Language.Text = "English"

        txtLogoutMinutes.Text = "5"

        ' iMonModelInitIndex must be a valid index in the combo, because an out-of-range
        ' SelectedIndex throws before WriteSoftwareINI runs.
        cbMonitorModel.SelectedIndex = iMonModelInitIndex

        WriteSoftwareINI()

    End Sub

    ''' <summary>
    ''' Reports whether any line of the software INI file has the key Mon_Model, even if its value
    ''' is empty. Every line is read; there is no early exit. The reader is opened before the Try,
    ''' so a missing file raises an exception to the caller instead of showing the message box.
    ''' </summary>
    Public Function SoftwareINI_HasMonModel() As Boolean

        Dim bReturn As Boolean = False

        Dim s As StreamReader
        Dim c As String = ""
        s = New StreamReader(Data_Dir & "\TalsaRo_Software.ini")
        Dim Data

        Try
            While s.EndOfStream = False
                c = s.ReadLine()
                ' A line with no "=" (such as the section header) splits into a single element.
                ' That element matches no Case, so Data(1) is never read.
                Data = c.Split("=")
                Select Case Data(0)
                    Case "Mon_Model"
                        bReturn = True
                End Select
            End While
        Catch ex As Exception
            MsgBox(ex.Message, , "SoftwareINI_HasMonModel()")
        Finally
            s.Close()
        End Try

        Return bReturn

    End Function

#Region "HARDWARE INI (new)"

    ''' <summary>
    ''' Loads the nine hardware keys into shared variables, and i counts how many recognized lines
    ''' were seen. Duplicate lines count twice: a file with ten recognized lines gives i=10. The
    ''' "Line Database" line has no Case, so it never changes the count.
    ''' </summary>
    Public Sub ReadHardwareINI()

        Dim s As StreamReader
        Dim c As String = ""
        s = New StreamReader(Data_Dir & "\TalsaRo_Hardware.ini")
        Dim Data

        Dim i As Integer = 0
        Dim bSerialFound As Boolean = False
        Dim bEnetFound As Boolean = False

        Try

            While s.EndOfStream = False

                c = s.ReadLine()
                ' Only Data(1) is used, so a value is cut off at a second "="; "Remote IP=a=b"
                ' would store just "a".
                Data = c.Split("=")

                Select Case Data(0)
                    Case "Serial Enable"
                        Hardware_Serial = Data(1)
                        bSerialFound = True
                        i += 1
                    Case "Enet Enable"
                        Hardware_Enet = Data(1)
                        bEnetFound = True
                        i += 1
                    Case "Com Port"
                        ComPort = Data(1)
                        i += 1
                    Case "Baud Rate"
                        ' Val reads the leading number and stops at the first character it cannot
                        ' parse, so "38400x" gives 38400, and text with no leading number gives 0.
                        BaudRate = Val(Data(1))
                        i += 1
                    Case "Remote IP"
                        Hardware_Remote_IP = Data(1)
                        i += 1
                    Case "Remote Subnet"
                        Hardware_Remote_SubNet = Data(1)
                        i += 1
                    Case "Gateway IP"
                        Hardware_Gateway_IP = Data(1)
                        i += 1
                    Case "TCP Port"
                        Hardware_TCP_Port = Val(Data(1))
                        i += 1
                    Case "Address"
                        Slim_Address = Val(Data(1))
                        ' Slim_Address_ini keeps the address exactly as read from the file,
                        ' separate from Slim_Address, which other code may change later.
                        Slim_Address_ini = Slim_Address
                        i += 1
                End Select
            End While


        Catch ex As Exception
            MsgBox(ex.Message, , "ReadHardwareINI()")
        Finally
            s.Close()
        End Try

        ' Viewer mode disables both links and clears its own flag, so it applies to a single read
        ' only. Setting i=8 forces the file to be rewritten with both links disabled.
        If bStartInVeiwerMode Then
            bStartInVeiwerMode = False
            Hardware_Serial = False
            Hardware_Enet = False
            i = 8
        End If

        ' If neither enable key is present, serial becomes the default link. Setting i=8 forces a
        ' rewrite so the file gains both keys.
        If (Not bSerialFound) And (Not bEnetFound) Then
            Hardware_Serial = True
            Hardware_Enet = False
            i = 8
        End If

        ' The octet arrays are rebuilt from whatever text was read, so a value such as "a.b.c.d"
        ' gives four elements; a value without dots gives one.
        Hardware_Rem_IP_Oct = Hardware_Remote_IP.Split(".")
        Hardware_Rem_SM_Oct = Hardware_Remote_SubNet.Split(".")
        Hardware_Rem_GW_Oct = Hardware_Gateway_IP.Split(".")

        ' For example, a complete file gives i=9 and is left alone. A file missing "Gateway IP"
        ' gives i=8, so it is rewritten with the current Hardware_Gateway_IP, and a file with
        ' duplicates is rewritten with each key once. False stops the writer from reading the file
        ' back, which would call this method again.
        If i <> 9 Then
            WriteHardwareINI(False)
        End If

    End Sub

    ''' <summary>
    ''' Writes the nine hardware keys in a fixed order, plus the line-database key when bLinePanel
    ''' is set. With the default True, it reads the file straight back. That read sees all nine keys
    ''' with i=9, so no second write follows, except when viewer mode is set; in that case the read
    ''' rewrites once with False and stops.
    ''' </summary>
    Public Sub WriteHardwareINI(Optional bReadFileAfterWriting As Boolean = True)

        Dim s As StreamWriter
        s = New StreamWriter(Data_Dir & "\TalsaRo_Hardware.ini")

        Try

            s.WriteLine("[Hardware]")

            ' CBool turns whatever the enable variables hold into True or False text, which the
            ' reader's "Serial Enable" and "Enet Enable" cases then read back.
            s.WriteLine("Serial Enable=" & CBool(Hardware_Serial).ToString)
            s.WriteLine("Enet Enable=" & CBool(Hardware_Enet).ToString)
            s.WriteLine("Com Port=" & ComPort)
            s.WriteLine("Baud Rate=" & BaudRate.ToString)
            s.WriteLine("Remote IP=" & Hardware_Remote_IP)
            s.WriteLine("Remote Subnet=" & Hardware_Remote_SubNet)
            s.WriteLine("Gateway IP=" & Hardware_Gateway_IP)
            s.WriteLine("TCP Port=" & Hardware_TCP_Port.ToString)
            s.WriteLine("Address=" & Slim_Address.ToString)
            ' An instance keeps the line database it was started with (read in Main_Load).
            If bLinePanel Then s.WriteLine("Line Database=" & Main.strSQLDataSourceConn)

            s.Close()

            If bReadFileAfterWriting Then ReadHardwareINI()

        Catch e As Exception
            MessageBox.Show("Write Hardware INI Error", "Hardware INI Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Sets default hardware settings and saves them; the link choice depends on viewer mode and
    ''' the model number. Viewer mode clears its flag here, so the read-back inside WriteHardwareINI
    ''' does not apply viewer mode a second time.
    ''' </summary>
    Public Sub InitializeHardwareINI()

        If bStartInVeiwerMode Then
            Hardware_Serial = False
            Hardware_Enet = False
            bStartInVeiwerMode = False
        Else
            ' Model numbers 10 and 11 default to Ethernet only; all other models default to serial
            ' only.
            If iMonModel = 10 Or iMonModel = 11 Then
                Hardware_Serial = False
                Hardware_Enet = True
            Else
                Hardware_Serial = True
                Hardware_Enet = False
            End If
        End If
        BaudRate = 38400
        ComPort = "COM1"

        Slim_Address = 0

        Hardware_Remote_IP = "192.168.16.180"
        ' Each octet array is set right after its address so the arrays match before the file is
        ' even read back. The read-back inside WriteHardwareINI splits them again from the saved
        ' text.
        Hardware_Rem_IP_Oct = Hardware_Remote_IP.Split(".")

        Hardware_Remote_SubNet = "255.255.255.0"
        Hardware_Rem_SM_Oct = Hardware_Remote_SubNet.Split(".")

        Hardware_Gateway_IP = "0.0.0.0"
        Hardware_Rem_GW_Oct = Hardware_Gateway_IP.Split(".")

        Hardware_TCP_Port = 31000

        WriteHardwareINI(True)

    End Sub

#End Region

#Region "HARDWARE INI (old)"
    ''' <summary>
    ''' Reads Com Port, Baud Rate and Address from the COMMUNICATIONS section through
    ''' GetPrivateProfileString into space-filled buffers. The buffer length limits each value to 20
    ''' or 10 characters, and the default string is returned when a key is missing. Only these three
    ''' variables are set.
    ''' </summary>
    Public Sub ReadHardwareINI_old()
        Dim Buffer As String
        Dim APP_NAME As String
        Dim KEY_NAME As String
        Dim DEFAULT_STRING As String
        Dim RETURN_STRING_LENGTH As Integer
        Dim INI_FILE_NAME As String

        Try
            APP_NAME = "COMMUNICATIONS"
            KEY_NAME = "Com Port"
            DEFAULT_STRING = "None"
            Buffer = Space(20)
            RETURN_STRING_LENGTH = Len(Buffer)
            INI_FILE_NAME = Data_Dir & "\TalsaRo_Hardware.ini"
            GetPrivateProfileString(APP_NAME, KEY_NAME, DEFAULT_STRING, Buffer, RETURN_STRING_LENGTH, INI_FILE_NAME)
            ' ComPort keeps the trimmed buffer minus its last character, so its result depends on
            ' how the call leaves the end of the buffer.
            ComPort = Strings.Left(Buffer, Buffer.Trim.Length - 1)

            KEY_NAME = "Baud Rate"
            DEFAULT_STRING = "9600"
            Buffer = Space(10)
            RETURN_STRING_LENGTH = Len(Buffer)
            GetPrivateProfileString(APP_NAME, KEY_NAME, DEFAULT_STRING, Buffer, RETURN_STRING_LENGTH, INI_FILE_NAME)
            ' Val parses the leading digits of the padded buffer. If the key is missing, the
            ' default "9600" gives 9600.
            BaudRate = Val(Buffer)

            KEY_NAME = "Address"
            DEFAULT_STRING = "0"
            Buffer = Space(10)
            RETURN_STRING_LENGTH = Len(Buffer)
            GetPrivateProfileString(APP_NAME, KEY_NAME, DEFAULT_STRING, Buffer, RETURN_STRING_LENGTH, INI_FILE_NAME)
            Slim_Address = Val(Buffer)

        Catch e As Exception
            MsgBox(e.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Writes only the three old keys under [COMMUNICATIONS] and then calls the new
    ''' ReadHardwareINI. That reader matches just Com Port, Baud Rate and Address, so i=3 and
    ''' neither enable key is found. Serial is therefore enabled, and the file is rewritten in the
    ''' nine-key [Hardware] layout.
    ''' </summary>
    Public Sub WriteHardwareINI_old()
        Dim s As StreamWriter
        s = New StreamWriter(Data_Dir & "\TalsaRo_Hardware.ini")

        Try

            s.WriteLine("[COMMUNICATIONS]")
            s.WriteLine("Baud Rate=" & BaudRate)
            s.WriteLine("Com Port=" & ComPort)
            s.WriteLine("Address=" & Slim_Address)
            s.Close()

            ReadHardwareINI()

        Catch e As Exception
            MessageBox.Show("Write Hardware INI Error", "Hardware INI Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    ''' <summary>
    ''' Resets only the baud rate, port and address. It saves through the new
    ''' WriteHardwareINI(True), so the other hardware variables are written with whatever values
    ''' they currently hold.
    ''' </summary>
    Public Sub InitializeHardwareINI_old()

        BaudRate = 38400
        ComPort = "COM1"

        Slim_Address = 0

        WriteHardwareINI(True)

    End Sub
#End Region

    ''' <summary>
    ''' Copies the shared software settings into the controls, in the reverse direction from
    ''' WriteSoftwareINI. Corner names 0 to 9 go to channel boxes 0 to 9, matching the key order the
    ''' writer uses.
    ''' </summary>
    Private Sub Load_Config_Options_INI()

        'put the users set software configuration options into correct controls

        txtSigSaveDirectory.Text = Software_Sig_Dir

        txtMaximizerApp.Text = Software_App_Name
        txtMaximizerLabel.Text = Software_App_Label
        txtServiceName.Text = Software_App_Service_Name
        txtService.Text = Software_App_Service

        If Software_External_App Then
            chkExternalApp.Checked = True
        Else
            chkExternalApp.Checked = False
        End If

        txtChannel0_Label.Text = Software_Corner_Name(0)
        txtChannel1_Label.Text = Software_Corner_Name(1)
        txtChannel2_Label.Text = Software_Corner_Name(2)
        txtChannel3_Label.Text = Software_Corner_Name(3)
        txtChannel4_Label.Text = Software_Corner_Name(4)
        txtChannel5_Label.Text = Software_Corner_Name(5)
        txtChannel6_Label.Text = Software_Corner_Name(6)
        txtChannel7_Label.Text = Software_Corner_Name(7)
        txtChannel8_Label.Text = Software_Corner_Name(8)
        txtChannel9_Label.Text = Software_Corner_Name(9)

        txtPress_Label.Text = Software_Press_Label

        txtSlide_Outer_Label.Text = Software_Slide_Name(0)
        txtSlide_Inner_Label.Text = Software_Slide_Name(1)

        If Software_Auto_Sig Then
            chkSignatureAnalysis.Checked = True
        Else
            chkSignatureAnalysis.Checked = False
        End If

        If Software_Setpoint_Markers Then
            chkSetpointMarkers.Checked = True
        Else
            chkSetpointMarkers.Checked = False
        End If

        If Software_Save_Hardhit Then
            chkSaveHardhit.Checked = True
        Else
            chkSaveHardhit.Checked = False
        End If

        If Software_Limit_Sigs Then
            chkLimitSigs.Checked = True
        Else
            chkLimitSigs.Checked = False
        End If

        txtSigLimit.Text = Software_Sig_Limit.ToString

        If Software_External_Management Then
            chkExternalJob.Checked = True
        Else
            chkExternalJob.Checked = False
        End If

        If Software_Serial_Job_Load Then
            chkSerialJob.Checked = True
        Else
            chkSerialJob.Checked = False
        End If

        chkPromptForEnet.Checked = Software_Prompt_For_Enet

        If Software_Window_On_Top Then
            cbKeepOnTop.Checked = True
        Else
            cbKeepOnTop.Checked = False
        End If

        ' An appearance other than Normal, FullScreen or Fixed leaves all three radio buttons
        ' unchanged.
        If Software_Window_Appearance = "Normal" Then
            rbWinNormal.Checked = True
        ElseIf Software_Window_Appearance = "FullScreen" Then
            rbWinFullScreen.Checked = True
        ElseIf Software_Window_Appearance = "Fixed" Then
            rbWinFixed.Checked = True
        End If

        If Software_Reset_Without_Pass Then
            chkResetAlarmsPass.Checked = True
        Else
            chkResetAlarmsPass.Checked = False
        End If

        If Software_Operator_Reset Then
            chkOperatorResetAlarms.Checked = True
        Else
            chkOperatorResetAlarms.Checked = False
        End If

        If Software_Data_Log Then
            chkDataLogging.Checked = True
        Else
            chkDataLogging.Checked = False
        End If

        If Software_Exit_Without_Pass Then
            chkExitWoutPwd.Checked = True
        Else
            chkExitWoutPwd.Checked = False
        End If

        If Software_Setup_Data Then
            chkSetupDataEntry.Checked = True
        Else
            chkSetupDataEntry.Checked = False
        End If

        If Software_Keypad Then
            chkEnableVirtualKeypad.Checked = True
        Else
            chkEnableVirtualKeypad.Checked = False
        End If

        cb_Language.Text = Language

        cbMonitorModel.SelectedItem = strMonModel
    End Sub

    ''' <summary>
    ''' Shows the settings page: it marks the Software button orange, resets the other page buttons
    ''' and brings grpSettings to the front. Page_ID 5 records that this page is now the current
    ''' one.
    ''' </summary>
    Private Sub btnSoftware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSoftware.Click

        exitTrackMode()

        btnSoftware.BackColor = Color.Orange

        btnAlarm.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
        btnBypass.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)

        btnComms.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)

        btnCalibrate.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)

        grpSettings.BringToFront()

        ' The inclusive bounds copy 17 × 111 = 1887 entries from Map into Write_Map, so Write_Map
        ' must be at least that size in both dimensions.
        For map_a = 0 To 16
            For map_b = 0 To 110
                Write_Map(map_a, map_b) = Map(map_a, map_b)   'transfer maps
            Next
        Next

        Page_ID = 5

    End Sub

End Class
