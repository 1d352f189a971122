' Fills the text boxes on the Child_Statistics form from the shared two-dimensional Map array, one
' Map row per display column. Rows 0 to 4 feed the Total, LR, RR, LF and RF boxes and are written
' on every call. Rows 5 to 9 feed CH5 to CH9 and are written only when iNum_Channels is above 4.
' Five Map columns are scaled by the row's column-21 factor and by Hardware_DP_Int before display;
' five more are shown as stored. Map and iNum_Channels must be filled before the call, since this
' code only reads them.
Imports System.Timers
Imports System.IO.Ports
Imports System.Data.SqlClient
Imports System.Net.Mail
Imports SoftwareToolbox.OPCWrapper
Imports Microsoft.VisualBasic.FileIO
Imports System.Deployment.Application
Imports Microsoft.Win32
Imports System.Security.AccessControl
Imports MySql.Data.MySqlClient
Imports System.Configuration.ConfigurationManager

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the current Map values into Child_Statistics and returns nothing. Each text box is
    ''' written in one direct assignment, so the form shows whatever Map holds at the moment of the
    ''' call.
    ''' </summary>
    Public Sub Update_Stats_Screen()

        ' Any failing assignment is skipped and execution moves to the next line, so one bad index
        ' or control leaves that single box unchanged while every later box is still written. No
        ' error reaches the caller.
        On Error Resume Next

        ' Scaled value = Map(row, col) * Map(row, 21) / 1024 / 10 ^ Hardware_DP_Int, rounded to
        ' Hardware_DP_Int decimal places. Because ^ binds tighter than * and /, the power is
        ' worked out first and the rest runs left to right. For example, a raw 1234 with factor
        ' 2048 and Hardware_DP_Int = 1 gives 1234 * 2048 / 1024 = 2468, then / 10 = 246.8, shown
        ' as "246.8". The rounded Double is turned into text implicitly on assignment.
        Child_Statistics.txtHighLoad_Total.Text = Math.Round(Map(0, 33) * Map(0, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtHighLoad_LR.Text = Math.Round(Map(1, 33) * Map(1, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtHighLoad_RR.Text = Math.Round(Map(2, 33) * Map(2, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtHighLoad_LF.Text = Math.Round(Map(3, 33) * Map(3, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtHighLoad_RF.Text = Math.Round(Map(4, 33) * Map(4, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)

        ' Same scaling as the high-load block, using column 34 instead of 33. Rows keep the same
        ' order: 0 Total, 1 LR, 2 RR, 3 LF, 4 RF.
        Child_Statistics.txtLowLoad_Total.Text = Math.Round(Map(0, 34) * Map(0, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLowLoad_LR.Text = Math.Round(Map(1, 34) * Map(1, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLowLoad_RR.Text = Math.Round(Map(2, 34) * Map(2, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLowLoad_LF.Text = Math.Round(Map(3, 34) * Map(3, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLowLoad_RF.Text = Math.Round(Map(4, 34) * Map(4, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)

        ' Column 31, scaled the same way with each row's own column-21 factor. A row whose factor
        ' is 0 therefore shows 0, whatever its raw value.
        Child_Statistics.txtLastAlarm_Total.Text = Math.Round(Map(0, 31) * Map(0, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLastAlarm_LR.Text = Math.Round(Map(1, 31) * Map(1, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLastAlarm_RR.Text = Math.Round(Map(2, 31) * Map(2, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLastAlarm_LF.Text = Math.Round(Map(3, 31) * Map(3, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLastAlarm_RF.Text = Math.Round(Map(4, 31) * Map(4, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)

        ' Column 36, scaled with the same formula and row order as the blocks above.
        Child_Statistics.txtLastHAlarm_Total.Text = Math.Round(Map(0, 36) * Map(0, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLastHAlarm_LR.Text = Math.Round(Map(1, 36) * Map(1, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLastHAlarm_RR.Text = Math.Round(Map(2, 36) * Map(2, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLastHAlarm_LF.Text = Math.Round(Map(3, 36) * Map(3, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLastHAlarm_RF.Text = Math.Round(Map(4, 36) * Map(4, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)

        ' Column 37, the last of the five scaled columns. Together these are 33, 34, 31, 36 and
        ' 37.
        Child_Statistics.txtLastLAlarm_Total.Text = Math.Round(Map(0, 37) * Map(0, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLastLAlarm_LR.Text = Math.Round(Map(1, 37) * Map(1, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLastLAlarm_RR.Text = Math.Round(Map(2, 37) * Map(2, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLastLAlarm_LF.Text = Math.Round(Map(3, 37) * Map(3, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
        Child_Statistics.txtLastLAlarm_RF.Text = Math.Round(Map(4, 37) * Map(4, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)

        ' From here the counts are shown exactly as stored, with no factor and no rounding,
        ' starting with column 90.
        Child_Statistics.txtNumCapAlarm_Total.Text = Map(0, 90)
        Child_Statistics.txtNumCapAlarm_LR.Text = Map(1, 90)
        Child_Statistics.txtNumCapAlarm_RR.Text = Map(2, 90)
        Child_Statistics.txtNumCapAlarm_LF.Text = Map(3, 90)
        Child_Statistics.txtNumCapAlarm_RF.Text = Map(4, 90)

        ' Column 91, copied as stored for rows 0 to 4.
        Child_Statistics.txtCCMAlarm_Total.Text = Map(0, 91)
        Child_Statistics.txtCCMAlarm_LR.Text = Map(1, 91)
        Child_Statistics.txtCCMAlarm_RR.Text = Map(2, 91)
        Child_Statistics.txtCCMAlarm_LF.Text = Map(3, 91)
        Child_Statistics.txtCCMAlarm_RF.Text = Map(4, 91)

        ' Column 38, copied as stored.
        Child_Statistics.txtNumHigh_Total.Text = Map(0, 38)
        Child_Statistics.txtNumHigh_LR.Text = Map(1, 38)
        Child_Statistics.txtNumHigh_RR.Text = Map(2, 38)
        Child_Statistics.txtNumHigh_LF.Text = Map(3, 38)
        Child_Statistics.txtNumHigh_RF.Text = Map(4, 38)

        ' Column 39, copied as stored.
        Child_Statistics.txtNumLow_Total.Text = Map(0, 39)
        Child_Statistics.txtNumLow_LR.Text = Map(1, 39)
        Child_Statistics.txtNumLow_RR.Text = Map(2, 39)
        Child_Statistics.txtNumLow_LF.Text = Map(3, 39)
        Child_Statistics.txtNumLow_RF.Text = Map(4, 39)

        ' Column 92, the last unscaled column for the first five rows. The five unscaled columns
        ' are 90, 91, 38, 39 and 92.
        Child_Statistics.txtNumRev_Total.Text = Map(0, 92)
        Child_Statistics.txtNumRev_LR.Text = Map(1, 92)
        Child_Statistics.txtNumRev_RR.Text = Map(2, 92)
        Child_Statistics.txtNumRev_LF.Text = Map(3, 92)
        Child_Statistics.txtNumRev_RF.Text = Map(4, 92)

        ' Rows 5 to 9 are read only when more than four channels are configured. When
        ' iNum_Channels is 4 or less, the CH5 to CH9 boxes are not touched and keep whatever text
        ' they already had.
        If iNum_Channels > 4 Then
            ' Uses the same five scaled columns and formula as rows 0 to 4. Here they are grouped
            ' by column, with the boxes named CH5 to CH9 for rows 5 to 9.
            Child_Statistics.txtHighLoad_CH5.Text = Math.Round(Map(5, 33) * Map(5, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtHighLoad_CH6.Text = Math.Round(Map(6, 33) * Map(6, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtHighLoad_CH7.Text = Math.Round(Map(7, 33) * Map(7, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtHighLoad_CH8.Text = Math.Round(Map(8, 33) * Map(8, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtHighLoad_CH9.Text = Math.Round(Map(9, 33) * Map(9, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLowLoad_CH5.Text = Math.Round(Map(5, 34) * Map(5, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLowLoad_CH6.Text = Math.Round(Map(6, 34) * Map(6, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLowLoad_CH7.Text = Math.Round(Map(7, 34) * Map(7, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLowLoad_CH8.Text = Math.Round(Map(8, 34) * Map(8, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLowLoad_CH9.Text = Math.Round(Map(9, 34) * Map(9, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLastAlarm_CH5.Text = Math.Round(Map(5, 31) * Map(5, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLastAlarm_CH6.Text = Math.Round(Map(6, 31) * Map(6, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLastAlarm_CH7.Text = Math.Round(Map(7, 31) * Map(7, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLastAlarm_CH8.Text = Math.Round(Map(8, 31) * Map(8, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLastAlarm_CH9.Text = Math.Round(Map(9, 31) * Map(9, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLastHAlarm_CH5.Text = Math.Round(Map(5, 36) * Map(5, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLastHAlarm_CH6.Text = Math.Round(Map(6, 36) * Map(6, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLastHAlarm_CH7.Text = Math.Round(Map(7, 36) * Map(7, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLastHAlarm_CH8.Text = Math.Round(Map(8, 36) * Map(8, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLastHAlarm_CH9.Text = Math.Round(Map(9, 36) * Map(9, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLastLAlarm_CH5.Text = Math.Round(Map(5, 37) * Map(5, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLastLAlarm_CH6.Text = Math.Round(Map(6, 37) * Map(6, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLastLAlarm_CH7.Text = Math.Round(Map(7, 37) * Map(7, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLastLAlarm_CH8.Text = Math.Round(Map(8, 37) * Map(8, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            Child_Statistics.txtLastLAlarm_CH9.Text = Math.Round(Map(9, 37) * Map(9, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int)
            ' Unscaled counts for rows 5 to 9 use the same columns 90, 91, 38, 39 and 92 as the
            ' first five rows. The boxes carry differently formed names, such as
            ' txtNumHighAlarm_CH5, which pairs with txtNumHigh_Total for row 0.
            Child_Statistics.txtNumCapAlarm_CH5.Text = Map(5, 90)
            Child_Statistics.txtNumCapAlarm_CH6.Text = Map(6, 90)
            Child_Statistics.txtNumCapAlarm_CH7.Text = Map(7, 90)
            Child_Statistics.txtNumCapAlarm_CH8.Text = Map(8, 90)
            Child_Statistics.txtNumCapAlarm_CH9.Text = Map(9, 90)
            Child_Statistics.txtNumCCMAlarm_CH5.Text = Map(5, 91)
            Child_Statistics.txtNumCCMAlarm_CH6.Text = Map(6, 91)
            Child_Statistics.txtNumCCMAlarm_CH7.Text = Map(7, 91)
            Child_Statistics.txtNumCCMAlarm_CH8.Text = Map(8, 91)
            Child_Statistics.txtNumCCMAlarm_CH9.Text = Map(9, 91)
            Child_Statistics.txtNumHighAlarm_CH5.Text = Map(5, 38)
            Child_Statistics.txtNumHighAlarm_CH6.Text = Map(6, 38)
            Child_Statistics.txtNumHighAlarm_CH7.Text = Map(7, 38)
            Child_Statistics.txtNumHighAlarm_CH8.Text = Map(8, 38)
            Child_Statistics.txtNumHighAlarm_CH9.Text = Map(9, 38)
            Child_Statistics.txtNumLowAlarm_CH5.Text = Map(5, 39)
            Child_Statistics.txtNumLowAlarm_CH6.Text = Map(6, 39)
            Child_Statistics.txtNumLowAlarm_CH7.Text = Map(7, 39)
            Child_Statistics.txtNumLowAlarm_CH8.Text = Map(8, 39)
            Child_Statistics.txtNumLowAlarm_CH9.Text = Map(9, 39)
            Child_Statistics.txtNumRevAlarm_CH5.Text = Map(5, 92)
            Child_Statistics.txtNumRevAlarm_CH6.Text = Map(6, 92)
            Child_Statistics.txtNumRevAlarm_CH7.Text = Map(7, 92)
            Child_Statistics.txtNumRevAlarm_CH8.Text = Map(8, 92)
            Child_Statistics.txtNumRevAlarm_CH9.Text = Map(9, 92)
        End If


    End Sub

    ''' <summary>
    ''' Has an empty body, so calling it changes no state and no screen.
    ''' </summary>
    Public Sub Update_Config_Software_Screen()

    End Sub

End Class
