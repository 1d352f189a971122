Imports System.Reflection
Imports LineDatabaseStandIn
Imports MySql.Data.MySqlClient

''' <summary>
''' Started with /a=2 the program is instance 2 of a line of presses and shares the line
''' database swline through its Status row (SlimAddress 2). The line database is SQL Server in the
''' original; here it is the line database stand-in, run in this host over the MariaDB that .ci/run
''' starts (src/Database/prepare-db), named by the instance's hardware INI (Line Database).
''' </summary>
Public Class LineDatabaseTests

    Shared standIn As Integer

    ' Instance 2, started once after its Status row (and the login level of every row, which a
    ' logout writes) is reset.
    Private Shared Function StartInstance() As ZenleTro.Main
        SyncLock GetType(LineDatabaseTests)
            If standIn = 0 Then
                Swline("UPDATE Status SET PressName='', Online=0, ProcId=0, Maximize=0, Idle=0, UserLogLevel=0")
                standIn = New LineDatabase().Listen(0)
            End If
        End SyncLock
        Return StartMain(args:={"/a=2"}, hardware:={"Line Database=Data Source=127.0.0.1," & standIn & ";Initial Catalog=swline;User ID=talsaro;Password=talsaro"})
    End Function

    ' Runs a statement on swline in MariaDB; returns a query's first value.
    Private Shared Function Swline(statement As String) As String
        Using conn As New MySqlConnection("Database=swline;Data Source=127.0.0.1;User Id=talsaro;Password=talsaro"),
              cmd As New MySqlCommand(statement, conn)
            conn.Open()
            Return CStr(cmd.ExecuteScalar())
        End Using
    End Function

    ' Columns of instance 2's Status row, joined with "|".
    Private Shared Function Row(columns As String) As String
        Return Swline("SELECT CONCAT_WS('|', " & columns & ") FROM Status WHERE Address=2")
    End Function

    <Fact>
    Public Sub The_instance_keeps_its_Status_row_and_follows_what_the_line_sets_there()
        Dim main = StartInstance()
        Assert.Equal("1", Row("Online"))
        Dim expected = "1-A|" & Process.GetCurrentProcess().Id      ' tmrStatDB, each second
        Assert.True(WaitUntil(Function() Row("PressName, ProcId") = expected, 10), Row("PressName, ProcId"))

        Swline("UPDATE Status SET Maximize=1 WHERE Address=2")
        ' Taken (WindowState Maximized) and cleared; the window itself stays as it is under Xvfb,
        ' which has no window manager to maximize it.
        Assert.True(WaitUntil(Function() Row("Maximize") = "0", 10), "the request to maximize stayed")

        Swline("UPDATE Status SET UserLogLevel=3 WHERE Address=2")
        Assert.True(WaitFor(Function() ZenleTro.User_Logged_Level = 3, 10), "not logged in as Master")
        OnUi(Sub() main.tmrLogout.Interval = 100)               ' its Logout_Timer minutes are up
        Assert.True(WaitUntil(Function() Row("Idle") = "1", 10), "not flagged idle")
        Assert.Equal(3, OnUi(Function() ZenleTro.User_Logged_Level))    ' a line's press stays logged in

        OnUi(Sub() main.btnLogin.PerformClick())                ' logs out
        Assert.Equal("0", Row("UserLogLevel"))
        Login("m")
        Assert.Equal("3|0", Row("UserLogLevel, Idle"))

        ' The Comms page rewrites the hardware INI (comm mode None): the line database stays named there.
        Dim configure = ShowConfigure()
        ClickOn(configure.btnComms)
        Answer(Sub() configure.rbCommModeNone.PerformClick(), "OK")
        Assert.Contains("Line Database=Data Source=127.0.0.1," & standIn & ";", File.ReadAllText(Path.Combine(DataDir, "TalsaRo_Hardware.ini")))
    End Sub

    <Fact>
    Public Sub A_press_label_the_line_database_refuses_is_not_kept()
        Dim main = StartInstance()
        Login("m")
        Dim configure = ShowSettings()
        OnUi(Sub() configure.tabCtlSettings.SelectedTab = configure.tabPgNames)
        ' Typed into the label box, then Enter: PressName is VARCHAR(50), so MariaDB refuses 51.
        Dim box = Answer(Sub()
                             configure.txtPress_Label.Text = New String("P"c, 51)
                             GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(configure.txtPress_Label, {New KeyPressEventArgs(ChrW(13))})
                         End Sub, "OK")
        Assert.Contains("contains invalid characters", box)
        Assert.Equal("1-A", OnUi(Function() configure.txtPress_Label.Text))
        Assert.Contains("Software_Press_Name=1-A", File.ReadAllText(Path.Combine(DataDir, "TalsaRo_Software.ini")))
        OnUi(Sub() main.btnLogin.PerformClick())                ' logged out again, as the other test expects
    End Sub

End Class
