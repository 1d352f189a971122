' Part of the main window: it controls who may open the job window, scales the main form and its
' child forms to the screen, and polls an external data folder on a timer. Three mouse-down
' handlers share one access check that compares User_Logged_Level with the level named in
' Job_Settings(2) and stores the outcome in bBlock_User. When access is granted they show
' Child_Job, copy Map into Write_Map and reset the navigation buttons. Resize_Screen derives
' xResize and yResize, then passes the form's controls and those of each child form to
' Resize_Controls. The INI timer handles at most one external settings file per tick, then
' rewrites livedata.csv from Map and Alarm_Status once communication has started.
Imports System.IO
Imports System.Data.SqlServerCe
Imports System.Threading

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    Private Sub Label5_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Label5.MouseDown
        'This subroutine opens a new Job / Log In window when the Plant label is clicked.
        If Job_Settings(2) = "No Login Required" Then
            bBlock_User = False
        ElseIf Job_Settings(2) = "Operator" Then
            If User_Logged_Level > 0 Then
                bBlock_User = False
            Else
                bBlock_User = True
            End If
        ElseIf Job_Settings(2) = "Setup" Then
            If User_Logged_Level > 1 Then
                bBlock_User = False
            Else
                bBlock_User = True
            End If
        Else
            If User_Logged_Level > 2 Then
                bBlock_User = False
            Else
                bBlock_User = True
            End If
        End If

        ' The job window opens as an MDI child placed at Main_Panel's corner, with the first tab
        ' selected and the job listing refreshed each time it opens.
        If Not bBlock_User Then
            Child_Job.MdiParent = Me
            Child_Job.Show()
            Child_Job.Left = Main_Panel.Left
            Child_Job.Top = Main_Panel.Top
            Child_Job.BringToFront()
            Child_Job.TabControl1.SelectedTab = Child_Job.TabPage1
            Child_Job.Update_Job_Listing()
            Child_Job.TabPage1.Show()
            Child_Job.TabPage1.BringToFront()

            ' Copies the whole Map array into Write_Map, rows 0 to 16 and columns 0 to 110 (17 ×
            ' 111 entries), so that Write_Map starts from the current Map values.
            For map_a = 0 To 16
                For map_b = 0 To 110
                    Write_Map(map_a, map_b) = Map(map_a, map_b)
                Next
            Next

            ' All five navigation buttons go back to the plain colour, so none of them appears
            ' selected while the job window is in front.
            btnTonnage.BackColor = Color.WhiteSmoke
            btnSignature.BackColor = Color.WhiteSmoke
            btnSetpoints.BackColor = Color.WhiteSmoke
            btnConfigure.BackColor = Color.WhiteSmoke
            btnStatistics.BackColor = Color.WhiteSmoke

        End If

    End Sub

    ''' <summary>
    ''' Runs the same access check and opening sequence as Label5_MouseDown, so a change to one copy
    ''' must be made to all three.
    ''' </summary>
    Private Sub Label6_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        If Job_Settings(2) = "No Login Required" Then
            bBlock_User = False
        ElseIf Job_Settings(2) = "Operator" Then
            If User_Logged_Level > 0 Then
                bBlock_User = False
            Else
                bBlock_User = True
            End If
        ElseIf Job_Settings(2) = "Setup" Then
            If User_Logged_Level > 1 Then
                bBlock_User = False
            Else
                bBlock_User = True
            End If
        Else
            If User_Logged_Level > 2 Then
                bBlock_User = False
            Else
                bBlock_User = True
            End If
        End If

        If Not bBlock_User Then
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
    ''' A third copy of the Label5_MouseDown logic. Keep its levels and steps the same as the other
    ''' two.
    ''' </summary>
    Private Sub Panel1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        If Job_Settings(2) = "No Login Required" Then
            bBlock_User = False
        ElseIf Job_Settings(2) = "Operator" Then
            If User_Logged_Level > 0 Then
                bBlock_User = False
            Else
                bBlock_User = True
            End If
        ElseIf Job_Settings(2) = "Setup" Then
            If User_Logged_Level > 1 Then
                bBlock_User = False
            Else
                bBlock_User = True
            End If
        Else
            If User_Logged_Level > 2 Then
                bBlock_User = False
            Else
                bBlock_User = True
            End If
        End If

        If Not bBlock_User Then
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

    Public Sub Resize_Screen()
        'This subroutine resizes the all controls on all forms except for the child forms themselves.

        Dim obj1 As Control
        Dim obj2 As Control
        Dim obj3 As Control
        Dim obj4 As Control
        Dim obj5 As Control
        Dim obj6 As Control

        ' With the INI option, ReadSizeANDPositionINI fills Screen_Size, and the scale is that
        ' size divided by the 1032 × 740 design size less the borders and title bar. For example,
        ' with BorderWidth 4 and Screen_Size(0) = 1536, xResize = 1536 / 1024 = 1.5. Without it,
        ' the factor comes from the whole screen or the working area divided by fixed base sizes,
        ' e.g. 1920 / 1024 = 1.875.
        If bUseSizeIni Then
            ReadSizeANDPositionINI()

            xResize = Screen_Size(0) / (1032 - BorderWidth * 2)
            yResize = Screen_Size(1) / (740 - BorderWidth * 2 - TitlebarHeight)

        Else
            If bFullScreen Then
                xResize = Screen.PrimaryScreen.Bounds.Width() / 1024
                yResize = Screen.PrimaryScreen.Bounds.Height() / 698.25
            Else
                xResize = Screen.PrimaryScreen.WorkingArea.Width() / 1024
                yResize = Screen.PrimaryScreen.WorkingArea.Height() / 735
            End If
        End If

        ' A zero factor, such as from a zero size read from the INI, falls back to 1. That keeps
        ' the design size rather than shrinking the form and every control to nothing.
        If xResize = 0 Then
            xResize = 1
        End If
        If yResize = 0 Then
            yResize = 1
        End If

        ' The form size is the same base size times the factor, so with the INI option it comes
        ' back to roughly Screen_Size (1024 × 1.5 = 1536 in the example above).
        If bUseSizeIni Then
            Me.Width = CInt(1032 - BorderWidth * 2) * xResize
            Me.Height = CInt(740 - BorderWidth * 2 - TitlebarHeight) * yResize
        Else
            Me.Width = 1024 * xResize
            Me.Height = 735 * yResize
        End If

        ' Both the "last" and the "start" pairs begin equal to the client size just produced by
        ' the scaling.
        Last_Main_Width = Me.ClientSize.Width
        Last_Main_Height = Me.ClientSize.Height
        Resize_Start_Width = Me.ClientSize.Width
        Resize_Start_Height = Me.ClientSize.Height

        ' Position comes from Screen_Position, filled by a second INI read; otherwise the form
        ' goes to the screen's top-left corner.
        If bUseSizeIni Then
            ReadSizeANDPositionINI()
            Me.Left = Screen_Position(0)
            Me.Top = Screen_Position(1)
        Else
            Me.Left = 0
            Me.Top = 0
        End If

        ' Only two levels are visited here. Each top-level control's children are resized unless
        ' they carry a child form's name, because the child forms are handled below. A top-level
        ' control itself is resized only if its name is in the list that follows.
        For Each obj1 In Me.Controls
            For Each obj2 In obj1.Controls
                If (obj2.Name <> "Tonnage") And (obj2.Name <> "Signature") And (obj2.Name <> "Statistics") And (obj2.Name <> "Setpoints") And (obj2.Name <> "Job") And (obj2.Name <> "Configure") And (obj2.Name <> "Checkout") Then
                    Resize_Controls(obj2)
                End If
            Next

            If obj1.Name = "lblStatus" Then
                Resize_Controls(obj1)
            End If
            If obj1.Name = "imgReceive" Then
                Resize_Controls(obj1)
            End If
            If obj1.Name = "btnMaximizer" Then
                Resize_Controls(obj1)
            End If
            If obj1.Name = "btnConfigure" Then
                Resize_Controls(obj1)
            End If
            If obj1.Name = "btnSetpoints" Then
                Resize_Controls(obj1)
            End If
            If obj1.Name = "btnTonnage" Then
                Resize_Controls(obj1)
            End If
            If obj1.Name = "btnSignature" Then
                Resize_Controls(obj1)
            End If
            If obj1.Name = "btnStatistics" Then
                Resize_Controls(obj1)
            End If
            If obj1.Name = "SLIM_Monitoring_Window" Then
                Resize_Controls(obj1)
            End If
            If obj1.Name = "btnLogin" Then
                Resize_Controls(obj1)
            End If
            If obj1.Name = "Panel1" Then
                Resize_Controls(obj1)
            End If
            If obj1.Name = "Panel2" Then
                Resize_Controls(obj1)
            End If
            If obj1.Name = "imgTransmit" Then
                Resize_Controls(obj1)
            End If
            If obj1.Name = "btnMinimize" Then
                Resize_Controls(obj1)
            End If
            If obj1.Name = "btnExit" Then
                Resize_Controls(obj1)
            End If
            If obj1.Name = "Main_Panel" Then
                Resize_Controls(obj1)
            End If
        Next

        ' Each child form is passed to First_Resize_Panel before its own controls are scaled.
        First_Resize_Panel(Child_Tonnage)
        First_Resize_Panel(Child_Signature)
        First_Resize_Panel(Child_Setpoints)
        First_Resize_Panel(Child_Job)
        First_Resize_Panel(Child_Statistics)
        First_Resize_Panel(Child_Configure)
        First_Resize_Panel(Child_Checkout)


        ' Each child form's control tree is walked to a fixed depth: Tonnage 6 levels, Signature
        ' 2, Setpoints 4, Statistics 3, Job 5, Configure 4 and Checkout 4. Inner controls are
        ' resized before their containers. Controls nested deeper than a form's loop depth are not
        ' resized, so adding a deeper container needs another loop level.
        For Each obj1 In Child_Tonnage.Controls
            For Each obj2 In obj1.Controls
                For Each obj3 In obj2.Controls
                    For Each obj4 In obj3.Controls
                        For Each obj5 In obj4.Controls
                            For Each obj6 In obj5.Controls
                                Resize_Controls(obj6)
                            Next
                            Resize_Controls(obj5)
                        Next
                        Resize_Controls(obj4)
                    Next
                    Resize_Controls(obj3)
                Next
                Resize_Controls(obj2)
            Next
            Resize_Controls(obj1)
        Next

        For Each obj1 In Child_Signature.Controls
            For Each obj2 In obj1.Controls
                Resize_Controls(obj2)
            Next
            Resize_Controls(obj1)
        Next

        For Each obj1 In Child_Setpoints.Controls
            For Each obj2 In obj1.Controls
                For Each obj3 In obj2.Controls
                    For Each obj4 In obj3.Controls
                        Resize_Controls(obj4)
                    Next
                    Resize_Controls(obj3)
                Next
                Resize_Controls(obj2)
            Next
            Resize_Controls(obj1)
        Next

        For Each obj1 In Child_Statistics.Controls
            For Each obj2 In obj1.Controls
                For Each obj3 In obj2.Controls
                    Resize_Controls(obj3)
                Next
                Resize_Controls(obj2)
            Next
            Resize_Controls(obj1)
        Next

        For Each obj1 In Child_Job.Controls
            For Each obj2 In obj1.Controls
                For Each obj3 In obj2.Controls
                    For Each obj4 In obj3.Controls
                        For Each obj5 In obj4.Controls
                            Resize_Controls(obj5)
                        Next
                        Resize_Controls(obj4)
                    Next
                    Resize_Controls(obj3)
                Next
                Resize_Controls(obj2)
            Next
            Resize_Controls(obj1)
        Next

        For Each obj1 In Child_Configure.Controls
            For Each obj2 In obj1.Controls
                For Each obj3 In obj2.Controls
                    For Each obj4 In obj3.Controls
                        Resize_Controls(obj4)
                    Next
                    Resize_Controls(obj3)
                Next
                Resize_Controls(obj2)
            Next
            Resize_Controls(obj1)
        Next

        For Each obj1 In Child_Checkout.Controls
            For Each obj2 In obj1.Controls
                For Each obj3 In obj2.Controls
                    For Each obj4 In obj3.Controls
                        Resize_Controls(obj4)
                    Next
                    Resize_Controls(obj3)
                Next
                Resize_Controls(obj2)
            Next
            Resize_Controls(obj1)
        Next

        ' Set only after the main form and every child form have been scaled.
        bCheckForResize = True

    End Sub

    ''' <summary>
    ''' Polls the ExtData folder for setting files written by other programs. At most one file is
    ''' handled per tick, in the order Ext_Job, Talsaro_Part, Talsaro_Stat. While Ext_Job.ini
    ''' exists the other two are never read, even when OPC_INI_Values(0) is "True" and Ext_Job
    ''' itself is skipped.
    ''' </summary>
    Private Sub tmrINICheck_Tick(sender As System.Object, e As System.EventArgs) Handles tmrINICheck.Tick
        'This subroutine checks for externally modified configuarion INI files and writes the information to the program.

        On Error Resume Next
        ' The timer is stopped while a file is processed and restarted afterwards, so another tick
        ' cannot begin mid-read. Under On Error Resume Next a failing read moves on to the next
        ' statement, so the Start call still runs.
        If My.Computer.FileSystem.FileExists(Data_Dir & "\ExtData\Ext_Job.ini") Then
            If OPC_INI_Values(0) <> "True" Then
                tmrINICheck.Stop()
                Write_Job_INI_To_SLIM()
                tmrINICheck.Start()
            End If
        ElseIf My.Computer.FileSystem.FileExists(Data_Dir & "\ExtData\Talsaro_Part.ini") Then
            tmrINICheck.Stop()
            Read_Talsaro_Part_INI()
            tmrINICheck.Start()
        ElseIf My.Computer.FileSystem.FileExists(Data_Dir & "\ExtData\Talsaro_Stat.ini") Then
            tmrINICheck.Stop()
            Read_Talsaro_Stat_INI()
            tmrINICheck.Start()
        End If

        ' Live data is written on every tick once communication has started, whether or not an INI
        ' file was found.
        If bCommStarted Then
            Update_LiveData_csv()
        End If

    End Sub

    ''' <summary>
    ''' Builds two text lines with one entry per channel, 0 through iNum_Channels inclusive
    ''' (iNum_Channels + 1 entries). Line one holds the scaled readings and line two holds the alarm
    ''' codes. The file is rewritten only when this text differs from what is already on disk.
    ''' </summary>
    Private Sub Update_LiveData_csv()
        Dim LiveData As String = ""
        Dim MonitoringData As Decimal
        Dim bWriteFile As Boolean
        Dim channel_counter As Integer
        Dim AlarmStatusText As Integer
        Dim aString As String
        Dim b As Integer
        Dim e As Exception
        Dim OutFile As StreamWriter
        bWriteFile = False
        For channel_counter = 0 To iNum_Channels
            ' Reading = Map(ch, 25) × Map(ch, 21) / 1024 / 10^Hardware_DP_Int, rounded by the
            ' Hardware_DP_String format and converted back to Decimal. For example, 500 × 2048 /
            ' 1024 = 1000, and with Hardware_DP_Int = 1 that gives 100.
            MonitoringData = CDec(Format(Map(channel_counter, 25) * Map(channel_counter, 21) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_String))
            LiveData &= MonitoringData.ToString
            ' Values are separated by commas, and a newline follows only the last channel, which
            ' ends line one.
            If channel_counter <> iNum_Channels Then
                LiveData &= ","
            Else
                LiveData &= vbNewLine
            End If
        Next
        For channel_counter = 0 To iNum_Channels
            AlarmStatusText = 0
            ' Alarm codes are reported only when Monitor_Mode(13) or (14) is set; otherwise every
            ' channel reports 0. The checks run in a fixed order and the first match wins, so a
            ' channel with several active alarms reports the earliest code in the list.
            If (Monitor_Mode(13) = True Or Monitor_Mode(14) = True) Then
                If Alarm_Status(channel_counter, 0, 10) Then 'This code may be unnecessary due to auto-relay, this should read here as a safety.
                    AlarmStatusText = 1
                ElseIf Alarm_Status(channel_counter, 2, 10) Then
                    AlarmStatusText = 2 'B Alarm
                ElseIf Alarm_Status(channel_counter, 1, 10) Then
                    AlarmStatusText = 3 'GOOD ALARM TO MONITOR
                ElseIf Alarm_Status(channel_counter, 1, 2) Then
                    AlarmStatusText = 4 'A Alarm
                ElseIf Alarm_Status(channel_counter, 0, 2) Then
                    AlarmStatusText = 5 'F Alarm
                ElseIf Alarm_Status(channel_counter, 3, 10) Then
                    AlarmStatusText = 6 'ZERO ALARM
                ElseIf Alarm_Status(channel_counter, 3, 2) Then
                    AlarmStatusText = 7 'SETPOINT ALARM
                End If
                'Not bunching Setpoint 1 with Clear Text, and is instead left for monitoring operations.
            End If
            ' The second line gets commas between codes but no trailing newline, which keeps the
            ' comparison with the file's existing text consistent.
            LiveData &= AlarmStatusText.ToString
            If channel_counter <> iNum_Channels Then
                LiveData &= ","
            End If
        Next


        ' When the existing file's text matches the new text, nothing is written. When it differs,
        ' a failed delete is swallowed, and the Finally block still sets the flag, so the write
        ' below is attempted anyway.
        If My.Computer.FileSystem.FileExists(Data_Dir & "\ExtData\livedata.csv") Then
            aString = My.Computer.FileSystem.ReadAllText(Data_Dir & "\ExtData\livedata.csv")
            b = String.Compare(aString, LiveData)
            If (b <> 0) Then
                Try
                    My.Computer.FileSystem.DeleteFile(Data_Dir & "\ExtData\livedata.csv")
                Catch e
                Finally
                    bWriteFile = True
                End Try
            End If
        Else
            ' A missing file is always written.
            bWriteFile = True
        End If


        If bWriteFile = True Then
            ' A StreamWriter opened on a path creates the file or truncates an existing one, so
            ' the file ends up holding exactly LiveData.
            OutFile = New StreamWriter(Data_Dir & "\ExtData\livedata.csv")
            OutFile.Write(LiveData)
            OutFile.Close()
        End If
    End Sub

    ''' <summary>
    ''' Fires once per enabling, because it disables itself. It clears Write_Map(0, 5) and returns
    ''' the Tonnage setup button to its normal colour.
    ''' </summary>
    Private Sub tmrModeDelay_Tick(sender As System.Object, e As System.EventArgs) Handles tmrModeDelay.Tick
        'This subroutine resets the setup mode delay after the timeout period.

        Write_Map(0, 5) = 0
        tmrModeDelay.Enabled = False
        Tonnage.btnSetup.BackColor = Color.FromKnownColor(Drawing.KnownColor.ButtonHighlight)
    End Sub

End Class
