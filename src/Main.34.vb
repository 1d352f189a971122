' Reads one reply frame from the monitor over either the serial port or the TCP stream into
' recBuff, checks it, and on a good frame turns it into display and control state. A frame is
' accepted when its trailing bytes match one of three checks: a CRC-16 when bRev2 is set, a 16-bit
' word sum for 834-byte frames, or a byte sum sent as two ASCII hex digits. Accepted data is
' written into the shared Map array, either as a fixed 13x32 block, as block descriptors, or
' through HandleAsciiRx, and then decoded by ParseMap. The result refreshes screens, job
' selection, learn and auto-signature state and PLC login. DataReceived is the flag the method
' sets to report that a reply has been handled.
Option Explicit On

Imports System.Data.OleDb
Imports System.Threading
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Net.Sockets
Imports System.Convert
Imports SoftwareToolbox.OPCDAL
Imports SoftwareToolbox.OPCDataControl

Partial Public Class Main
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' Reply byte count comes from the serial receive threshold or the expected TCP length, so the
    ''' caller must set those to the size of the frame it asked for before this runs.
    ''' </summary>
    Public Sub GetTheData2()
        Dim etxIdx As Integer = 0
        Dim hcrcIdx As Integer = 0
        Dim nextread, loopstart As Integer
        nextread = 0
        loopstart = 0
        WaitCntr = 0
        Try
            If Hardware_Serial = True Then
                Bytesread = Serial.ReceivedBytesThreshold
            Else
                Bytesread = TCPBytesExpected
            End If
            WaitCntr = 0
            If Bytesread > 0 Then  'Is there a byte waiting?
                ' A non-Rev2 reply shorter than 6 bytes is treated as a plain acknowledgement: it
                ' is marked received and nothing is decoded.
                If Bytesread < 6 And Not bRev2 Then
                    DataReceived = True
                    Exit Sub
                End If
                If bTCPconnected Then
                    If myTcpStream.CanRead Then
                        Try
                            ' Collects the frame in pieces. Each read asks only for the bytes
                            ' still missing (Bytesread - loopstart) and appends them at loopstart.
                            ' Example: expecting 834 bytes with 500 already read, the next read
                            ' requests 334 bytes into recBuff(500). The loop waits 250 ms after a
                            ' partial read so more data can arrive.
                            Do While myTcpStream.DataAvailable
                                nextread = myTcpStream.Read(recBuff, loopstart, (Bytesread - loopstart))
                                loopstart += nextread
                                If loopstart <> TCPBytesExpected Then
                                    Thread.Sleep(250)
                                End If
                                If loopstart >= TCPBytesExpected Then
                                    Exit Do
                                End If
                            Loop
                            ' If the stream runs dry before the full count arrives, the method
                            ' returns without setting DataReceived, so the partial frame is never
                            ' checksummed or decoded.
                            If loopstart <> TCPBytesExpected Then Exit Sub

                            ' An 8-byte TCP reply counts as received here, before any checksum
                            ' test.
                            If TCPBytesExpected = 8 Then DataReceived = True
                        Catch ex As Exception
                            Write_Monitor_Window("Recv Error @GetTheData2 (" & Hex(ex.HResult) & "): " & ex.Message)
                            Exit Sub
                        End Try
                    Else
                        Write_Monitor_Window("Cannot read from network stream...")
                    End If
                Else
                    ' Reads the whole frame from the start of recBuff, then drops anything left
                    ' over so a later reply does not begin with stale bytes.
                    Serial.Read(recBuff, 0, Bytesread)
                    Serial.DiscardInBuffer()
                    ' Short acknowledgement frames are 8 bytes for models 10 and 11 and 6 bytes
                    ' for other models. Only those sizes set DataReceived at this point.
                    If iMonModel = 10 Or iMonModel = 11 Then
                        If Serial.ReceivedBytesThreshold = 8 Then
                            DataReceived = True
                        End If
                    Else
                        If Serial.ReceivedBytesThreshold = 6 Then
                            DataReceived = True
                        End If
                    End If
                End If
                If Bytesread > 8 Then
                    If bRev2 Then
                        ' CRC-16 with initial value &HFFFF and reflected polynomial &HA001, the
                        ' same scheme Modbus RTU uses. It covers every byte except the last two,
                        ' and the low CRC byte is expected at Bytesread-2 and the high byte at
                        ' Bytesread-1.
                        Crc = &HFFFF
                        IGenPoly = &HA001
                        etxIdx = Bytesread - 2
                        hcrcIdx = Bytesread - 1
                        For iReadByteLoop = 0 To Bytesread - 3
                            HexByte = recBuff(iReadByteLoop)
                            Crc = Crc Xor HexByte
                            For ILoopByte = 1 To 8
                                ' Tests whether the low bit is set: Crc/2 as a decimal keeps .5
                                ' for an odd value while Int(Crc/2) drops it. An odd value is
                                ' shifted and XORed with the polynomial; an even value is only
                                ' shifted.
                                Ans231 = (CDec(Crc) / CDec(2))
                                Ans2 = CInt(Int(Crc / 2))
                                If Ans231 <> Ans2 Then ' Odd # odd number
                                    Crc = Crc >> 1
                                    Crc = Crc Xor IGenPoly
                                Else
                                    Crc = Crc >> 1
                                End If
                            Next
                        Next
                        CsumFirstByte = Crc And 255
                        CsumSecondByte = Crc And &HFF00
                        CsumSecondByte = CsumSecondByte >> 8
                        HCrc = recBuff(hcrcIdx)
                        HCrc2 = recBuff(etxIdx)
                    Else
                        Dim chksumrx, ckindx, chksum As UInt16
                        chksum = 0
                        chksumrx = 0
                        ckindx = 0
                        Dim lsum As UInt32 = 0
                        ' An 834-byte frame carries 13x32 data words (832 bytes) followed by a
                        ' 16-bit checksum. The checksum is the sum of all 416 little-endian words,
                        ' truncated to 16 bits, with the low byte stored at index 832 and the high
                        ' byte at 833.
                        If Bytesread = 834 Then
                            etxIdx = Bytesread - 2
                            hcrcIdx = Bytesread - 1
                            Dim lockedindex As Integer = Bytesread - 2
                            Dim cureadloc As Integer
                            chksumrx = (ToUInt16(recBuff(lockedindex + 1)) << 8) Or ToUInt16(recBuff(lockedindex))
                            For cureadloc = 0 To lockedindex - 2 Step 2
                                ckindx = (ToUInt16(recBuff(1 + cureadloc)) << 8) Or ToUInt16(recBuff(cureadloc))
                                lsum += ckindx
                            Next
                            chksum = ToUInt16(lsum And &HFFFF)
                            CsumFirstByte = chksum And 255
                            CsumSecondByte = chksum And &HFF00
                            CsumSecondByte = CsumSecondByte >> 8
                            HCrc = recBuff(hcrcIdx)
                            HCrc2 = recBuff(etxIdx)

                        Else
                            ' Other frames end in two ASCII hex digits followed by two trailer
                            ' bytes. The checksum is the sum, modulo 256, of bytes 0 to
                            ' Bytesread-5. Example: a sum of &H3A gives CsumFirstByte = AscW("3")
                            ' = 51, matched against recBuff(Bytesread-4), and CsumSecondByte =
                            ' AscW("A") = 65, matched against recBuff(Bytesread-3).
                            etxIdx = Bytesread - 4
                            hcrcIdx = Bytesread - 3
                            Dim lockedindex As Integer = Bytesread - 4
                            Dim cureadloc As Integer
                            chksumrx = (ToUInt16(recBuff(lockedindex)) << 8) Or ToUInt16(recBuff(lockedindex + 1))
                            For cureadloc = 0 To lockedindex - 1
                                ckindx = ckindx + ToUInt16(recBuff(cureadloc))
                                If ckindx > 255 Then ckindx = ckindx - 256
                            Next
                            chksum = ToUInt16(ckindx)
                            CsumSecondByte = AscW(Hex(chksum And 15))
                            CsumFirstByte = AscW(Hex((chksum And 240) >> 4))
                        End If
                    End If
                Else
                    ' For frames of 8 bytes or fewer, no checksum is computed, and the comparison
                    ' below reads the last two bytes of the frame. An 8-byte Rev2 reply is
                    ' accepted at once as an acknowledgement.
                    etxIdx = Bytesread - 2
                    hcrcIdx = Bytesread - 1
                    If bRev2 And (Bytesread = 8) Then
                        DataReceived = True
                        Exit Sub
                    End If
                End If
                If (CsumFirstByte = recBuff(etxIdx)) And (CsumSecondByte = recBuff(hcrcIdx)) Then
                    ' A counter of 3 or more means earlier polls had failed, so a recovery is
                    ' reported before all error counters are cleared.
                    If (serial_comm_error_delay >= 3) Then
                        Write_Monitor_Window("Communications Recovered")
                        Write_Log("Communications Recovered")
                    End If
                    ' An Ethernet unit configured with address 255 takes its real address from
                    ' byte 0 of the reply. The address is saved to the hardware INI only when it
                    ' differs from the value last written.
                    If Hardware_Enet And (Slim_Address = 255) Then
                        Slim_Address = recBuff(0)
                        If Slim_Address <> Slim_Address_ini Then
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

                    If bRev2 Then
                        ' A Rev2 frame lists its blocks in recBuff(3). Each block has a 10-byte
                        ' descriptor starting at byte 5, and the data words start after all the
                        ' descriptors, at 4 + count*10.
                        DataReads = recBuff(3)
                        ReadOffset = 6
                        DataOffset = 4 + (DataReads * 10)
                        For N = 1 To DataReads
                            If ReadOffset + 2 >= Bytesread Then Exit For
                            ' Descriptor layout: the byte before ReadOffset minus 96 is the first
                            ' Map column (97 gives column 1), ReadOffset holds twice the starting
                            ' row, and the next two bytes hold the column count and row count.
                            DataStart = (recBuff(ReadOffset) / 2)
                            DataColumn = recBuff(ReadOffset + 1)
                            DataRows = recBuff(ReadOffset + 2)
                            StartColumn = recBuff(ReadOffset - 1) - 96
                            IndexColumns = StartColumn
                            ' Big-endian words fill the block across DataColumn columns and then
                            ' move down one row. Example: StartColumn 2 and DataColumn 3 writes
                            ' columns 2, 3, 4 of a row, then wraps to column 2 of the next row.
                            ' The guard stops a block when the data or the Map bounds would be
                            ' exceeded.
                            For GetDataLoop = 0 To (DataRows * DataColumn) - 1
                                If DataOffset + 1 >= Bytesread OrElse IndexColumns < 0 OrElse IndexColumns > Map.GetUpperBound(0) OrElse DataStart < 0 OrElse DataStart > Map.GetUpperBound(1) Then Exit For
                                HiByte = recBuff(DataOffset)
                                LoByte = recBuff(DataOffset + 1)
                                MakeWord = HiByte
                                MakeWord = MakeWord << 8
                                MakeWord = MakeWord Or LoByte
                                Map(IndexColumns, DataStart) = MakeWord
                                IndexColumns += 1
                                If IndexColumns = (StartColumn + DataColumn) Then
                                    DataStart += 1
                                    IndexColumns = StartColumn
                                End If
                                DataOffset += 2
                            Next
                            ReadOffset += 10
                        Next
                    Else
                        ' The full-map reply fills Map rows 0-12, 32 words each, from
                        ' little-endian byte pairs. That is 13*32*2 = 832 bytes, which matches the
                        ' 834-byte checksum case.
                        If FillMap = True Then
                            StartColumn = 3
                            Dim xidx As Integer
                            Dim byteOffset As Integer
                            Dim brd As Integer
                            byteOffset = 0
                            For brd = 0 To 12
                                For xidx = 0 To 31
                                    Map(brd, xidx) = recBuff(1 + byteOffset)
                                    Map(brd, xidx) <<= 8
                                    Map(brd, xidx) += recBuff(byteOffset)
                                    byteOffset += 2
                                Next
                            Next
                        Else
                            HandleAsciiRx()
                        End If
                    End If
                    ' ParseMap must run after Map is filled, because the map_ values read below
                    ' come from it. Only the full-map pass reconfigures the channels and redraws
                    ' every screen.
                    If FillMap Then

                        ParseMap()
                        Dim mrom As String = map_ROM.ToString()
                        If mrom.Length > 4 Then mrom = mrom.Substring(mrom.Length - 4)
                        Write_Monitor_Window("Firmware #: " & mrom)
                        Write_Log("Firmware #: " & mrom)
                        bCommStarted = True
                        iNum_Channels = map_MaxChan
                        iTonFilter = map_TonFilter
                        Dim gatewayIp, remoteIp, remoteSubnet As String
                        If iMonModel = 10 Or iMonModel = 11 Then
                            ' Each IP address is built from two Map words, high byte first.
                            ' Example: Map(6,6) = &HC0A8 gives "192.168". The hardware INI is
                            ' rewritten only when the address, subnet or port has changed.
                            gatewayIp = (Map(6, 6) >> 8).ToString & "." & (Map(6, 6) And 255).ToString & "." & (Map(7, 6) >> 8).ToString & "." & (Map(7, 6) And 255).ToString
                            If gatewayIp <> Hardware_Gateway_IP Then
                                Hardware_Gateway_IP = gatewayIp
                                Configure.WriteHardwareINI(True)
                            End If
                            remoteIp = (Map(6, 4) >> 8).ToString & "." & (Map(6, 4) And 255).ToString & "." & (Map(6, 5) >> 8).ToString & "." & (Map(6, 5) And 255).ToString
                            remoteSubnet = (Map(7, 4) >> 8).ToString & "." & (Map(7, 4) And 255).ToString & "." & (Map(7, 5) >> 8).ToString & "." & (Map(7, 5) And 255).ToString
                            Dim remoteport As Integer = Map(5, 5)
                            If (remoteIp <> Hardware_Remote_IP) Or (remoteSubnet <> Hardware_Remote_SubNet) Or (remoteport <> Hardware_TCP_Port) Then
                                Hardware_Remote_IP = remoteIp
                                Hardware_Remote_SubNet = remoteSubnet
                                Hardware_TCP_Port = remoteport
                                Configure.WriteHardwareINI(True)
                            End If
                            If (Map(11, 7) And &H200) Then
                                bStandardCal = False
                            Else
                                bStandardCal = True
                            End If
                            bStandardCal = True
                        End If
                        Update_TabControls(iNum_Channels)
                        Update_Labels()
                        If iNum_Channels > 4 Then Update_Tonnage_Screen_8Channel() Else Update_Tonnage_Screen()
                        Update_Signature_Screen()
                        Update_Setpoints_Screen()
                        Update_Stats_Screen()
                        Update_Config_Software_Screen()
                        Update_Config_Trigger_Screen()
                        Update_Config_Calibration_Screen()
                        Update_Config_Bypass_Screen()
                        Update_Config_Comms_Screen()

                        If OPC_INI_Values(0) = "True" Then OPC_Tags()
                        If OPC_INI_Values(0) <> "True" Then
                            If (Serial.IsOpen Or bTCPconnected) And (Software_Serial_Job_Load = "True") Then
                                If Not Job_Loading Then
                                    ' The job number is stored byte-swapped in map_JobNo. Example:
                                    ' &H0A00 becomes 10, and &H0102 becomes &H0201 = 513. The same
                                    ' swap is repeated at each place below that reads the job
                                    ' number.
                                    JobNumber = (map_JobNo And 65280) >> 8 'Hex &HFF00
                                    JobNumber = JobNumber + ((map_JobNo And 255) << 8) ' Hex &HFF)
                                    Job_Loading = True
                                    Serial_Job = JobNumber
                                    ReadJobINI_Serial(Serial_Job)
                                End If
                            Else
                                ' Bit 0 of the high byte of Map(13,4) selects between loading the
                                ' job INI and showing the monitor's job number as "Unknown". For
                                ' models other than 10 and 11 the address is forced to 0, so the
                                ' INI is always loaded.
                                Dim remoteAddress As Integer = Map(13, 4) >> 8
                                If (iMonModel <> 10 And iMonModel <> 11) Then
                                    remoteAddress = 0
                                    If Not bRev2 Then
                                        JobNumber = (map_JobNo And 65280) >> 8 'Hex &HFF00
                                        JobNumber = JobNumber + ((map_JobNo And 255) << 8) ' Hex &HFF)
                                        txtJobNumber.Text = JobNumber.ToString("D3")
                                        txtJobName.Text = "Unknown"
                                        txtJobDescription.Text = "Unknown"
                                    End If
                                End If
                                If ((remoteAddress And 1) = 0) Then
                                    If My.Computer.FileSystem.FileExists(Data_Dir + "\TalsaRo_Job.ini") Then
                                        Load_ReadJobINI()
                                    Else
                                        MsgBox("Could Not Locate Job INI File")
                                        Write_Monitor_Window("Could Not Locate Job INI File")
                                        Write_Log("Could Not Locate Job INI File")
                                    End If
                                Else
                                    JobNumber = (map_JobNo And 65280) >> 8 'Hex &HFF00
                                    JobNumber = JobNumber + ((map_JobNo And 255) << 8) ' Hex &HFF)
                                    txtJobNumber.Text = JobNumber.ToString("D3")
                                    txtJobName.Text = "Unknown"
                                    txtJobDescription.Text = "Unknown"
                                End If
                            End If
                        End If
                    ElseIf bRev2 Then
                        ParseMap()
                    End If
                    ' Clearing FillMap means the next replies take the incremental path until
                    ' something requests a full map again.
                    FillMap = False
                    If bBypass_Poll = False Then
                        ' On routine polls, only the screen that is currently shown is refreshed.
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
                        ' Keeps the job number box in step with the monitor when the monitor's job
                        ' changes on its own.
                        If Not bRev2 Then
                            Dim JobResX As Integer
                            JobResX = (map_JobNo And 65280) >> 8 'Hex &HFF00
                            JobResX = JobResX + ((map_JobNo And 255) << 8) ' Hex &HFF)
                            If JobNumber <> JobResX Then
                                JobNumber = JobResX
                                txtJobNumber.Text = JobNumber.ToString("D3")
                                txtJobName.Text = "Unknown"
                                txtJobDescription.Text = "Unknown"
                            End If
                        End If
                    End If
                    If Software_Auto_Sig = True Then
                        If (Not Monitor_Mode(9)) And (Not bLearn_On) Then
                            ' An auto-signature is requested at most once for each change in the
                            ' free-running counter, and only after AutoSigDelay has reached 1.
                            ' Setting AutoSigDelay back to 0 holds off the next request.
                            If (map_FreeRunCnt <> Counter) And (AutoSigDelay >= 1) Then
                                Signature_Number = 0
                                Counter = map_FreeRunCnt
                                AutoSigDelay = 0
                                Write_bits(39) = True 'Auto Signature On
                                bAutoSigRequested = True
                            End If
                        End If
                    End If
                    ' Trigger modes below 2 have no resolver position to show, so dashes are shown
                    ' instead.
                    If map_TriggerMode < 2 Then    'Resolver position display on Tonnage Screen for Turnkey
                        lblResolverAngle.Text = "---"
                    Else
                        lblResolverAngle.Text = CStr(map_RsvrPos)
                    End If
                    lblSPM.Text = CStr(map_SPM)
                    Mode_Update()

                    Dim pressType, captureMode As Integer
                    pressType = map_PressType
                    ' The capture mode is taken from the upper bits of map_CaptureMode. The
                    ' tonnage screen is redrawn only when the press type or capture mode differs
                    ' from the last seen value.
                    captureMode = map_CaptureMode >> 4
                    If (pressType <> iPress_Type) Or (captureMode <> iCaptureMode) Then
                        iPress_Type = pressType
                        iCaptureMode = captureMode
                        If iNum_Channels > 4 Then Update_Tonnage_Screen_8Channel() Else Update_Tonnage_Screen()
                    End If

                    If bGettingAlarmData Then
                        bGettingAlarmData = False
                        tmrAlarm.Enabled = True
                    End If

                    If Monitor_Mode(8) Then
                        Child_Tonnage.btnSetup.BackColor = Color.Orange
                    Else
                        Child_Tonnage.btnSetup.BackColor = Color.FromKnownColor(ButtonColorNormal)
                    End If

                    ' Learn is ended after mode bit 9 has stayed off for 11 good replies in a row.
                    ' Only then is the learned signature downloaded and the job settings updated.
                    ' This test runs before the block below, which sets bLearn_On again whenever
                    ' the bit is on.
                    If (Not Monitor_Mode(9)) And (bLearn_On) Then   'Reset if PLC Disabled Learn 
                        bLearn_On2 = bLearn_On2 + 1
                        If bLearn_On2 > 10 Then
                            bLearn_On2 = 0
                            bLearn_On = False
                            Call Learned_Signature_To_Be_Downloaded()
                            Call Job_Learned_Update_Job_Settings()
                        End If
                    End If

                    If Monitor_Mode(9) = True Then
                        Child_Tonnage.btnLearn.BackColor = Color.Orange
                        bLearn_On = True
                    Else
                        Child_Tonnage.btnLearn.BackColor = Color.FromKnownColor(ButtonColorNormal)
                    End If

                    If bReverse = True Then
                        Child_Tonnage.btnReverse.BackColor = Color.Orange
                    Else
                        Child_Tonnage.btnReverse.BackColor = Color.FromKnownColor(ButtonColorNormal)
                    End If

                    ' A fully decoded frame sets DataReceived here, after all screen and state
                    ' updates are done.
                    DataReceived = True

                    ' While jobs load over the link, a job number changed at the monitor starts a
                    ' new job load. Job_Loading prevents a second load from starting while one is
                    ' in progress.
                    If (OPC_INI_Values(0) <> "True") And (Software_Serial_Job_Load = "True") Then 'Check if jobnumber has been changed from the monitor
                        If Not Job_Loading Then
                            JobNumber = (map_JobNo And 65280) >> 8
                            JobNumber = JobNumber + ((map_JobNo And 255) << 8)
                            If Val(txtJobNumber.Text) <> JobNumber Then
                                Job_Loading = True
                                Serial_Job = JobNumber
                                Call ReadJobINI_Serial(Serial_Job)
                            End If
                        End If

                    End If

                    If (iMonModel = 11 Or iMonModel = 10) Then
                        ' For models 10 and 11, both &H600 bits must be set for the PLC to control
                        ' login. When bit &H1000 is also set, the PLC's login level is applied and
                        ' the button is locked. When that bit clears while a level-3 user is
                        ' logged in, the button is unlocked.
                        If (Map(13, 4) And &H600) = &H600 Then
                            If ((map_LoginLevel <> User_Logged_Level) And (Map(13, 4) And &H1000)) Then
                                Login_Logout_With_PLCTag(map_LoginLevel.ToString)
                                btnLogin.Enabled = False
                                If User_Logged_Level = 0 Then
                                    btnLogin.Text = "Logged Out" + vbCrLf + "(PLC)"
                                ElseIf User_Logged_Level = 1 Then
                                    btnLogin.Text = "Logged In As" + vbCrLf + "Oper. (PLC)"
                                ElseIf User_Logged_Level = 2 Then
                                    btnLogin.Text = "Logged In As" + vbCrLf + "Setup (PLC)"
                                ElseIf User_Logged_Level = 3 Then
                                    btnLogin.Text = "Logged In As" + vbCrLf + "Master (PLC)"
                                End If
                            ElseIf (((Map(13, 4) And &H1000) = 0) And (btnLogin.Enabled = False) And (User_Logged_Level = 3)) Then
                                btnLogin.Enabled = True
                                btnLogin.Text = Main_btn_Logout
                            ElseIf ((Map(13, 4) And &H1000) And btnLogin.Enabled) Then
                                btnLogin.Enabled = False
                                If User_Logged_Level = 0 Then
                                    btnLogin.Text = "Logged Out" + vbCrLf + "(PLC)"
                                ElseIf User_Logged_Level = 1 Then
                                    btnLogin.Text = "Logged In As" + vbCrLf + "Oper. (PLC)"
                                ElseIf User_Logged_Level = 2 Then
                                    btnLogin.Text = "Logged In As" + vbCrLf + "Setup (PLC)"
                                ElseIf User_Logged_Level = 3 Then
                                    btnLogin.Text = "Logged In As" + vbCrLf + "Master (PLC)"
                                End If
                            End If
                        End If

                    End If
                Else
                    Write_Monitor_Window("Received checksum wrong...")
                End If
            End If
        Catch ex As Exception
            ' Any unexpected error is shown to the user and stops communications by clearing
            ' ComStartStop.
            MsgBox("Get Data 2 " + vbCr + ex.ToString)
            ComStartStop = False

        End Try
    End Sub

End Class
