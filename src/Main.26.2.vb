' Refreshes the calibration controls on Child_Configure from the Map table. It first unpacks the
' bits of Map(2,7) into bCaptureMode, and every later section reads those flags, so the unpacking
' must stay first. Tonnage and gain texts are built from Map columns, each scaled by /1024 and by
' 10^Hardware_DP_Int. The button captions, colours and enabled states then follow the capture
' flags. Class-level state such as bCaptureMode, Write_bits, iCalUpdateCnt, ILoopByte and
' iDummy_Map is overwritten here and persists between calls, which is what lets iCalUpdateCnt
' throttle the gain refresh.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Sub Update_Config_Calibration_Screen()
        ' Any failing statement is skipped and execution continues with the next one, so one bad
        ' value or control does not stop the rest of the screen from updating.
        On Error Resume Next
        ' These arrays are indexed by channel number 1 to 9. Entry 5 is never set here because
        ' channel 5 is skipped throughout.
        Dim iCalGain(9) As Double
        Dim iNumDecI(9) As Integer
        ' This is a Map column index. It defaults to 25 and is replaced below according to the
        ' press type.
        Dim Gain_switches As Integer = 25
        ' Bit n of this word becomes bCaptureMode(n). For example, 10 (binary 1010) gives flags 1
        ' and 3 True and all other flags False.
        iDummy_Map = Map(2, 7)
        For ILoopByte = 0 To 15
            ' If halving gives a fractional result, the value is odd, so the current low bit is 1.
            ' The value is then shifted right, and the next pass tests the next bit.
            Ans_Dec = iDummy_Map / 2
            Ans_Int = Int(iDummy_Map / 2)
            If Not Ans_Dec = Ans_Int Then
                bCaptureMode(ILoopByte) = True
                iDummy_Map = iDummy_Map >> 1
            Else
                bCaptureMode(ILoopByte) = False
                iDummy_Map = iDummy_Map >> 1
            End If
        Next ILoopByte

        If bBal2AutoZero2Gain Then
            ' While bBal2AutoZero2Gain is set, the step number decides which write bit to raise. A
            ' bit is raised only while capture flag 1 is on and that bit is not already set.
            If iBal2AZ2GainStep = 1 And bCaptureMode(1) And Not Write_bits(11) Then
                Write_bits(11) = True
            End If
            If iBal2AZ2GainStep = 2 And bCaptureMode(1) And Not Write_bits(9) Then
                Write_bits(9) = True
            End If
        End If

        ' Apply and Cancel are enabled only while the STI text differs from the stored STI_Value.
        If STI_Value <> Child_Configure.STItxt.Text Then
            Child_Configure.Apply_STI.Enabled = True
            Child_Configure.Cancel_STI.Enabled = True
        Else
            Child_Configure.Apply_STI.Enabled = False
            Child_Configure.Cancel_STI.Enabled = False
        End If

        ' The order of these tests matters. iPress_Type 1 wins over bFirstLevel, and bFirstLevel
        ' wins over iPress_Type 2. Any other case keeps column 25.
        If iPress_Type = 1 Then
            Gain_switches = 26 'Constant Gain
        ElseIf bFirstLevel Then
            Gain_switches = 27
        ElseIf iPress_Type = 2 Then
            Gain_switches = 30
        End If

        ' Tonnage is the selected column times column 21, divided by 1024 and then by
        ' 10^Hardware_DP_Int, rounded to that many decimals. For example, 2048*500/1024 = 1000,
        ' and with DP 1 this shows as 100.
        Child_Configure.txtLRtonnage.Text = Math.Round(((Map(1, Gain_switches) * Map(1, 21)) / 1024) / (10 ^ (Hardware_DP_Int)), Hardware_DP_Int)
        Child_Configure.txtRRtonnage.Text = Math.Round(((Map(2, Gain_switches) * Map(2, 21)) / 1024) / (10 ^ (Hardware_DP_Int)), Hardware_DP_Int)
        Child_Configure.txtLFtonnage.Text = Math.Round(((Map(3, Gain_switches) * Map(3, 21)) / 1024) / (10 ^ (Hardware_DP_Int)), Hardware_DP_Int)
        Child_Configure.txtRFtonnage.Text = Math.Round(((Map(4, Gain_switches) * Map(4, 21)) / 1024) / (10 ^ (Hardware_DP_Int)), Hardware_DP_Int)
        ' Channels 6 to 9 are shown only on units reporting more than four channels.
        If iNum_Channels > 4 Then
            Child_Configure.txtCH6tonnage.Text = Math.Round(((Map(6, Gain_switches) * Map(6, 21)) / 1024) / (10 ^ (Hardware_DP_Int)), Hardware_DP_Int)
            Child_Configure.txtCH7tonnage.Text = Math.Round(((Map(7, Gain_switches) * Map(7, 21)) / 1024) / (10 ^ (Hardware_DP_Int)), Hardware_DP_Int)
            Child_Configure.txtCH8tonnage.Text = Math.Round(((Map(8, Gain_switches) * Map(8, 21)) / 1024) / (10 ^ (Hardware_DP_Int)), Hardware_DP_Int)
            Child_Configure.txtCH9tonnage.Text = Math.Round(((Map(9, Gain_switches) * Map(9, 21)) / 1024) / (10 ^ (Hardware_DP_Int)), Hardware_DP_Int)
        End If

        ' After a refresh the counter is set to 3 and then decremented to 2, so it reaches 0 again
        ' on the third later call. Without FillMap, gains are therefore recomputed every third
        ' call.
        If FillMap = True Or iCalUpdateCnt = 0 Then
            ' A value above 32767 has 32768 and a further 1024 subtracted before scaling. For
            ' example, 34816 becomes 1024, which with column 21 at 500 and DP 0 gives a gain of
            ' 500. Smaller values are scaled directly.
            If Map(1, 35) > 32767 Then
                iCalGain(1) = (((Map(1, 35) - 32768 - 1024) * Map(1, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
            Else
                iCalGain(1) = ((Map(1, 35) * Map(1, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
            End If
            If Map(2, 35) > 32767 Then
                iCalGain(2) = (((Map(2, 35) - 32768 - 1024) * Map(2, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
            Else
                iCalGain(2) = ((Map(2, 35) * Map(2, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
            End If
            If Map(3, 35) > 32767 Then
                iCalGain(3) = (((Map(3, 35) - 32768 - 1024) * Map(3, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
            Else
                iCalGain(3) = ((Map(3, 35) * Map(3, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
            End If
            If Map(4, 35) > 32767 Then
                iCalGain(4) = (((Map(4, 35) - 32768 - 1024) * Map(4, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
            Else
                iCalGain(4) = ((Map(4, 35) * Map(4, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
            End If
            For ILoopByte = 1 To 4
                ' Dividing the gain by column 21 leaves column 35 /1024 /10^DP. With DP 0, a raw
                ' value below 204.8 therefore shows one extra decimal, but only while capture flag
                ' 3 is on.
                If iCalGain(ILoopByte) / Map(ILoopByte, 21) < 0.2 And bCaptureMode(3) Then 'if less than 200 lbs/in... increase decimal by 1
                    iNumDecI(ILoopByte) = Hardware_DP_Int + 1
                Else
                    iNumDecI(ILoopByte) = Hardware_DP_Int
                End If
            Next ILoopByte
            Child_Configure.txtLRGain.Text = Math.Round(iCalGain(1), iNumDecI(1))
            Child_Configure.txtRRGain.Text = Math.Round(iCalGain(2), iNumDecI(2))
            Child_Configure.txtLFGain.Text = Math.Round(iCalGain(3), iNumDecI(3))
            Child_Configure.txtRFGain.Text = Math.Round(iCalGain(4), iNumDecI(4))

            If iNum_Channels > 4 Then
                ' This is the same sign handling and scaling as channels 1 to 4, applied to
                ' channels 6 to 9.
                If Map(6, 35) > 32767 Then
                    iCalGain(6) = (((Map(6, 35) - 32768 - 1024) * Map(6, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
                Else
                    iCalGain(6) = ((Map(6, 35) * Map(6, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
                End If
                If Map(7, 35) > 32767 Then
                    iCalGain(7) = (((Map(7, 35) - 32768 - 1024) * Map(7, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
                Else
                    iCalGain(7) = ((Map(7, 35) * Map(7, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
                End If
                If Map(8, 35) > 32767 Then
                    iCalGain(8) = (((Map(8, 35) - 32768 - 1024) * Map(8, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
                Else
                    iCalGain(8) = ((Map(8, 35) * Map(8, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
                End If
                If Map(9, 35) > 32767 Then
                    iCalGain(9) = (((Map(9, 35) - 32768 - 1024) * Map(9, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
                Else
                    iCalGain(9) = ((Map(9, 35) * Map(9, 21)) / 1024) / (10 ^ (Hardware_DP_Int))
                End If
                For ILoopByte = 6 To 9
                    If iCalGain(ILoopByte) / Map(ILoopByte, 21) < 0.2 And bCaptureMode(3) Then 'if less than 200 lbs/in... increase decimal by 1
                        iNumDecI(ILoopByte) = Hardware_DP_Int + 1
                    Else
                        iNumDecI(ILoopByte) = Hardware_DP_Int
                    End If
                Next ILoopByte
                Child_Configure.txtCH6Gain.Text = Math.Round(iCalGain(6), iNumDecI(6))
                Child_Configure.txtCH7Gain.Text = Math.Round(iCalGain(7), iNumDecI(7))
                Child_Configure.txtCH8Gain.Text = Math.Round(iCalGain(8), iNumDecI(8))
                Child_Configure.txtCH9Gain.Text = Math.Round(iCalGain(9), iNumDecI(9))
            End If
            iCalUpdateCnt = 3
        End If
        ' The decrement runs on every call, including the call that refreshed the gains.
        iCalUpdateCnt = iCalUpdateCnt - 1

        ' Capture is offered whenever flag 1 or flag 3 is on. With both flags off, the button
        ' shows a yellow busy state and is disabled.
        If bCaptureMode(1) Or bCaptureMode(3) Then
            Child_Configure.btnCaptureLoad.Text = "Capture Tonnage"
            Child_Configure.btnCaptureLoad.BackColor = Color.FromKnownColor(KnownColor.ControlLightLight)
            Child_Configure.btnCaptureLoad.Enabled = True
            If bCaptureMode(1) And Not bCaptureMode(3) Then
                ' Only "Espanol" selects the Spanish heading, and any other Language value falls
                ' back to English. Each branch sets the same heading.
                If Language = "English" Then
                    Child_Configure.tbCalGainHeading.Text = "Balance / Gain"
                ElseIf Language = "Espanol" Then
                    Child_Configure.tbCalGainHeading.Text = "Compensar / Ganancia"
                Else
                    Child_Configure.tbCalGainHeading.Text = "Balance / Gain"
                End If
            Else
                If Language = "English" Then
                    Child_Configure.tbCalGainHeading.Text = "Balance / Gain"
                ElseIf Language = "Espanol" Then
                    Child_Configure.tbCalGainHeading.Text = "Compensar / Ganancia"
                Else
                    Child_Configure.tbCalGainHeading.Text = "Balance / Gain"
                End If
            End If
        Else
            Child_Configure.btnCaptureLoad.Text = "Capturing Tonnage..."
            Child_Configure.btnCaptureLoad.BackColor = Color.Yellow
            Child_Configure.btnCaptureLoad.Enabled = False
            If Language = "English" Then
                Child_Configure.tbCalGainHeading.Text = "Balance / Gain"
            ElseIf Language = "Espanol" Then
                Child_Configure.tbCalGainHeading.Text = "Compensar / Ganancia"
            Else
                Child_Configure.tbCalGainHeading.Text = "Balance / Gain"
            End If
        End If

        ' The balance button shows busy only when flag 1 is on and flag 3 is off. Otherwise it is
        ' available.
        If Not bCaptureMode(1) Then
            Child_Configure.btnShowBalance.Text = "Display Balance"
            Child_Configure.btnShowBalance.BackColor = Color.FromKnownColor(KnownColor.ControlLightLight)
            Child_Configure.btnShowBalance.Enabled = True
        ElseIf bCaptureMode(3) Then
            Child_Configure.btnShowBalance.Text = "Display Balance"
            Child_Configure.btnShowBalance.BackColor = Color.FromKnownColor(KnownColor.ControlLightLight)
            Child_Configure.btnShowBalance.Enabled = True
        Else
            Child_Configure.btnShowBalance.Text = "Displaying Balance..."
            Child_Configure.btnShowBalance.BackColor = Color.Yellow
            Child_Configure.btnShowBalance.Enabled = False
        End If

        ' Flag 3 alone decides the gain button's busy state.
        If bCaptureMode(3) Then
            Child_Configure.btnShowGain.Text = "Displaying Gain..."
            Child_Configure.btnShowGain.BackColor = Color.Yellow
            Child_Configure.btnShowGain.Enabled = False
        Else
            Child_Configure.btnShowGain.Text = "Display Gain"
            Child_Configure.btnShowGain.BackColor = Color.FromKnownColor(KnownColor.ControlLightLight)
            Child_Configure.btnShowGain.Enabled = True
        End If

        ' Flag 2 marks zeroing in progress. When idle, zeroing is allowed only in the
        ' balance-display state, where flag 1 is on and flag 3 is off.
        If bCaptureMode(2) Then
            Child_Configure.btnAutozero.Text = "Balancing..."
            Child_Configure.btnAutozero.BackColor = Color.Yellow
            Child_Configure.btnAutozero.Enabled = False
        Else
            Child_Configure.btnAutozero.Text = "Zero the Balance"
            Child_Configure.btnAutozero.BackColor = Color.FromKnownColor(KnownColor.ControlLightLight)
            If bCaptureMode(1) And Not bCaptureMode(3) Then
                Child_Configure.btnAutozero.Enabled = True
            Else
                Child_Configure.btnAutozero.Enabled = False
            End If
        End If

    End Sub

End Class
