Imports System.Reflection
Imports MySql.Data.MySqlClient

''' <summary>
''' The hard-hit log against the MariaDB that .ci/run starts (src/Database/prepare-db); the test
''' INI names its user, and Main_Load has created alnolor.hardhit.
''' </summary>
Public Class HardHitTests

    <Fact>
    Public Sub An_alarm_writes_its_hard_hit_row()
        Dim main = StartMain()
        Dim press = "HH" & DateTime.Now.Ticks
        OnUi(Sub()
                 Dim tonnage As ZenleTro.Tonnage = GetType(ZenleTro.Main).GetField("Child_Tonnage", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main)
                 Dim peaks As Decimal() = GetType(ZenleTro.Main).GetField("Tonnage_Peak", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(main)
                 Software_Press_Name = press
                 Software_Network_Connections(1) = "127.0.0.1"
                 Software_Network_Connections(2) = "talsaro"
                 Software_Network_Connections(3) = "talsaro"
                 iNum_Channels = 4
                 tonnage.lblTotal_Status.Text = ""
                 tonnage.lblLR_Status.Text = "High Setpoint Alarm"
                 tonnage.lblRR_Status.Text = ""
                 tonnage.lblLF_Status.Text = ""
                 tonnage.lblRF_Status.Text = ""
                 peaks(1) = 123.4D
                 main.Update_Hardhit_Database()
             End Sub)

        Using conn As New MySqlConnection("Database=alnolor;Data Source=127.0.0.1;User Id=talsaro;Password=talsaro"),
              cmd As New MySqlCommand("SELECT Corner_1_Alarm, Corner_1_Tonnage, Corner_2_Alarm, Corners FROM hardhit WHERE Press_Name = @press", conn)
            cmd.Parameters.AddWithValue("@press", press)
            conn.Open()
            Using row = cmd.ExecuteReader()
                Assert.True(row.Read())
                Assert.Equal("High Setpoint", row.GetString(0))
                Assert.Equal("123.4", row.GetString(1))
                Assert.Equal("", row.GetString(2))
                Assert.Equal(4, row.GetInt32(3))
            End Using
        End Using
    End Sub

End Class
