' Fills the text boxes on the statistics child form from per-channel arrays held by the main form.
' The stored highest, lowest and last-alarm readings are scaled into display values, and alarm
' counters are written as plain text. Channels 0–4 are always written, and channels 5–9 only when
' iNum_Channels is above four. Counters taken from Map columns 90, 91 and 92 appear only when
' bRev2 is set, and otherwise show "---". The routine reads shared state (the map_ arrays, Map,
' bRev2, iNum_Channels and the Hardware_DP_ values), so those must be filled before it runs for
' the screen to be current.
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32
Imports SoftwareToolbox

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites the statistics screen in one pass. It reads only main-form state and assigns Text
    ''' on Child_Statistics controls, so it can be called again whenever the underlying arrays
    ''' change. Each call overwrites the previous values.
    ''' </summary>
    Public Sub Update_Stats_Screen()
        ' Any run-time error, such as an index past the end of an array or a failed conversion,
        ' skips only the failing assignment. The remaining boxes are still filled, and the box
        ' whose line failed keeps its old text.
        On Error Resume Next

        ' Each reading is scaled as value × map_Capacity / 1024 / 10^Hardware_DP_Int. Because ^
        ' binds tighter than /, the power of ten is applied as a single divisor. For example, 512
        ' × 2000 = 1,024,000, divided by 1024 gives 1000, and with Hardware_DP_Int = 1 that
        ' becomes 100. The result is then formatted with Hardware_DP_String. The / operator yields
        ' a Double, so no integer truncation happens before formatting.
        Child_Statistics.txtHighLoad_CH0.Text = Format((map_HighestHi(0) * map_Capacity(0)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtHighLoad_CH1.Text = Format((map_HighestHi(1) * map_Capacity(1)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtHighLoad_CH2.Text = Format((map_HighestHi(2) * map_Capacity(2)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtHighLoad_CH3.Text = Format((map_HighestHi(3) * map_Capacity(3)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtHighLoad_CH4.Text = Format((map_HighestHi(4) * map_Capacity(4)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        ' Lowest readings use the same capacity and decimal-point scaling as the highest readings.
        ' The two columns are therefore directly comparable for a channel.
        Child_Statistics.txtLowLoad_CH0.Text = Format((map_LowestLo(0) * map_Capacity(0)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLowLoad_CH1.Text = Format((map_LowestLo(1) * map_Capacity(1)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLowLoad_CH2.Text = Format((map_LowestLo(2) * map_Capacity(2)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLowLoad_CH3.Text = Format((map_LowestLo(3) * map_Capacity(3)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLowLoad_CH4.Text = Format((map_LowestLo(4) * map_Capacity(4)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)

        ' The value recorded at the last alarm of any kind is scaled the same way as the load
        ' readings.
        Child_Statistics.txtLastAlarm_CH0.Text = Format((map_LastAlm(0) * map_Capacity(0)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLastAlarm_CH1.Text = Format((map_LastAlm(1) * map_Capacity(1)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLastAlarm_CH2.Text = Format((map_LastAlm(2) * map_Capacity(2)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLastAlarm_CH3.Text = Format((map_LastAlm(3) * map_Capacity(3)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLastAlarm_CH4.Text = Format((map_LastAlm(4) * map_Capacity(4)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)

        ' The value recorded at the last high alarm is scaled with the same formula as the
        ' readings above.
        Child_Statistics.txtLastHAlarm_CH0.Text = Format((map_LastHiAlm(0) * map_Capacity(0)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLastHAlarm_CH1.Text = Format((map_LastHiAlm(1) * map_Capacity(1)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLastHAlarm_CH2.Text = Format((map_LastHiAlm(2) * map_Capacity(2)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLastHAlarm_CH3.Text = Format((map_LastHiAlm(3) * map_Capacity(3)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLastHAlarm_CH4.Text = Format((map_LastHiAlm(4) * map_Capacity(4)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)

        ' The value recorded at the last low alarm is scaled with the same formula as the readings
        ' above.
        Child_Statistics.txtLastLAlarm_CH0.Text = Format((map_LastLoAlm(0) * map_Capacity(0)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLastLAlarm_CH1.Text = Format((map_LastLoAlm(1) * map_Capacity(1)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLastLAlarm_CH2.Text = Format((map_LastLoAlm(2) * map_Capacity(2)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLastLAlarm_CH3.Text = Format((map_LastLoAlm(3) * map_Capacity(3)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
        Child_Statistics.txtLastLAlarm_CH4.Text = Format((map_LastLoAlm(4) * map_Capacity(4)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)

        ' Column 90 of Map is shown raw, with no capacity scaling, and only when bRev2 is set.
        ' When it is not set, the placeholder keeps a value from being shown at all.
        If bRev2 Then
            Child_Statistics.txtNumCapAlarm_CH0.Text = CStr(Map(0, 90))
            Child_Statistics.txtNumCapAlarm_CH1.Text = CStr(Map(1, 90))
            Child_Statistics.txtNumCapAlarm_CH2.Text = CStr(Map(2, 90))
            Child_Statistics.txtNumCapAlarm_CH3.Text = CStr(Map(3, 90))
            Child_Statistics.txtNumCapAlarm_CH4.Text = CStr(Map(4, 90))
        Else
            ' "---" replaces the count so the box never keeps a number left from an earlier call
            ' made while bRev2 was set.
            Child_Statistics.txtNumCapAlarm_CH0.Text = "---"
            Child_Statistics.txtNumCapAlarm_CH1.Text = "---"
            Child_Statistics.txtNumCapAlarm_CH2.Text = "---"
            Child_Statistics.txtNumCapAlarm_CH3.Text = "---"
            Child_Statistics.txtNumCapAlarm_CH4.Text = "---"
        End If
        ' Column 91 of Map follows the same bRev2 rule as column 90: a raw number when set, "---"
        ' otherwise.
        If bRev2 Then
            Child_Statistics.txtNumCCMAlarm_CH0.Text = CStr(Map(0, 91))
            Child_Statistics.txtNumCCMAlarm_CH1.Text = CStr(Map(1, 91))
            Child_Statistics.txtNumCCMAlarm_CH2.Text = CStr(Map(2, 91))
            Child_Statistics.txtNumCCMAlarm_CH3.Text = CStr(Map(3, 91))
            Child_Statistics.txtNumCCMAlarm_CH4.Text = CStr(Map(4, 91))
        Else
            Child_Statistics.txtNumCCMAlarm_CH0.Text = "---"
            Child_Statistics.txtNumCCMAlarm_CH1.Text = "---"
            Child_Statistics.txtNumCCMAlarm_CH2.Text = "---"
            Child_Statistics.txtNumCCMAlarm_CH3.Text = "---"
            Child_Statistics.txtNumCCMAlarm_CH4.Text = "---"
        End If
        ' High and low alarm counts come from their own arrays and are not gated by bRev2. They
        ' appear as plain integers via CStr, with no scaling or decimal formatting.
        Child_Statistics.txtNumHighAlarm_CH0.Text = CStr(map_HiAlmCnt(0))
        Child_Statistics.txtNumHighAlarm_CH1.Text = CStr(map_HiAlmCnt(1))
        Child_Statistics.txtNumHighAlarm_CH2.Text = CStr(map_HiAlmCnt(2))
        Child_Statistics.txtNumHighAlarm_CH3.Text = CStr(map_HiAlmCnt(3))
        Child_Statistics.txtNumHighAlarm_CH4.Text = CStr(map_HiAlmCnt(4))
        ' Low alarm counts are shown the same way as high alarm counts, unscaled and for every
        ' revision.
        Child_Statistics.txtNumLowAlarm_CH0.Text = CStr(map_LoAlmCnt(0))
        Child_Statistics.txtNumLowAlarm_CH1.Text = CStr(map_LoAlmCnt(1))
        Child_Statistics.txtNumLowAlarm_CH2.Text = CStr(map_LoAlmCnt(2))
        Child_Statistics.txtNumLowAlarm_CH3.Text = CStr(map_LoAlmCnt(3))
        Child_Statistics.txtNumLowAlarm_CH4.Text = CStr(map_LoAlmCnt(4))
        ' Column 92 of Map is the third bRev2-gated counter, handled exactly like columns 90 and
        ' 91.
        If bRev2 Then
            Child_Statistics.txtNumRevAlarm_CH0.Text = CStr(Map(0, 92))
            Child_Statistics.txtNumRevAlarm_CH1.Text = CStr(Map(1, 92))
            Child_Statistics.txtNumRevAlarm_CH2.Text = CStr(Map(2, 92))
            Child_Statistics.txtNumRevAlarm_CH3.Text = CStr(Map(3, 92))
            Child_Statistics.txtNumRevAlarm_CH4.Text = CStr(Map(4, 92))
        Else
            Child_Statistics.txtNumRevAlarm_CH0.Text = "---"
            Child_Statistics.txtNumRevAlarm_CH1.Text = "---"
            Child_Statistics.txtNumRevAlarm_CH2.Text = "---"
            Child_Statistics.txtNumRevAlarm_CH3.Text = "---"
            Child_Statistics.txtNumRevAlarm_CH4.Text = "---"
        End If

        ' Channels 5–9 are written only when iNum_Channels is greater than four. Otherwise their
        ' boxes are left with whatever text they already held. When the test passes, all five
        ' upper channels are written together, so the arrays must have entries up to index 9. If
        ' an entry is missing, On Error Resume Next skips that line.
        If iNum_Channels > 4 Then
            ' The upper channels use the same scaling as channels 0–4: value × map_Capacity / 1024
            ' / 10^Hardware_DP_Int, formatted with Hardware_DP_String.
            Child_Statistics.txtHighLoad_CH5.Text = Format((map_HighestHi(5) * map_Capacity(5)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtHighLoad_CH6.Text = Format((map_HighestHi(6) * map_Capacity(6)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtHighLoad_CH7.Text = Format((map_HighestHi(7) * map_Capacity(7)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtHighLoad_CH8.Text = Format((map_HighestHi(8) * map_Capacity(8)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtHighLoad_CH9.Text = Format((map_HighestHi(9) * map_Capacity(9)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)

            Child_Statistics.txtLowLoad_CH5.Text = Format((map_LowestLo(5) * map_Capacity(5)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLowLoad_CH6.Text = Format((map_LowestLo(6) * map_Capacity(6)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLowLoad_CH7.Text = Format((map_LowestLo(7) * map_Capacity(7)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLowLoad_CH8.Text = Format((map_LowestLo(8) * map_Capacity(8)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLowLoad_CH9.Text = Format((map_LowestLo(9) * map_Capacity(9)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)

            Child_Statistics.txtLastAlarm_CH5.Text = Format((map_LastAlm(5) * map_Capacity(5)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLastAlarm_CH6.Text = Format((map_LastAlm(6) * map_Capacity(6)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLastAlarm_CH7.Text = Format((map_LastAlm(7) * map_Capacity(7)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLastAlarm_CH8.Text = Format((map_LastAlm(8) * map_Capacity(8)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLastAlarm_CH9.Text = Format((map_LastAlm(9) * map_Capacity(9)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)

            Child_Statistics.txtLastHAlarm_CH5.Text = Format((map_LastHiAlm(5) * map_Capacity(5)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLastHAlarm_CH6.Text = Format((map_LastHiAlm(6) * map_Capacity(6)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLastHAlarm_CH7.Text = Format((map_LastHiAlm(7) * map_Capacity(7)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLastHAlarm_CH8.Text = Format((map_LastHiAlm(8) * map_Capacity(8)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLastHAlarm_CH9.Text = Format((map_LastHiAlm(9) * map_Capacity(9)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)

            Child_Statistics.txtLastLAlarm_CH5.Text = Format((map_LastLoAlm(5) * map_Capacity(5)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLastLAlarm_CH6.Text = Format((map_LastLoAlm(6) * map_Capacity(6)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLastLAlarm_CH7.Text = Format((map_LastLoAlm(7) * map_Capacity(7)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLastLAlarm_CH8.Text = Format((map_LastLoAlm(8) * map_Capacity(8)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            Child_Statistics.txtLastLAlarm_CH9.Text = Format((map_LastLoAlm(9) * map_Capacity(9)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String)

            ' The bRev2 rule is repeated here for the upper channels, so these boxes get raw Map
            ' column values or "---" on the same terms as channels 0–4.
            If bRev2 Then
                Child_Statistics.txtNumCapAlarm_CH5.Text = CStr(Map(5, 90))
                Child_Statistics.txtNumCapAlarm_CH6.Text = CStr(Map(6, 90))
                Child_Statistics.txtNumCapAlarm_CH7.Text = CStr(Map(7, 90))
                Child_Statistics.txtNumCapAlarm_CH8.Text = CStr(Map(8, 90))
                Child_Statistics.txtNumCapAlarm_CH9.Text = CStr(Map(9, 90))
            Else
                Child_Statistics.txtNumCapAlarm_CH5.Text = "---"
                Child_Statistics.txtNumCapAlarm_CH6.Text = "---"
                Child_Statistics.txtNumCapAlarm_CH7.Text = "---"
                Child_Statistics.txtNumCapAlarm_CH8.Text = "---"
                Child_Statistics.txtNumCapAlarm_CH9.Text = "---"
            End If
            If bRev2 Then
                Child_Statistics.txtNumCCMAlarm_CH5.Text = CStr(Map(5, 91))
                Child_Statistics.txtNumCCMAlarm_CH6.Text = CStr(Map(6, 91))
                Child_Statistics.txtNumCCMAlarm_CH7.Text = CStr(Map(7, 91))
                Child_Statistics.txtNumCCMAlarm_CH8.Text = CStr(Map(8, 91))
                Child_Statistics.txtNumCCMAlarm_CH9.Text = CStr(Map(9, 91))
            Else
                Child_Statistics.txtNumCCMAlarm_CH5.Text = "---"
                Child_Statistics.txtNumCCMAlarm_CH6.Text = "---"
                Child_Statistics.txtNumCCMAlarm_CH7.Text = "---"
                Child_Statistics.txtNumCCMAlarm_CH8.Text = "---"
                Child_Statistics.txtNumCCMAlarm_CH9.Text = "---"
            End If
            ' Upper-channel high and low counts are shown unconditionally within this block,
            ' matching the lower channels.
            Child_Statistics.txtNumHighAlarm_CH5.Text = CStr(map_HiAlmCnt(5))
            Child_Statistics.txtNumHighAlarm_CH6.Text = CStr(map_HiAlmCnt(6))
            Child_Statistics.txtNumHighAlarm_CH7.Text = CStr(map_HiAlmCnt(7))
            Child_Statistics.txtNumHighAlarm_CH8.Text = CStr(map_HiAlmCnt(8))
            Child_Statistics.txtNumHighAlarm_CH9.Text = CStr(map_HiAlmCnt(9))
            Child_Statistics.txtNumLowAlarm_CH5.Text = CStr(map_LoAlmCnt(5))
            Child_Statistics.txtNumLowAlarm_CH6.Text = CStr(map_LoAlmCnt(6))
            Child_Statistics.txtNumLowAlarm_CH7.Text = CStr(map_LoAlmCnt(7))
            Child_Statistics.txtNumLowAlarm_CH8.Text = CStr(map_LoAlmCnt(8))
            Child_Statistics.txtNumLowAlarm_CH9.Text = CStr(map_LoAlmCnt(9))
            If bRev2 Then
                Child_Statistics.txtNumRevAlarm_CH5.Text = CStr(Map(5, 92))
                Child_Statistics.txtNumRevAlarm_CH6.Text = CStr(Map(6, 92))
                Child_Statistics.txtNumRevAlarm_CH7.Text = CStr(Map(7, 92))
                Child_Statistics.txtNumRevAlarm_CH8.Text = CStr(Map(8, 92))
                Child_Statistics.txtNumRevAlarm_CH9.Text = CStr(Map(9, 92))
            Else
                Child_Statistics.txtNumRevAlarm_CH5.Text = "---"
                Child_Statistics.txtNumRevAlarm_CH6.Text = "---"
                Child_Statistics.txtNumRevAlarm_CH7.Text = "---"
                Child_Statistics.txtNumRevAlarm_CH8.Text = "---"
                Child_Statistics.txtNumRevAlarm_CH9.Text = "---"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Has an empty body, so calling it changes nothing on any form.
    ''' </summary>
    Public Sub Update_Config_Software_Screen()
    End Sub

End Class
