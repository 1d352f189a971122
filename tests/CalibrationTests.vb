''' <summary>
''' Configure's Calibration page as Master: Show Gain opens the load-cell column; a load-cell value
''' typed on NumPad (Tag 25) gives the channel's new gain from the gain and tonnage the page shows
''' (load cell x gain / tonnage, one more decimal below a fifth of capacity); an entry reading
''' zero (00) is refused.
''' </summary>
Public Class CalibrationTests

    <Fact>
    Public Sub A_load_cell_value_gives_the_new_gain_and_zero_is_refused()
        Dim main = StartMain()
        Login("m")
        Press.Stroke()
        Dim configure = ShowConfigure()
        ClickOn(configure.btnCalibrate)
        ClickOn(configure.btnShowGain)
        Dim tons = TestSupport.Tons(1)
        Assert.True(WaitFor(Function() configure.txtLRtonnage.Text = tons And Val(configure.txtLRGain.Text) > 0, 5), "CH1 shows " & tons)
        Dim typeLoadCell = Sub(keys As Func(Of ZenleTro.NumPad, Button())) TypeOnNumPad(configure.txtLRLoad_Cell, keys)

        typeLoadCell(Function(pad) {pad.btn5, pad.btn0, pad.btn0, pad.btnEnter})
        Dim gain = OnUi(Function() Val(configure.txtLRGain.Text))
        Dim newGain = Math.Round(500 * gain / Val(tons), 2).ToString()
        Assert.Equal(newGain, OnUi(Function() configure.NewGainCh1.Text))

        Assert.Contains("Cannot Be Zero", Answer(Sub() typeLoadCell(Function(pad) {pad.btn0, pad.btn0, pad.btnEnter}), "OK"))
        Assert.Equal(newGain, OnUi(Function() configure.NewGainCh1.Text))
    End Sub

End Class
