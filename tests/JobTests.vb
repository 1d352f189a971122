''' <summary>
''' Jobs on the job screen that Main's job box opens (job_display): a job created from the
''' monitor's values (number on NumPad tag 233, name and description on AlphaPad), a setpoint
''' edited on the Edit tab (NumPad tag 41) and saved, the job loaded (its setpoints reach the
''' monitor), and a job deleted (Master only, after a Yes). A loaded job is neither edited nor
''' deleted.
''' </summary>
Public Class JobTests

    <Fact>
    Public Sub A_job_is_created_edited_loaded_and_deleted_on_the_job_screen()
        Dim main = StartMain()
        Login("s")
        ClickOn(main.txtJobNumber)
        Dim jobs = Screen(Of ZenleTro.job_display)()
        Dim tab = Sub(page As Func(Of TabPage)) OnUi(Sub() jobs.TabControl1.SelectedTab = page())
        Dim apply = Sub() Assert.True(main.BeginInvoke(Sub() jobs.btnApply.PerformClick()).AsyncWaitHandle.WaitOne(5000), "Apply showed a message box")
        Dim refused = Function() Answer(Sub() jobs.btnApply.PerformClick(), "OK")
        Dim numPad = Sub(box As TextBox, text As String)
                         ClickOn(box)
                         OnUi(Sub()
                                  Forms.NumPad.txtNumericEntry.Text = text
                                  Forms.NumPad.btnEnter.PerformClick()
                              End Sub)
                     End Sub
        Dim alphaPad = Sub(box As TextBox, text As String)
                           ClickOn(box)
                           OnUi(Sub()
                                    Forms.AlphaPad.txtEntry.Text = text
                                    Forms.AlphaPad.btnEnter.PerformClick()
                                End Sub)
                       End Sub
        Dim create = Sub(number As String, name As String, description As String)
                         numPad(jobs.txtJobNumber, number)
                         alphaPad(jobs.txtJobName, name)
                         alphaPad(jobs.txtJobDescription, description)
                     End Sub
        Dim jobFile = Function(name As String) Path.Combine(DataDir, "Job", name & ".dat")

        ' Create from the monitor's values (CH1 high: 717/1024 of 500 tons); an incomplete form and a
        ' number in use are refused. A description holding "=" stays whole through the edit and load.
        tab(Function() jobs.TabPage2)
        Assert.Contains("All forms must be filled out", refused())
        create("5", "Widget", "Die=4")
        apply()
        Assert.Contains("HighSet_1=350.1", File.ReadAllLines(jobFile("005.Widget")))
        create("5", "Gadget", "Gadget")
        Assert.Contains("Job Number already exist", refused())
        create("6", "Gadget", "Gadget")
        apply()
        Assert.True(File.Exists(jobFile("006.Gadget")))

        ' Edit: CH1's high setpoint to 400 tons.
        tab(Function() jobs.TabPage3)
        OnUi(Sub() jobs.lstJobEdit.SelectedItem = "005.Widget.dat")
        numPad(jobs.txte_hs_1, "400")
        apply()
        Assert.Contains("HighSet_1=400", File.ReadAllLines(jobFile("005.Widget")))

        ' Load: 400 of 500 tons is 819 of 1024 in the monitor.
        tab(Function() jobs.TabPage1)
        OnUi(Sub() jobs.lstJob.SelectedItem = "005.Widget.dat")
        apply()
        Assert.True(WaitUntil(Function() Reg(1, 22) = 819, 10), "CH1's high setpoint reaches the monitor")
        Assert.Contains("Lookup=005.Widget", File.ReadAllLines(Path.Combine(DataDir, "TalsaRo_Job.ini")))
        Assert.Equal("Die=4", OnUi(Function() main.txtJobDescription.Text))
        tab(Function() jobs.TabPage3)
        OnUi(Sub() jobs.lstJobEdit.SelectedItem = "005.Widget.dat")
        Assert.Contains("Can't edit a loaded job", refused())

        ' Delete: Master only; not the loaded job.
        tab(Function() jobs.TabPage5)
        Assert.False(OnUi(Function() jobs.btnApply.Enabled), "Setup deletes no job")
        Login("m")
        ClickOn(main.txtJobNumber)
        tab(Function() jobs.TabPage1)
        tab(Function() jobs.TabPage5)
        OnUi(Sub() jobs.lstJob_Delete.SelectedItem = "005.Widget.dat")
        Assert.Contains("Can't delete a loaded job", refused())
        OnUi(Sub() jobs.lstJob_Delete.SelectedItem = "006.Gadget.dat")
        Assert.Contains("Do you want to delete 006.Gadget.dat", Answer(Sub() jobs.btnApply.PerformClick(), "Yes"))
        Assert.False(File.Exists(jobFile("006.Gadget")))
        Assert.True(File.Exists(jobFile("005.Widget")))
    End Sub

End Class
