' Handles three operator buttons on the tonnage form by changing shared flags and restyling the
' display bars. The learn button reads Monitor_Mode(9) to decide whether to start or cancel a
' benchmark for the job named in Main.txtJobName. It writes the result to the monitor window and
' the log, then sets the paired Write_bits(3) and Write_bits(4) flags. The zero button only raises
' Write_bits(20). The reverse button flips bReverse and then redraws the caps and bar windows to
' match it, so the look of the bars always follows that flag.
Partial Public Class Tonnage
    Inherits System.Windows.Forms.Form

#Region "Tonnage Controls"

    'LEARN MODE BUTTON
    Private Sub btnLearn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLearn.Click
        Try
            ' The same button both starts and cancels. When Monitor_Mode(9) is clear, the user is
            ' asked to confirm a new benchmark; when it is set, the cancel branch runs straight
            ' away with no prompt.
            If Not Monitor_Mode(9) Then
                If Language = "English" Then
                    Result = MessageBox.Show("Learn New Benchmark For Job " + Main.txtJobName.Text, "Learn Mode", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ElseIf Language = "Espanol" Then
                    Result = MessageBox.Show("Modo nuevo de referencia para el trabajo " + Main.txtJobName.Text, "Modo de aprendizaje", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Else
                    Result = MessageBox.Show("Learn New Benchmark For Job " + Main.txtJobName.Text, "Learn Mode", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                End If
                ' Answering No leaves Write_bits and the logs untouched, so nothing changes on the
                ' form.
                If Result = Windows.Forms.DialogResult.Yes Then
                    If Language = "English" Then
                        Write_Monitor_Window("Learning New Benchmark For Job " & Main.txtJobName.Text)
                        Write_Log("Learning New Benchmark For Job " & Main.txtJobName.Text)
                    ElseIf Language = "Espanol" Then
                        Write_Monitor_Window("Aprendiendo del nuevo punto de referencia para el trabajo " & Main.txtJobName.Text)
                        Write_Log("Aprendiendo del nuevo punto de referencia para el trabajo " & Main.txtJobName.Text)
                    Else
                        Write_Monitor_Window("Learning New Benchmark For Job " & Main.txtJobName.Text)
                        Write_Log("Learning New Benchmark For Job " & Main.txtJobName.Text)
                    End If
                    ' Bits 4 and 3 are always set as a mutually exclusive pair. Here learning
                    ' gives 4 = False and 3 = True, and the cancel branch gives the reverse, 4 =
                    ' True and 3 = False.
                    Write_bits(4) = False
                    Write_bits(3) = True
                End If
            Else
                If Language = "English" Then
                    Write_Monitor_Window("Learning New Benchmark For Job " & Main.txtJobName.Text & " Cancelled")
                    Write_Log("Learning New Benchmark For Job " & Main.txtJobName.Text & " Cancelled")
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Aprendiendo del nuevo punto de referencia para el trabajo " & Main.txtJobName.Text & " Cancelado")
                    Write_Log("Aprendiendo del nuevo punto de referencia para el trabajo " & Main.txtJobName.Text & " Cancelado")
                Else
                    Write_Monitor_Window("Learning New Benchmark For Job " & Main.txtJobName.Text & " Cancelled")
                    Write_Log("Learning New Benchmark For Job " & Main.txtJobName.Text & " Cancelled")
                End If
                Write_bits(4) = True
                Write_bits(3) = False
            End If
        Catch ex As Exception
            ' Errors are shown in full in a message box and are not rethrown, so the click handler
            ' returns normally after reporting.
            MsgBox(ex.ToString())
        End Try
    End Sub

    'ZERO DISPLAY BUTTON
    Private Sub btnZeroDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZeroDisplay.Click
        Try
            ' This only raises the flag. Nothing in this file sets it back to False.
            Write_bits(20) = True
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try
    End Sub


    'REVERSE DISPLAY BUTTON
    Private Sub btnReverse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReverse.Click
        Try
            ' This is a simple toggle. A first click sets bReverse to True, and a second click
            ' sets it back to False.
            If Not bReverse Then
                bReverse = True
            Else
                bReverse = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString())
        End Try

        'CHANGING CAP AND WINDOW BARS UPON REVERSE SELECTION
        If bReverse Then
            'Tons Training Bar Caps
            barCap_LR.Visible = False
            ' The styling below sits outside the Try block and depends only on the current
            ' bReverse value. When reversed, all caps are hidden and the windows turn magenta;
            ' otherwise the caps are shown and the windows are lime green.
            barCap_RR.Visible = False
            barCap_LF.Visible = False
            barCap_RF.Visible = False

            'Tons Training Bar Windows
            barWindow_LR.BackColor = Color.Magenta
            barWindow_RR.BackColor = Color.Magenta
            barWindow_LF.BackColor = Color.Magenta
            barWindow_RF.BackColor = Color.Magenta


            'COG CH1,2,3,4,6,7,8,9 BAR Caps
            barCap_CH1.Visible = False
            ' Channel 5 has no cap or window here in either branch, so its bar keeps whatever
            ' style it already has.
            barCap_CH2.Visible = False
            barCap_CH3.Visible = False
            barCap_CH4.Visible = False
            barCap_CH6.Visible = False
            barCap_CH7.Visible = False
            barCap_CH8.Visible = False
            barCap_CH9.Visible = False

            'COG CH1,2,3,4,6,7,8,9 Bar Windows
            barWindow_CH1.BackColor = Color.Magenta
            barWindow_CH2.BackColor = Color.Magenta
            barWindow_CH3.BackColor = Color.Magenta
            barWindow_CH4.BackColor = Color.Magenta
            barWindow_CH6.BackColor = Color.Magenta
            barWindow_CH7.BackColor = Color.Magenta
            barWindow_CH8.BackColor = Color.Magenta
            barWindow_CH9.BackColor = Color.Magenta
        Else
            'Tons Training Bar Caps
            barCap_LR.Visible = True
            ' This branch restores the normal look. Every control hidden or recoloured in the
            ' reversed branch is set back here, so clicking twice returns the bars to their
            ' starting style.
            barCap_RR.Visible = True
            barCap_LF.Visible = True
            barCap_RF.Visible = True

            'Tons Training Bar Windows
            barWindow_LR.BackColor = Color.LimeGreen
            barWindow_RR.BackColor = Color.LimeGreen
            barWindow_LF.BackColor = Color.LimeGreen
            barWindow_RF.BackColor = Color.LimeGreen

            'COG CH1,2,3,4,6,7,8,9 BAR Caps
            barCap_CH1.Visible = True
            barCap_CH2.Visible = True
            barCap_CH3.Visible = True
            barCap_CH4.Visible = True
            barCap_CH6.Visible = True
            barCap_CH7.Visible = True
            barCap_CH8.Visible = True
            barCap_CH9.Visible = True

            'COG CH1,2,3,4,6,7,8,9 Bar Windows
            barWindow_CH1.BackColor = Color.LimeGreen
            barWindow_CH2.BackColor = Color.LimeGreen
            barWindow_CH3.BackColor = Color.LimeGreen
            barWindow_CH4.BackColor = Color.LimeGreen
            barWindow_CH6.BackColor = Color.LimeGreen
            barWindow_CH7.BackColor = Color.LimeGreen
            barWindow_CH8.BackColor = Color.LimeGreen
            barWindow_CH9.BackColor = Color.LimeGreen
        End If

    End Sub

#End Region

End Class
