''' <summary>
''' Changing a password as Master: Configure's Change Password button opens AlphaPad_ChangePass;
''' the level chosen and the password typed on it go to Talsaro_User.ini with Enter, and the login
''' takes the new password from then on.
''' </summary>
Public Class PasswordTests

    <Fact>
    Public Sub A_new_Operator_password_typed_on_the_keyboard_replaces_the_old_one()
        Dim main = StartMain()
        Login("m")
        OnUi(Sub() main.btnConfigure.PerformClick())
        Dim pad = OnUi(Function()
                           Screen(Of ZenleTro.Configure)().btnChangePass.PerformClick()
                           Dim p = ZenleTro.My.MyProject.Forms.AlphaPad_ChangePass
                           p.rdOperator.PerformClick()
                           Return p
                       End Function)
        Assert.Contains("Invalid password", Answer(Sub() pad.btnEnter.PerformClick(), "OK"))

        OnUi(Sub()
                 For Each key In {pad.btnO, pad.btnP, pad.btn2, pad.btnEnter}
                     key.PerformClick()
                 Next
             End Sub)
        Assert.True(OnUi(Function() pad.IsDisposed))
        Assert.Contains("Operator=op2", File.ReadAllText(Path.Combine(DataDir, "Talsaro_User.ini")))

        OnUi(Sub() main.btnLogin.PerformClick())        ' log out
        Assert.Contains("Incorrect password", Answer(Sub()
                                                         main.btnLogin.PerformClick()
                                                         ZenleTro.My.MyProject.Forms.AlphaPad.txtEntry.Text = "o"
                                                         ZenleTro.My.MyProject.Forms.AlphaPad.btnEnter.PerformClick()
                                                     End Sub, "OK"))
        Login("op2")
        Assert.Equal(1, OnUi(Function() ZenleTro.User_Logged_Level))
    End Sub

End Class
