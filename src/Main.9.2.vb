Imports System.Math
Imports System.Timers
Imports Microsoft.Win32
Imports SoftwareToolbox.OPCDAL
Imports MySql.Data.MySqlClient
Imports System.Threading
Imports SoftwareToolbox.OPCDataControl
Imports System.Data.SqlServerCe

Partial Public Class Main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Applies one keypad entry. y selects the target field and z is the text typed. Ids 6-20 and
    ''' 138-152 are setpoints, 21-39, 125-137 and 234-242 are configuration, and 40-124 and 153-233
    ''' are job setup. Ids with no case leave everything unchanged.
    ''' </summary>
    Public Sub Keypad_Update(ByVal y As Integer, ByVal z As String)

        ' Any exception from the cases below is shown in full in a message box. Fields and
        ' registers assigned before the failing line keep their new values.
        Try
            Select Case y
                ' Ids 6-20 run in groups of five per speed (high, low, reversing), in the order
                ' Total, LR, RR, LF, RF. Only the text box changes here, with no check and no
                ' register flag.
                Case 6
                    Child_Setpoints.txtHS_Total.Text = z
                Case 7
                    Child_Setpoints.txtHS_LR.Text = z
                Case 8
                    Child_Setpoints.txtHS_RR.Text = z
                Case 9
                    Child_Setpoints.txtHS_LF.Text = z
                Case 10
                    Child_Setpoints.txtHS_RF.Text = z
                Case 11
                    Child_Setpoints.txtLS_Total.Text = z
                Case 12
                    Child_Setpoints.txtLS_LR.Text = z
                Case 13
                    Child_Setpoints.txtLS_RR.Text = z
                Case 14
                    Child_Setpoints.txtLS_LF.Text = z
                Case 15
                    Child_Setpoints.txtLS_RF.Text = z
                Case 16
                    Child_Setpoints.txtRevS_Total.Text = z
                Case 17
                    Child_Setpoints.txtRevS_LR.Text = z
                Case 18
                    Child_Setpoints.txtRevS_RR.Text = z
                Case 19
                    Child_Setpoints.txtRevS_LF.Text = z
                Case 20
                    Child_Setpoints.txtRevS_RF.Text = z
                ' The gain is only staged here. The box is marked yellow and no Write_bits flag is
                ' raised, unlike the capacity cases that write Write_Map and turn their box white.
                Case 21 'Enter Gain of CH1
                    Child_Configure.NewGainCh1.Text = z
                    Child_Configure.NewGainCh1.BackColor = Color.Yellow
                Case 22 'Enter Gain of CH2
                    Child_Configure.NewGainCh2.Text = z
                    Child_Configure.NewGainCh2.BackColor = Color.Yellow
                Case 23 'Enter Gain of CH3
                    Child_Configure.NewGainCh3.Text = z
                    Child_Configure.NewGainCh3.BackColor = Color.Yellow
                Case 24 'Enter Gain of CH4
                    Child_Configure.NewGainCh4.Text = z
                    Child_Configure.NewGainCh4.BackColor = Color.Yellow
                ' The text is stored before the check, so a rejected zero or empty entry still
                ' shows in the box.
                Case 25 'Enter LoadCell of LR load cell
                    Child_Configure.txtLRLoad_Cell.Text = z
                    ' In a VB string comparison, Nothing also equals "", so an empty entry is
                    ' caught here. Any text that reads as zero, such as "0.0" or "00", is caught
                    ' as well.
                    If Val(z) = 0 Or z = Nothing Then
                        MessageBox.Show("Load Cell Value For " & Software_Corner_Name(1) & " Cannot Be Zero or Nothing", "Invalid Load Cell Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    ' A regular font on the load cell box marks an accepted entry. The rejected
                    ' path above exits before this and leaves the font as it was.
                    Child_Configure.txtLRLoad_Cell.Font = New Font(Child_Configure.txtLRLoad_Cell.Font, FontStyle.Regular)
                    ' A tonnage that reads as zero, including empty or non-numeric text, is
                    ' replaced with 20 before the tonnage is used as a divisor.
                    If Val(Child_Configure.txtLRtonnage.Text) = 0 Then
                        Child_Configure.txtLRtonnage.Text = "20"
                    End If
                    ' New gain = load cell x current gain / tonnage. For example, 25 x 1.6 / 20
                    ' gives 2.
                    Dim g As Double
                    g = ((Val(Child_Configure.txtLRLoad_Cell.Text) * Val(Child_Configure.txtLRGain.Text)) / Val(Child_Configure.txtLRtonnage.Text))
                    ' If the gain is under a fifth of Map(1, 21), it is rounded to one more
                    ' decimal than Hardware_DP_Int. With a gain of 2 and Map(1, 21) = 2000, the
                    ' ratio is 0.001, so an extra place is kept. If Map(1, 21) is 0, the ratio is
                    ' infinite or NaN, the test is false and the normal rounding applies.
                    If g / Map(1, 21) < 0.2 Then
                        Child_Configure.NewGainCh1.Text = Math.Round(g, (Hardware_DP_Int + 1))
                    Else
                        Child_Configure.NewGainCh1.Text = Math.Round(g, Hardware_DP_Int)
                    End If
                    Child_Configure.NewGainCh1.BackColor = Color.Yellow
                Case 26 'Enter LoadCell of RR load cell
                    Child_Configure.txtRRLoad_Cell.Text = z
                    If z = "0" Or z = Nothing Then
                        MessageBox.Show("Load Cell Value For " & Software_Corner_Name(2) & " Cannot Be Zero or Nothing", "Invalid Load Cell Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    Child_Configure.txtRRLoad_Cell.Font = New Font(Child_Configure.txtRRLoad_Cell.Font, FontStyle.Regular)
                    If Child_Configure.txtRRtonnage.Text = "0" Then
                        Child_Configure.txtRRtonnage.Text = "20"
                    End If
                    Dim g As Double
                    g = ((Val(Child_Configure.txtRRLoad_Cell.Text) * Val(Child_Configure.txtRRGain.Text)) / Val(Child_Configure.txtRRtonnage.Text))
                    If g / Map(2, 21) < 0.2 Then
                        Child_Configure.NewGainCh2.Text = Math.Round(g, (Hardware_DP_Int + 1))
                    Else
                        Child_Configure.NewGainCh2.Text = Math.Round(g, Hardware_DP_Int)
                    End If
                    Child_Configure.NewGainCh2.BackColor = Color.Yellow
                Case 27 'Enter LoadCell of LF Load Cell
                    Child_Configure.txtLFLoad_Cell.Text = z
                    If z = "0" Or z = Nothing Then
                        MessageBox.Show("Load Cell Value For " & Software_Corner_Name(3) & " Cannot Be Zero or Nothing", "Invalid Load Cell Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    Child_Configure.txtLFLoad_Cell.Font = New Font(Child_Configure.txtLFLoad_Cell.Font, FontStyle.Regular)
                    If Child_Configure.txtLFtonnage.Text = "0" Then
                        Child_Configure.txtLFtonnage.Text = "20"
                    End If
                    Dim g As Double
                    g = ((Val(Child_Configure.txtLFLoad_Cell.Text) * Val(Child_Configure.txtLFGain.Text)) / Val(Child_Configure.txtLFtonnage.Text))
                    If g / Map(3, 21) < 0.2 Then
                        Child_Configure.NewGainCh3.Text = Math.Round(g, (Hardware_DP_Int + 1))
                    Else
                        Child_Configure.NewGainCh3.Text = Math.Round(g, Hardware_DP_Int)
                    End If
                    Child_Configure.NewGainCh3.BackColor = Color.Yellow
                Case 28 'Enter LoadCell of RF Load Cell
                    Child_Configure.txtRFLoad_Cell.Text = z
                    If z = "0" Or z = Nothing Then
                        MessageBox.Show("Load Cell Value For " & Software_Corner_Name(4) & " Cannot Be Zero or Nothing", "Invalid Load Cell Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    Child_Configure.txtRFLoad_Cell.Font = New Font(Child_Configure.txtRFLoad_Cell.Font, FontStyle.Regular)
                    If Child_Configure.txtRFtonnage.Text = "0" Then
                        Child_Configure.txtRFtonnage.Text = "20"
                    End If
                    Dim g As Double
                    g = ((Val(Child_Configure.txtRFLoad_Cell.Text) * Val(Child_Configure.txtRFGain.Text)) / Val(Child_Configure.txtRFtonnage.Text))
                    If g / Map(4, 21) < 0.2 Then
                        Child_Configure.NewGainCh4.Text = Math.Round(g, (Hardware_DP_Int + 1))
                    Else
                        Child_Configure.NewGainCh4.Text = Math.Round(g, Hardware_DP_Int)
                    End If
                    Child_Configure.NewGainCh4.BackColor = Color.Yellow
                ' Id 29 matches a case but changes nothing.
                Case 29
                ' The typed capacity is scaled by 10 ^ Hardware_DP_Int and stored as a whole
                ' number. The same value divided by four goes to rows 1-4. With z = "200" and one
                ' decimal place, row 0 gets 2000 and each of rows 1-4 gets 500.
                Case 30 'Enter Capacity of Total
                    Child_Configure.txtCap0.Text = z
                    Write_Map(0, 21) = Val(z) * (10 ^ Hardware_DP_Int)
                    ' Math.Round defaults to rounding half to even. With no decimal places, a
                    ' total of 1002 gives 250.5 per corner, which rounds to 250. The four corners
                    ' can then sum to less than the total.
                    Write_Map(1, 21) = Math.Round((Val(z) * (10 ^ Hardware_DP_Int)) / 4)
                    Write_Map(2, 21) = Math.Round((Val(z) * (10 ^ Hardware_DP_Int)) / 4)
                    Write_Map(3, 21) = Math.Round((Val(z) * (10 ^ Hardware_DP_Int)) / 4)
                    Write_Map(4, 21) = Math.Round((Val(z) * (10 ^ Hardware_DP_Int)) / 4)
                    ' This one flag is raised for all five rows written above. Cases 31-34 raise
                    ' flags 28-31 for a single row each.
                    Write_bits(27) = True
                    Child_Configure.txtCap0.BackColor = Color.White
                    ' The logged value divides the scaled register back by 10 ^ Hardware_DP_Int,
                    ' so it shows the capacity as entered, rounded to Hardware_DP_String.
                    Write_Monitor_Window(Software_Corner_Name(0) & " capacity changed to " & Format((Write_Map(0, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(0) & " capacity changed to " & Format((Write_Map(0, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Monitor_Window(Software_Corner_Name(1) & " capacity changed to " & Format((Write_Map(1, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(1) & " capacity changed to " & Format((Write_Map(1, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Monitor_Window(Software_Corner_Name(2) & " capacity changed to " & Format((Write_Map(2, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(2) & " capacity changed to " & Format((Write_Map(2, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Monitor_Window(Software_Corner_Name(3) & " capacity changed to " & Format((Write_Map(3, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(3) & " capacity changed to " & Format((Write_Map(3, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Monitor_Window(Software_Corner_Name(4) & " capacity changed to " & Format((Write_Map(4, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(4) & " capacity changed to " & Format((Write_Map(4, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                ' A single corner capacity changes only its own row. The total in row 0 is not
                ' recalculated.
                Case 31 'Enter Capacity of LR
                    Child_Configure.txtCap1.Text = z
                    Write_Map(1, 21) = Val(z) * (10 ^ Hardware_DP_Int)
                    Write_bits(28) = True
                    Child_Configure.txtCap1.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(1) & " capacity changed to " & Format((Write_Map(1, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(1) & " capacity changed to " & Format((Write_Map(1, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                Case 32 'Enter Capacity of RR
                    Child_Configure.txtCap2.Text = z
                    Write_Map(2, 21) = Val(z) * (10 ^ Hardware_DP_Int)
                    Write_bits(29) = True
                    Child_Configure.txtCap2.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(2) & " capacity changed to " & Format((Write_Map(2, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(2) & " capacity changed to " & Format((Write_Map(2, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                Case 33 'Enter Capacity of LF
                    Child_Configure.txtCap3.Text = z
                    Write_Map(3, 21) = Val(z) * (10 ^ Hardware_DP_Int)
                    Write_bits(30) = True
                    Child_Configure.txtCap3.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(3) & " capacity changed to " & Format((Write_Map(3, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(3) & " capacity changed to " & Format((Write_Map(3, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                Case 34 'Enter Capacity of RF
                    Child_Configure.txtCap4.Text = z
                    Write_Map(4, 21) = Val(z) * (10 ^ Hardware_DP_Int)
                    Write_bits(31) = True
                    Child_Configure.txtCap4.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(4) & " capacity changed to " & Format((Write_Map(4, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(4) & " capacity changed to " & Format((Write_Map(4, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                ' The threshold is held as a fraction of the total capacity in 1024ths, and scaled
                ' by the display decimals.
                Case 35 'Enter Threshold Value
                    Child_Configure.txtThreshold.Text = z
                    ' Example: a threshold of 50 with Map(0, 21) = 2000 and one decimal place
                    ' gives 50 x 1024 / 2000 x 10 = 256. CDbl throws on non-numeric text where Val
                    ' would return 0, so such an entry ends in the error message after the box
                    ' text has already changed.
                    Write_Map(5, 7) = CDbl(z) * 1024 / Map(0, 21) * (10 ^ Hardware_DP_Int)
                    Write_bits(35) = True
                    ' The log reverses the formula using the same Map(0, 21): 256 x 2000 / 1024 /
                    ' 10 = 50.
                    Write_Monitor_Window("Threshold value changed to " & Format(((Write_Map(5, 7) * Map(0, 21)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_String))
                    Write_Log("Threshold value changed to " & Format(((Write_Map(5, 7) * Map(0, 21)) / 1024) / (10 ^ Hardware_DP_Int), Hardware_DP_String))
                    Child_Configure.txtThreshold.BackColor = Color.White
                ' The offset is stored unscaled. It raises flag 36 and is neither shown in the
                ' monitor window nor logged.
                Case 36 'Enter Capture Offset Value
                    Child_Configure.txtOffset.Text = z
                    Write_Map(4, 4) = Val(z)
                    Write_bits(36) = True
                    Child_Configure.txtOffset.BackColor = Color.White
                ' The capture position is stored unscaled and raises flag 40.
                Case 37 'Enter Capture Position Value
                    Child_Configure.txtCapturePosition.Text = z
                    Write_Map(3, 7) = Val(z)
                    Write_bits(40) = True
                    ' Any language other than "Espanol" gets the English message.
                    If Language = "English" Then
                        Write_Monitor_Window("Capture position value changed to " & z)
                        Write_Log("Capture position value changed to " & z)
                    ElseIf Language = "Espanol" Then
                        Write_Monitor_Window("Valor de posicion de captura cambiado a " & z)
                        Write_Log("Valor de posicion de captura cambiado a " & z)
                    Else
                        Write_Monitor_Window("Capture position value changed to " & z)
                        Write_Log("Capture position value changed to " & z)
                    End If
                    Child_Configure.txtCapturePosition.BackColor = Color.White
                Case 38 'Enter Capture Time Value
                    Child_Configure.txtCapturTime.Text = z
                    Write_Map(4, 7) = Val(z)
                    Write_bits(41) = True
                    If Language = "English" Then
                        Write_Monitor_Window("Capture time value changed to " & z)
                        Write_Log("Capture time value changed to " & z)
                    ElseIf Language = "Espanol" Then
                        Write_Monitor_Window("Tiempo de valor de captura cambiado a " & z)
                        Write_Log("Tiempo de valor de captura cambiado a " & z)
                    Else
                        Write_Monitor_Window("Capture time value changed to " & z)
                        Write_Log("Capture time value changed to " & z)
                    End If
                    Child_Configure.txtCapturTime.BackColor = Color.White
                ' The address must be 0 to 254. Val reads non-numeric text as 0, so such text is
                ' accepted as address 0.
                Case 39  ' Talsaro Address
                    Child_Configure.AddressOfSlimtxt.Text = z
                    If Val(Child_Configure.AddressOfSlimtxt.Text) >= 0 And Val(Child_Configure.AddressOfSlimtxt.Text) < 255 Then
                        ' With communication up, the new address is only queued in SlimAddressSend
                        ' and flagged for the hardware write. With a communication error, it is
                        ' written straight to the hardware INI file and to Slim_Address_ini
                        ' instead.
                        If Commerror = False Then
                            SlimAddressSend = Val(Child_Configure.AddressOfSlimtxt.Text)
                            Write_bits(26) = True
                        Else
                            Slim_Address = Val(Child_Configure.AddressOfSlimtxt.Text)
                            ' The INI file is Talsaro_Hardware.ini in Data_Dir, with section
                            ' "Hardware" and key "Address".
                            sIniFile = Data_Dir & "\Talsaro_Hardware.ini"
                            sSection = "Hardware"
                            sKeyName = "Address"
                            sValue = Slim_Address
                            WritePrivateProfileString(sSection, sKeyName, sValue, sIniFile)
                            Slim_Address_ini = Slim_Address
                        End If
                    Else
                        MsgBox("Invalid Address Entry")
                    End If
                    ' The box turns white even when the address was rejected, and the rejected
                    ' text stays in it.
                    Child_Configure.AddressOfSlimtxt.BackColor = Color.White
                ' Job ids 40-119 come in groups of five consecutive ids per row, for indexes 0-4.
                ' The index is (y - 40) mod 5. For example, 47 maps to low speed index 2. Indexes
                ' 5-9 of the same rows use ids 153-232 in the same order. Job fields only receive
                ' text, with no check or register write.
                Case 40 'Enter Jobsetups weight value for highspeed job
                    Child_Job.txte_hs_0.Text = z
                Case 41 'Enter Jobsetups weight value for highspeed job
                    Child_Job.txte_hs_1.Text = z
                Case 42 'Enter Jobsetups weight value for highspeed job
                    Child_Job.txte_hs_2.Text = z
                Case 43 'Enter Jobsetups weight value for highspeed job
                    Child_Job.txte_hs_3.Text = z
                Case 44 'Enter Jobsetups weight value for highspeed job
                    Child_Job.txte_hs_4.Text = z
                Case 45 'Enter Jobsetups weight value for low speed job
                    Child_Job.txte_ls_0.Text = z
                Case 46 'Enter Jobsetups weight value for low speed job
                    Child_Job.txte_ls_1.Text = z
                Case 47 'Enter Jobsetups weight value for low speed job
                    Child_Job.txte_ls_2.Text = z
                Case 48 'Enter Jobsetups weight value for low speed job
                    Child_Job.txte_ls_3.Text = z
                Case 49 'Enter Jobsetups weight value for low speed job
                    Child_Job.txte_ls_4.Text = z
                Case 50 'Enter Jobsetups weight value for high speed peak
                    Child_Job.txte_hper_0.Text = z
                Case 51 'Enter Jobsetups weight value for high speed peak
                    Child_Job.txte_hper_1.Text = z
                Case 52 'Enter Jobsetups weight value for high speed peak
                    Child_Job.txte_hper_2.Text = z
                Case 53 'Enter Jobsetups weight value for high speed peak
                    Child_Job.txte_hper_3.Text = z
                Case 54 'Enter Jobsetups weight value for high speed peak
                    Child_Job.txte_hper_4.Text = z
                Case 55 'Enter Jobsetups weight value for low speed peak
                    Child_Job.txte_lper_0.Text = z
                Case 56 'Enter Jobsetups weight value for low speed peak
                    Child_Job.txte_lper_1.Text = z
                Case 57 'Enter Jobsetups weight value for low speed peak
                    Child_Job.txte_lper_2.Text = z
                Case 58 'Enter Jobsetups weight value for low speed peak
                    Child_Job.txte_lper_3.Text = z
                Case 59 'Enter Jobsetups weight value for low speed peak
                    Child_Job.txte_lper_4.Text = z
                Case 60 'Enter Jobsetups weight value for reversing speed
                    Child_Job.txte_bench_0.Text = z
                Case 61 'Enter Jobsetups weight value for reversing speed
                    Child_Job.txte_bench_1.Text = z
                Case 62 'Enter Jobsetups weight value for reversing speed
                    Child_Job.txte_bench_2.Text = z
                Case 63 'Enter Jobsetups weight value for reversing speed
                    Child_Job.txte_bench_3.Text = z
                Case 64 'Enter Jobsetups weight value for reversing speed
                    Child_Job.txte_bench_4.Text = z
                Case 65 'Enter Jobsetups weight value for reversing speed peak
                    Child_Job.txte_rs_0.Text = z
                Case 66 'Enter Jobsetups weight value for reversing speed peak
                    Child_Job.txte_rs_1.Text = z
                Case 67 'Enter Jobsetups weight value for reversing speed peak
                    Child_Job.txte_rs_2.Text = z
                Case 68 'Enter Jobsetups weight value for reversing speed peak
                    Child_Job.txte_rs_3.Text = z
                Case 69 'Enter Jobsetups weight value for reversing speed peak
                    Child_Job.txte_rs_4.Text = z
                Case 70 'Enter Jobsetups setpoint value for zone 1 high speed
                    Child_Job.txte_z1_h_0.Text = z
                Case 71 'Enter Jobsetups setpoint value for zone 1 high speed
                    Child_Job.txte_z1_h_1.Text = z
                Case 72 'Enter Jobsetups setpoint value for zone 1 high speed
                    Child_Job.txte_z1_h_2.Text = z
                Case 73 'Enter Jobsetups setpoint value for zone 1 high speed
                    Child_Job.txte_z1_h_3.Text = z
                Case 74 'Enter Jobsetups setpoint value for zone 1 high speed
                    Child_Job.txte_z1_h_4.Text = z
                Case 75 'Enter Jobsetups setpoint value for zone 1 low speed
                    Child_Job.txte_z1_l_0.Text = z
                Case 76 'Enter Jobsetups setpoint value for zone 1 low speed
                    Child_Job.txte_z1_l_1.Text = z
                Case 77 'Enter Jobsetups setpoint value for zone 1 low speed
                    Child_Job.txte_z1_l_2.Text = z
                Case 78 'Enter Jobsetups setpoint value for zone 1 low speed
                    Child_Job.txte_z1_l_3.Text = z
                Case 79 'Enter Jobsetups setpoint value for zone 1 low speed
                    Child_Job.txte_z1_l_4.Text = z
                Case 80 'Enter Jobsetups setpoint value for zone 2 high speed
                    Child_Job.txte_z2_h_0.Text = z
                Case 81 'Enter Jobsetups setpoint value for zone 2 high speed
                    Child_Job.txte_z2_h_1.Text = z
                Case 82 'Enter Jobsetups setpoint value for zone 2 high speed
                    Child_Job.txte_z2_h_2.Text = z
                Case 83 'Enter Jobsetups setpoint value for zone 2 high speed
                    Child_Job.txte_z2_h_3.Text = z
                Case 84 'Enter Jobsetups setpoint value for zone 2 high speed
                    Child_Job.txte_z2_h_4.Text = z
                Case 85 'Enter Jobsetups setpoint value for zone 2 low speed
                    Child_Job.txte_z2_l_0.Text = z
                Case 86 'Enter Jobsetups setpoint value for zone 2 low speed
                    Child_Job.txte_z2_l_1.Text = z
                Case 87 'Enter Jobsetups setpoint value for zone 2 low speed
                    Child_Job.txte_z2_l_2.Text = z
                Case 88 'Enter Jobsetups setpoint value for zone 2 low speed
                    Child_Job.txte_z2_l_3.Text = z
                Case 89 'Enter Jobsetups setpoint value for zone 2 low speed
                    Child_Job.txte_z2_l_4.Text = z
                Case 90 'Enter Jobsetups setpoint value for zone 3 high speed
                    Child_Job.txte_z3_h_0.Text = z
                Case 91 'Enter Jobsetups setpoint value for zone 3 high speed
                    Child_Job.txte_z3_h_1.Text = z
                Case 92 'Enter Jobsetups setpoint value for zone 3 high speed
                    Child_Job.txte_z3_h_2.Text = z
                Case 93 'Enter Jobsetups setpoint value for zone 3 high speed
                    Child_Job.txte_z3_h_3.Text = z
                Case 94 'Enter Jobsetups setpoint value for zone 3 high speed
                    Child_Job.txte_z3_h_4.Text = z
                Case 95 'Enter Jobsetups setpoint value for zone 3 low speed
                    Child_Job.txte_z3_l_0.Text = z
                Case 96 'Enter Jobsetups setpoint value for zone 3 low speed
                    Child_Job.txte_z3_l_1.Text = z
                Case 97 'Enter Jobsetups setpoint value for zone 3 low speed
                    Child_Job.txte_z3_l_2.Text = z
                Case 98 'Enter Jobsetups setpoint value for zone 3 low speed
                    Child_Job.txte_z3_l_3.Text = z
                Case 99 'Enter Jobsetups setpoint value for zone 3 low speed
                    Child_Job.txte_z3_l_4.Text = z
                Case 100 'Enter Jobsetups setpoint value for zone 4 high speed
                    Child_Job.txte_z4_h_0.Text = z
                Case 101 'Enter Jobsetups setpoint value for zone 4 high speed
                    Child_Job.txte_z4_h_1.Text = z
                Case 102 'Enter Jobsetups setpoint value for zone 4 high speed
                    Child_Job.txte_z4_h_2.Text = z
                Case 103 'Enter Jobsetups setpoint value for zone 4 high speed
                    Child_Job.txte_z4_h_3.Text = z
                Case 104 'Enter Jobsetups setpoint value for zone 4 high speed
                    Child_Job.txte_z4_h_4.Text = z
                Case 105 'Enter Jobsetups setpoint value for zone 4 low speed
                    Child_Job.txte_z4_l_0.Text = z
                Case 106 'Enter Jobsetups setpoint value for zone 4 low speed
                    Child_Job.txte_z4_l_1.Text = z
                Case 107 'Enter Jobsetups setpoint value for zone 4 low speed
                    Child_Job.txte_z4_l_2.Text = z
                Case 108 'Enter Jobsetups setpoint value for zone 4 low speed
                    Child_Job.txte_z4_l_3.Text = z
                Case 109 'Enter Jobsetups setpoint value for zone 4 low speed
                    Child_Job.txte_z4_l_4.Text = z
                Case 110 'Enter Jobsetups setpoint value for zone 5 high speed
                    Child_Job.txte_z5_h_0.Text = z
                Case 111 'Enter Jobsetups setpoint value for zone 5 high speed
                    Child_Job.txte_z5_h_1.Text = z
                Case 112 'Enter Jobsetups setpoint value for zone 5 high speed
                    Child_Job.txte_z5_h_2.Text = z
                Case 113 'Enter Jobsetups setpoint value for zone 5 high speed
                    Child_Job.txte_z5_h_3.Text = z
                Case 114 'Enter Jobsetups setpoint value for zone 5 high speed
                    Child_Job.txte_z5_h_4.Text = z
                Case 115 'Enter Jobsetups setpoint value for zone 5 low speed
                    Child_Job.txte_z5_l_0.Text = z
                Case 116 'Enter Jobsetups setpoint value for zone 5 low speed
                    Child_Job.txte_z5_l_1.Text = z
                Case 117 'Enter Jobsetups setpoint value for zone 5 low speed
                    Child_Job.txte_z5_l_2.Text = z
                Case 118 'Enter Jobsetups setpoint value for zone 5 low speed
                    Child_Job.txte_z5_l_3.Text = z
                Case 119 'Enter Jobsetups setpoint value for zone 5 low speed
                    Child_Job.txte_z5_l_4.Text = z
                ' Ids 120-123 fill the four position setpoints.
                Case 120 'Enter Position 1 setpoint value
                    Child_Job.txte_pos1.Text = z
                Case 121 'Enter Position 2 setpoint value
                    Child_Job.txte_pos2.Text = z
                Case 122 'Enter Position 3 setpoint value
                    Child_Job.txte_pos3.Text = z
                Case 123 'Enter Position 4 setpoint value
                    Child_Job.txte_pos4.Text = z
                ' Id 124 fills txte_jobnumber. Id 233 fills a different box, txtJobNumber.
                Case 124 'Enter Job Number
                    Child_Job.txte_jobnumber.Text = z
                Case 125 'Enter total capacity for ts3
                    Child_Configure.txtCap5.Text = z
                    Write_Map(5, 21) = Val(z) * (10 ^ Hardware_DP_Int)
                    Write_Map(6, 21) = Math.Round((Val(z) * (10 ^ Hardware_DP_Int)) / 4)
                    Write_Map(7, 21) = Math.Round((Val(z) * (10 ^ Hardware_DP_Int)) / 4)
                    Write_Map(8, 21) = Math.Round((Val(z) * (10 ^ Hardware_DP_Int)) / 4)
                    Write_Map(9, 21) = Math.Round((Val(z) * (10 ^ Hardware_DP_Int)) / 4)
                    Write_bits(51) = True
                    Child_Configure.txtCap5.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(5) & " capacity changed to " & Format((Write_Map(5, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(5) & " capacity changed to " & Format((Write_Map(5, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Monitor_Window(Software_Corner_Name(6) & " capacity changed to " & Format((Write_Map(6, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(6) & " capacity changed to " & Format((Write_Map(6, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Monitor_Window(Software_Corner_Name(7) & " capacity changed to " & Format((Write_Map(7, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(7) & " capacity changed to " & Format((Write_Map(7, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Monitor_Window(Software_Corner_Name(8) & " capacity changed to " & Format((Write_Map(8, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(8) & " capacity changed to " & Format((Write_Map(8, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Monitor_Window(Software_Corner_Name(9) & " capacity changed to " & Format((Write_Map(9, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(9) & " capacity changed to " & Format((Write_Map(9, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                Case 126 'Enter Capacity of CH06
                    Child_Configure.txtCap6.Text = z
                    Write_Map(6, 21) = Val(z) * (10 ^ Hardware_DP_Int)
                    Write_bits(52) = True
                    Child_Configure.txtCap6.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(6) & " capacity changed to " & Format((Write_Map(6, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(6) & " capacity changed to " & Format((Write_Map(6, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                Case 127 'Enter Capacity of CH07
                    Child_Configure.txtCap7.Text = z
                    Write_Map(7, 21) = Val(z) * (10 ^ Hardware_DP_Int)
                    Write_bits(53) = True
                    Child_Configure.txtCap7.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(7) & " capacity changed to " & Format((Write_Map(7, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(7) & " capacity changed to " & Format((Write_Map(7, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                Case 128 'Enter Capacity of CH08
                    Child_Configure.txtCap8.Text = z
                    Write_Map(8, 21) = Val(z) * (10 ^ Hardware_DP_Int)
                    Write_bits(54) = True
                    Child_Configure.txtCap8.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(8) & " capacity changed to " & Format((Write_Map(8, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(8) & " capacity changed to " & Format((Write_Map(8, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                Case 129 'Enter Capacity of CH09
                    Child_Configure.txtCap9.Text = z
                    Write_Map(9, 21) = Val(z) * (10 ^ Hardware_DP_Int)
                    Write_bits(55) = True
                    Child_Configure.txtCap9.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(9) & " capacity changed to " & Format((Write_Map(9, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                    Write_Log(Software_Corner_Name(9) & " capacity changed to " & Format((Write_Map(9, 21) / (10 ^ Hardware_DP_Int)), Hardware_DP_String))
                ' Ids 130-133 repeat the load cell handling of ids 25-28 for channels 6-9. They
                ' use Map rows 6-9 and Software_Corner_Name entries 6-9.
                Case 130 'Enter LoadCell of CH6 Load Cell
                    Child_Configure.txtCH6Load_Cell.Text = z
                    If z = "0" Or z = Nothing Then
                        MessageBox.Show("Load Cell Value For " & Software_Corner_Name(6) & " Cannot Be Zero or Nothing", "Invalid Load Cell Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    Child_Configure.txtCH6Load_Cell.Font = New Font(Child_Configure.txtCH6Load_Cell.Font, FontStyle.Regular)
                    If Child_Configure.txtCH6tonnage.Text = "0" Then
                        Child_Configure.txtCH6tonnage.Text = "20"
                    End If
                    Dim g As Double
                    g = ((Val(Child_Configure.txtCH6Load_Cell.Text) * Val(Child_Configure.txtCH6Gain.Text)) / Val(Child_Configure.txtCH6tonnage.Text))
                    If g / Map(6, 21) < 0.2 Then
                        Child_Configure.NewGainCh6.Text = Math.Round(g, (Hardware_DP_Int + 1))
                    Else
                        Child_Configure.NewGainCh6.Text = Math.Round(g, Hardware_DP_Int)
                    End If
                    Child_Configure.NewGainCh6.BackColor = Color.Yellow
                Case 131 'Enter LoadCell of CH7 Load Cell
                    Child_Configure.txtCH7Load_Cell.Text = z
                    If z = "0" Or z = Nothing Then
                        MessageBox.Show("Load Cell Value For " & Software_Corner_Name(7) & " Cannot Be Zero or Nothing", "Invalid Load Cell Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    Child_Configure.txtCH7Load_Cell.Font = New Font(Child_Configure.txtCH7Load_Cell.Font, FontStyle.Regular)
                    If Child_Configure.txtCH7tonnage.Text = "0" Then
                        Child_Configure.txtCH7tonnage.Text = "20"
                    End If
                    Dim g As Double
                    g = ((Val(Child_Configure.txtCH7Load_Cell.Text) * Val(Child_Configure.txtCH7Gain.Text)) / Val(Child_Configure.txtCH7tonnage.Text))
                    If g / Map(7, 21) < 0.2 Then
                        Child_Configure.NewGainCh7.Text = Math.Round(g, (Hardware_DP_Int + 1))
                    Else
                        Child_Configure.NewGainCh7.Text = Math.Round(g, Hardware_DP_Int)
                    End If
                    Child_Configure.NewGainCh7.BackColor = Color.Yellow
                Case 132 'Enter LoadCell of CH8 Load Cell
                    Child_Configure.txtCH8Load_Cell.Text = z
                    If z = "0" Or z = Nothing Then
                        MessageBox.Show("Load Cell Value For " & Software_Corner_Name(8) & " Cannot Be Zero or Nothing", "Invalid Load Cell Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    Child_Configure.txtCH8Load_Cell.Font = New Font(Child_Configure.txtCH8Load_Cell.Font, FontStyle.Regular)
                    If Child_Configure.txtCH8tonnage.Text = "0" Then
                        Child_Configure.txtCH8tonnage.Text = "20"
                    End If
                    Dim g As Double
                    g = ((Val(Child_Configure.txtCH8Load_Cell.Text) * Val(Child_Configure.txtCH8Gain.Text)) / Val(Child_Configure.txtCH8tonnage.Text))
                    If g / Map(8, 21) < 0.2 Then
                        Child_Configure.NewGainCh8.Text = Math.Round(g, (Hardware_DP_Int + 1))
                    Else
                        Child_Configure.NewGainCh8.Text = Math.Round(g, Hardware_DP_Int)
                    End If
                    Child_Configure.NewGainCh8.BackColor = Color.Yellow
                Case 133 'Enter LoadCell of CH9 Load Cell
                    Child_Configure.txtCH9Load_Cell.Text = z
                    If z = "0" Or z = Nothing Then
                        MessageBox.Show("Load Cell Value For " & Software_Corner_Name(9) & " Cannot Be Zero or Nothing", "Invalid Load Cell Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    Child_Configure.txtCH9Load_Cell.Font = New Font(Child_Configure.txtCH9Load_Cell.Font, FontStyle.Regular)
                    If Child_Configure.txtCH9tonnage.Text = "0" Then
                        Child_Configure.txtCH9tonnage.Text = "20"
                    End If
                    Dim g As Double
                    g = ((Val(Child_Configure.txtCH9Load_Cell.Text) * Val(Child_Configure.txtCH9Gain.Text)) / Val(Child_Configure.txtCH9tonnage.Text))
                    If g / Map(9, 21) < 0.2 Then
                        Child_Configure.NewGainCh9.Text = Math.Round(g, (Hardware_DP_Int + 1))
                    Else
                        Child_Configure.NewGainCh9.Text = Math.Round(g, Hardware_DP_Int)
                    End If
                    Child_Configure.NewGainCh9.BackColor = Color.Yellow
                ' Ids 134-137 stage gains for channels 6-9 in the same way as ids 21-24, marking
                ' the box yellow with no register flag.
                Case 134 'Enter Gain of CH6
                    Child_Configure.NewGainCh6.Text = z
                    Child_Configure.NewGainCh6.BackColor = Color.Yellow
                Case 135 'Enter Gain of CH7
                    Child_Configure.NewGainCh7.Text = z
                    Child_Configure.NewGainCh7.BackColor = Color.Yellow
                Case 136 'Enter Gain of CH8
                    Child_Configure.NewGainCh8.Text = z
                    Child_Configure.NewGainCh8.BackColor = Color.Yellow
                Case 137 'Enter Gain of CH9
                    Child_Configure.NewGainCh9.Text = z
                    Child_Configure.NewGainCh9.BackColor = Color.Yellow
                ' Ids 138-152 are channel 5-9 setpoints in groups of five per speed: high, low,
                ' then reversing.
                Case 138 'Enter Setpoint value CH5 for High-Speed
                    Child_Setpoints.txtHS_CH5.Text = z
                Case 139 'Enter Setpoint value CH6 for High-Speed
                    Child_Setpoints.txtHS_CH6.Text = z
                Case 140 'Enter Setpoint value CH7 for High-Speed
                    Child_Setpoints.txtHS_CH7.Text = z
                Case 141 'Enter Setpoint value CH8 for High-Speed
                    Child_Setpoints.txtHS_CH8.Text = z
                Case 142 'Enter Setpoint value CH9 for High-Speed
                    Child_Setpoints.txtHS_CH9.Text = z
                Case 143 'Enter Setpoint value CH5 for LOW-Speed
                    Child_Setpoints.txtLS_CH5.Text = z
                Case 144 'Enter Setpoint value CH6 for LOW-Speed
                    Child_Setpoints.txtLS_CH6.Text = z
                Case 145 'Enter Setpoint value CH7 for LOW-Speed
                    Child_Setpoints.txtLS_CH7.Text = z
                Case 146 'Enter Setpoint value CH8 for LOW-Speed
                    Child_Setpoints.txtLS_CH8.Text = z
                Case 147 'Enter Setpoint value CH9 for LOW-Speed
                    Child_Setpoints.txtLS_CH9.Text = z
                Case 148 'Enter Setpoint value CH5 for Reversing-Speed
                    Child_Setpoints.txtRevS_CH5.Text = z
                Case 149 'Enter Setpoint value CH6 for Reversing-Speed
                    Child_Setpoints.txtRevS_CH6.Text = z
                Case 150 'Enter Setpoint value CH7 for Reversing-Speed
                    Child_Setpoints.txtRevS_CH7.Text = z
                Case 151 'Enter Setpoint value CH8 for Reversing-Speed
                    Child_Setpoints.txtRevS_CH8.Text = z
                Case 152 'Enter Setpoint value CH9 for Reversing-Speed
                    Child_Setpoints.txtRevS_CH9.Text = z
                ' Ids 153-232 are indexes 5-9 of the job rows set by ids 40-119. The index is 5 +
                ' (y - 153) mod 5.
                Case 153 'Enter Jobsetups weight value for highspeed job
                    Child_Job.txte_hs_5.Text = z
                Case 154 'Enter Jobsetups weight value for highspeed job
                    Child_Job.txte_hs_6.Text = z
                Case 155 'Enter Jobsetups weight value for highspeed job
                    Child_Job.txte_hs_7.Text = z
                Case 156 'Enter Jobsetups weight value for highspeed job
                    Child_Job.txte_hs_8.Text = z
                Case 157 'Enter Jobsetups weight value for highspeed job
                    Child_Job.txte_hs_9.Text = z
                Case 158 'Enter Jobsetups weight value for low speed job
                    Child_Job.txte_ls_5.Text = z
                Case 159 'Enter Jobsetups weight value for low speed job
                    Child_Job.txte_ls_6.Text = z
                Case 160 'Enter Jobsetups weight value for low speed job
                    Child_Job.txte_ls_7.Text = z
                Case 161 'Enter Jobsetups weight value for low speed job
                    Child_Job.txte_ls_8.Text = z
                Case 162 'Enter Jobsetups weight value for low speed job
                    Child_Job.txte_ls_9.Text = z
                Case 163 'Enter Jobsetups weight value for high speed peak
                    Child_Job.txte_hper_5.Text = z
                Case 164 'Enter Jobsetups weight value for high speed peak
                    Child_Job.txte_hper_6.Text = z
                Case 165 'Enter Jobsetups weight value for high speed peak
                    Child_Job.txte_hper_7.Text = z
                Case 166 'Enter Jobsetups weight value for high speed peak
                    Child_Job.txte_hper_8.Text = z
                Case 167 'Enter Jobsetups weight value for high speed peak
                    Child_Job.txte_hper_9.Text = z
                Case 168 'Enter Jobsetups weight value for low speed peak
                    Child_Job.txte_lper_5.Text = z
                Case 169 'Enter Jobsetups weight value for low speed peak
                    Child_Job.txte_lper_6.Text = z
                Case 170 'Enter Jobsetups weight value for low speed peak
                    Child_Job.txte_lper_7.Text = z
                Case 171 'Enter Jobsetups weight value for low speed peak
                    Child_Job.txte_lper_8.Text = z
                Case 172 'Enter Jobsetups weight value for low speed peak
                    Child_Job.txte_lper_9.Text = z
                Case 173 'Enter Jobsetups weight value for reversing speed
                    Child_Job.txte_bench_5.Text = z
                Case 174 'Enter Jobsetups weight value for reversing speed
                    Child_Job.txte_bench_6.Text = z
                Case 175 'Enter Jobsetups weight value for reversing speed
                    Child_Job.txte_bench_7.Text = z
                Case 176 'Enter Jobsetups weight value for reversing speed
                    Child_Job.txte_bench_8.Text = z
                Case 177 'Enter Jobsetups weight value for reversing speed
                    Child_Job.txte_bench_9.Text = z
                Case 178 'Enter Jobsetups weight value for reversing speed peak
                    Child_Job.txte_rs_5.Text = z
                Case 179 'Enter Jobsetups weight value for reversing speed peak
                    Child_Job.txte_rs_6.Text = z
                Case 180 'Enter Jobsetups weight value for reversing speed peak
                    Child_Job.txte_rs_7.Text = z
                Case 181 'Enter Jobsetups weight value for reversing speed peak
                    Child_Job.txte_rs_8.Text = z
                Case 182 'Enter Jobsetups weight value for reversing speed peak
                    Child_Job.txte_rs_9.Text = z
                Case 183 'Enter Jobsetups setpoint value for zone 1 high speed
                    Child_Job.txte_z1_h_5.Text = z
                Case 184 'Enter Jobsetups setpoint value for zone 1 high speed
                    Child_Job.txte_z1_h_6.Text = z
                Case 185 'Enter Jobsetups setpoint value for zone 1 high speed
                    Child_Job.txte_z1_h_7.Text = z
                Case 186 'Enter Jobsetups setpoint value for zone 1 high speed
                    Child_Job.txte_z1_h_8.Text = z
                Case 187 'Enter Jobsetups setpoint value for zone 1 high speed
                    Child_Job.txte_z1_h_9.Text = z
                Case 188 'Enter Jobsetups setpoint value for zone 1 low speed
                    Child_Job.txte_z1_l_5.Text = z
                Case 189 'Enter Jobsetups setpoint value for zone 1 low speed
                    Child_Job.txte_z1_l_6.Text = z
                Case 190 'Enter Jobsetups setpoint value for zone 1 low speed
                    Child_Job.txte_z1_l_7.Text = z
                Case 191 'Enter Jobsetups setpoint value for zone 1 low speed
                    Child_Job.txte_z1_l_8.Text = z
                Case 192 'Enter Jobsetups setpoint value for zone 1 low speed
                    Child_Job.txte_z1_l_9.Text = z
                Case 193 'Enter Jobsetups setpoint value for zone 2 high speed
                    Child_Job.txte_z2_h_5.Text = z
                Case 194 'Enter Jobsetups setpoint value for zone 2 high speed
                    Child_Job.txte_z2_h_6.Text = z
                Case 195 'Enter Jobsetups setpoint value for zone 2 high speed
                    Child_Job.txte_z2_h_7.Text = z
                Case 196 'Enter Jobsetups setpoint value for zone 2 high speed
                    Child_Job.txte_z2_h_8.Text = z
                Case 197 'Enter Jobsetups setpoint value for zone 2 high speed
                    Child_Job.txte_z2_h_9.Text = z
                Case 198 'Enter Jobsetups setpoint value for zone 2 low speed
                    Child_Job.txte_z2_l_5.Text = z
                Case 199 'Enter Jobsetups setpoint value for zone 2 low speed
                    Child_Job.txte_z2_l_6.Text = z
                Case 200 'Enter Jobsetups setpoint value for zone 2 low speed
                    Child_Job.txte_z2_l_7.Text = z
                Case 201 'Enter Jobsetups setpoint value for zone 2 low speed
                    Child_Job.txte_z2_l_8.Text = z
                Case 202 'Enter Jobsetups setpoint value for zone 2 low speed
                    Child_Job.txte_z2_l_9.Text = z
                Case 203 'Enter Jobsetups setpoint value for zone 3 high speed
                    Child_Job.txte_z3_h_5.Text = z
                Case 204 'Enter Jobsetups setpoint value for zone 3 high speed
                    Child_Job.txte_z3_h_6.Text = z
                Case 205 'Enter Jobsetups setpoint value for zone 3 high speed
                    Child_Job.txte_z3_h_7.Text = z
                Case 206 'Enter Jobsetups setpoint value for zone 3 high speed
                    Child_Job.txte_z3_h_8.Text = z
                Case 207 'Enter Jobsetups setpoint value for zone 3 high speed
                    Child_Job.txte_z3_h_9.Text = z
                Case 208 'Enter Jobsetups setpoint value for zone 3 low speed
                    Child_Job.txte_z3_l_5.Text = z
                Case 209 'Enter Jobsetups setpoint value for zone 3 low speed
                    Child_Job.txte_z3_l_6.Text = z
                Case 210 'Enter Jobsetups setpoint value for zone 3 low speed
                    Child_Job.txte_z3_l_7.Text = z
                Case 211 'Enter Jobsetups setpoint value for zone 3 low speed
                    Child_Job.txte_z3_l_8.Text = z
                Case 212 'Enter Jobsetups setpoint value for zone 3 low speed
                    Child_Job.txte_z3_l_9.Text = z
                Case 213 'Enter Jobsetups setpoint value for zone 4 high speed
                    Child_Job.txte_z4_h_5.Text = z
                Case 214 'Enter Jobsetups setpoint value for zone 4 high speed
                    Child_Job.txte_z4_h_6.Text = z
                Case 215 'Enter Jobsetups setpoint value for zone 4 high speed
                    Child_Job.txte_z4_h_7.Text = z
                Case 216 'Enter Jobsetups setpoint value for zone 4 high speed
                    Child_Job.txte_z4_h_8.Text = z
                Case 217 'Enter Jobsetups setpoint value for zone 4 high speed
                    Child_Job.txte_z4_h_9.Text = z
                Case 218 'Enter Jobsetups setpoint value for zone 4 low speed
                    Child_Job.txte_z4_l_5.Text = z
                Case 219 'Enter Jobsetups setpoint value for zone 4 low speed
                    Child_Job.txte_z4_l_6.Text = z
                Case 220 'Enter Jobsetups setpoint value for zone 4 low speed
                    Child_Job.txte_z4_l_7.Text = z
                Case 221 'Enter Jobsetups setpoint value for zone 4 low speed
                    Child_Job.txte_z4_l_8.Text = z
                Case 222 'Enter Jobsetups setpoint value for zone 4 low speed
                    Child_Job.txte_z4_l_9.Text = z
                Case 223 'Enter Jobsetups setpoint value for zone 5 high speed
                    Child_Job.txte_z5_h_5.Text = z
                Case 224 'Enter Jobsetups setpoint value for zone 5 high speed
                    Child_Job.txte_z5_h_6.Text = z
                Case 225 'Enter Jobsetups setpoint value for zone 5 high speed
                    Child_Job.txte_z5_h_7.Text = z
                Case 226 'Enter Jobsetups setpoint value for zone 5 high speed
                    Child_Job.txte_z5_h_8.Text = z
                Case 227 'Enter Jobsetups setpoint value for zone 5 high speed
                    Child_Job.txte_z5_h_9.Text = z
                Case 228 'Enter Jobsetups setpoint value for zone 5 low speed
                    Child_Job.txte_z5_l_5.Text = z
                Case 229 'Enter Jobsetups setpoint value for zone 5 low speed
                    Child_Job.txte_z5_l_6.Text = z
                Case 230 'Enter Jobsetups setpoint value for zone 5 low speed
                    Child_Job.txte_z5_l_7.Text = z
                Case 231 'Enter Jobsetups setpoint value for zone 5 low speed
                    Child_Job.txte_z5_l_8.Text = z
                Case 232 'Enter Jobsetups setpoint value for zone 5 low speed
                    Child_Job.txte_z5_l_9.Text = z
                Case 233 'Enter Job Number
                    Child_Job.txtJobNumber.Text = z
                ' STI is staged like a gain, marked yellow with no register flag.
                Case 234 'Enter STI
                    Child_Configure.STItxt.Text = z
                    Child_Configure.STItxt.BackColor = Color.Yellow
                ' The network fields for ids 235-241 (except 239) take the text as typed, with no
                ' format check and no write flag.
                Case 235 'Enter Remote IP Address
                    Child_Configure.txtRemoteIPAddr.Text = z
                Case 236 'Enter Remote TCP port
                    Child_Configure.txtTCPport.Text = z
                Case 237 'Enter Remote Subnet Mask
                    Child_Configure.txtRemoteSubnet.Text = z
                Case 238 'Enter Remote PLC IP Address
                    Child_Configure.txtPLCIPAddr.Text = z
                ' Entering 0 minutes turns the logout timer off. Any other value restarts it with
                ' the new period. Both paths persist the setting through WriteSoftwareINI.
                Case 239 'Enter Logout_Minutes
                    Child_Configure.txtLogoutMinutes.Text = z
                    ' Val returns 0 for empty or non-numeric text, so such an entry also disables
                    ' the timer.
                    If Val(z) = 0 Then
                        Me.tmrLogout.Enabled = False
                        Write_Monitor_Window("Logout timer disabled")
                        Write_Log("Logout timer disabled")
                    Else
                        ' The interval is set before the timer is enabled. If setting the interval
                        ' throws, the timer keeps its previous state and interval, and the INI
                        ' write below is skipped.
                        ' The interval is in milliseconds: 15 minutes gives 900000. Fractions
                        ' work, so 0.5 gives 30000. A negative entry, or one above 35791 minutes
                        ' (beyond Int32 milliseconds), makes this assignment throw.
                        Me.tmrLogout.Interval = 60000 * Val(z)
                        Me.tmrLogout.Enabled = True
                        Write_Monitor_Window("Logout timer changed to " & z & " minutes")
                        Write_Log("Logout timer changed to " & z & " minutes")
                    End If
                    ' This runs on both branches, after the box and the timer have been updated.
                    Child_Configure.WriteSoftwareINI()
                    Child_Configure.txtLogoutMinutes.BackColor = Color.White
                Case 240 'Enter Remote TCP port
                    Child_Configure.txtPNTCPport.Text = z
                Case 241 'Enter Gateway IP Address
                    Child_Configure.txtGatewayAddr.Text = z
                ' The turns ratio is sent as a fixed-point word. The whole part goes in the upper
                ' bits and the hundredths in the low byte.
                Case 242 'Enter Turns_Ratio
                    ' Val gives 0 for empty or non-numeric text, so this one test rejects zero,
                    ' empty and non-numeric entries. Negative values are not rejected here.
                    If Val(z) = 0 Or z = Nothing Then
                        MessageBox.Show("Turns Ratio Cannot Be Zero or Nothing", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    ' The upper limit is checked before rounding to two decimals.
                    If Val(z) >= 1000 Then
                        MessageBox.Show("Turns Ratio Must Be Less Than 1000.00", "Invalid Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    ' The box is rounded to two decimals and then read back, so the register
                    ' encodes exactly what the box shows.
                    Child_Configure.txtTurnsRatio.Text = Math.Round(Val(z), 2)
                    Dim tr As Double
                    Dim dp As Integer = 0
                    Dim wholetr As Double = 0
                    Dim dectr As Double = 0
                    Dim decpart As Integer = 0
                    tr = Val(Child_Configure.txtTurnsRatio.Text)
                    ' Fix truncates toward zero, so the whole part of 12.34 is 12 and the
                    ' remainder is about 0.34.
                    wholetr = Fix(tr)
                    dp = Int(wholetr)
                    dectr = tr - wholetr
                    ' Assigning the Double to an Integer rounds it. This absorbs floating error
                    ' such as 0.34 x 100 = 34.00000000000001, which becomes 34.
                    decpart = Math.Round(dectr, 2) * 100
                    ' Example: 12.34 encodes as (12 << 8) + 34 = 3072 + 34 = 3106.
                    Write_Map(4, 6) = (dp << 8) + decpart
                    Write_bits(81) = True
                    Child_Configure.txtTurnsRatio.BackColor = Color.White
                ' Unknown ids change nothing.
                Case Else
                    Exit Sub
            End Select

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub


End Class
