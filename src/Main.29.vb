' Copies a device configuration, held in the map_ fields and the Map array, onto the
' Child_Configure form and into Main's shared mode flags. Update_Config_Trigger_Screen first
' unpacks packed bit fields into the bAutoSet and bCaptureMode arrays. It then decodes press type,
' decimal places, trigger method, capture mode and channel count. For each button group it colours
' the selected choice Orange and the rest WhiteSmoke, fills text boxes with scaled values, and
' enables inputs according to press type, trigger method, monitor model and user level. Later
' blocks read flags set earlier in the same call, so the order of the blocks matters.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports MySql.Data.MySqlClient
Imports SoftwareToolbox.OPCDA
Imports SoftwareToolbox.OPCDataControl
Partial Public Class Main
    Inherits System.Windows.Forms.Form
#Region "Variables"
#End Region
#Region "Functions and Subs"

    ''' <summary>
    ''' Reads the map_ values and writes Child_Configure controls plus shared state such as
    ''' bThreshold, bFirstLevel, Hardware_DP_String and iNum_Channels, so it must run after the map_
    ''' fields are loaded.
    ''' </summary>
    Public Sub Update_Config_Trigger_Screen()
        ' Any runtime error jumps to the next statement. A failing line leaves its control or flag
        ' unchanged while the rest of the screen is still filled.
        On Error Resume Next
        ' Packs map_AutosetMode into bits 8 and up and map_TonFilter into the low byte. The
        ' 12-pass loop then copies bits 0 to 11 into bAutoSet. Example: AutosetMode 2 and
        ' TonFilter 1 give 513, which sets bAutoSet(0) and bAutoSet(9).
        iDummy_Map = (map_AutosetMode << 8) Or (map_TonFilter)
        ILoopByte = 0
        Do
            ' Compares the floating division with its Int value. They differ only when the lowest
            ' remaining bit is 1, so this acts as a parity test before the right shift.
            Ans_Dec = iDummy_Map / 2
            Ans_Int = Int(iDummy_Map / 2)
            If Ans_Dec <> Ans_Int Then
                bAutoSet(ILoopByte) = True
                iDummy_Map >>= 1
            Else
                bAutoSet(ILoopByte) = False
                iDummy_Map >>= 1
            End If
            ILoopByte += 1
        Loop While ILoopByte < 12
        iPress_Type = map_PressType
        Hardware_DP_Int = map_DecPt
        iCaptureMode = map_CaptureMode
        ' Keeps only the upper nibble of the capture mode. For example, 81 (hex 51) becomes 5,
        ' which selects the 135 minimum below and the MultiStrike highlight for press type 3.
        iCaptureMode >>= 4

        If iCaptureMode = 5 Then
            iDegree_Min = 135
        Else
            iDegree_Min = 35
        End If
        ' Press types 1, 2 and 3 highlight STI, TFP or Servo/MultiStrike. Every other value,
        ' including 0, highlights Standard. The FirstLevel check after the capture-mode decode can
        ' later replace that.
        Select Case iPress_Type
            Case 1
                Child_Configure.btnStandard.BackColor = Color.WhiteSmoke
                Child_Configure.btnFirstLevel.BackColor = Color.WhiteSmoke
                Child_Configure.btnSTI.BackColor = Color.Orange
                Child_Configure.btnTFP.BackColor = Color.WhiteSmoke
                Child_Configure.btnServo.BackColor = Color.WhiteSmoke
                Child_Configure.btnMultiStrike.BackColor = Color.WhiteSmoke
                Child_Configure.gbChannels.Enabled = False
            Case 2
                Child_Configure.btnStandard.BackColor = Color.WhiteSmoke
                Child_Configure.btnFirstLevel.BackColor = Color.WhiteSmoke
                Child_Configure.btnSTI.BackColor = Color.WhiteSmoke
                Child_Configure.btnTFP.BackColor = Color.Orange
                Child_Configure.btnServo.BackColor = Color.WhiteSmoke
                Child_Configure.btnMultiStrike.BackColor = Color.WhiteSmoke
                Child_Configure.gbChannels.Enabled = True
            Case 3
                Child_Configure.btnStandard.BackColor = Color.WhiteSmoke
                Child_Configure.btnFirstLevel.BackColor = Color.WhiteSmoke
                Child_Configure.btnSTI.BackColor = Color.WhiteSmoke
                Child_Configure.btnTFP.BackColor = Color.WhiteSmoke
                ' If the capture nibble is neither 4 nor 5, neither the Servo nor the MultiStrike
                ' button is recoloured, so both keep whatever colour they had before.
                If iCaptureMode = 4 Then
                    Child_Configure.btnServo.BackColor = Color.Orange
                    Child_Configure.btnMultiStrike.BackColor = Color.WhiteSmoke
                ElseIf iCaptureMode = 5 Then
                    Child_Configure.btnServo.BackColor = Color.WhiteSmoke
                    Child_Configure.btnMultiStrike.BackColor = Color.Orange
                End If
                Child_Configure.gbChannels.Enabled = True
            Case Else
                Child_Configure.btnStandard.BackColor = Color.Orange
                Child_Configure.btnFirstLevel.BackColor = Color.WhiteSmoke
                Child_Configure.btnSTI.BackColor = Color.WhiteSmoke
                Child_Configure.btnTFP.BackColor = Color.WhiteSmoke
                Child_Configure.btnServo.BackColor = Color.WhiteSmoke
                Child_Configure.btnMultiStrike.BackColor = Color.WhiteSmoke
                ' For Standard, the channel group follows the monitor's bConfigMaxChan setting
                ' instead of a fixed value.
                Child_Configure.gbChannels.Enabled = tonMonitor.bConfigMaxChan
        End Select

        ' Hardware_DP_Int becomes the power of ten that divides raw values. Hardware_DP_String
        ' becomes the matching format mask, and both are used for the threshold and capacity boxes
        ' below. Values outside 1 to 3 are treated as zero decimals.
        Select Case Hardware_DP_Int
            Case 1
                Hardware_DP_String = "0.0"
                Child_Configure.btnDP0.BackColor = Color.WhiteSmoke
                Child_Configure.btnDP1.BackColor = Color.Orange
                Child_Configure.btnDP2.BackColor = Color.WhiteSmoke
                Child_Configure.btnDP3.BackColor = Color.WhiteSmoke
            Case 2
                Hardware_DP_String = "0.00"
                Child_Configure.btnDP0.BackColor = Color.WhiteSmoke
                Child_Configure.btnDP1.BackColor = Color.WhiteSmoke
                Child_Configure.btnDP2.BackColor = Color.Orange
                Child_Configure.btnDP3.BackColor = Color.WhiteSmoke
            Case 3
                Hardware_DP_String = "0.000"
                Child_Configure.btnDP0.BackColor = Color.WhiteSmoke
                Child_Configure.btnDP1.BackColor = Color.WhiteSmoke
                Child_Configure.btnDP2.BackColor = Color.WhiteSmoke
                Child_Configure.btnDP3.BackColor = Color.Orange
            Case Else
                Hardware_DP_String = "0"
                Child_Configure.btnDP0.BackColor = Color.Orange
                Child_Configure.btnDP1.BackColor = Color.WhiteSmoke
                Child_Configure.btnDP2.BackColor = Color.WhiteSmoke
                Child_Configure.btnDP3.BackColor = Color.WhiteSmoke
        End Select

        ' Same bit unpacking as above, but over 16 bits: map_TonMode fills bCaptureMode(0) to (7)
        ' and map_CaptureMode fills (8) to (15). Because of the 8-bit shift, bCaptureMode(5)
        ' always comes from map_TonMode.
        iDummy_Map = (map_CaptureMode << 8) Or (map_TonMode)
        ILoopByte = 0
        Do
            Ans_Dec = iDummy_Map / 2
            Ans_Int = Int(iDummy_Map / 2)
            If Ans_Dec <> Ans_Int Then
                bCaptureMode(ILoopByte) = True
                iDummy_Map >>= 1
            Else
                bCaptureMode(ILoopByte) = False
                iDummy_Map >>= 1
            End If
            ILoopByte += 1
        Loop While ILoopByte < 16
        Hardware_Trigger_Method = map_TriggerMode

        Dummy_Hold_Value = 0

        ' Exactly one of the five trigger flags ends up True, and the matching button is
        ' highlighted. Threshold and probe leave txtAngle untouched, while every other case shows
        ' map_RsvrPos there.
        Select Case Hardware_Trigger_Method
            Case 0
                bThreshold = True
                bProbe = False
                bResolver = False
                bEncoder = False
                bGrayCode = False

                Child_Configure.btnThreshold.BackColor = Color.Orange
                Child_Configure.btnProbe.BackColor = Color.WhiteSmoke
                Child_Configure.btnResolver.BackColor = Color.WhiteSmoke
                Child_Configure.btnEncoder.BackColor = Color.WhiteSmoke
                Child_Configure.btnGrayCode.BackColor = Color.WhiteSmoke

                Child_Configure.txtOffset.Enabled = False
                Child_Configure.txtTurnsRatio.Enabled = False
                Child_Configure.txtThreshold.Enabled = True
            Case 1
                bThreshold = False
                bProbe = True
                bResolver = False
                bEncoder = False
                bGrayCode = False

                Child_Configure.btnThreshold.BackColor = Color.WhiteSmoke
                Child_Configure.btnProbe.BackColor = Color.Orange
                Child_Configure.btnResolver.BackColor = Color.WhiteSmoke
                Child_Configure.btnEncoder.BackColor = Color.WhiteSmoke
                Child_Configure.btnGrayCode.BackColor = Color.WhiteSmoke

                Child_Configure.txtOffset.Enabled = False
                Child_Configure.txtTurnsRatio.Enabled = False
                Child_Configure.txtThreshold.Enabled = False
            Case 2
                bThreshold = False
                bProbe = False
                bResolver = True
                bEncoder = False
                bGrayCode = False

                Child_Configure.btnThreshold.BackColor = Color.WhiteSmoke
                Child_Configure.btnProbe.BackColor = Color.WhiteSmoke
                Child_Configure.btnResolver.BackColor = Color.Orange
                Child_Configure.btnEncoder.BackColor = Color.WhiteSmoke
                Child_Configure.btnGrayCode.BackColor = Color.WhiteSmoke

                Child_Configure.txtOffset.Enabled = True
                ' Turns ratio can be edited only for the resolver trigger on monitor models 10 and
                ' 11, the same models whose ratio is read from Map(4, 6) further down.
                If iMonModel = 10 Or iMonModel = 11 Then
                    Child_Configure.txtTurnsRatio.Enabled = True
                Else
                    Child_Configure.txtTurnsRatio.Enabled = False
                End If
                Child_Configure.txtThreshold.Enabled = False
                Child_Configure.txtAngle.Text = map_RsvrPos.ToString
            Case 3
                bThreshold = False
                bProbe = False
                bResolver = False
                bEncoder = True
                bGrayCode = False

                Child_Configure.btnThreshold.BackColor = Color.WhiteSmoke
                Child_Configure.btnProbe.BackColor = Color.WhiteSmoke
                Child_Configure.btnResolver.BackColor = Color.WhiteSmoke
                Child_Configure.btnEncoder.BackColor = Color.Orange
                Child_Configure.btnGrayCode.BackColor = Color.WhiteSmoke

                Child_Configure.txtOffset.Enabled = True
                Child_Configure.txtTurnsRatio.Enabled = False
                Child_Configure.txtThreshold.Enabled = False
                Child_Configure.txtAngle.Text = map_RsvrPos.ToString
            Case 4
                bThreshold = False
                bProbe = False
                bResolver = False
                bEncoder = False
                bGrayCode = True

                Child_Configure.btnThreshold.BackColor = Color.WhiteSmoke
                Child_Configure.btnProbe.BackColor = Color.WhiteSmoke
                Child_Configure.btnResolver.BackColor = Color.WhiteSmoke
                Child_Configure.btnEncoder.BackColor = Color.WhiteSmoke
                Child_Configure.btnGrayCode.BackColor = Color.Orange

                Child_Configure.txtOffset.Enabled = False
                Child_Configure.txtThreshold.Enabled = False
                Child_Configure.txtTurnsRatio.Enabled = False
                Child_Configure.txtAngle.Text = map_RsvrPos.ToString
            ' Any unknown trigger value is handled exactly like case 2, the resolver.
            Case Else
                bThreshold = False
                bProbe = False
                bResolver = True
                bEncoder = False
                bGrayCode = False

                Child_Configure.btnThreshold.BackColor = Color.WhiteSmoke
                Child_Configure.btnProbe.BackColor = Color.WhiteSmoke
                Child_Configure.btnResolver.BackColor = Color.Orange
                Child_Configure.btnEncoder.BackColor = Color.WhiteSmoke
                Child_Configure.btnGrayCode.BackColor = Color.WhiteSmoke

                Child_Configure.txtOffset.Enabled = True
                If iMonModel = 10 Or iMonModel = 11 Then
                    Child_Configure.txtTurnsRatio.Enabled = True
                Else
                    Child_Configure.txtTurnsRatio.Enabled = False
                End If
                Child_Configure.txtThreshold.Enabled = False
                Child_Configure.txtAngle.Text = map_RsvrPos.ToString

        End Select
        Child_Configure.txtOffset.Text = map_RsvrOffset.ToString
        If iMonModel = 10 Or iMonModel = 11 Then
            ' The high byte of Map(4, 6) is the whole part and the low byte is hundredths.
            ' Example: 793 (hex 0319) gives 3 + 25/100, shown as "3.25". Other models always show
            ' "1.00".
            Child_Configure.txtTurnsRatio.Text = Format((Map(4, 6) >> 8) + ((Map(4, 6) And (&HFF)) / 100), "0.00")
        Else
            Child_Configure.txtTurnsRatio.Text = "1.00"
        End If
        ' The threshold is stored as a fraction of 1024 of the channel-0 capacity. Example:
        ' threshold 512, capacity 1000 and one decimal give 512*1000/1024 = 500, then 500/10 = 50,
        ' shown as "50.0".
        Child_Configure.txtThreshold.Text = Format((map_Threshold * map_Capacity(0) / 1024) / (10 ^ (Hardware_DP_Int)), Hardware_DP_String)
        Child_Configure.txtCapturePosition.Text = map_DelayPos.ToString
        Child_Configure.txtCapturTime.Text = map_DelayTime.ToString

        ' Each raw capacity is scaled by the same decimal setting. Example: 1234 with two decimals
        ' is shown as "12.34".
        Child_Configure.txtCap0.Text = Format(map_Capacity(0) / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Configure.txtCap1.Text = Format(map_Capacity(1) / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Configure.txtCap2.Text = Format(map_Capacity(2) / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Configure.txtCap3.Text = Format(map_Capacity(3) / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Configure.txtCap4.Text = Format(map_Capacity(4) / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Configure.txtCap5.Text = Format(map_Capacity(5) / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Configure.txtCap6.Text = Format(map_Capacity(6) / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Configure.txtCap7.Text = Format(map_Capacity(7) / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Configure.txtCap8.Text = Format(map_Capacity(8) / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Child_Configure.txtCap9.Text = Format(map_Capacity(9) / (10 ^ Hardware_DP_Int), Hardware_DP_String)

        ' Bit 5 of map_TonMode picks which of the two shunt radio buttons is checked.
        If bCaptureMode(5) = True Then
            Child_Configure.rdShunt1M.Checked = False
            Child_Configure.rdShunt200K.Checked = True
        Else
            Child_Configure.rdShunt1M.Checked = True
            Child_Configure.rdShunt200K.Checked = False
        End If

        ' bAutoSet(9) comes from bit 1 of map_AutosetMode. When it is set, both autoset source
        ' radios are enabled, and users at levels 1 to 3 get Main_Setup_Learn(True, True). Any
        ' other level gets (False, False).
        If bAutoSet(9) = True Then
            Child_Configure.chkEnableAutoset.Checked = True
            Child_Configure.rdAutosetBench.Enabled = True
            Child_Configure.rdAutoSetCap.Enabled = True
            If User_Logged_Level = 3 Or User_Logged_Level = 2 Or User_Logged_Level = 1 Then
                Main_Setup_Learn(True, True)
            Else
                Main_Setup_Learn(False, False)
            End If
        Else
            Child_Configure.chkEnableAutoset.Checked = False
            ' Model 3 keeps the autoset source radios in their current enabled state even when
            ' autoset is off. For users at levels 1 to 3 it also keeps the second Main_Setup_Learn
            ' argument True.
            If iMonModel <> 3 Then
                Child_Configure.rdAutosetBench.Enabled = False
                Child_Configure.rdAutoSetCap.Enabled = False
            End If
            If User_Logged_Level = 3 Or User_Logged_Level = 2 Or User_Logged_Level = 1 Then
                If iMonModel = 3 Then
                    Main_Setup_Learn(True, True)
                Else
                    Main_Setup_Learn(True, False)
                End If
            Else
                Main_Setup_Learn(False, False)
            End If
        End If

        If bAutoSet(10) = True Then
            Child_Configure.chkEnableEnv.Checked = True
        Else
            Child_Configure.chkEnableEnv.Checked = False
        End If

        ' Press type 3 locks the envelope checkbox after its checked state has been set from
        ' bAutoSet(10).
        If iPress_Type = 3 Then
            Child_Configure.chkEnableEnv.Enabled = False
        Else
            Child_Configure.chkEnableEnv.Enabled = True
        End If

        ' bAutoSet(11) chooses the capacity source when set and the bench source when clear. One
        ' of the two radios is always checked.
        If bAutoSet(11) = True Then
            Child_Configure.rdAutoSetCap.Checked = True
            Child_Configure.rdAutosetBench.Checked = False
        Else
            Child_Configure.rdAutoSetCap.Checked = False
            Child_Configure.rdAutosetBench.Checked = True
        End If

        ' Reads iTonFilter, not the map_TonFilter byte unpacked above. A value outside 0 to 2
        ' leaves all three filter radios as they were.
        If iTonFilter = 0 Then
            Child_Configure.rdTonFilterNormal.Checked = True
            Child_Configure.rdTonFilterMedium.Checked = False
            Child_Configure.rdTonFilterNone.Checked = False
        ElseIf iTonFilter = 1 Then
            Child_Configure.rdTonFilterNormal.Checked = False
            Child_Configure.rdTonFilterMedium.Checked = True
            Child_Configure.rdTonFilterNone.Checked = False
        ElseIf iTonFilter = 2 Then
            Child_Configure.rdTonFilterNormal.Checked = False
            Child_Configure.rdTonFilterMedium.Checked = False
            Child_Configure.rdTonFilterNone.Checked = True
        End If

        Child_Configure.txtFirmware.Text = map_ROM
        ' Writes the same offset as the earlier ToString line, this time through the implicit
        ' conversion allowed by Option Strict Off.
        Child_Configure.txtOffset.Text = map_RsvrOffset

        Hardware_Capture_Mode = map_CaptureMode
        ' Only 0, 1, 17, 33 and 49 are recognised, that is hex 00, 01, 11, 21 and 31. Any other
        ' value leaves the five capture flags with the values from the previous call.
        Select Case Hardware_Capture_Mode
            Case 0
                bB4 = False
                bNormalPeak = True
                bFirstLevel = False
                bSecondLevel = False
                bPointInTime = False
            Case 1
                bB4 = True
                bNormalPeak = False
                bFirstLevel = False
                bSecondLevel = False
                bPointInTime = False
            Case 17
                bB4 = False
                bNormalPeak = False
                bFirstLevel = True
                bSecondLevel = False
                bPointInTime = False
            Case 33
                bB4 = False
                bNormalPeak = False
                bFirstLevel = False
                bSecondLevel = True
                bPointInTime = False
            Case 49
                bB4 = False
                bNormalPeak = False
                bFirstLevel = False
                bSecondLevel = False
                bPointInTime = True
        End Select

        ' A first-level capture on press type 0 overrides the Standard highlight set earlier.
        ' Other press types keep their own highlight.
        If bFirstLevel = True And iPress_Type = 0 Then
            Child_Configure.btnStandard.BackColor = Color.WhiteSmoke
            Child_Configure.btnFirstLevel.BackColor = Color.Orange
            Child_Configure.btnSTI.BackColor = Color.WhiteSmoke
            Child_Configure.btnTFP.BackColor = Color.WhiteSmoke
            Child_Configure.btnServo.BackColor = Color.WhiteSmoke
            Child_Configure.btnMultiStrike.BackColor = Color.WhiteSmoke
        End If

        ' The capture-delay group is active for first-level capture or press type 1. Threshold and
        ' probe triggers use the delay time, and every other trigger uses the delay position.
        If bFirstLevel = True Or iPress_Type = 1 Then
            If Hardware_Trigger_Method = 0 Or Hardware_Trigger_Method = 1 Then
                Child_Configure.GroupBox36.Enabled = True
                Child_Configure.txtCapturTime.Enabled = True
                Child_Configure.txtCapturePosition.Enabled = False
            Else
                Child_Configure.GroupBox36.Enabled = True
                Child_Configure.txtCapturTime.Enabled = False
                Child_Configure.txtCapturePosition.Enabled = True
            End If
        Else
            Child_Configure.GroupBox36.Enabled = False
        End If

        ' For press type 1, enveloping is tied to monitor models 10 and 11. For all other press
        ' types it follows the monitor's bEnvelopesSupported flag.
        If iPress_Type = 1 Then
            If iMonModel <> 10 And iMonModel <> 11 Then
                Child_Configure.gbEnveloping.Enabled = False
            Else
                Child_Configure.gbEnveloping.Enabled = True
            End If
        Else
            Child_Configure.gbEnveloping.Enabled = tonMonitor.bEnvelopesSupported
        End If

        iNum_Channels = map_MaxChan
        ' ColumnIndexer takes the raw channel count and ColumnNumber takes one more than it.
        ' Example: 4 channels give 4 and 5.
        ColumnIndexer = iNum_Channels
        ColumnNumber = iNum_Channels + 1

        ' A count of 0 highlights no button, 2 and 4 highlight their own buttons, and 7 highlights
        ' btnChannels6. Any other count, including 8, highlights btnChannels8.
        Select Case iNum_Channels
            Case 0
                Child_Configure.btnChannels2.BackColor = Color.WhiteSmoke
                Child_Configure.btnChannels4.BackColor = Color.WhiteSmoke
                Child_Configure.btnChannels6.BackColor = Color.WhiteSmoke
                Child_Configure.btnChannels8.BackColor = Color.WhiteSmoke
            Case 2
                Child_Configure.btnChannels2.BackColor = Color.Orange
                Child_Configure.btnChannels4.BackColor = Color.WhiteSmoke
                Child_Configure.btnChannels6.BackColor = Color.WhiteSmoke
                Child_Configure.btnChannels8.BackColor = Color.WhiteSmoke
            Case 4
                Child_Configure.btnChannels2.BackColor = Color.WhiteSmoke
                Child_Configure.btnChannels4.BackColor = Color.Orange
                Child_Configure.btnChannels6.BackColor = Color.WhiteSmoke
                Child_Configure.btnChannels8.BackColor = Color.WhiteSmoke
            Case 7
                Child_Configure.btnChannels2.BackColor = Color.WhiteSmoke
                Child_Configure.btnChannels4.BackColor = Color.WhiteSmoke
                Child_Configure.btnChannels6.BackColor = Color.Orange
                Child_Configure.btnChannels8.BackColor = Color.WhiteSmoke
            Case Else
                Child_Configure.btnChannels2.BackColor = Color.WhiteSmoke
                Child_Configure.btnChannels4.BackColor = Color.WhiteSmoke
                Child_Configure.btnChannels6.BackColor = Color.WhiteSmoke
                Child_Configure.btnChannels8.BackColor = Color.Orange
        End Select
        ' bStandardCal selects the gain calibration radio when True and the PPT radio otherwise,
        ' so exactly one is checked.
        If bStandardCal = True Then
            Child_Configure.rbCalMethodGain.Checked = True
            Child_Configure.rbCalMethodPPT.Checked = False
        Else
            Child_Configure.rbCalMethodGain.Checked = False
            Child_Configure.rbCalMethodPPT.Checked = True
        End If

    End Sub

#End Region
End Class
