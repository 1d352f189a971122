' Controls part of the main form: access to the job window, polling of an external data folder,
' and copying of live and job values to CSV files. Five mouse-down handlers share one login check
' against Job_Settings(2) and User_Logged_Level. When the check passes, each shows Child_Job
' inside this form and copies Map into Write_Map. A polling timer handles at most one incoming INI
' file per tick. Once bCommStarted is set, the same timer rebuilds livedata.csv and jobdata.csv
' under Data_Dir\ExtData and rewrites each file only when its text has changed. A second timer
' clears one Write_Map cell once and resets a button colour.
Imports MySql.Data.MySqlClient
Imports System.IO

Imports SoftwareToolbox.Library

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the job window when the login level allows it. Job_Settings(2) sets the level
    ''' required: "No Login Required" admits everyone, "Operator" needs User_Logged_Level of at
    ''' least 1, "Setup" at least 2, and any other text at least 3. For example, level 2 passes
    ''' under "Setup" (2 &gt; 1) but is blocked under any unlisted setting (2 is not &gt; 2).
    ''' </summary>
    Private Sub Label1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        ' Nothing happens when the monitor does not support jobs, and bBlock_User then keeps
        ' whatever value it already had.
        If tonMonitor.bSupportsJobs = False Then
            Exit Sub
        End If

        If Job_Settings(2) = "No Login Required" Then
            bBlock_User = False
        ElseIf Job_Settings(2) = "Operator" Then
            If User_Logged_Level > 0 Then bBlock_User = False Else bBlock_User = True
        ElseIf Job_Settings(2) = "Setup" Then
            If User_Logged_Level > 1 Then bBlock_User = False Else bBlock_User = True
        Else
            If User_Logged_Level > 2 Then bBlock_User = False Else bBlock_User = True
        End If

        ' bBlock_User is a shared field, so the result of this check stays set after the handler
        ' returns.
        If bBlock_User = False Then

            ' MdiParent is set before Show so Child_Job opens inside this form, and the window is
            ' then placed at Main_Panel's top-left corner.
            Child_Job.MdiParent = Me
            Child_Job.Show()
            Child_Job.Left = Main_Panel.Left
            Child_Job.Top = Main_Panel.Top
            Child_Job.BringToFront()
            ' The first tab is selected and its job list refreshed on every opening, so each
            ' opening starts on a current job list.
            Child_Job.TabControl1.SelectedTab = Child_Job.TabPage1
            Child_Job.Update_Job_Listing()
            Child_Job.TabPage1.Show()
            Child_Job.TabPage1.BringToFront()
            ' Level 2 users get the second tab control only when Software_Setup_Data is True.
            ' Every other user who passed the gate gets it enabled, including level 1 and level 3
            ' or above.
            If User_Logged_Level = 2 Then Child_Job.TabControl2.Enabled = Software_Setup_Data Else Child_Job.TabControl2.Enabled = True
            ' Copies Map into Write_Map over indexes 0–16 by 0–110 (17 × 111 = 1887 cells), so
            ' both arrays hold the same values in that range when the job window opens.
            For map_a = 0 To 16
                For map_b = 0 To 110
                    Write_Map(map_a, map_b) = Map(map_a, map_b)
                Next
            Next
            ' The five buttons btnTonnage through btnStatistics are all set back to WhiteSmoke.
            btnTonnage.BackColor = Color.WhiteSmoke
            btnSignature.BackColor = Color.WhiteSmoke
            btnSetpoints.BackColor = Color.WhiteSmoke
            btnConfigure.BackColor = Color.WhiteSmoke
            btnStatistics.BackColor = Color.WhiteSmoke

        End If

    End Sub

    ''' <summary>
    ''' Same gate and opening steps as Label1_MouseDown. A change to the access rule or window setup
    ''' has to be made in all five copies of this handler to keep them in step.
    ''' </summary>
    Private Sub Label2_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If tonMonitor.bSupportsJobs = False Then
            Exit Sub
        End If

        If Job_Settings(2) = "No Login Required" Then
            bBlock_User = False
        ElseIf Job_Settings(2) = "Operator" Then
            If User_Logged_Level > 0 Then bBlock_User = False Else bBlock_User = True
        ElseIf Job_Settings(2) = "Setup" Then
            If User_Logged_Level > 1 Then bBlock_User = False Else bBlock_User = True
        Else
            If User_Logged_Level > 2 Then bBlock_User = False Else bBlock_User = True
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
            If User_Logged_Level = 2 Then Child_Job.TabControl2.Enabled = Software_Setup_Data Else Child_Job.TabControl2.Enabled = True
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
    ''' Bound to Label5's MouseDown through its Handles clause. The body is identical to the other
    ''' job-window handlers in this class.
    ''' </summary>
    Private Sub Label5_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Label5.MouseDown

        If tonMonitor.bSupportsJobs = False Then
            Exit Sub
        End If

        If Job_Settings(2) = "No Login Required" Then
            bBlock_User = False
        ElseIf Job_Settings(2) = "Operator" Then
            If User_Logged_Level > 0 Then bBlock_User = False Else bBlock_User = True
        ElseIf Job_Settings(2) = "Setup" Then
            If User_Logged_Level > 1 Then bBlock_User = False Else bBlock_User = True
        Else
            If User_Logged_Level > 2 Then bBlock_User = False Else bBlock_User = True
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
            If User_Logged_Level = 2 Then Child_Job.TabControl2.Enabled = Software_Setup_Data Else Child_Job.TabControl2.Enabled = True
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
    ''' Another copy of the job-window handler. Write_Map is again overwritten from Map, replacing
    ''' any values written to those cells since the last copy.
    ''' </summary>
    Private Sub Label6_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If tonMonitor.bSupportsJobs = False Then
            Exit Sub
        End If

        If Job_Settings(2) = "No Login Required" Then
            bBlock_User = False
        ElseIf Job_Settings(2) = "Operator" Then
            If User_Logged_Level > 0 Then bBlock_User = False Else bBlock_User = True
        ElseIf Job_Settings(2) = "Setup" Then
            If User_Logged_Level > 1 Then bBlock_User = False Else bBlock_User = True
        Else
            If User_Logged_Level > 2 Then bBlock_User = False Else bBlock_User = True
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
            If User_Logged_Level = 2 Then Child_Job.TabControl2.Enabled = Software_Setup_Data Else Child_Job.TabControl2.Enabled = True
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
    ''' If the level check fails, Child_Job is neither shown nor refreshed, and the button colours
    ''' stay unchanged.
    ''' </summary>
    Private Sub Panel1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)

        If tonMonitor.bSupportsJobs = False Then
            Exit Sub
        End If

        If Job_Settings(2) = "No Login Required" Then
            bBlock_User = False
        ElseIf Job_Settings(2) = "Operator" Then
            If User_Logged_Level > 0 Then bBlock_User = False Else bBlock_User = True
        ElseIf Job_Settings(2) = "Setup" Then
            If User_Logged_Level > 1 Then bBlock_User = False Else bBlock_User = True
        Else
            If User_Logged_Level > 2 Then bBlock_User = False Else bBlock_User = True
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
            If User_Logged_Level = 2 Then Child_Job.TabControl2.Enabled = Software_Setup_Data Else Child_Job.TabControl2.Enabled = True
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
    ''' Polls Data_Dir\ExtData on each tick. The checks are chained with ElseIf, so at most one INI
    ''' file is processed per tick, in the order Ext_Job.ini, part INI, stat INI. While Ext_Job.ini
    ''' exists, the other two are never looked at, even when it is skipped because OPC_INI_Values(0)
    ''' is "True".
    ''' </summary>
    Private Sub tmrINICheck_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrINICheck.Tick


        ' Any runtime error here, or in a called procedure that has no handler of its own, skips
        ' to the next statement of this handler instead of ending it.
        On Error Resume Next

        If My.Computer.FileSystem.FileExists(Data_Dir & "\ExtData\Ext_Job.ini") Then
            'Check for Ext_Job.ini
            If OPC_INI_Values(0) <> "True" Then

                ' Each file handler is bracketed by Stop and Start, so the timer's next interval
                ' is counted from the end of the file work.
                tmrINICheck.Stop()

                Write_Job_INI_To_SLIM()

                tmrINICheck.Start()
            End If
        ElseIf My.Computer.FileSystem.FileExists(Data_Dir & "\ExtData\TalsaRo_Part.ini") Then

            tmrINICheck.Stop()

            Read_TalsaRo_Part_INI()

            tmrINICheck.Start()

        ElseIf My.Computer.FileSystem.FileExists(Data_Dir & "\ExtData\TalsaRo_Stat.ini") Then

            tmrINICheck.Stop()

            Read_TalsaRo_Stat_INI()

            tmrINICheck.Start()

        End If

        ' The CSV exports run on every tick once communication has started, whichever INI branch
        ' ran, and after any INI work done in this same tick.
        If bCommStarted Then
            Update_LiveData_csv()
            Update_JobData_csv()
        End If

    End Sub
    ''' <summary>
    ''' Builds the livedata.csv text. The first line holds one scaled peak value per channel, and
    ''' the second holds one alarm code per channel with no trailing newline. Channels run from 0 to
    ''' iNum_Channels inclusive, so iNum_Channels 3 gives four values per line.
    ''' </summary>
    Private Sub Update_LiveData_csv()

        Dim bUpdate As Boolean

        Dim ExportString As String = ""
        Dim fWeight As Decimal

        For idx = 0 To iNum_Channels
            ' Multiplies the raw value by capacity, divides by 1024 and then by 10 ^
            ' Hardware_DP_Int, formats the result with Hardware_DP_String and converts it back to
            ' Decimal. For example, peak 512, capacity 2000 and Hardware_DP_Int 1 give 512 × 2000
            ' / 1024 = 1000, then 1000 / 10 = 100.
            fWeight = Format((map_PeakTons(idx) * map_Capacity(idx) / 1024) / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            ' InvariantCulture writes the decimal point as '.', so a comma in the text is always a
            ' column separator.
            ExportString += fWeight.ToString(System.Globalization.CultureInfo.InvariantCulture)
            If idx <> iNum_Channels Then
                ExportString += ","
            Else
                ExportString += vbNewLine
            End If
        Next

        For idx As Integer = 0 To iNum_Channels
            ' Alarm Color
            Dim iAlmColor As Integer = 0
            ' Codes stay 0 unless Monitor_Mode(13) or (14) is True. Later checks overwrite earlier
            ' ones, so the last true check wins: 7 beats all others, and 1 survives only when
            ' nothing else is set. For example, if Alarm_Status(idx,0,10) and (idx,1,2) are both
            ' true, the code is 4, not 1.
            If Monitor_Mode(13) = True Or Monitor_Mode(14) = True Then
                ' High and Lows

                ' High Low Alarms
                If Alarm_Status(idx, 0, 10) Then iAlmColor = 1
                If Alarm_Status(idx, 2, 10) Then iAlmColor = 2
                If Alarm_Status(idx, 1, 10) Then iAlmColor = 3

                ' Validation Faults
                If Alarm_Status(idx, 1, 2) Then iAlmColor = 4
                If Alarm_Status(idx, 0, 2) Then iAlmColor = 5

                ' Revision Faults
                If Alarm_Status(idx, 3, 10) Then iAlmColor = 6
                If Alarm_Status(idx, 3, 2) Then iAlmColor = 7
            End If

            ExportString = ExportString + iAlmColor.ToString

            If idx <> iNum_Channels Then
                ExportString += ","
            End If

        Next

        bUpdate = False

        ' Check if Update is Needed
        If My.Computer.FileSystem.FileExists(Data_Dir & "\ExtData\livedata.csv") Then

            Dim ExportStringRead As String = My.Computer.FileSystem.ReadAllText(Data_Dir & "\ExtData\livedata.csv")
            Dim ExportStringComp As String = ExportString

            ' The file is rewritten only when its text differs from the new string. An unchanged
            ' export leaves the file untouched.
            Dim iCompare As Integer = String.Compare(ExportStringRead, ExportStringComp)

            If iCompare <> 0 Then
                Try
                    My.Computer.FileSystem.DeleteFile(Data_Dir & "\ExtData\livedata.csv")
                Catch ex As Exception
                Finally
                    ' bUpdate is set in Finally, so a failed delete is swallowed and the write is
                    ' still attempted. The StreamWriter below overwrites an existing file anyway.
                    bUpdate = True
                End Try
            End If
        Else
            bUpdate = True
        End If

        ' Update
        If bUpdate = True Then

            ' An exception while opening or writing here propagates to tmrINICheck_Tick, where On
            ' Error Resume Next carries on with the next statement.
            Dim sw As New StreamWriter(Data_Dir & "\ExtData\livedata.csv")

            'write a line of text to the file
            sw.Write(ExportString)

            'close the stream
            sw.Close()
        End If

    End Sub
    Private Sub Update_JobData_csv()

        Dim bUpdate As Boolean

        Dim ExportString As String = ""

        Dim fWeight As Decimal

        ExportString += Job_Setpoints(0) & "," & Job_Setpoints(1) & vbNewLine
        ' High Setpoint

        For idx = 0 To iNum_Channels
            ' Setpoints and benchmark values use the same scaling as the live peaks: value ×
            ' capacity / 1024 / 10 ^ Hardware_DP_Int.
            fWeight = Format((map_HiSetpt(idx) * map_Capacity(idx) / 1024) / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            ExportString += fWeight.ToString(System.Globalization.CultureInfo.InvariantCulture)
            If idx <> iNum_Channels Then
                ExportString += ","
            Else
                ExportString += vbNewLine
            End If
        Next

        ' Low Setpoint
        For idx = 0 To iNum_Channels
            fWeight = Format((map_LoSetpt(idx) * map_Capacity(idx) / 1024) / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            ExportString += fWeight.ToString(System.Globalization.CultureInfo.InvariantCulture)
            If idx <> iNum_Channels Then
                ExportString += ","
            Else
                ExportString += vbNewLine
            End If
        Next

        ' Auto Setpoint Percent
        For idx = 0 To iNum_Channels
            ' Each map_AutoSetPct value holds two numbers. This line takes the bits above the low
            ' 8 (shift right by 8), and the next block takes the low 8 bits. For example, 7685
            ' gives 7685 >> 8 = 30 here and 7685 And 255 = 5 below.
            ExportString += CStr(Val(map_AutoSetPct(idx) >> 8))
            If idx <> iNum_Channels Then
                ExportString += ","
            Else
                ExportString += vbNewLine
            End If
        Next

        ' Auto Setpoint Total
        For idx = 0 To iNum_Channels
            ExportString += CStr(Val(map_AutoSetPct(idx) And 255))
            If idx <> iNum_Channels Then
                ExportString += ","
            Else
                ExportString += vbNewLine
            End If
        Next

        ' Benchmark Tonnage
        For idx = 0 To iNum_Channels
            fWeight = Format((map_BMarkTons(idx) * map_Capacity(idx) / 1024) / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            ExportString += fWeight.ToString(System.Globalization.CultureInfo.InvariantCulture)
            If idx <> iNum_Channels Then
                ExportString += ","
            Else
                ExportString += vbNewLine
            End If
        Next

        ' Rev Setpoint
        For idx = 0 To iNum_Channels
            fWeight = Format((map_RevSetpt(idx) * map_Capacity(idx) / 1024) / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            ExportString += fWeight.ToString(System.Globalization.CultureInfo.InvariantCulture)
            If idx <> iNum_Channels Then
                ExportString += ","
            Else
                ExportString += vbNewLine
            End If
        Next

        ' Capacity
        For idx = 0 To iNum_Channels
            ' Capacity is only divided by 10 ^ Hardware_DP_Int, with no / 1024 step, so capacity
            ' 2000 with Hardware_DP_Int 1 is written with the value 200.
            fWeight = Format(map_Capacity(idx) / 10 ^ Hardware_DP_Int, Hardware_DP_String)
            ExportString += fWeight.ToString(System.Globalization.CultureInfo.InvariantCulture)
            If idx <> iNum_Channels Then
                ExportString += ","
            Else
                ExportString += vbNewLine
            End If
        Next

        bUpdate = False

        ' Check if Update is Needed
        If My.Computer.FileSystem.FileExists(Data_Dir & "\ExtData\jobdata.csv") Then

            Dim ExportStringRead As String = My.Computer.FileSystem.ReadAllText(Data_Dir & "\ExtData\jobdata.csv")

            ' Any difference in the text, even one changed setpoint, deletes and rewrites the
            ' whole file.
            Dim iCompare As Integer = String.Compare(ExportStringRead, ExportString)

            If iCompare <> 0 Then
                Try
                    My.Computer.FileSystem.DeleteFile(Data_Dir & "\ExtData\jobdata.csv")
                Catch ex As Exception
                Finally
                    bUpdate = True
                End Try
            End If
        Else
            bUpdate = True
        End If

        ' Update
        If bUpdate = True Then

            Dim sw As New StreamWriter(Data_Dir & "\ExtData\jobdata.csv")

            'write a line of text to the file
            sw.Write(ExportString)

            'close the stream
            sw.Close()
        End If

    End Sub

    ''' <summary>
    ''' Runs once each time it is enabled. It clears Write_Map(0, 5) to 0, disables itself so it
    ''' does not repeat, and returns Tonnage's btnSetup to the ButtonColorNormal known colour.
    ''' </summary>
    Private Sub tmrModeDelay_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrModeDelay.Tick
        Write_Map(0, 5) = 0
        tmrModeDelay.Enabled = False
        Tonnage.btnSetup.BackColor = Color.FromKnownColor(ButtonColorNormal)
    End Sub

End Class
