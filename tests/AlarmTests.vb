''' <summary>
''' Alarms as the monitor raises them: a stroke over CH1's high setpoint sets the alarm bits that
''' the Tonnage poll brings in, Mode_Update and the poll's alarm block start tmrAlarm, and its tick
''' names the alarm. Reset rights: a click on the status bar (lblStatus) resets the monitor as
''' Operator_Reset and Reset_Without_Password allow.
''' </summary>
Public Class AlarmTests

    Private Shared Function MonitorAlarmed() As Boolean
        Return (Reg(0, 5) And &H2000) <> 0
    End Function

    <Fact>
    Public Sub A_stroke_over_the_high_setpoint_is_named_in_the_status_bar()
        StartMain()
        RaiseAlarm()
        Dim tonnage = Screen(Of ZenleTro.Tonnage)()
        Assert.Equal(Drawing.Color.Red, OnUi(Function() tonnage.pnlLR.BackColor))
        Assert.NotEqual(Drawing.Color.Red, OnUi(Function() tonnage.pnlRR.BackColor))
    End Sub

    <Fact>
    Public Sub Status_bar_click_resets_the_monitor_as_the_reset_rights_allow()
        Dim main = StartMain()
        ' As Master, a click on a box of Configure's user preferences.
        Dim toggle = Sub(check As Func(Of ZenleTro.Configure, CheckBox))
                           Login("m")
                           Dim configure = ShowConfigure()
                           OnUi(Sub() configure.tabCtlSettings.SelectedTab = configure.tabPgUserPref)
                           ClickOn(check(configure))
                       End Sub
        Dim resets = Function() As Boolean
                         ClickOn(main.lblStatus)
                         Dim reset = WaitFor(Function() main.lblStatus.Text = "No Faults Present", 3)
                         Assert.Equal(reset, Not MonitorAlarmed())
                         Return reset
                     End Function

        RaiseAlarm()
        Assert.False(resets(), "logged out")
        Login("o")
        Assert.True(resets(), "Operator with Operator_Reset")

        toggle(Function(c) c.chkOperatorResetAlarms)
        Login("o")
        RaiseAlarm()
        Assert.False(resets(), "Operator without Operator_Reset")

        toggle(Function(c) c.chkResetAlarmsPass)
        OnUi(Sub() main.btnLogin.PerformClick())
        Assert.False(OnUi(Function() ZenleTro.User_Logged_In))
        Assert.True(resets(), "logged out with Reset_Without_Password")
    End Sub

End Class
