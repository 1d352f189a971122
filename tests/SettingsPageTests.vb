''' <summary>
''' Configure's Settings page as Master: an option box saves TalsaRo_Software.ini at once, and the
''' press label typed on the on-screen keyboard (AlphaPad, Tag 28) is saved there and closes the
''' keyboard; the title takes the label at the next login.
''' </summary>
Public Class SettingsPageTests

    <Fact>
    Public Sub Options_and_the_press_label_typed_on_the_keyboard_reach_the_software_INI()
        Dim main = StartMain()
        Login("m")
        Dim configure = ShowConfigure()
        Dim ini = Function() File.ReadAllText(Path.Combine(DataDir, "TalsaRo_Software.ini"))
        OnUi(Sub() configure.tabCtlSettings.SelectedTab = configure.tabPgUserPref)
        ClickOn(configure.chkSetupDataEntry)                ' on in TestData
        Assert.Contains("Setup_Data=False", ini())

        OnUi(Sub() configure.tabCtlSettings.SelectedTab = configure.tabPgNames)
        ClickOn(configure.txtPress_Label)                   ' the keyboard opens on the label, all selected
        Dim pad = OnUi(Function()
                           Dim p = Forms.AlphaPad
                           For Each key In {p.btnP, p.btn7, p.btnEnter}
                               key.PerformClick()
                           Next
                           Return p
                       End Function)
        Assert.True(OnUi(Function() pad.IsDisposed))
        Assert.Contains("Software_Press_Name=p7", ini())
        Login("m")
        Assert.StartsWith("TalsaRo - Press: p7 - ", OnUi(Function() main.Text))
    End Sub

End Class
