' Reads packed configuration words from the shared Map array and mirrors them on the
' Child_Configure form. In each group of mutually exclusive buttons, the selected button turns
' orange and the rest turn WhiteSmoke; related text boxes are enabled or disabled and filled with
' values. Along the way it unpacks bit flags into bAutoSet and bCaptureMode and sets shared state
' such as iPress_Type, Hardware_DP_Int, Hardware_DP_String, Hardware_Trigger_Method, the trigger
' and capture booleans and the column counters. Order matters: the decimal settings must be known
' before any value is formatted, and the first-level step runs after the press-type buttons are
' painted so it can repaint them.
Imports System.Data.SqlClient
Imports SoftwareToolbox


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only Map, iTonFilter and User_Logged_Level are read here. The results are the form's control
    ''' states, the module fields set below and the Main_Setup_Learn call.
    ''' </summary>
    Public Sub Update_Config_Trigger_Screen()
        ' This portion of the code is soley for display purposes.

        On Error Resume Next

        ' Copies bits 0 to 11 of Map(7,7) into bAutoSet(0..11), starting at the least significant
        ' bit. For example, 1536 has bits 9 and 10 set, so bAutoSet(9) and bAutoSet(10) become
        ' True and bAutoSet(11) stays False.
        iDummy_Map = Map(7, 7)
        For ILoopByte = 0 To 11
            ' The / operator divides in floating point, so an odd value gives a quotient ending in
            ' .5 while Int drops it. When the two differ, the lowest bit was 1.
            Ans_Dec = iDummy_Map / 2   'Find the fractional remainder.
            Ans_Int = Int(iDummy_Map / 2)    'Find the whole number.
            If Not Ans_Dec = Ans_Int Then
                bAutoSet(ILoopByte) = True
                iDummy_Map = iDummy_Map >> 1
            Else
                bAutoSet(ILoopByte) = False
                iDummy_Map = iDummy_Map >> 1
            End If
        Next
        ' The low byte of Map(1,7) holds the number of decimal places and the high byte holds the
        ' press type. For example, 770 (0x0302) gives Hardware_DP_Int 2 and iPress_Type 3.
        iPress_Type = Map(1, 7)
        Hardware_DP_Int = iPress_Type And 255
        iPress_Type = iPress_Type >> 8

        ' Keeps bits 12 and up of Map(2,7). A value of 5 there raises iDegree_Min to 135.
        iCaptureMode = Map(2, 7)
        iCaptureMode = iCaptureMode >> 12
        If iCaptureMode = 5 Then
            iDegree_Min = 135
        Else
            iDegree_Min = 35
        End If

        ' Types 1, 2 and 3 each highlight their own button. Every other value, including 0,
        ' highlights Standard. GroupBox3 is disabled only for type 1.
        Select Case iPress_Type
            Case 1  'STI
                Child_Configure.btnStandard.BackColor = Color.WhiteSmoke
                Child_Configure.btnFirstLevel.BackColor = Color.WhiteSmoke
                Child_Configure.btnSTI.BackColor = Color.Orange
                Child_Configure.btnTFP.BackColor = Color.WhiteSmoke
                Child_Configure.btnServo.BackColor = Color.WhiteSmoke
                Child_Configure.btnMultiStrike.BackColor = Color.WhiteSmoke
                Child_Configure.GroupBox3.Enabled = False
            Case 2  'TFP
                Child_Configure.btnStandard.BackColor = Color.WhiteSmoke
                Child_Configure.btnFirstLevel.BackColor = Color.WhiteSmoke
                Child_Configure.btnSTI.BackColor = Color.WhiteSmoke
                Child_Configure.btnTFP.BackColor = Color.Orange
                Child_Configure.btnServo.BackColor = Color.WhiteSmoke
                Child_Configure.btnMultiStrike.BackColor = Color.WhiteSmoke
                Child_Configure.GroupBox3.Enabled = True
            Case 3  'Servo
                Child_Configure.btnStandard.BackColor = Color.WhiteSmoke
                Child_Configure.btnFirstLevel.BackColor = Color.WhiteSmoke
                Child_Configure.btnSTI.BackColor = Color.WhiteSmoke
                Child_Configure.btnTFP.BackColor = Color.WhiteSmoke
                ' If iCaptureMode is neither 4 nor 5, the Servo and MultiStrike buttons keep
                ' whatever colors they had before.
                If iCaptureMode = 4 Then
                    Child_Configure.btnServo.BackColor = Color.Orange
                    Child_Configure.btnMultiStrike.BackColor = Color.WhiteSmoke
                ElseIf iCaptureMode = 5 Then
                    Child_Configure.btnServo.BackColor = Color.WhiteSmoke
                    Child_Configure.btnMultiStrike.BackColor = Color.Orange
                End If
                Child_Configure.GroupBox3.Enabled = True
            Case Else
                Child_Configure.btnStandard.BackColor = Color.Orange
                Child_Configure.btnFirstLevel.BackColor = Color.WhiteSmoke
                Child_Configure.btnSTI.BackColor = Color.WhiteSmoke
                Child_Configure.btnTFP.BackColor = Color.WhiteSmoke
                Child_Configure.btnServo.BackColor = Color.WhiteSmoke
                Child_Configure.btnMultiStrike.BackColor = Color.WhiteSmoke
                Child_Configure.GroupBox3.Enabled = True
        End Select


        ' Values 1 to 3 produce a format with that many decimals. Any other value falls to "0",
        ' but the divisions further down still use Hardware_DP_Int itself.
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

        ' Fills bCaptureMode(0..15) from bits 0 to 15 of Map(2,7), using the same parity test as
        ' above.
        iDummy_Map = Map(2, 7)
        For ILoopByte = 0 To 15
            Ans_Dec = iDummy_Map / 2
            Ans_Int = Int(iDummy_Map / 2)
            If Not Ans_Dec = Ans_Int Then
                bCaptureMode(ILoopByte) = True
                iDummy_Map = iDummy_Map >> 1
            Else
                bCaptureMode(ILoopByte) = False
                iDummy_Map = iDummy_Map >> 1
            End If
        Next

        ' The high byte of Map(8,7) selects the trigger method. The low byte is stored in
        ' Dummy_Hold_Value and is not read again in this method.
        Hardware_Trigger_Method = Map(8, 7)
        Dummy_Hold_Value = Hardware_Trigger_Method And 255
        Hardware_Trigger_Method = Hardware_Trigger_Method >> 8

        ' Exactly one of the five trigger flags ends up True. The threshold box is enabled only
        ' for Threshold, the offset box for Resolver and Encoder, and the turns ratio box only for
        ' Resolver. An unrecognised value is treated fully as Resolver.
        Select Case Hardware_Trigger_Method
            Case 0      'Threshold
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
            Case 1      'Probe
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
            Case 2      'Resolver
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
                Child_Configure.txtTurnsRatio.Enabled = True
                Child_Configure.txtThreshold.Enabled = False
                ' Threshold and Probe leave txtAngle untouched. Every other branch shows Map(4,5)
                ' there.
                Child_Configure.txtAngle.Text = Map(4, 5).ToString

            Case 3      'Encoder           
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
                Child_Configure.txtAngle.Text = Map(4, 5).ToString

            Case 4      'Gray Code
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
                Child_Configure.txtTurnsRatio.Enabled = False
                Child_Configure.txtThreshold.Enabled = False
                Child_Configure.txtAngle.Text = Map(4, 5).ToString

            Case Else   'default to resovler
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
                Child_Configure.txtTurnsRatio.Enabled = True
                Child_Configure.txtThreshold.Enabled = False
                Child_Configure.txtAngle.Text = Map(4, 5).ToString
        End Select

        Child_Configure.txtOffset.Text = Map(4, 4).ToString
        ' The high byte is the whole part and the low byte is hundredths. For example, 1305
        ' (0x0519) gives 5 + 25/100, shown as "5.25".
        Child_Configure.txtTurnsRatio.Text = Format(CDbl((Map(4, 6) >> 8) + CDbl((Map(4, 6) And 255) / 100)), "0.00")
        ' Map(5,7) is treated as a count out of 1024 of Map(0,21) and then scaled by the decimal
        ' setting. For example, 512 with Map(0,21) = 2000 and two decimals gives 512*2000/1024 =
        ' 1000, then 1000/100 = "10.00".
        Child_Configure.txtThreshold.Text = Format(CDbl((Map(5, 7) * Map(0, 21) / 1024) / (10 ^ Hardware_DP_Int)), Hardware_DP_String)
        Child_Configure.txtCapturePosition.Text = Map(3, 7).ToString
        Child_Configure.txtCapturTime.Text = Map(4, 7).ToString
        ' Rows 0 to 9 of column 21 are shown with the same decimal scaling. For example, 12345
        ' with two decimals is shown as "123.45".
        Child_Configure.txtCap0.Text = Format(((Map(0, 21)) / (10 ^ Hardware_DP_Int)), Hardware_DP_String)
        Child_Configure.txtCap1.Text = Format(((Map(1, 21)) / (10 ^ Hardware_DP_Int)), Hardware_DP_String)
        Child_Configure.txtCap2.Text = Format(((Map(2, 21)) / (10 ^ Hardware_DP_Int)), Hardware_DP_String)
        Child_Configure.txtCap3.Text = Format(((Map(3, 21)) / (10 ^ Hardware_DP_Int)), Hardware_DP_String)
        Child_Configure.txtCap4.Text = Format(((Map(4, 21)) / (10 ^ Hardware_DP_Int)), Hardware_DP_String)
        Child_Configure.txtCap5.Text = Format(((Map(5, 21)) / (10 ^ Hardware_DP_Int)), Hardware_DP_String)
        Child_Configure.txtCap6.Text = Format(((Map(6, 21)) / (10 ^ Hardware_DP_Int)), Hardware_DP_String)
        Child_Configure.txtCap7.Text = Format(((Map(7, 21)) / (10 ^ Hardware_DP_Int)), Hardware_DP_String)
        Child_Configure.txtCap8.Text = Format(((Map(8, 21)) / (10 ^ Hardware_DP_Int)), Hardware_DP_String)
        Child_Configure.txtCap9.Text = Format(((Map(9, 21)) / (10 ^ Hardware_DP_Int)), Hardware_DP_String)

        ' bAutoSet(9) checks the autoset box and enables its two radio buttons. User levels 1 to 3
        ' pass True as the first argument to Main_Setup_Learn, and the second argument is True
        ' only when autoset is also on. Every other level passes False twice.
        If bAutoSet(9) Then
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
            Child_Configure.rdAutosetBench.Enabled = False
            Child_Configure.rdAutoSetCap.Enabled = False
            If User_Logged_Level = 3 Or User_Logged_Level = 2 Or User_Logged_Level = 1 Then

                Main_Setup_Learn(True, False)
            Else
                Main_Setup_Learn(False, False)
            End If
        End If
        ' bAutoSet(10) sets the check state. The enabled state below depends only on the press
        ' type.
        If bAutoSet(10) Then
            Child_Configure.chkEnableEnv.Checked = True
        Else
            Child_Configure.chkEnableEnv.Checked = False
        End If

        ' For press type 3 the box stays disabled even when bit 10 is set.
        If iPress_Type = 3 Then
            Child_Configure.chkEnableEnv.Enabled = False
        Else
            Child_Configure.chkEnableEnv.Enabled = True
        End If

        ' bAutoSet(11) selects Cap, and a clear bit selects Bench.
        If bAutoSet(11) Then
            Child_Configure.rdAutoSetCap.Checked = True
            Child_Configure.rdAutosetBench.Checked = False
        Else
            Child_Configure.rdAutoSetCap.Checked = False
            Child_Configure.rdAutosetBench.Checked = True
        End If

        ' iTonFilter is not set in this method. Values other than 0, 1 or 2 leave all three radio
        ' buttons as they were.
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

        ' Writes the same Map(4,4) value as before, this time converted implicitly rather than
        ' with ToString.
        Child_Configure.txtOffset.Text = Map(4, 4)
        ' Shifting right by 8 keeps bits 12 and up as well, so the cases match only when those
        ' bits are 0. For example, 0x1100 becomes 17 and selects first level. But 0x5011 becomes
        ' 0x50, matches no case and leaves the five flags unchanged.
        Hardware_Capture_Mode = Map(2, 7)
        Hardware_Capture_Mode = Hardware_Capture_Mode >> 8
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

        ' With press type 0, the Standard highlight painted earlier moves to the First Level
        ' button. Other press types that fell to the default branch keep the Standard highlight.
        If bFirstLevel = True And iPress_Type = 0 Then  'Stand Mix flow

            Child_Configure.btnStandard.BackColor = Color.WhiteSmoke
            Child_Configure.btnFirstLevel.BackColor = Color.Orange
            Child_Configure.btnSTI.BackColor = Color.WhiteSmoke
            Child_Configure.btnTFP.BackColor = Color.WhiteSmoke
            Child_Configure.btnServo.BackColor = Color.WhiteSmoke
            Child_Configure.btnMultiStrike.BackColor = Color.WhiteSmoke

        End If

        ' When the group is enabled, Threshold and Probe triggers use a capture time. Every other
        ' trigger method uses a capture position instead.
        If bFirstLevel = True Or iPress_Type = 1 Then  'First Level mode applied to STI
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
        Child_Configure.GroupBox21.Enabled = True
        ' The high byte of Map(0,7) is the channel count. ColumnNumber is one more than the count,
        ' so 1024 (0x0400) gives 4 channels and ColumnNumber 5.
        iNum_Channels = Map(0, 7)
        iNum_Channels = iNum_Channels >> 8
        ColumnIndexer = iNum_Channels
        ColumnNumber = iNum_Channels + 1

        ' Counts 2, 4 and 7 highlight btnChannels2, btnChannels4 and btnChannels6. Every other
        ' count, including 0, highlights btnChannels8.
        Select Case iNum_Channels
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
    End Sub

End Class
