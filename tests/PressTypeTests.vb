''' <summary>
''' Configure's Hardware / Trigger page as Master: the press type buttons First Level and Standard
''' each send the press type and capture mode (high bytes of Map(1,7) and Map(2,7)) to the monitor,
''' and the page shows the monitor's press type back after its poll (Standard threw).
''' No job is loaded in the test run, so each click also says the job was not updated.
''' </summary>
Public Class PressTypeTests

    <Fact>
    Public Sub First_Level_then_Standard_reach_the_monitor_and_show_back()
        Dim main = StartMain()
        Login("m")
        Dim configure = ShowConfigure()
        ClickOn(configure.btnAlarm)
        Dim pressTypeAndCapture = Function() {Reg(1, 7) >> 8, Reg(2, 7) >> 8}
        For Each choice In {New With {.Button = configure.btnFirstLevel, .Mode = 17, .FirstLevel = True},
                            New With {.Button = configure.btnStandard, .Mode = 0, .FirstLevel = False}}
            Assert.Contains("No job loaded", Answer(Sub() ClickOn(choice.Button), "OK"))
            Assert.True(WaitUntil(Function() pressTypeAndCapture().SequenceEqual({0, choice.Mode}), 5), choice.Button.Name & " reaches the monitor")
            ' bFirstLevel is set by the page poll alone, from the monitor's capture mode.
            Assert.True(WaitFor(Function() ZenleTro.bFirstLevel = choice.FirstLevel, 5), "the poll reads it back")
            Assert.Equal(Drawing.Color.Orange, OnUi(Function() choice.Button.BackColor))
        Next
    End Sub

End Class
