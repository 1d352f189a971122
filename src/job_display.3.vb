' Sets up the job form: on load it hooks mouse-down handling, applies the language captions to the
' tabs, labels and button, and hides the second slide's tabs when fewer than five channels are
' configured. It then fills the load, edit and delete job lists from the .dat files in the job
' data folder. Key-press handlers limit the job number box to digits, backspace and a dot, and
' turn any typed-in box yellow.
Imports System.IO
Imports System.Drawing.Printing
Imports MySql.Data.MySqlClient
Imports SoftwareToolbox

Partial Public Class job_display
    Inherits System.Windows.Forms.Form

    Private Sub job_display_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form's own MouseDown goes to the shared handler, and MouseDownSetting is then called
        ' with the form.
        AddHandler MouseDown, AddressOf Global_Functions.MouseDownHandling
        Call MouseDownSetting(Me)

        ' Load_Language must run first so the Global_Variables caption strings are filled before
        ' they are copied into the controls below.
        Call Load_Language()
        Label30.Text = Global_Variables.Job_lbl_LoadCreateJob
        TabPage1.Text = Global_Variables.Job_tab_Load
        TabPage3.Text = Global_Variables.Job_tab_Edit
        TabPage6.Text = Global_Variables.Job_tab_SetpointsOut
        Label7.Text = Global_Variables.Job_lbl_JobNumber
        Label8.Text = Global_Variables.Job_lbl_JobName
        Label9.Text = Global_Variables.Job_lbl_JobDescription
        Label10.Text = Global_Variables.Job_lbl_Channel0
        Label11.Text = Global_Variables.Job_lbl_Channel1
        Label13.Text = Global_Variables.Job_lbl_Channel2
        Label12.Text = Global_Variables.Job_lbl_Channel3
        Label14.Text = Global_Variables.Job_lbl_Channel4
        TabPage7.Text = Global_Variables.Job_tab_EnvOuter
        Label32.Text = Global_Variables.Job_lbl_Zone1
        Label31.Text = Global_Variables.Job_lbl_Zone2
        Label29.Text = Global_Variables.Job_lbl_Zone3
        Label28.Text = Global_Variables.Job_lbl_Zone4
        Label27.Text = Global_Variables.Job_lbl_Zone5
        Label21.Text = Global_Variables.Job_lbl_Position
        TabPage4.Text = Global_Variables.Job_tab_SetpointsIn
        Label52.Text = Global_Variables.Job_lbl_Channel5
        Label51.Text = Global_Variables.Job_lbl_Channel6
        Label50.Text = Global_Variables.Job_lbl_Channel7
        Label49.Text = Global_Variables.Job_lbl_Channel8
        Label48.Text = Global_Variables.Job_lbl_Channel9
        TabPage8.Text = Global_Variables.Job_tab_EnvInner
        Label75.Text = Global_Variables.Job_lbl_Zone1
        Label74.Text = Global_Variables.Job_lbl_Zone2
        Label73.Text = Global_Variables.Job_lbl_Zone3
        Label72.Text = Global_Variables.Job_lbl_Zone4
        Label71.Text = Global_Variables.Job_lbl_Zone5
        Label58.Text = Global_Variables.Job_lbl_Position
        TabPage2.Text = Global_Variables.Job_tab_CreateJob
        Label1.Text = Global_Variables.Job_lbl_JobNumber
        Label2.Text = Global_Variables.Job_lbl_JobName
        Label3.Text = Global_Variables.Job_lbl_JobDescription
        TabPage5.Text = Global_Variables.Job_tab_DeleteJob
        btnApply.Text = Job_tab_Load

        ' These four lines run after the plain captions set above and replace them, adding slide
        ' name 0 to the first slide's tabs and slide name 1 to the second slide's.
        TabPage6.Text = Job_tab_Setpoints & " (" & Software_Slide_Name(0) & ")"
        TabPage7.Text = Job_tab_Env & " (" & Software_Slide_Name(0) & ")"
        TabPage4.Text = Job_tab_Setpoints & " (" & Software_Slide_Name(1) & ")"
        TabPage8.Text = Job_tab_Env & " (" & Software_Slide_Name(1) & ")"

        ' TabPage4 holds channels 5 to 9, so with fewer than five channels both second-slide tabs
        ' are taken out of TabControl2.
        If iNum_Channels < 5 Then
            'hide tab pages 4 and 8 
            TabControl2.TabPages.Remove(TabPage4)
            TabControl2.TabPages.Remove(TabPage8)
        End If


        ' Filling the job lists comes last, once the form is set up.
        Call Update_Job_Listing()

    End Sub

    ''' <summary>
    ''' Clears all three lists and refills them with the same file names, so the lists always match
    ''' each other.
    ''' </summary>
    Public Sub Update_Job_Listing()
        Dim myDirectorySize As String
        Dim myDirectoryInfo As DirectoryInfo
        Dim myFile As FileInfo
        Dim myFiles() As FileInfo

        myDirectorySize = ""
        lstJob.Items.Clear()
        lstJobEdit.Items.Clear()
        lstJob_Delete.Items.Clear()

        myDirectoryInfo = New DirectoryInfo(Data_Dir & "\Job\")
        ' Only files ending in .dat are listed; GetFiles does not promise any order.
        myFiles = myDirectoryInfo.GetFiles("*.dat")

        For Each myFile In myFiles
            myDirectorySize = Math.Round((myFile.Length / 1024)).ToString

            lstJobEdit.Items.Add(myFile.Name)
            lstJob.Items.Add(myFile.Name)
            lstJob_Delete.Items.Add(myFile.Name)

        Next
    End Sub

    Private Function TrapKey(ByVal KCode As String) As Boolean
        ' And binds tighter than Or, so the test is digit, or 8 (backspace), or 46 (the '.'
        ' character). For '5' (53) it returns False and the key is kept; for 'a' (97) it returns
        ' True and the key is dropped.
        If KCode >= Asc("0") And KCode <= Asc("9") Or KCode = 8 Or KCode = 46 Then
            Return False
        Else
            Return True
        End If
    End Function

    Private Sub TextBox_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJobNumber.KeyPress
        e.Handled = TrapKey(Asc(e.KeyChar))
        ' The box turns yellow even when the key was rejected.
        sender.backcolor = Color.Yellow
    End Sub

    Private Sub TextBox_KeyPress_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJobDescription.KeyPress, txtJobName.KeyPress
        sender.backcolor = Color.Yellow
    End Sub

End Class
