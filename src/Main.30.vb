' Refreshes the calibration page of the configuration child form from monitor state held in shared
' members of Main: map bytes, per-channel capacities, track values and flags. It first unpacks
' map_CaptureMode and map_TonMode into the bCaptureMode flag array. It then picks a column of Map
' from the hardware revision and press type. Next it fills the tonnage boxes and the throttled
' calibration-value boxes, and sets the captions, colours and enabled states of the capture,
' balance, gain and autozero controls. Every later decision reads the bCaptureMode flags, so the
' unpacking must run first. Option Strict Off lets numeric results be assigned straight to Text
' properties.
Option Strict Off
Option Explicit On

Partial Public Class Main
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Meant to be called repeatedly. The calibration figures use the shared counter iCalUpdateCnt,
    ''' so they are recomputed only on some calls, while the buttons and tonnage boxes are rewritten
    ''' on every call.
    ''' </summary>
    Sub Update_Config_Calibration_Screen()

        ' A runtime error does not abort the refresh; execution carries on with the following
        ' statement. Examples are CDbl on non-numeric STI text or an index past an array bound.
        ' One bad value therefore leaves only that control unchanged.
        On Error Resume Next

        Dim iDummy_ChOffset As Integer

        ' Indexed by channel number 1 to 9; indexes 0 and 5 are never written, matching the
        ' tonnage boxes, which skip channel 5.
        Dim dCalVoltage(9) As Double
        Dim X As Integer
        ' Decimal places passed to Math.Round for each channel, indexed the same way as
        ' dCalVoltage.
        Dim iCh_DP_Int(9) As Integer

        ' Default column of Map for the channel readings: 14 on revision 2 hardware, 3 otherwise.
        ' The press-type block below may replace it.
        iDummy_ChOffset = IIf(bRev2, 14, 3)

        'define all bits (ah - ahahaha)

        iDummy_Map = map_CaptureMode * 2 ^ 8 + map_TonMode
        ' Unpacks the value map_CaptureMode*256 + map_TonMode, least significant bit first.
        ' bCaptureMode(0..7) are the bits of map_TonMode and bCaptureMode(8) onward are those of
        ' map_CaptureMode. For example, map_CaptureMode = 0 and map_TonMode = 10 (binary 1010) set
        ' only bCaptureMode(1) and bCaptureMode(3). Indexes past the highest set bit come out
        ' False.
        For ILoopByte = 0 To MAXINDEX
            Ans_Dec = iDummy_Map / 2
            Ans_Int = Int(iDummy_Map / 2)
            ' The value is odd exactly when halving leaves a fraction. Both branches then shift
            ' right by one with integer division, so the next pass tests the next bit.
            If Not Ans_Dec = Ans_Int Then
                bCaptureMode(ILoopByte) = True
                iDummy_Map = iDummy_Map \ 2
            Else
                bCaptureMode(ILoopByte) = False
                iDummy_Map = iDummy_Map \ 2
            End If
        Next

        ' During the balance-to-autozero-to-gain sequence, step 1 raises Write_bits(11) and step 2
        ' raises Write_bits(9). Each is raised only while bit 1 is set and only if not already
        ' raised; nothing in this routine clears them.
        If bBal2AutoZero2Gain Then
            If iBal2AZ2GainStep = 1 And bCaptureMode(1) And Not Write_bits(11) Then Write_bits(11) = True
            If iBal2AZ2GainStep = 2 And bCaptureMode(1) And Not Write_bits(9) Then Write_bits(9) = True
        End If

        ' The shunt caption follows bit 5: set shows 200K, clear shows 1Meg.
        If bCaptureMode(5) Then
            Child_Configure.tbShuntVal.Text = "Shunt: " & "200K"
        Else
            Child_Configure.tbShuntVal.Text = "Shunt: " & "1Meg"
        End If


        ' Apply and Cancel for the STI value are enabled only while the text box differs from the
        ' stored STI_Value, so they grey out again once the two agree.
        If STI_Value <> CDbl(Child_Configure.STItxt.Text) Then
            Child_Configure.Apply_STI.Enabled = True
            Child_Configure.Cancel_STI.Enabled = True
        Else
            Child_Configure.Apply_STI.Enabled = False
            Child_Configure.Cancel_STI.Enabled = False
        End If

        ' Revision 2 moves the default column from 14 to 25. X is the channel base added to each
        ' Map row index and is 0 on either revision.
        If bRev2 Then
            iDummy_ChOffset = 25
            X = 0
        End If

        ' Press type 1 is tested before bFirstLevel, so it wins when both hold. Columns (revision
        ' 2 / other): type 1 gives 26/17, first level gives 27/6, type 2 gives 30/14. If no case
        ' matches, the column stays 25 or 3.
        If iPress_Type = 1 Then
            If bRev2 Then
                iDummy_ChOffset = 26
            Else
                iDummy_ChOffset = 17
            End If
        ElseIf bFirstLevel Then
            If bRev2 Then
                iDummy_ChOffset = 27
            Else
                iDummy_ChOffset = 6
            End If
        ElseIf iPress_Type = 2 Then
            If bRev2 Then
                iDummy_ChOffset = 30
            Else
                iDummy_ChOffset = 14
            End If
        End If

        ' Tonnage is the Map value times the channel capacity over 1024, shifted down by
        ' Hardware_DP_Int decimal places and formatted with Hardware_DP_String. For example, Map
        ' 512, capacity 1000 and Hardware_DP_Int 1 give 512*1000/1024 = 500, then /10 = 50.
        Child_Configure.txtLRtonnage.Text = Format(((Map(X + 1, iDummy_ChOffset) * map_Capacity(1)) / 1024) / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Configure.txtRRtonnage.Text = Format(((Map(X + 2, iDummy_ChOffset) * map_Capacity(2)) / 1024) / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Configure.txtLFtonnage.Text = Format(((Map(X + 3, iDummy_ChOffset) * map_Capacity(3)) / 1024) / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Configure.txtRFtonnage.Text = Format(((Map(X + 4, iDummy_ChOffset) * map_Capacity(4)) / 1024) / 10 ^ Hardware_DP_Int, Hardware_DP_String)

        ' Channel 5 has no box; channels 6 to 9 are filled only when the monitor reports more than
        ' four channels.
        If iNum_Channels > 4 Then
            Child_Configure.txtCH6tonnage.Text = Format(((Map(X + 6, iDummy_ChOffset) * map_Capacity(6)) / 1024) / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Configure.txtCH7tonnage.Text = Format(((Map(X + 7, iDummy_ChOffset) * map_Capacity(7)) / 1024) / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Configure.txtCH8tonnage.Text = Format(((Map(X + 8, iDummy_ChOffset) * map_Capacity(8)) / 1024) / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Configure.txtCH9tonnage.Text = Format(((Map(X + 9, iDummy_ChOffset) * map_Capacity(9)) / 1024) / 10 ^ Hardware_DP_Int, Hardware_DP_String)

        End If


        ' Calibration figures refresh when FillMap is set or the counter has run down to 0. The
        ' counter is reset to 3 inside the block and decremented after it, so without FillMap the
        ' block runs on one call in three. After a refresh the counter is 2, then 1, then 0, and
        ' the following call refreshes again.
        If FillMap Or iCalUpdateCnt = 0 Then

            If bStandardCal Then ' If the Standard Calibration is ticked (EZ3) then Display Cal values on main screen (EZ3)
                For X = 1 To 4
                    ' In standard calibration, a track value above 32767 has its top bit set. The
                    ' 32768 is removed, plus a further 2048 on model 5 or 1024 on other models,
                    ' before scaling. Example with a model other than 5, value 33892, capacity
                    ' 1000 and Hardware_DP_Int 1: 33892-32768-1024 = 100, *1000/1024 = 97.66, /10
                    ' = 9.766.
                    If Not map_TrackTons(X) <= 32767 Then
                        If iMonModel = 5 Then
                            dCalVoltage(X) = ((map_TrackTons(X) - 32768 - 2048) * map_Capacity(X)) / 1024 / 10 ^ Hardware_DP_Int
                        Else
                            dCalVoltage(X) = ((map_TrackTons(X) - 32768 - 1024) * map_Capacity(X)) / 1024 / 10 ^ Hardware_DP_Int
                        End If
                    Else
                        ' Values up to 32767 scale exactly like the tonnage boxes, with no offset
                        ' removed.
                        dCalVoltage(X) = ((map_TrackTons(X) * map_Capacity(X)) / 1024) / 10 ^ Hardware_DP_Int
                    End If
                Next X
            Else
                ' Outside standard calibration, with bit 1 or bit 3 set, the track value is a
                ' count offset by 1024 and converted to volts by *1.25/1024*2.5. For example, 1536
                ' gives 512*1.25/1024 = 0.625, then *2.5 = 1.5625.
                If bCaptureMode(1) Or bCaptureMode(3) Then
                    dCalVoltage(1) = ((map_TrackTons(1) - 1024) * 1.25 / 1024) * 2.5
                    dCalVoltage(2) = ((map_TrackTons(2) - 1024) * 1.25 / 1024) * 2.5
                    dCalVoltage(3) = ((map_TrackTons(3) - 1024) * 1.25 / 1024) * 2.5
                    dCalVoltage(4) = ((map_TrackTons(4) - 1024) * 1.25 / 1024) * 2.5

                Else
                    Dim dummy As Double

                    ' In the remaining states the voltage comes from the current Map column
                    ' instead. It is scaled by capacity and map_CalNum over the constant
                    ' 102396.875, then passed through the same 1.25/1024*2.5 factor.
                    dummy = (Map(1, iDummy_ChOffset) * map_Capacity(1) * map_CalNum(1)) / 102396.875
                    dCalVoltage(1) = (dummy * 1.25 / 1024) * 2.5

                    dummy = (Map(2, iDummy_ChOffset) * map_Capacity(2) * map_CalNum(2)) / 102396.875
                    dCalVoltage(2) = (dummy * 1.25 / 1024) * 2.5

                    dummy = (Map(3, iDummy_ChOffset) * map_Capacity(3) * map_CalNum(3)) / 102396.875
                    dCalVoltage(3) = (dummy * 1.25 / 1024) * 2.5

                    dummy = (Map(4, iDummy_ChOffset) * map_Capacity(4) * map_CalNum(4)) / 102396.875
                    dCalVoltage(4) = (dummy * 1.25 / 1024) * 2.5
                End If
            End If

            For ILoopByte = 1 To 4
                ' One extra decimal place is shown when bit 3 is set and the value is under a
                ' fifth of the channel capacity. For example, value 15 with capacity 100 gives
                ' 0.15 < 0.2, so Hardware_DP_Int+1 places are used.
                If (dCalVoltage(ILoopByte) / map_Capacity(ILoopByte)) < 0.2 And bCaptureMode(3) Then
                    iCh_DP_Int(ILoopByte) = Hardware_DP_Int + 1
                Else
                    iCh_DP_Int(ILoopByte) = Hardware_DP_Int
                End If
            Next

            ' On monitors that support calibration, standard mode rounds to the per-channel
            ' places. Every other mode shows one decimal through "0.0", because both non-standard
            ' branches are identical.
            If tonMonitor.bCalibrationSupported Then
                If bStandardCal Then
                    Child_Configure.txtLRGain.Text = Math.Round(dCalVoltage(1), iCh_DP_Int(1))
                    Child_Configure.txtRRGain.Text = Math.Round(dCalVoltage(2), iCh_DP_Int(2))
                    Child_Configure.txtLFGain.Text = Math.Round(dCalVoltage(3), iCh_DP_Int(3))
                    Child_Configure.txtRFGain.Text = Math.Round(dCalVoltage(4), iCh_DP_Int(4))
                ElseIf bCaptureMode(1) Or bCaptureMode(3) Then
                    Child_Configure.txtLRGain.Text = Format(dCalVoltage(1), "0.0")
                    Child_Configure.txtRRGain.Text = Format(dCalVoltage(2), "0.0")
                    Child_Configure.txtLFGain.Text = Format(dCalVoltage(3), "0.0")
                    Child_Configure.txtRFGain.Text = Format(dCalVoltage(4), "0.0")
                Else
                    Child_Configure.txtLRGain.Text = Format(dCalVoltage(1), "0.0")
                    Child_Configure.txtRRGain.Text = Format(dCalVoltage(2), "0.0")
                    Child_Configure.txtLFGain.Text = Format(dCalVoltage(3), "0.0")
                    Child_Configure.txtRFGain.Text = Format(dCalVoltage(4), "0.0")

                End If


            Else
                ' Without calibration support, the values appear only while the map_TonMode bit
                ' worth 2 is set, which is the same bit unpacked into bCaptureMode(1). Otherwise
                ' each box shows "---".
                If (map_TonMode And 2) Then
                    Child_Configure.txtLRGain.Text = Math.Round(dCalVoltage(1), iCh_DP_Int(1))
                    Child_Configure.txtRRGain.Text = Math.Round(dCalVoltage(2), iCh_DP_Int(2))
                    Child_Configure.txtLFGain.Text = Math.Round(dCalVoltage(3), iCh_DP_Int(3))
                    Child_Configure.txtRFGain.Text = Math.Round(dCalVoltage(4), iCh_DP_Int(4))
                Else
                    Child_Configure.txtLRGain.Text = "---"
                    Child_Configure.txtRRGain.Text = "---"
                    Child_Configure.txtLFGain.Text = "---"
                    Child_Configure.txtRFGain.Text = "---"
                End If

            End If

            ' Channels 6 to 9 follow the same computation and display rules as channels 1 to 4,
            ' except for the top-bit offset noted below.
            If iNum_Channels > 4 Then

                If bStandardCal Then ' If the Standard Calibration is ticked (EZ3) then Display Cal values on main screen (EZ3)
                    ' This loop runs up to iNum_Channels, while the fixed-index branches and the
                    ' display cover channels 6 to 9 only. Here the top-bit case subtracts 1024 on
                    ' every model, with no model 5 case.
                    For X = 6 To iNum_Channels
                        If Not map_TrackTons(X) <= 32767 Then
                            dCalVoltage(X) = ((map_TrackTons(X) - 32768 - 1024) * map_Capacity(X)) / 1024 / 10 ^ Hardware_DP_Int
                        Else
                            dCalVoltage(X) = ((map_TrackTons(X) * map_Capacity(X)) / 1024) / 10 ^ Hardware_DP_Int
                        End If
                    Next X
                Else
                    If bCaptureMode(1) Or bCaptureMode(3) Then
                        dCalVoltage(6) = ((map_TrackTons(6) - 1024) * 1.25 / 1024) * 2.5
                        dCalVoltage(7) = ((map_TrackTons(7) - 1024) * 1.25 / 1024) * 2.5
                        dCalVoltage(8) = ((map_TrackTons(8) - 1024) * 1.25 / 1024) * 2.5
                        dCalVoltage(9) = ((map_TrackTons(9) - 1024) * 1.25 / 1024) * 2.5

                    Else
                        Dim dummy As Double

                        dummy = (Map(6, iDummy_ChOffset) * map_Capacity(6) * map_CalNum(6)) / 102396.875
                        dCalVoltage(6) = (dummy * 1.25 / 1024) * 2.5

                        dummy = (Map(7, iDummy_ChOffset) * map_Capacity(7) * map_CalNum(7)) / 102396.875
                        dCalVoltage(7) = (dummy * 1.25 / 1024) * 2.5

                        dummy = (Map(8, iDummy_ChOffset) * map_Capacity(8) * map_CalNum(8)) / 102396.875
                        dCalVoltage(8) = (dummy * 1.25 / 1024) * 2.5

                        dummy = (Map(9, iDummy_ChOffset) * map_Capacity(9) * map_CalNum(9)) / 102396.875
                        dCalVoltage(9) = (dummy * 1.25 / 1024) * 2.5
                    End If
                End If
                For ILoopByte = 6 To 9
                    If (dCalVoltage(ILoopByte) / map_Capacity(ILoopByte)) < 0.2 And bCaptureMode(3) Then
                        iCh_DP_Int(ILoopByte) = Hardware_DP_Int + 1
                    Else
                        iCh_DP_Int(ILoopByte) = Hardware_DP_Int
                    End If
                Next

                If tonMonitor.bCalibrationSupported Then
                    If bStandardCal Then
                        Child_Configure.txtCH6Gain.Text = Math.Round(dCalVoltage(6), iCh_DP_Int(6))
                        Child_Configure.txtCH7Gain.Text = Math.Round(dCalVoltage(7), iCh_DP_Int(7))
                        Child_Configure.txtCH8Gain.Text = Math.Round(dCalVoltage(8), iCh_DP_Int(8))
                        Child_Configure.txtCH9Gain.Text = Math.Round(dCalVoltage(9), iCh_DP_Int(9))
                    ElseIf bCaptureMode(1) Or bCaptureMode(3) Then
                        Child_Configure.txtCH6Gain.Text = Format(dCalVoltage(6), "0.0")
                        Child_Configure.txtCH7Gain.Text = Format(dCalVoltage(7), "0.0")
                        Child_Configure.txtCH8Gain.Text = Format(dCalVoltage(8), "0.0")
                        Child_Configure.txtCH9Gain.Text = Format(dCalVoltage(9), "0.0")
                    Else
                        Child_Configure.txtCH6Gain.Text = Format(dCalVoltage(6), "0.0")
                        Child_Configure.txtCH7Gain.Text = Format(dCalVoltage(7), "0.0")
                        Child_Configure.txtCH8Gain.Text = Format(dCalVoltage(8), "0.0")
                        Child_Configure.txtCH9Gain.Text = Format(dCalVoltage(9), "0.0")
                    End If


                Else
                    If (map_TonMode And 2) Then
                        Child_Configure.txtCH6Gain.Text = Math.Round(dCalVoltage(6), iCh_DP_Int(6))
                        Child_Configure.txtCH7Gain.Text = Math.Round(dCalVoltage(7), iCh_DP_Int(7))
                        Child_Configure.txtCH8Gain.Text = Math.Round(dCalVoltage(8), iCh_DP_Int(8))
                        Child_Configure.txtCH9Gain.Text = Math.Round(dCalVoltage(9), iCh_DP_Int(9))
                    Else
                        Child_Configure.txtCH6Gain.Text = "---"
                        Child_Configure.txtCH7Gain.Text = "---"
                        Child_Configure.txtCH8Gain.Text = "---"
                        Child_Configure.txtCH9Gain.Text = "---"
                    End If
                End If
            End If
            ' Set to 3 and decremented straight after, leaving two calls before the next refresh.
            iCalUpdateCnt = 3
        End If
        ' Runs on every call, including calls that skip the refresh, which is how the counter
        ' reaches 0.
        iCalUpdateCnt = iCalUpdateCnt - 1


        ' Capture is offered while bit 1 or bit 3 is set. With both clear, the button turns yellow
        ' as "Capturing Tonnage..." and the voltage selector is hidden.
        If (bCaptureMode(1)) Or bCaptureMode(3) Then
            Child_Configure.btnCaptureLoad.Text = "Capture Tonnage"
            Child_Configure.btnCaptureLoad.BackColor = System.Drawing.SystemColors.InactiveCaption
            Child_Configure.btnCaptureLoad.Enabled = True
            ' Bit 1 alone labels the column as a zero voltage, and bit 3 set labels it as a gain
            ' voltage. In the bit 3 case, the voltage selector is shown outside standard
            ' calibration. Any language other than Espanol falls back to the English captions.
            If ((bCaptureMode(1)) And Not (bCaptureMode(3))) Then
                Select Case Language
                    Case "English"
                        If bStandardCal Then
                            Child_Configure.tbCalGainHeading.Text = "Balance / Gain"
                        Else
                            Child_Configure.tbCalGainHeading.Text = "Zero Voltage"
                            Child_Configure.btnAutozero.Text = ""
                        End If
                    Case "Espanol"
                        If bStandardCal Then
                            Child_Configure.tbCalGainHeading.Text = "Compensar / Ganancia"
                        Else
                            Child_Configure.tbCalGainHeading.Text = "Voltaje Cero"
                            Child_Configure.btnAutozero.Text = ""
                        End If
                    Case Else
                        If bStandardCal Then
                            Child_Configure.tbCalGainHeading.Text = "Balance / Gain"
                        Else
                            Child_Configure.tbCalGainHeading.Text = "Zero Voltage"
                            Child_Configure.btnAutozero.Text = ""
                        End If
                End Select
            Else
                Select Case Language
                    Case "English"
                        If bStandardCal Then
                            Child_Configure.tbCalGainHeading.Text = "Balance / Gain"
                        Else
                            Child_Configure.tbCalGainHeading.Text = "Gain Voltage"
                        End If
                    Case "Espanol"
                        If bStandardCal Then
                            Child_Configure.tbCalGainHeading.Text = "Compensar / Ganancia"
                        Else
                            Child_Configure.tbCalGainHeading.Text = "Ganar Voltaje"
                            Child_Configure.btnAutozero.Text = ""
                        End If

                    Case Else
                        If bStandardCal Then
                            Child_Configure.tbCalGainHeading.Text = "Balance / Gain"
                        Else
                            Child_Configure.tbCalGainHeading.Text = "Gain Voltage"
                        End If
                End Select
                If Not bStandardCal Then Child_Configure.cbCalVoltage.Visible = True
            End If
        Else
            Child_Configure.btnCaptureLoad.Text = "Capturing Tonnage..."
            Child_Configure.btnCaptureLoad.BackColor = System.Drawing.Color.Yellow
            Child_Configure.btnCaptureLoad.Enabled = False
            Child_Configure.cbCalVoltage.Visible = False
            ' While capturing, the column shows the peak voltage outside standard calibration,
            ' with the same language fallback as above.
            Select Case Language
                Case "English"
                    If bStandardCal Then
                        Child_Configure.tbCalGainHeading.Text = "Balance / Gain"
                    Else
                        Child_Configure.tbCalGainHeading.Text = "Peak Voltage"
                    End If
                Case "Espanol"
                    If bStandardCal Then
                        Child_Configure.tbCalGainHeading.Text = "Compensar / Ganancia"
                    Else
                        Child_Configure.tbCalGainHeading.Text = "Voltaje Pico"
                        Child_Configure.btnAutozero.Text = ""
                    End If
                Case Else
                    If bStandardCal Then
                        Child_Configure.tbCalGainHeading.Text = "Balance / Gain"
                    Else
                        Child_Configure.tbCalGainHeading.Text = "Peak Voltage"
                    End If
            End Select
        End If

        ' Display Balance or Display Zero is disabled and yellow only when bit 1 is set and bit 3
        ' is clear. Bit 1 clear, or bit 3 set, both enable it.
        If Not bCaptureMode(1) Then
            If bStandardCal Then
                Child_Configure.btnShowBalance.Text = "Display Balance"
            Else
                Child_Configure.btnShowBalance.Text = "Display Zero"
            End If
            Child_Configure.btnShowBalance.BackColor = System.Drawing.SystemColors.InactiveCaption
            Child_Configure.btnShowBalance.Enabled = True
        ElseIf bCaptureMode(3) Then
            If bStandardCal Then
                Child_Configure.btnShowBalance.Text = "Display Balance"
            Else
                Child_Configure.btnShowBalance.Text = "Display Zero"
            End If
            Child_Configure.btnShowBalance.BackColor = System.Drawing.SystemColors.InactiveCaption
            Child_Configure.btnShowBalance.Enabled = True
        Else
            If bStandardCal Then
                Child_Configure.btnShowBalance.Text = "Displaying Balance..."
            Else
                Child_Configure.btnShowBalance.Text = "Displaying Zero..."
            End If
            Child_Configure.btnShowBalance.BackColor = System.Drawing.Color.Yellow
            Child_Configure.btnShowBalance.Enabled = False
        End If

        ' Display Gain is held as "Displaying Gain..." and disabled for as long as bit 3 is set.
        If bCaptureMode(3) Then
            Child_Configure.btnShowGain.Text = "Displaying Gain..."
            Child_Configure.btnShowGain.BackColor = System.Drawing.Color.Yellow
            Child_Configure.btnShowGain.Enabled = False
        Else
            Child_Configure.btnShowGain.Text = "Display Gain"
            Child_Configure.btnShowGain.BackColor = System.Drawing.SystemColors.InactiveCaption
            Child_Configure.btnShowGain.Enabled = True
        End If


        ' PPT apply is disabled whenever bit 1 is set, regardless of the other bits.
        If bCaptureMode(1) Then
            Child_Configure.btnApplyPPT.Enabled = False
        Else
            Child_Configure.btnApplyPPT.Enabled = True
        End If


        ' In standard calibration, bit 2 takes precedence over the model and the other bits,
        ' showing "Balancing..." in yellow and disabled.
        If bStandardCal Then
            If bCaptureMode(2) Then
                Child_Configure.btnAutozero.Text = "Balancing..."
                Child_Configure.btnAutozero.BackColor = System.Drawing.Color.Yellow
                Child_Configure.btnAutozero.Enabled = False
            Else
                ' Models 10 and 11 allow zeroing only with bit 1 set and bit 3 clear. Other models
                ' enable the button whenever bit 1 is set and relabel it "Apply Desired Gain" when
                ' bit 3 is also set.
                If (iMonModel = 10) Or (iMonModel = 11) Then
                    Child_Configure.btnAutozero.Text = "Zero the Balance"
                    Child_Configure.btnAutozero.BackColor = System.Drawing.SystemColors.InactiveCaption
                    If bCaptureMode(1) And Not bCaptureMode(3) Then
                        Child_Configure.btnAutozero.Enabled = True
                    Else
                        Child_Configure.btnAutozero.Enabled = False
                    End If
                Else
                    If bCaptureMode(3) And bCaptureMode(1) Then
                        Child_Configure.btnAutozero.Text = "Apply Desired Gain"
                    Else
                        Child_Configure.btnAutozero.Text = "Zero the Balance"
                    End If

                    Child_Configure.btnAutozero.BackColor = System.Drawing.SystemColors.InactiveCaption
                    If bCaptureMode(1) Then
                        Child_Configure.btnAutozero.Enabled = True
                    Else
                        Child_Configure.btnAutozero.Enabled = False
                    End If
                End If
            End If

        Else
            ' Outside standard calibration, the three branches cover every combination. Bit 1
            ' without bit 3 gives Adjust Zero, or Balancing... while bit 2 is set. Bits 1 and 3
            ' together give Adjust Gain. Bit 1 clear disables the button and hides the message.
            If bCaptureMode(1) And Not bCaptureMode(3) Then
                If bCaptureMode(2) Then
                    Child_Configure.btnAutozero.Text = "Balancing..."
                    Child_Configure.btnAutozero.BackColor = System.Drawing.Color.Yellow
                    Child_Configure.btnAutozero.Enabled = False
                Else
                    Child_Configure.btnAutozero.Text = "Adjust Zero"
                    Child_Configure.btnAutozero.BackColor = System.Drawing.SystemColors.InactiveCaption
                    Child_Configure.btnAutozero.Enabled = True
                End If
                Child_Configure.txtAdjustZeroMsg.Visible = True
                Child_Configure.txtAdjustZeroMsg.Enabled = True

                Child_Configure.txtAdjustZeroMsg.Text = "Push Adjust Zero to set the Zero Voltage column to 0.0V."

                Child_Configure.cbCalVoltage.Visible = False
            ElseIf bCaptureMode(1) And bCaptureMode(3) Then
                Child_Configure.btnAutozero.Text = "Adjust Gain"
                Child_Configure.btnAutozero.Enabled = True
                Child_Configure.txtAdjustZeroMsg.Visible = True
                Child_Configure.txtAdjustZeroMsg.Enabled = True
                Dim strGainVoltage As String

                ' map_CalibrationVoltage picks the target named in the message: 0, 1 and 2 give
                ' 2.0V, 2.5V and 4.0V, and any other value shows "???".
                Select Case map_CalibrationVoltage 'MONITOR GAIN(7:8) >> 8 
                    Case 0
                        strGainVoltage = "2.0V"
                    Case 1
                        strGainVoltage = "2.5V"
                    Case 2
                        strGainVoltage = "4.0V"
                    Case Else
                        strGainVoltage = "???"
                End Select
                Child_Configure.txtAdjustZeroMsg.Text = "Push Adjust Gain to set the Gain Voltage column to " & strGainVoltage & "."
                Child_Configure.cbCalVoltage.Visible = True
            ElseIf Not bCaptureMode(1) Then
                ' Only the enabled state and the message visibility change here; the button text
                ' and colour keep whatever earlier code set.
                Child_Configure.btnAutozero.Enabled = False
                Child_Configure.txtAdjustZeroMsg.Visible = False
            End If

        End If


    End Sub


End Class
