Imports System.Reflection

''' <summary>
''' The OPC link as set up on Configure's Comms / Network page: the server name typed (Enter) and
''' the OPC box checked subscribe the job and login tags of the OPC control (stand-in:
''' stubs/SoftwareToolboxOPC.vb, one tag file per server under ZENLETRO_OPC_DIR). The status
''' label tells whether the server answers; a job number in the job tag loads that job.
''' </summary>
Public Class OpcTests

    <Fact>
    Public Sub The_OPC_status_tells_an_unknown_server_and_a_job_tag_loads_that_job()
        Dim main = StartMain()
        Dim tags = Path.Combine(DataDir, "tags")
        Environment.SetEnvironmentVariable("ZENLETRO_OPC_DIR", tags)
        ' Job 17: CH1's high setpoint 400 tons, the envelope percentages that Send_Job_Settings needs.
        Dim job = "Number=017|Name=Press|HighSet_1=400" & String.Concat(Enumerable.Range(0, 5).Select(Function(c) "|HighPer_" & c & "=10|LowPer_" & c & "=10"))
        File.WriteAllText(Path.Combine(DataDir, "Job", "017.Press.dat"), job.Replace("|", vbCrLf))
        Login("m")
        Dim configure = ShowConfigure()
        OnUi(Sub()
                 configure.btnComms.PerformClick()
                 configure.CommNetTabCtrl.SelectedTab = configure.tabCommPLC
                 Assert.True(configure.txtOPC_ServerName.Visible And configure.txtOPC_ServerName.Enabled)
                 configure.txtOPC_ServerName.Text = "NoSuch.Server"
                 GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(configure.txtOPC_ServerName, {New KeyPressEventArgs(ChrW(13))})
             End Sub)
        Assert.Contains("Server_Name=NoSuch.Server", File.ReadAllLines(Path.Combine(DataDir, "TalsaRo_OPC.ini")))
        ClickOn(configure.chkOPC)
        Assert.True(WaitFor(Function() configure.lblOPCStatus.Text = "Invalid Connection", 5), "no tag file: the server does not answer")

        File.WriteAllText(Path.Combine(tags, "NoSuch.Server.txt"), "Device1.Job_Number=17" & vbCrLf)
        Assert.True(WaitFor(Function() configure.lblOPCStatus.Text = "Valid Connection" And configure.lblOPC_JobValue.Text = "17", 5))
        Assert.Contains("Lookup=017.Press", File.ReadAllLines(Path.Combine(DataDir, "TalsaRo_Job.ini")))
        Assert.True(WaitUntil(Function() Reg(1, 22) = 819, 10), "the job's CH1 high setpoint, 400 of 500 tons, reaches the monitor")
    End Sub

End Class
