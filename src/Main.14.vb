' Records a press "hard hit" event in a MySQL table and sets which tonnage-screen buttons are
' enabled. Update_Hardhit_Database gathers channel status texts, the job, timestamps and peak
' tonnages into one parameterized INSERT on the shared cmd and connect objects. It writes to the
' remote server when it answers a ping, or otherwise to a local server, and then closes both
' objects. Main_Setup_Learn and Main_Reset_Enable only gate the Setup, Learn and Reset buttons on
' Child_Tonnage.
Imports MySql.Data.MySqlClient

Partial Public Class Main
    Inherits System.Windows.Forms.Form

#Region "Forms - Tonnage, Configure, Utility Tools,etc..."

#End Region


#Region "Main Form Setup Functionality"

#Region "Update Hard Hit Database"

    ''' <summary>
    ''' Saves one hard-hit record and reports where it went through Write_Monitor_Window.
    ''' </summary>
    Public Sub Update_Hardhit_Database()

        Try

            Dim i As Integer
            Dim SQLAlarm(9) As String

            ' Fewer than five channels uses the named total and four-corner labels and fills
            ' indexes 0 to 4 only, so indexes 5 to 9 keep whatever was last stored in
            ' Channel_Alarm_Text.
            If iNum_Channels < 5 Then
                Channel_Alarm_Text(0) = Child_Tonnage.lblTotal_Status.Text
                Channel_Alarm_Text(1) = Child_Tonnage.lblLR_Status.Text
                Channel_Alarm_Text(2) = Child_Tonnage.lblRR_Status.Text
                Channel_Alarm_Text(3) = Child_Tonnage.lblLF_Status.Text
                Channel_Alarm_Text(4) = Child_Tonnage.lblRF_Status.Text
            Else
                Channel_Alarm_Text(0) = Child_Tonnage.lblCH0_Status.Text
                Channel_Alarm_Text(1) = Child_Tonnage.lblCH1_Status.Text
                Channel_Alarm_Text(2) = Child_Tonnage.lblCH2_Status.Text
                Channel_Alarm_Text(3) = Child_Tonnage.lblCH3_Status.Text
                Channel_Alarm_Text(4) = Child_Tonnage.lblCH4_Status.Text
                Channel_Alarm_Text(5) = Child_Tonnage.lblCH5_Status.Text
                Channel_Alarm_Text(6) = Child_Tonnage.lblCH6_Status.Text
                Channel_Alarm_Text(7) = Child_Tonnage.lblCH7_Status.Text
                Channel_Alarm_Text(8) = Child_Tonnage.lblCH8_Status.Text
                Channel_Alarm_Text(9) = Child_Tonnage.lblCH9_Status.Text
            End If

            ' Job_Settings(0) chooses whether the job is stored by name or by number.
            If Job_Settings(0) = "Name" Then
                Database_Job = txtJobName.Text
            Else
                Database_Job = txtJobNumber.Text
            End If

            ' One timestamp is in SQL datetime form; the other swaps colons for hyphens so it can
            ' name the .sig signature file.
            HardHit_Timestamp = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
            HardHit_Timestamp_FileFormat = Date.Now.ToString("yyyy-MM-dd HH-mm-ss")

            ' Null or empty status text becomes an empty alarm value.
            For i = 0 To 9
                If Channel_Alarm_Text(i) = Nothing Then
                    SQLAlarm(i) = Nothing
                ElseIf Channel_Alarm_Text(i).Length = 0 Then
                    SQLAlarm(i) = Nothing
                Else
                    ' Drops the last six characters, so a 10-character status keeps its first 4.
                    ' Nonempty text must be at least six characters, or Remove throws.
                    SQLAlarm(i) = Channel_Alarm_Text(i).Remove(Channel_Alarm_Text(i).Length - 6, 6)
                End If
            Next

            cmd.CommandText = "INSERT INTO hardhit (Press_Name, Corner_0_Name, Corner_1_Name, Corner_2_Name, Corner_3_Name, Corner_4_Name, Corner_5_Name, Corner_6_Name, Corner_7_Name, Corner_8_Name, Corner_9_Name, Corner_0_Alarm, Corner_1_Alarm, Corner_2_Alarm, Corner_3_Alarm, Corner_4_Alarm, Corner_5_Alarm, Corner_6_Alarm, Corner_7_Alarm, Corner_8_Alarm, Corner_9_Alarm, Corner_0_Tonnage, Corner_1_Tonnage, Corner_2_Tonnage, Corner_3_Tonnage, Corner_4_Tonnage, Corner_5_Tonnage, Corner_6_Tonnage, Corner_7_Tonnage, Corner_8_Tonnage, Corner_9_Tonnage, Timestamp, Signature_Name, Username, Job, Corners) VALUES (@Press_Name, @Corner_0_Name, @Corner_1_Name, @Corner_2_Name, @Corner_3_Name, @Corner_4_Name, @Corner_5_Name, @Corner_6_Name, @Corner_7_Name, @Corner_8_Name, @Corner_9_Name, @Corner_0_Alarm, @Corner_1_Alarm, @Corner_2_Alarm, @Corner_3_Alarm, @Corner_4_Alarm, @Corner_5_Alarm, @Corner_6_Alarm, @Corner_7_Alarm, @Corner_8_Alarm, @Corner_9_Alarm, @Corner_0_Tonnage, @Corner_1_Tonnage, @Corner_2_Tonnage, @Corner_3_Tonnage, @Corner_4_Tonnage, @Corner_5_Tonnage, @Corner_6_Tonnage, @Corner_7_Tonnage, @Corner_8_Tonnage, @Corner_9_Tonnage, @Timestamp, @Signature_Name, @Username, @Job, @Corners)"
            ' cmd is reused on every call, so old parameters must be cleared or the named
            ' parameters would be added twice.
            cmd.Parameters.Clear()
            cmd.Parameters.AddWithValue("@Press_Name", Software_Press_Name & "")
            For i = 0 To 9
                cmd.Parameters.AddWithValue("@Corner_" & i & "_Name", Software_Corner_Name(i) & "")
                cmd.Parameters.AddWithValue("@Corner_" & i & "_Alarm", SQLAlarm(i) & "")
                cmd.Parameters.AddWithValue("@Corner_" & i & "_Tonnage", Tonnage_Peak(i).ToString)
            Next
            cmd.Parameters.AddWithValue("@Timestamp", HardHit_Timestamp & "")
            cmd.Parameters.AddWithValue("@Signature_Name", HardHit_Timestamp_FileFormat & ".sig")
            cmd.Parameters.AddWithValue("@Username", User_ID & "")
            cmd.Parameters.AddWithValue("@Job", Database_Job & "")
            ' Corners stores the channel count, so a reader can tell which corner columns are
            ' meaningful.
            cmd.Parameters.AddWithValue("@Corners", CStr(iNum_Channels))

            Try

                ' The connection is closed before its ConnectionString is replaced, because an
                ' open connection cannot be repointed.
                If connect.State = ConnectionState.Open Then
                    connect.Close()
                    connect.Dispose()
                End If

                If My.Computer.Network.IsAvailable Then

                    ' Software_Network_Connections entries 1, 2 and 3 hold the remote host, user
                    ' and password. The ping waits 200 ms.
                    If My.Computer.Network.Ping(Software_Network_Connections(1), 200) Then

                        connect.ConnectionString = "Database=alnolor;Data Source=" & Software_Network_Connections(1) & ";User Id=" & Software_Network_Connections(2) & ";Password=" & Software_Network_Connections(3)
                        ' bNetwork_Connection_Valid records whether the last save reached the
                        ' remote server.
                        bNetwork_Connection_Valid = True
                        cmd.Connection = connect
                        connect.Open()
                        ' Runs the INSERT; the scalar result is ignored.
                        cmd.ExecuteScalar()
                        Write_Monitor_Window("Hard Hit Stored In Remote Database")

                    ElseIf bBypass_Local_Hard_Hit <> True Then

                        ' Reached when the remote host does not answer the ping and local storage
                        ' is not bypassed.
                        connect.ConnectionString = "Database=alnolor;Data Source=localhost;User Id=root;Password=YOUR_LOCAL_DB_PASSWORD"
                        bNetwork_Connection_Valid = False
                        numrows_command.CommandText = "select count(*) from `hardhit`"
                        numrows_command.Connection = connect
                        cmd.Connection = connect
                        connect.Open()
                        ' The local table is capped by row count. At 2001 or more rows, every row
                        ' is deleted before the new insert.
                        iLocal_Rows = numrows_command.ExecuteScalar
                        If iLocal_Rows > 2000 Then
                            delete_command.CommandText = "DELETE FROM `hardhit`"
                            delete_command.Connection = connect
                            delete_command.ExecuteScalar()
                        End If
                        cmd.ExecuteScalar()
                        Write_Monitor_Window("Remote Database Unavailable, Hard Hit Stored In Local Database")

                    Else

                        ' With the remote host unreachable and local bypass set, the record is
                        ' discarded.
                        Write_Monitor_Window("Local and Remote Databases Are Unavailable.  No Hard Hit Was Saved.")

                    End If

                Else

                    ' With no network at all, the local database is used whatever
                    ' bBypass_Local_Hard_Hit holds.
                    connect.ConnectionString = "Database=alnolor;Data Source=localhost;User Id=root;Password=YOUR_LOCAL_DB_PASSWORD"
                    bNetwork_Connection_Valid = False
                    numrows_command.CommandText = "select count(*) from `hardhit`"
                    numrows_command.Connection = connect
                    cmd.Connection = connect
                    connect.Open()
                    iLocal_Rows = numrows_command.ExecuteScalar
                    If iLocal_Rows > 2000 Then
                        delete_command.CommandText = "DELETE FROM `hardhit`"
                        delete_command.Connection = connect
                        delete_command.ExecuteScalar()
                    End If
                    cmd.ExecuteScalar()
                    Write_Monitor_Window("Network Is Unavailable, Hard Hit Stored In Local Database")


                End If

            Catch ex As Exception
                ' Connection and query failures are caught here and logged, so they never reach
                ' the outer MySqlException handler.
                Write_Monitor_Window(ex.ToString)
                Write_Log(ex.ToString)

            End Try

        Catch ex1 As MySqlException

            ' Only MySqlException from the preparation steps is handled; other exceptions there
            ' leave the method before cleanup.
            Write_Monitor_Window("Error Writing To Database: " & ex1.Message)
            Write_Log("Error Writing To Database: " & ex1.Message)

        End Try

        ' Cleanup runs after either handler and releases the command and both connection
        ' references.
        cmd.Connection.Close()
        cmd.Connection.Dispose()
        cmd.Dispose()

        connect.Close()
        connect.Dispose()

        ' Clearing the string leaves the next call to set the destination afresh.
        connect.ConnectionString = Nothing

    End Sub

#End Region

#Region "Main Setup and Learn Button Access Control"

    ''' <summary>
    ''' Setup follows bSetup only when tonMonitor.bRemoteSetupAllowed is set.
    ''' </summary>
    Public Sub Main_Setup_Learn(ByVal bSetup As Boolean, ByVal bLearn As Boolean)

        If tonMonitor.bRemoteSetupAllowed = False Then
            Child_Tonnage.btnSetup.Enabled = False
        Else
            Child_Tonnage.btnSetup.Enabled = bSetup
        End If

        ' Model 3 enables Learn straight from bLearn. Any other model also needs Autoset checked
        ' and tonMonitor.bRemoteLearnAllowed.
        If iMonModel = 3 Then
            Child_Tonnage.btnLearn.Enabled = bLearn
        Else
            If Child_Configure.chkEnableAutoset.Checked = True Then
                If tonMonitor.bRemoteLearnAllowed = False Then
                    Child_Tonnage.btnLearn.Enabled = False
                Else
                    Child_Tonnage.btnLearn.Enabled = bLearn
                End If
            Else
                Child_Tonnage.btnLearn.Enabled = False
            End If

        End If


    End Sub

#End Region

#Region "Main Reset Button Access Control"

    ''' <summary>
    ''' The Reset button takes bReset as given, with no permission checks.
    ''' </summary>
    Public Sub Main_Reset_Enable(ByVal bReset As Boolean)

        Child_Tonnage.btnReset.Enabled = bReset

    End Sub

#End Region


#End Region

End Class
