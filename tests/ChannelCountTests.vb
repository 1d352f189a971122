''' <summary>
''' The screens follow the monitor's channel count (Main.Update_TabControls): the inner-slide
''' (CH5-9) pages are there with the ten channels the monitor reports in its map, and go and come
''' back with Configure's channel-count buttons, whose choice reaches the monitor.
''' </summary>
Public Class ChannelCountTests

    <Fact>
    Public Sub Inner_slide_pages_follow_the_channel_count()
        Dim main = StartMain(channels:=10)
        Login("m")
        OnUi(Sub() main.btnSetpoints.PerformClick())
        OnUi(Sub() main.btnStatistics.PerformClick())
        ClickOn(main.txtJobNumber)
        OnUi(Sub() main.btnConfigure.PerformClick())
        Dim setpoints = Screen(Of ZenleTro.Setpoints)(), statistics = Screen(Of ZenleTro.Statistics)()
        Dim job = Screen(Of ZenleTro.job_display)(), configure = Screen(Of ZenleTro.Configure)()
        ' Where each inner-slide page stands in its tab control (-1: taken out).
        Dim pages = Function() OnUi(Function() {
            setpoints.TBCNTRL_Setpoints.TabPages.IndexOf(setpoints.TabPage3), setpoints.TBCNTRL_Setpoints.TabPages.IndexOf(setpoints.TabPage4),
            statistics.TBCNTRL_Statistics.TabPages.IndexOf(statistics.TabPage2), configure.TBCNTRL_Bypass.TabPages.IndexOf(configure.TabPage2),
            job.TabControl2.TabPages.IndexOf(job.TabPage4), job.TabControl2.TabPages.IndexOf(job.TabPage8)})
        Dim channels = Function() Reg(0, 7) >> 8
        Assert.Equal({2, 3, 1, 1, 2, 3}, pages())

        OnUi(Sub()
                 configure.btnAlarm.PerformClick()
                 configure.TabControl1.SelectedTab = configure.TabPage3
             End Sub)
        Assert.Contains("Restart", Answer(Sub() configure.btnChannels4.PerformClick(), "OK"))
        Assert.Equal({-1, -1, -1, -1, -1, -1}, pages())
        Assert.True(WaitUntil(Function() channels() = 4, 5))

        Answer(Sub() configure.btnChannels8.PerformClick(), "OK")
        Assert.Equal({2, 3, 1, 1, 2, 3}, pages())
        Assert.True(WaitUntil(Function() channels() = 9, 5))
    End Sub

End Class
