Imports System.Reflection

''' <summary>
''' Automatic signature saving (Automatic_Signature): after each stroke the Tonnage poll asks for
''' the signature and saves it as .sig and CSV under Auto_Sig_Dir\AutoSave\<job>. With
''' Limit_Signatures on, the maintenance timers' workers prune each kind to Sig_Limit, oldest
''' first; with it off they keep all. A limit typed on Configure's NumPad must lie in 1-25,000.
''' </summary>
Public Class AutoSignatureTests

    <Fact>
    Public Sub Each_stroke_is_saved_and_the_oldest_pruned_above_the_limit()
        Dim sigDir = Path.Combine(DataDir, "Sigs")
        Dim main = StartMain(settings:={"Automatic_Signature=True", "Auto_Sig_Dir=" & sigDir, "Limit_Signatures=False", "Sig_Limit=2"})
        Directory.CreateDirectory(sigDir)
        Dim folder = Path.Combine(sigDir, "AutoSave", "000")          ' no job loaded: job 000
        Dim files = Function(ext As String) If(Directory.Exists(folder), Directory.GetFiles(folder, "*." & ext).OrderBy(Function(f) f).ToArray(), {})
        For strokes = 1 To 4
            Dim i = strokes
            Press.Stroke()
            Assert.True(WaitUntil(Function() files("sig").Length = i And files("csv").Length = i, 10), i & " strokes saved")
            Threading.Thread.Sleep(1000)                        ' files are named to the second
        Next
        Dim newest = files("sig").Skip(2).Concat(files("csv").Skip(2)).ToArray()
        ' The maintenance timers' ticks (each minute), then a second for their workers.
        Dim tick = Sub()
                       OnUi(Sub()
                                For Each t In {main.tmrMaintenance_SWSX, main.tmrMaintenance_CSV}
                                    GetType(Timer).GetMethod("OnTick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(t, {EventArgs.Empty})
                                Next
                            End Sub)
                       Threading.Thread.Sleep(1000)
                   End Sub
        tick()
        Assert.Equal(8, files("sig").Length + files("csv").Length)

        ' As Master on Configure's settings: a limit of 0 refused, then Limit Signatures ticked.
        Login("m")
        Dim configure = ShowSettings()
        ClickOn(configure.txtSigLimit)
        Assert.Contains("between 1 and 25,000", Answer(Sub()
                                                           ZenleTro.My.MyProject.Forms.NumPad.btn0.PerformClick()
                                                           ZenleTro.My.MyProject.Forms.NumPad.btnEnter.PerformClick()
                                                       End Sub, "OK"))
        Assert.Equal({"2", "2"}, OnUi(Function() {configure.txtSigLimit.Text, ZenleTro.Software_Sig_Limit.ToString()}))
        ClickOn(configure.chkLimitSigs)
        tick()
        Assert.True(WaitUntil(Function() files("sig").Concat(files("csv")).SequenceEqual(newest), 10), "the two newest of each kind kept")
    End Sub

End Class
