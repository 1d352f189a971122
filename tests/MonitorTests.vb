Imports MonitorStandIn

''' <summary>
''' The program's poll and parse (SendTimer_Tick: SendSerial, then GetTheData2) over TCP against
''' the tonnage-monitor stand-in, run in-process on a free port.
''' </summary>
Public Class MonitorTests

    <Fact>
    Public Sub Poll_over_TCP_fills_the_map_and_follows_the_strokes()
        Dim monitor As New MonitorMap(1, 5)
        Dim link As New MonitorLink(monitor)
        Dim port = link.ListenTcp(0)
        Dim press As New PressSim(monitor, 3000, 7)
        press.Stroke()
        Dim main = StartMain()
        Try
            ' What Main_Load does for an Ethernet link, then the first poll (the full map).
            OnUi(Sub()
                     Hardware_Serial = False
                     Hardware_Enet = True
                     Hardware_Remote_IP = "127.0.0.1"
                     Hardware_TCP_Port = port
                     main.netServerStart()
                 End Sub)
            Assert.True(WaitFor(Function() ZenleTro.Main.bTCPconnected, 5))
            OnUi(Sub()
                     Page_ID = 1
                     FillMap = True
                     DataReceived = True
                     ComStartStop = True
                     main.SendTimer.Enabled = True
                 End Sub)
            Assert.True(WaitFor(Function() Not FillMap, 20))
            Assert.Equal(4, OnUi(Function() Map(0, 7) >> 8))                  ' channel count
            Assert.Equal(5000, OnUi(Function() Map(1, 21)))                    ' capacity
            Assert.Equal(port, OnUi(Function() Map(5, 5)))                     ' the port it listens on

            ' The next strokes reach the Tonnage page's poll: stroke counter and peaks (row 25).
            For i = 1 To 2
                press.Stroke()
                Dim peaks = Enumerable.Range(0, 5).Select(Function(c) monitor.Regs(c, 25)).ToArray()
                Dim count = monitor.Regs(0, 5) And &HFF
                Assert.True(WaitFor(Function() (Map(0, 5) And &HFF) = count AndAlso
                                        Enumerable.Range(0, 5).All(Function(c) Map(c, 25) = peaks(c)), 10))
            Next
            Assert.InRange(OnUi(Function() map_PeakTons(1)), 400, 800)        ' 40-80 % of capacity
        Finally
            OnUi(Sub()
                     main.SendTimer.Enabled = False
                     ComStartStop = False
                     main.StopNetComms()
                     Hardware_Enet = False
                 End Sub)
            link.Close()
        End Try
    End Sub

End Class
