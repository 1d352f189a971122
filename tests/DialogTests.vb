Imports System.Threading.Tasks

''' <summary>
''' The start-up dialogs, used as Main_Load uses them: shown, answered as the user would, and
''' checked in the INI file they end in. Each test works in a folder of its own as Data_Dir and
''' puts the program's INI settings back afterwards.
''' </summary>
Public Class DialogTests

    Private Function UseDataDir(name As String) As String
        Dim dir = Path.Combine(ProgramDir, name)
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(dir)
        OnUi(Sub() ZenleTro.Data_Dir = dir)
        Return dir
    End Function

    Private Sub RestoreDataDir()
        OnUi(Sub()
                 ZenleTro.strMonModel = ""
                 ZenleTro.Data_Dir = DataDir
                 Forms.Configure.ReadSoftwareINI(True)
                 Forms.Configure.cbMonitorModel.SelectedItem = ZenleTro.strMonModel
                 Forms.Configure.ReadHardwareINI()
             End Sub)
    End Sub

    <Fact>
    Public Sub First_run_without_software_ini_writes_the_model_chosen_in_ChooseMonitor()
        StartMain(Link.None)
        Dim dir = UseDataDir("FirstRunTest")
        Try
            ' As on a first start: no model read yet, none chosen.
            OnUi(Sub()
                     ZenleTro.strMonModel = ""
                     ZenleTro.strMonModelChosen = ""
                 End Sub)
            ' ChooseTonnageMonitor waits (pumping messages) until the dialog is answered.
            Dim choosing = Task.Run(Sub() OnUi(Sub() Forms.Main.ChooseTonnageMonitor()))
            Assert.True(WaitFor(Function() Application.OpenForms.OfType(Of ZenleTro.ChooseMonitor).Any(), 10))
            OnUi(Sub()
                     Dim dlg = Application.OpenForms.OfType(Of ZenleTro.ChooseMonitor).First()
                     dlg.cbMonitorModel.SelectedItem = "LS-ZT"
                     dlg.btnOK.PerformClick()
                 End Sub)
            Assert.True(choosing.Wait(10000))

            ' With no software INI, Main_Load goes on to InitializeSoftwareINI.
            OnUi(Sub() Forms.Configure.InitializeSoftwareINI())
            Assert.Contains("Mon_Model=LS-ZT", File.ReadAllText(Path.Combine(dir, "TalsaRo_Software.ini")))
        Finally
            RestoreDataDir()
        End Try
    End Sub

    <Fact>
    Public Sub Comms_prompt_OK_writes_the_entered_address_to_the_hardware_ini()
        StartMain(Link.None)
        Dim dir = UseDataDir("CommsPromptTest")
        Try
            ' As Main_Load does when Prompt_For_Comms and Ethernet are on.
            OnUi(Sub()
                     ZenleTro.bStartupCommsUpdated = False
                     Forms.ChooseCommsSetup.Show()
                 End Sub)
            ' The keypad's Enter hands these to Main.Keypad_Update with the dialog's codes.
            OnUi(Sub()
                     Forms.Main.Keypad_Update(244, "192.168.5.20")
                     Forms.Main.Keypad_Update(245, "31005")
                     Forms.ChooseCommsSetup.btnOK.PerformClick()
                 End Sub)

            Assert.True(OnUi(Function() ZenleTro.bStartupCommsUpdated))
            Dim ini = File.ReadAllText(Path.Combine(dir, "TalsaRo_Hardware.ini"))
            Assert.Contains("Remote IP=192.168.5.20", ini)
            Assert.Contains("TCP Port=31005", ini)
        Finally
            RestoreDataDir()
        End Try
    End Sub
End Class
