''' <summary>
''' Configure's Alarm settings page as Master: the bypass and stop-mode buttons are staged until
''' Apply (Main's buttons locked meanwhile), then Apply packs them into row 47 of the map (high
''' envelope bypass bit 8, low envelope stop bit 1 shared by channels 0-4), which reaches the
''' monitor; Cancel sends nothing and the poll shows the monitor's setting again.
''' </summary>
Public Class AlarmBypassTests

    <Fact>
    Public Sub Applied_envelope_bypass_and_stop_mode_reach_row_47_of_the_monitor()
        Dim main = StartMain()
        Login("m")
        Dim configure = ShowConfigure()
        Dim row47 = Function() As Integer()
                        SyncLock Monitor
                            Return Enumerable.Range(0, 6).Select(Function(ch) Monitor.Regs(ch, 47)).ToArray()
                        End SyncLock
                    End Function
        ClickOn(configure.btnBypass)
        Dim before = row47()

        ClickOn(configure.btnHighEnv2_Byp)
        Dim staged = OnUi(Function() configure.btnHighEnv2_Byp.Text)
        Assert.False(OnUi(Function() main.btnTonnage.Enabled))
        ClickOn(configure.btnCancel)
        Assert.True(WaitFor(Function() configure.btnHighEnv2_Byp.Text <> staged, 5), "the poll shows the monitor's setting again")

        ClickOn(configure.btnHighEnv1_Byp)
        ClickOn(configure.btnLowEnv_Stop)
        ClickOn(configure.btnApply)
        Assert.True(WaitUntil(Function() row47()(1) <> before(1), 5))
        Assert.Equal({&H2, &H102, &H2, &H2, &H2, 0}, row47().Zip(before, Function(a, b) a Xor b))
        Assert.True(OnUi(Function() main.btnTonnage.Enabled))
    End Sub

End Class
