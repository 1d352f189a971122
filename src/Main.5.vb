' Main form handlers for OPC tag updates, page navigation, the status-label reset, login and job
' access. Each navigation method makes one child form an MDI child of Main, lines it up with
' Main_Panel, records the page in Global_Variables.Page_ID and paints its nav button orange, with
' the other nav buttons in ButtonColorNormal. Most of them also copy Global_Variables.Map into
' Write_Map on entry. Shared state sits in Global_Variables (user level, language, OPC and job INI
' values) and on the child forms, which these methods read and change directly. Many methods are
' near-copies, so a change to one page flow usually needs the same change in the others.
#Region "Imports"

Imports System.IO
Imports System.Threading
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

#End Region

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Classes"

#End Region

#Region "OPC"

    ''' <summary>
    ''' Handles a batch of OPC tag results. The per-item work picks its branch from Tag.ToString,
    ''' not from the item itself, so every item in one batch takes the same Case. It uses each
    ''' item's Value. The status label on Child_Configure turns green only when the array holds at
    ''' least one item. A Nothing array and an empty array both produce the red "invalid" state.
    ''' </summary>
    Sub myOPCTags(ByVal Tags() As SoftwareToolbox.ITagVTQ, ByVal Tag As Object)
        Dim Tag_Name As SoftwareToolbox.ITagVTQ
        Dim Tag_Reference As String
        If Not Tags Is Nothing Then
            If Tags.Length > 0 Then
                For Each Tag_Name In Tags
                    Tag_Reference = Tag.ToString
                    Select Case Tag_Reference
                        Case "OPC_Job_Tag"
                            '-- Job Ini File --
                            Global_Variables.OPC_Job = Tag_Name.Value.ToString
                            ' Reloads the job INI only when the job value differs from the one
                            ' already shown on the configure page. A repeated report of the same
                            ' job is therefore ignored, and the label doubles as the "last job
                            ' applied" marker.
                            If Not Global_Variables.OPC_Job = Child_Configure.lblOPC_JobValue.Text Then
                                Child_Configure.lblOPC_JobValue.Text = Global_Variables.OPC_Job
                                Global_Functions.ReadJobINI_OPC(Global_Variables.OPC_Job)
                            End If
                        Case "OPC_Login_Tag"
                            '-- Login --
                            Global_Variables.OPC_Login = Tag_Name.Value.ToString
                            ' A login value of "4" skips the login/logout call. Any other value,
                            ' including an empty string, is passed to Login_Logout_With_OPC on
                            ' every update, even when it matches the value shown last time.
                            If Not Global_Variables.OPC_Login = "4" Then Global_Functions.Login_Logout_With_OPC(Global_Variables.OPC_Login)

                            If Not Global_Variables.OPC_Login = Child_Configure.lblOPC_LoginValue.Text Then
                                Child_Configure.lblOPC_LoginValue.Text = Global_Variables.OPC_Login
                            End If

                            ' Runs after every login-tag update, whatever its value. It passes
                            ' DataControl.Write the server IP (index 2), the server name (index 1)
                            ' and the login tag (index 4), which are the same indexes
                            ' Update_OPC_Display shows, plus the number 4, the value the check
                            ' above treats as "no login action".
                            DataControl.Write(Global_Variables.OPC_INI_Values(2), Global_Variables.OPC_INI_Values(1), Global_Variables.OPC_INI_Values(4), 4)

                        Case Else
                    End Select
                Next Tag_Name
                ' Status text follows Global_Variables.Language. "Espanol" selects the Spanish
                ' text, and any other value, including an unexpected one, falls back to English.
                If Global_Variables.Language = "English" Then Child_Configure.lblOPCStatus.Text = "Valid Connection" Else If Global_Variables.Language = "Espanol" Then Child_Configure.lblOPCStatus.Text = "Conexion valida" Else Child_Configure.lblOPCStatus.Text = "Valid Connection"
                Child_Configure.lblOPCStatus.BackColor = Color.LimeGreen
            Else
                ' Reached when the server returned an empty array, so the connection is shown as
                ' invalid in the same way as when the array is Nothing.
                If Global_Variables.Language = "English" Then Child_Configure.lblOPCStatus.Text = "Invalid Connection" Else If Global_Variables.Language = "Espanol" Then Child_Configure.lblOPCStatus.Text = "Conexion no valida" Else Child_Configure.lblOPCStatus.Text = "Invalid Connection"
                Child_Configure.lblOPCStatus.BackColor = Color.Red
            End If
        Else
            If Global_Variables.Language = "English" Then Child_Configure.lblOPCStatus.Text = "Invalid Connection" Else If Global_Variables.Language = "Espanol" Then Child_Configure.lblOPCStatus.Text = "Conexion no valida" Else Child_Configure.lblOPCStatus.Text = "Invalid Connection"
            Child_Configure.lblOPCStatus.BackColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Copies the OPC settings held in Global_Variables.OPC_INI_Values onto the configure page.
    ''' Index 0 is the enabled flag, stored as text. Indexes 1 to 4 are server name, server IP, job
    ''' tag and login tag. The array must have at least five entries, and an out-of-range index
    ''' lands in the Catch.
    ''' </summary>
    Public Sub Update_OPC_Display()
        Try
            ' The check is an exact, case-sensitive comparison against "True". Any other text,
            ' such as "true", is treated as disabled.
            If Global_Variables.OPC_INI_Values(0) = "True" Then
                Child_Configure.chkOPC.Checked = True
                ' While OPC is enabled the four connection fields are read-only, so the settings
                ' in use cannot be edited. Unchecking the option makes them editable again.
                Child_Configure.txtOPC_ServerName.ReadOnly = True
                Child_Configure.txtOPC_ServerIP.ReadOnly = True
                Child_Configure.txtOPC_JobTag.ReadOnly = True
                Child_Configure.txtOPC_LoginTag.ReadOnly = True
            Else
                Child_Configure.chkOPC.Checked = False
                Child_Configure.txtOPC_ServerName.ReadOnly = False
                Child_Configure.txtOPC_ServerIP.ReadOnly = False
                Child_Configure.txtOPC_JobTag.ReadOnly = False
                Child_Configure.txtOPC_LoginTag.ReadOnly = False
            End If
            Child_Configure.txtOPC_ServerName.Text = Global_Variables.OPC_INI_Values(1)
            Child_Configure.txtOPC_ServerIP.Text = Global_Variables.OPC_INI_Values(2)
            Child_Configure.txtOPC_JobTag.Text = Global_Variables.OPC_INI_Values(3)
            Child_Configure.txtOPC_LoginTag.Text = Global_Variables.OPC_INI_Values(4)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

#End Region

#Region "Button Colors"

#End Region

#Region "Start - Stop"

    ''' <summary>
    ''' Resets the monitor from the status label, gated by user level. If the no-password reset flag
    ''' is set, anyone may reset. Otherwise level 0 does nothing, level 1 may reset only when
    ''' Software_Operator_Reset is set, and level 2 and above may always reset.
    ''' </summary>
    Private Sub lblStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStatus.Click
        Try
            If Global_Variables.Software_Reset_Without_Pass = True Then
                Reset_Monitor()
            Else
                Select Case Global_Variables.User_Logged_Level
                    Case 0
                        '-- Do Nothing --
                        Exit Sub
                    Case 1
                        '-- Operator --
                        '-- Check INI File --
                        If Global_Variables.Software_Operator_Reset = True Then Reset_Monitor() Else Exit Sub
                    Case Else
                        '-- Everything Else --
                        Reset_Monitor()
                End Select
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

#End Region

#Region "Login"

    ''' <summary>
    ''' Toggles the login state. When a user is logged in, the steps run in a fixed order: log out,
    ''' record the change in the DB, return to the home page, then stop the auto-logout timer. When
    ''' no user is logged in, it reloads the user INI and opens AlphaPad as a masked password entry.
    ''' The login itself completes elsewhere, from that pad.
    ''' </summary>
    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            '-- Check Login Status --
            If Global_Variables.User_Logged_In = True Then
                '-- Already Logged - In --
                '-- Log User Out --
                Logout()
                '-- Log Login/Logout To DB --
                UpdateDBLoginStatus()
                '-- Move Form To Homepage --
                Go_To_Tonnage_Page_After_Logout()
                '-- End Automatic Logout Timer --
                tmrLogout.Enabled = False
            Else
                '-- Reload User INI --
                ReadUserINI()
                '-- Log User In --
                AlphaPad.Show()
                AlphaPad.txtEntry.PasswordChar = "*"c
                AlphaPad.txtEntry.UseSystemPasswordChar = True
                ' AlphaPad.Tag is set to 8 before the pad is brought forward. The pad's code reads
                ' the Tag to decide what to do with the entry, so this value must match what it
                ' expects for a login.
                AlphaPad.Tag = 8
                AlphaPad.BringToFront()
                '-- Start Automatic Logout Timer --
                If Global_Variables.Software_Logout_Timer > 0 Then
                    tmrLogout.Enabled = True
                    tmrLogout.Interval = (Global_Variables.Software_Logout_Timer * 60000)
                    tmrLogout.Start()
                End If
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Picks the home page after logout. If either hardware flag (Ethernet or serial) is set, it
    ''' shows the tonnage page (Page_ID 1) and resets the write map. Otherwise it shows the
    ''' signature page (Page_ID 2) and leaves Write_Map as it was.
    ''' </summary>
    Public Sub Go_To_Tonnage_Page_After_Logout()
        '-- Check If Alnolor Or Software --
        If Global_Variables.Hardware_Enet = True Or Global_Variables.Hardware_Serial = True Then
            Child_Tonnage.MdiParent = Me
            Child_Tonnage.Show()
            Child_Tonnage.Left = Main_Panel.Left
            Child_Tonnage.Top = Main_Panel.Top
            Child_Tonnage.BringToFront()
            '-- Reset Write Map --
            For map_a = 0 To 16
                For map_b = 0 To 110
                    Global_Variables.Write_Map(map_a, map_b) = Global_Variables.Map(map_a, map_b)
                Next
            Next
            '-- Display --
            Global_Variables.Page_ID = 1
            btnTonnage.BackColor = Color.Orange
            btnSignature.BackColor = Color.FromKnownColor(ButtonColorNormal)
            btnSetpoints.BackColor = Color.FromKnownColor(ButtonColorNormal)
            btnConfigure.BackColor = Color.FromKnownColor(ButtonColorNormal)
            btnStatistics.BackColor = Color.FromKnownColor(ButtonColorNormal)
        Else
            Child_Signature.MdiParent = Me
            Child_Signature.Show()
            Child_Signature.Left = Main_Panel.Left
            Child_Signature.Top = Main_Panel.Top
            Child_Signature.BringToFront()
            Global_Variables.Page_ID = 2
            btnTonnage.BackColor = Color.FromKnownColor(ButtonColorNormal)
            btnSignature.BackColor = Color.Orange
            btnSetpoints.BackColor = Color.FromKnownColor(ButtonColorNormal)
            btnConfigure.BackColor = Color.FromKnownColor(ButtonColorNormal)
            btnStatistics.BackColor = Color.FromKnownColor(ButtonColorNormal)
        End If
    End Sub

#End Region

#Region "Homepage"

    ''' <summary>
    ''' Shows the tonnage page as Page_ID 1 with the same layout and highlighting as
    ''' btnTonnage_Click. Unlike that handler, it does not copy Map into Write_Map.
    ''' </summary>
    Public Sub Homepage_Return()
        Child_Tonnage.MdiParent = Me
        Child_Tonnage.Show()
        Child_Tonnage.Left = Main_Panel.Left
        Child_Tonnage.Top = Main_Panel.Top
        Child_Tonnage.BringToFront()

        Global_Variables.Page_ID = 1
        btnTonnage.BackColor = Color.Orange
        btnSignature.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnSetpoints.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnConfigure.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnStatistics.BackColor = Color.FromKnownColor(ButtonColorNormal)
    End Sub

#End Region

#Region "Tonnage"

    ''' <summary>
    ''' Opens the tonnage page. It resets Write_Map from Map and marks the page as Page_ID 1.
    ''' </summary>
    Public Sub btnTonnage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Child_Tonnage.MdiParent = Me
        Child_Tonnage.Show()
        Child_Tonnage.Left = Main_Panel.Left
        Child_Tonnage.Top = Main_Panel.Top
        Child_Tonnage.BringToFront()
        '-- Reset Write Map --
        For map_a = 0 To 16
            For map_b = 0 To 110
                Global_Variables.Write_Map(map_a, map_b) = Global_Variables.Map(map_a, map_b)
            Next
        Next
        '-- Display --
        Global_Variables.Page_ID = 1
        btnTonnage.BackColor = Color.Orange
        btnSignature.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnSetpoints.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnConfigure.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnStatistics.BackColor = Color.FromKnownColor(ButtonColorNormal)
    End Sub

#End Region

#Region "Signature"

    ''' <summary>
    ''' Opens the signature page as Page_ID 2. It first sets the envelope button caption from its
    ''' Tag: a Tag of 1 shows the "hide" text and any other value shows the "show" text. It also
    ''' resets iAutoSig_Counter to zero each time the page is entered.
    ''' </summary>
    Private Sub btnSignature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        '-- Hide/Show Envelope --
        If Child_Signature.btnEnvelope.Tag = 1 Then Child_Signature.btnEnvelope.Text = Global_Variables.Sig_btn_Hide Else Child_Signature.btnEnvelope.Text = Global_Variables.Sig_btn_Show

        Child_Signature.MdiParent = Me
        Child_Signature.Show()

        Child_Signature.Left = Main_Panel.Left
        Child_Signature.Top = Main_Panel.Top

        Child_Signature.BringToFront()
        '-- Reset Write Map --
        For map_a = 0 To 16
            For map_b = 0 To 110
                Global_Variables.Write_Map(map_a, map_b) = Global_Variables.Map(map_a, map_b)
            Next
        Next
        '-- Display --
        Global_Variables.Page_ID = 2
        Global_Variables.iAutoSig_Counter = 0
        btnTonnage.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnSignature.BackColor = Color.Orange
        btnSetpoints.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnConfigure.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnStatistics.BackColor = Color.FromKnownColor(ButtonColorNormal)
    End Sub

#End Region

#Region "Setpoints"

    ''' <summary>
    ''' Opens the setpoints page as Page_ID 3 and resets Write_Map from Map.
    ''' </summary>
    Private Sub btnSetpoints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Child_Setpoints.MdiParent = Me
        Child_Setpoints.Show()
        Child_Setpoints.Left = Main_Panel.Left
        Child_Setpoints.Top = Main_Panel.Top
        Child_Setpoints.BringToFront()
        Child_Setpoints.Label1.Focus() '-- Main Focus Needs To Be Elsewhere --
        '-- Reset Write Map --
        For map_a = 0 To 16
            For map_b = 0 To 110
                Global_Variables.Write_Map(map_a, map_b) = Global_Variables.Map(map_a, map_b)
            Next
        Next
        '-- Display --
        Global_Variables.Page_ID = 3

        btnTonnage.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnSignature.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnSetpoints.BackColor = Color.Orange
        btnConfigure.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnStatistics.BackColor = Color.FromKnownColor(ButtonColorNormal)
    End Sub

#End Region

#Region "Statistics"

    ''' <summary>
    ''' Opens the statistics page as Page_ID 4 and resets Write_Map from Map.
    ''' </summary>
    Private Sub btnStatistics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStatistics.Click

        Child_Statistics.MdiParent = Me
        Child_Statistics.Show()
        Child_Statistics.Left = Main_Panel.Left
        Child_Statistics.Top = Main_Panel.Top
        Child_Statistics.BringToFront()
        Child_Statistics.Label30.Focus()      '-- Main Focus Needs To Be Elsewhere --
        '-- Reset Write Map --
        For map_a = 0 To 16
            For map_b = 0 To 110
                Global_Variables.Write_Map(map_a, map_b) = Global_Variables.Map(map_a, map_b)
            Next
        Next
        '-- Display --
        Global_Variables.Page_ID = 4
        btnTonnage.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnSignature.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnSetpoints.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnConfigure.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnStatistics.BackColor = Color.Orange
    End Sub

#End Region

#Region "Configure"

    Private Sub btnMaximizer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMaximizer.Click
        BringAppToFront()
    End Sub


    ''' <summary>
    ''' Opens the configure page as Page_ID 5. The job settings INI in Data_Dir is reread on every
    ''' entry. If the file is missing, the page still opens and the problem is reported three ways:
    ''' a message box, the monitor window and the log.
    ''' </summary>
    Private Sub btnConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigure.Click

        Child_Configure.MdiParent = Me
        Child_Configure.Show()
        Child_Configure.Left = Main_Panel.Left
        Child_Configure.Top = Main_Panel.Top
        Child_Configure.BringToFront()
        '-- Reset Write Map --
        For map_a = 0 To 16
            For map_b = 0 To 110
                Global_Variables.Write_Map(map_a, map_b) = Global_Variables.Map(map_a, map_b)
            Next
        Next
        If My.Computer.FileSystem.FileExists(Data_Dir & "\TalsaRo_Job_Settings.ini") Then
            Configure.ReadJobSettingsINI()
        Else
            MsgBox("Could Not Located Job Settings INI File")
            Global_Functions.Write_Monitor_Window("Could Not Located Job Settings INI File")
            Write_Log("Could Not Located Job Settings INI File")
        End If

        ' Always lands on the software settings group, with its tab button highlighted, whichever
        ' configure tab was last in use.
        Child_Configure.grpSettings.BringToFront()
        Child_Configure.btnSoftware.BackColor = Color.Orange
        Child_Configure.btnAlarm.BackColor = Color.FromKnownColor(ButtonColorNormal)
        Child_Configure.btnBypass.BackColor = Color.FromKnownColor(ButtonColorNormal)
        Child_Configure.btnComms.BackColor = Color.FromKnownColor(ButtonColorNormal)
        Child_Configure.btnCalibrate.BackColor = Color.FromKnownColor(ButtonColorNormal)

        '-- Display --
        Global_Variables.Page_ID = 5
        btnTonnage.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnSignature.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnSetpoints.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnConfigure.BackColor = Color.Orange
        btnStatistics.BackColor = Color.FromKnownColor(ButtonColorNormal)
    End Sub

#End Region

#Region "Checkout"

    ''' <summary>
    ''' Shows the checkout page as Page_ID 10 and highlights the Configure button, since this page
    ''' has no nav button of its own. Page_ID is tested before it is set to 10 further down. So the
    ''' block that locks the gain boxes runs only when checkout was already the current page, such
    ''' as on a repeat call.
    ''' </summary>
    Public Sub Load_Alnolor_Checkout()
        '-- Disable Setpoint Entry Boxes ???
        If (Global_Variables.Page_ID = 10) Then
            ' When capture mode for index 1 is on, it sets write bit 8 and disables the new-gain
            ' entry boxes for channels 1–4. The Ch6–Ch9 boxes are also disabled when there are
            ' more than four channels.
            If Global_Variables.bCaptureMode(1) = True Then
                Global_Variables.Write_bits(8) = True
                Child_Configure.NewGainCh1.Enabled = False
                Child_Configure.NewGainCh2.Enabled = False
                Child_Configure.NewGainCh3.Enabled = False
                Child_Configure.NewGainCh4.Enabled = False
                If Global_Variables.iNum_Channels > 4 Then
                    Child_Configure.NewGainCh6.Enabled = False
                    Child_Configure.NewGainCh7.Enabled = False
                    Child_Configure.NewGainCh8.Enabled = False
                    Child_Configure.NewGainCh9.Enabled = False
                End If
            End If
        End If
        Child_Checkout.MdiParent = Me
        Child_Checkout.Show()
        Child_Checkout.Left = Main_Panel.Left
        Child_Checkout.Top = Main_Panel.Top
        Child_Checkout.BringToFront()
        '-- Reset Write Map --
        For map_a = 0 To 16
            For map_b = 0 To 110
                Global_Variables.Write_Map(map_a, map_b) = Global_Variables.Map(map_a, map_b)
            Next
        Next
        '-- Display --
        Global_Variables.Page_ID = 10
        btnTonnage.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnSignature.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnSetpoints.BackColor = Color.FromKnownColor(ButtonColorNormal)
        btnConfigure.BackColor = Color.Orange
        btnStatistics.BackColor = Color.FromKnownColor(ButtonColorNormal)
    End Sub

#End Region

#Region "Job"

    ''' <summary>
    ''' Opens the job page when the job number box is clicked, subject to the access level in
    ''' Job_Settings(2). "No Login Required" admits everyone, "Operator" needs level 1 or more, and
    ''' "Setup" needs level 2 or more. Any other text needs level 3 or more. For example, a level-2
    ''' user is admitted under "Setup" but blocked under "Supervisor".
    ''' </summary>
    Private Sub txtJobNumber_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtJobNumber.MouseDown
        '-- Check If Alnolor Supports Jobs --
        If Global_Variables.tonMonitor.bSupportsJobs = False Then Exit Sub
        '-- Check Job Settings User Access --
        '-- Block User Setting --
        If Global_Variables.Job_Settings(2) = "No Login Required" Then
            ' bBlock_User is a shared global and keeps its value after this handler returns, so
            ' other code reading it sees the result of the last check.
            Global_Variables.bBlock_User = False
        ElseIf Global_Variables.Job_Settings(2) = "Operator" Then
            If Global_Variables.User_Logged_Level > 0 Then
                Global_Variables.bBlock_User = False
            Else
                Global_Variables.bBlock_User = True
            End If
        ElseIf Global_Variables.Job_Settings(2) = "Setup" Then
            If Global_Variables.User_Logged_Level > 1 Then
                Global_Variables.bBlock_User = False
            Else
                Global_Variables.bBlock_User = True
            End If
        Else '-- Supervisor or Administrator
            If Global_Variables.User_Logged_Level > 2 Then
                Global_Variables.bBlock_User = False
            Else
                Global_Variables.bBlock_User = True
            End If
        End If
        '-- Allow User --
        If Global_Variables.bBlock_User = False Then
            Child_Job.MdiParent = Me
            Child_Job.Show()
            Child_Job.Left = Main_Panel.Left
            Child_Job.Top = Main_Panel.Top
            Child_Job.BringToFront()
            ' Selects the first tab before refreshing the job listing, so the page opens on the
            ' listing tab with current data.
            Child_Job.TabControl1.SelectedTab = Child_Job.TabPage1
            Child_Job.Update_Job_Listing()
            Child_Job.TabPage1.Show()
            Child_Job.TabPage1.BringToFront()

            ' The second tab control is gated only for level 2: it is enabled when
            ' Software_Setup_Data is set. Every other admitted level gets it enabled, including
            ' level 0 when "No Login Required" let it in.
            If Global_Variables.User_Logged_Level = 2 Then
                If Global_Variables.Software_Setup_Data = True Then
                    Child_Job.TabControl2.Enabled = True
                Else
                    Child_Job.TabControl2.Enabled = False
                End If
            Else
                Child_Job.TabControl2.Enabled = True
            End If
            '-- Reset Write Map --
            For map_a = 0 To 16
                For map_b = 0 To 110
                    Global_Variables.Write_Map(map_a, map_b) = Global_Variables.Map(map_a, map_b)
                Next
            Next
            '-- Display --
            btnTonnage.BackColor = Color.WhiteSmoke
            btnSignature.BackColor = Color.WhiteSmoke
            btnSetpoints.BackColor = Color.WhiteSmoke
            btnConfigure.BackColor = Color.WhiteSmoke
            btnStatistics.BackColor = Color.WhiteSmoke
        End If
    End Sub

    ''' <summary>
    ''' Same access check and job-page opening as txtJobNumber_MouseDown, here triggered by a click
    ''' on the job name box. Any change to the access rules has to be made in all three handlers.
    ''' </summary>
    Private Sub txtJobName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtJobName.MouseDown
        '-- Check If Alnolor Supports Jobs --
        If Global_Variables.tonMonitor.bSupportsJobs = False Then Exit Sub
        '-- Check Job Settings User Access --
        '-- Block User Setting --
        If Global_Variables.Job_Settings(2) = "No Login Required" Then
            Global_Variables.bBlock_User = False
        ElseIf Global_Variables.Job_Settings(2) = "Operator" Then
            If Global_Variables.User_Logged_Level > 0 Then
                Global_Variables.bBlock_User = False
            Else
                Global_Variables.bBlock_User = True
            End If
        ElseIf Global_Variables.Job_Settings(2) = "Setup" Then
            If Global_Variables.User_Logged_Level > 1 Then
                Global_Variables.bBlock_User = False
            Else
                Global_Variables.bBlock_User = True
            End If
        Else '-- Supervisor or Administrator
            If Global_Variables.User_Logged_Level > 2 Then
                Global_Variables.bBlock_User = False
            Else
                Global_Variables.bBlock_User = True
            End If
        End If
        '-- Allow User --
        If Global_Variables.bBlock_User = False Then
            Child_Job.MdiParent = Me
            Child_Job.Show()
            Child_Job.Left = Main_Panel.Left
            Child_Job.Top = Main_Panel.Top
            Child_Job.BringToFront()
            Child_Job.TabControl1.SelectedTab = Child_Job.TabPage1
            Child_Job.Update_Job_Listing()
            Child_Job.TabPage1.Show()
            Child_Job.TabPage1.BringToFront()

            If Global_Variables.User_Logged_Level = 2 Then
                If Global_Variables.Software_Setup_Data = True Then
                    Child_Job.TabControl2.Enabled = True
                Else
                    Child_Job.TabControl2.Enabled = False
                End If
            Else
                Child_Job.TabControl2.Enabled = True
            End If
            '-- Reset Write Map --
            For map_a = 0 To 16
                For map_b = 0 To 110
                    Global_Variables.Write_Map(map_a, map_b) = Global_Variables.Map(map_a, map_b)
                Next
            Next
            '-- Display --
            btnTonnage.BackColor = Color.WhiteSmoke
            btnSignature.BackColor = Color.WhiteSmoke
            btnSetpoints.BackColor = Color.WhiteSmoke
            btnConfigure.BackColor = Color.WhiteSmoke
            btnStatistics.BackColor = Color.WhiteSmoke
        End If
    End Sub

    ''' <summary>
    ''' Same access check and job-page opening as txtJobNumber_MouseDown, here triggered by a click
    ''' on the job description box. The three job-box handlers have to be kept in step.
    ''' </summary>
    Private Sub txtJobDescription_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtJobDescription.MouseDown
        '-- Check If Alnolor Supports Jobs --
        If Global_Variables.tonMonitor.bSupportsJobs = False Then Exit Sub
        '-- Check Job Settings User Access --
        '-- Block User Setting --
        If Global_Variables.Job_Settings(2) = "No Login Required" Then
            Global_Variables.bBlock_User = False
        ElseIf Global_Variables.Job_Settings(2) = "Operator" Then
            If Global_Variables.User_Logged_Level > 0 Then
                Global_Variables.bBlock_User = False
            Else
                Global_Variables.bBlock_User = True
            End If
        ElseIf Global_Variables.Job_Settings(2) = "Setup" Then
            If Global_Variables.User_Logged_Level > 1 Then
                Global_Variables.bBlock_User = False
            Else
                Global_Variables.bBlock_User = True
            End If
        Else '-- Supervisor or Administrator
            ' Any access value other than the three named ones, including an empty or misspelled
            ' setting, falls through to this branch and needs level 3 or above.
            If Global_Variables.User_Logged_Level > 2 Then
                Global_Variables.bBlock_User = False
            Else
                Global_Variables.bBlock_User = True
            End If
        End If
        '-- Allow User --
        If Global_Variables.bBlock_User = False Then
            Child_Job.MdiParent = Me
            Child_Job.Show()
            Child_Job.Left = Main_Panel.Left
            Child_Job.Top = Main_Panel.Top
            Child_Job.BringToFront()
            Child_Job.TabControl1.SelectedTab = Child_Job.TabPage1
            Child_Job.Update_Job_Listing()
            Child_Job.TabPage1.Show()
            Child_Job.TabPage1.BringToFront()

            ' Level 2 gets the second tab control only when Software_Setup_Data is set. Other
            ' admitted levels always get it.
            If Global_Variables.User_Logged_Level = 2 Then
                If Global_Variables.Software_Setup_Data = True Then
                    Child_Job.TabControl2.Enabled = True
                Else
                    Child_Job.TabControl2.Enabled = False
                End If
            Else
                Child_Job.TabControl2.Enabled = True
            End If
            '-- REset Write Map --
            For map_a = 0 To 16
                For map_b = 0 To 110
                    Global_Variables.Write_Map(map_a, map_b) = Global_Variables.Map(map_a, map_b)
                Next
            Next
            '-- Display --
            btnTonnage.BackColor = Color.WhiteSmoke
            btnSignature.BackColor = Color.WhiteSmoke
            btnSetpoints.BackColor = Color.WhiteSmoke
            btnConfigure.BackColor = Color.WhiteSmoke
            btnStatistics.BackColor = Color.WhiteSmoke
        End If
    End Sub

#End Region

End Class
