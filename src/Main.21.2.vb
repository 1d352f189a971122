' Refreshes the tonnage child screen from the shared Map table for ten channels, indices 0 to 9.
' It first picks a monitor mode from bReverse, iPress_Type, bFirstLevel and iCaptureMode, and that
' mode sets which Map column holds each channel's peak. Peaks, high set values and low set values
' are all scaled the same way into Tonnage_Peak, Tonnage_Highset and Tonnage_Lowset. The display
' steps then read those arrays back to fill the text labels, place the bar graphs and size the
' preset windows, so the three arrays must be loaded before any drawing step runs.
Imports MySql.Data.MySqlClient
Imports System.Data.SqlServerCe
Imports SoftwareToolbox
Partial Public Class Main
    Inherits System.Windows.Forms.Form


#Region "8 Channel Connector Controls"
    ''' <summary>
    ''' Called with Map, Hardware_DP_Int, Hardware_DP_String and xBar_Height already set, and with
    ''' Child_Tonnage's controls already created. It returns nothing and works only by writing the
    ''' three tonnage arrays and the Child_Tonnage controls.
    ''' </summary>
    Sub Update_Tonnage_Screen_8Channel()
        ' Reverse is tested before any press type, so when bReverse is set the peak always comes
        ' from column 32, whatever iPress_Type or bFirstLevel hold.
        If bReverse Then
            Child_Tonnage.lblMonitorMode.Text = "REVERSE"

            ' Raw counts are scaled by the channel's full scale in Map(ch, 21) over 1024, then
            ' shifted by the hardware decimal places. For example, raw 512, full scale 200 and
            ' Hardware_DP_Int 1 gives 512*200 = 102400, then /1024 = 100, then /10 = 10, formatted
            ' with Hardware_DP_String. A raw value of 1024 therefore maps to exactly the full
            ' scale.
            Tonnage_Peak(0) = Format((Map(0, 32) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Tonnage_Peak(1) = Format((Map(1, 32) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Tonnage_Peak(2) = Format((Map(2, 32) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Tonnage_Peak(3) = Format((Map(3, 32) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Tonnage_Peak(4) = Format((Map(4, 32) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Tonnage_Peak(5) = Format((Map(5, 32) * Map(5, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Tonnage_Peak(6) = Format((Map(6, 32) * Map(6, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Tonnage_Peak(7) = Format((Map(7, 32) * Map(7, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Tonnage_Peak(8) = Format((Map(8, 32) * Map(8, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Tonnage_Peak(9) = Format((Map(9, 32) * Map(9, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)

        Else

            ' iPress_Type 1 is tested before bFirstLevel, so an STI press reads column 26 even
            ' when bFirstLevel is also true.
            If iPress_Type = 1 Then 'STI
                Child_Tonnage.lblMonitorMode.Text = "STI MODE"
                Tonnage_Peak(0) = Format((Map(0, 26) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(1) = Format((Map(1, 26) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(2) = Format((Map(2, 26) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(3) = Format((Map(3, 26) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(4) = Format((Map(4, 26) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(5) = Format((Map(5, 26) * Map(5, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(6) = Format((Map(6, 26) * Map(6, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(7) = Format((Map(7, 26) * Map(7, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(8) = Format((Map(8, 26) * Map(8, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(9) = Format((Map(9, 26) * Map(9, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)

            ElseIf bFirstLevel Then
                ' Reached only when iPress_Type is not 1, so first level mode (column 27) takes
                ' priority over the TFP and tandem branches below whenever bFirstLevel is set.
                Child_Tonnage.lblMonitorMode.Text = "FIRST LEVEL MODE"
                Tonnage_Peak(0) = Format((Map(0, 27) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(1) = Format((Map(1, 27) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(2) = Format((Map(2, 27) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(3) = Format((Map(3, 27) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(4) = Format((Map(4, 27) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(5) = Format((Map(5, 27) * Map(5, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(6) = Format((Map(6, 27) * Map(6, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(7) = Format((Map(7, 27) * Map(7, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(8) = Format((Map(8, 27) * Map(8, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(9) = Format((Map(9, 27) * Map(9, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)

            ElseIf iPress_Type = 2 Then 'TFP
                ' TFP reads its peaks from column 30, and only when neither reverse nor first
                ' level applies.
                Child_Tonnage.lblMonitorMode.Text = "TFP MODE"
                Tonnage_Peak(0) = Format((Map(0, 30) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(1) = Format((Map(1, 30) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(2) = Format((Map(2, 30) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(3) = Format((Map(3, 30) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(4) = Format((Map(4, 30) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(5) = Format((Map(5, 30) * Map(5, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(6) = Format((Map(6, 30) * Map(6, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(7) = Format((Map(7, 30) * Map(7, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(8) = Format((Map(8, 30) * Map(8, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(9) = Format((Map(9, 30) * Map(9, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)

            ElseIf iPress_Type = 3 Then 'Tandem/Upsetter

                ' For press type 3, iCaptureMode changes only the caption. Both captions use the
                ' same column 25 peaks below.
                If iCaptureMode = 4 Then
                    Child_Tonnage.lblMonitorMode.Text = "PENDULUM MODE"
                Else
                    Child_Tonnage.lblMonitorMode.Text = "MULTI-STRIKE MODE"
                End If

                ' Column 25 is the same source the standard branch uses, so tandem and standard
                ' differ only in the mode text shown.
                Tonnage_Peak(0) = Format((Map(0, 25) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(1) = Format((Map(1, 25) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(2) = Format((Map(2, 25) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(3) = Format((Map(3, 25) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(4) = Format((Map(4, 25) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(5) = Format((Map(5, 25) * Map(5, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(6) = Format((Map(6, 25) * Map(6, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(7) = Format((Map(7, 25) * Map(7, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(8) = Format((Map(8, 25) * Map(8, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(9) = Format((Map(9, 25) * Map(9, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)

            Else
                ' Fallback for any other iPress_Type value, including 0 or one not listed above,
                ' when no flag selected a mode.
                Child_Tonnage.lblMonitorMode.Text = "STANDARD MODE"
                Tonnage_Peak(0) = Format((Map(0, 25) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(1) = Format((Map(1, 25) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(2) = Format((Map(2, 25) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(3) = Format((Map(3, 25) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(4) = Format((Map(4, 25) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(5) = Format((Map(5, 25) * Map(5, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(6) = Format((Map(6, 25) * Map(6, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(7) = Format((Map(7, 25) * Map(7, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(8) = Format((Map(8, 25) * Map(8, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
                Tonnage_Peak(9) = Format((Map(9, 25) * Map(9, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            End If
        End If

        'Load HighSet Values
        Tonnage_Highset(0) = Format((Map(0, 22) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        ' High set limits come from column 22 and use the same scale as the peaks, so they can be
        ' compared with them and drawn on the same bar scale. These are loaded for every mode,
        ' after the mode branch.
        Tonnage_Highset(1) = Format((Map(1, 22) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Highset(2) = Format((Map(2, 22) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Highset(3) = Format((Map(3, 22) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Highset(4) = Format((Map(4, 22) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Highset(5) = Format((Map(5, 22) * Map(5, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Highset(6) = Format((Map(6, 22) * Map(6, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Highset(7) = Format((Map(7, 22) * Map(7, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Highset(8) = Format((Map(8, 22) * Map(8, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Highset(9) = Format((Map(9, 22) * Map(9, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)

        'Load Lowset Values
        Tonnage_Lowset(0) = Format((Map(0, 23) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        ' Low set limits come from column 23, with the same scaling as the peaks and high set
        ' values.
        Tonnage_Lowset(1) = Format((Map(1, 23) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Lowset(2) = Format((Map(2, 23) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Lowset(3) = Format((Map(3, 23) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Lowset(4) = Format((Map(4, 23) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Lowset(5) = Format((Map(5, 23) * Map(5, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Lowset(6) = Format((Map(6, 23) * Map(6, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Lowset(7) = Format((Map(7, 23) * Map(7, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Lowset(8) = Format((Map(8, 23) * Map(8, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Tonnage_Lowset(9) = Format((Map(9, 23) * Map(9, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)


        'Display Tonnage on Text-Bar
        Child_Tonnage.lblCH0_Tonnage.Text = Tonnage_Peak(0).ToString
        ' The labels show the already formatted peak values for all ten channels, 0 through 9,
        ' with no further rounding.
        Child_Tonnage.lblCH1_Tonnage.Text = Tonnage_Peak(1).ToString
        Child_Tonnage.lblCH2_Tonnage.Text = Tonnage_Peak(2).ToString
        Child_Tonnage.lblCH3_Tonnage.Text = Tonnage_Peak(3).ToString
        Child_Tonnage.lblCH4_Tonnage.Text = Tonnage_Peak(4).ToString
        Child_Tonnage.lblCH5_Tonnage.Text = Tonnage_Peak(5).ToString
        Child_Tonnage.lblCH6_Tonnage.Text = Tonnage_Peak(6).ToString
        Child_Tonnage.lblCH7_Tonnage.Text = Tonnage_Peak(7).ToString
        Child_Tonnage.lblCH8_Tonnage.Text = Tonnage_Peak(8).ToString
        Child_Tonnage.lblCH9_Tonnage.Text = Tonnage_Peak(9).ToString

        'Display Tonnage on Bar-Graph
        Child_Tonnage.barTonnage_CH1.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Peak(1)) * (CDbl(xBar_Height(0)) / (Map(1, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        ' Converts a peak into a bar Top in pixels. The full scale in display units is Map(ch,
        ' 21)/10^Hardware_DP_Int, and xBar_Height(0) is the travel in pixels, so pixels per unit
        ' is H0 over the full scale. xBar_Height(1) is the offset. For example, with H0 200, H1
        ' 20, full scale 200 and a peak of 50, Top is 200 - 50*1 + 20 = 170. A zero peak gives
        ' H0+H1, and a peak at full scale gives H1. Because the peak is read back through CDbl,
        ' the bar uses the value already rounded by Format.
        Child_Tonnage.barTonnage_CH2.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Peak(2)) * (CDbl(xBar_Height(0)) / (Map(2, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barTonnage_CH3.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Peak(3)) * (CDbl(xBar_Height(0)) / (Map(3, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barTonnage_CH4.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Peak(4)) * (CDbl(xBar_Height(0)) / (Map(4, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        ' Bars are positioned for channels 1–4 and 6–9 only. Channels 0 and 5 get text labels
        ' above but no bar adjustment in this method.
        Child_Tonnage.barTonnage_CH6.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Peak(6)) * (CDbl(xBar_Height(0)) / (Map(6, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barTonnage_CH7.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Peak(7)) * (CDbl(xBar_Height(0)) / (Map(7, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barTonnage_CH8.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Peak(8)) * (CDbl(xBar_Height(0)) / (Map(8, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barTonnage_CH9.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Peak(9)) * (CDbl(xBar_Height(0)) / (Map(9, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))

        ' A peak above full scale drives Top negative. For example, with H0 200, H1 20 and a peak
        ' of 250 on a 200 scale, Top is 200 - 250 + 20 = -30. Each bar is pinned to 0 in that
        ' case, so it stops at the top edge of its container.
        If Child_Tonnage.barTonnage_CH1.Top < 0 Then Child_Tonnage.barTonnage_CH1.Top = 0
        If Child_Tonnage.barTonnage_CH2.Top < 0 Then Child_Tonnage.barTonnage_CH2.Top = 0
        If Child_Tonnage.barTonnage_CH3.Top < 0 Then Child_Tonnage.barTonnage_CH3.Top = 0
        If Child_Tonnage.barTonnage_CH4.Top < 0 Then Child_Tonnage.barTonnage_CH4.Top = 0
        If Child_Tonnage.barTonnage_CH6.Top < 0 Then Child_Tonnage.barTonnage_CH6.Top = 0
        If Child_Tonnage.barTonnage_CH7.Top < 0 Then Child_Tonnage.barTonnage_CH7.Top = 0
        If Child_Tonnage.barTonnage_CH8.Top < 0 Then Child_Tonnage.barTonnage_CH8.Top = 0
        If Child_Tonnage.barTonnage_CH9.Top < 0 Then Child_Tonnage.barTonnage_CH9.Top = 0
        'Load, Display & Control PreSet-Windows
        Child_Tonnage.barWindow_CH1.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(1)) * (CDbl(xBar_Height(0)) / (Map(1, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        ' Height is the low set's pixel position minus the high set's position, but the second
        ' term uses xBar_Height(2) where Top used xBar_Height(1). That reduces to (high -
        ' low)*pixelsPerUnit + H1 - H2. For example, with H0 200, H1 20, H2 5, a 200 full scale,
        ' high 150 and low 100, Top is 70 and Height is (200-100+20) - (200-150+5) = 120 - 55 =
        ' 65. Unlike the bars, window Top and Height are not clamped here.
        Child_Tonnage.barWindow_CH1.Height = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Lowset(1)) * (CDbl(xBar_Height(0)) / (Map(1, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(1)) * (CDbl(xBar_Height(0)) / (Map(1, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

        ' The same window placement is repeated per channel: high set drives Top, and the
        ' high-to-low span drives Height, with each channel scaled by its own Map(ch, 21).
        Child_Tonnage.barWindow_CH2.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(2)) * (CDbl(xBar_Height(0)) / (Map(2, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barWindow_CH2.Height = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Lowset(2)) * (CDbl(xBar_Height(0)) / (Map(2, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(2)) * (CDbl(xBar_Height(0)) / (Map(2, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

        Child_Tonnage.barWindow_CH3.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(3)) * (CDbl(xBar_Height(0)) / (Map(3, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barWindow_CH3.Height = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Lowset(3)) * (CDbl(xBar_Height(0)) / (Map(3, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(3)) * (CDbl(xBar_Height(0)) / (Map(3, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

        Child_Tonnage.barWindow_CH4.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(4)) * (CDbl(xBar_Height(0)) / (Map(4, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barWindow_CH4.Height = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Lowset(4)) * (CDbl(xBar_Height(0)) / (Map(4, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(4)) * (CDbl(xBar_Height(0)) / (Map(4, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

        Child_Tonnage.barWindow_CH6.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(6)) * (CDbl(xBar_Height(0)) / (Map(6, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barWindow_CH6.Height = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Lowset(6)) * (CDbl(xBar_Height(0)) / (Map(6, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(6)) * (CDbl(xBar_Height(0)) / (Map(6, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

        Child_Tonnage.barWindow_CH7.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(7)) * (CDbl(xBar_Height(0)) / (Map(7, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barWindow_CH7.Height = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Lowset(7)) * (CDbl(xBar_Height(0)) / (Map(7, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(7)) * (CDbl(xBar_Height(0)) / (Map(7, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

        Child_Tonnage.barWindow_CH8.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(8)) * (CDbl(xBar_Height(0)) / (Map(8, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barWindow_CH8.Height = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Lowset(8)) * (CDbl(xBar_Height(0)) / (Map(8, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(8)) * (CDbl(xBar_Height(0)) / (Map(8, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

        ' Channel 9 finishes the window updates. As with the bars, channels 0 and 5 have no window
        ' positioned by this method.
        Child_Tonnage.barWindow_CH9.Top = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(9)) * (CDbl(xBar_Height(0)) / (Map(9, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)))
        Child_Tonnage.barWindow_CH9.Height = CInt(CDbl(xBar_Height(0)) - (CDbl(Tonnage_Lowset(9)) * (CDbl(xBar_Height(0)) / (Map(9, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(1)) - (CDbl(xBar_Height(0)) - (CDbl(Tonnage_Highset(9)) * (CDbl(xBar_Height(0)) / (Map(9, 21) / 10 ^ Hardware_DP_Int))) + CDbl(xBar_Height(2))))

    End Sub

#End Region


End Class
