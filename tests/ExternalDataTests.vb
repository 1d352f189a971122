''' <summary>
''' External job and data management (Configure > Settings "External Job and Data Management"):
''' tmrINICheck takes Ext_Job.ini, TalsaRo_Part.ini and TalsaRo_Stat.ini from ExtData, one a tick,
''' deletes each once handled, and keeps livedata.csv and jobdata.csv there up to date.
''' </summary>
Public Class ExternalDataTests

    <Fact>
    Public Sub Files_in_ExtData_load_jobs_and_set_the_monitor_and_the_program_writes_its_data_there()
        Dim main = StartMain()
        Login("m")
        Dim configure = ShowSettings()
        ClickOn(configure.chkExternalJob)
        Dim ext = Function(name As String) Path.Combine(DataDir, "ExtData", name)
        Dim drop = Sub(name As String, ini As String)
                       File.WriteAllText(ext(name), ini.Replace("|", vbCrLf))
                       Assert.True(WaitUntil(Function() Not File.Exists(ext(name)), 10), name & " was not taken")
                   End Sub
        Dim monitorHas = Function(col As Integer, row As Integer, mask As Integer, value As Integer) WaitUntil(Function() (Reg(col, row) And mask) = value, 10)
        Dim lookup = Function() File.ReadAllText(Path.Combine(DataDir, "TalsaRo_Job.ini"))

        ' A refused Ext_Job.ini (number 6 with the all-numeric name 77) is taken and deleted, and
        ' TalsaRo_Job.ini keeps the start's Lookup=0 (read on the UI thread, after the tick's write).
        Dim before = lookup()
        drop("Ext_Job.ini", "[Job]|Number=6|Lookup=77")
        Assert.Equal(before, OnUi(Function() lookup()))

        ' Ext_Job.ini with an empty Job folder creates job 005 from the monitor's values and loads it.
        drop("Ext_Job.ini", "[Job]|Number=5|Lookup=Widget")
        Assert.Contains("HighSet_1=350.1", File.ReadAllLines(Path.Combine(DataDir, "Job", "005.Widget.dat")))
        Assert.Contains("Lookup=005.Widget", lookup())

        ' TalsaRo_Part.ini naming job 5 loads 005.Widget: CH1's high setpoint, moved on the
        ' monitor once the job's writes went out, goes back to the job's 350.1 of 500 tons (717).
        Assert.True(WaitFor(Function() Not ZenleTro.Write_bits.Any(Function(b) b), 10))
        SyncLock Monitor
            Monitor.Regs(1, 22) = 500
        End SyncLock
        drop("TalsaRo_Part.ini", "[monitor job]|thisjobnumber=5")
        Assert.True(monitorHas(1, 22, &HFFFF, 717), "the job's setpoint reaches the monitor")
        Assert.Contains("Lookup=005.Widget", lookup())

        ' TalsaRo_Stat.ini: setup mode on and a Setup login.
        drop("TalsaRo_Stat.ini", "[tonnage monitor]|activemode=setup_on|loginlevel=2")
        Assert.True(monitorHas(0, 5, &H100, &H100), "the monitor is in setup mode")
        Assert.Equal(2, OnUi(Function() ZenleTro.User_Logged_Level))

        ' livedata.csv: the peaks of the last stroke; jobdata.csv: the job and its high setpoints.
        Press.Stroke()
        Dim peaks = Function()
                        SyncLock Monitor
                            Return String.Join(",", Enumerable.Range(0, 5).Select(Function(c) (Monitor.Regs(c, 25) * Monitor.Regs(c, 21) / 10240).ToString("0.0")))
                        End SyncLock
                    End Function
        Assert.True(WaitUntil(Function() File.ReadAllLines(ext("livedata.csv"))(0) = peaks(), 10), "livedata.csv has the peaks")
        Assert.Equal({"005,Widget", "1400.4,350.1,350.1,350.1,350.1"}, File.ReadAllLines(ext("jobdata.csv")).Take(2))
    End Sub

End Class
