' Part of the main MDI form that swaps which child page sits over Main_Panel, keeps the five
' navigation buttons' colours in step with it, and gates resets, login and the job page on the
' user's level. Each page switch positions its child at Main_Panel's corner, copies Map into
' Write_Map element by element, and records the page in Page_ID (1 tonnage, 2 signature, 3
' setpoints, 4 statistics, 5 configure, 10 checkout). map_a, map_b, bBlock_User, Page_ID and the
' user-level fields are shared state outside these methods, so each handler leaves its values
' behind for the others.
Option Explicit On
Option Infer Off

Imports SoftwareToolbox.OPCDataControl
Imports SoftwareToolbox.OPCDAL
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Data.SqlServerCe
Imports System.Data.SqlClient


Partial Public Class Main
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Mirrors OPC_INI_Values onto the configure page. Entry 0 must equal the exact string "True"
	''' to tick the box and lock the four text fields read-only; any other text, including "true" or
	''' an empty string, unticks it and unlocks them. Any exception is shown in full in a message
	''' box.
	''' </summary>
	Public Sub Update_OPC_Display()
		Try
			If OPC_INI_Values(0) = "True" Then
				Child_Configure.chkOPC.Checked = True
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

			' The texts are filled whichever branch ran. An array with fewer than five entries
			' throws here, leaving the fields already set in place.
			Child_Configure.txtOPC_ServerName.Text = OPC_INI_Values(1)
			Child_Configure.txtOPC_ServerIP.Text = OPC_INI_Values(2)
			Child_Configure.txtOPC_JobTag.Text = OPC_INI_Values(3)
			Child_Configure.txtOPC_LoginTag.Text = OPC_INI_Values(4)


		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try

	End Sub

	''' <summary>
	''' Decides whether a click on the status label resets the monitor. Software_Reset_Without_Pass
	''' skips the level check entirely. Otherwise level 0 ignores the click, level 1 resets only
	''' when Software_Operator_Reset is True, and every other level, negative values included,
	''' resets.
	''' </summary>
	Private Sub lblStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStatus.Click
		Try

			If Software_Reset_Without_Pass = True Then					'If true, reset for everyone without asking for password
				Reset_Monitor()
				Exit Sub
			Else
				Select Case User_Logged_Level
					' Level 0 has no statements, so the click has no effect.
					Case 0


					Case 1											'User not logged in but want to reset
						If Software_Operator_Reset = True Then 	'True is allow operator logged out to be able to reset software
							Reset_Monitor()
						End If


					Case Else										'User Logged in and want to reset
						Reset_Monitor()

				End Select
			End If
		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try
	End Sub

	''' <summary>
	''' Toggles login state. While logged in it logs out, updates the database status, returns to
	''' the tonnage page and disables the auto-logout timer. Otherwise it reloads the user list and
	''' opens the AlphaPad for password entry.
	''' </summary>
	Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		Try
			If User_Logged_In = True Then
				Logout()
				UpdateDBLoginStatus()
				Go_To_Tonnage_Page_After_Logout()
				tmrLogout.Enabled = False

			Else
				ReadUserINI()							'Reads in the User Database from the CSV file and gets active user list to display.
				AlphaPad.Show()
				' In WinForms UseSystemPasswordChar takes precedence over PasswordChar, so the
				' system mask character is what appears.
				AlphaPad.txtEntry.PasswordChar = "*"
				AlphaPad.txtEntry.UseSystemPasswordChar = True
				AlphaPad.Tag = 8
				AlphaPad.BringToFront()

				' The setting is in minutes and Interval in milliseconds: 5 gives 5 × 60000 =
				' 300000 ms. Zero or a negative value leaves the timer alone, so there is no
				' automatic logout. The timer starts when the pad opens, not when the login
				' succeeds.
				If Software_Logout_Timer > 0 Then
					tmrLogout.Enabled = True
					tmrLogout.Interval = (Software_Logout_Timer * 60000)
					tmrLogout.Start()

				End If
			End If
		Catch ex As Exception
			MsgBox(ex.ToString)
		End Try
	End Sub

	''' <summary>
	''' Same steps as btnTonnage_Click, callable from code after a logout. It has no Try block, so
	''' an exception reaches the caller.
	''' </summary>
	Public Sub Go_To_Tonnage_Page_After_Logout()


		Child_Tonnage.MdiParent = Me
		Child_Tonnage.Show()
		Child_Tonnage.Left = Main_Panel.Left
		Child_Tonnage.Top = Main_Panel.Top
		Child_Tonnage.BringToFront()
		' With Option Explicit On and Option Infer Off, a For variable without As must already be
		' declared, so map_a and map_b are shared variables. After the loops they hold 17 and 111.
		' The copy covers 17 × 111 = 1887 elements, and both arrays must be at least that large or
		' an IndexOutOfRangeException is raised.
		For map_a = 0 To 16
			For map_b = 0 To 110
				Write_Map(map_a, map_b) = Map(map_a, map_b)
			Next
		Next
		Page_ID = 1
		btnTonnage.BackColor = Color.Orange
		btnSignature.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnSetpoints.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnConfigure.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnStatistics.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)

	End Sub

	''' <summary>
	''' Shows the tonnage page like btnTonnage_Click but skips the Map copy, so Write_Map keeps
	''' whatever it last held.
	''' </summary>
	Public Sub Homepage_Return()

		Child_Tonnage.MdiParent = Me
		Child_Tonnage.Show()
		Child_Tonnage.Left = Main_Panel.Left
		Child_Tonnage.Top = Main_Panel.Top
		Child_Tonnage.BringToFront()
		Page_ID = 1
		btnTonnage.BackColor = Color.Orange
		btnSignature.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnSetpoints.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnConfigure.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnStatistics.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)

	End Sub

	''' <summary>
	''' Tonnage page: Page_ID 1, Tonnage orange, the other four buttons reset to ButtonHighlight.
	''' </summary>
	Public Sub btnTonnage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		Child_Tonnage.MdiParent = Me
		Child_Tonnage.Show()
		Child_Tonnage.Left = Main_Panel.Left
		Child_Tonnage.Top = Main_Panel.Top
		Child_Tonnage.BringToFront()
		For map_a = 0 To 16
			For map_b = 0 To 110
				Write_Map(map_a, map_b) = Map(map_a, map_b)
			Next
		Next
		Page_ID = 1
		btnTonnage.BackColor = Color.Orange
		btnSignature.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnSetpoints.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnConfigure.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnStatistics.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)

	End Sub

	''' <summary>
	''' The envelope button's caption is set before the page is shown: Tag equal to 1 gives
	''' Sig_btn_Hide, anything else gives Sig_btn_Show. Each entry also resets iAutoSig_Counter to
	''' 0.
	''' </summary>
	Private Sub btnSignature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		If Child_Signature.btnEnvelope.Tag = 1 Then
			Child_Signature.btnEnvelope.Text = Sig_btn_Hide
		Else
			Child_Signature.btnEnvelope.Text = Sig_btn_Show
		End If
		Child_Signature.MdiParent = Me
		Child_Signature.Show()
		Child_Signature.Left = Main_Panel.Left
		Child_Signature.Top = Main_Panel.Top
		Child_Signature.BringToFront()
		For map_a = 0 To 16
			For map_b = 0 To 110
				Write_Map(map_a, map_b) = Map(map_a, map_b)
			Next
		Next
		Page_ID = 2
		iAutoSig_Counter = 0
		btnTonnage.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnSignature.BackColor = Color.Orange
		btnSetpoints.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnConfigure.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnStatistics.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)

	End Sub

	''' <summary>
	''' Setpoints page, Page_ID 3, with focus sent to Label1 after the page is brought forward.
	''' </summary>
	Private Sub btnSetpoints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		Child_Setpoints.MdiParent = Me
		Child_Setpoints.Show()
		Child_Setpoints.Left = Main_Panel.Left
		Child_Setpoints.Top = Main_Panel.Top
		Child_Setpoints.BringToFront()
		Child_Setpoints.Label1.Focus()
		For map_a = 0 To 16
			For map_b = 0 To 110
				Write_Map(map_a, map_b) = Map(map_a, map_b)
			Next
		Next
		Page_ID = 3
		btnTonnage.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnSignature.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnSetpoints.BackColor = Color.Orange
		btnConfigure.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnStatistics.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)

	End Sub

	''' <summary>
	''' Statistics page, Page_ID 4, following the same show, copy and highlight steps as the other
	''' page buttons.
	''' </summary>
	Private Sub btnStatistics_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

		Child_Statistics.MdiParent = Me
		Child_Statistics.Show()
		Child_Statistics.Left = Main_Panel.Left
		Child_Statistics.Top = Main_Panel.Top
		Child_Statistics.BringToFront()
		Child_Statistics.Label30.Focus()
		For map_a = 0 To 16
			For map_b = 0 To 110
				Write_Map(map_a, map_b) = Map(map_a, map_b)
			Next
		Next
		Page_ID = 4
		btnTonnage.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnSignature.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnSetpoints.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnConfigure.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnStatistics.BackColor = Color.Orange

	End Sub

	Private Sub btnMaximizer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
		BringAppToFront()
	End Sub

	''' <summary>
	''' Configure page, Page_ID 5. The job settings INI is re-read on every entry when it exists
	''' under Data_Dir. A missing file is reported to the message box, the monitor window and the
	''' log, and the page still opens.
	''' </summary>
	Private Sub btnConfigure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


		Child_Configure.MdiParent = Me
		Child_Configure.Show()
		Child_Configure.Left = Main_Panel.Left
		Child_Configure.Top = Main_Panel.Top
		Child_Configure.BringToFront()
		For map_a = 0 To 16
			For map_b = 0 To 110
				Write_Map(map_a, map_b) = Map(map_a, map_b)
			Next
		Next
		If My.Computer.FileSystem.FileExists(Data_Dir + "\Talsaro_Job_Settings.ini") Then
			Configure.ReadJobSettingsINI()
		Else
			MsgBox("Could Not Located Job Settings INI File")
			Write_Monitor_Window("Could Not Located Job Settings INI File")
			Write_Log("Could Not Located Job Settings INI File")
		End If
		' The settings group is brought forward and the Software sub-tab highlighted, with the
		' other four sub-tabs reset, so the page opens on the same group on each entry.
		Child_Configure.grpSettings.BringToFront()
		Child_Configure.btnSoftware.BackColor = Color.Orange
		Child_Configure.btnAlarm.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		Child_Configure.btnBypass.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		Child_Configure.btnComms.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		Child_Configure.btnCalibrate.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		Page_ID = 5
		btnTonnage.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnSignature.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnSetpoints.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnConfigure.BackColor = Color.Orange
		btnStatistics.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)

	End Sub

	''' <summary>
	''' Opens the checkout page. The test reads Page_ID before it is set to 10 further down, so the
	''' gain controls are disabled only when checkout was already the current page and
	''' bCaptureMode(1) is True. In that case Write_bits(8) is also set.
	''' </summary>
	Public Sub Load_Alnolor_Checkout()
		If Page_ID = 10 AndAlso bCaptureMode(1) = True Then
			Write_bits(8) = True
			Child_Configure.NewGainCh1.Enabled = False
			Child_Configure.NewGainCh2.Enabled = False
			Child_Configure.NewGainCh3.Enabled = False
			Child_Configure.NewGainCh4.Enabled = False
			' NewGainCh6–9 are disabled only with more than four channels, e.g. iNum_Channels = 8.
			' With 4 only Ch1–4 change.
			If iNum_Channels > 4 Then
				Child_Configure.NewGainCh6.Enabled = False
				Child_Configure.NewGainCh7.Enabled = False
				Child_Configure.NewGainCh8.Enabled = False
				Child_Configure.NewGainCh9.Enabled = False
			End If
		End If

		Child_Checkout.MdiParent = Me
		Child_Checkout.Show()
		Child_Checkout.Left = Main_Panel.Left
		Child_Checkout.Top = Main_Panel.Top
		Child_Checkout.BringToFront()
		For map_a = 0 To 16
			For map_b = 0 To 110
				Write_Map(map_a, map_b) = Map(map_a, map_b)
			Next
		Next
		Page_ID = 10
		btnTonnage.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnSignature.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		btnSetpoints.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
		' Checkout keeps Configure highlighted rather than a button of its own.
		btnConfigure.BackColor = Color.Orange
		btnStatistics.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)


	End Sub

	''' <summary>
	''' Access check used before opening the job page. Job_Settings(2) selects the minimum level:
	''' "No Login Required" lets anyone in, "Operator" needs at least 1, "Setup" at least 2, and any
	''' other text at least 3. For example, level 2 passes "Setup" (2 &gt; 1) but is blocked by an
	''' unrecognised value. The result stays in the shared bBlock_User.
	''' </summary>
	Private Sub txtJobNumber_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtJobNumber.MouseDown
		If Job_Settings(2) = "No Login Required" Then

			bBlock_User = False

		Else
			If Job_Settings(2) = "Operator" Then
				If User_Logged_Level > 0 Then		'Logged in as the correct level or even high level (level 2 for example.)
					bBlock_User = False
				Else
					bBlock_User = True
				End If

			ElseIf Job_Settings(2) = "Setup" Then
				If User_Logged_Level > 1 Then		'Logged in as the correct level or even high level (level 2 for example.)
					bBlock_User = False
				Else
					bBlock_User = True
				End If
			Else

				If User_Logged_Level > 2 Then		'Logged in as the correct level or even high level (level 2 for example.)
					bBlock_User = False
				Else
					bBlock_User = True
				End If
			End If

		End If

		' When allowed, the job page opens on TabPage1 with its listing refreshed. All five
		' navigation buttons go WhiteSmoke because none of them stands for this page. Page_ID is
		' not changed, so it keeps the previous page's number. A blocked user gets no message.
		If bBlock_User = False Then
			Child_Job.MdiParent = Me
			Child_Job.Show()
			Child_Job.Left = Main_Panel.Left
			Child_Job.Top = Main_Panel.Top
			Child_Job.BringToFront()
			Child_Job.TabControl1.SelectedTab = Child_Job.TabPage1
			Child_Job.Update_Job_Listing()
			Child_Job.TabPage1.Show()
			Child_Job.TabPage1.BringToFront()

			For map_a = 0 To 16
				For map_b = 0 To 110
					Write_Map(map_a, map_b) = Map(map_a, map_b)
				Next
			Next

			btnTonnage.BackColor = Color.WhiteSmoke
			btnSignature.BackColor = Color.WhiteSmoke
			btnSetpoints.BackColor = Color.WhiteSmoke
			btnConfigure.BackColor = Color.WhiteSmoke
			btnStatistics.BackColor = Color.WhiteSmoke
		End If

	End Sub

	''' <summary>
	''' Same level check and job-page opening as txtJobNumber_MouseDown, triggered from the job name
	''' box.
	''' </summary>
	Private Sub txtJobName_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtJobName.MouseDown
		If Job_Settings(2) = "No Login Required" Then

			bBlock_User = False

		Else
			If Job_Settings(2) = "Operator" Then
				If User_Logged_Level > 0 Then		'Logged in as the correct level or even high level (level 2 for example.)
					bBlock_User = False
				Else
					bBlock_User = True
				End If

			ElseIf Job_Settings(2) = "Setup" Then
				If User_Logged_Level > 1 Then		'Logged in as the correct level or even high level (level 2 for example.)
					bBlock_User = False
				Else
					bBlock_User = True
				End If
			Else

				If User_Logged_Level > 2 Then		'Logged in as the correct level or even high level (level 2 for example.)
					bBlock_User = False
				Else
					bBlock_User = True
				End If
			End If

		End If

		If bBlock_User = False Then
           Child_Job.MdiParent = Me
           Child_Job.Show()
           Child_Job.Left = Main_Panel.Left
           Child_Job.Top = Main_Panel.Top
           Child_Job.BringToFront()
           Child_Job.TabControl1.SelectedTab = Child_Job.TabPage1
           Child_Job.Update_Job_Listing()
           Child_Job.TabPage1.Show()
           Child_Job.TabPage1.BringToFront()

           For map_a = 0 To 16
               For map_b = 0 To 110
                   Write_Map(map_a, map_b) = Map(map_a, map_b)
               Next
           Next

           btnTonnage.BackColor = Color.WhiteSmoke
           btnSignature.BackColor = Color.WhiteSmoke
           btnSetpoints.BackColor = Color.WhiteSmoke
           btnConfigure.BackColor = Color.WhiteSmoke
           btnStatistics.BackColor = Color.WhiteSmoke
		End If



	End Sub

	''' <summary>
	''' Same level check and job-page opening as txtJobNumber_MouseDown, triggered from the
	''' description box.
	''' </summary>
	Private Sub txtJobDescription_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtJobDescription.MouseDown
		If Job_Settings(2) = "No Login Required" Then

			bBlock_User = False

		Else
			If Job_Settings(2) = "Operator" Then
				If User_Logged_Level > 0 Then		'Logged in as the correct level or even high level (level 2 for example.)
					bBlock_User = False
				Else
					bBlock_User = True
				End If

			ElseIf Job_Settings(2) = "Setup" Then
				If User_Logged_Level > 1 Then		'Logged in as the correct level or even high level (level 2 for example.)
					bBlock_User = False
				Else
					bBlock_User = True
				End If
			Else

				If User_Logged_Level > 2 Then		'Logged in as the correct level or even high level (level 2 for example.)
					bBlock_User = False
				Else
					bBlock_User = True
				End If
			End If

		End If

		If bBlock_User = False Then
            Child_Job.MdiParent = Me
            Child_Job.Show()
            Child_Job.Left = Main_Panel.Left
            Child_Job.Top = Main_Panel.Top
            Child_Job.BringToFront()
            Child_Job.TabControl1.SelectedTab = Child_Job.TabPage1
            Child_Job.Update_Job_Listing()
            Child_Job.TabPage1.Show()
            Child_Job.TabPage1.BringToFront()

            For map_a = 0 To 16
                For map_b = 0 To 110
                    Write_Map(map_a, map_b) = Map(map_a, map_b)
                Next
            Next

            btnTonnage.BackColor = Color.WhiteSmoke
            btnSignature.BackColor = Color.WhiteSmoke
            btnSetpoints.BackColor = Color.WhiteSmoke
            btnConfigure.BackColor = Color.WhiteSmoke
            btnStatistics.BackColor = Color.WhiteSmoke
		End If


	End Sub

	''' <summary>
	''' Same level check and job-page opening as txtJobNumber_MouseDown, with no Handles clause of
	''' its own.
	''' </summary>
	Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		If Job_Settings(2) = "No Login Required" Then

			bBlock_User = False

		Else
			If Job_Settings(2) = "Operator" Then
				If User_Logged_Level > 0 Then		'Logged in as the correct level or even high level (level 2 for example.)
					bBlock_User = False
				Else
					bBlock_User = True
				End If

			ElseIf Job_Settings(2) = "Setup" Then
				If User_Logged_Level > 1 Then		'Logged in as the correct level or even high level (level 2 for example.)
					bBlock_User = False
				Else
					bBlock_User = True
				End If
			Else

				If User_Logged_Level > 2 Then		'Logged in as the correct level or even high level (level 2 for example.)
					bBlock_User = False
				Else
					bBlock_User = True
				End If
			End If

		End If

		If bBlock_User = False Then
            Child_Job.MdiParent = Me
            Child_Job.Show()
            Child_Job.Left = Main_Panel.Left
            Child_Job.Top = Main_Panel.Top
            Child_Job.BringToFront()
            Child_Job.TabControl1.SelectedTab = Child_Job.TabPage1
            Child_Job.Update_Job_Listing()
            Child_Job.TabPage1.Show()
            Child_Job.TabPage1.BringToFront()

            For map_a = 0 To 16
                For map_b = 0 To 110
                    Write_Map(map_a, map_b) = Map(map_a, map_b)
                Next
            Next

            btnTonnage.BackColor = Color.WhiteSmoke
            btnSignature.BackColor = Color.WhiteSmoke
            btnSetpoints.BackColor = Color.WhiteSmoke
            btnConfigure.BackColor = Color.WhiteSmoke
            btnStatistics.BackColor = Color.WhiteSmoke
		End If


	End Sub

	''' <summary>
	''' Same level check and job-page opening as txtJobNumber_MouseDown, with no Handles clause of
	''' its own.
	''' </summary>
	Private Sub Label2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
		If Job_Settings(2) = "No Login Required" Then

			bBlock_User = False

		Else
			If Job_Settings(2) = "Operator" Then
				If User_Logged_Level > 0 Then		'Logged in as the correct level or even high level (level 2 for example.)
					bBlock_User = False
				Else
					bBlock_User = True
				End If

			ElseIf Job_Settings(2) = "Setup" Then
				If User_Logged_Level > 1 Then		'Logged in as the correct level or even high level (level 2 for example.)
					bBlock_User = False
				Else
					bBlock_User = True
				End If
			Else

				If User_Logged_Level > 2 Then		'Logged in as the correct level or even high level (level 2 for example.)
					bBlock_User = False
				Else
					bBlock_User = True
				End If
			End If

		End If

		If bBlock_User = False Then

           Child_Job.MdiParent = Me
           Child_Job.Show()
           Child_Job.Left = Main_Panel.Left
           Child_Job.Top = Main_Panel.Top
           Child_Job.BringToFront()
           Child_Job.TabControl1.SelectedTab = Child_Job.TabPage1
           Child_Job.Update_Job_Listing()
           Child_Job.TabPage1.Show()
           Child_Job.TabPage1.BringToFront()

           For map_a = 0 To 16
               For map_b = 0 To 110
                   Write_Map(map_a, map_b) = Map(map_a, map_b)
               Next
           Next

           btnTonnage.BackColor = Color.WhiteSmoke
           btnSignature.BackColor = Color.WhiteSmoke
           btnSetpoints.BackColor = Color.WhiteSmoke
           btnConfigure.BackColor = Color.WhiteSmoke
           btnStatistics.BackColor = Color.WhiteSmoke
		End If

	End Sub

End Class
