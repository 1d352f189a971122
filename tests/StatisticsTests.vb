''' <summary>
''' The Statistics screen's Clear buttons: each clears its row of the monitor's statistics for
''' CH0-4 (Write_bits 13-19). They are open from the Setup level up.
''' </summary>
Public Class StatisticsTests

    <Fact>
    Public Sub Clear_buttons_clear_the_monitors_statistics()
        Dim main = StartMain()
        ' Highest and lowest load, capacity, CCM, high, low and reverse alarm counts.
        Dim rows = {33, 34, 90, 91, 38, 39, 92}
        SyncLock Monitor
            For Each r In rows
                For c = 0 To 4
                    Monitor.Regs(c, r) = 300
                Next
            Next
        End SyncLock
        OnUi(Sub() main.btnStatistics.PerformClick())
        Dim stats = Screen(Of ZenleTro.Statistics)()
        Dim buttons = OnUi(Function() {stats.btnClear_HighLoad, stats.btnClear_LowestLoad, stats.btnClear_NumCapAlarms, stats.btnClear_NumCCMAlarms,
                                       stats.btnClear_NumHighAlarms, stats.btnClear_NumLowAlarms, stats.btnClear_NumRevAlarms})
        Assert.False(OnUi(Function() buttons.Any(Function(b) b.Enabled)), "logged out")

        Login("s")
        OnUi(Sub() main.btnStatistics.PerformClick())
        For Each b In buttons
            OnUi(Sub() b.PerformClick())
        Next
        ' Lowest load clears to full capacity (1024), the others to 0.
        Assert.True(WaitFor(Function()
                                SyncLock Monitor
                                    Return Enumerable.Range(0, 5).All(Function(c) rows.All(Function(r) Monitor.Regs(c, r) = If(r = 34, 1024, 0)))
                                End SyncLock
                            End Function, 10))

        ' A channel of zero capacity (CH3, read on the Setpoints screen) is skipped; the others'
        ' lowest load still clears.
        SyncLock Monitor
            Monitor.Regs(3, 21) = 0
            Monitor.Regs(1, 34) = 300
        End SyncLock
        OnUi(Sub() main.btnSetpoints.PerformClick())
        Assert.True(WaitFor(Function() ZenleTro.map_Capacity(3) = 0, 10))
        OnUi(Sub() main.btnStatistics.PerformClick())
        OnUi(Sub() stats.btnClear_LowestLoad.PerformClick())
        Assert.True(WaitUntil(Function() Reg(1, 34) = 1024, 10), "CH1's lowest load clears")
    End Sub

End Class
