''' <summary>
''' Main's navigation buttons and its exit (Main_FormClosing): each button shows its screen and
''' selects the page the poll serves; with Exit_Without_Password off only Master may leave, and
''' leaving asks first, then closes the link. The program is gone at the end of this class's host.
''' </summary>
Public Class MainWindowTests

    <Fact>
    Public Sub Main_buttons_show_their_screens_and_only_Master_may_exit()
        Dim main = StartMain(settings:={"Exit_Without_Password=False"})
        Login("m")
        Dim shows = Function(b As Button) OnUi(Function()
                                                   b.PerformClick()
                                                   Return main.ActiveMdiChild.GetType().Name & " " & ZenleTro.Page_ID
                                               End Function)
        Assert.Equal("Signature 2", shows(main.btnSignature))
        Assert.Equal("Setpoints 3", shows(main.btnSetpoints))
        Assert.Equal("Statistics 4", shows(main.btnStatistics))
        Assert.Equal("Configure 5", shows(main.btnConfigure))
        Assert.Equal("Tonnage 1", shows(main.btnTonnage))

        OnUi(Sub() main.btnLogin.PerformClick())        ' log out
        Assert.Contains("Master password is required", Answer(Sub() main.Close(), "OK"))
        Login("s")
        Assert.Contains("Master password is required", Answer(Sub() main.Close(), "OK"))
        Login("m")
        Assert.Contains("Do you still wish to exit", Answer(Sub() main.Close(), "No"))
        Assert.True(OnUi(Function() main.Visible))
        Answer(Sub() main.Close(), "Yes")
        Assert.True(main.IsDisposed)
        Assert.False(main.Serial.IsOpen)
    End Sub

End Class
