''' <summary>
''' The TCP link as ./start makes it: the program (the TCP client) connects in Main_Load to the
''' monitor stand-in listening on 127.0.0.1, reads the full map and then polls the Tonnage page.
''' </summary>
Public Class TcpLinkTests

    <Fact>
    Public Sub Strokes_reach_the_Tonnage_screen_over_TCP()
        StartMain(Link.Tcp)
        Assert.True(OnUi(Function() ZenleTro.Main.bTCPconnected))
        Assert.Equal(4, OnUi(Function() ZenleTro.iNum_Channels))              ' from the monitor's map
        Assert.Equal(Monitor.Regs(5, 5), OnUi(Function() ZenleTro.Hardware_TCP_Port))

        StrokeReachesTonnage()
        StrokeReachesTonnage()
    End Sub

End Class
