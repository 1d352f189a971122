''' <summary>
''' The stand-ins of stubs/: the INI functions (through the program's user INI routines) and the
''' OPC data control (a job number in the stand-in's tag file loads that job through myOPCTags).
''' </summary>
Public Class IniAndOpcTests

    <Fact>
    Public Sub User_INI_written_by_the_program_reads_back_the_same()
        Dim dir = Path.Combine(Path.GetTempPath(), "zt_ini_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        Dim oldRoot = Data_Dir_Root, oldPasswords = Password.ToArray
        Data_Dir_Root = dir
        Try
            Password(0) = "m1" : Password(1) = "setup two" : Password(2) = "o3"
            WriteUserINI()
            Password(0) = "" : Password(1) = "" : Password(2) = ""
            ReadUserINI()
            Assert.Equal({"m1", "setup two", "o3"}, Password)
        Finally
            Data_Dir_Root = oldRoot
            oldPasswords.CopyTo(Password, 0)
        End Try
    End Sub

    <Fact>
    Public Sub OPC_job_tag_in_the_tag_file_loads_that_job()
        StartMain()
        Dim dir = Path.Combine(Path.GetTempPath(), "zt_opc_" & Guid.NewGuid.ToString("N"))
        Environment.SetEnvironmentVariable("ZENLETRO_OPC_DIR", Path.Combine(dir, "tags"))
        Directory.CreateDirectory(Path.Combine(dir, "Job"))
        File.WriteAllText(Path.Combine(dir, "Job", "0017.dat"), "Number=17" & vbCrLf & "Name=OPC Job" & vbCrLf)
        Dim oldDataDir = Data_Dir
        Data_Dir = dir
        Try
            ' As the Configure OPC check box and the first full map read do.
            OnUi(Sub()
                     OPC_INI_Values = {"True", "Test.OPC.1", "127.0.0.1", "Device1.Job_Number", "Device1.Login_Level"}
                     ZenleTro.My.MyProject.Forms.Main.OPC_Tags()
                 End Sub)
            File.WriteAllText(Path.Combine(dir, "tags", "Test.OPC.1.txt"), "Device1.Job_Number=17" & vbCrLf)

            Assert.True(WaitFor(Function() Job_Setpoints(1) = "OPC Job", 10))
            Assert.Equal("0017", Job_Setpoints(199))
        Finally
            OnUi(Sub() ZenleTro.My.MyProject.Forms.Main.OPC_Tags_Disable())
            Data_Dir = oldDataDir
        End Try
    End Sub

End Class
