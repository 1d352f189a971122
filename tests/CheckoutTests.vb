''' <summary>
''' The factory checkout: logged in with the factory code (not as Master), Configure's Hardware /
''' Trigger page offers the checkout button; on the checkout screen track mode, the outputs test
''' and an output reach the monitor; Exit Checkout puts the monitor back (track off, function 0),
''' returns to Configure without a message and reads TalsaRo_Job_Settings.ini again.
''' </summary>
Public Class CheckoutTests

    <Fact>
    Public Sub Checkout_track_tests_and_exit()
        Dim main = StartMain()
        Dim hardwarePage = Function(code As String)
                               Login(code)
                               Dim c = ShowConfigure()
                               ClickOn(c.btnAlarm)
                               Return c
                           End Function
        Assert.False(OnUi(Function() hardwarePage("m").btnCheckout.Visible), "Master has no checkout")
        Dim configure = hardwarePage("4170")
        Assert.EndsWith("Logged in as Alnolor Integrated Systems", OnUi(Function() main.Text))
        ClickOn(configure.btnCheckout)
        Dim checkout = Screen(Of ZenleTro.Alnolor_Checkout)()
        Assert.Equal(10, OnUi(Function() ZenleTro.Page_ID))

        ClickOn(checkout.btnTrackMode)
        Assert.True(WaitFor(Function() checkout.btnTrackMode.Text = "Track Mode Enabled", 5), "track mode from the monitor")
        ClickOn(checkout.btnOutputsTest)
        Assert.True(WaitUntil(Function() Reg(9, 5) >> 8 = 11, 5), "outputs test")
        ClickOn(checkout.btnOUT2)
        Assert.True(WaitUntil(Function() Reg(2, 4) >> 8 = 2, 5), "OUT2 on")

        Dim settings = Path.Combine(DataDir, "TalsaRo_Job_Settings.ini")
        File.WriteAllText(settings, File.ReadAllText(settings).Replace("Save=Always", "Save=Never"))
        Dim leaving = main.BeginInvoke(Sub() ClickOn(checkout.btnExit))
        Assert.True(leaving.AsyncWaitHandle.WaitOne(5000), "Exit Checkout brings no message")
        main.EndInvoke(leaving)
        Assert.True(WaitUntil(Function() Reg(9, 5) >> 8 = 0 And (Reg(2, 7) And 2) = 0, 5), "function 0, track off")
        Assert.Equal("Configure 5", OnUi(Function() main.ActiveMdiChild.GetType().Name & " " & ZenleTro.Page_ID))
        Assert.Equal("Never", OnUi(Function() ZenleTro.Job_Settings(1)))
    End Sub

End Class
