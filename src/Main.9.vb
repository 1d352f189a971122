Imports System.Threading
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices.Marshal
Imports System.Security.Cryptography
Imports System.Data.SqlClient




Partial Public Class Main
    Inherits System.Windows.Forms.Form

   
    ''' <summary>
    ''' Routes one keypad entry into the matching field. y is the code of the field being edited and
    ''' z is the text typed. Codes 6-20 and 138-152 fill setpoint boxes, and 40-124 and 153-233 fill
    ''' job boxes. Codes 21-28 and 130-137 handle gain calibration, 30-34 and 125-129 capacities,
    ''' and 35-39 hardware settings. Codes 234-276 handle network and software settings. Code 29 and
    ''' codes with no Case do nothing.
    ''' </summary>
    Public Sub Keypad_Update(y As Integer, z As String)
        ' Any exception inside a case ends that case at the failing statement and jumps to the
        ' single Catch. Steps already done stay done, and later steps never run. In the capacity
        ' and threshold cases the value is converted before Write_Map is touched, so a conversion
        ' that throws leaves the map entry unwritten and the Write_bits flag unraised.
        Try
            ' VB does not fall through from one Case to the next. Once a case finishes, control
            ' goes to End Select and then out of the method, so the Exit Sub in cases 21-24 has
            ' the same result as reaching End Select.
            Select Case y
                ' Codes 6-10 fill the HS boxes of channels 0-4 in order, so the channel is y - 6.
                ' Code 8, for example, fills txtHS_CH2.
                Case 6

                    ' Setpoint codes only put the text in the box. Nothing is validated, queued or
                    ' logged here.
                    Child_Setpoints.txtHS_CH0.Text = z

                Case 7
                    Child_Setpoints.txtHS_CH1.Text = z
                Case 8
                    Child_Setpoints.txtHS_CH2.Text = z
                Case 9
                    Child_Setpoints.txtHS_CH3.Text = z
                Case 10
                    Child_Setpoints.txtHS_CH4.Text = z
                ' The LS boxes follow the same pattern, with channel y - 11. Code 14 fills
                ' txtLS_CH3.
                Case 11
                    Child_Setpoints.txtLS_CH0.Text = z
                Case 12
                    Child_Setpoints.txtLS_CH1.Text = z
                Case 13
                    Child_Setpoints.txtLS_CH2.Text = z
                Case 14
                    Child_Setpoints.txtLS_CH3.Text = z
                Case 15
                    Child_Setpoints.txtLS_CH4.Text = z
                ' The RevS boxes follow the same pattern, with channel y - 16. Code 20 fills
                ' txtRevS_CH4.
                Case 16
                    Child_Setpoints.txtRevS_CH0.Text = z
                Case 17
                    Child_Setpoints.txtRevS_CH1.Text = z
                Case 18
                    Child_Setpoints.txtRevS_CH2.Text = z
                Case 19
                    Child_Setpoints.txtRevS_CH3.Text = z
                Case 20
                    Child_Setpoints.txtRevS_CH4.Text = z
                Case 21
                    ' Codes 21-24 take a gain typed directly for channels 1-4, with no PPT check.
                    ' Yellow marks values this routine shows but does not queue with Write_bits.
                    ' Entries it does queue are set back to white.
                    Child_Configure.NewGainCh1.Text = z
                    Child_Configure.NewGainCh1.BackColor = Color.Yellow
                    Exit Sub
                Case 22
                    Child_Configure.NewGainCh2.Text = z
                    Child_Configure.NewGainCh2.BackColor = Color.Yellow
                    Exit Sub
                Case 23
                    Child_Configure.NewGainCh3.Text = z
                    Child_Configure.NewGainCh3.BackColor = Color.Yellow
                    Exit Sub
                Case 24
                    Child_Configure.NewGainCh4.Text = z
                    Child_Configure.NewGainCh4.BackColor = Color.Yellow
                    Exit Sub
                ' Codes 25-28 compute a new gain for corners 1-4 from a load-cell entry. The
                ' corner index is y - 24 throughout the case: in the map arrays, in
                ' Software_Corner_Name and in the NewGainCh box.
                Case 25
                    Child_Configure.txtLRLoad_Cell.Text = z
                    ' The typed text stays in the load-cell box even when rejected. Any entry that
                    ' reads as zero, such as "0", "00", "0.0" or an empty entry, is refused here.
                    If Val(z) = 0 Or z = Nothing Then
                        ' Or evaluates both sides. Val of an empty string is 0, so an empty entry
                        ' already fails the first test.
                        MessageBox.Show("Load Cell Value For " &
                                        Software_Corner_Name(1) &
                                        " Cannot Be Zero or Nothing", "Invalid Load Cell Entry",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub

                    End If

                    ' The font style returns to Regular only after the entry passes the zero
                    ' check.
                    Child_Configure.txtLRLoad_Cell.Font = New Font(Child_Configure.txtLRLoad_Cell.Font, FontStyle.Regular)

                    ' A tonnage that reads as zero, empty text included, is replaced. The default
                    ' of 20 keeps the standard formula from dividing by zero. It is applied even
                    ' when the non-standard branch runs, and that branch never reads the tonnage box.
                    If Val(Child_Configure.txtLRtonnage.Text) = 0 Then
                        Child_Configure.txtLRtonnage.Text = "20"
                    End If

                    ' bStandardCal picks the gain formula. Both branches leave the new gain in
                    ' NewGainCh1.
                    If bStandardCal = True Then
                        Dim dGainVal As Double
                        ' Standard calibration scales the current gain by the load-cell entry over
                        ' the applied tonnage. Example: load cell 100, gain 2.5 and tonnage 20
                        ' give 100 * 2.5 / 20 = 12.5. Val reads only the leading number of each
                        ' box and gives 0 for text it cannot parse.
                        dGainVal = (Val(Child_Configure.txtLRLoad_Cell.Text) * Val(Child_Configure.txtLRGain.Text)) / Val(Child_Configure.txtLRtonnage.Text)

                        ' Gains that are small relative to the channel capacity get one extra
                        ' decimal place. Example with Hardware_DP_Int = 1 and map_Capacity(1) =
                        ' 100: 12.5 / 100 = 0.125 is below 0.2, so it is rounded to 2 places. A
                        ' gain of 30 (ratio 0.3) is rounded to 1 place.
                        If (dGainVal / map_Capacity(1)) < 0.2 Then
                            ' The rounded Double is turned into text by implicit conversion, so it
                            ' uses the current culture's decimal separator.
                            Child_Configure.NewGainCh1.Text = Math.Round(dGainVal, Hardware_DP_Int + 1)
                        Else
                            ' This branch also runs when map_Capacity(1) is 0. Double division by
                            ' zero gives infinity, or NaN for a zero gain, and neither compares
                            ' below 0.2. Math.Round rounds halves to even, so 12.25 rounded to one
                            ' place gives 12.2. With Hardware_DP_Int = 1, a gain of 30.46 becomes
                            ' 30.5.
                            Child_Configure.NewGainCh1.Text = Math.Round(dGainVal, Hardware_DP_Int)


                        End If

                    Else
                        ' The dCh1 names are reused unchanged by cases 26-28 and 130-133, where
                        ' they hold that case's own channel values.
                        Dim dGainVal, dCh1MaxTons, dCh1MaxLoad, dCh1MinPPT, dCh1MaxPPT As Double
                        ' Non-standard calibration does not use the current gain and tonnage
                        ' boxes. It derives the gain from the channel's stored peak tons, capacity
                        ' and cal number. Every load-cell case repeats this block with the same
                        ' constants, so change them together.
                        dCh1MaxTons = (CDbl(map_PeakTons(1) * map_Capacity(1) * map_CalNum(1)) / 102396.875)
                        ' 1.25 / 1024.0 * 2.5 amounts to multiplying by 0.0030517578125. For
                        ' example, dCh1MaxTons = 2048 gives dCh1MaxLoad = 6.25.
                        dCh1MaxLoad = dCh1MaxTons * 1.25 / 1024.0 * 2.5
                        ' The gain is inversely proportional to the load-cell entry, so doubling
                        ' the entry halves the gain. The zero check above keeps any entry that
                        ' reads as zero from reaching this division.
                        dGainVal = dCh1MaxLoad / 10.0 * 32767.0 / Val(Child_Configure.txtLRLoad_Cell.Text)
                        ' The gain is shown with one decimal place. The PPT check below reads that
                        ' rounded text back, so it judges the value as displayed, not the
                        ' unrounded dGainVal.
                        Child_Configure.NewGainCh1.Text = Format(dGainVal, "0.0")
                        ' Continuing the example, dCh1MaxLoad = 6.25 and a load-cell entry of 100
                        ' give 6.25 / 10 * 32767 / 100 = 204.79375. Format shows this as 204.8.
                        Dim dCh1PPT As Double
                        ' PPT = capacity * 1.5 * gain * 10 / 32767. Example: capacity 100 and gain
                        ' 200.0 give 150 * 2000 / 32767 = 9.16. That is inside the band of 3.75 to
                        ' 9.375, so no message appears. Cases 134-137 use the same formula and
                        ' limits.
                        dCh1PPT = ((map_Capacity(1) * 1.5) * (Val(Child_Configure.NewGainCh1.Text) * 10.0)) / 32767.0
                        ' These two values only feed the message text and are rounded to whole
                        ' numbers there. The test itself compares against the fixed limits 9.375
                        ' and 3.75.
                        dCh1MinPPT = CDbl(307190.625 / ((map_Capacity(1) * 1.5) * 10.0))
                        ' 307190.625 is 9.375 * 32767, and 122876.25 is 3.75 * 32767. So
                        ' dCh1MinPPT is the gain at which the PPT reaches the upper limit, and
                        ' dCh1MaxPPT is the gain at the lower limit. With capacity 100 they are
                        ' 204.79 and 81.92, and the message shows them as 205 and 82.
                        dCh1MaxPPT = CDbl(122876.25 / ((map_Capacity(1) * 1.5) * 10.0))

                        ' The message is advice only. The calculated gain stays in the box either
                        ' way and is still marked yellow below.
                        If dCh1PPT > 9.375 Then
                            ' Continuing the example with capacity 100, the displayed 204.8 reads
                            ' back as a PPT of 1500 * 204.8 / 32767 = 9.3753, just over 9.375, so
                            ' this message appears. The unrounded 204.79375 would give exactly
                            ' 9.375 and no message.
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a higher Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ElseIf dCh1PPT < 3.75 Then
                            ' A PPT exactly at 3.75 or 9.375 matches neither test and shows
                            ' nothing. To reach this branch with capacity 100, the gain must be
                            ' below 81.92. A gain of 81.9, for example, gives 122850 / 32767 =
                            ' 3.749.
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a lower Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    ' Reached only after a valid load-cell entry. The early exit above leaves the
                    ' gain box and its colour as they were.
                    Child_Configure.NewGainCh1.BackColor = Color.Yellow
                Case 26
                    ' Same sequence as case 25 for corner 2, using the RR boxes, map_*(2) and
                    ' NewGainCh2.
                    Child_Configure.txtRRLoad_Cell.Text = z
                    If Val(z) = 0 Or z = Nothing Then
                        MessageBox.Show("Load Cell Value For " &
                                        Software_Corner_Name(2) &
                                        " Cannot Be Zero or Nothing", "Invalid Load Cell Entry",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub

                    End If

                    Child_Configure.txtRRLoad_Cell.Font = New Font(Child_Configure.txtRRLoad_Cell.Font, FontStyle.Regular)

                    If Val(Child_Configure.txtRRtonnage.Text) = 0 Then
                        Child_Configure.txtRRtonnage.Text = "20"
                    End If

                    If bStandardCal = True Then

                        Dim dGainVal As Double
                        ' Worked figures for this corner: load cell 80, txtRRGain 3 and the
                        ' default tonnage 20 give 80 * 3 / 20 = 12.
                        dGainVal = (Val(Child_Configure.txtRRLoad_Cell.Text) * Val(Child_Configure.txtRRGain.Text)) / Val(Child_Configure.txtRRtonnage.Text)

                        If (dGainVal / map_Capacity(2)) < 0.2 Then
                            Child_Configure.NewGainCh2.Text = Math.Round(dGainVal, Hardware_DP_Int + 1)
                        Else
                            Child_Configure.NewGainCh2.Text = Math.Round(dGainVal, Hardware_DP_Int)


                        End If
                    Else
                        Dim dGainVal, dCh1MaxTons, dCh1MaxLoad, dCh1MinPPT, dCh1MaxPPT As Double
                        dCh1MaxTons = (CDbl(map_PeakTons(2) * map_Capacity(2) * map_CalNum(2)) / 102396.875)
                        dCh1MaxLoad = dCh1MaxTons * 1.25 / 1024.0 * 2.5
                        dGainVal = dCh1MaxLoad / 10.0 * 32767.0 / Val(Child_Configure.txtRRLoad_Cell.Text)
                        Child_Configure.NewGainCh2.Text = Format(dGainVal, "0.0")
                        Dim dCh1PPT As Double
                        dCh1PPT = ((map_Capacity(2) * 1.5) * (Val(Child_Configure.NewGainCh2.Text) * 10.0)) / 32767.0
                        dCh1MinPPT = CDbl(307190.625 / ((map_Capacity(2) * 1.5) * 10.0))
                        dCh1MaxPPT = CDbl(122876.25 / ((map_Capacity(2) * 1.5) * 10.0))

                        If dCh1PPT > 9.375 Then
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a higher Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ElseIf dCh1PPT < 3.75 Then
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a lower Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Child_Configure.NewGainCh2.BackColor = Color.Yellow

                ' Same sequence as case 25 for corner 3, using the LF boxes, map_*(3) and
                ' NewGainCh3.
                Case 27
                    Child_Configure.txtLFLoad_Cell.Text = z
                    If Val(z) = 0 Or z = Nothing Then
                        MessageBox.Show("Load Cell Value For " &
                                        Software_Corner_Name(3) &
                                        " Cannot Be Zero or Nothing", "Invalid Load Cell Entry",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub

                    End If

                    Child_Configure.txtLFLoad_Cell.Font = New Font(Child_Configure.txtLFLoad_Cell.Font, FontStyle.Regular)

                    If Val(Child_Configure.txtLFtonnage.Text) = 0 Then
                        Child_Configure.txtLFtonnage.Text = "20"
                    End If

                    If bStandardCal = True Then

                        Dim dGainVal As Double
                        dGainVal = (Val(Child_Configure.txtLFLoad_Cell.Text) * Val(Child_Configure.txtLFGain.Text)) / Val(Child_Configure.txtLFtonnage.Text)

                        If (dGainVal / map_Capacity(3)) < 0.2 Then
                            Child_Configure.NewGainCh3.Text = Math.Round(dGainVal, Hardware_DP_Int + 1)
                        Else
                            Child_Configure.NewGainCh3.Text = Math.Round(dGainVal, Hardware_DP_Int)

                        End If
                    Else
                        Dim dGainVal, dCh1MaxTons, dCh1MaxLoad, dCh1MinPPT, dCh1MaxPPT As Double
                        ' This line lacks the outer parentheses used in cases 25 and 26, but
                        ' CDbl(...) / 102396.875 is evaluated the same way, so the result is
                        ' identical.
                        dCh1MaxTons = CDbl(map_PeakTons(3) * map_Capacity(3) * map_CalNum(3)) / 102396.875
                        dCh1MaxLoad = dCh1MaxTons * 1.25 / 1024.0 * 2.5
                        dGainVal = dCh1MaxLoad / 10.0 * 32767.0 / Val(Child_Configure.txtLFLoad_Cell.Text)
                        Child_Configure.NewGainCh3.Text = Format(dGainVal, "0.0")
                        Dim dCh1PPT As Double
                        dCh1PPT = ((map_Capacity(3) * 1.5) * (Val(Child_Configure.NewGainCh3.Text) * 10.0)) / 32767.0
                        dCh1MinPPT = CDbl(307190.625 / ((map_Capacity(3) * 1.5) * 10.0))
                        dCh1MaxPPT = CDbl(122876.25 / ((map_Capacity(3) * 1.5) * 10.0))

                        If dCh1PPT > 9.375 Then
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a higher Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ElseIf dCh1PPT < 3.75 Then
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a lower Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Child_Configure.NewGainCh3.BackColor = Color.Yellow

                ' Same sequence as case 25 for corner 4, using the RF boxes, map_*(4) and
                ' NewGainCh4.
                Case 28

                    Child_Configure.txtRFLoad_Cell.Text = z
                    If Val(z) = 0 Or z = Nothing Then
                        MessageBox.Show("Load Cell Value For " &
                                        Software_Corner_Name(4) &
                                        " Cannot Be Zero or Nothing", "Invalid Load Cell Entry",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub

                    End If

                    Child_Configure.txtRFLoad_Cell.Font = New Font(Child_Configure.txtRFLoad_Cell.Font, FontStyle.Regular)

                    If Val(Child_Configure.txtRFtonnage.Text) = 0 Then
                        Child_Configure.txtRFtonnage.Text = "20"
                    End If

                    If bStandardCal = True Then

                        Dim dGainVal As Double
                        dGainVal = (Val(Child_Configure.txtRFLoad_Cell.Text) * Val(Child_Configure.txtRFGain.Text)) / Val(Child_Configure.txtRFtonnage.Text)

                        If (dGainVal / map_Capacity(4)) < 0.2 Then
                            Child_Configure.NewGainCh4.Text = Math.Round(dGainVal, Hardware_DP_Int + 1)
                        Else
                            Child_Configure.NewGainCh4.Text = Math.Round(dGainVal, Hardware_DP_Int)

                        End If
                    Else
                        Dim dGainVal, dCh1MaxTons, dCh1MaxLoad, dCh1MinPPT, dCh1MaxPPT As Double
                        ' As in case 27, the missing outer parentheses do not change the order of
                        ' evaluation.
                        dCh1MaxTons = CDbl(map_PeakTons(4) * map_Capacity(4) * map_CalNum(4)) / 102396.875
                        dCh1MaxLoad = dCh1MaxTons * 1.25 / 1024.0 * 2.5
                        dGainVal = dCh1MaxLoad / 10.0 * 32767.0 / Val(Child_Configure.txtRFLoad_Cell.Text)
                        Child_Configure.NewGainCh4.Text = Format(dGainVal, "0.0")
                        Dim dCh1PPT As Double
                        dCh1PPT = ((map_Capacity(4) * 1.5) * (Val(Child_Configure.NewGainCh4.Text) * 10.0)) / 32767.0
                        dCh1MinPPT = CDbl(307190.625 / ((map_Capacity(4) * 1.5) * 10.0))
                        dCh1MaxPPT = CDbl(122876.25 / ((map_Capacity(4) * 1.5) * 10.0))

                        If dCh1PPT > 9.375 Then
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a higher Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ElseIf dCh1PPT < 3.75 Then
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a lower Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Child_Configure.NewGainCh4.BackColor = Color.Yellow

                ' Code 29 is listed with an empty body. It reaches End Select with no change and
                ' no message, exactly like an unlisted code.
                Case 29

                Case 30
                    ' The box is filled first. When a conversion below throws, the box keeps the
                    ' typed text and its colour, and nothing is written to Write_Map.
                    Child_Configure.txtCap0.Text = z
                    ' Index 0 holds the total for corner 0. Indexes 1-4 each get an equal share of
                    ' that total.
                    Dim dCap(5) As Integer
                    ' The total is shared among at most 4 channels, or fewer when map_MaxChan is
                    ' smaller.
                    Dim iNumber As Integer = 4
                    ' Example: map_MaxChan = 3 splits the total three ways. An entry of 300 with
                    ' Hardware_DP_Int = 0 gives 100 per slot, and all four share slots still
                    ' receive that 100.
                    If map_MaxChan < 4 Then
                        iNumber = map_MaxChan
                    End If
                    ' A map_MaxChan of 0 would make the divisor 0. Forcing it to 1 gives each
                    ' channel the full total and keeps the Integer conversion from overflowing.
                    If iNumber = 0 Then
                        iNumber = 1
                    End If

                    ' Capacities are stored as integers with Hardware_DP_Int implied decimals.
                    ' Example: entry 400 with Hardware_DP_Int = 1 and 4 channels gives dCap(0) =
                    ' 4000 and 1000 for each of dCap(1)-dCap(4). With map_MaxChan = 2, each share
                    ' is 2000. A value beyond the Integer range throws and is reported by the
                    ' Catch.
                    dCap(0) = Val(z) * 10 ^ Hardware_DP_Int
                    ' Math.Round with no digits rounds halves to even. With Hardware_DP_Int = 0
                    ' and 4 channels, an entry of 402 gives 100.5 and stores 100, while 406 gives
                    ' 101.5 and stores 102. The stored shares therefore need not add up to
                    ' dCap(0).
                    dCap(1) = Math.Round((Val(z) * 10 ^ Hardware_DP_Int) / iNumber)
                    dCap(2) = Math.Round((Val(z) * 10 ^ Hardware_DP_Int) / iNumber)
                    dCap(3) = Math.Round((Val(z) * 10 ^ Hardware_DP_Int) / iNumber)
                    ' Val stops at the first character it cannot read and always uses a period as
                    ' the decimal point. So "1,000" is read as 1 and "12.5kN" as 12.5, and the
                    ' total and shares are computed from those numbers.
                    dCap(4) = Math.Round((Val(z) * 10 ^ Hardware_DP_Int) / iNumber)

                    ' bRev2 selects the map layout: column 21 rows 0-4, or column 3 rows 3-7. All
                    ' five slots are written whatever map_MaxChan is.
                    If bRev2 Then
                        Write_Map(0, 21) = dCap(0)
                        Write_Map(1, 21) = dCap(1)
                        Write_Map(2, 21) = dCap(2)
                        Write_Map(3, 21) = dCap(3)
                        Write_Map(4, 21) = dCap(4)
                    Else
                        Write_Map(3, 3) = dCap(0)
                        Write_Map(4, 3) = dCap(1)
                        Write_Map(5, 3) = dCap(2)
                        Write_Map(6, 3) = dCap(3)
                        Write_Map(7, 3) = dCap(4)
                    End If
                    ' For codes 30-34 the flag number is y - 3 (27-31), and for codes 125-129 it
                    ' is y - 74 (51-55). So code 32 raises 29 and code 127 raises 53.
                    Write_bits(27) = True
                    Child_Configure.txtCap0.BackColor = Color.White
                    ' Logged values are the stored integers scaled back, so they show any rounding
                    ' applied above.
                    Write_Monitor_Window(Software_Corner_Name(0) & " capacity changed to " & Format(dCap(0) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    ' Wherever this method records a change, it writes the same text to
                    ' Write_Monitor_Window and then to Write_Log.
                    Write_Log(Software_Corner_Name(0) & " capacity changed to " & Format(dCap(0) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    ' Only existing channels are logged. Channels 1 and 2 are logged when
                    ' map_MaxChan is above 0, and 3 and 4 only when it is above 2, although all
                    ' five slots were written.
                    If map_MaxChan > 0 Then
                        Write_Monitor_Window(Software_Corner_Name(1) & " capacity changed to " & Format(dCap(1) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                        Write_Log(Software_Corner_Name(1) & " capacity changed to " & Format(dCap(1) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                        Write_Monitor_Window(Software_Corner_Name(2) & " capacity changed to " & Format(dCap(2) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                        Write_Log(Software_Corner_Name(2) & " capacity changed to " & Format(dCap(2) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                        If map_MaxChan > 2 Then
                            Write_Monitor_Window(Software_Corner_Name(3) & " capacity changed to " & Format(dCap(3) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                            Write_Log(Software_Corner_Name(3) & " capacity changed to " & Format(dCap(3) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                            Write_Monitor_Window(Software_Corner_Name(4) & " capacity changed to " & Format(dCap(4) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                            Write_Log(Software_Corner_Name(4) & " capacity changed to " & Format(dCap(4) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                        End If
                    End If

                Case 31
                    Child_Configure.txtCap1.Text = z
                    ' Assigning the Double product to Integer rounds halves to even. With
                    ' Hardware_DP_Int = 0, an entry of 2.5 stores 2 and 3.5 stores 4. A value
                    ' beyond the Integer range throws into the Catch before Write_Map changes.
                    Dim dCap As Integer

                    ' One channel's capacity is stored whole, without sharing. Example: 250 with
                    ' Hardware_DP_Int = 2 stores 25000.
                    dCap = Val(z) * 10 ^ Hardware_DP_Int
                    ' This is the same slot that case 30 fills with dCap(1), so a later total
                    ' entry through code 30 overwrites it.
                    If bRev2 Then
                        Write_Map(1, 21) = dCap
                    Else
                        Write_Map(4, 3) = dCap
                    End If
                    ' Flag 28 marks only this slot. Code 30's flag 27 covers the same slot
                    ' together with the total and the other shares.
                    Write_bits(28) = True
                    Child_Configure.txtCap1.BackColor = Color.White
                    ' The log is scaled back from the stored dCap and formatted with
                    ' Hardware_DP_String. With Hardware_DP_Int = 0, an entry of 2.5 is logged from
                    ' 2.
                    Write_Monitor_Window(Software_Corner_Name(1) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    Write_Log(Software_Corner_Name(1) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                ' Channel 2 capacity. Its slot is the one case 30 fills with dCap(2).
                Case 32
                    Child_Configure.txtCap2.Text = z
                    Dim dCap As Integer

                    dCap = Val(z) * 10 ^ Hardware_DP_Int
                    If bRev2 Then
                        Write_Map(2, 21) = dCap
                    Else
                        Write_Map(5, 3) = dCap
                    End If
                    Write_bits(29) = True
                    Child_Configure.txtCap2.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(2) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    Write_Log(Software_Corner_Name(2) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                ' Channel 3 capacity. Its slot is the one case 30 fills with dCap(3).
                Case 33
                    Child_Configure.txtCap3.Text = z
                    Dim dCap As Integer

                    dCap = Val(z) * 10 ^ Hardware_DP_Int
                    If bRev2 Then
                        Write_Map(3, 21) = dCap
                    Else
                        Write_Map(6, 3) = dCap
                    End If
                    Write_bits(30) = True
                    Child_Configure.txtCap3.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(3) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    Write_Log(Software_Corner_Name(3) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                ' Channel 4 capacity. Its slot is the one case 30 fills with dCap(4).
                Case 34
                    Child_Configure.txtCap4.Text = z
                    Dim dCap As Integer

                    dCap = Val(z) * 10 ^ Hardware_DP_Int
                    If bRev2 Then
                        Write_Map(4, 21) = dCap
                    Else
                        Write_Map(7, 3) = dCap
                    End If
                    Write_bits(31) = True
                    Child_Configure.txtCap4.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(4) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    Write_Log(Software_Corner_Name(4) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                Case 35
                    Child_Configure.txtThreshold.Text = z
                    ' If map_Capacity(0) is 0, the Double division gives infinity. Converting that
                    ' to Integer throws into the Catch before any map entry or flag changes.
                    Dim iThreshold As Integer


                    ' z is a String used directly in arithmetic, so VB converts it implicitly.
                    ' Text that is not a number throws and is reported by the Catch. Example: z =
                    ' 50, map_Capacity(0) = 2000 and Hardware_DP_Int = 1 give 50 * 1024 / 2000 *
                    ' 10 = 256. Assigning to Integer rounds to the nearest whole number.
                    iThreshold = (z * 1024) / map_Capacity(0) * 10 ^ Hardware_DP_Int 'Get threshold value so it ranges between 0 to 1024.

                    ' The threshold slot depends on the layout: row 5 column 7 with bRev2, row 3
                    ' column 27 otherwise.
                    If bRev2 Then
                        ' In the bRev2 layout, this slot (5, 7) sits beside the capture position
                        ' (3, 7) and capture time (4, 7) slots that codes 37 and 38 fill.
                        Write_Map(5, 7) = iThreshold
                    Else
                        Write_Map(3, 27) = iThreshold
                    End If
                    Write_bits(35) = True

                    ' The logged value is converted back from iThreshold, so it shows the effect
                    ' of rounding. In the example above, 256 * 2000 / 1024 / 10 = 50.0.
                    Write_Monitor_Window("Threshold value changed to " & Format(((iThreshold * map_Capacity(0)) / 1024) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    Write_Log("Threshold value changed to " & Format(((iThreshold * map_Capacity(0)) / 1024) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    Child_Configure.txtThreshold.BackColor = Color.White

                Case 36
                    Child_Configure.txtOffset.Text = z
                    ' Assigning Val(z) to this Integer rounds halves to even, so an offset of 2.5
                    ' is queued as 2 and 3.5 as 4.
                    Dim iOffset As Integer
                    ' Val gives 0 for non-numeric text, so such an entry is queued as an offset of
                    ' 0. This case writes no log line.
                    iOffset = Val(z)

                    If bRev2 Then
                        Write_Map(4, 4) = iOffset
                    Else
                        Write_Map(5, 4) = iOffset
                    End If
                    Write_bits(36) = True

                    Child_Configure.txtOffset.BackColor = Color.White

                Case 37
                    Child_Configure.txtCapturePosition.Text = z
                    ' The capture position uses the same Write_Map slot in both layouts, so there
                    ' is no bRev2 test.
                    Write_Map(3, 7) = Val(z)
                    Write_bits(40) = True
                    ' Any language other than English or Espanol logs in English.
                    If Language = "English" Then
                        ' The log shows z exactly as typed, not the converted value. An entry of
                        ' "1,5" is logged as 1,5, while Val stores 1.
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

                ' Capture time follows code 37: the same Write_Map slot (4, 7) in both layouts,
                ' flag 41 and the same three-way language choice.
                Case 38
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

                Case 39
                    Child_Configure.AddressOfSlimtxt.Text = z

                    ' Accepted addresses are 0-254. Anything from 255 up, or negative, gets the
                    ' message and nothing is stored. The highlight is cleared either way.
                    If Val(Child_Configure.AddressOfSlimtxt.Text) >= 0 And Val(Child_Configure.AddressOfSlimtxt.Text) < 255 Then

                        ' When communication is working, the new address is queued for the
                        ' hardware. After a comm error, it is written to the settings file instead
                        ' of being sent.
                        If Commerror = False Then
                            ' On this path only the pending value and flag 26 change.
                            ' Slim_Address, Slim_Address_ini and the ini file are left as they
                            ' were.
                            SlimAddressSend = Val(Child_Configure.AddressOfSlimtxt.Text)
                            Write_bits(26) = True
                        Else

                            Slim_Address = Val(Child_Configure.AddressOfSlimtxt.Text)
                            ' sIniFile, sSection, sKeyName and sValue are assigned here without
                            ' being declared locally, so these lines replace whatever values those
                            ' shared variables held.
                            sIniFile = Data_Dir & "\Talsaro_Hardware.ini"
                            sSection = "Hardware"
                            sKeyName = "Address"
                            sValue = Slim_Address
                            ' WritePrivateProfileString writes Address=value under [Hardware] in
                            ' Talsaro_Hardware.ini inside Data_Dir.
                            WritePrivateProfileString(sSection, sKeyName, sValue, sIniFile)
                            ' Slim_Address_ini is given the same value just passed to
                            ' WritePrivateProfileString.
                            Slim_Address_ini = Slim_Address

                        End If

                    Else
                        ' The rejected text stays displayed, because the box was filled before the
                        ' range test. Neither SlimAddressSend nor Slim_Address changes.
                        MsgBox("Invalid Address Entry")
                    End If
                    Child_Configure.AddressOfSlimtxt.BackColor = Color.White
                ' Codes 40-119 come in runs of five, one run per field name, each covering
                ' channels 0-4 in order: 40 hs, 45 ls, 50 hper, 55 lper, 60 bench, 65 rs, and then
                ' the zone fields. The channel is (y - 40) Mod 5, so code 87 fills txte_z2_l_2.
                Case 40
                    ' Job codes only put the text in the box. Nothing is validated, queued or
                    ' logged here.
                    Child_Job.txte_hs_0.Text = z

                Case 41
                    Child_Job.txte_hs_1.Text = z

                Case 42
                    Child_Job.txte_hs_2.Text = z

                Case 43
                    Child_Job.txte_hs_3.Text = z

                Case 44
                    Child_Job.txte_hs_4.Text = z

                Case 45
                    Child_Job.txte_ls_0.Text = z

                Case 46
                    Child_Job.txte_ls_1.Text = z

                Case 47
                    Child_Job.txte_ls_2.Text = z

                Case 48
                    Child_Job.txte_ls_3.Text = z

                Case 49
                    Child_Job.txte_ls_4.Text = z

                Case 50
                    Child_Job.txte_hper_0.Text = z

                Case 51
                    Child_Job.txte_hper_1.Text = z

                Case 52
                    Child_Job.txte_hper_2.Text = z

                Case 53
                    Child_Job.txte_hper_3.Text = z

                Case 54
                    Child_Job.txte_hper_4.Text = z

                Case 55
                    Child_Job.txte_lper_0.Text = z

                Case 56
                    Child_Job.txte_lper_1.Text = z

                Case 57
                    Child_Job.txte_lper_2.Text = z

                Case 58
                    Child_Job.txte_lper_3.Text = z

                Case 59
                    Child_Job.txte_lper_4.Text = z
                Case 60
                    Child_Job.txte_bench_0.Text = z

                Case 61
                    Child_Job.txte_bench_1.Text = z

                Case 62
                    Child_Job.txte_bench_2.Text = z

                Case 63
                    Child_Job.txte_bench_3.Text = z

                Case 64
                    Child_Job.txte_bench_4.Text = z
                Case 65
                    Child_Job.txte_rs_0.Text = z

                Case 66
                    Child_Job.txte_rs_1.Text = z

                Case 67
                    Child_Job.txte_rs_2.Text = z

                Case 68
                    Child_Job.txte_rs_3.Text = z

                Case 69
                    Child_Job.txte_rs_4.Text = z
                ' Each zone takes ten codes. The h run for zone n starts at 60 + 10 * n, and the l
                ' run starts five codes later, so zone 4 uses 100-104 and 105-109.
                Case 70
                    Child_Job.txte_z1_h_0.Text = z

                Case 71
                    Child_Job.txte_z1_h_1.Text = z

                Case 72
                    Child_Job.txte_z1_h_2.Text = z

                Case 73
                    Child_Job.txte_z1_h_3.Text = z

                Case 74
                    Child_Job.txte_z1_h_4.Text = z

                Case 75
                    Child_Job.txte_z1_l_0.Text = z

                Case 76
                    Child_Job.txte_z1_l_1.Text = z

                Case 77
                    Child_Job.txte_z1_l_2.Text = z

                Case 78
                    Child_Job.txte_z1_l_3.Text = z

                Case 79
                    Child_Job.txte_z1_l_4.Text = z

                Case 80
                    Child_Job.txte_z2_h_0.Text = z

                Case 81
                    Child_Job.txte_z2_h_1.Text = z

                Case 82
                    Child_Job.txte_z2_h_2.Text = z

                Case 83
                    Child_Job.txte_z2_h_3.Text = z

                Case 84
                    Child_Job.txte_z2_h_4.Text = z

                Case 85
                    Child_Job.txte_z2_l_0.Text = z

                Case 86
                    Child_Job.txte_z2_l_1.Text = z

                Case 87
                    Child_Job.txte_z2_l_2.Text = z

                Case 88
                    Child_Job.txte_z2_l_3.Text = z

                Case 89
                    Child_Job.txte_z2_l_4.Text = z

                Case 90
                    Child_Job.txte_z3_h_0.Text = z

                Case 91
                    Child_Job.txte_z3_h_1.Text = z

                Case 92
                    Child_Job.txte_z3_h_2.Text = z

                Case 93
                    Child_Job.txte_z3_h_3.Text = z

                Case 94
                    Child_Job.txte_z3_h_4.Text = z

                Case 95
                    Child_Job.txte_z3_l_0.Text = z

                Case 96
                    Child_Job.txte_z3_l_1.Text = z

                Case 97
                    Child_Job.txte_z3_l_2.Text = z

                Case 98
                    Child_Job.txte_z3_l_3.Text = z

                Case 99
                    Child_Job.txte_z3_l_4.Text = z

                Case 100
                    Child_Job.txte_z4_h_0.Text = z

                Case 101
                    Child_Job.txte_z4_h_1.Text = z

                Case 102
                    Child_Job.txte_z4_h_2.Text = z

                Case 103
                    Child_Job.txte_z4_h_3.Text = z

                Case 104
                    Child_Job.txte_z4_h_4.Text = z

                Case 105
                    Child_Job.txte_z4_l_0.Text = z

                Case 106
                    Child_Job.txte_z4_l_1.Text = z

                Case 107
                    Child_Job.txte_z4_l_2.Text = z

                Case 108
                    Child_Job.txte_z4_l_3.Text = z

                Case 109
                    Child_Job.txte_z4_l_4.Text = z

                Case 110
                    Child_Job.txte_z5_h_0.Text = z

                Case 111
                    Child_Job.txte_z5_h_1.Text = z

                Case 112
                    Child_Job.txte_z5_h_2.Text = z

                Case 113
                    Child_Job.txte_z5_h_3.Text = z

                Case 114
                    Child_Job.txte_z5_h_4.Text = z

                Case 115
                    Child_Job.txte_z5_l_0.Text = z

                Case 116
                    Child_Job.txte_z5_l_1.Text = z

                Case 117
                    Child_Job.txte_z5_l_2.Text = z

                Case 118
                    Child_Job.txte_z5_l_3.Text = z

                Case 119
                    Child_Job.txte_z5_l_4.Text = z

                ' Codes 120-123 fill txte_pos1 to txte_pos4, one code per box, outside the
                ' five-channel pattern.
                Case 120
                    Child_Job.txte_pos1.Text = z

                Case 121
                    Child_Job.txte_pos2.Text = z

                Case 122
                    Child_Job.txte_pos3.Text = z

                Case 123
                    Child_Job.txte_pos4.Text = z

                Case 124
                    Child_Job.txte_jobnumber.Text = z

                ' Codes 125-129 repeat codes 30-34 for corners 5-9, 95 codes further on, with
                ' flags 51-55 in place of 27-31.
                Case 125
                    Child_Configure.txtCap5.Text = z
                    ' Same scheme as case 30 for corners 5-9. Index 0 is the total for corner 5,
                    ' and 1-4 are equal shares of it.
                    Dim dCap(5) As Integer
                    Dim iNumber As Integer = 4

                    ' The divisor stays 4 unless map_MaxChan is above 4, in which case it becomes
                    ' map_MaxChan - 5, or 1 when that would be 0. Example: map_MaxChan = 9 gives 4,
                    ' and map_MaxChan = 7 gives 2.
                    If map_MaxChan > 4 Then
                        ' Example: map_MaxChan = 6 gives a divisor of 1, so each of the four
                        ' shares equals the whole total.
                        iNumber = map_MaxChan - 5
                    End If
                    If iNumber = 0 Then
                        iNumber = 1
                    End If

                    dCap(0) = Val(z) * 10 ^ Hardware_DP_Int
                    dCap(1) = Math.Round((Val(z) * 10 ^ Hardware_DP_Int) / iNumber)
                    dCap(2) = Math.Round((Val(z) * 10 ^ Hardware_DP_Int) / iNumber)
                    dCap(3) = Math.Round((Val(z) * 10 ^ Hardware_DP_Int) / iNumber)
                    dCap(4) = Math.Round((Val(z) * 10 ^ Hardware_DP_Int) / iNumber)

                    ' Same layout as case 30, five rows further on: column 21 rows 5-9, or column
                    ' 3 rows 8-12.
                    If bRev2 Then
                        Write_Map(5, 21) = dCap(0)
                        Write_Map(6, 21) = dCap(1)
                        Write_Map(7, 21) = dCap(2)
                        Write_Map(8, 21) = dCap(3)
                        Write_Map(9, 21) = dCap(4)
                    Else
                        Write_Map(8, 3) = dCap(0)
                        Write_Map(9, 3) = dCap(1)
                        Write_Map(10, 3) = dCap(2)
                        Write_Map(11, 3) = dCap(3)
                        Write_Map(12, 3) = dCap(4)
                    End If
                    Write_bits(51) = True
                    Child_Configure.txtCap5.BackColor = Color.White

                    ' Corners 5-7 are always logged. Corners 8 and 9 are logged only when
                    ' map_MaxChan is above 7.
                    Write_Monitor_Window(Software_Corner_Name(5) & " capacity changed to " & Format(dCap(0) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    Write_Log(Software_Corner_Name(5) & " capacity changed to " & Format(dCap(0) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    Write_Monitor_Window(Software_Corner_Name(6) & " capacity changed to " & Format(dCap(1) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    Write_Log(Software_Corner_Name(6) & " capacity changed to " & Format(dCap(1) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    Write_Monitor_Window(Software_Corner_Name(7) & " capacity changed to " & Format(dCap(2) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    Write_Log(Software_Corner_Name(7) & " capacity changed to " & Format(dCap(2) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    If map_MaxChan > 7 Then
                        Write_Monitor_Window(Software_Corner_Name(8) & " capacity changed to " & Format(dCap(3) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                        Write_Log(Software_Corner_Name(8) & " capacity changed to " & Format(dCap(3) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                        Write_Monitor_Window(Software_Corner_Name(9) & " capacity changed to " & Format(dCap(4) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                        Write_Log(Software_Corner_Name(9) & " capacity changed to " & Format(dCap(4) / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    End If
                ' Channel 6 capacity. Its slot is the one case 125 fills with dCap(1), so a later
                ' total entry through code 125 overwrites it.
                Case 126
                    Child_Configure.txtCap6.Text = z
                    Dim dCap As Integer

                    dCap = Val(z) * 10 ^ Hardware_DP_Int
                    If bRev2 Then
                        Write_Map(6, 21) = dCap
                    Else
                        Write_Map(9, 3) = dCap
                    End If
                    Write_bits(52) = True
                    Child_Configure.txtCap6.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(6) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    Write_Log(Software_Corner_Name(6) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                ' Channel 7 capacity. Its slot is the one case 125 fills with dCap(2).
                Case 127
                    Child_Configure.txtCap7.Text = z
                    Dim dCap As Integer

                    dCap = Val(z) * 10 ^ Hardware_DP_Int
                    If bRev2 Then
                        Write_Map(7, 21) = dCap
                    Else
                        Write_Map(10, 3) = dCap
                    End If
                    Write_bits(53) = True
                    Child_Configure.txtCap7.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(7) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    Write_Log(Software_Corner_Name(7) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                ' Channel 8 capacity. Its slot is the one case 125 fills with dCap(3).
                Case 128
                    Child_Configure.txtCap8.Text = z
                    Dim dCap As Integer

                    dCap = Val(z) * 10 ^ Hardware_DP_Int
                    If bRev2 Then
                        Write_Map(8, 21) = dCap
                    Else
                        Write_Map(11, 3) = dCap
                    End If
                    Write_bits(54) = True
                    Child_Configure.txtCap8.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(8) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    Write_Log(Software_Corner_Name(8) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                ' Channel 9 capacity. Its slot is the one case 125 fills with dCap(4).
                Case 129
                    Child_Configure.txtCap9.Text = z
                    Dim dCap As Integer

                    dCap = Val(z) * 10 ^ Hardware_DP_Int
                    If bRev2 Then
                        Write_Map(9, 21) = dCap
                    Else
                        Write_Map(12, 3) = dCap
                    End If
                    Write_bits(55) = True
                    Child_Configure.txtCap9.BackColor = Color.White
                    Write_Monitor_Window(Software_Corner_Name(9) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                    Write_Log(Software_Corner_Name(9) & " capacity changed to " & Format(dCap / 10 ^ Hardware_DP_Int, Hardware_DP_String))
                ' Same sequence as case 25 for channel 6, using the CH6 boxes, map_*(6) and
                ' NewGainCh6.
                Case 130
                    Child_Configure.txtCH6Load_Cell.Text = z
                    If Val(z) = 0 Or z = Nothing Then
                        ' For codes 130-133 the corner name index is y - 124, the same index used
                        ' for the map arrays and the NewGainCh box.
                        MessageBox.Show("Load Cell Value For " &
                                        Software_Corner_Name(6) &
                                        " Cannot Be Zero or Nothing", "Invalid Load Cell Entry",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub

                    End If

                    Child_Configure.txtCH6Load_Cell.Font = New Font(Child_Configure.txtCH6Load_Cell.Font, FontStyle.Regular)

                    If Val(Child_Configure.txtCH6tonnage.Text) = 0 Then
                        Child_Configure.txtCH6tonnage.Text = "20"
                    End If

                    If bStandardCal = True Then
                        Dim dGainVal As Double
                        dGainVal = (Val(Child_Configure.txtCH6Load_Cell.Text) * Val(Child_Configure.txtCH6Gain.Text)) / Val(Child_Configure.txtCH6tonnage.Text)

                        ' Worked figures: with Hardware_DP_Int = 0 and map_Capacity(6) = 50, a
                        ' gain of 9 (ratio 0.18) keeps one decimal, and a gain of 12 (ratio 0.24)
                        ' is rounded to a whole number.
                        If (dGainVal / map_Capacity(6)) < 0.2 Then
                            Child_Configure.NewGainCh6.Text = Math.Round(dGainVal, Hardware_DP_Int + 1)
                        Else
                            Child_Configure.NewGainCh6.Text = Math.Round(dGainVal, Hardware_DP_Int)

                        End If
                    Else
                        Dim dGainVal, dCh1MaxTons, dCh1MaxLoad, dCh1MinPPT, dCh1MaxPPT As Double
                        dCh1MaxTons = CDbl(map_PeakTons(6) * map_Capacity(6) * map_CalNum(6)) / 102396.875
                        dCh1MaxLoad = dCh1MaxTons * 1.25 / 1024.0 * 2.5
                        dGainVal = dCh1MaxLoad / 10.0 * 32767.0 / Val(Child_Configure.txtCH6Load_Cell.Text)
                        Child_Configure.NewGainCh6.Text = Format(dGainVal, "0.0")
                        Dim dCh1PPT As Double
                        dCh1PPT = ((map_Capacity(6) * 1.5) * (Val(Child_Configure.NewGainCh6.Text) * 10.0)) / 32767.0
                        dCh1MinPPT = CDbl(307190.625 / ((map_Capacity(6) * 1.5) * 10.0))
                        dCh1MaxPPT = CDbl(122876.25 / ((map_Capacity(6) * 1.5) * 10.0))

                        If dCh1PPT > 9.375 Then
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a higher Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ElseIf dCh1PPT < 3.75 Then
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a lower Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Child_Configure.NewGainCh6.BackColor = Color.Yellow
                ' Same sequence as case 25 for channel 7, using the CH7 boxes, map_*(7) and
                ' NewGainCh7.
                Case 131
                    Child_Configure.txtCH7Load_Cell.Text = z
                    If Val(z) = 0 Or z = Nothing Then
                        MessageBox.Show("Load Cell Value For " &
                                        Software_Corner_Name(7) &
                                        " Cannot Be Zero or Nothing", "Invalid Load Cell Entry",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub

                    End If

                    Child_Configure.txtCH7Load_Cell.Font = New Font(Child_Configure.txtCH7Load_Cell.Font, FontStyle.Regular)

                    If Val(Child_Configure.txtCH7tonnage.Text) = 0 Then
                        Child_Configure.txtCH7tonnage.Text = "20"
                    End If

                    If bStandardCal = True Then

                        Dim dGainVal As Double
                        dGainVal = (Val(Child_Configure.txtCH7Load_Cell.Text) * Val(Child_Configure.txtCH7Gain.Text)) / Val(Child_Configure.txtCH7tonnage.Text)

                        If (dGainVal / map_Capacity(7)) < 0.2 Then
                            Child_Configure.NewGainCh7.Text = Math.Round(dGainVal, Hardware_DP_Int + 1)
                        Else
                            Child_Configure.NewGainCh7.Text = Math.Round(dGainVal, Hardware_DP_Int)

                        End If
                    Else
                        Dim dGainVal, dCh1MaxTons, dCh1MaxLoad, dCh1MinPPT, dCh1MaxPPT As Double
                        dCh1MaxTons = (CDbl(map_PeakTons(7) * map_Capacity(7) * map_CalNum(7)) / 102396.875)
                        dCh1MaxLoad = dCh1MaxTons * 1.25 / 1024.0 * 2.5
                        dGainVal = dCh1MaxLoad / 10.0 * 32767.0 / Val(Child_Configure.txtCH7Load_Cell.Text)
                        Child_Configure.NewGainCh7.Text = Format(dGainVal, "0.0")
                        Dim dCh1PPT As Double
                        dCh1PPT = ((map_Capacity(7) * 1.5) * (Val(Child_Configure.NewGainCh7.Text) * 10.0)) / 32767.0
                        dCh1MinPPT = CDbl(307190.625 / ((map_Capacity(7) * 1.5) * 10.0))
                        dCh1MaxPPT = CDbl(122876.25 / ((map_Capacity(7) * 1.5) * 10.0))

                        If dCh1PPT > 9.375 Then
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a higher Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ElseIf dCh1PPT < 3.75 Then
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a lower Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Child_Configure.NewGainCh7.BackColor = Color.Yellow
                ' Same sequence as case 25 for channel 8, using the CH8 boxes, map_*(8) and
                ' NewGainCh8.
                Case 132
                    Child_Configure.txtCH8Load_Cell.Text = z
                    If Val(z) = 0 Or z = Nothing Then
                        MessageBox.Show("Load Cell Value For " &
                                        Software_Corner_Name(8) &
                                        " Cannot Be Zero or Nothing", "Invalid Load Cell Entry",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub

                    End If

                    Child_Configure.txtCH8Load_Cell.Font = New Font(Child_Configure.txtCH8Load_Cell.Font, FontStyle.Regular)

                    If Val(Child_Configure.txtCH8tonnage.Text) = 0 Then
                        Child_Configure.txtCH8tonnage.Text = "20"
                    End If

                    If bStandardCal = True Then

                        Dim dGainVal As Double
                        dGainVal = (Val(Child_Configure.txtCH8Load_Cell.Text) * Val(Child_Configure.txtCH8Gain.Text)) / Val(Child_Configure.txtCH8tonnage.Text)

                        If (dGainVal / map_Capacity(8)) < 0.2 Then
                            Child_Configure.NewGainCh8.Text = Math.Round(dGainVal, Hardware_DP_Int + 1)
                        Else
                            Child_Configure.NewGainCh8.Text = Math.Round(dGainVal, Hardware_DP_Int)

                        End If
                    Else
                        Dim dGainVal, dCh1MaxTons, dCh1MaxLoad, dCh1MinPPT, dCh1MaxPPT As Double
                        dCh1MaxTons = CDbl(map_PeakTons(8) * map_Capacity(8) * map_CalNum(8)) / 102396.875
                        dCh1MaxLoad = dCh1MaxTons * 1.25 / 1024.0 * 2.5
                        dGainVal = dCh1MaxLoad / 10.0 * 32767.0 / Val(Child_Configure.txtCH8Load_Cell.Text)
                        Child_Configure.NewGainCh8.Text = Format(dGainVal, "0.0")
                        Dim dCh1PPT As Double
                        dCh1PPT = ((map_Capacity(8) * 1.5) * (Val(Child_Configure.NewGainCh8.Text) * 10.0)) / 32767.0
                        dCh1MinPPT = CDbl(307190.625 / ((map_Capacity(8) * 1.5) * 10.0))
                        dCh1MaxPPT = CDbl(122876.25 / ((map_Capacity(8) * 1.5) * 10.0))

                        If dCh1PPT > 9.375 Then
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a higher Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ElseIf dCh1PPT < 3.75 Then
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a lower Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Child_Configure.NewGainCh8.BackColor = Color.Yellow
                ' Same sequence as case 25 for channel 9, using the CH9 boxes, map_*(9) and
                ' NewGainCh9.
                Case 133
                    Child_Configure.txtCH9Load_Cell.Text = z
                    If Val(z) = 0 Or z = Nothing Then
                        MessageBox.Show("Load Cell Value For " &
                                        Software_Corner_Name(9) &
                                        " Cannot Be Zero or Nothing", "Invalid Load Cell Entry",
                                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub

                    End If

                    Child_Configure.txtCH9Load_Cell.Font = New Font(Child_Configure.txtCH9Load_Cell.Font, FontStyle.Regular)

                    If Val(Child_Configure.txtCH9tonnage.Text) = 0 Then
                        Child_Configure.txtCH9tonnage.Text = "20"
                    End If

                    If bStandardCal = True Then

                        Dim dGainVal As Double
                        dGainVal = (Val(Child_Configure.txtCH9Load_Cell.Text) * Val(Child_Configure.txtCH9Gain.Text)) / Val(Child_Configure.txtCH9tonnage.Text)

                        If (dGainVal / map_Capacity(9)) < 0.2 Then
                            Child_Configure.NewGainCh9.Text = Math.Round(dGainVal, Hardware_DP_Int + 1)
                        Else
                            Child_Configure.NewGainCh9.Text = Math.Round(dGainVal, Hardware_DP_Int)

                        End If
                    Else
                        Dim dGainVal, dCh1MaxTons, dCh1MaxLoad, dCh1MinPPT, dCh1MaxPPT As Double
                        dCh1MaxTons = CDbl(map_PeakTons(9) * map_Capacity(9) * map_CalNum(9)) / 102396.875
                        dCh1MaxLoad = dCh1MaxTons * 1.25 / 1024.0 * 2.5
                        dGainVal = dCh1MaxLoad / 10.0 * 32767.0 / Val(Child_Configure.txtCH9Load_Cell.Text)
                        Child_Configure.NewGainCh9.Text = Format(dGainVal, "0.0")
                        Dim dCh1PPT As Double
                        dCh1PPT = ((map_Capacity(9) * 1.5) * (Val(Child_Configure.NewGainCh9.Text) * 10.0)) / 32767.0
                        dCh1MinPPT = CDbl(307190.625 / ((map_Capacity(9) * 1.5) * 10.0))
                        dCh1MaxPPT = CDbl(122876.25 / ((map_Capacity(9) * 1.5) * 10.0))

                        If dCh1PPT > 9.375 Then
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a higher Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ElseIf dCh1PPT < 3.75 Then
                            MessageBox.Show("The calculated PPT value is not recommended." & vbNewLine &
                              "Optimum PPT range is between " & Math.Round(dCh1MinPPT, 0) &
                              " and " & Math.Round(dCh1MaxPPT, 0) & "." & vbNewLine &
                              "Please calibrate at a lower Gain Voltage.", "Attention!",
                              MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                    Child_Configure.NewGainCh9.BackColor = Color.Yellow
                Case 134
                    ' Codes 134-137 take a gain typed directly for channels 6-9. In non-standard
                    ' calibration, the typed value is checked against the PPT band, and it stays
                    ' in the box whatever the result.
                    Child_Configure.NewGainCh6.Text = z
                    Child_Configure.NewGainCh6.BackColor = Color.Yellow

                    If bStandardCal = False Then
                        Dim dCh6PPT As Double
                        Dim dCh6MinPPT As Double
                        Dim dCh6MaxPPT As Double

                        ' Same formula and limits as the calculated gain in case 130, applied to
                        ' the typed value.
                        dCh6PPT = ((map_Capacity(6) * 1.5) * (Val(z) * 10.0)) / 32767.0
                        ' Val(z) is tested unrounded here, whereas case 130 tests its gain after
                        ' Format rounds it to one decimal. Typing 204.79 with map_Capacity(6) =
                        ' 100 gives 1500 * 204.79 / 32767 = 9.3748, so no message appears.
                        dCh6MinPPT = CDbl(307190.625 / ((map_Capacity(6) * 1.5) * 10.0))
                        dCh6MaxPPT = CDbl(122876.25 / ((map_Capacity(6) * 1.5) * 10.0))

                        If dCh6PPT > 9.375 Then
                            MessageBox.Show("The PPT value entered is not recommended." & vbNewLine &
                                "Optimum PPT range is between " & Math.Round(dCh6MinPPT, 0) &
                                " and " & Math.Round(dCh6MaxPPT, 0) & "." & vbNewLine &
                                "Please enter a lower PPT or calibrate at a higher" & vbNewLine &
                                "Gain Voltage.", "Attention!",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ElseIf dCh6PPT < 3.75 Then
                            ' A typed 0, or any text that Val reads as 0, gives a PPT of 0 and
                            ' reaches this message. The value still stays in the box.
                            MessageBox.Show("The PPT value entered is not recommended." & vbNewLine &
                                "Optimum PPT range is between " & Math.Round(dCh6MinPPT, 0) &
                                " and " & Math.Round(dCh6MaxPPT, 0) & "." & vbNewLine &
                                "Please enter a higher PPT or calibrate at a lower" & vbNewLine &
                                "Gain Voltage.", "Attention!",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If

                Case 135
                    ' Same as case 134, for channel 7.
                    Child_Configure.NewGainCh7.Text = z
                    Child_Configure.NewGainCh7.BackColor = Color.Yellow

                    If bStandardCal = False Then
                        Dim dCh7PPT As Double
                        Dim dCh7MinPPT As Double
                        Dim dCh7MaxPPT As Double

                        dCh7PPT = ((map_Capacity(7) * 1.5) * (Val(z) * 10.0)) / 32767.0
                        dCh7MinPPT = CDbl(307190.625 / ((map_Capacity(7) * 1.5) * 10.0))
                        dCh7MaxPPT = CDbl(122876.25 / ((map_Capacity(7) * 1.5) * 10.0))

                        If dCh7PPT > 9.375 Then
                            MessageBox.Show("The PPT value entered is not recommended." & vbNewLine &
                                "Optimum PPT range is between " & Math.Round(dCh7MinPPT, 0) &
                                " and " & Math.Round(dCh7MaxPPT, 0) & "." & vbNewLine &
                                "Please enter a lower PPT or calibrate at a higher" & vbNewLine &
                                "Gain Voltage.", "Attention!",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ElseIf dCh7PPT < 3.75 Then
                            MessageBox.Show("The PPT value entered is not recommended." & vbNewLine &
                                "Optimum PPT range is between " & Math.Round(dCh7MinPPT, 0) &
                                " and " & Math.Round(dCh7MaxPPT, 0) & "." & vbNewLine &
                                "Please enter a higher PPT or calibrate at a lower" & vbNewLine &
                                "Gain Voltage.", "Attention!",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                Case 136
                    ' Same as case 134, for channel 8.
                    Child_Configure.NewGainCh8.Text = z
                    Child_Configure.NewGainCh8.BackColor = Color.Yellow

                    If bStandardCal = False Then
                        Dim dCh8PPT As Double
                        Dim dCh8MinPPT As Double
                        Dim dCh8MaxPPT As Double

                        dCh8PPT = ((map_Capacity(8) * 1.5) * (Val(z) * 10.0)) / 32767.0
                        dCh8MinPPT = CDbl(307190.625 / ((map_Capacity(8) * 1.5) * 10.0))
                        dCh8MaxPPT = CDbl(122876.25 / ((map_Capacity(8) * 1.5) * 10.0))

                        If dCh8PPT > 9.375 Then
                            MessageBox.Show("The PPT value entered is not recommended." & vbNewLine &
                                "Optimum PPT range is between " & Math.Round(dCh8MinPPT, 0) &
                                " and " & Math.Round(dCh8MaxPPT, 0) & "." & vbNewLine &
                                "Please enter a lower PPT or calibrate at a higher" & vbNewLine &
                                "Gain Voltage.", "Attention!",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ElseIf dCh8PPT < 3.75 Then
                            MessageBox.Show("The PPT value entered is not recommended." & vbNewLine &
                                "Optimum PPT range is between " & Math.Round(dCh8MinPPT, 0) &
                                " and " & Math.Round(dCh8MaxPPT, 0) & "." & vbNewLine &
                                "Please enter a higher PPT or calibrate at a lower" & vbNewLine &
                                "Gain Voltage.", "Attention!",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If

                Case 137
                    ' Same as case 134, for channel 9.
                    Child_Configure.NewGainCh9.Text = z
                    Child_Configure.NewGainCh9.BackColor = Color.Yellow

                    If bStandardCal = False Then
                        Dim dCh9PPT As Double
                        Dim dCh9MinPPT As Double
                        Dim dCh9MaxPPT As Double

                        dCh9PPT = ((map_Capacity(9) * 1.5) * (Val(z) * 10.0)) / 32767.0
                        dCh9MinPPT = CDbl(307190.625 / ((map_Capacity(9) * 1.5) * 10.0))
                        dCh9MaxPPT = CDbl(122876.25 / ((map_Capacity(9) * 1.5) * 10.0))

                        If dCh9PPT > 9.375 Then
                            MessageBox.Show("The PPT value entered is not recommended." & vbNewLine &
                                "Optimum PPT range is between " & Math.Round(dCh9MinPPT, 0) &
                                " and " & Math.Round(dCh9MaxPPT, 0) & "." & vbNewLine &
                                "Please enter a lower PPT or calibrate at a higher" & vbNewLine &
                                "Gain Voltage.", "Attention!",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                        ElseIf dCh9PPT < 3.75 Then
                            MessageBox.Show("The PPT value entered is not recommended." & vbNewLine &
                                "Optimum PPT range is between " & Math.Round(dCh9MinPPT, 0) &
                                " and " & Math.Round(dCh9MaxPPT, 0) & "." & vbNewLine &
                                "Please enter a higher PPT or calibrate at a lower" & vbNewLine &
                                "Gain Voltage.", "Attention!",
                                MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If
                ' Codes 138-152 are codes 6-20 plus 132, with the channel five higher. Code 13
                ' fills txtLS_CH2, and code 145 fills txtLS_CH7.
                Case 138
                    ' Setpoints for channels 5-9, handled the same way as codes 6-20.
                    Child_Setpoints.txtHS_CH5.Text = z
                Case 139
                    Child_Setpoints.txtHS_CH6.Text = z
                Case 140
                    Child_Setpoints.txtHS_CH7.Text = z
                Case 141
                    Child_Setpoints.txtHS_CH8.Text = z
                Case 142
                    Child_Setpoints.txtHS_CH9.Text = z

                Case 143
                    Child_Setpoints.txtLS_CH5.Text = z

                Case 144
                    Child_Setpoints.txtLS_CH6.Text = z

                Case 145
                    Child_Setpoints.txtLS_CH7.Text = z

                Case 146
                    Child_Setpoints.txtLS_CH8.Text = z

                Case 147
                    Child_Setpoints.txtLS_CH9.Text = z

                Case 148
                    Child_Setpoints.txtRevS_CH5.Text = z

                Case 149
                    Child_Setpoints.txtRevS_CH6.Text = z

                Case 150
                    Child_Setpoints.txtRevS_CH7.Text = z

                Case 151
                    Child_Setpoints.txtRevS_CH8.Text = z

                Case 152
                    Child_Setpoints.txtRevS_CH9.Text = z

                ' Codes 153-232 are codes 40-119 plus 113, with the channel five higher. Code 87
                ' fills txte_z2_l_2, and code 200 fills txte_z2_l_7.
                Case 153
                    ' Job fields for channels 5-9, handled the same way as codes 40-119.
                    Child_Job.txte_hs_5.Text = z

                Case 154
                    Child_Job.txte_hs_6.Text = z

                Case 155
                    Child_Job.txte_hs_7.Text = z

                Case 156
                    Child_Job.txte_hs_8.Text = z

                Case 157
                    Child_Job.txte_hs_9.Text = z

                Case 158
                    Child_Job.txte_ls_5.Text = z

                Case 159
                    Child_Job.txte_ls_6.Text = z

                Case 160
                    Child_Job.txte_ls_7.Text = z

                Case 161
                    Child_Job.txte_ls_8.Text = z

                Case 162
                    Child_Job.txte_ls_9.Text = z
                Case 163
                    Child_Job.txte_hper_5.Text = z

                Case 164
                    Child_Job.txte_hper_6.Text = z

                Case 165
                    Child_Job.txte_hper_7.Text = z

                Case 166
                    Child_Job.txte_hper_8.Text = z

                Case 167
                    Child_Job.txte_hper_9.Text = z

                Case 168
                    Child_Job.txte_lper_5.Text = z

                Case 169
                    Child_Job.txte_lper_6.Text = z

                Case 170
                    Child_Job.txte_lper_7.Text = z

                Case 171
                    Child_Job.txte_lper_8.Text = z

                Case 172
                    Child_Job.txte_lper_9.Text = z

                Case 173
                    Child_Job.txte_bench_5.Text = z

                Case 174
                    Child_Job.txte_bench_6.Text = z

                Case 175
                    Child_Job.txte_bench_7.Text = z

                Case 176
                    Child_Job.txte_bench_8.Text = z

                Case 177
                    Child_Job.txte_bench_9.Text = z
                Case 178
                    Child_Job.txte_rs_5.Text = z

                Case 179
                    Child_Job.txte_rs_6.Text = z

                Case 180
                    Child_Job.txte_rs_7.Text = z

                Case 181
                    Child_Job.txte_rs_8.Text = z

                Case 182
                    Child_Job.txte_rs_9.Text = z
                Case 183
                    Child_Job.txte_z1_h_5.Text = z

                Case 184
                    Child_Job.txte_z1_h_6.Text = z

                Case 185
                    Child_Job.txte_z1_h_7.Text = z

                Case 186
                    Child_Job.txte_z1_h_8.Text = z

                Case 187
                    Child_Job.txte_z1_h_9.Text = z

                Case 188
                    Child_Job.txte_z1_l_5.Text = z

                Case 189
                    Child_Job.txte_z1_l_6.Text = z

                Case 190
                    Child_Job.txte_z1_l_7.Text = z

                Case 191
                    Child_Job.txte_z1_l_8.Text = z

                Case 192
                    Child_Job.txte_z1_l_9.Text = z
                Case 193
                    Child_Job.txte_z2_h_5.Text = z

                Case 194
                    Child_Job.txte_z2_h_6.Text = z

                Case 195
                    Child_Job.txte_z2_h_7.Text = z

                Case 196
                    Child_Job.txte_z2_h_8.Text = z

                Case 197
                    Child_Job.txte_z2_h_9.Text = z

                Case 198
                    Child_Job.txte_z2_l_5.Text = z

                Case 199
                    Child_Job.txte_z2_l_6.Text = z

                Case 200
                    Child_Job.txte_z2_l_7.Text = z

                Case 201
                    Child_Job.txte_z2_l_8.Text = z

                Case 202
                    Child_Job.txte_z2_l_9.Text = z
                Case 203
                    Child_Job.txte_z3_h_5.Text = z

                Case 204
                    Child_Job.txte_z3_h_6.Text = z

                Case 205
                    Child_Job.txte_z3_h_7.Text = z

                Case 206
                    Child_Job.txte_z3_h_8.Text = z

                Case 207
                    Child_Job.txte_z3_h_9.Text = z

                Case 208
                    Child_Job.txte_z3_l_5.Text = z

                Case 209
                    Child_Job.txte_z3_l_6.Text = z

                Case 210
                    Child_Job.txte_z3_l_7.Text = z

                Case 211
                    Child_Job.txte_z3_l_8.Text = z

                Case 212
                    Child_Job.txte_z3_l_9.Text = z
                Case 213
                    Child_Job.txte_z4_h_5.Text = z

                Case 214
                    Child_Job.txte_z4_h_6.Text = z

                Case 215
                    Child_Job.txte_z4_h_7.Text = z

                Case 216
                    Child_Job.txte_z4_h_8.Text = z

                Case 217
                    Child_Job.txte_z4_h_9.Text = z

                Case 218
                    Child_Job.txte_z4_l_5.Text = z

                Case 219
                    Child_Job.txte_z4_l_6.Text = z

                Case 220
                    Child_Job.txte_z4_l_7.Text = z

                Case 221
                    Child_Job.txte_z4_l_8.Text = z

                Case 222
                    Child_Job.txte_z4_l_9.Text = z
                Case 223
                    Child_Job.txte_z5_h_5.Text = z

                Case 224
                    Child_Job.txte_z5_h_6.Text = z

                Case 225
                    Child_Job.txte_z5_h_7.Text = z

                Case 226
                    Child_Job.txte_z5_h_8.Text = z

                Case 227
                    Child_Job.txte_z5_h_9.Text = z

                Case 228
                    Child_Job.txte_z5_l_5.Text = z

                Case 229
                    Child_Job.txte_z5_l_6.Text = z

                Case 230
                    Child_Job.txte_z5_l_7.Text = z

                Case 231
                    Child_Job.txte_z5_l_8.Text = z

                Case 232
                    Child_Job.txte_z5_l_9.Text = z
                Case 233
                    ' This fills txtJobNumber, a different box from txte_jobnumber, which code 124
                    ' fills.
                    Child_Job.txtJobNumber.Text = z


                Case 234
                    ' The yellow marking follows the same rule as the gain boxes: shown but not
                    ' queued here.
                    Child_Configure.STItxt.Text = z
                    Child_Configure.STItxt.BackColor = Color.Yellow

                Case 235

                    ' Only these two exact strings are refused. A refused or empty entry puts back
                    ' Hardware_Remote_IP and clears the highlight.
                    If z = "0.0.0.0" Or z = "127.0.0.1" Then
                        ' On this path the four octet boxes keep their previous contents. Only the
                        ' address box is reset.
                        MsgBox(z & " is not a valid address.", , "Input Error")
                        Child_Configure.txtRemoteIPAddr.Text = Hardware_Remote_IP
                        Child_Configure.txtRemoteIPAddr.BackColor = Color.White
                    ElseIf z = Nothing Then
                        ' In VB string comparison, z = Nothing is true both for an empty string
                        ' and for a null reference, so both reach this message.
                        MsgBox("Address cannot be nothing.", , "Input Error")
                        Child_Configure.txtRemoteIPAddr.Text = Hardware_Remote_IP
                        Child_Configure.txtRemoteIPAddr.BackColor = Color.White
                    Else
                        Child_Configure.txtRemoteIPAddr.Text = z
                        Dim sIP As String
                        sIP = z
                        Dim delimStr As String = "."
                        Dim delimiter As Char() = delimStr.ToCharArray()
                        ' res is typed Object, so res(0) to res(3) are resolved at run time as
                        ' indexes into the String array that Split returns.
                        Dim res As Object
                        ' Split must give at least four parts, otherwise res(3) throws and the
                        ' Catch reports it. By then, the address box and the first octet boxes
                        ' already hold the new text. Parts after the fourth are ignored.
                        res = sIP.Split(delimiter)
                        ' Empty parts survive Split. "10..1.2" puts an empty string in the second
                        ' octet box.
                        Child_Configure.txtSlimIP_Oct1.Text = res(0).ToString
                        Child_Configure.txtSlimIP_Oct2.Text = res(1).ToString
                        Child_Configure.txtSlimIP_Oct3.Text = res(2).ToString
                        Child_Configure.txtSlimIP_Oct4.Text = res(3).ToString
                        ' The octets are not range-checked in this case. Each one is checked only
                        ' when entered on its own through codes 249-252.
                        Child_Configure.txtSlimIP_Oct1.BackColor = Color.Yellow
                        Child_Configure.txtSlimIP_Oct2.BackColor = Color.Yellow
                        Child_Configure.txtSlimIP_Oct3.BackColor = Color.Yellow
                        Child_Configure.txtSlimIP_Oct4.BackColor = Color.Yellow
                    End If

                Case 236
                    ' An empty port restores Hardware_TCP_Port. Any other text is kept as typed,
                    ' with no range check here.
                    If z = Nothing Then
                        MsgBox("TCP Port cannot be nothing.", , "Input Error")
                        Child_Configure.txtTCPport.Text = Hardware_TCP_Port
                        Child_Configure.txtTCPport.BackColor = Color.White
                    Else
                        ' Codes 234-238 only update boxes. None of them writes Write_Map, raises a
                        ' Write_bits flag or saves a settings file.
                        Child_Configure.txtTCPport.Text = z
                    End If

                Case 237
                    ' An empty mask restores Hardware_Remote_SubNet. Any other text is split into
                    ' four octets, as for the remote IP.
                    If z = Nothing Then
                        MsgBox("Subnet mask cannot be nothing.", , "Input Error")
                        Child_Configure.txtRemoteSubnet.Text = Hardware_Remote_SubNet
                        Child_Configure.txtRemoteSubnet.BackColor = Color.White
                    Else
                        Child_Configure.txtRemoteSubnet.Text = z
                        Dim sIP As String
                        sIP = z
                        Dim delimStr As String = "."
                        Dim delimiter As Char() = delimStr.ToCharArray()
                        Dim res As Object
                        res = sIP.Split(delimiter)
                        Child_Configure.txtSubMsk_Oct1.Text = res(0).ToString
                        Child_Configure.txtSubMsk_Oct2.Text = res(1).ToString
                        Child_Configure.txtSubMsk_Oct3.Text = res(2).ToString
                        Child_Configure.txtSubMsk_Oct4.Text = res(3).ToString
                        Child_Configure.txtSubMsk_Oct1.BackColor = Color.Yellow
                        Child_Configure.txtSubMsk_Oct2.BackColor = Color.Yellow
                        Child_Configure.txtSubMsk_Oct3.BackColor = Color.Yellow
                        Child_Configure.txtSubMsk_Oct4.BackColor = Color.Yellow
                    End If

                Case 238

                    If z = "0.0.0.0" Or z = "127.0.0.1" Then
                        MsgBox(z & " is not a valid PLC address.", , "Input Error")
                        ' The previous PLC address is rebuilt from the four iPLC_Address parts.
                        Child_Configure.txtPLCIPAddr.Text = iPLC_Address(0).ToString & "." & iPLC_Address(1).ToString & "." & iPLC_Address(2).ToString & "." & iPLC_Address(3).ToString
                        Child_Configure.txtPLCIPAddr.BackColor = Color.White
                    ElseIf z = Nothing Then
                        MsgBox("PLC address cannot be nothing.", , "Input Error")
                        Child_Configure.txtPLCIPAddr.Text = iPLC_Address(0).ToString & "." & iPLC_Address(1).ToString & "." & iPLC_Address(2).ToString & "." & iPLC_Address(3).ToString
                        Child_Configure.txtPLCIPAddr.BackColor = Color.White
                    Else
                        Child_Configure.txtPLCIPAddr.Text = z
                        Dim sIP As String
                        sIP = z
                        Dim delimStr As String = "."
                        Dim delimiter As Char() = delimStr.ToCharArray()
                        Dim res As Object
                        ' Same four-part split as case 235, filling the PLC octet boxes.
                        res = sIP.Split(delimiter)
                        Child_Configure.txtPLCIP_Oct1.Text = res(0).ToString
                        Child_Configure.txtPLCIP_Oct2.Text = res(1).ToString
                        Child_Configure.txtPLCIP_Oct3.Text = res(2).ToString
                        Child_Configure.txtPLCIP_Oct4.Text = res(3).ToString
                        Child_Configure.txtPLCIP_Oct1.BackColor = Color.Yellow
                        Child_Configure.txtPLCIP_Oct2.BackColor = Color.Yellow
                        Child_Configure.txtPLCIP_Oct3.BackColor = Color.Yellow
                        Child_Configure.txtPLCIP_Oct4.BackColor = Color.Yellow
                    End If

                Case 239
                    Child_Configure.txtLogoutMinutes.Text = z
                    ' A value of 0, an empty entry or non-numeric text turns the logout timer off.
                    ' Any other value sets the interval in minutes.
                    If Val(z) = 0 Then
                        ' Disabling the timer leaves tmrLogout.Interval unchanged, so the previous
                        ' interval stays set but unused.
                        tmrLogout.Enabled = False
                        Write_Monitor_Window("Logout timer disabled")
                        Write_Log("Logout timer disabled")
                    Else
                        ' Example: 15 minutes gives 60000 * 15 = 900000 ms. The product is a
                        ' Double converted to the Integer Interval, and a value too large for
                        ' Integer throws and is reported by the Catch before the timer is enabled.
                        tmrLogout.Interval = 60000I * Val(z)
                        ' A fractional entry is accepted. 0.5 gives an interval of 30000 ms and is
                        ' logged as 0.5 minutes.
                        tmrLogout.Enabled = True
                        Write_Monitor_Window("Logout timer changed to " & z & " minutes")
                        Write_Log("Logout timer changed to " & z & " minutes")
                    End If
                    ' The software settings file is written in both branches, so a disabled timer
                    ' is saved too.
                    Child_Configure.WriteSoftwareINI()
                    Child_Configure.txtLogoutMinutes.BackColor = Color.White

                ' Only the box text changes here. Nothing is validated, saved or queued.
                Case 240
                    Child_Configure.txtPNTCPport.Text = z
                Case 241
                    ' The accepted range is 1-25000. A rejected entry restores Software_Sig_Limit
                    ' and saves nothing.
                    If Val(z) > 0 And Val(z) < 25001 Then
                        ' The box is updated before WriteSoftwareINI runs, and this case never
                        ' assigns Software_Sig_Limit itself. Fractional entries such as 0.5 and
                        ' 25000.5 pass the range test.
                        Child_Configure.txtSigLimit.Text = z
                        Child_Configure.WriteSoftwareINI()
                        Write_Monitor_Window("Signature limit changed to " & z)
                        Write_Log("Signature limit changed to " & z)
                        ' Values above 5000 are still saved; the message is only a warning.
                        If Val(z) > 5000 Then
                            MsgBox("Setting a high limit may adversely" & vbNewLine & "affect computer performance.", , "Notice")
                        End If
                    Else
                        MsgBox("Entered value must be between 1 and 25,000.", , "Input Error")
                        Child_Configure.txtSigLimit.Text = Software_Sig_Limit.ToString
                    End If
                    Child_Configure.txtSigLimit.BackColor = Color.White




                Case 242
                    Child_Configure.txtGatewayAddr.Text = z
                    If Val(z) = 0 Then
                        z = "0.0.0.0"
                    End If

                    Dim sTemp As String
                    sTemp = z
                    Dim delimStr As String = "."
                    Dim delimiter As Char() = delimStr.ToCharArray()
                    Dim res As Object
                    ' A non-empty entry must have at least four parts, or res(3) throws into the
                    ' Catch.
                    res = sTemp.Split(delimiter)
                    Child_Configure.txtGateway_Oct1.Text = res(0).ToString
                    Child_Configure.txtGateway_Oct2.Text = res(1).ToString
                    Child_Configure.txtGateway_Oct3.Text = res(2).ToString
                    Child_Configure.txtGateway_Oct4.Text = res(3).ToString
                    Child_Configure.txtGateway_Oct1.BackColor = Color.Yellow
                    Child_Configure.txtGateway_Oct2.BackColor = Color.Yellow
                    Child_Configure.txtGateway_Oct3.BackColor = Color.Yellow
                    Child_Configure.txtGateway_Oct4.BackColor = Color.Yellow
                Case 243
                    ' Zero (after rounding to hundredths), empty, and anything from 1000 up are
                    ' refused before any box changes, so the previous ratio stays displayed and
                    ' nothing is queued.
                    If Math.Round(Val(z), 2) = 0 Or z = Nothing Then
                        MessageBox.Show("Turns Ratio Cannot Be Zero or Nothing", "Invalid Entry",
                                       MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub

                    ElseIf Val(z) >= 1000 Then
                        MessageBox.Show("Turns Ratio Must Be Less Than 1000.00", "Invalid Entry",
                                       MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub

                    End If
                    ' The ratio is rounded to two decimals before anything else uses it. The lines
                    ' below read the rounded value back from the box.
                    Child_Configure.txtTurnsRatio.Text = Math.Round(Val(z), 2)
                    Dim dtemp1 As Double = 0
                    Dim dtemp2 As Double = 0
                    Dim itemp3 As Integer = 0
                    Dim itemp4 As Integer = 0
                    Dim dTurnsRatio As Double
                    dTurnsRatio = Val(Child_Configure.txtTurnsRatio.Text)

                    ' The ratio is packed into one integer: the whole part shifted left 8 bits,
                    ' plus the hundredths. Example: 12.34 gives 12 and 34, packed as (12 << 8) +
                    ' 34 = 3106. The largest accepted value, 999.99, gives 999 * 256 + 99 =
                    ' 255843. Hundredths never exceed 99, so they fit in the low 8 bits.
                    dtemp1 = Fix(dTurnsRatio)

                    ' Fix has already removed the fraction, so Int here only turns the whole part
                    ' into the Integer itemp3.
                    itemp3 = Int(dtemp1)

                    dtemp2 = dTurnsRatio - dtemp1
                    ' The fraction is rounded again because the subtraction leaves a
                    ' floating-point remainder. For example, 12.34 - 12 is slightly below 0.34.
                    itemp4 = Math.Round(dtemp2, 2) * 100
                    ' The map entry is filled before the flag is raised, so whatever acts on
                    ' Write_bits(81) finds the new value in place. The same order is kept in every
                    ' case that queues a write.
                    Write_Map(4, 6) = (itemp3 << 8) + itemp4
                    Write_bits(81) = True
                    ' No log line is written for a turns-ratio change. The white background is the
                    ' only sign on the form that the value was queued.
                    Child_Configure.txtTurnsRatio.BackColor = Color.White

                Case 244
                    ' Same checks as case 235, applied to ChooseCommsSetup. A valid entry fills
                    ' the octet boxes without marking them yellow.
                    If z = "0.0.0.0" Or z = "127.0.0.1" Then
                        MsgBox(z & " is not a valid address.", , "Input Error")
                        ChooseCommsSetup.txtRemoteIPAddr.Text = Hardware_Remote_IP
                        ChooseCommsSetup.txtRemoteIPAddr.BackColor = Color.White
                    ElseIf z = Nothing Then
                        MsgBox("Address cannot be nothing.", , "Input Error")
                        ChooseCommsSetup.txtRemoteIPAddr.Text = Hardware_Remote_IP
                        ChooseCommsSetup.txtRemoteIPAddr.BackColor = Color.White
                    Else
                        ChooseCommsSetup.txtRemoteIPAddr.Text = z
                        Dim sIP As String
                        sIP = z
                        Dim delimStr As String = "."
                        Dim delimiter As Char() = delimStr.ToCharArray()
                        Dim res As Object
                        ' These octet boxes are the same ones that codes 265-268 edit one at a
                        ' time.
                        res = sIP.Split(delimiter)
                        ChooseCommsSetup.txtSlimIP_Oct1.Text = res(0).ToString
                        ChooseCommsSetup.txtSlimIP_Oct2.Text = res(1).ToString
                        ChooseCommsSetup.txtSlimIP_Oct3.Text = res(2).ToString
                        ChooseCommsSetup.txtSlimIP_Oct4.Text = res(3).ToString
                    End If

                Case 245
                    ' Same as case 236, for ChooseCommsSetup.
                    If z = Nothing Then
                        MsgBox("TCP Port cannot be nothing.", , "Input Error")
                        ChooseCommsSetup.txtTCPport.Text = Hardware_TCP_Port
                        ChooseCommsSetup.txtTCPport.BackColor = Color.White
                    Else
                        ChooseCommsSetup.txtTCPport.Text = z
                    End If

                Case 246
                    ' Same as case 237, for ChooseCommsSetup, with no yellow marking.
                    If z = Nothing Then
                        MsgBox("Subnet mask cannot be nothing.", , "Input Error")
                        ChooseCommsSetup.txtRemoteSubnet.Text = Hardware_Remote_SubNet
                        ChooseCommsSetup.txtRemoteSubnet.BackColor = Color.White
                    Else
                        ChooseCommsSetup.txtRemoteSubnet.Text = z
                        Dim sIP As String
                        sIP = z
                        Dim delimStr As String = "."
                        Dim delimiter As Char() = delimStr.ToCharArray()
                        Dim res As Object
                        ' These subnet octet boxes are the ones that codes 269-272 edit singly.
                        res = sIP.Split(delimiter)
                        ChooseCommsSetup.txtSubMsk_Oct1.Text = res(0).ToString
                        ChooseCommsSetup.txtSubMsk_Oct2.Text = res(1).ToString
                        ChooseCommsSetup.txtSubMsk_Oct3.Text = res(2).ToString
                        ChooseCommsSetup.txtSubMsk_Oct4.Text = res(3).ToString
                    End If
                Case 247
                    ChooseCommsSetup.txtGatewayAddr.Text = z
                    If Val(z) = 0 Then
                        z = "0.0.0.0"
                    End If

                    Dim sTemp As String
                    sTemp = z
                    Dim delimStr As String = "."
                    Dim delimiter As Char() = delimStr.ToCharArray()
                    Dim res As Object
                    ' Same zero rule as code 242. These octet boxes are the ones that codes
                    ' 273-276 edit singly, and their colour is left unchanged.
                    res = sTemp.Split(delimiter)
                    ChooseCommsSetup.txtGateway_Oct1.Text = res(0).ToString
                    ChooseCommsSetup.txtGateway_Oct2.Text = res(1).ToString
                    ChooseCommsSetup.txtGateway_Oct3.Text = res(2).ToString
                    ChooseCommsSetup.txtGateway_Oct4.Text = res(3).ToString
                Case 248
                    ' Only the box text changes for the desired angle. Nothing is validated,
                    ' queued or logged.
                    Child_Configure.txtDesiredAngle.Text = z


                Case 249, 250, 251, 252, 265, 266, 267, 268

                    ' These locals are declared inside the Case block, so each of the four octet
                    ' groups below has its own copies with the same names.
                    Dim sNegotiables As String
                    Dim sTemp As String
                    Dim sTemp2 As String
                    Dim sFlag As Boolean
                    Dim o As Integer
                    Dim txtTemp As System.Windows.Forms.TextBox
                    Dim iTemp As Integer

                    ' Only digits are allowed, so a sign, decimal point or space sets sFlag. Val
                    ' alone would read "12a" as 12, which is why every character is scanned.
                    sNegotiables = "1234567890"
                    sTemp = z
                    sFlag = False
                    o = 0

                    ' y picks the octet box, and o is its position 0-3, used to restore the stored
                    ' octet on error. Codes 249-252 edit Child_Configure and 265-268 edit
                    ' ChooseCommsSetup. The final Else handles 268.
                    If y = 249 Then
                        txtTemp = Child_Configure.txtSlimIP_Oct1
                        o = 0
                    ElseIf y = 250 Then
                        txtTemp = Child_Configure.txtSlimIP_Oct2
                        o = 1
                    ElseIf y = 251 Then
                        txtTemp = Child_Configure.txtSlimIP_Oct3
                        o = 2
                    ElseIf y = 252 Then
                        txtTemp = Child_Configure.txtSlimIP_Oct4
                        o = 3

                    ElseIf y = 265 Then
                        txtTemp = ChooseCommsSetup.txtSlimIP_Oct1
                        o = 0
                    ElseIf y = 266 Then
                        txtTemp = ChooseCommsSetup.txtSlimIP_Oct2
                        o = 1
                    ElseIf y = 267 Then
                        txtTemp = ChooseCommsSetup.txtSlimIP_Oct3
                        o = 2
                    Else
                        txtTemp = ChooseCommsSetup.txtSlimIP_Oct4
                        o = 3
                    End If

                    ' Each character is taken with Substring(iTemp, 1) and looked up in
                    ' sNegotiables, and the loop stops at the first character not found. If z is a
                    ' null reference rather than an empty string, sTemp.Length throws, and the
                    ' Catch reports it before any test below.
                    For iTemp = 0 To sTemp.Length - 1
                        sTemp2 = sTemp.Substring(iTemp, 1)
                        If Not sNegotiables.Contains(sTemp2) Then
                            sFlag = True
                            Exit For
                        End If
                    Next

                    ' Tests run in this order: above 255, then empty, then non-digit. A refused
                    ' entry restores the octet from Hardware_Rem_IP_Oct(o) and clears the
                    ' highlight. An empty entry skips the scan loop and is caught by the Nothing
                    ' test.
                    If Val(z) > 255 Then
                        ' Because of this order, "300x" gets the range message rather than the
                        ' digit message, since Val reads it as 300. "12a" passes the range test
                        ' and then fails the digit scan.
                        MsgBox("Invalid value. Must be 0 - 255.", , "Input Error")
                        txtTemp.Text = Hardware_Rem_IP_Oct(o).ToString
                        txtTemp.BackColor = Color.White
                    ElseIf z = Nothing Then
                        MsgBox("Value cannot be nothing.", , "Input Error")
                        txtTemp.Text = Hardware_Rem_IP_Oct(o).ToString
                        txtTemp.BackColor = Color.White
                    ElseIf sFlag = True Then
                        MsgBox("Enter only numerical characters.", , "Input Error")
                        txtTemp.Text = Hardware_Rem_IP_Oct(o).ToString
                        txtTemp.BackColor = Color.White
                    Else
                        ' An accepted octet is shown exactly as typed, so "007" stays 007. It is
                        ' not stored in Hardware_Rem_IP_Oct or queued here, and the box colour is
                        ' left as it was.
                        txtTemp.Text = z
                    End If

                Case 253, 254, 255, 256, 269, 270, 271, 272

                    Dim sNegotiables As String
                    Dim sTemp As String
                    Dim sTemp2 As String
                    Dim sFlag As Boolean
                    Dim o As Integer
                    Dim txtTemp As System.Windows.Forms.TextBox
                    Dim iTemp As Integer

                    sNegotiables = "1234567890"
                    sTemp = z
                    sFlag = False
                    o = 0

                    ' Same validation as the remote IP octets. Codes 253-256 edit Child_Configure
                    ' and 269-272 edit ChooseCommsSetup, and refused entries restore from
                    ' Hardware_Rem_SM_Oct.
                    If y = 253 Then
                        txtTemp = Child_Configure.txtSubMsk_Oct1
                        o = 0
                    ElseIf y = 254 Then
                        txtTemp = Child_Configure.txtSubMsk_Oct2
                        o = 1
                    ElseIf y = 255 Then
                        txtTemp = Child_Configure.txtSubMsk_Oct3
                        o = 2
                    ElseIf y = 256 Then
                        txtTemp = Child_Configure.txtSubMsk_Oct4
                        o = 3
                    ElseIf y = 269 Then
                        txtTemp = ChooseCommsSetup.txtSubMsk_Oct1
                        o = 0
                    ElseIf y = 270 Then
                        txtTemp = ChooseCommsSetup.txtSubMsk_Oct2
                        o = 1
                    ElseIf y = 271 Then
                        txtTemp = ChooseCommsSetup.txtSubMsk_Oct3
                        o = 2
                    Else
                        txtTemp = ChooseCommsSetup.txtSubMsk_Oct4
                        o = 3
                    End If

                    For iTemp = 0 To sTemp.Length - 1
                        sTemp2 = sTemp.Substring(iTemp, 1)
                        If Not sNegotiables.Contains(sTemp2) Then
                            sFlag = True
                            Exit For
                        End If
                    Next

                    If Val(z) > 255 Then
                        MsgBox("Invalid value. Must be 0 - 255.", , "Input Error")
                        txtTemp.Text = Hardware_Rem_SM_Oct(o).ToString
                        txtTemp.BackColor = Color.White
                    ElseIf z = Nothing Then
                        MsgBox("Value cannot be nothing.", , "Input Error")
                        txtTemp.Text = Hardware_Rem_SM_Oct(o).ToString
                        txtTemp.BackColor = Color.White
                    ElseIf sFlag = True Then
                        MsgBox("Enter only numerical characters.", , "Input Error")
                        txtTemp.Text = Hardware_Rem_SM_Oct(o).ToString
                        txtTemp.BackColor = Color.White
                    Else
                        ' As with the IP octets, an accepted mask octet only fills the box.
                        ' Hardware_Rem_SM_Oct keeps the value that later rejections restore.
                        txtTemp.Text = z
                    End If


                Case 257, 258, 259, 260, 273, 274, 275, 276

                    Dim sNegotiables As String
                    Dim sTemp As String
                    Dim sTemp2 As String
                    Dim sFlag As Boolean
                    Dim o As Integer
                    Dim txtTemp As System.Windows.Forms.TextBox
                    Dim iTemp As Integer

                    sNegotiables = "1234567890"
                    sTemp = z
                    sFlag = False
                    o = 0

                    ' Same validation for the gateway octets. Codes 257-260 edit Child_Configure
                    ' and 273-276 edit ChooseCommsSetup, and refused entries restore from
                    ' Hardware_Rem_GW_Oct.
                    If y = 257 Then
                        txtTemp = Child_Configure.txtGateway_Oct1
                        o = 0
                    ElseIf y = 258 Then
                        txtTemp = Child_Configure.txtGateway_Oct2
                        o = 1
                    ElseIf y = 259 Then
                        txtTemp = Child_Configure.txtGateway_Oct3
                        o = 2
                    ElseIf y = 260 Then
                        txtTemp = Child_Configure.txtGateway_Oct4
                        o = 3
                    ElseIf y = 273 Then
                        txtTemp = ChooseCommsSetup.txtGateway_Oct1
                        o = 0
                    ElseIf y = 274 Then
                        txtTemp = ChooseCommsSetup.txtGateway_Oct2
                        o = 1
                    ElseIf y = 275 Then
                        txtTemp = ChooseCommsSetup.txtGateway_Oct3
                        o = 2
                    Else
                        txtTemp = ChooseCommsSetup.txtGateway_Oct4
                        o = 3

                    End If

                    For iTemp = 0 To sTemp.Length - 1
                        sTemp2 = sTemp.Substring(iTemp, 1)
                        If Not sNegotiables.Contains(sTemp2) Then
                            sFlag = True
                            Exit For
                        End If
                    Next

                    ' This group has no empty-entry test. An empty entry passes both checks, and
                    ' the box is left blank.
                    If Val(z) > 255 Then
                        MsgBox("Invalid value. Must be 0 - 255.", , "Input Error")
                        txtTemp.Text = Hardware_Rem_GW_Oct(o).ToString
                        txtTemp.BackColor = Color.White
                    ElseIf sFlag = True Then
                        MsgBox("Enter only numerical characters.", , "Input Error")
                        txtTemp.Text = Hardware_Rem_GW_Oct(o).ToString
                        txtTemp.BackColor = Color.White
                    Else
                        txtTemp.Text = z
                    End If

                Case 261, 262, 263, 264

                    Dim sNegotiables As String
                    Dim sTemp As String
                    Dim sTemp2 As String
                    Dim sFlag As Boolean
                    Dim o As Integer
                    Dim txtTemp As System.Windows.Forms.TextBox
                    Dim iTemp As Integer

                    sNegotiables = "1234567890"
                    sTemp = z
                    sFlag = False
                    o = 0

                    ' PLC octets exist only on Child_Configure. Refused entries restore from
                    ' iPLC_Address(o).
                    If y = 261 Then
                        txtTemp = Child_Configure.txtPLCIP_Oct1
                        o = 0
                    ElseIf y = 262 Then
                        txtTemp = Child_Configure.txtPLCIP_Oct2
                        o = 1
                    ElseIf y = 263 Then
                        txtTemp = Child_Configure.txtPLCIP_Oct3
                        o = 2
                    Else
                        txtTemp = Child_Configure.txtPLCIP_Oct4
                        o = 3
                    End If

                    For iTemp = 0 To sTemp.Length - 1
                        sTemp2 = sTemp.Substring(iTemp, 1)
                        If Not sNegotiables.Contains(sTemp2) Then
                            sFlag = True
                            Exit For
                        End If
                    Next

                    If Val(z) > 255 Then
                        MsgBox("Invalid value. Must be 0 - 255.", , "Input Error")
                        txtTemp.Text = iPLC_Address(o).ToString
                        txtTemp.BackColor = Color.White
                    ElseIf z = Nothing Then
                        MsgBox("Value cannot be nothing.", , "Input Error")
                        txtTemp.Text = iPLC_Address(o).ToString
                        txtTemp.BackColor = Color.White
                    ElseIf sFlag = True Then
                        MsgBox("Enter only numerical characters.", , "Input Error")
                        txtTemp.Text = iPLC_Address(o).ToString
                        txtTemp.BackColor = Color.White
                    Else
                        ' An accepted PLC octet only changes the box. iPLC_Address is left as it
                        ' was, so a later rejection still restores the older stored octet.
                        txtTemp.Text = z
                    End If

            End Select
        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown to the operator. Boxes
            ' changed before the failure keep their new text.
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
