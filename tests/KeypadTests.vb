''' <summary>
''' The on-screen keypads, used as the program's screens use them: shown with a Tag, typed on, and
''' committed with their Enter key.
''' </summary>
Public Class KeypadTests

    <Fact>
    Public Sub Login_with_the_Master_password_through_AlphaPad_enables_Configure()
        StartMain()
        Dim pad As ZenleTro.AlphaPad = OnUi(Function()
                                                ' Logging out first matters: with a user logged in,
                                                ' btnLogin logs out instead of opening AlphaPad, and
                                                ' the typed password would go nowhere.
                                                If ZenleTro.User_Logged_In Then ZenleTro.Logout()
                                                Forms.Main.btnLogin.PerformClick()
                                                Dim p = Forms.AlphaPad
                                                ' The pad is returned from the UI thread so its
                                                ' state can still be checked once Enter has been
                                                ' handled.
                                                p.txtEntry.Text = ZenleTro.Password(0)
                                                p.btnEnter.PerformClick()
                                                Return p
                                            End Function)

        ' Level 3 is the Master level that Password(0) logs in at, and that level enables
        ' Configure.
        Assert.Equal(3, OnUi(Function() ZenleTro.User_Logged_Level))
        Assert.True(OnUi(Function() Forms.Main.btnConfigure.Enabled))
        Assert.True(OnUi(Function() pad.IsDisposed))
    End Sub

    <Fact>
    Public Sub A_capture_position_typed_on_NumPad_is_queued_for_the_monitor()
        StartMain()
        Dim pad As ZenleTro.NumPad = OnUi(Function()
                                              Dim p = Forms.NumPad
                                              p.Show()
                                              ' The Tag tells Enter where the entry goes; 37
                                              ' routes it to the capture position.
                                              p.Tag = 37
                                              p.btn2.PerformClick()
                                              p.btn5.PerformClick()
                                              p.btnEnter.PerformClick()
                                              Return p
                                          End Function)

        ' Keys 2 then 5 build 25, which Enter queues at Write_Map(3, 7) to go out to the monitor.
        Assert.Equal(25, OnUi(Function() ZenleTro.Write_Map(3, 7)))
        ' Enter also closes the pad after committing.
        Assert.True(OnUi(Function() pad.IsDisposed))
    End Sub
End Class
