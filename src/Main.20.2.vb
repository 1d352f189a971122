' Refreshes the tonnage child form from the shared Map table. Each of rows 0 to 4 of Map is scaled
' by its own column 21, divided by 1024 and by 10 to the power Hardware_DP_Int, and formatted with
' Hardware_DP_String. The peak column depends on the reverse flag and the press and capture modes,
' while the high and low limit columns are fixed. The formatted strings feed the text labels, and
' are parsed back into numbers to place the vertical bars and limit windows.
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills Tonnage_Peak, Tonnage_Highset and Tonnage_Lowset first, because the screen section
    ''' below reads all three arrays. Any zero in Map column 21 for rows 1 to 4 makes the bar scale
    ''' divide by zero.
    ''' </summary>
    Public Sub Update_Tonnage_Screen()
        ' display current peak... 
        If bReverse Then
            With Child_Tonnage
                .lblMonitorMode.Text = "REVERSE"
                ' Worked example: Map(0,32)=2048, Map(0,21)=100 and Hardware_DP_Int=1 give
                ' 2048*100/1024=200, then 200/10=20. Format then renders 20 with
                ' Hardware_DP_String. Row 0 is the total, and rows 1 to 4 are LR, RR, LF and RF,
                ' matching the labels below.
                Tonnage_Peak(0) = Format((Map(0, 32) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(1) = Format((Map(1, 32) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(2) = Format((Map(2, 32) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(3) = Format((Map(3, 32) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(4) = Format((Map(4, 32) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            End With
        Else
            ' Press type 1 is tested before bFirstLevel, so it wins even when first-level is set.
            ' First-level in turn overrides press types 2 and 3.
            If iPress_Type = 1 Then
                Child_Tonnage.lblMonitorMode.Text = "STI MODE"
                Tonnage_Peak(0) = Format((Map(0, 26) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(1) = Format((Map(1, 26) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(2) = Format((Map(2, 26) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(3) = Format((Map(3, 26) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(4) = Format((Map(4, 26) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            ElseIf bFirstLevel = True Then
                ' First-level mode reads its peak from column 27.
                Child_Tonnage.lblMonitorMode.Text = "FIRST LEVEL MODE"
                Tonnage_Peak(0) = Format((Map(0, 27) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(1) = Format((Map(1, 27) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(2) = Format((Map(2, 27) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(3) = Format((Map(3, 27) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(4) = Format((Map(4, 27) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            ElseIf iPress_Type = 2 Then
                ' Press type 2 reads its peak from column 30.
                Child_Tonnage.lblMonitorMode.Text = "TFP MODE"
                Tonnage_Peak(0) = Format((Map(0, 30) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(1) = Format((Map(1, 30) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(2) = Format((Map(2, 30) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(3) = Format((Map(3, 30) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(4) = Format((Map(4, 30) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            ElseIf iPress_Type = 3 Then
                ' Capture mode 4 only changes the label text. Pendulum and multi-strike both read
                ' column 25, like standard mode.
                If iCaptureMode = 4 Then
                    Child_Tonnage.lblMonitorMode.Text = "PENDULUM MODE"
                Else
                    Child_Tonnage.lblMonitorMode.Text = "MULTI-STRIKE MODE"
                End If
                Tonnage_Peak(0) = Format((Map(0, 25) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(1) = Format((Map(1, 25) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(2) = Format((Map(2, 25) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(3) = Format((Map(3, 25) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(4) = Format((Map(4, 25) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Else
                ' Fallback for any press type other than 1, 2 or 3 when neither reverse nor
                ' first-level applies.
                Child_Tonnage.lblMonitorMode.Text = "STANDARD MODE"
                Tonnage_Peak(0) = Format((Map(0, 25) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(1) = Format((Map(1, 25) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(2) = Format((Map(2, 25) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(3) = Format((Map(3, 25) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(4) = Format((Map(4, 25) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            End If
        End If
        ' if in range window mode ... 
        Tonnage_Highset(0) = Format((Map(0, 22) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        ' The high limit comes from column 22 and is scaled the same way as the peak, whatever
        ' mode is active.
        Tonnage_Highset(1) = Format((Map(1, 22) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Highset(2) = Format((Map(2, 22) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Highset(3) = Format((Map(3, 22) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Highset(4) = Format((Map(4, 22) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        ' The low limit comes from column 23 with the same scaling.
        Tonnage_Lowset(0) = Format((Map(0, 23) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Lowset(1) = Format((Map(1, 23) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Lowset(2) = Format((Map(2, 23) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Lowset(3) = Format((Map(3, 23) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Lowset(4) = Format((Map(4, 23) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        ' update screen... 
        With Child_Tonnage
            .lblTotal_Tonnage.Text = Tonnage_Peak(0).ToString
            '' removed the abs from the next 4 values. the tonnages are always positive. Otherwise they are hidden.
            .lblLR_Tonnage.Text = Tonnage_Peak(1).ToString
            .lblRR_Tonnage.Text = Tonnage_Peak(2).ToString
            .lblLF_Tonnage.Text = Tonnage_Peak(3).ToString
            .lblRF_Tonnage.Text = Tonnage_Peak(4).ToString
            ' The full-scale value is Map(row,21)/10^DP, the scaled value of a raw reading of
            ' 1024. Example: xBar_Height(0)=200, xBar_Height(1)=10, Map(1,21)=500, DP=0, peak 250
            ' gives 200-250*200/500+10=110. A zero peak gives 210, and full scale gives 10. Only
            ' Top moves, not Height.
            .barTonnage_LR.Top = xBar_Height(0) - Convert.ToDouble(Tonnage_Peak(1)) * (xBar_Height(0) / (Map(1, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(1)
            .barTonnage_RR.Top = xBar_Height(0) - Convert.ToDouble(Tonnage_Peak(2)) * (xBar_Height(0) / (Map(2, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(1)
            .barTonnage_LF.Top = xBar_Height(0) - Convert.ToDouble(Tonnage_Peak(3)) * (xBar_Height(0) / (Map(3, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(1)
            .barTonnage_RF.Top = xBar_Height(0) - Convert.ToDouble(Tonnage_Peak(4)) * (xBar_Height(0) / (Map(4, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(1)
            ' A peak above full scale pushes Top above xBar_Height(1). Only values below 0 are
            ' clamped, so any Top between 0 and that offset is still shown.
            If .barTonnage_LR.Top < 0 Then .barTonnage_LR.Top = 0
            If .barTonnage_RR.Top < 0 Then .barTonnage_RR.Top = 0
            If .barTonnage_LF.Top < 0 Then .barTonnage_LF.Top = 0
            If .barTonnage_RF.Top < 0 Then .barTonnage_RF.Top = 0
            ' ----------------------------------
            '             LR
            ' ----------------------------------
            .barWindow_LR.Top = xBar_Height(0) - Convert.ToDouble(Tonnage_Highset(1)) * (xBar_Height(0) / (Map(1, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(1)
            ' Top is at the high-limit position. Height is the low-limit position minus the
            ' high-limit position, with the high part offset by xBar_Height(2) instead of
            ' xBar_Height(1). Example: H0=200, H1=10, H2=12, full scale 500, high 400, low 100
            ' gives Top 50 and Height 170-52=118.
            .barWindow_LR.Height = xBar_Height(0) - Convert.ToDouble(Tonnage_Lowset(1)) * (xBar_Height(0) / (Map(1, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(1) - ((xBar_Height(0) - Convert.ToDouble(Tonnage_Highset(1)) * (xBar_Height(0) / (Map(1, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(2)))
            ' ----------------------------------
            '             RR
            ' ----------------------------------
            .barWindow_RR.Top = xBar_Height(0) - Convert.ToDouble(Tonnage_Highset(2)) * (xBar_Height(0) / (Map(2, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(1)
            ' Same window layout for row 2 (RR), using its own full scale from Map(2,21).
            .barWindow_RR.Height = xBar_Height(0) - Convert.ToDouble(Tonnage_Lowset(2)) * (xBar_Height(0) / (Map(2, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(1) - ((xBar_Height(0) - Convert.ToDouble(Tonnage_Highset(2)) * (xBar_Height(0) / (Map(2, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(2)))
            ' ----------------------------------
            '             LF
            ' ----------------------------------
            .barWindow_LF.Top = xBar_Height(0) - Convert.ToDouble(Tonnage_Highset(3)) * (xBar_Height(0) / (Map(3, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(1)
            ' Same window layout for row 3 (LF), scaled by Map(3,21).
            .barWindow_LF.Height = xBar_Height(0) - Convert.ToDouble(Tonnage_Lowset(3)) * (xBar_Height(0) / (Map(3, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(1) - ((xBar_Height(0) - Convert.ToDouble(Tonnage_Highset(3)) * (xBar_Height(0) / (Map(3, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(2)))
            ' ----------------------------------
            '             RF
            ' ----------------------------------
            .barWindow_RF.Top = xBar_Height(0) - Convert.ToDouble(Tonnage_Highset(4)) * (xBar_Height(0) / (Map(4, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(1)
            ' Same window layout for row 4 (RF), scaled by Map(4,21).
            .barWindow_RF.Height = xBar_Height(0) - Convert.ToDouble(Tonnage_Lowset(4)) * (xBar_Height(0) / (Map(4, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(1) - ((xBar_Height(0) - Convert.ToDouble(Tonnage_Highset(4)) * (xBar_Height(0) / (Map(4, 21) / 10 ^ Hardware_DP_Int)) + xBar_Height(2)))
        End With
    End Sub

End Class
