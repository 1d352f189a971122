' Event handlers for the Configure form apply the operator's choices from its settings controls.
' Most handlers follow one path: read the control's new state, write a message in the current
' Language to the monitor window and the log, then call WriteSoftwareINI to persist the settings.
' The channel-count and window-mode handlers also change shared state (Write_Map, Write_bits,
' iNum_Channels, Software_Window_Appearance and the resize flags) and reshape the Main form
' directly, then only recommend a restart. When Language is neither "English" nor "Espanol", the
' handlers fall back to the English text.
Partial Public Class Configure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Selects the 8-channel setting. It builds a new enable word from the current map word, stages
    ''' it in Write_Map and raises Write_bits(37). It then enables the capacity boxes, updates the
    ''' channel count and the tabs on Main, and reports the change.
    ''' </summary>
    Private Sub btnChannels8_Click(sender As System.Object, e As System.EventArgs) Handles btnChannels8.Click
        Try


            ' The four channel buttons work as one exclusive group, so the orange highlight moves
            ' to this button and the other three are reset to WhiteSmoke.
            btnChannels2.BackColor = Color.WhiteSmoke
            btnChannels4.BackColor = Color.WhiteSmoke
            btnChannels6.BackColor = Color.WhiteSmoke
            btnChannels8.BackColor = Color.Orange

            Dim enable_bits As Integer
            ' intValue starts at 0. This value is only kept if neither map read below assigns it,
            ' so the mask step still gets a defined number.
            Dim intValue As Integer = 0
            enable_bits = 0
            ' bRev2 picks which map element holds the enable word: index 7 when set, index 0
            ' otherwise. The write below uses the same index, so the word is read from and staged
            ' to the matching slot.
            If bRev2 Then
                intValue = Map(0, 7)
            Else
                intValue = Map(0, 0)
            End If
            ' Keeps only the low byte of the existing word and sets the byte above it to 9. For
            ' example, a map word of &H0345 gives &H45, and the result is &H945. Any bits above
            ' the low byte in the old value are discarded.
            enable_bits = &H900 + (intValue And &HFF)
            If bRev2 Then
                ' The new word is staged in Write_Map first and Write_bits(37) is set afterwards.
                ' This order means the value is in place by the time the bit is raised.
                Write_Map(0, 7) = enable_bits
            Else
                Write_Map(0, 0) = enable_bits
            End If
            Write_bits(37) = True

            ' All ten capacity boxes, txtCap0 through txtCap9, are enabled, and the inner capacity
            ' group is shown.
            txtCap0.Enabled = True
            txtCap1.Enabled = True
            txtCap2.Enabled = True
            txtCap3.Enabled = True
            txtCap4.Enabled = True
            txtCap5.Enabled = True
            txtCap6.Enabled = True
            txtCap7.Enabled = True
            txtCap8.Enabled = True
            txtCap9.Enabled = True
            grpCap_Inner.Visible = True
            ' The value stored in iNum_Channels and passed to Main.Update_TabControls is 9, while
            ' the messages report 8 monitored channels.
            iNum_Channels = 9
            Main.Update_TabControls(9)
            ' The Language string selects the message text, and any value other than "English" or
            ' "Espanol" gets the English wording.
            If Language = "English" Then
                Write_Monitor_Window("Number of monitored channels changed to 8")
                Write_Log("Number of monitored channels changed to 8")

                ' The dialog only advises a restart. The map and UI changes made above are already
                ' in effect whether or not the user restarts.
                MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Monitored Channels Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Numero de canales monitoredos cambiados a 8")
                Write_Log("Numero de canales monitoredos cambiados a 8")

                MessageBox.Show("Se recomienda reestrablecer TalsaRo ahora", "Canales de monitoreo cambiados", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                Write_Monitor_Window("Number of monitored channels changed to 8")
                Write_Log("Number of monitored channels changed to 8")

                MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Monitored Channels Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End If
        Catch ex As Exception
            ' Any exception from the steps above is shown as text in a message box. Steps that ran
            ' before the failure, such as button colours or staged map writes, are not undone.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' In WinForms, a CheckBox with AutoCheck toggles Checked before raising Click, so Checked here
    ''' is already the new state. The same holds for the other check-box handlers below.
    ''' </summary>
    Private Sub chkEnableVirtualKeypad_Click(sender As System.Object, e As System.EventArgs) Handles chkEnableVirtualKeypad.Click
        If chkEnableVirtualKeypad.Checked Then
            If Language = "English" Then
                Write_Monitor_Window("Virtual keypad enabled")
                Write_Log("Virtual keypad enabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Teclado virtual habilitado")
                Write_Log("Teclado virtual habilitado")
            Else
                Write_Monitor_Window("Virtual keypad enabled")
                Write_Log("Virtual keypad enabled")
            End If
        Else
            If Language = "English" Then
                Write_Monitor_Window("Virtual keypad disabled")
                Write_Log("Virtual keypad disabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Teclado virtual deshabilitado")
                Write_Log("Teclado virtual deshabilitado")
            Else
                Write_Monitor_Window("Virtual keypad disabled")
                Write_Log("Virtual keypad disabled")
            End If
        End If
        ' The handler stores no setting of its own, so persisting the new state is left entirely
        ' to WriteSoftwareINI. It runs after logging, on both the enable and disable paths.
        WriteSoftwareINI()
    End Sub

    ''' <summary>
    ''' Same pattern as the virtual keypad handler: log the new Checked state in the current
    ''' Language, then persist it with WriteSoftwareINI.
    ''' </summary>
    Private Sub chkSetupDataEntry_Click(sender As System.Object, e As System.EventArgs) Handles chkSetupDataEntry.Click
        If chkSetupDataEntry.Checked Then
            If Language = "English" Then
                Write_Monitor_Window("Setup data entry enabled")
                Write_Log("Setup data entry enabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Entrada de datos de ajuste habilitada")
                Write_Log("Entrada de datos de ajuste habilitada")
            Else
                Write_Monitor_Window("Setup data entry enabled")
                Write_Log("Setup data entry enabled")
            End If
        Else
            If Language = "English" Then
                Write_Monitor_Window("Setup data entry disabled")
                Write_Log("Setup data entry disabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Entrada de datos de ajuste deshabilitada")
                Write_Log("Entrada de datos de ajuste deshabilitada")
            Else
                Write_Monitor_Window("Setup data entry disabled")
                Write_Log("Setup data entry disabled")
            End If
        End If
        WriteSoftwareINI()
    End Sub

    ''' <summary>
    ''' Logs whether operators may reset alarms, then persists the setting.
    ''' </summary>
    Private Sub chkOperatorResetAlarms_Click(sender As System.Object, e As System.EventArgs) Handles chkOperatorResetAlarms.Click
        If chkOperatorResetAlarms.Checked Then
            If Language = "English" Then
                Write_Monitor_Window("Operator reset alarms enabled")
                Write_Log("Operator reset alarms enabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Reset de alarmas de operador habilitadas")
                Write_Log("Reset de alarmas de operador habilitadas")
            Else
                Write_Monitor_Window("Operator reset alarms enabled")
                Write_Log("Operator reset alarms enabled")
            End If
        Else
            If Language = "English" Then
                Write_Monitor_Window("Operator reset alarms disabled")
                Write_Log("Operator reset alarms disabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Reset de alarmas de operador deshabilitadas")
                Write_Log("Reset de alarmas de operador deshabilitadas")
            Else
                Write_Monitor_Window("Operator reset alarms disabled")
                Write_Log("Operator reset alarms disabled")
            End If
        End If
        WriteSoftwareINI()
    End Sub

    ''' <summary>
    ''' Logs whether alarms can be reset without a password, then persists the setting.
    ''' </summary>
    Private Sub chkResetAlarmsPass_Click(sender As System.Object, e As System.EventArgs) Handles chkResetAlarmsPass.Click
        If chkResetAlarmsPass.Checked Then
            If Language = "English" Then
                Write_Monitor_Window("Reset alarms without password enabled")
                Write_Log("Reset alarms without password enabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Reset de alarmas sin password habilitadas")
                Write_Log("Reset de alarmas sin password habilitadas")
            Else
                Write_Monitor_Window("Reset alarms without password enabled")
                Write_Log("Reset alarms without password enabled")
            End If
        Else
            If Language = "English" Then
                Write_Monitor_Window("Reset alarms without password disabled")
                Write_Log("Reset alarms without password disabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Reset de alarmas sin password deshabilitadas")
                Write_Log("Reset de alarmas sin password deshabilitadas")
            Else
                Write_Monitor_Window("Reset alarms without password disabled")
                Write_Log("Reset alarms without password disabled")
            End If
        End If
        WriteSoftwareINI()
    End Sub

    ''' <summary>
    ''' Unlike its neighbours, this handler has no Language branch, so the English text is written
    ''' for every language before the settings are saved.
    ''' </summary>
    Private Sub chkExitWoutPwd_Click(sender As System.Object, e As System.EventArgs) Handles chkExitWoutPwd.Click
        If chkExitWoutPwd.Checked Then
            Write_Monitor_Window("Exit without password enabled")
            Write_Log("Exit without password enabled")
        Else
            Write_Monitor_Window("Exit without password disabled")
            Write_Log("Exit without password disabled")
        End If
        WriteSoftwareINI()
    End Sub

    ''' <summary>
    ''' Logs and persists the external-job setting. It then switches Main.tmrINICheck to match the
    ''' check box, so the timer runs only while the option is checked.
    ''' </summary>
    Private Sub chkExternalJob_Click(sender As System.Object, e As System.EventArgs) Handles chkExternalJob.Click
        If chkExternalJob.Checked Then
            If Language = "English" Then
                Write_Monitor_Window("External job application enabled")
                Write_Log("External job application enabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Aplicacion de tarea externa habilitada")
                Write_Log("Aplicacion de tarea externa habilitada")
            Else
                Write_Monitor_Window("External job application enabled")
                Write_Log("External job application enabled")
            End If
        Else
            If Language = "English" Then
                Write_Monitor_Window("External job application disabled")
                Write_Log("External job application disabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Aplicacion de tarea externa deshabilitada")
                Write_Log("Aplicacion de tarea externa deshabilitada")
            Else
                Write_Monitor_Window("External job application disabled")
                Write_Log("External job application disabled")
            End If
        End If
        WriteSoftwareINI()
        ' The timer is toggled after WriteSoftwareINI. Any tick that follows an enable therefore
        ' happens after the new setting has been written.
        If chkExternalJob.Checked Then
            Main.tmrINICheck.Enabled = True
        Else
            Main.tmrINICheck.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' All three Language branches write identical English text, so Spanish users also see the
    ''' English message.
    ''' </summary>
    Private Sub chkSerialJob_Click(sender As System.Object, e As System.EventArgs) Handles chkSerialJob.Click
        If chkSerialJob.Checked Then
            If Language = "English" Then
                Write_Monitor_Window("Remote job load enabled")
                Write_Log("Remote job load enabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Remote job load enabled")
                Write_Log("Remote job load enabled")
            Else
                Write_Monitor_Window("Remote job load enabled")
                Write_Log("Remote job load enabled")
            End If
        Else
            If Language = "English" Then
                Write_Monitor_Window("Remote job load disabled")
                Write_Log("Remote job load disabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Remote job load disabled")
                Write_Log("Remote job load disabled")
            Else
                Write_Monitor_Window("Remote job load disabled")
                Write_Log("Remote job load disabled")
            End If
        End If
        WriteSoftwareINI()
    End Sub

    ''' <summary>
    ''' Updates Software_Window_On_Top from the check box and applies it to Main.TopMost at once, so
    ''' the change takes effect without a restart before the setting is persisted.
    ''' </summary>
    Private Sub cbKeepOnTop_Click(sender As System.Object, e As System.EventArgs) Handles cbKeepOnTop.Click
        If cbKeepOnTop.Checked Then
            Software_Window_On_Top = True
        Else
            Software_Window_On_Top = False
        End If
        Main.TopMost = Software_Window_On_Top
        WriteSoftwareINI()
    End Sub

    ''' <summary>
    ''' Switches Main to borderless full-screen mode. The early exit means clicking the
    ''' already-active mode does nothing: no log entry, no INI write and no restart prompt.
    ''' </summary>
    Private Sub rbWinFullScreen_Click(sender As System.Object, e As System.EventArgs) Handles rbWinFullScreen.Click
        If Software_Window_Appearance = "FullScreen" Then
            Exit Sub
        End If
        If Language = "English" Then
            Write_Monitor_Window("Full screen mode enabled")
            Write_Log("Full screen mode enabled")
        ElseIf Language = "Espanol" Then
            Write_Monitor_Window("Modo de pantalla completa activado")
            Write_Log("Modo de pantalla completa activado")
        Else
            Write_Monitor_Window("Full screen mode enabled")
            Write_Log("Full screen mode enabled")
        End If
        Software_Window_Appearance = "FullScreen"
        ' bUseSizeIni is cleared because full-screen mode takes its size from the screen rather
        ' than from a saved size.
        bFullScreen = True
        bUseSizeIni = False
        WriteSoftwareINI()
        ' Scale factors are taken from the current client size before the window is maximized. For
        ' example, a 1920-pixel-wide screen and a 1280-pixel client give 1.5. VB's / operator
        ' divides in floating point, so the fraction is kept before assignment.
        xResizeFS = Screen.PrimaryScreen.Bounds.Width / Main.ClientSize.Width
        yResizeFS = Screen.PrimaryScreen.Bounds.Height / Main.ClientSize.Height

        ' The window is set to Normal before the border is removed and then re-maximized. This
        ' makes the maximized size apply to the borderless window, so it covers the whole primary
        ' screen.
        Main.WindowState = FormWindowState.Normal
        Main.TopMost = Software_Window_On_Top
        Main.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Main.WindowState = FormWindowState.Maximized

        ' FormBorderStyle.None removes the title bar and its buttons, so Main's own exit and
        ' minimize buttons are shown in their place.
        Main.btnExit.Visible = True
        Main.btnMinimize.Visible = True

        ' Main redraws at the new size first, and then the restart advice is shown.
        Main.Refresh_Screen()
        If Language = "English" Then
            MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Screen Mode Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Language = "Espanol" Then
            MessageBox.Show("Se recomienda reestrablecer TalsaRo ahora", "Modo de pantalla cambia", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Screen Mode Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Switches Main to a normal sizable window. As with the other modes, re-selecting the current
    ''' mode returns immediately.
    ''' </summary>
    Private Sub rbWinNormal_Click(sender As System.Object, e As System.EventArgs) Handles rbWinNormal.Click
        If Software_Window_Appearance = "Normal" Then
            Exit Sub
        End If
        If Language = "English" Then
            Write_Monitor_Window("Normal screen mode enabled")
            Write_Log("Normal screen mode enabled")
        ElseIf Language = "Espanol" Then
            Write_Monitor_Window("Modo de pantalla normal habilitado")
            Write_Log("Modo de pantalla normal habilitado")
        Else
            Write_Monitor_Window("Normal screen mode enabled")
            Write_Log("Normal screen mode enabled")
        End If
        Software_Window_Appearance = "Normal"
        bFullScreen = False
        ' Normal mode does not restore a saved size, so bUseSizeIni stays False.
        bUseSizeIni = False
        WriteSoftwareINI()

        ' The sizable border brings back the system title bar, so the custom exit and minimize
        ' buttons are hidden again.
        Main.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        Main.WindowState = FormWindowState.Normal
        Main.TopMost = Software_Window_On_Top

        Main.btnExit.Visible = False
        Main.btnMinimize.Visible = False

        ' Resizing runs first, and the resulting client size is then recorded as both the resize
        ' baseline and the last known size. Later size changes are measured from this new window
        ' rather than from the full-screen one.
        Main.Resize_Screen_Now(False)
        Resize_Start_Width = Main.ClientSize.Width
        Resize_Start_Height = Main.ClientSize.Height
        Last_Main_Width = Main.ClientSize.Width
        Last_Main_Height = Main.ClientSize.Height

        If Language = "English" Then
            MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Screen Mode Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Language = "Espanol" Then
            MessageBox.Show("Se recomienda reestrablecer TalsaRo ahora", "Modo de pantalla cambia", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Screen Mode Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Switches Main to a fixed, borderless window whose size and position are saved. bUseSizeIni
    ''' is set to True so that the saved size is used.
    ''' </summary>
    Private Sub rbWinFixed_Click(sender As System.Object, e As System.EventArgs) Handles rbWinFixed.Click
        If Software_Window_Appearance = "Fixed" Then
            Exit Sub
        End If
        If Language = "English" Then
            Write_Monitor_Window("Fixed screen mode enabled")
            Write_Log("Fixed screen mode enabled")
        ElseIf Language = "Espanol" Then
            Write_Monitor_Window("Modo de pantalla fijo habilitado")
            Write_Log("Modo de pantalla fijo habilitado")
        Else
            Write_Monitor_Window("Fixed screen mode enabled")
            Write_Log("Fixed screen mode enabled")
        End If
        Software_Window_Appearance = "Fixed"
        bFullScreen = False
        bUseSizeIni = True
        WriteSoftwareINI()
        ' The resize baseline is captured from the current client size before the size and
        ' position are written and before the border is removed.
        Resize_Start_Width = Main.ClientSize.Width
        Resize_Start_Height = Main.ClientSize.Height

        ' Size and position are saved while the window is still in its current state, before it is
        ' forced back to Normal and made borderless.
        Main.WriteSizeANDPositionINI()
        Main.WindowState = FormWindowState.Normal
        Main.FormBorderStyle = Windows.Forms.FormBorderStyle.None

        ' With no border, Main's own exit and minimize buttons are needed, and the keep-on-top
        ' setting is reapplied before the screen is resized.
        Main.btnExit.Visible = True
        Main.btnMinimize.Visible = True
        Main.TopMost = Software_Window_On_Top
        Main.Resize_Screen_Now(False)

        If Language = "English" Then
            MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Screen Mode Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ElseIf Language = "Espanol" Then
            MessageBox.Show("Se recomienda reestrablecer TalsaRo ahora", "Modo de pantalla cambia", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "Screen Mode Changed", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

    ''' <summary>
    ''' Logs whether data logging is on, in the current Language, then persists the setting with
    ''' WriteSoftwareINI.
    ''' </summary>
    Private Sub chkDataLogging_Click(sender As System.Object, e As System.EventArgs) Handles chkDataLogging.Click
        If chkDataLogging.Checked Then
            If Language = "English" Then
                Write_Monitor_Window("Data-logging enabled")
                Write_Log("Data-logging enabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Registro de datos habilitado")
                Write_Log("Registro de datos habilitado")
            Else
                Write_Monitor_Window("Data-logging enabled")
                Write_Log("Data-logging enabled")
            End If
        Else
            If Language = "English" Then
                Write_Monitor_Window("Data-logging disabled")
                Write_Log("Data-logging disabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Registro de datos deshabilitado")
                Write_Log("Registro de datos deshabilitado")
            Else
                Write_Monitor_Window("Data-logging disabled")
                Write_Log("Data-logging disabled")
            End If
        End If
        WriteSoftwareINI()
    End Sub

    ''' <summary>
    ''' Every KeyPress on the channel 0 label box turns it yellow to mark an unsaved edit. Keys that
    ''' raise no KeyPress, such as Delete, do not. Pressing Enter (character 13) saves the settings,
    ''' turns the box white again and logs the label text as it stands.
    ''' </summary>
    Private Sub txtChannel0_Label_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtChannel0_Label.KeyPress
        txtChannel0_Label.BackColor = Color.Yellow
        If Asc(e.KeyChar) = 13 Then
            WriteSoftwareINI()

            txtChannel0_Label.BackColor = Color.White
            ' Setting Handled stops the Enter character from being processed by the single-line
            ' text box, so the default beep does not sound.
            e.Handled = True
            If Language = "English" Then
                Write_Monitor_Window("Channel 0 label changed to " & txtChannel0_Label.Text)
                Write_Log("Channel 0 label changed to " & txtChannel0_Label.Text)
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Canal 0 etiqueta cambiada a " & txtChannel0_Label.Text)
                Write_Log("Canal 0 etiqueta cambiada a " & txtChannel0_Label.Text)
            Else
                Write_Monitor_Window("Channel 0 label changed to " & txtChannel0_Label.Text)
                Write_Log("Channel 0 label changed to " & txtChannel0_Label.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same edit-and-Enter pattern as channel 0, applied to the channel 1 label box.
    ''' </summary>
    Private Sub txtChannel1_Label_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtChannel1_Label.KeyPress
        txtChannel1_Label.BackColor = Color.Yellow
        If Asc(e.KeyChar) = 13 Then
            WriteSoftwareINI()

            txtChannel1_Label.BackColor = Color.White
            e.Handled = True
            If Language = "English" Then
                Write_Monitor_Window("Channel 1 label changed to " & txtChannel1_Label.Text)
                Write_Log("Channel 1 label changed to " & txtChannel1_Label.Text)
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Canal 1 etiqueta cambiada a " & txtChannel1_Label.Text)
                Write_Log("Canal 1 etiqueta cambiada a " & txtChannel1_Label.Text)
            Else
                Write_Monitor_Window("Channel 1 label changed to " & txtChannel1_Label.Text)
                Write_Log("Channel 1 label changed to " & txtChannel1_Label.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same edit-and-Enter pattern as channel 0, applied to the channel 2 label box.
    ''' </summary>
    Private Sub txtChannel2_Label_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtChannel2_Label.KeyPress
        txtChannel2_Label.BackColor = Color.Yellow
        If Asc(e.KeyChar) = 13 Then
            WriteSoftwareINI()

            txtChannel2_Label.BackColor = Color.White
            e.Handled = True
            If Language = "English" Then
                Write_Monitor_Window("Channel 2 label changed to " & txtChannel2_Label.Text)
                Write_Log("Channel 2 label changed to " & txtChannel2_Label.Text)
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Canal 2 etiqueta cambiada a " & txtChannel2_Label.Text)
                Write_Log("Canal 2 etiqueta cambiada a " & txtChannel2_Label.Text)
            Else
                Write_Monitor_Window("Channel 2 label changed to " & txtChannel2_Label.Text)
                Write_Log("Channel 2 label changed to " & txtChannel2_Label.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same edit-and-Enter pattern as channel 0, applied to the channel 3 label box. The logged
    ''' text is read after WriteSoftwareINI runs, so it is the label that was just saved.
    ''' </summary>
    Private Sub txtChannel3_Label_KeyPress(sender As System.Object, e As System.Windows.Forms.KeyPressEventArgs) Handles txtChannel3_Label.KeyPress
        txtChannel3_Label.BackColor = Color.Yellow
        If Asc(e.KeyChar) = 13 Then
            WriteSoftwareINI()

            txtChannel3_Label.BackColor = Color.White
            e.Handled = True
            If Language = "English" Then
                Write_Monitor_Window("Channel 3 label changed to " & txtChannel3_Label.Text)
                Write_Log("Channel 3 label changed to " & txtChannel3_Label.Text)
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Canal 3 etiqueta cambiada a " & txtChannel3_Label.Text)
                Write_Log("Canal 3 etiqueta cambiada a " & txtChannel3_Label.Text)
            Else
                Write_Monitor_Window("Channel 3 label changed to " & txtChannel3_Label.Text)
                Write_Log("Channel 3 label changed to " & txtChannel3_Label.Text)
            End If
        End If
    End Sub
End Class
