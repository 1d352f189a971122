' Copies the channel map held in Global_Variables.Map onto the text boxes of the Child_Setpoints
' form. Raw counts become scaled values, and packed two-byte numbers are split into high and low
' parts. Each Map row is one channel: row 0 feeds the Total boxes, rows 1 to 4 the LR, RR, LF and
' RF boxes, and rows 5 to 9 the CH5 to CH9 boxes, which are written only when ColumnIndexer
' exceeds 4. Packed columns are split into the shared iBenchPer and iEnvelopePer arrays before
' display, so those arrays hold the same parts the screen shows. The last block uses the AutoSet
' flags to show messages and to lock or unlock the high and low setpoint boxes.
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports System.Data.SqlServerCe
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32


Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "App Level Functions"

    ''' <summary>
    ''' Updates all controls with Map info on the Setpoint screen
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Update_Setpoints_Screen()
        ' Any runtime error makes execution skip only that statement and carry on. A missing
        ' control, an out-of-range Map index or a Math.Round digit count outside 0 to 15 can each
        ' cause one. One bad value therefore leaves its box showing the old text while the rest of
        ' the screen still refreshes, and nothing is reported to the caller.
        On Error Resume Next
        ' Map column that holds the peak setpoint; 25 is kept when none of the press type or level
        ' tests below match.
        Dim iPeakColumn As Integer = 25
        ' The tests run in order and the first match wins. Press type 1 gives column 26 even when
        ' bFirstLevel is set, bFirstLevel gives 27 for any other press type, and press type 2
        ' reaches column 30 only when bFirstLevel is False. For example, iPress_Type 2 with
        ' bFirstLevel True reads column 27, not 30.
        If Global_Variables.iPress_Type = 1 Then
            iPeakColumn = 26
        ElseIf Global_Variables.bFirstLevel Then
            iPeakColumn = 27
        ElseIf Global_Variables.iPress_Type = 2 Then
            iPeakColumn = 30
        End If

        ' Each scaled value is the raw count times the row's factor in column 21, divided by 1024
        ' and by 10 to the power Hardware_DP_Int, then rounded to that many decimals. Example with
        ' raw 1536, factor 500 and one decimal place: 1536 × 500 = 768000, / 1024 = 750, / 10 =
        ' 75. The box shows 75, because CStr of a Double drops trailing zeros rather than printing
        ' 75.0.
        Child_Setpoints.txtPeak_Total.Text = CStr(Math.Round(Global_Variables.Map(0, iPeakColumn) * Global_Variables.Map(0, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        ' Rows 1 to 4 repeat the formula with their own factor from column 21, so each channel can
        ' carry a different scale. Math.Round with a digit count rounds a midpoint to the even
        ' neighbour, so 2.25 at one decimal shows 2.2, not 2.3.
        Child_Setpoints.txtPeak_LR.Text = CStr(Math.Round(Global_Variables.Map(1, iPeakColumn) * Global_Variables.Map(1, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtPeak_RR.Text = CStr(Math.Round(Global_Variables.Map(2, iPeakColumn) * Global_Variables.Map(2, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtPeak_LF.Text = CStr(Math.Round(Global_Variables.Map(3, iPeakColumn) * Global_Variables.Map(3, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtPeak_RF.Text = CStr(Math.Round(Global_Variables.Map(4, iPeakColumn) * Global_Variables.Map(4, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        ' Rows 5 to 9 are read only when ColumnIndexer is above 4. Otherwise the CH5 to CH9 boxes
        ' keep whatever text they already had, since nothing clears them here.
        If Global_Variables.ColumnIndexer > 4 Then
            Child_Setpoints.txtPeak_CH5.Text = CStr(Math.Round(Global_Variables.Map(5, iPeakColumn) * Global_Variables.Map(5, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtPeak_CH6.Text = CStr(Math.Round(Global_Variables.Map(6, iPeakColumn) * Global_Variables.Map(6, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtPeak_CH7.Text = CStr(Math.Round(Global_Variables.Map(7, iPeakColumn) * Global_Variables.Map(7, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtPeak_CH8.Text = CStr(Math.Round(Global_Variables.Map(8, iPeakColumn) * Global_Variables.Map(8, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtPeak_CH9.Text = CStr(Math.Round(Global_Variables.Map(9, iPeakColumn) * Global_Variables.Map(9, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        End If

        ' Column 22 holds the raw high setpoint for each row, scaled exactly like the peak values
        ' above.
        Child_Setpoints.txtHS_Total.Text = CStr(Math.Round(Global_Variables.Map(0, 22) * Global_Variables.Map(0, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        ' The LR, RR, LF and RF boxes read rows 1 to 4 in that order, the same row order used by
        ' every block in this method.
        Child_Setpoints.txtHS_LR.Text = CStr(Math.Round(Global_Variables.Map(1, 22) * Global_Variables.Map(1, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtHS_RR.Text = CStr(Math.Round(Global_Variables.Map(2, 22) * Global_Variables.Map(2, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtHS_LF.Text = CStr(Math.Round(Global_Variables.Map(3, 22) * Global_Variables.Map(3, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtHS_RF.Text = CStr(Math.Round(Global_Variables.Map(4, 22) * Global_Variables.Map(4, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        ' Same more-than-five-channel gate as the peak block; each block tests ColumnIndexer again
        ' instead of sharing one branch.
        If Global_Variables.ColumnIndexer > 4 Then
            Child_Setpoints.txtHS_CH5.Text = CStr(Math.Round(Global_Variables.Map(5, 22) * Global_Variables.Map(5, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtHS_CH6.Text = CStr(Math.Round(Global_Variables.Map(6, 22) * Global_Variables.Map(6, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtHS_CH7.Text = CStr(Math.Round(Global_Variables.Map(7, 22) * Global_Variables.Map(7, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtHS_CH8.Text = CStr(Math.Round(Global_Variables.Map(8, 22) * Global_Variables.Map(8, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtHS_CH9.Text = CStr(Math.Round(Global_Variables.Map(9, 22) * Global_Variables.Map(9, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        End If

        ' Column 23 holds the raw low setpoint, scaled the same way. These HS and LS boxes are the
        ' ones the AutoSet block at the end locks or unlocks.
        Child_Setpoints.txtLS_Total.Text = CStr(Math.Round(Global_Variables.Map(0, 23) * Global_Variables.Map(0, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtLS_LR.Text = CStr(Math.Round(Global_Variables.Map(1, 23) * Global_Variables.Map(1, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtLS_RR.Text = CStr(Math.Round(Global_Variables.Map(2, 23) * Global_Variables.Map(2, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtLS_LF.Text = CStr(Math.Round(Global_Variables.Map(3, 23) * Global_Variables.Map(3, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtLS_RF.Text = CStr(Math.Round(Global_Variables.Map(4, 23) * Global_Variables.Map(4, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        If Global_Variables.ColumnIndexer > 4 Then
            Child_Setpoints.txtLS_CH5.Text = CStr(Math.Round(Global_Variables.Map(5, 23) * Global_Variables.Map(5, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtLS_CH6.Text = CStr(Math.Round(Global_Variables.Map(6, 23) * Global_Variables.Map(6, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtLS_CH7.Text = CStr(Math.Round(Global_Variables.Map(7, 23) * Global_Variables.Map(7, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtLS_CH8.Text = CStr(Math.Round(Global_Variables.Map(8, 23) * Global_Variables.Map(8, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtLS_CH9.Text = CStr(Math.Round(Global_Variables.Map(9, 23) * Global_Variables.Map(9, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        End If

        ' Column 24 holds the raw bench value, converted with the same column 21 factor and
        ' decimal places.
        Child_Setpoints.txtBench_Total.Text = CStr(Math.Round(Global_Variables.Map(0, 24) * Global_Variables.Map(0, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtBench_LR.Text = CStr(Math.Round(Global_Variables.Map(1, 24) * Global_Variables.Map(1, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtBench_RR.Text = CStr(Math.Round(Global_Variables.Map(2, 24) * Global_Variables.Map(2, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtBench_LF.Text = CStr(Math.Round(Global_Variables.Map(3, 24) * Global_Variables.Map(3, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtBench_RF.Text = CStr(Math.Round(Global_Variables.Map(4, 24) * Global_Variables.Map(4, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        If Global_Variables.ColumnIndexer > 4 Then
            Child_Setpoints.txtBench_CH5.Text = CStr(Math.Round(Global_Variables.Map(5, 24) * Global_Variables.Map(5, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtBench_CH6.Text = CStr(Math.Round(Global_Variables.Map(6, 24) * Global_Variables.Map(6, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtBench_CH7.Text = CStr(Math.Round(Global_Variables.Map(7, 24) * Global_Variables.Map(7, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtBench_CH8.Text = CStr(Math.Round(Global_Variables.Map(8, 24) * Global_Variables.Map(8, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtBench_CH9.Text = CStr(Math.Round(Global_Variables.Map(9, 24) * Global_Variables.Map(9, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        End If

        ' Column 16 packs two byte-sized numbers into one word. The low 8 bits are copied out
        ' before the shift overwrites the slot, so the order of these three lines matters.
        ' Example: 2565 (hex 0A05) gives low 2565 And 255 = 5 and high 2565 >> 8 = 10, shown as 10
        ' in HighP and 5 in LowP.
        Global_Variables.iBenchPer(0) = Global_Variables.Map(0, 16)
        ' For rows 0 to 4 the low part lands five slots past the high part. After these five
        ' blocks, iBenchPer(0) to iBenchPer(4) hold high parts and iBenchPer(5) to iBenchPer(9)
        ' hold low parts.
        Global_Variables.iBenchPer(5) = Global_Variables.iBenchPer(0) And 255
        ' The shifted slot keeps every bit above the low byte, so a stored value wider than 16
        ' bits would display a high part above 255.
        Global_Variables.iBenchPer(0) >>= 8
        Child_Setpoints.txtHighP_Total.Text = Global_Variables.iBenchPer(0).ToString
        ' Both parts are shown as plain integers, with no column 21 scaling or decimal places.
        Child_Setpoints.txtLowP_Total.Text = Global_Variables.iBenchPer(5).ToString

        ' Same split for row 1. The results stay in iBenchPer as well as on screen, so any code
        ' reading that shared array afterwards sees the values just displayed.
        Global_Variables.iBenchPer(1) = Global_Variables.Map(1, 16)
        Global_Variables.iBenchPer(6) = Global_Variables.iBenchPer(1) And 255
        Global_Variables.iBenchPer(1) >>= 8
        Child_Setpoints.txtHighP_LR.Text = Global_Variables.iBenchPer(1).ToString
        Child_Setpoints.txtLowP_LR.Text = Global_Variables.iBenchPer(6).ToString

        Global_Variables.iBenchPer(2) = Global_Variables.Map(2, 16)
        Global_Variables.iBenchPer(7) = Global_Variables.iBenchPer(2) And 255
        Global_Variables.iBenchPer(2) >>= 8
        Child_Setpoints.txtHighP_RR.Text = Global_Variables.iBenchPer(2).ToString
        Child_Setpoints.txtLowP_RR.Text = Global_Variables.iBenchPer(7).ToString

        Global_Variables.iBenchPer(3) = Global_Variables.Map(3, 16)
        Global_Variables.iBenchPer(8) = Global_Variables.iBenchPer(3) And 255
        Global_Variables.iBenchPer(3) >>= 8
        Child_Setpoints.txtHighP_LF.Text = Global_Variables.iBenchPer(3).ToString
        Child_Setpoints.txtLowP_LF.Text = Global_Variables.iBenchPer(8).ToString

        Global_Variables.iBenchPer(4) = Global_Variables.Map(4, 16)
        Global_Variables.iBenchPer(9) = Global_Variables.iBenchPer(4) And 255
        Global_Variables.iBenchPer(4) >>= 8
        Child_Setpoints.txtHighP_RF.Text = Global_Variables.iBenchPer(4).ToString
        Child_Setpoints.txtLowP_RF.Text = Global_Variables.iBenchPer(9).ToString

        ' Rows 5 to 9 use slots 10 to 14 for high parts and 15 to 19 for low parts, so they never
        ' overwrite the slots of rows 0 to 4.
        If Global_Variables.ColumnIndexer > 4 Then
            ' The high slot is the row plus 5 and the low slot is the row plus 10. Row 5 maps to
            ' slots 10 and 15, and row 9 to slots 14 and 19.
            Global_Variables.iBenchPer(10) = Global_Variables.Map(5, 16)
            Global_Variables.iBenchPer(15) = Global_Variables.iBenchPer(10) And 255
            Global_Variables.iBenchPer(10) >>= 8
            Child_Setpoints.txtHighP_CH5.Text = Global_Variables.iBenchPer(10).ToString
            Child_Setpoints.txtLowP_CH5.Text = Global_Variables.iBenchPer(15).ToString

            Global_Variables.iBenchPer(11) = Global_Variables.Map(6, 16)
            Global_Variables.iBenchPer(16) = Global_Variables.iBenchPer(11) And 255
            Global_Variables.iBenchPer(11) >>= 8
            Child_Setpoints.txtHighP_CH6.Text = Global_Variables.iBenchPer(11).ToString
            Child_Setpoints.txtLowP_CH6.Text = Global_Variables.iBenchPer(16).ToString

            Global_Variables.iBenchPer(12) = Global_Variables.Map(7, 16)
            Global_Variables.iBenchPer(17) = Global_Variables.iBenchPer(12) And 255
            Global_Variables.iBenchPer(12) >>= 8
            Child_Setpoints.txtHighP_CH7.Text = Global_Variables.iBenchPer(12).ToString
            Child_Setpoints.txtLowP_CH7.Text = Global_Variables.iBenchPer(17).ToString

            Global_Variables.iBenchPer(13) = Global_Variables.Map(8, 16)
            Global_Variables.iBenchPer(18) = Global_Variables.iBenchPer(13) And 255
            Global_Variables.iBenchPer(13) >>= 8
            Child_Setpoints.txtHighP_CH8.Text = Global_Variables.iBenchPer(13).ToString
            Child_Setpoints.txtLowP_CH8.Text = Global_Variables.iBenchPer(18).ToString

            Global_Variables.iBenchPer(14) = Global_Variables.Map(9, 16)
            Global_Variables.iBenchPer(19) = Global_Variables.iBenchPer(14) And 255
            Global_Variables.iBenchPer(14) >>= 8
            Child_Setpoints.txtHighP_CH9.Text = Global_Variables.iBenchPer(14).ToString
            Child_Setpoints.txtLowP_CH9.Text = Global_Variables.iBenchPer(19).ToString
        End If

        ' Column 32 holds the raw RevT setpoint, converted with the same column 21 factor and
        ' decimal places as the values above.
        Child_Setpoints.txtRevT_Total.Text = CStr(Math.Round(Global_Variables.Map(0, 32) * Global_Variables.Map(0, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtRevT_LR.Text = CStr(Math.Round(Global_Variables.Map(1, 32) * Global_Variables.Map(1, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtRevT_RR.Text = CStr(Math.Round(Global_Variables.Map(2, 32) * Global_Variables.Map(2, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtRevT_LF.Text = CStr(Math.Round(Global_Variables.Map(3, 32) * Global_Variables.Map(3, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtRevT_RF.Text = CStr(Math.Round(Global_Variables.Map(4, 32) * Global_Variables.Map(4, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        If Global_Variables.ColumnIndexer > 4 Then
            Child_Setpoints.txtRevT_CH5.Text = CStr(Math.Round(Global_Variables.Map(5, 32) * Global_Variables.Map(5, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtRevT_CH6.Text = CStr(Math.Round(Global_Variables.Map(6, 32) * Global_Variables.Map(6, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtRevT_CH7.Text = CStr(Math.Round(Global_Variables.Map(7, 32) * Global_Variables.Map(7, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtRevT_CH8.Text = CStr(Math.Round(Global_Variables.Map(8, 32) * Global_Variables.Map(8, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtRevT_CH9.Text = CStr(Math.Round(Global_Variables.Map(9, 32) * Global_Variables.Map(9, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        End If

        ' Column 17 holds the raw RevS setpoint; it lies before columns 21 to 24 in the row but is
        ' scaled identically.
        Child_Setpoints.txtRevS_Total.Text = CStr(Math.Round(Global_Variables.Map(0, 17) * Global_Variables.Map(0, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtRevS_LR.Text = CStr(Math.Round(Global_Variables.Map(1, 17) * Global_Variables.Map(1, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtRevS_RR.Text = CStr(Math.Round(Global_Variables.Map(2, 17) * Global_Variables.Map(2, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtRevS_LF.Text = CStr(Math.Round(Global_Variables.Map(3, 17) * Global_Variables.Map(3, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        Child_Setpoints.txtRevS_RF.Text = CStr(Math.Round(Global_Variables.Map(4, 17) * Global_Variables.Map(4, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        If Global_Variables.ColumnIndexer > 4 Then
            Child_Setpoints.txtRevS_CH5.Text = CStr(Math.Round(Global_Variables.Map(5, 17) * Global_Variables.Map(5, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtRevS_CH6.Text = CStr(Math.Round(Global_Variables.Map(6, 17) * Global_Variables.Map(6, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtRevS_CH7.Text = CStr(Math.Round(Global_Variables.Map(7, 17) * Global_Variables.Map(7, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtRevS_CH8.Text = CStr(Math.Round(Global_Variables.Map(8, 17) * Global_Variables.Map(8, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
            Child_Setpoints.txtRevS_CH9.Text = CStr(Math.Round(Global_Variables.Map(9, 17) * Global_Variables.Map(9, 21) / 1024 / 10 ^ Global_Variables.Hardware_DP_Int, Global_Variables.Hardware_DP_Int))
        End If

        ' Column 45 is displayed as stored, with no scaling. Only rows 0 to 3 are read, one per
        ' zone.
        Child_Setpoints.txtStopDeg_Zone1.Text = Global_Variables.Map(0, 45).ToString
        Child_Setpoints.txtStopDeg_Zone2.Text = Global_Variables.Map(1, 45).ToString
        Child_Setpoints.txtStopDeg_Zone3.Text = Global_Variables.Map(2, 45).ToString
        Child_Setpoints.txtStopDeg_Zone4.Text = Global_Variables.Map(3, 45).ToString
        ' The inner zone boxes receive the same four column 45 values as the outer zone boxes, so
        ' both sets show identical numbers after each refresh.
        Child_Setpoints.txtStopDeg_Inner_Zone1.Text = Global_Variables.Map(0, 45).ToString
        Child_Setpoints.txtStopDeg_Inner_Zone2.Text = Global_Variables.Map(1, 45).ToString
        Child_Setpoints.txtStopDeg_Inner_Zone3.Text = Global_Variables.Map(2, 45).ToString
        Child_Setpoints.txtStopDeg_Inner_Zone4.Text = Global_Variables.Map(3, 45).ToString

        ' Zones 1 to 5 read Map columns 40 to 44, which is column 39 plus the zone number. Index 0
        ' of the zone dimension of iEnvelopePer is never written here.
        For iZone_Loop = 1 To 5
            ' Channels run from 0 through ColumnIndexer inclusive, so ColumnIndexer acts as the
            ' last row index, not a count; a value of 9 processes ten rows.
            For iZone_Channel_Loop = 0 To Global_Variables.ColumnIndexer
                ' Every case does the same split as the column 16 code. The raw word goes to the
                ' high slot (second index 0), its low byte is copied to the low slot (second index
                ' 1), and then the high slot is shifted right by 8. Example: a stored 5130 (hex
                ' 140A) yields high 20 and low 10.
                Select Case iZone_Loop
                    Case 1
                        Global_Variables.iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = Global_Variables.Map(iZone_Channel_Loop, 40)
                        Global_Variables.iEnvelopePer(iZone_Loop, 1, iZone_Channel_Loop) = Global_Variables.iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) And 255
                        Global_Variables.iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) >>= 8
                    Case 2
                        Global_Variables.iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = Global_Variables.Map(iZone_Channel_Loop, 41)
                        Global_Variables.iEnvelopePer(iZone_Loop, 1, iZone_Channel_Loop) = Global_Variables.iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) And 255
                        Global_Variables.iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) >>= 8
                    Case 3
                        Global_Variables.iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = Global_Variables.Map(iZone_Channel_Loop, 42)
                        Global_Variables.iEnvelopePer(iZone_Loop, 1, iZone_Channel_Loop) = Global_Variables.iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) And 255
                        Global_Variables.iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) >>= 8
                    Case 4
                        Global_Variables.iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = Global_Variables.Map(iZone_Channel_Loop, 43)
                        Global_Variables.iEnvelopePer(iZone_Loop, 1, iZone_Channel_Loop) = Global_Variables.iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) And 255
                        Global_Variables.iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) >>= 8
                    Case 5
                        ' Zone 5 reads column 44, the last envelope column; column 45 next to it
                        ' holds the stop degrees shown earlier.
                        Global_Variables.iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) = Global_Variables.Map(iZone_Channel_Loop, 44)
                        Global_Variables.iEnvelopePer(iZone_Loop, 1, iZone_Channel_Loop) = Global_Variables.iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) And 255
                        Global_Variables.iEnvelopePer(iZone_Loop, 0, iZone_Channel_Loop) >>= 8
                End Select
            Next
        Next

        ' Channels 0 to 4 are always displayed from iEnvelopePer, even when ColumnIndexer is below
        ' 4. In that case the loop above did not refresh the higher of those channels, so their
        ' boxes show whatever the array last held.
        Child_Setpoints.txtChannel0_High_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 0, 0))
        Child_Setpoints.txtChannel1_High_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 0, 1))
        Child_Setpoints.txtChannel2_High_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 0, 2))
        Child_Setpoints.txtChannel3_High_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 0, 3))
        Child_Setpoints.txtChannel4_High_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 0, 4))
        Child_Setpoints.txtChannel0_Low_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 1, 0))
        Child_Setpoints.txtChannel1_Low_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 1, 1))
        Child_Setpoints.txtChannel2_Low_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 1, 2))
        Child_Setpoints.txtChannel3_Low_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 1, 3))
        Child_Setpoints.txtChannel4_Low_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 1, 4))

        ' Zones 2 to 5 follow the same layout, with high parts from second index 0 and low parts
        ' from second index 1, one box per channel.
        Child_Setpoints.txtChannel0_High_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 0, 0))
        Child_Setpoints.txtChannel1_High_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 0, 1))
        Child_Setpoints.txtChannel2_High_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 0, 2))
        Child_Setpoints.txtChannel3_High_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 0, 3))
        Child_Setpoints.txtChannel4_High_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 0, 4))
        Child_Setpoints.txtChannel0_Low_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 1, 0))
        Child_Setpoints.txtChannel1_Low_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 1, 1))
        Child_Setpoints.txtChannel2_Low_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 1, 2))
        Child_Setpoints.txtChannel3_Low_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 1, 3))
        Child_Setpoints.txtChannel4_Low_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 1, 4))

        Child_Setpoints.txtChannel0_High_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 0, 0))
        Child_Setpoints.txtChannel1_High_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 0, 1))
        Child_Setpoints.txtChannel2_High_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 0, 2))
        Child_Setpoints.txtChannel3_High_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 0, 3))
        Child_Setpoints.txtChannel4_High_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 0, 4))
        Child_Setpoints.txtChannel0_Low_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 1, 0))
        Child_Setpoints.txtChannel1_Low_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 1, 1))
        Child_Setpoints.txtChannel2_Low_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 1, 2))
        Child_Setpoints.txtChannel3_Low_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 1, 3))
        Child_Setpoints.txtChannel4_Low_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 1, 4))

        Child_Setpoints.txtChannel0_High_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 0, 0))
        Child_Setpoints.txtChannel1_High_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 0, 1))
        Child_Setpoints.txtChannel2_High_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 0, 2))
        Child_Setpoints.txtChannel3_High_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 0, 3))
        Child_Setpoints.txtChannel4_High_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 0, 4))
        Child_Setpoints.txtChannel0_Low_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 1, 0))
        Child_Setpoints.txtChannel1_Low_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 1, 1))
        Child_Setpoints.txtChannel2_Low_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 1, 2))
        Child_Setpoints.txtChannel3_Low_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 1, 3))
        Child_Setpoints.txtChannel4_Low_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 1, 4))

        Child_Setpoints.txtChannel0_High_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 0, 0))
        Child_Setpoints.txtChannel1_High_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 0, 1))
        Child_Setpoints.txtChannel2_High_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 0, 2))
        Child_Setpoints.txtChannel3_High_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 0, 3))
        Child_Setpoints.txtChannel4_High_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 0, 4))
        Child_Setpoints.txtChannel0_Low_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 1, 0))
        Child_Setpoints.txtChannel1_Low_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 1, 1))
        Child_Setpoints.txtChannel2_Low_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 1, 2))
        Child_Setpoints.txtChannel3_Low_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 1, 3))
        Child_Setpoints.txtChannel4_Low_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 1, 4))

        ' Channels 5 to 9 are displayed under the same ColumnIndexer test that gates the other CH5
        ' to CH9 boxes. When ColumnIndexer is between 5 and 8, the loop above left the channels
        ' past it unrefreshed, so those boxes show earlier array contents.
        If Global_Variables.ColumnIndexer > 4 Then
            Child_Setpoints.txtChannel5_High_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 0, 5))
            Child_Setpoints.txtChannel6_High_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 0, 6))
            Child_Setpoints.txtChannel7_High_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 0, 7))
            Child_Setpoints.txtChannel8_High_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 0, 8))
            Child_Setpoints.txtChannel9_High_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 0, 9))
            Child_Setpoints.txtChannel5_Low_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 1, 5))
            Child_Setpoints.txtChannel6_Low_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 1, 6))
            Child_Setpoints.txtChannel7_Low_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 1, 7))
            Child_Setpoints.txtChannel8_Low_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 1, 8))
            Child_Setpoints.txtChannel9_Low_Zone1.Text = CStr(Global_Variables.iEnvelopePer(1, 1, 9))

            Child_Setpoints.txtChannel5_High_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 0, 5))
            Child_Setpoints.txtChannel6_High_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 0, 6))
            Child_Setpoints.txtChannel7_High_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 0, 7))
            Child_Setpoints.txtChannel8_High_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 0, 8))
            Child_Setpoints.txtChannel9_High_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 0, 9))
            Child_Setpoints.txtChannel5_Low_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 1, 5))
            Child_Setpoints.txtChannel6_Low_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 1, 6))
            Child_Setpoints.txtChannel7_Low_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 1, 7))
            Child_Setpoints.txtChannel8_Low_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 1, 8))
            Child_Setpoints.txtChannel9_Low_Zone2.Text = CStr(Global_Variables.iEnvelopePer(2, 1, 9))

            Child_Setpoints.txtChannel5_High_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 0, 5))
            Child_Setpoints.txtChannel6_High_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 0, 6))
            Child_Setpoints.txtChannel7_High_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 0, 7))
            Child_Setpoints.txtChannel8_High_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 0, 8))
            Child_Setpoints.txtChannel9_High_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 0, 9))
            Child_Setpoints.txtChannel5_Low_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 1, 5))
            Child_Setpoints.txtChannel6_Low_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 1, 6))
            Child_Setpoints.txtChannel7_Low_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 1, 7))
            Child_Setpoints.txtChannel8_Low_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 1, 8))
            Child_Setpoints.txtChannel9_Low_Zone3.Text = CStr(Global_Variables.iEnvelopePer(3, 1, 9))

            Child_Setpoints.txtChannel5_High_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 0, 5))
            Child_Setpoints.txtChannel6_High_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 0, 6))
            Child_Setpoints.txtChannel7_High_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 0, 7))
            Child_Setpoints.txtChannel8_High_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 0, 8))
            Child_Setpoints.txtChannel9_High_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 0, 9))
            Child_Setpoints.txtChannel5_Low_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 1, 5))
            Child_Setpoints.txtChannel6_Low_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 1, 6))
            Child_Setpoints.txtChannel7_Low_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 1, 7))
            Child_Setpoints.txtChannel8_Low_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 1, 8))
            Child_Setpoints.txtChannel9_Low_Zone4.Text = CStr(Global_Variables.iEnvelopePer(4, 1, 9))

            Child_Setpoints.txtChannel5_High_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 0, 5))
            Child_Setpoints.txtChannel6_High_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 0, 6))
            Child_Setpoints.txtChannel7_High_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 0, 7))
            Child_Setpoints.txtChannel8_High_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 0, 8))
            Child_Setpoints.txtChannel9_High_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 0, 9))
            Child_Setpoints.txtChannel5_Low_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 1, 5))
            Child_Setpoints.txtChannel6_Low_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 1, 6))
            Child_Setpoints.txtChannel7_Low_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 1, 7))
            Child_Setpoints.txtChannel8_Low_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 1, 8))
            Child_Setpoints.txtChannel9_Low_Zone5.Text = CStr(Global_Variables.iEnvelopePer(5, 1, 9))
        End If

        ' Element 9 of bAutoSet decides the mode. The two message labels are set on every call,
        ' but the HS and LS boxes change their enabled state only when bAutoSetChanged is True.
        ' That flag is cleared at once, so the lock or unlock runs once per change and later
        ' refreshes leave the boxes alone.
        If Global_Variables.bAutoSet(9) Then
            Child_Setpoints.lblAutoSetMessage1.Visible = True
            Child_Setpoints.lblAutoSetMessage2.Visible = True
            If Global_Variables.bAutoSetChanged Then
                Global_Variables.bAutoSetChanged = False
                ' Only the high and low setpoint boxes are locked; the peak, bench, percentage,
                ' RevT, RevS, stop-degree and envelope boxes are untouched. The CH5 to CH9 boxes
                ' are locked whatever the value of ColumnIndexer.
                Child_Setpoints.txtHS_Total.Enabled = False
                Child_Setpoints.txtHS_LR.Enabled = False
                Child_Setpoints.txtHS_RR.Enabled = False
                Child_Setpoints.txtHS_LF.Enabled = False
                Child_Setpoints.txtHS_RF.Enabled = False
                Child_Setpoints.txtLS_Total.Enabled = False
                Child_Setpoints.txtLS_LR.Enabled = False
                Child_Setpoints.txtLS_RR.Enabled = False
                Child_Setpoints.txtLS_LF.Enabled = False
                Child_Setpoints.txtLS_RF.Enabled = False
                Child_Setpoints.txtHS_CH5.Enabled = False
                Child_Setpoints.txtHS_CH6.Enabled = False
                Child_Setpoints.txtHS_CH7.Enabled = False
                Child_Setpoints.txtHS_CH8.Enabled = False
                Child_Setpoints.txtHS_CH9.Enabled = False
                Child_Setpoints.txtLS_CH5.Enabled = False
                Child_Setpoints.txtLS_CH6.Enabled = False
                Child_Setpoints.txtLS_CH7.Enabled = False
                Child_Setpoints.txtLS_CH8.Enabled = False
                Child_Setpoints.txtLS_CH9.Enabled = False
            End If
        Else
            ' With auto-set off, the labels are hidden on every call, and the same twenty boxes
            ' are re-enabled once when bAutoSetChanged signals a change.
            Child_Setpoints.lblAutoSetMessage1.Visible = False
            Child_Setpoints.lblAutoSetMessage2.Visible = False
            ' The flag is cleared before the controls are touched. Under On Error Resume Next, a
            ' failure while enabling one box therefore still leaves the flag False, and the next
            ' call does not retry the remaining boxes.
            If Global_Variables.bAutoSetChanged Then
                Global_Variables.bAutoSetChanged = False
                Child_Setpoints.txtHS_Total.Enabled = True
                Child_Setpoints.txtHS_LR.Enabled = True
                Child_Setpoints.txtHS_RR.Enabled = True
                Child_Setpoints.txtHS_LF.Enabled = True
                Child_Setpoints.txtHS_RF.Enabled = True
                Child_Setpoints.txtLS_Total.Enabled = True
                Child_Setpoints.txtLS_LR.Enabled = True
                Child_Setpoints.txtLS_RR.Enabled = True
                Child_Setpoints.txtLS_LF.Enabled = True
                Child_Setpoints.txtLS_RF.Enabled = True
                ' The CH5 to CH9 boxes are re-enabled whatever the channel count, mirroring the
                ' lock branch above.
                Child_Setpoints.txtHS_CH5.Enabled = True
                Child_Setpoints.txtHS_CH6.Enabled = True
                Child_Setpoints.txtHS_CH7.Enabled = True
                Child_Setpoints.txtHS_CH8.Enabled = True
                Child_Setpoints.txtHS_CH9.Enabled = True
                Child_Setpoints.txtLS_CH5.Enabled = True
                Child_Setpoints.txtLS_CH6.Enabled = True
                Child_Setpoints.txtLS_CH7.Enabled = True
                Child_Setpoints.txtLS_CH8.Enabled = True
                Child_Setpoints.txtLS_CH9.Enabled = True
            End If
        End If
    End Sub

#End Region

End Class
