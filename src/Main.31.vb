' Refreshes two child screens from device values already held in shared variables; it does no I/O
' of its own. Update_Alnolor_Checkout_Screen scales raw track readings and capacities for display,
' unpacks two packed mode bytes into the shared bCaptureMode flags, and uses the high byte of
' map_DiagMode to pick which test button is highlighted and which input or output group shows live
' bits. Update_Config_Bypass_Screen runs a legacy update step only when bRev2 is False, then
' always loads bypass settings. The checkout method writes the shared iDummy_Map, Ans_Dec,
' Ans_Int, bCaptureMode and CaptureMode_Checkout as it goes.
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Threading.Thread
Imports ZenleTro.Global_Variables

Partial Public Class Main
    Inherits Form

#Region "Update functions"


    ''' <summary>
    ''' Rebuilds the whole checkout screen from current shared values on every call. Nothing is
    ''' cached between calls, so repeated calls simply overwrite the controls with the latest data.
    ''' </summary>
    Public Sub Update_Alnolor_Checkout_Screen()
        ' Any runtime error, such as an index outside an array or an uncreated child form,
        ' silently skips that statement and continues. The screen can end up partly updated with
        ' no error shown.
        On Error Resume Next

        ' Each raw reading has an offset of 32768 + 1024 = 33792 removed, is scaled by capacity /
        ' 1024, and is shifted by Hardware_DP_Int decimal places. Example: raw 34816, capacity
        ' 5000, DP 2 gives 1024 * 5000 / 1024 = 5000, then 5000 / 100 = 50. A raw value of exactly
        ' 33792 shows 0, and anything lower shows a negative value.
        Child_Checkout.Track0.Text = Math.Round((map_TrackTons(0) - 32768 - 1024) * map_Capacity(0) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)

        Child_Checkout.Track1.Text = Math.Round((map_TrackTons(1) - 32768 - 1024) * map_Capacity(1) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)

        Child_Checkout.Track2.Text = Math.Round((map_TrackTons(2) - 32768 - 1024) * map_Capacity(2) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)


        ' Index n of map_TrackTons and map_Capacity always feeds TrackN, so any reordering of the
        ' arrays must keep the two aligned.
        Child_Checkout.Track3.Text = Math.Round((map_TrackTons(3) - 32768 - 1024) * map_Capacity(3) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)

        Child_Checkout.Track4.Text = Math.Round((map_TrackTons(4) - 32768 - 1024) * map_Capacity(4) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)


        Child_Checkout.Track5.Text = Math.Round((map_TrackTons(5) - 32768 - 1024) * map_Capacity(5) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)

        Child_Checkout.Track6.Text = Math.Round((map_TrackTons(6) - 32768 - 1024) * map_Capacity(6) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)

        Child_Checkout.Track7.Text = Math.Round((map_TrackTons(7) - 32768 - 1024) * map_Capacity(7) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)


        Child_Checkout.Track8.Text = Math.Round((map_TrackTons(8) - 32768 - 1024) * map_Capacity(8) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)


        ' Track9 is the last one. If either array has fewer than ten entries, the failing lines
        ' are skipped by the error handler and their old text stays.
        Child_Checkout.Track9.Text = Math.Round((map_TrackTons(9) - 32768 - 1024) * map_Capacity(9) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)

        ' Capacities get the same decimal shift but no rounding. Example: 5000 with DP 2 shows 50,
        ' and 5001 shows 50.01.
        Child_Checkout.Capacity0.Text = map_Capacity(0) / 10 ^ Hardware_DP_Int
        Child_Checkout.Capacity1.Text = map_Capacity(1) / 10 ^ Hardware_DP_Int
        Child_Checkout.Capacity2.Text = map_Capacity(2) / 10 ^ Hardware_DP_Int
        Child_Checkout.Capacity3.Text = map_Capacity(3) / 10 ^ Hardware_DP_Int
        Child_Checkout.Capacity4.Text = map_Capacity(4) / 10 ^ Hardware_DP_Int
        Child_Checkout.Capacity5.Text = map_Capacity(5) / 10 ^ Hardware_DP_Int
        Child_Checkout.Capacity6.Text = map_Capacity(6) / 10 ^ Hardware_DP_Int
        Child_Checkout.Capacity7.Text = map_Capacity(7) / 10 ^ Hardware_DP_Int
        Child_Checkout.Capacity8.Text = map_Capacity(8) / 10 ^ Hardware_DP_Int
        Child_Checkout.Capacity9.Text = map_Capacity(9) / 10 ^ Hardware_DP_Int

        ' Packs capture mode into the high byte and ton mode into the low byte of one 16-bit
        ' value. Example: capture mode 1, ton mode 3 gives 256 + 3 = 259. A ton mode above 255
        ' would spill into the capture-mode bits.
        iDummy_Map = (map_CaptureMode << 8) Or map_TonMode

        ' Walks the 16 bits from least significant upward. bCaptureMode(0..7) come from
        ' map_TonMode, and bCaptureMode(8..15) come from map_CaptureMode.
        For ILoopByte = 0 To 15
            ' Oddness test: the exact half is compared with its floored half. Example: 259 / 2
            ' gives 129.5 against 129, so the flags differ and bit 0 is set. Next, 129 / 2 gives
            ' 64.5 against 64, so bit 1 is set too.
            Ans_Dec = CDec(iDummy_Map / 2)
            Ans_Int = Int(iDummy_Map / 2)
            If (Ans_Dec <> Ans_Int) Then
                bCaptureMode(ILoopByte) = True
                ' Both branches shift right one place, so the next pass tests the next bit up.
                iDummy_Map >>= 1
            Else
                bCaptureMode(ILoopByte) = False
                iDummy_Map >>= 1
            End If
        Next


        ' Mask 65280 keeps the high byte of map_DiagMode, and the shift brings it down to 0..255.
        ' Example: &H0A05 gives 10, the inputs test.
        CaptureMode_Checkout = (map_DiagMode And 65280) >> 8
        ' The raw function number is shown as-is, even for codes the Select below does not single
        ' out.
        Child_Checkout.FunctionDisp.Text = CaptureMode_Checkout

        ' At most one of the five test buttons is orange. Codes 7, 8 and 9 light UARTd, UARTc and
        ' RS485. Code 10 lights the inputs test and enables only gbInputs, and code 11 does the
        ' same for outputs. Every other code resets all five buttons and disables both groups.
        Select Case CaptureMode_Checkout
            Case 7
                'have bkgrd color orange on button
                Child_Checkout.btn_UARTd.BackColor = Color.Orange
                Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)   'default button color set for visual syste
                Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.gbOutputs.Enabled = False
                Child_Checkout.gbInputs.Enabled = False

            Case 8
                'have bkgrd color orange on button
                Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_UARTc.BackColor = Color.Orange
                Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.gbOutputs.Enabled = False
                Child_Checkout.gbInputs.Enabled = False

            Case 9
                'have bkgrd color orange on button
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
                Child_Checkout.gbInputs.Enabled = True
                Child_Checkout.gbOutputs.Enabled = False

                Dim iInputs As Integer


                ' Bits 0 through 9 of Map(1, 4) drive IN1 through IN10 in order. Example: a value
                ' of 5 turns IN1 and IN3 green and leaves the rest dark.
                iInputs = Map(1, 4)

                ' The masked Integer is converted to Boolean, so any nonzero bit counts as True.
                If iInputs And &H1 Then
                    Child_Checkout.btnIN1.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN1.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If
                ' Each shift moves the next input bit into position 0 for the following test.
                iInputs >>= 1
                If iInputs And &H1 Then
                    Child_Checkout.btnIN2.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN2.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If
                iInputs >>= 1
                If iInputs And &H1 Then
                    Child_Checkout.btnIN3.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN3.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If
                iInputs >>= 1
                If iInputs And &H1 Then
                    Child_Checkout.btnIN4.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN4.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If
                iInputs >>= 1
                If iInputs And &H1 Then
                    Child_Checkout.btnIN5.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN5.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If
                iInputs >>= 1
                If iInputs And &H1 Then
                    Child_Checkout.btnIN6.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN6.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If
                iInputs >>= 1
                If iInputs And &H1 Then
                    Child_Checkout.btnIN7.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN7.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If
                iInputs >>= 1
                If iInputs And &H1 Then
                    Child_Checkout.btnIN8.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN8.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If
                iInputs >>= 1
                If iInputs And &H1 Then
                    Child_Checkout.btnIN9.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN9.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If
                iInputs >>= 1
                ' Bits above bit 9 are never examined.
                If iInputs And &H1 Then
                    Child_Checkout.btnIN10.BackColor = Color.Green
                Else
                    Child_Checkout.btnIN10.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

            Case 11
                Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
                Child_Checkout.btnOutputsTest.BackColor = Color.Orange
                Child_Checkout.gbInputs.Enabled = False
                Child_Checkout.gbOutputs.Enabled = True


                Dim iOutputs As Integer


                ' Only the high byte of Map(2, 4) carries output states, and its bits 0 through 2
                ' drive OUT1 through OUT3. Example: &H0500 gives 5, so OUT1 and OUT3 are green and
                ' OUT2 is dark.
                iOutputs = (Map(2, 4) >> 8)

                If iOutputs And &H1 Then
                    Child_Checkout.btnOUT1.BackColor = Color.Green
                Else
                    Child_Checkout.btnOUT1.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

                ' Bits above bit 2 of the shifted value are never examined.
                iOutputs >>= 1
                If iOutputs And &H1 Then
                    Child_Checkout.btnOUT2.BackColor = Color.Green
                Else
                    Child_Checkout.btnOUT2.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

                iOutputs >>= 1
                If iOutputs And &H1 Then
                    Child_Checkout.btnOUT3.BackColor = Color.Green
                Else
                    Child_Checkout.btnOUT3.BackColor = Color.FromKnownColor(KnownColor.ControlDark)
                End If

            ' Codes 31, 23, 21, 22 and 15 each get exactly the same reset as Case Else.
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
        ' bCaptureMode(1) is bit 1 of map_TonMode, from the low byte packed above. Example: ton
        ' mode 3 sets it and shows the orange enabled state. This check runs whatever the
        ' diagnostic code is.
        If bCaptureMode(1) Then
            Child_Checkout.btnTrackMode.Text = "Track Mode Enabled"
            Child_Checkout.btnTrackMode.BackColor = Color.Orange
        Else
            Child_Checkout.btnTrackMode.Text = "Enter Track Mode"
            Child_Checkout.btnTrackMode.BackColor = Color.FromKnownColor(KnownColor.Control)
        End If


    End Sub

    ''' <summary>
    ''' Refreshes the bypass configuration screen. Unlike the checkout update it has no error
    ''' handler, so an exception from either call reaches the caller.
    ''' </summary>
    Public Sub Update_Config_Bypass_Screen()

        ' The legacy step runs only when bRev2 is False, and always before Load_Bypass_Settings,
        ' which runs in both cases.
        If bRev2 = False Then
            Update_Bypass_Config_Legacy()
        End If
        Load_Bypass_Settings()
    End Sub

#End Region

End Class
