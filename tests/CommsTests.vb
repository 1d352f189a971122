''' <summary>
''' Configure's Comms / Network page as Master over TCP: an octet over 255 typed on NumPad is
''' refused; a new baud rate is sent to the monitor once and the polls go on; the
''' comm mode None while an alarm stands closes the link and Ethernet reconnects; the
''' TCP/IP update writes the hardware INI and the monitor's registers (an emptied port box is
''' refused and the port kept), then the program closes.
''' </summary>
Public Class CommsTests

    <Fact>
    Public Sub Baud_rate_comm_mode_and_TCP_IP_changes_reach_the_monitor_and_the_hardware_INI()
        Dim main = StartMain(Link.Tcp)
        Login("m")
        Dim configure = ShowConfigure()
        ClickOn(configure.btnComms)
        OnUi(Sub() configure.CommNetTabCtrl.SelectedTab = configure.tabCommSerial)
        ClickOn(configure.Radio57600)
        Assert.True(WaitUntil(Function() (Reg(5, 4) And &HFF) = 1, 5), "the baud code reaches the monitor")
        ' The monitor's baud code changed behind the program: the page poll shows it, unless the
        ' baud write comes again and puts 1 back.
        SyncLock Monitor
            Monitor.Regs(5, 4) = (Monitor.Regs(5, 4) And &HFF00) Or 2
        End SyncLock
        Assert.True(WaitFor(Function() configure.Radio115.Checked, 5), "the page poll goes on")
        Assert.Equal(2, Reg(5, 4) And &HFF)
        OnUi(Sub() main.btnTonnage.PerformClick())
        StrokeReachesTonnage()

        ' Comm mode None while an alarm stands: the box comes once the link is closed, and the
        ' program goes on answering; Ethernet again reconnects.
        RaiseAlarm()
        OnUi(Sub() main.btnConfigure.PerformClick())
        ClickOn(configure.btnComms)
        Assert.Contains("Communication Mode Changed", Answer(Sub() configure.rbCommModeNone.PerformClick(), "OK", 3))
        Assert.False(OnUi(Function() main.bTCPconnected), "the link is closed")
        Assert.Contains("Communication Mode Changed", Answer(Sub() configure.rbCommModeEnet.PerformClick(), "OK"))
        OnUi(Sub() main.btnTonnage.PerformClick())
        StrokeReachesTonnage()

        OnUi(Sub() main.btnConfigure.PerformClick())
        ClickOn(configure.btnComms)
        OnUi(Sub() configure.CommNetTabCtrl.SelectedTab = configure.tabCommTCP)
        Dim typeOctet = Sub(keys As Func(Of ZenleTro.NumPad, Button())) TypeOnNumPad(configure.txtSlimIP_Oct4, keys)
        Assert.Contains("Must be 0 - 255", Answer(Sub() typeOctet(Function(pad) {pad.btn3, pad.btn0, pad.btn0, pad.btnEnter}), "OK"))
        Assert.Equal("1", OnUi(Function() configure.txtSlimIP_Oct4.Text))
        typeOctet(Function(pad) {pad.btn7, pad.btnEnter})
        ' The port box emptied from the keyboard: the update refuses it and keeps the port.
        Dim port = OnUi(Function() configure.txtTCPport.Text)
        OnUi(Sub() configure.txtTCPport.Text = "")
        Assert.Contains("is not a valid port", Answer(Sub() configure.btnTCPupdate.PerformClick(), "OK"))
        Assert.Equal(port, OnUi(Function() configure.txtTCPport.Text))
        Assert.Contains("TCP/IP Configuration has changed", Answer(Sub() Return, "OK"))
        Dim ini = File.ReadAllText(Path.Combine(DataDir, "TalsaRo_Hardware.ini"))
        Assert.Contains("Remote IP=127.0.0.7", ini)
        Assert.Contains("TCP Port=" & port, ini)
        Assert.Equal(7, Reg(6, 5) And &HFF)
        Assert.True(WaitUntil(Function() main.IsDisposed, 5), "the program closes")
    End Sub

End Class
