Imports MySql.Data.MySqlClient

''' <summary>
''' The hard-hit log against the MariaDB that .ci/run starts (src/Database/prepare-db): with
''' Network on, Main_Load creates alnolor.hardhit and tmrAlarm writes a row for an alarm the
''' monitor raised, and the alarm signature is saved under Network_Path_Name\<press>\Hardhit with the
''' name the row gives (HH, not hh, which differs from 13:00 and before 01:00). The
''' press name is the run's own, to find the row.
''' </summary>
Public Class HardHitTests

    <Fact>
    Public Sub An_alarm_from_the_monitor_writes_its_hard_hit_row()
        Dim pressName = "HH" & DateTime.Now.Ticks
        Dim main = StartMain(settings:={"Network=True", "Network_Press_Name=" & pressName})
        SyncLock Monitor
            Monitor.Regs(1, 22) = 102                       ' CH1 high setpoint at 10 % of capacity
        End SyncLock
        Press.Stroke()
        Dim tons = TestSupport.Tons(1)

        Using conn As New MySqlConnection("Database=alnolor;Data Source=127.0.0.1;User Id=talsaro;Password=talsaro"),
              cmd As New MySqlCommand("SELECT Corner_1_Alarm, Corner_1_Tonnage, Corner_2_Alarm, Corners, Signature_Name FROM hardhit WHERE Press_Name = @press", conn)
            cmd.Parameters.AddWithValue("@press", pressName)
            conn.Open()
            Assert.True(WaitFor(Function() cmd.ExecuteScalar() IsNot Nothing, 10), "no hard-hit row")
            Using row = cmd.ExecuteReader()
                Assert.True(row.Read())
                Assert.Equal("High", row.GetString(0))        ' "High Alarm" on the Tonnage screen
                Assert.Equal(tons, row.GetString(1))
                Assert.Equal("", row.GetString(2))
                Assert.Equal(4, row.GetInt32(3))
                Dim sigFile = Path.Combine(DataDir, "hardhit", pressName, "Hardhit", row.GetString(4))
                Assert.True(WaitUntil(Function() File.Exists(sigFile), 10), sigFile)
            End Using
        End Using
    End Sub

End Class
