''' <summary>
''' The Tonnage screen's buttons as each login level finds them, and what each one's write bit
''' does on the monitor: Setup Mode (WB1/WB2, setup bit), Reverse Tonnage (the screen reads the
''' reverse loads), Zero Display (WB20 clears the peaks or, in reverse, the reverse loads), Learn
''' Mode (WB3/WB4, learn bit; then the learned signature is fetched and saved as
''' Signature\<job>\L-<time>.sig) and Reset Monitor (WB0 clears the alarm). Five channels: the
''' five-channel panel pnl4 is shown.
''' </summary>
Public Class TonnageButtonsTests

    <Fact>
    Public Sub Tonnage_buttons_follow_the_login_level_and_reach_the_monitor()
        Dim main = StartMain()
        Dim ton = Screen(Of ZenleTro.Tonnage)()
        Assert.True(OnUi(Function() ton.pnl4.Visible And Not ton.pnl8.Visible), "five channels: pnl4")
        ' Setup, Learn, Reset, Zero, Reverse enabled.
        Dim enabled = Function() OnUi(Function() {ton.btnSetup.Enabled, ton.btnLearn.Enabled, ton.btnReset.Enabled, ton.btnZeroDisplay.Enabled, ton.btnReverse.Enabled})
        Assert.Equal({False, False, False, True, True}, enabled())
        Login("o")
        Assert.Equal({True, False, True, True, True}, enabled())     ' Operator_Reset on
        Login("s")
        Assert.Equal({True, True, True, True, True}, enabled())

        Dim mode = Function() Reg(0, 5) >> 8 And 3               ' 1 setup, 2 learn
        ' A toggle button is orange while the monitor reports its mode on.
        Dim toggled = Function(b As Button, bit As Integer) WaitUntil(Function() mode() = bit And OnUi(Function() b.BackColor = Drawing.Color.Orange) = (bit <> 0), 5)
        ClickOn(ton.btnSetup)
        Assert.True(toggled(ton.btnSetup, 1), "setup on")
        ClickOn(ton.btnSetup)
        Assert.True(toggled(ton.btnSetup, 0), "setup off")

        Press.Stroke()
        Dim shows = Function(row As Integer)
                        Dim ch1 = Tons(1, row)
                        Return WaitFor(Function() ton.lblLR_Tonnage.Text = ch1, 5)
                    End Function
        Assert.True(shows(25), "peak")
        ClickOn(ton.btnReverse)
        Assert.True(shows(32), "reverse load")
        Assert.Equal(Drawing.Color.Magenta, OnUi(Function() ton.barWindow_LR.BackColor))
        ClickOn(ton.btnZeroDisplay)
        Assert.True(WaitUntil(Function() Monitor.Regs(1, 32) = 0, 5), "reverse zeroed")
        Assert.NotEqual(0, Monitor.Regs(1, 25))
        ClickOn(ton.btnReverse)
        Assert.True(shows(25), "peak again")
        ClickOn(ton.btnZeroDisplay)
        Assert.True(WaitUntil(Function() Enumerable.Range(0, 5).All(Function(c) Monitor.Regs(c, 25) = 0), 5), "peaks zeroed")
        Assert.True(WaitFor(Function() ton.lblLR_Tonnage.Text = "0.0", 5))

        ' Learn, in a session whose Signatures screen was never opened: No leaves the
        ' monitor alone; Yes, a stroke, Learn again: the full learned file, with no message.
        Assert.Contains("Learn New Benchmark", Answer(Sub() ton.btnLearn.PerformClick(), "No"))
        Assert.False(OnUi(Function() ZenleTro.Write_bits(3)))
        Answer(Sub() ton.btnLearn.PerformClick(), "Yes")
        Assert.True(toggled(ton.btnLearn, 2), "learn on")
        Press.Stroke()
        ClickOn(ton.btnLearn)
        Assert.True(toggled(ton.btnLearn, 0), "learn off")
        Dim learned = Function() Directory.GetFiles(Path.Combine(DataDir, "Signature"), "L-*.sig", SearchOption.AllDirectories)
        Assert.True(WaitUntil(Function() Directory.Exists(Path.Combine(DataDir, "Signature")) AndAlso learned().Length = 1, 10), "learned file")
        WaitUntil(Function() New FileInfo(learned()(0)).Length = 5648, 2)
        Assert.Equal(5648, New FileInfo(learned()(0)).Length)
        Assert.Empty(OnUi(Function() Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()))

        ' Learn with a job loaded (made on the job screen from the monitor's values) whose file
        ' another program holds open: Learn off shows the job settings error, and polling goes on.
        ClickOn(main.txtJobNumber)
        Dim jobs = Screen(Of ZenleTro.job_display)()
        OnUi(Sub() jobs.TabControl1.SelectedTab = jobs.TabPage2)      ' Create: number 000
        For Each box In {jobs.txtJobName, jobs.txtJobDescription}
            ClickOn(box)
            OnUi(Sub()
                     Forms.AlphaPad.txtEntry.Text = "Die"
                     Forms.AlphaPad.btnEnter.PerformClick()
                 End Sub)
        Next
        OnUi(Sub()
                 jobs.btnApply.PerformClick()
                 jobs.TabControl1.SelectedTab = jobs.TabPage1
                 jobs.lstJob.SelectedItem = "000.Die.dat"
                 jobs.btnApply.PerformClick()
                 main.btnTonnage.PerformClick()
             End Sub)
        Using held = File.Open(Path.Combine(DataDir, "Job", "000.Die.dat"), FileMode.Open, FileAccess.Read, FileShare.None)
            Answer(Sub() ton.btnLearn.PerformClick(), "Yes")
            Assert.True(toggled(ton.btnLearn, 2), "learn on, job 000.Die loaded")
            Press.Stroke()
            Assert.Contains("Write Job Settings Dat Error", Answer(Sub() ton.btnLearn.PerformClick(), "OK"))
        End Using
        StrokeReachesTonnage()

        ' An alarm: Reset clears it, for the Operator too.
        Login("o")
        RaiseAlarm()
        ClickOn(ton.btnReset)
        Assert.True(WaitFor(Function() main.lblStatus.Text = "No Faults Present", 5))
        Assert.Equal(0, Monitor.Regs(1, 19) And &H400)
    End Sub

End Class
