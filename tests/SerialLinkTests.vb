''' <summary>
''' The serial link as ./start serial makes it: the program opens its Com Port (one end of a socat
''' pseudo-terminal pair) in Main_Load and polls the monitor stand-in on the other end.
''' </summary>
Public Class SerialLinkTests

    <Fact>
    Public Sub Strokes_reach_the_Tonnage_screen_over_the_serial_link()
        StartMain(Link.Serial)
        Assert.Contains("Serial port open: /dev/pts/", File.ReadAllText(Path.Combine(DataDir, "TalsaRo_Log.txt")))

        StrokeReachesTonnage()
        StrokeReachesTonnage()
    End Sub

End Class
