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
        ' Map(5,4) packs the address in its high byte and the baud code in its low byte. Map(6,4)
        ' is split the same way into elements 2 and 3.
        iSlim_Captured_Address = Map(5, 4)
        iBaud_Captured_rate(1) = iSlim_Captured_Address And &HFFS
        iSlim_Captured_Address >>= 8
        iBaud_Captured_rate(2) = Map(6, 4)   'Baud Rate
        iBaud_Captured_rate(3) = iBaud_Captured_rate(2) And &HFFS
        iBaud_Captured_rate(2) >>= 8
        'If PLC status...
        checkBits = Map(13, 4) >> 8
        ' Bit 0 of the high byte enables PLC comms and bit 1 reports a connection. The disabled
        ' test comes first, so a set connection bit is ignored while comms are off, and the PLC
        ' settings stay editable only in that state.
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
        ' The Bluetooth bits are tested in order, so Pairing wins over Paired and Paired over
        ' Connected when several are set.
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
        If bCaptureMode(1) Then Write_bits(8) = True
        Child_Configure.MdiParent = Me
        Child_Configure.Show()
        Child_Configure.Left = Main_Panel.Left
        Child_Configure.Top = Main_Panel.Top
        Child_Configure.BringToFront()
        ' Write_Map starts as a copy of every Map cell, so later writes begin from the values last
        ' read from the monitor.
        For map_a = 0 To 16
            For map_b = 0 To 110
                Write_Map(map_a, map_b) = Map(map_a, map_b)
            Next
        Next
        If My.Computer.FileSystem.FileExists(Data_Dir & "\Talsaro_Job_Settings.ini") Then
            Configure.ReadJobSettingsINI()
        Else
            MsgBox("Could Not Located Job Settings INI File")
            Write_Monitor_Window("Could Not Located Job Settings INI File")
            Write_Log("Could Not Located Job Settings INI File")
        End If
        Child_Configure.grpSettings.BringToFront()
        Child_Configure.btnSoftware.BackColor = Color.Orange
        Child_Configure.btnAlarm.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
        Child_Configure.btnBypass.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
        Child_Configure.btnComms.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
        Child_Configure.btnCalibrate.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
        ' Page 5 selects the software settings refresh in the polling handler, so this screen
        ' stays current.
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
            ' The serial event runs on a worker thread, so the handler is marshalled to the UI
            ' thread because GetTheData2 writes to controls. Invoke waits until it has finished.
            Invoke(New myDelegate(AddressOf GetTheData2))
        Catch x As Exception
            MsgBox("Serial Data Recieved" & x.ToString)
        End Try
    End Sub

    Public Sub GetTheData2()
        Dim checkBits As Integer
        Dim iComMode As Integer
        Dim widescreenval As Integer
        WaitCntr = 0
        Try

            If Hardware_Serial Then
                ' On serial the receive threshold doubles as the packet length; on the network the
                ' expected count is used. Whatever follows in the serial buffer is dropped after
                ' the read.
                Bytesread = Serial.ReceivedBytesThreshold
            Else
                Bytesread = TCPBytesExpected
            End If
            WaitCntr = 0
            If Bytesread > 0 Then
                If bTCPconnected Then
                    If myTcpStream.CanRead Then
                        Try
                            myTcpStream.Read(recBuff, 0, Bytesread)
                            If TCPBytesExpected = 8 Then
                                DataReceived = True
                            End If
                        Catch ex As Exception
                            Write_Monitor_Window("Recv Error (" & Hex(ex.HResult) & "): " & ex.Message)
                        End Try
                    Else
                        Write_Monitor_Window("Cannot read from network stream...")
                    End If
                Else

                    Serial.Read(recBuff, 0, Bytesread)
                    Serial.DiscardInBuffer()
                    If Serial.ReceivedBytesThreshold = 8 Then     'Only confirmation message
                        DataReceived = True
                    End If
                End If
                ' An 8-byte reply only confirms a write. It has already set DataReceived above and
                ' leaves here without a checksum check or any screen update.
                If Bytesread > 8 Then   'must exceed minimum packet size 
                    Crc = &HFFFF
                    IGenPoly = &HA001
                    ' The checksum covers every byte except the last two, which carry it. For a
                    ' 20-byte packet, bytes 0 to 17 are summed and bytes 18 and 19 are compared.
                    For iReadByteLoop = 0 To Bytesread - 3
                        HexByte = recBuff(iReadByteLoop)
                        Crc = Crc Xor HexByte
                        For ILoopByte = 1 To 8
                            ' Crc / 2 is held exactly in a Decimal while Int truncates, so the two
                            ' differ only when Crc is odd. This tests the low bit before the
                            ' shift, as the reflected CRC-16 with polynomial A001 and start value
                            ' FFFF requires.
                            Ans231 = Crc / 2
                            Ans2 = Int(Crc / 2)
                            If Ans231 <> Ans2 Then
                                Crc >>= 1
                                Crc = Crc Xor IGenPoly
                            Else
                                Crc >>= 1
                            End If
                        Next
                    Next
                    CsumFirstByte = Crc     'Calculate the first checksum byte
                    CsumFirstByte = CsumFirstByte And &HFFS   'Save the low byte - it is transmitted first
                    CsumSecondByte = Crc    'Calculate the second checksum  byte
                    CsumSecondByte = CsumSecondByte And &HFF00
                    CsumSecondByte >>= 8
                Else : Exit Sub
                End If
                HCrc = recBuff(Bytesread - 1)
                HCrc2 = recBuff(Bytesread - 2)

                ' The low checksum byte is sent first, so it is matched at the second-to-last
                ' position and the high byte at the last. Nothing below runs for a packet that
                ' fails this test, so Map keeps its previous values.
                If CsumFirstByte = recBuff(Bytesread - 2) And CsumSecondByte = recBuff(Bytesread - 1) Then
                    ' Recovery is logged only when at least three failures were counted; all error
                    ' counters are then cleared.
                    If serial_comm_error_delay >= 3 Then
                        Write_Monitor_Window("Communications Recovered")
                        Write_Log("Communications Recovered")
                    End If
                    ' An Ethernet unit with address 255 takes the address from byte 0 of its first
                    ' valid reply. The INI file is rewritten only when that differs from the
                    ' stored value.
                    If (Hardware_Enet And (Slim_Address = 255)) Then
                        Slim_Address = recBuff(0)
                        If (Slim_Address <> Slim_Address_ini) Then
                            sIniFile = Data_Dir & "\Talsaro_Hardware.ini"
                            sSection = "Hardware"
                            sKeyName = "Address"
                            sValue = Slim_Address
                            WritePrivateProfileString(sSection, sKeyName, sValue, sIniFile)
                            Slim_Address_ini = Slim_Address
                        End If
                    End If
                    RetryCnts = 0
                    Commerror = False
                    serial_comm_error_delay = 0
                    CntsToSend = 0
                    DataReads = recBuff(3)
                    ReadOffset = 6
                    ' Block descriptors are 10 bytes each from byte 4 on, and the data words
                    ' follow the last descriptor. With 2 blocks the descriptors fill bytes 4 to 23
                    ' and the first word is at byte 24. DataOffset is not reset between blocks, so
                    ' each block's words follow the previous block's words.
                    DataOffset = 4 + (DataReads * 10)
                    For N = 1 To DataReads
                        ' The start field is a byte address; halving it gives the Map row, e.g. 12
                        ' becomes row 6.
                        DataStart = recBuff(ReadOffset) / 2
                        DataColumn = recBuff(ReadOffset + 1)
                        DataRows = recBuff(ReadOffset + 2)
                        ' The column byte arrives offset by 96; subtracting it gives the first Map
                        ' column of the block.
                        StartColumn = recBuff(ReadOffset - 1) - 96
                        IndexColumns = StartColumn
                        ' Words fill the block across its columns first, then move down a row. A
                        ' block of 2 columns by 3 rows writes 6 words as (c,r), (c+1,r), (c,r+1)
                        ' and so on.
                        For GetDataLoop = 0 To (DataRows * DataColumn) - 1
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            ' Each word is sent high byte first: bytes 12h and 34h give 1234h.
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            Try
                                ' An index outside Map is reported and skipped, and the loop
                                ' carries on with the next word, so one bad descriptor does not
                                ' drop the rest of the packet.
                                Map(IndexColumns, DataStart) = MakeWord
                            Catch x As Exception
                                MsgBox("Map() Error!" & vbCr & x.ToString & "IndexColumns=" & IndexColumns & vbCr & "DataStart=" & DataStart)

                            End Try

                            IndexColumns += 1
                            If IndexColumns = (StartColumn + DataColumn) Then
                                DataStart += 1
                                IndexColumns = StartColumn
                            End If
                            DataOffset += 2
                        Next
                        ReadOffset += 10
                    Next
                    ' FillMap marks the first full read. Every screen is refreshed once, then
                    ' FillMap is cleared so later packets refresh only the visible page.
                    If FillMap Then

                        Write_Monitor_Window("Slim ROM #: " & Map(8, 4))
                        Write_Log("Slim ROM #: " & Map(8, 4).ToString)
                        bCommStarted = True 'lets the tmrPLC_Exec know it can process scaling
                        ' The high byte holds the channel count; more than 4 channels selects the
                        ' 8-channel tonnage layout.
                        iNum_Channels = Map(0, 7)
                        widescreenval = iNum_Channels And &HFFS
                        iNum_Channels >>= 8
                        iTonFilter = (Map(7, 7) And &HFFS)
                        Dim tempstr As String
                        tempstr = CStr(Map(6, 6) >> 8) & "." & CStr(Map(6, 6) And &HFFS) & "." & CStr(Map(7, 6) >> 8) & "." & CStr(Map(7, 6) And &HFFS)
                        If tempstr <> Hardware_Gateway_IP Then
                            Hardware_Gateway_IP = tempstr
                            Configure.WriteHardwareINI(True)
                        End If

                        Update_TabControls(iNum_Channels)
                        Update_Labels()

                        If iNum_Channels > 4 Then
                            Update_Tonnage_Screen_8Channel()
                        Else
                            Update_Tonnage_Screen()
                        End If
                        Update_Setpoints_Screen()

                        Update_Stats_Screen()
                        Update_Config_Software_Screen()
                        Update_Config_Trigger_Screen()
                        Update_Config_Calibration_Screen()
                        Update_Config_Bypass_Screen()
                        Update_Config_Comms_Screen()
                        If OPC_INI_Values(0) = "True" Then OPC_Tags()
                        If CStr(OPC_INI_Values(0)) <> "True" Then
                            If (Serial.IsOpen Or bTCPconnected) And CBool(Software_Serial_Job_Load) = "True" Then
                                If Not Job_Loading Then
                                    ' The job number is sent with its bytes swapped: Map(1,5) =
                                    ' 0102h gives 1 + 2 * 256 = 513.
                                    JobNumber = (Map(1, 5) And &HFF00) \ 256
                                    JobNumber = JobNumber + ((Map(1, 5) And &HFFS) * 256)
                                    Job_Loading = True
                                    Serial_Job = CStr(JobNumber)
                                    ReadJobINI_Serial(Serial_Job)
                                End If

                            ElseIf (Map(13, 4) >> 8 And &H1S) = 0 Then
                                If My.Computer.FileSystem.FileExists(Data_Dir & "\Talsaro_Job.ini") Then
                                    Load_ReadJobINI()
                                Else
                                    MsgBox("Could Not Locate Job INI File")
                                    Write_Monitor_Window("Could Not Locate Job INI File")
                                    Write_Log("Could Not Locate Job INI File")
                                End If
                            Else
                                JobNumber = (Map(1, 5) And &HFF00) \ 256
                                JobNumber = JobNumber + ((Map(1, 5) And &HFFS) * 256)
                                txtJobNumber.Text = JobNumber.ToString("D3")
                                txtJobName.Text = "Unknown"
                                txtJobDescription.Text = "Unknown"
                            End If
                        End If

                    End If
                    FillMap = False
                    If bBypass_Poll = False Then
                        Select Case Page_ID
                            Case 1
                                If iNum_Channels > 4 Then
                                    Update_Tonnage_Screen_8Channel()
                                Else
                                    Update_Tonnage_Screen()
                                End If
                            Case 2
                                Update_Signature_Screen()
                            Case 3
                                Update_Setpoints_Screen()
                            Case 4
                                Update_Stats_Screen()
                            Case 5
                                Update_Config_Software_Screen()
                            Case 6
                                Update_Config_Trigger_Screen()
                            Case 7
                                Update_Config_Calibration_Screen()
                            Case 8
                                Update_Config_Bypass_Screen()
                            Case 9
                                If bBypass_Poll = False Then Update_Config_Comms_Screen()
                            Case 10
                                Update_Alnolor_Checkout_Screen()
                        End Select
                    End If

                    'If the counter changes-Auto Save Signature
                    If Software_Auto_Sig = True Then
                        If Not (Monitor_Mode(9)) And (bLearn_On = False) Then
                            ' A signature is saved only when the stroke counter changes and
                            ' learning is off. Counter is updated only when a save happens, so
                            ' each new count is saved once. Old signatures are removed before the
                            ' new file is written.
                            If Map(0, 5) <> Counter Then
                                If AutoSigDelay >= 1 Then    'This removes the second offset from the OPC to the controller--keeps counter in sync
                                    Signature_Number = 0
                                    Counter = Map(0, 5)
                                    AutoSigDelay = 0
                                    Write_bits(39) = True
                                    Signature.Delete_Old_Signatures()
                                    Signature.Save_Auto_Signature_File()
                                End If
                            End If
                        End If
                    End If

                    lblResolverAngle.Text = CStr(Map(4, 5))
                    lblSPM.Text = CStr(Map(2, 5))
                    Mode_Update()

                    ' Press type comes from the high byte of Map(1,7) and capture mode from the
                    ' top four bits of Map(2,7). The tonnage screen is redrawn only when either
                    ' changes.
                    checkBits = Map(1, 7) >> 8   '&H10 bypass;10 S; 00 D
                    iComMode = Map(2, 7) >> 12
                    If (checkBits <> iPress_Type Or iComMode <> iCaptureMode) Then
                        iPress_Type = checkBits
                        iCaptureMode = iComMode
                        If iNum_Channels > 4 Then
                            Update_Tonnage_Screen_8Channel()
                        Else
                            Update_Tonnage_Screen()
                        End If
                    End If
                    If bGettingAlarmData = True Then
                        bGettingAlarmData = False
                        ' A valid packet ends an alarm data request and restarts the alarm timer.
                        tmrAlarm.Enabled = True
                    End If
                    If Monitor_Mode(8) Then
                        Child_Tonnage.btnSetup.BackColor = Color.Orange
                    Else
                        Child_Tonnage.btnSetup.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
                    End If
                    ' After the monitor leaves learn mode, 11 more valid packets are counted
                    ' before the learned signature is downloaded and the job settings are updated.
                    If Not (Monitor_Mode(9)) And (bLearn_On = True) Then    'Learn button is on
                        bLearn_On2 += 1
                        If bLearn_On2 > 10 Then
                            bLearn_On2 = 0
                            bLearn_On = False
                            Learned_Signature_To_Be_Downloaded()
                            Job_Learned_Update_Job_Settings()
                        End If
                    End If
                    If Monitor_Mode(9) Then
                        Child_Tonnage.btnLearn.BackColor = Color.Orange
                        bLearn_On = True
                    Else
                        Child_Tonnage.btnLearn.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
                    End If
                    If bReverse = True Then
                        Child_Tonnage.btnReverse.BackColor = Color.Orange
                    Else
                        Child_Tonnage.btnReverse.BackColor = Color.FromKnownColor(System.Drawing.KnownColor.ButtonHighlight)
                    End If
                    DataReceived = True
                    If Not OPC_INI_Values(0) = "True" And CBool(Software_Serial_Job_Load) = "True" Then
                        If Not Job_Loading Then
                            JobNumber = (Map(1, 5) And &HFF00) \ 256
                            JobNumber = JobNumber + ((Map(1, 5) And &HFFS) * 256)
                            ' A job is reloaded only when the number differs from the one shown,
                            ' and Job_Loading blocks a second load while one is running.
                            If Val(txtJobNumber.Text) <> JobNumber Then
                                Job_Loading = True
                                Serial_Job = CStr(JobNumber)
                                ReadJobINI_Serial(Serial_Job)
                            End If
                        End If
                    End If

                End If
            End If


        Catch x As Exception
            ' Any unexpected error stops communications by clearing ComStartStop.
            MsgBox("Get Data 2 " & vbCr & x.ToString)
            ComStartStop = False

        End Try
    End Sub
End Class
