''' <summary>
''' The OPC data control (stubs/SoftwareToolboxOPC.vb): a job number in the stand-in's tag file
''' loads that job through myOPCTags.
''' </summary>
Public Class OpcTests

    <Fact>
    Public Sub OPC_job_tag_in_the_tag_file_loads_that_job()
        Dim main = StartMain(Link.None)
        Dim tags = Path.Combine(DataDir, "tags")
        Environment.SetEnvironmentVariable("ZENLETRO_OPC_DIR", tags)
        File.WriteAllText(Path.Combine(DataDir, "Job", "0017.dat"), "Number=17" & vbCrLf & "Name=OPC Job" & vbCrLf)
        ' As the Configure OPC check box and the first full map read do.
        OnUi(Sub()
                 ZenleTro.OPC_INI_Values = {"True", "Test.OPC.1", "127.0.0.1", "Device1.Job_Number", "Device1.Login_Level"}
                 main.OPC_Tags()
             End Sub)
        File.WriteAllText(Path.Combine(tags, "Test.OPC.1.txt"), "Device1.Job_Number=17" & vbCrLf)

        Assert.True(WaitFor(Function() ZenleTro.Job_Setpoints(1) = "OPC Job", 10))
        Assert.Equal("0017", OnUi(Function() ZenleTro.Job_Setpoints(199)))
    End Sub

End Class
