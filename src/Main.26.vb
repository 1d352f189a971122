' Converts raw per-channel tonnage readings into scaled, formatted values on the Child_Tonnage
' form and moves its bars. It also decides when the signature display should ask for a fresh
' signature. The tonnage routine picks one source array by press mode and converts it with a
' capacity and decimal-place scaling. It scales the high and low setpoints the same way, then uses
' those rounded strings to place each channel's bar and setpoint window. The signature routines
' share Counter, AutoSigDelay, bGetFirstSig and Write_bits(39) with the rest of the Main class,
' and raise that bit to request a new signature.
Imports System
Imports System.Drawing.Color
Imports System.Data.OleDb
Imports System.Data.SqlClient

Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports Microsoft.VisualBasic

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes labels for channels 0 to 9 and bars for channels 1 to 4 and 6 to 9 from the map_
    ''' arrays. It needs Child_Tonnage to exist and each array to hold at least ten entries.
    ''' </summary>
    Public Sub Update_Tonnage_Screen_8Channel()

        ' The mode checks run in a fixed priority: reverse first, then press type 1, then first
        ' level, then press types 2 and 3. So a reversed reading with press type 2 still shows the
        ' REVERSE label and values.
        If (bReverse) Then
            Child_Tonnage.lblMonitorMode.Text = "REVERSE"

            For i = 0 To 9
                ' A raw count is taken as a fraction of capacity in 1024ths, then shifted by the
                ' hardware decimal places. Example: raw 512, capacity 2000 and Hardware_DP_Int 1
                ' give 512*2000/1024/10 = 100, which Hardware_DP_String then formats.
                Tonnage_Peak(i) = Format(map_RevTons(i) * map_Capacity(i) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Next i

        ElseIf (iPress_Type = 1) Then
            Child_Tonnage.lblMonitorMode.Text = "STI MODE"

            For i = 0 To 9
                Tonnage_Peak(i) = Format(map_B4Tons(i) * map_Capacity(i) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Next i

        ElseIf (bFirstLevel) Then
            Child_Tonnage.lblMonitorMode.Text = "FIRST LEVEL MODE"

            For i = 0 To 9
                Tonnage_Peak(i) = Format(map_FirstLvlTons(i) * map_Capacity(i) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Next i

        ElseIf (iPress_Type = 2) Then
            Child_Tonnage.lblMonitorMode.Text = "TFP MODE"

            For i = 0 To 9
                Tonnage_Peak(i) = Format(map_TFPTons(i) * map_Capacity(i) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Next i

        ElseIf (iPress_Type = 3) Then
            ' Pendulum and multi-strike differ only in the label; both read map_PeakTons, just as
            ' the standard case does.
            If iCaptureMode = 4 Then
                Child_Tonnage.lblMonitorMode.Text = "PENDULUM MODE"
            Else
                Child_Tonnage.lblMonitorMode.Text = "MULTI-STRIKE MODE"
            End If

            For i = 0 To 9
                Tonnage_Peak(i) = Format(map_PeakTons(i) * map_Capacity(i) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Next i


        Else
            Child_Tonnage.lblMonitorMode.Text = "STANDARD MODE"

            For i = 0 To 9
                Tonnage_Peak(i) = Format(map_PeakTons(i) * map_Capacity(i) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
            Next i
        End If

        ' Setpoints use the same scaling as the peaks, so bars and windows share one pixel scale;
        ' they are computed in every mode.
        For i = 0 To 9
            Tonnage_Highset(i) = Format(map_HiSetpt(i) * map_Capacity(i) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Next i

        For i = 0 To 9
            Tonnage_Lowset(i) = Format(map_LoSetpt(i) * map_Capacity(i) / 1024 / (10 ^ Hardware_DP_Int), Hardware_DP_String)
        Next i

        ' Channels 0 and 5 get labels only; no bar is positioned for them below.
        Child_Tonnage.lblCH0_Tonnage.Text = Tonnage_Peak(0).ToString
        Child_Tonnage.lblCH1_Tonnage.Text = Tonnage_Peak(1).ToString
        Child_Tonnage.lblCH2_Tonnage.Text = Tonnage_Peak(2).ToString
        Child_Tonnage.lblCH3_Tonnage.Text = Tonnage_Peak(3).ToString
        Child_Tonnage.lblCH4_Tonnage.Text = Tonnage_Peak(4).ToString

        Child_Tonnage.lblCH5_Tonnage.Text = Tonnage_Peak(5).ToString

        Child_Tonnage.lblCH6_Tonnage.Text = Tonnage_Peak(6).ToString
        Child_Tonnage.lblCH7_Tonnage.Text = Tonnage_Peak(7).ToString
        Child_Tonnage.lblCH8_Tonnage.Text = Tonnage_Peak(8).ToString
        Child_Tonnage.lblCH9_Tonnage.Text = Tonnage_Peak(9).ToString

        'change bars instead
        Child_Tonnage.barTonnage_CH1.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Peak(1)) * (CDbl(xBar_Height(0)) / (map_Capacity(1) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        ' Like the CH1 line above, Top = H0 - tons * H0 / (capacity / 10^DP) + H1, where
        ' xBar_Height(0) is the full bar travel and xBar_Height(1) an offset. Example: H0 300, H1
        ' 20, capacity 2000 and DP 1 give 1.5 pixels per ton. Then 100 tons puts Top at 300 - 150
        ' + 20 = 170, zero tons gives 320 and full capacity gives 20. CDbl reads back the rounded
        ' display value, so bars match the labels. Capacity must be nonzero for each channel
        ' drawn.
        Child_Tonnage.barTonnage_CH2.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Peak(2)) * (CDbl(xBar_Height(0)) / (map_Capacity(2) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barTonnage_CH3.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Peak(3)) * (CDbl(xBar_Height(0)) / (map_Capacity(3) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barTonnage_CH4.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Peak(4)) * (CDbl(xBar_Height(0)) / (map_Capacity(4) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barTonnage_CH6.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Peak(6)) * (CDbl(xBar_Height(0)) / (map_Capacity(6) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barTonnage_CH7.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Peak(7)) * (CDbl(xBar_Height(0)) / (map_Capacity(7) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barTonnage_CH8.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Peak(8)) * (CDbl(xBar_Height(0)) / (map_Capacity(8) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barTonnage_CH9.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Peak(9)) * (CDbl(xBar_Height(0)) / (map_Capacity(9) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))

        ' A reading above capacity moves Top above the offset and can make it negative. Top is
        ' clamped at 0, with no matching clamp at the bottom.
        If Child_Tonnage.barTonnage_CH1.Top < 0 Then Child_Tonnage.barTonnage_CH1.Top = 0
        If Child_Tonnage.barTonnage_CH2.Top < 0 Then Child_Tonnage.barTonnage_CH2.Top = 0
        If Child_Tonnage.barTonnage_CH3.Top < 0 Then Child_Tonnage.barTonnage_CH3.Top = 0
        If Child_Tonnage.barTonnage_CH4.Top < 0 Then Child_Tonnage.barTonnage_CH4.Top = 0

        If Child_Tonnage.barTonnage_CH6.Top < 0 Then Child_Tonnage.barTonnage_CH6.Top = 0
        If Child_Tonnage.barTonnage_CH7.Top < 0 Then Child_Tonnage.barTonnage_CH7.Top = 0
        If Child_Tonnage.barTonnage_CH8.Top < 0 Then Child_Tonnage.barTonnage_CH8.Top = 0
        If Child_Tonnage.barTonnage_CH9.Top < 0 Then Child_Tonnage.barTonnage_CH9.Top = 0

        ' The window's Top comes from the high setpoint, so its upper edge marks the high limit on
        ' the same scale as the bar.
        Child_Tonnage.barWindow_CH1.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(1)) * (CDbl(xBar_Height(0)) / (map_Capacity(1) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        ' Height is the low-setpoint position (using offset xBar_Height(1)) minus the
        ' high-setpoint position (using offset xBar_Height(2)). The window therefore spans low to
        ' high, shifted by the difference between those two offsets. Example: low 50 and high 150
        ' tons at 1.5 pixels per ton give 225 - 75 = 150 pixels, plus H1 - H2.
        Child_Tonnage.barWindow_CH1.Height = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Lowset(1)) * (CDbl(xBar_Height(0)) / (map_Capacity(1) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(1)) * (CDbl(xBar_Height(0)) / (map_Capacity(1) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

        Child_Tonnage.barWindow_CH2.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(2)) * (CDbl(xBar_Height(0)) / (map_Capacity(2) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barWindow_CH2.Height = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Lowset(2)) * (CDbl(xBar_Height(0)) / (map_Capacity(2) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(2)) * (CDbl(xBar_Height(0)) / (map_Capacity(2) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

        Child_Tonnage.barWindow_CH3.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(3)) * (CDbl(xBar_Height(0)) / (map_Capacity(3) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barWindow_CH3.Height = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Lowset(3)) * (CDbl(xBar_Height(0)) / (map_Capacity(3) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(3)) * (CDbl(xBar_Height(0)) / (map_Capacity(3) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

        Child_Tonnage.barWindow_CH4.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(4)) * (CDbl(xBar_Height(0)) / (map_Capacity(4) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barWindow_CH4.Height = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Lowset(4)) * (CDbl(xBar_Height(0)) / (map_Capacity(4) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(4)) * (CDbl(xBar_Height(0)) / (map_Capacity(4) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

        Child_Tonnage.barWindow_CH6.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(6)) * (CDbl(xBar_Height(0)) / (map_Capacity(6) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barWindow_CH6.Height = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Lowset(6)) * (CDbl(xBar_Height(0)) / (map_Capacity(6) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(6)) * (CDbl(xBar_Height(0)) / (map_Capacity(6) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

        Child_Tonnage.barWindow_CH7.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(7)) * (CDbl(xBar_Height(0)) / (map_Capacity(7) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barWindow_CH7.Height = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Lowset(7)) * (CDbl(xBar_Height(0)) / (map_Capacity(7) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(7)) * (CDbl(xBar_Height(0)) / (map_Capacity(7) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

        Child_Tonnage.barWindow_CH8.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(8)) * (CDbl(xBar_Height(0)) / (map_Capacity(8) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barWindow_CH8.Height = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Lowset(8)) * (CDbl(xBar_Height(0)) / (map_Capacity(8) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(8)) * (CDbl(xBar_Height(0)) / (map_Capacity(8) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

        Child_Tonnage.barWindow_CH9.Top = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(9)) * (CDbl(xBar_Height(0)) / (map_Capacity(9) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barWindow_CH9.Height = CInt(CDbl(xBar_Height(0)) - CDbl(Tonnage_Lowset(9)) * (CDbl(xBar_Height(0)) / (map_Capacity(9) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - CDbl(Tonnage_Highset(9)) * (CDbl(xBar_Height(0)) / (map_Capacity(9) / (10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

    End Sub

    ''' <summary>
    ''' Requests a new signature by raising Write_bits(39). In auto-signature mode this happens once
    ''' after bGetFirstSig is set; in manual mode it happens when the free-running count changes.
    ''' </summary>
    Public Sub Update_Signature_Screen()

        If Software_Auto_Sig = True Then

            ' In auto mode Signature_Number is forced to 0 on every call, not only on the first.
            Signature_Number = 0

            If bGetFirstSig Then
                bGetFirstSig = False

                Signature_Number = 0
                ' Storing the current count as the baseline keeps the manual branch from treating
                ' this count as a change later.
                Counter = map_FreeRunCnt
                AutoSigDelay = 0
                Write_bits(39) = True
            End If

        Else
            ' While Screen_Update_Pause is set, nothing in the manual branch runs, so bGetFirstSig
            ' stays set until the pause ends.
            If Screen_Update_Pause = False Then

                If bGetFirstSig Then
                    bGetFirstSig = False
                    ' Setting Counter one past the current count guarantees a mismatch. The first
                    ' call that also finds AutoSigDelay at 1 or more then requests a signature at
                    ' once.
                    Counter = map_FreeRunCnt + 1
                End If

                ' Both conditions are needed. A changed count alone does nothing while
                ' AutoSigDelay is 0, and this method resets AutoSigDelay to 0 but never raises it.
                If (map_FreeRunCnt <> Counter) And (AutoSigDelay >= 1) Then

                    Signature_Number = 0
                    Counter = map_FreeRunCnt
                    AutoSigDelay = 0
                    Write_bits(39) = True

                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Marks a learned signature as pending and raises the same Write_bits(39) entry that
    ''' Update_Signature_Screen uses. Only bLearned_Signature_To_Be_Downloaded differs between the
    ''' two requests.
    ''' </summary>
    Public Sub Learned_Signature_To_Be_Downloaded()
        bLearned_Signature_To_Be_Downloaded = True
        Write_bits(39) = True
    End Sub

End Class
