''' <summary>
''' Buttons that had no handler: Setpoints Apply and the Signature cursor step, used as a click
''' would use them on the program's own screens.
''' </summary>
Public Class HandlerTests

    <Fact>
    Public Sub An_applied_high_percentage_reaches_the_monitor()
        Dim main = StartMain()
        Login("s")
        OnUi(Sub() main.btnSetpoints.PerformClick())
        Dim sp = Screen(Of ZenleTro.Setpoints)()
        ' The monitor sets the setpoints itself (autoset), so its high % is what the user enters.
        ClickOn(sp.txtHighP_CH0)                           ' opens PercentPad on the field
        OnUi(Sub()
                 Dim pad = ZenleTro.My.MyProject.Forms.PercentPad
                 For Each key In {pad.btnClr, pad.btn2, pad.btn0, pad.btnEnter}
                     key.PerformClick()
                 Next
             End Sub)
        ' No job is loaded in the test run, so the setpoints go to the monitor only.
        Assert.Contains("No job loaded", Answer(Sub() sp.btnApply.PerformClick(), "OK"))

        ' Row 16: high % in the high byte.
        Assert.True(WaitUntil(Function() Reg(0, 16) >> 8 = 20, 5))
    End Sub

    <Fact>
    Public Sub Minus10_moves_the_signature_cursor_back_ten_degrees()
        Dim main = StartMain()
        OnUi(Sub() main.btnSignature.PerformClick())
        Dim sig = Screen(Of ZenleTro.Signature)()
        Dim steps = OnUi(Function()
                             sig.btnDegreePlus10.PerformClick()
                             Dim before = sig.trkBarCursor.Value
                             sig.btnDegreeMinus10.PerformClick()
                             Return {before, sig.trkBarCursor.Value}
                         End Function)

        Assert.Equal(steps(0) - 10, steps(1))
    End Sub
End Class
