' Turns the raw per-channel tonnage readings and setpoints held in the map_ arrays into tonnage
' values, then shows them on the Child_Tonnage form as numbers and as bar positions.
' Update_Tonnage_Screen picks one source array from the mode flags and scales all five channels (0
' feeds the total label, 1 to 4 the corner labels and bars) by channel capacity. It then fills the
' labels and places the peak bars and the setpoint window bars. It reads the shared flags,
' Hardware_DP_Int, Hardware_DP_String and xBar_Height, and leaves its results in Tonnage_Peak,
' Tonnage_Highset and Tonnage_Lowset.
Imports SoftwareToolbox
Partial Public Class Main
    Inherits System.Windows.Forms.Form


#Region "Declarations"
    'Tonnage

#End Region

#Region "Tonnage"
    ''' <summary>
    ''' Each scaled value is raw * capacity / 1024 / 10^Hardware_DP_Int, so a raw 1024 means full
    ''' channel capacity. Format with Hardware_DP_String rounds it to the display pattern, and CDec
    ''' turns it back into a Decimal. For example, raw 512 with capacity 2000 and Hardware_DP_Int 1
    ''' gives 512*2000/1024 = 1000, then 1000/10 = 100.
    ''' </summary>
    Public Sub Update_Tonnage_Screen()
        'Purpose:   To Update the Tonnage and Bar Sections of the Tonnage Screen


        If bReverse = True Then
            ' The branch order sets the priority. Reverse wins over every press type, and press
            ' type 1 wins over bFirstLevel. First level therefore only applies to press types
            ' other than 1, and press types 2 and 3 only apply when bFirstLevel is off.
            Child_Tonnage.lblMonitorMode.Text = "REVERSE"
            Tonnage_Peak(0) = CDec(Format(map_RevTons(0) * map_Capacity(0) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(1) = CDec(Format(map_RevTons(1) * map_Capacity(1) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(2) = CDec(Format(map_RevTons(2) * map_Capacity(2) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(3) = CDec(Format(map_RevTons(3) * map_Capacity(3) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(4) = CDec(Format(map_RevTons(4) * map_Capacity(4) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
        ElseIf iPress_Type = 1 Then   'STI, Utilize Before 4 Tons
            ' Press type 1 shows the map_B4Tons readings instead of the peak readings.
            Child_Tonnage.lblMonitorMode.Text = "STI MODE"
            Tonnage_Peak(0) = CDec(Format(map_B4Tons(0) * map_Capacity(0) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(1) = CDec(Format(map_B4Tons(1) * map_Capacity(1) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(2) = CDec(Format(map_B4Tons(2) * map_Capacity(2) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(3) = CDec(Format(map_B4Tons(3) * map_Capacity(3) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(4) = CDec(Format(map_B4Tons(4) * map_Capacity(4) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
        ElseIf bFirstLevel = True Then  'Utilize First-Level Tonnage
            ' First-level mode shows map_FirstLvlTons for any press type that reaches this branch.
            Child_Tonnage.lblMonitorMode.Text = "FIRST LEVEL MODE"
            Tonnage_Peak(0) = CDec(Format(map_FirstLvlTons(0) * map_Capacity(0) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(1) = CDec(Format(map_FirstLvlTons(1) * map_Capacity(1) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(2) = CDec(Format(map_FirstLvlTons(2) * map_Capacity(2) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(3) = CDec(Format(map_FirstLvlTons(3) * map_Capacity(3) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(4) = CDec(Format(map_FirstLvlTons(4) * map_Capacity(4) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
        ElseIf iPress_Type = 2 Then
            ' Press type 2 shows the map_TFPTons readings.
            Child_Tonnage.lblMonitorMode.Text = "TFP MODE"
            Tonnage_Peak(0) = CDec(Format(map_TFPTons(0) * map_Capacity(0) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(1) = CDec(Format(map_TFPTons(1) * map_Capacity(1) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(2) = CDec(Format(map_TFPTons(2) * map_Capacity(2) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(3) = CDec(Format(map_TFPTons(3) * map_Capacity(3) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(4) = CDec(Format(map_TFPTons(4) * map_Capacity(4) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
        ElseIf iPress_Type = 3 Then
            ' Capture mode only changes the mode text here. Both press type 3 labels use the same
            ' map_PeakTons values as standard mode.
            If iCaptureMode = 4 Then
                Child_Tonnage.lblMonitorMode.Text = "PENDULUM MODE"
            Else
                Child_Tonnage.lblMonitorMode.Text = "MULTI-STRIKE MODE"
            End If
            Tonnage_Peak(0) = CDec(Format(map_PeakTons(0) * map_Capacity(0) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(1) = CDec(Format(map_PeakTons(1) * map_Capacity(1) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(2) = CDec(Format(map_PeakTons(2) * map_Capacity(2) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(3) = CDec(Format(map_PeakTons(3) * map_Capacity(3) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(4) = CDec(Format(map_PeakTons(4) * map_Capacity(4) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
        Else
            ' This branch covers every remaining case, including unknown press types.
            Child_Tonnage.lblMonitorMode.Text = "STANDARD MODE"
            Tonnage_Peak(0) = CDec(Format(map_PeakTons(0) * map_Capacity(0) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(1) = CDec(Format(map_PeakTons(1) * map_Capacity(1) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(2) = CDec(Format(map_PeakTons(2) * map_Capacity(2) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(3) = CDec(Format(map_PeakTons(3) * map_Capacity(3) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Peak(4) = CDec(Format(map_PeakTons(4) * map_Capacity(4) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
        End If

        'High Setpoint
        If bReverse = True Then
            ' Reverse mode uses its own high setpoint array. Its low setpoint is fixed at zero, so
            ' the window bar runs from the reverse setpoint down to the empty position.
            Tonnage_Highset(0) = CDec(Format(map_RevSetpt(0) * map_Capacity(0) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Highset(1) = CDec(Format(map_RevSetpt(1) * map_Capacity(1) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Highset(2) = CDec(Format(map_RevSetpt(2) * map_Capacity(2) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Highset(3) = CDec(Format(map_RevSetpt(3) * map_Capacity(3) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Highset(4) = CDec(Format(map_RevSetpt(4) * map_Capacity(4) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))

            Tonnage_Lowset(0) = CDec(Format(0 * map_Capacity(0) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Lowset(1) = CDec(Format(0 * map_Capacity(1) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Lowset(2) = CDec(Format(0 * map_Capacity(2) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Lowset(3) = CDec(Format(0 * map_Capacity(3) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Lowset(4) = CDec(Format(0 * map_Capacity(4) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
        Else
            ' Outside reverse, the high and low setpoints use the same capacity scaling as the
            ' peaks, so both bars sit on the same scale.
            Tonnage_Highset(0) = CDec(Format(map_HiSetpt(0) * map_Capacity(0) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Highset(1) = CDec(Format(map_HiSetpt(1) * map_Capacity(1) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Highset(2) = CDec(Format(map_HiSetpt(2) * map_Capacity(2) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Highset(3) = CDec(Format(map_HiSetpt(3) * map_Capacity(3) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Highset(4) = CDec(Format(map_HiSetpt(4) * map_Capacity(4) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))

            Tonnage_Lowset(0) = CDec(Format(map_LoSetpt(0) * map_Capacity(0) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Lowset(1) = CDec(Format(map_LoSetpt(1) * map_Capacity(1) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Lowset(2) = CDec(Format(map_LoSetpt(2) * map_Capacity(2) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Lowset(3) = CDec(Format(map_LoSetpt(3) * map_Capacity(3) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            Tonnage_Lowset(4) = CDec(Format(map_LoSetpt(4) * map_Capacity(4) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
        End If

        'Update Tonnage Screen Fields
        Child_Tonnage.lblTotal_Tonnage.Text = Tonnage_Peak(0).ToString
        ' The labels get the values before the reverse doubling below, so in reverse the text
        ' shows the true scaled tonnage and only the bars are stretched.
        Child_Tonnage.lblLR_Tonnage.Text = Tonnage_Peak(1).ToString
        Child_Tonnage.lblRR_Tonnage.Text = Tonnage_Peak(2).ToString
        Child_Tonnage.lblLF_Tonnage.Text = Tonnage_Peak(3).ToString
        Child_Tonnage.lblRF_Tonnage.Text = Tonnage_Peak(4).ToString

        'Update Tonnage Screen Bars
        If bReverse = True Then
            ' In reverse, corner peaks are doubled, so a raw reverse reading of 512 already fills
            ' a corner bar. Tonnage_Peak keeps the doubled values after this routine returns, and
            ' channel 0 is never doubled.
            Tonnage_Peak(1) *= 2
            Tonnage_Peak(2) *= 2
            Tonnage_Peak(3) *= 2
            Tonnage_Peak(4) *= 2
        End If
        ' Top = full height - peak * (full height / full-scale tons) + offset, where
        ' xBar_Height(0) is the bar's pixel height, xBar_Height(1) its top offset, and full scale
        ' is capacity / 10^Hardware_DP_Int. For example, height 200, capacity 2000, DP 1 and peak
        ' 100 give 200 - 100*(200/200) + offset = 100 + offset. The fill fraction therefore equals
        ' raw / 1024.
        Child_Tonnage.barTonnage_LR.Top = xBar_Height(0) - (CDec(Tonnage_Peak(1)) * (CDec(xBar_Height(0)) / (map_Capacity(1) / (10 ^ Hardware_DP_Int)))) + xBar_Height(1)
        Child_Tonnage.barTonnage_RR.Top = xBar_Height(0) - (CDec(Tonnage_Peak(2)) * (CDec(xBar_Height(0)) / (map_Capacity(2) / (10 ^ Hardware_DP_Int)))) + xBar_Height(1)
        Child_Tonnage.barTonnage_LF.Top = xBar_Height(0) - (CDec(Tonnage_Peak(3)) * (CDec(xBar_Height(0)) / (map_Capacity(3) / (10 ^ Hardware_DP_Int)))) + xBar_Height(1)
        Child_Tonnage.barTonnage_RF.Top = xBar_Height(0) - (CDec(Tonnage_Peak(4)) * (CDec(xBar_Height(0)) / (map_Capacity(4) / (10 ^ Hardware_DP_Int)))) + xBar_Height(1)

        'Verify the bars aren't going negative
        If Child_Tonnage.barTonnage_LR.Top < 0 Then Child_Tonnage.barTonnage_LR.Top = 0
        ' A peak above full scale by more than the offset would put Top below zero. Clamping pins
        ' the bar at the top of the form.
        If Child_Tonnage.barTonnage_RR.Top < 0 Then Child_Tonnage.barTonnage_RR.Top = 0
        If Child_Tonnage.barTonnage_LF.Top < 0 Then Child_Tonnage.barTonnage_LF.Top = 0
        If Child_Tonnage.barTonnage_RF.Top < 0 Then Child_Tonnage.barTonnage_RF.Top = 0

        'Update Window Bars
        If bReverse = True Then
            ' Doubling the high setpoint in reverse keeps the window on the same stretched scale
            ' as the doubled peak bars. Tonnage_Lowset is zero in reverse, so it needs no
            ' doubling.
            Tonnage_Highset(1) *= 2
            Tonnage_Highset(2) *= 2
            Tonnage_Highset(3) *= 2
            Tonnage_Highset(4) *= 2
        End If

        'Update Window Bar Locations and Size
        Child_Tonnage.barWindow_LR.Top = xBar_Height(0) - (CDec(Tonnage_Highset(1)) * (CDec(xBar_Height(0)) / (map_Capacity(1) / (10 ^ Hardware_DP_Int)))) + xBar_Height(1)
        ' The window's Top is the high setpoint position. Its Height is the low setpoint position,
        ' using offset xBar_Height(1), minus the high position, using offset xBar_Height(2). This
        ' simplifies to (high - low) * pixels-per-ton + xBar_Height(1) - xBar_Height(2). For
        ' example, high 150 and low 50 at 1 pixel per ton give 100 pixels plus the difference of
        ' the two offsets.
        Child_Tonnage.barWindow_LR.Height = (xBar_Height(0) - (CDec(Tonnage_Lowset(1)) * (CDec(xBar_Height(0)) / (map_Capacity(1) / (10 ^ Hardware_DP_Int)))) + xBar_Height(1)) - _
        (xBar_Height(0) - (CDec(Tonnage_Highset(1)) * (CDec(xBar_Height(0)) / (map_Capacity(1) / (10 ^ Hardware_DP_Int)))) + xBar_Height(2))
        Child_Tonnage.barWindow_RR.Top = xBar_Height(0) - (CDec(Tonnage_Highset(2)) * (CDec(xBar_Height(0)) / (map_Capacity(2) / (10 ^ Hardware_DP_Int)))) + xBar_Height(1)
        Child_Tonnage.barWindow_RR.Height = (xBar_Height(0) - (CDec(Tonnage_Lowset(2)) * (CDec(xBar_Height(0)) / (map_Capacity(2) / (10 ^ Hardware_DP_Int)))) + xBar_Height(1)) - _
        (xBar_Height(0) - (CDec(Tonnage_Highset(2)) * (CDec(xBar_Height(0)) / (map_Capacity(2) / (10 ^ Hardware_DP_Int)))) + xBar_Height(2))
        Child_Tonnage.barWindow_LF.Top = xBar_Height(0) - (CDec(Tonnage_Highset(3)) * (CDec(xBar_Height(0)) / (map_Capacity(3) / (10 ^ Hardware_DP_Int)))) + xBar_Height(1)
        Child_Tonnage.barWindow_LF.Height = (xBar_Height(0) - (CDec(Tonnage_Lowset(3)) * (CDec(xBar_Height(0)) / (map_Capacity(3) / (10 ^ Hardware_DP_Int)))) + xBar_Height(1)) - _
        (xBar_Height(0) - (CDec(Tonnage_Highset(3)) * (CDec(xBar_Height(0)) / (map_Capacity(3) / (10 ^ Hardware_DP_Int)))) + xBar_Height(2))
        Child_Tonnage.barWindow_RF.Top = xBar_Height(0) - (CDec(Tonnage_Highset(4)) * (CDec(xBar_Height(0)) / (map_Capacity(4) / (10 ^ Hardware_DP_Int)))) + xBar_Height(1)
        ' The four corner windows share this formula, each with its own channel capacity. The Top
        ' values of the window bars are not clamped the way the peak bars are.
        Child_Tonnage.barWindow_RF.Height = (xBar_Height(0) - (CDec(Tonnage_Lowset(4)) * (CDec(xBar_Height(0)) / (map_Capacity(4) / (10 ^ Hardware_DP_Int)))) + xBar_Height(1)) - _
        (xBar_Height(0) - (CDec(Tonnage_Highset(4)) * (CDec(xBar_Height(0)) / (map_Capacity(4) / (10 ^ Hardware_DP_Int)))) + xBar_Height(2))

    End Sub
#End Region
End Class
