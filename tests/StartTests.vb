''' <summary>
''' The program's start: Main shown as the program shows it, its Load included, with the INI files
''' of viewer mode (no serial, no Ethernet).
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub Start_in_viewer_mode_writes_Viewer_Mode_in_the_status_bar()
        Dim main = StartMain(Link.None)
        Assert.Equal("Viewer Mode", OnUi(Function() main.lblStatus.Text))
    End Sub

End Class
