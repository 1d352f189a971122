''' <summary>
''' Live tonnage with the ten channels the monitor reports: after the first full map
''' the Tonnage screen shows the ten-channel panel pnl8 instead of pnl4, and each stroke's peaks
''' of CH0-9, outer and inner slide, as the monitor holds them.
''' </summary>
Public Class TonnageTenChannelTests

    <Fact>
    Public Sub Ten_channels_show_CH0_to_CH9_live()
        StartMain(channels:=10)
        Dim ton = Screen(Of ZenleTro.Tonnage)()
        Assert.True(OnUi(Function() ton.pnl8.Visible And Not ton.pnl4.Visible))
        Dim labels = OnUi(Function() {ton.lblCH0_Tonnage, ton.lblCH1_Tonnage, ton.lblCH2_Tonnage, ton.lblCH3_Tonnage, ton.lblCH4_Tonnage,
                                      ton.lblCH5_Tonnage, ton.lblCH6_Tonnage, ton.lblCH7_Tonnage, ton.lblCH8_Tonnage, ton.lblCH9_Tonnage})
        For i = 1 To 2
            Press.Stroke()
            Dim tons = Enumerable.Range(0, 10).Select(Function(c) TestSupport.Tons(c)).ToArray()
            Assert.True(WaitFor(Function() labels.Select(Function(l) l.Text).SequenceEqual(tons), 10), String.Join(" ", tons))
        Next
    End Sub

End Class
