''' <summary>
''' Turns operator clicks on the checkout screen into requests by setting flags in the shared
''' Write_bits array and, for test buttons, a function code in CheckoutFunction. No handler here
''' sends anything itself, so whatever reads those flags must pick them up later. Test and output
''' requests are skipped while Commerror is set. The exit and clear-memory handlers leave checkout
''' through Main and then re-enable Main's navigation buttons and Panel1.
''' </summary>
Public Class Alnolor_Checkout

    Private Sub Alnolor_Checkout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the Form Mouse Down Event Handler.
        AddHandler Me.MouseDown, AddressOf MouseDownHandling
        ' Set the Mouse Down Event Handler for all forms objects that can use the Event.
        MouseDownSetting(Me)
    End Sub

    Private Sub btnTrackMode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrackMode.Click
        ' bCaptureMode(1) picks the flag: bit 8 when True, bit 7 when False. The handler does not
        ' change bCaptureMode itself.
        If bCaptureMode(1) Then
            Write_bits(8) = True
        Else
            Write_bits(7) = True
        End If
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' These are the same two bits btn_Stop raises. They are set before Exit_Alnolor_Checkout,
        ' so the request is queued before checkout is left.
        Write_bits(62) = True
        Write_bits(63) = True
        Main.Exit_Alnolor_Checkout()
        ' Main's controls are re-enabled only after Exit_Alnolor_Checkout returns, so they stay
        ' disabled if that call throws.
        Main.btnLogin.Enabled = True
        Main.btnConfigure.Enabled = True
        Main.btnSetpoints.Enabled = True
        Main.btnStatistics.Enabled = True
        Main.btnSignature.Enabled = True
        Main.btnMaximizer.Enabled = True
        Main.btnTonnage.Enabled = True
        Main.Panel1.Enabled = True
    End Sub

    Private Sub btn_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Stop.Click
        Write_bits(62) = True
        Write_bits(63) = True
    End Sub

    Private Sub btn_UARTd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_UARTd.Click
        ' Each test button writes its own code (7 here, 8 UARTc, 9 RS485, 10 inputs, 11 outputs)
        ' before raising the common bit 61, so CheckoutFunction must be set first for bit 61 to go
        ' with the right test.
        If Not Commerror Then
            CheckoutFunction = 7
            Write_bits(61) = True
            ' Orange marks the request as sent; nothing in this form resets the color.
            btn_UARTd.BackColor = Color.Orange
        End If
    End Sub

    Private Sub btn_UARTc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_UARTc.Click
        If Not Commerror Then
            CheckoutFunction = 8
            Write_bits(61) = True
            btn_UARTc.BackColor = Color.Orange
        End If
    End Sub

    Private Sub btn_RS485_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_RS485.Click
        If Not Commerror Then
            CheckoutFunction = 9
            Write_bits(61) = True
            btn_RS485.BackColor = Color.Orange
        End If
    End Sub

    Private Sub btnClearMem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearMem.Click
        ' Same stop bits as btn_Stop plus bit 69, then the same exit sequence as btnExit; a change
        ' to the list of re-enabled Main controls belongs in both handlers.
        Write_bits(62) = True
        Write_bits(63) = True
        Write_bits(69) = True
        Main.Exit_Alnolor_Checkout()
        Main.btnLogin.Enabled = True
        Main.btnConfigure.Enabled = True
        Main.btnSetpoints.Enabled = True
        Main.btnStatistics.Enabled = True
        Main.btnSignature.Enabled = True
        Main.btnMaximizer.Enabled = True
        Main.btnTonnage.Enabled = True
        Main.Panel1.Enabled = True
    End Sub

    Private Sub btnInputsTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInputsTest.Click
        If Not Commerror Then
            CheckoutFunction = 10
            Write_bits(61) = True
            btnInputsTest.BackColor = Color.Orange
        End If
    End Sub

    Private Sub btnOutputsTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOutputsTest.Click
        If Not Commerror Then
            CheckoutFunction = 11
            Write_bits(61) = True
            btnOutputsTest.BackColor = Color.Orange
        End If
    End Sub

    Private Sub btnOUT1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOUT1.Click
        If Not Commerror Then
            ' Flips output index 0, e.g. False becomes True, then raises bit 73 whichever output
            ' changed.
            If CheckoutOutputs(0) Then
                CheckoutOutputs(0) = False
            Else
                CheckoutOutputs(0) = True
            End If
            Write_bits(73) = True
        End If
    End Sub

    Private Sub btnOUT2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOUT2.Click
        If Not Commerror Then
            ' Same toggle for index 1; bit 73 is shared with btnOUT1 and btnOUT3.
            If CheckoutOutputs(1) Then
                CheckoutOutputs(1) = False
            Else
                CheckoutOutputs(1) = True
            End If
            Write_bits(73) = True
        End If
    End Sub

    Private Sub btnOUT3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOUT3.Click
        If Not Commerror Then
            ' Index 2 is toggled the same way, and bit 73 is raised again.
            If CheckoutOutputs(2) Then
                CheckoutOutputs(2) = False
            Else
                CheckoutOutputs(2) = True
            End If
            Write_bits(73) = True
        End If
    End Sub

End Class
