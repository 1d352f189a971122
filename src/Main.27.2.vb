' Refreshes a checkout screen and a bypass screen from the Map register table, indexed as
' Map(channel, register). The checkout update turns ten channels' raw readings into scaled numbers
' and unpacks bit flags from Map(2, 7). It then takes a function code from the upper byte of
' Map(9, 5) and recolours the child form's buttons and indicators for that code. The bypass path
' unpacks four registers per channel into Alarm_Status flags before calling
' Load_Bypass_Appearance. Neither path changes Map, so both can be called again to poll fresh
' values.
Partial Class Main
    Inherits System.Windows.Forms.Form

#Region "Alnolor Checkout"

#End Region

    ''' <summary>
    ''' Rebuilds every value and colour on Child_Checkout from the current Map contents on each
    ''' call, keeping nothing between calls except bCaptureMode and whatever colours the case
    ''' branches leave on controls they do not touch.
    ''' </summary>
    Public Sub Update_Alnolor_Checkout_Screen()

        ' A failing statement, such as an out-of-range Map index or a bad text conversion, is
        ' skipped and the rest of the screen still refreshes, so one bad reading does not blank
        ' the others.
        On Error Resume Next

        ' Raw register 35 is offset by 32768 + 1024 = 33792, scaled by register 21 over 1024, then
        ' divided by 10 ^ Hardware_DP_Int and rounded to that many places. For example, with raw
        ' 34304, register 21 = 5000 and DP = 2: (34304 - 33792) = 512, 512 * 5000 / 1024 = 2500,
        ' 2500 / 100 = 25.00. A raw value of 33792 shows zero, and raw values below it show
        ' negative numbers. The next nine lines repeat this for channels 1 to 9.
        Child_Checkout.Track0.Text = Math.Round((Map(0, 35) - 32768 - 1024) * Map(0, 21) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)
        Child_Checkout.Track1.Text = Math.Round((Map(1, 35) - 32768 - 1024) * Map(1, 21) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)
        Child_Checkout.Track2.Text = Math.Round((Map(2, 35) - 32768 - 1024) * Map(2, 21) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)
        Child_Checkout.Track3.Text = Math.Round((Map(3, 35) - 32768 - 1024) * Map(3, 21) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)
        Child_Checkout.Track4.Text = Math.Round((Map(4, 35) - 32768 - 1024) * Map(4, 21) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)
        Child_Checkout.Track5.Text = Math.Round((Map(5, 35) - 32768 - 1024) * Map(5, 21) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)
        Child_Checkout.Track6.Text = Math.Round((Map(6, 35) - 32768 - 1024) * Map(6, 21) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)
        Child_Checkout.Track7.Text = Math.Round((Map(7, 35) - 32768 - 1024) * Map(7, 21) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)
        Child_Checkout.Track8.Text = Math.Round((Map(8, 35) - 32768 - 1024) * Map(8, 21) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)
        Child_Checkout.Track9.Text = Math.Round((Map(9, 35) - 32768 - 1024) * Map(9, 21) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_Int)


        ' Shows register 21 with only the decimal shift and no rounding, so 5000 with DP = 2 shows
        ' 50. This is the same factor the track lines above use as their full-scale multiplier.
        Child_Checkout.Capacity0.Text = (Map(0, 21) / (10 ^ Hardware_DP_Int))
        Child_Checkout.Capacity1.Text = (Map(1, 21) / (10 ^ Hardware_DP_Int))
        Child_Checkout.Capacity2.Text = (Map(2, 21) / (10 ^ Hardware_DP_Int))
        Child_Checkout.Capacity3.Text = (Map(3, 21) / (10 ^ Hardware_DP_Int))
        Child_Checkout.Capacity4.Text = (Map(4, 21) / (10 ^ Hardware_DP_Int))
        Child_Checkout.Capacity5.Text = (Map(5, 21) / (10 ^ Hardware_DP_Int))
        Child_Checkout.Capacity6.Text = (Map(6, 21) / (10 ^ Hardware_DP_Int))
        Child_Checkout.Capacity7.Text = (Map(7, 21) / (10 ^ Hardware_DP_Int))
        Child_Checkout.Capacity8.Text = (Map(8, 21) / (10 ^ Hardware_DP_Int))
        Child_Checkout.Capacity9.Text = (Map(9, 21) / (10 ^ Hardware_DP_Int))

        ' Unpacks the low 16 bits of Map(2, 7) into bCaptureMode(0..15), least significant bit
        ' first.
        iDummy_Map = Map(2, 7)

        For ILoopByte = 0 To 15
            ' Oddness is tested by comparing the halved value with its integer part. For example,
            ' 5 / 2 = 2.5 differs from Int = 2, so bit 0 is set, while 4 gives 2 and 2, so bit 0
            ' is clear. Both branches shift right so the next bit moves into position. For
            ' example, 6 (binary 110) yields False, True, True.
            Ans_Dec = iDummy_Map / 2
            Ans_Int = Int(iDummy_Map / 2)
            If Ans_Dec <> Ans_Int Then
                bCaptureMode(ILoopByte) = True

                iDummy_Map = iDummy_Map >> 1
            Else
                bCaptureMode(ILoopByte) = False

                iDummy_Map = iDummy_Map >> 1

            End If
        Next ILoopByte

        ' Masks off the low byte and shifts the high byte down, so &H0A05 becomes &H0A00 and then
        ' 10, which selects the inputs branch below.
        CaptureMode_Checkout = Map(9, 5) And &HFF00
        CaptureMode_Checkout = CaptureMode_Checkout >> 8

        ' Shows the raw function code so the operator can see which branch is active, including
        ' codes that fall to Case Else.
        Child_Checkout.FunctionDisp.Text = CaptureMode_Checkout

        'Perform Checkout function based on 2 bytes
        Select Case CaptureMode_Checkout
            ' Codes 7, 8 and 9 each highlight exactly one of the three communication buttons in
            ' orange, reset the other four buttons to Control and disable both indicator groups.
            Case 7
                Child_Checkout.btn_UARTd.BackColor = Color.Orange
                Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.gbOutputs.Enabled = False
                Child_Checkout.gbInputs.Enabled = False
            Case 8
                Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_UARTc.BackColor = Color.Orange
                Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.gbOutputs.Enabled = False
                Child_Checkout.gbInputs.Enabled = False
            Case 9
                Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_RS485.BackColor = Color.Orange
                Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.gbOutputs.Enabled = False
                Child_Checkout.gbInputs.Enabled = False
            Case 10
                Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnInputsTest.BackColor = Color.Orange
                Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                ' Only this branch enables the inputs group. The IN indicators are recoloured only
                ' while the code is 10, so under other codes they keep their last colours.
                Child_Checkout.gbInputs.Enabled = True
                Child_Checkout.gbOutputs.Enabled = False


                ' Register 4 of channel 1 holds one bit per input, bit 0 for IN1 up to bit 9 for
                ' IN10. Each bit is tested and then shifted out, so the bit order must match the
                ' button order. For example, a value of 5 lights IN1 and IN3 green.
                Dim iInput_Map As Integer = Map(1, 4) 'Status Reg

                If (iInput_Map And 1) <> 0 Then 'IN1
                    Child_Checkout.btnIN1.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN1.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

                iInput_Map = iInput_Map >> 1 'Remove the first bit

                If (iInput_Map And 1) <> 0 Then 'IN2
                    Child_Checkout.btnIN2.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN2.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

                iInput_Map = iInput_Map >> 1 'Remove the first bit

                If (iInput_Map And 1) <> 0 Then 'IN3
                    Child_Checkout.btnIN3.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN3.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

                iInput_Map = iInput_Map >> 1 'Remove the first bit

                If (iInput_Map And 1) <> 0 Then 'IN4
                    Child_Checkout.btnIN4.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN4.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

                iInput_Map = iInput_Map >> 1 'Remove the first bit

                If (iInput_Map And 1) <> 0 Then 'IN5
                    Child_Checkout.btnIN5.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN5.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

                iInput_Map = iInput_Map >> 1 'Remove the first bit

                If (iInput_Map And 1) <> 0 Then 'IN6
                    Child_Checkout.btnIN6.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN6.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

                iInput_Map = iInput_Map >> 1 'Remove the first bit

                If (iInput_Map And 1) <> 0 Then 'IN7
                    Child_Checkout.btnIN7.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN7.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

                iInput_Map = iInput_Map >> 1 'Remove the first bit

                If (iInput_Map And 1) <> 0 Then 'IN8
                    Child_Checkout.btnIN8.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN8.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

                iInput_Map = iInput_Map >> 1 'Remove the first bit

                If (iInput_Map And 1) <> 0 Then 'IN9
                    Child_Checkout.btnIN9.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN9.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

                iInput_Map = iInput_Map >> 1 'Remove the first bit

                If (iInput_Map And 1) <> 0 Then 'IN10
                    Child_Checkout.btnIN10.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN10.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If
            ' Code 11 is the mirror of code 10 for outputs. It enables only the outputs group and
            ' recolours OUT1 to OUT3, which otherwise keep their last colours.
            Case 11
                Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnOutputsTest.BackColor = Color.Orange
                Child_Checkout.gbInputs.Enabled = False
                Child_Checkout.gbOutputs.Enabled = True

                'Clear Lower Byte of the working register
                Dim iOutput_Map As Integer = Map(2, 4) >> 8 'Output Reg: Upper Byte

                ' After the shift by 8, bits 8, 9 and 10 of Map(2, 4) drive OUT1, OUT2 and OUT3.
                ' For example, &H0500 lights OUT1 and OUT3.
                If (iOutput_Map And 1) <> 0 Then 'OUT1
                    Child_Checkout.btnOUT1.BackColor = Color.Green
                Else
                    Child_Checkout.btnOUT1.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

                iOutput_Map = iOutput_Map >> 1 'Remove the first bit

                If (iOutput_Map And 1) <> 0 Then 'OUT2
                    Child_Checkout.btnOUT2.BackColor = Color.Green
                Else
                    Child_Checkout.btnOUT2.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

                iOutput_Map = iOutput_Map >> 1 'Remove the first bit

                If (iOutput_Map And 1) <> 0 Then 'OUT3
                    Child_Checkout.btnOUT3.BackColor = Color.Green
                Else
                    Child_Checkout.btnOUT3.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

            ' Codes 31, 23, 21, 22 and 15 perform the same reset as Case Else: all five buttons go
            ' to Control and both groups are disabled.
            Case 31
                Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.gbOutputs.Enabled = False
                Child_Checkout.gbInputs.Enabled = False
            Case 23
                Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.gbOutputs.Enabled = False
                Child_Checkout.gbInputs.Enabled = False
            Case 21
                Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.gbOutputs.Enabled = False
                Child_Checkout.gbInputs.Enabled = False
            Case 22
                Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.gbOutputs.Enabled = False
                Child_Checkout.gbInputs.Enabled = False
            Case 15
                Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.gbOutputs.Enabled = False
                Child_Checkout.gbInputs.Enabled = False
            Case Else
                Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.gbOutputs.Enabled = False
                Child_Checkout.gbInputs.Enabled = False
        End Select

        ' Bit 1 of Map(2, 7), as unpacked above, is the only capture flag read here. It sets both
        ' the text and the colour of the track mode button, independent of the function code.
        If bCaptureMode(1) = True Then
            Child_Checkout.btnTrackMode.Text = "Track Mode Enabled"
            Child_Checkout.btnTrackMode.BackColor = Color.Orange
        Else
            Child_Checkout.btnTrackMode.Text = "Enter Track Mode"
            Child_Checkout.btnTrackMode.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If

    End Sub
    ''' <summary>
    ''' Refreshes the bypass screen by delegating all work to Load_Bypass_Settings.
    ''' </summary>
    Public Sub Update_Config_Bypass_Screen()

        Load_Bypass_Settings()

    End Sub
    ''' <summary>
    ''' Fills Alarm_Status(channel, row, bit) from Map and then hands off to Load_Bypass_Appearance,
    ''' so the appearance step always sees flags from this pass. As with the checkout update, a
    ''' failing statement is skipped, and any entry it would have set keeps its previous value.
    ''' </summary>
    Public Sub Load_Bypass_Settings()

        On Error Resume Next

        ' The upper bound is inclusive, so iNum_Channels + 1 channels are read, starting at
        ' channel 0.
        For iChannel_Bypass_Loop = 0 To Global.Zenletro.Global_Variables.iNum_Channels

            ' Each row index picks one source register: row 0 reads register 18, row 1 reads 19,
            ' row 2 reads 46 and row 3 reads 47.
            For iRow_Bypass_Loop = 0 To 3
                Select Case iRow_Bypass_Loop

                    Case 0
                        iDummy_Map = Map(iChannel_Bypass_Loop, 18)

                        ' Takes bits 0 to 10, eleven flags per row, least significant first, using
                        ' the same halving test as the checkout unpack. For example, a register
                        ' value of 3 sets flags 0 and 1 and clears flags 2 to 10. Bits above 10
                        ' are ignored.
                        For ILoopByte = 0 To 10
                            Ans_Dec = iDummy_Map / 2
                            Ans_Int = Int(iDummy_Map / 2)
                            If Ans_Dec <> Ans_Int Then
                                Alarm_Status(iChannel_Bypass_Loop, 0, ILoopByte) = True

                                iDummy_Map = iDummy_Map >> 1
                            Else
                                Alarm_Status(iChannel_Bypass_Loop, 0, ILoopByte) = False

                                iDummy_Map = iDummy_Map >> 1

                            End If
                        Next ILoopByte

                    Case 1
                        iDummy_Map = Map(iChannel_Bypass_Loop, 19)

                        For ILoopByte = 0 To 10
                            Ans_Dec = iDummy_Map / 2
                            Ans_Int = Int(iDummy_Map / 2)
                            If Ans_Dec <> Ans_Int Then
                                Alarm_Status(iChannel_Bypass_Loop, 1, ILoopByte) = True

                                iDummy_Map = iDummy_Map >> 1
                            Else
                                Alarm_Status(iChannel_Bypass_Loop, 1, ILoopByte) = False

                                iDummy_Map = iDummy_Map >> 1

                            End If
                        Next ILoopByte

                    Case 2
                        ' Rows 2 and 3 come from registers 46 and 47, not 20 and 21. The row index
                        ' in Alarm_Status stays 2 and 3, so the mapping lives only in these Case
                        ' branches.
                        iDummy_Map = Map(iChannel_Bypass_Loop, 46)


                        For ILoopByte = 0 To 10
                            Ans_Dec = iDummy_Map / 2
                            Ans_Int = Int(iDummy_Map / 2)
                            If Ans_Dec <> Ans_Int Then
                                Alarm_Status(iChannel_Bypass_Loop, 2, ILoopByte) = True

                                iDummy_Map = iDummy_Map >> 1
                            Else
                                Alarm_Status(iChannel_Bypass_Loop, 2, ILoopByte) = False

                                iDummy_Map = iDummy_Map >> 1

                            End If
                        Next ILoopByte

                    Case 3
                        iDummy_Map = Map(iChannel_Bypass_Loop, 47)

                        For ILoopByte = 0 To 10
                            Ans_Dec = iDummy_Map / 2
                            Ans_Int = Int(iDummy_Map / 2)
                            If Ans_Dec <> Ans_Int Then
                                Alarm_Status(iChannel_Bypass_Loop, 3, ILoopByte) = True

                                iDummy_Map = iDummy_Map >> 1
                            Else
                                Alarm_Status(iChannel_Bypass_Loop, 3, ILoopByte) = False

                                iDummy_Map = iDummy_Map >> 1

                            End If
                        Next ILoopByte

                    ' The row loop only spans 0 to 3, so this branch is not reached.
                    Case Else

                End Select
            Next iRow_Bypass_Loop

        Next iChannel_Bypass_Loop

        ' Runs once after every channel and row has been unpacked, rather than inside the loops,
        ' so it reads a complete Alarm_Status set.
        Load_Bypass_Appearance()


    End Sub
End Class
