''' <summary>
''' A second start of the program with a signature file hands the file to the copy
''' already running (which holds "SW7mutex" and listens on its pipe) and ends; the running copy
''' opens the file on its Signatures screen.
''' </summary>
Public Class SingleInstanceTests

    <Fact>
    Public Sub A_second_start_hands_its_file_to_the_running_program_and_ends()
        StartMain()
        Dim sig = ShowSignatures()
        ' The signature shown, saved by the program; then a newer stroke's in its place.
        Dim file = Path.Combine(DataDir, "Handed.sig"), load = OnUi(Function() sig.lblLoad_Signal.Text)
        OnUi(Sub() sig.Save_Signature_File(file))
        Press.Stroke()
        Assert.True(WaitFor(Function() sig.lblLoad_Signal.Text <> load, 10))

        ' The second copy as a user starts it (MONO_IOMAP and DISPLAY are this host's).
        Dim second = Process.Start(New ProcessStartInfo("mono", "ZenleTro.exe """ & file & """") With {.WorkingDirectory = ProgramDir, .UseShellExecute = False})
        Try
            Assert.True(second.WaitForExit(60000), "The second copy did not end")
        Finally
            If Not second.HasExited Then second.Kill()
        End Try
        Assert.True(WaitFor(Function() sig.lblFileName.Text = "Filename: " & file, 10), "The file was not handed over")
        Assert.Equal(load, OnUi(Function() sig.lblLoad_Signal.Text))
    End Sub

End Class
