' Handles editing on one part of a configuration form: channel labels, external application
' fields, capture position and time, the hardware address, baud rate choices and signature
' options. Each KeyPress handler turns its box yellow while typing and acts only when Enter
' (character code 13) arrives. It then either persists through WriteSoftwareINI or hands the value
' on through Write_Map and numbered Write_bits flags, turns the box white and echoes the change to
' Write_Monitor_Window and Write_Log. MouseDown handlers open the shared AlphaPad or NumPad when
' Software_Keypad is set, tagging it with a per-field number. Several handlers raise and lower the
' shared bBypass_Poll flag around data entry.
Partial Public Class Configure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every keystroke turns the box yellow, but nothing is saved until Enter. If the user types
    ''' and clicks away, this handler leaves the box yellow and writes nothing.
    ''' </summary>
    Private Sub txtChannel4_Label_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChannel4_Label.KeyPress
        ' set background color to indicate data entry
        txtChannel4_Label.BackColor = System.Drawing.Color.Yellow
        ' Asc of the key character selects the case, and only 13, the carriage return from Enter,
        ' is handled. Other keys fall through with e.Handled left False, so they are typed into
        ' the box normally.
        Select Case Asc(e.KeyChar)
            Case 13
                ' Persisting comes before the colour reset and the log lines, so the white
                ' background and the messages appear only after WriteSoftwareINI has returned.
                Call WriteSoftwareINI()
                txtChannel4_Label.BackColor = System.Drawing.Color.White
                ' Marking Enter as handled keeps the carriage return out of the text box.
                e.Handled = True
                ' Language is compared as an exact string. Any value other than "English" or
                ' "Espanol", including a different capitalisation, falls to the Else branch and
                ' gets the English text.
                If Language = "English" Then
                    ' The same text goes to the monitor window and to the log. For example, typing
                    ' Pump and pressing Enter records "Channel 4 label changed to Pump" in both.
                    Write_Monitor_Window("Channel 4 label changed to " & txtChannel4_Label.Text)
                    Write_Log("Channel 4 label changed to " & txtChannel4_Label.Text)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 4 etiqueta cambiada a " & txtChannel4_Label.Text)
                    Write_Log("Canal 4 etiqueta cambiada a " & txtChannel4_Label.Text)
                Else
                    Write_Monitor_Window("Channel 4 label changed to " & txtChannel4_Label.Text)
                    Write_Log("Channel 4 label changed to " & txtChannel4_Label.Text)
                End If


        End Select
    End Sub
    ''' <summary>
    ''' Same Enter-only commit as the channel 4 handler, bound to the channel 5 label box. The
    ''' messages differ only in the channel number.
    ''' </summary>
    Private Sub txtChannel5_Label_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChannel5_Label.KeyPress
        ' set background color to indicate data entry
        txtChannel5_Label.BackColor = System.Drawing.Color.Yellow
        Select Case Asc(e.KeyChar)
            Case 13
                Call WriteSoftwareINI()
                txtChannel5_Label.BackColor = System.Drawing.Color.White
                e.Handled = True
                ' As above, an unrecognised Language value falls through to the English messages.
                If Language = "English" Then
                    Write_Monitor_Window("Channel 5 label changed to " & txtChannel5_Label.Text)
                    Write_Log("Channel 5 label changed to " & txtChannel5_Label.Text)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 5 etiqueta cambiada a " & txtChannel5_Label.Text)
                    Write_Log("Canal 5 etiqueta cambiada a " & txtChannel5_Label.Text)
                Else
                    Write_Monitor_Window("Channel 5 label changed to " & txtChannel5_Label.Text)
                    Write_Log("Channel 5 label changed to " & txtChannel5_Label.Text)
                End If


        End Select
    End Sub
    ''' <summary>
    ''' Channel 6 label: same sequence of yellow while typing, then save, white, handled and log on
    ''' Enter.
    ''' </summary>
    Private Sub txtChannel6_Label_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChannel6_Label.KeyPress
        ' set background color to indicate data entry
        txtChannel6_Label.BackColor = System.Drawing.Color.Yellow
        Select Case Asc(e.KeyChar)
            Case 13
                Call WriteSoftwareINI()
                txtChannel6_Label.BackColor = System.Drawing.Color.White
                e.Handled = True
                If Language = "English" Then
                    Write_Monitor_Window("Channel 6 label changed to " & txtChannel6_Label.Text)
                    Write_Log("Channel 6 label changed to " & txtChannel6_Label.Text)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 6 etiqueta cambiada a " & txtChannel6_Label.Text)
                    Write_Log("Canal 6 etiqueta cambiada a " & txtChannel6_Label.Text)
                Else
                    Write_Monitor_Window("Channel 6 label changed to " & txtChannel6_Label.Text)
                    Write_Log("Channel 6 label changed to " & txtChannel6_Label.Text)
                End If


        End Select
    End Sub
    ''' <summary>
    ''' Channel 7 label, following the same save-then-report order as the other channel boxes.
    ''' </summary>
    Private Sub txtChannel7_Label_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChannel7_Label.KeyPress
        ' set background color to indicate data entry
        txtChannel7_Label.BackColor = System.Drawing.Color.Yellow
        Select Case Asc(e.KeyChar)
            Case 13
                Call WriteSoftwareINI()
                txtChannel7_Label.BackColor = System.Drawing.Color.White
                e.Handled = True
                If Language = "English" Then
                    Write_Monitor_Window("Channel 7 label changed to " & txtChannel7_Label.Text)
                    Write_Log("Channel 7 label changed to " & txtChannel7_Label.Text)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 7 etiqueta cambiada a " & txtChannel7_Label.Text)
                    Write_Log("Canal 7 etiqueta cambiada a " & txtChannel7_Label.Text)
                Else
                    Write_Monitor_Window("Channel 7 label changed to " & txtChannel7_Label.Text)
                    Write_Log("Channel 7 label changed to " & txtChannel7_Label.Text)
                End If


        End Select
    End Sub
    ''' <summary>
    ''' Channel 8 label, with the same three-way language branch where the Else branch repeats
    ''' English.
    ''' </summary>
    Private Sub txtChannel8_Label_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChannel8_Label.KeyPress
        ' set background color to indicate data entry
        txtChannel8_Label.BackColor = System.Drawing.Color.Yellow
        Select Case Asc(e.KeyChar)
            Case 13
                Call WriteSoftwareINI()
                txtChannel8_Label.BackColor = System.Drawing.Color.White
                e.Handled = True
                If Language = "English" Then
                    Write_Monitor_Window("Channel 8 label changed to " & txtChannel8_Label.Text)
                    Write_Log("Channel 8 label changed to " & txtChannel8_Label.Text)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 8 etiqueta cambiada a " & txtChannel8_Label.Text)
                    Write_Log("Canal 8 etiqueta cambiada a " & txtChannel8_Label.Text)
                Else
                    Write_Monitor_Window("Channel 8 label changed to " & txtChannel8_Label.Text)
                    Write_Log("Channel 8 label changed to " & txtChannel8_Label.Text)
                End If


        End Select
    End Sub
    ''' <summary>
    ''' Channel 9 label, the last of the channel label KeyPress handlers in this file.
    ''' </summary>
    Private Sub txtChannel9_Label_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtChannel9_Label.KeyPress
        ' set background color to indicate data entry
        txtChannel9_Label.BackColor = System.Drawing.Color.Yellow
        Select Case Asc(e.KeyChar)
            Case 13
                Call WriteSoftwareINI()
                txtChannel9_Label.BackColor = System.Drawing.Color.White
                e.Handled = True
                If Language = "English" Then
                    Write_Monitor_Window("Channel 9 label changed to " & txtChannel9_Label.Text)
                    Write_Log("Channel 9 label changed to " & txtChannel9_Label.Text)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 9 etiqueta cambiada a " & txtChannel9_Label.Text)
                    Write_Log("Canal 9 etiqueta cambiada a " & txtChannel9_Label.Text)
                Else
                    Write_Monitor_Window("Channel 9 label changed to " & txtChannel9_Label.Text)
                    Write_Log("Channel 9 label changed to " & txtChannel9_Label.Text)
                End If


        End Select
    End Sub
    ''' <summary>
    ''' The external application label commits the same way but has no language branch, so its
    ''' messages are always English.
    ''' </summary>
    Private Sub txtMaximizerLabel_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtMaximizerLabel.KeyPress
        ' set background color to indicate data entry
        txtMaximizerLabel.BackColor = System.Drawing.Color.Yellow
        Select Case Asc(e.KeyChar)
            Case 13
                Call WriteSoftwareINI()
                txtMaximizerLabel.BackColor = System.Drawing.Color.White
                e.Handled = True
                Write_Monitor_Window("External application label changed to " & txtMaximizerLabel.Text)
                Write_Log("External application label changed to " & txtMaximizerLabel.Text)

        End Select
    End Sub
    ''' <summary>
    ''' Opens the alphabetic pad seeded with the current text when Software_Keypad is on. The yellow
    ''' background is applied either way, so clicking marks the box as being edited even without a
    ''' pad.
    ''' </summary>
    Private Sub txtMaximizerLabel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtMaximizerLabel.MouseDown
        If Software_Keypad Then
            ' The pad is shown before its Tag and text are set. If the pad is already open, it is
            ' pointed at this field and its entry text is overwritten.
            AlphaPad.Show()
            ' Tag 1 is the value that sets this field apart from the others sharing the pad. The
            ' label boxes here use 1, 3 to 7 and 15 to 19, so a new field needs an unused number.
            AlphaPad.Tag = 1
            AlphaPad.txtEntry.Text = txtMaximizerLabel.Text
            ' Selecting all the seeded text means the first character typed replaces the old label
            ' rather than being appended to it.
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtMaximizerLabel.BackColor = System.Drawing.Color.Yellow
    End Sub
    ''' <summary>
    ''' Channel labels 0 to 4 use consecutive tags 3 to 7 with the same show, seed, select and raise
    ''' sequence.
    ''' </summary>
    Private Sub txtChannel0_Label_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtChannel0_Label.MouseDown
        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 3
            AlphaPad.txtEntry.Text = txtChannel0_Label.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtChannel0_Label.BackColor = System.Drawing.Color.Yellow
    End Sub
    ''' <summary>
    ''' Tag 4 for channel 1.
    ''' </summary>
    Private Sub txtChannel1_Label_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtChannel1_Label.MouseDown
        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 4
            AlphaPad.txtEntry.Text = txtChannel1_Label.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtChannel1_Label.BackColor = System.Drawing.Color.Yellow
    End Sub
    ''' <summary>
    ''' Tag 5 for channel 2.
    ''' </summary>
    Private Sub txtChannel2_Label_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtChannel2_Label.MouseDown
        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 5
            AlphaPad.txtEntry.Text = txtChannel2_Label.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtChannel2_Label.BackColor = System.Drawing.Color.Yellow
    End Sub
    ''' <summary>
    ''' Tag 6 for channel 3.
    ''' </summary>
    Private Sub txtChannel3_Label_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtChannel3_Label.MouseDown
        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 6
            AlphaPad.txtEntry.Text = txtChannel3_Label.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtChannel3_Label.BackColor = System.Drawing.Color.Yellow
    End Sub
    ''' <summary>
    ''' Tag 7 for channel 4, the end of the first consecutive run.
    ''' </summary>
    Private Sub txtChannel4_Label_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtChannel4_Label.MouseDown
        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 7
            AlphaPad.txtEntry.Text = txtChannel4_Label.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtChannel4_Label.BackColor = System.Drawing.Color.Yellow
    End Sub
    ''' <summary>
    ''' Channel 5 jumps to Tag 15, and channels 6 to 9 continue at 16 to 19, so the numbering is not
    ''' channel number plus a fixed offset across all ten.
    ''' </summary>
    Private Sub txtChannel5_Label_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtChannel5_Label.MouseDown
        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 15
            AlphaPad.txtEntry.Text = txtChannel5_Label.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtChannel5_Label.BackColor = System.Drawing.Color.Yellow
    End Sub
    Private Sub txtChannel6_Label_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtChannel6_Label.MouseDown
        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 16
            AlphaPad.txtEntry.Text = txtChannel6_Label.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtChannel6_Label.BackColor = System.Drawing.Color.Yellow
    End Sub
    Private Sub txtChannel7_Label_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtChannel7_Label.MouseDown
        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 17
            AlphaPad.txtEntry.Text = txtChannel7_Label.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtChannel7_Label.BackColor = System.Drawing.Color.Yellow
    End Sub
    Private Sub txtChannel8_Label_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtChannel8_Label.MouseDown
        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 18
            AlphaPad.txtEntry.Text = txtChannel8_Label.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtChannel8_Label.BackColor = System.Drawing.Color.Yellow
    End Sub
    Private Sub txtChannel9_Label_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtChannel9_Label.MouseDown
        If Software_Keypad Then
            AlphaPad.Show()
            AlphaPad.Tag = 19
            AlphaPad.txtEntry.Text = txtChannel9_Label.Text
            AlphaPad.txtEntry.SelectAll()
            AlphaPad.BringToFront()
        End If
        txtChannel9_Label.BackColor = System.Drawing.Color.Yellow
    End Sub

    ''' <summary>
    ''' Its whole effect is to raise SerialSendTimerSet. Nothing in this file lowers it again.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        SerialSendTimerSet = True
    End Sub

    ''' <summary>
    ''' TrapKey's result decides first whether the typed key is swallowed. For Enter, Handled is
    ''' then forced to True regardless of what TrapKey returned.
    ''' </summary>
    Private Sub AddressOfSlimtxt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles AddressOfSlimtxt.KeyPress
        e.Handled = TrapKey((Asc(e.KeyChar)))
        '--- Set background color to indicate data entry
        AddressOfSlimtxt.BackColor = Color.Yellow
        Select Case Asc(e.KeyChar)
            Case 13
                AddressOfSlimtxt.BackColor = Color.White
                e.Handled = True
                ' Val reads the leading number, so the accepted range is 0 to 254. An empty box or
                ' text such as abc gives 0 and passes, "12ab" gives 12, and 255 or more is ignored
                ' with no message. In every case the box has already turned white.
                If Val(AddressOfSlimtxt.Text) >= 0 And Val(AddressOfSlimtxt.Text) < 255 Then
                    ' With commerror False, the address goes to the device through SlimAddressSend
                    ' and bit 26. Otherwise it is only kept locally. Slim_Address, the Address key
                    ' in section Hardware of Talsaro_Hardware.ini under Data_Dir, and
                    ' Slim_Address_ini all get the same value.
                    If commerror = False Then
                        ' This branch only fills SlimAddressSend and raises flag 26. Slim_Address
                        ' and the ini file are left untouched here.
                        SlimAddressSend = Val(AddressOfSlimtxt.Text)
                        Write_bits(26) = True
                    Else
                        Slim_Address = Val(AddressOfSlimtxt.Text)
                        ' write to interface configuration file
                        sIniFile = Data_Dir & "\Talsaro_Hardware.ini"
                        sSection = "Hardware"
                        sKeyName = "Address"
                        sValue = Slim_Address
                        ' WritePrivateProfileString is the Windows call that writes one key into
                        ' an ini file section. Slim_Address_ini is copied only after that call.
                        WritePrivateProfileString(sSection, sKeyName, sValue, sIniFile)
                        Slim_Address_ini = Slim_Address
                    End If
                End If
        End Select
        ' The flag is set after every key, Enter included, and stays set until focus leaves the
        ' box. Polling is therefore bypassed for the whole editing session, not just one
        ' keystroke.
        bBypass_Poll = True
    End Sub
    Private Sub AddressOfSlimtxt_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AddressOfSlimtxt.Leave
        ' This is the only place in the file that clears the flag raised by the address box,
        ' whether or not Enter was ever pressed.
        bBypass_Poll = False
    End Sub

    ''' <summary>
    ''' Zeroes FindTry and TryCounts before raising flag 38, so both counters start from zero
    ''' whenever the button is clicked.
    ''' </summary>
    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        FindTry = 0
        TryCounts = 0
        Write_bits(38) = True
        ' The progress bar is reset to 0 and shown only for serial hardware when bRev2 is False.
        ' Otherwise it keeps its current visibility and value.
        If Hardware_Serial = True And bRev2 = False Then
            ProgressBarSearch.Visible = True
            ProgressBarSearch.Value = 0
        End If
    End Sub

    ''' <summary>
    ''' Each button in this group raises flag 42 and stores an index, not a rate. Per the handlers'
    ''' comments, 0 to 4 mean 9600, 38400, 76800, 115200 and 230400, so choosing 38400 stores 1.
    ''' </summary>
    Private Sub Port29600_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port29600.Click
        ' Baudrate is 9600
        Write_bits(42) = True
        BaudRate2 = 0
    End Sub
    Private Sub Port238400_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port238400.Click
        ' Baudrate is 38400
        Write_bits(42) = True
        BaudRate2 = 1
    End Sub
    Private Sub Port276800_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port276800.Click
        ' Baudrate is 76800
        Write_bits(42) = True
        BaudRate2 = 2
    End Sub
    Private Sub Port2115_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port2115.Click
        ' Baudrate is 115200
        Write_bits(42) = True
        BaudRate2 = 3
    End Sub
    Private Sub Port2230_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port2230.Click
        ' Baudrate is 230400
        Write_bits(42) = True
        BaudRate2 = 4
    End Sub
    ''' <summary>
    ''' This group raises flag 43 and stores BaudRate3 on its own scale, where 0 to 4 mean 38400,
    ''' 57600, 115200, 230400 and 460800. The same index means different rates in the two groups: 2
    ''' is 76800 for BaudRate2 but 115200 here.
    ''' </summary>
    Private Sub Port338400_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port338400.Click
        ' Baudrate is 38400
        Write_bits(43) = True
        BaudRate3 = 0
    End Sub
    ''' <summary>
    ''' Index 1 of the BaudRate3 scale.
    ''' </summary>
    Private Sub Port357600_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port57600.Click
        ' Baudrate is 57600
        Write_bits(43) = True
        BaudRate3 = 1
    End Sub
    Private Sub Port3115_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port3115.Click
        ' Baudrate is 115200
        Write_bits(43) = True
        BaudRate3 = 2
    End Sub
    Private Sub Port3230_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port3230.Click
        ' Baudrate is 230400
        Write_bits(43) = True
        BaudRate3 = 3
    End Sub
    ''' <summary>
    ''' Index 4, the top of the BaudRate3 scale.
    ''' </summary>
    Private Sub Port3460_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Port3460.Click
        ' Baudrate is 460800
        Write_bits(43) = True
        BaudRate3 = 4
    End Sub


    ''' <summary>
    ''' The bypass flag is raised on every keystroke. Unlike the address box, which clears it on
    ''' Leave, this box lowers it only when Enter commits a value.
    ''' </summary>
    Private Sub txtCapturePosition_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCapturePosition.KeyPress
        bBypass_Poll = True
        e.Handled = TrapKey((Asc(e.KeyChar)))

        '--- Set background color to indicate data entry
        txtCapturePosition.BackColor = Color.Yellow
        Select Case Asc(e.KeyChar)
            Case 13
                ' The parsed value goes into Write_Map(3, 7) before flag 40 is raised. Val turns
                ' "1500" into 1500 and empty or non-numeric text into 0, and no range check is
                ' applied.
                Write_Map(3, 7) = Val(txtCapturePosition.Text)
                Write_bits(40) = True
                txtCapturePosition.BackColor = Color.White
                ' Lowering bBypass_Poll only on this path means that leaving the box without
                ' pressing Enter keeps polling bypassed.
                bBypass_Poll = False
                e.Handled = True
                If Language = "English" Then
                    Write_Monitor_Window("Capture position value changed to " & txtCapturePosition.Text)
                    Write_Log("Capture position value changed to " & txtCapturePosition.Text)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Valor de posicion de captura cambiado a " & txtCapturePosition.Text)
                    Write_Log("Valor de posicion de captura cambiado a " & txtCapturePosition.Text)
                Else
                    Write_Monitor_Window("Capture position value changed to " & txtCapturePosition.Text)
                    Write_Log("Capture position value changed to " & txtCapturePosition.Text)
                End If


        End Select
    End Sub
    ''' <summary>
    ''' Mirrors the capture position handler, including raising bBypass_Poll on each key and
    ''' clearing it only on Enter.
    ''' </summary>
    Private Sub txtCapturTime_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCapturTime.KeyPress
        bBypass_Poll = True
        e.Handled = TrapKey((Asc(e.KeyChar)))

        '--- Set background color to indicate data entry
        txtCapturTime.BackColor = Color.Yellow
        Select Case Asc(e.KeyChar)
            Case 13
                ' Capture time uses slot (4, 7) and flag 41, next to the capture position's (3, 7)
                ' and 40.
                Write_Map(4, 7) = Val(txtCapturTime.Text)
                Write_bits(41) = True
                txtCapturTime.BackColor = Color.White
                bBypass_Poll = False
                e.Handled = True
                If Language = "English" Then
                    Write_Monitor_Window("Capture time value changed to " & txtCapturTime.Text)
                    Write_Log("Capture time value changed to " & txtCapturTime.Text)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Tiempo de valor de captura cambiado a " & txtCapturTime.Text)
                    Write_Log("Tiempo de valor de captura cambiado a " & txtCapturTime.Text)
                Else
                    Write_Monitor_Window("Capture time value changed to " & txtCapturTime.Text)
                    Write_Log("Capture time value changed to " & txtCapturTime.Text)
                End If


        End Select
    End Sub
    ''' <summary>
    ''' NumPad gets Tag 37. Unlike the AlphaPad handlers, nothing here copies the box's current text
    ''' into the pad or selects it.
    ''' </summary>
    Private Sub txtCapturePosition_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCapturePosition.MouseDown
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 37
            NumPad.BringToFront()
        End If
        txtCapturePosition.BackColor = Color.Yellow
    End Sub
    ''' <summary>
    ''' Tag 38 for capture time, one above the capture position's tag.
    ''' </summary>
    Private Sub txtCapturTime_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCapturTime.MouseDown
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 38
            NumPad.BringToFront()
        End If
        txtCapturTime.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Settings are written before the branch on Checked. A CheckBox has already toggled its
    ''' Checked value when Click is raised, so the message describes the state just saved.
    ''' </summary>
    Private Sub chkSignatureAnalysis_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSignatureAnalysis.Click
        WriteSoftwareINI()
        If chkSignatureAnalysis.Checked Then
            ' All three language branches here emit the same English text, so Language has no
            ' effect on these messages.
            If Language = "English" Then
                Write_Monitor_Window("Automatic signature save enabled")
                Write_Log("Automatic signature save enabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Automatic signature save enabled")
                Write_Log("Automatic signature save enabled")
            Else
                Write_Monitor_Window("Automatic signature save enabled")
                Write_Log("Automatic signature save enabled")
            End If


        Else
            If Language = "English" Then
                Write_Monitor_Window("Automatic signature save disabled")
                Write_Log("Automatic signature save disabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Automatic signature save disabled")
                Write_Log("Automatic signature save disabled")
            Else
                Write_Monitor_Window("Automatic signature save disabled")
                Write_Log("Automatic signature save disabled")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same save-then-report order as the signature save box, but the Espanol branch has its own
    ''' Spanish wording.
    ''' </summary>
    Private Sub chkLimitSigs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkLimitSigs.Click
        WriteSoftwareINI()
        If chkLimitSigs.Checked Then
            If Language = "English" Then
                Write_Monitor_Window("Signature limits enabled")
                Write_Log("Signature limits enabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Límites de firma habilitados")
                Write_Log("Límites de firma habilitados")
            Else
                Write_Monitor_Window("Signature limits enabled")
                Write_Log("Signature limits enabled")
            End If


        Else
            If Language = "English" Then
                Write_Monitor_Window("Signature limits disabled")
                Write_Log("Signature limits disabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Firma límites deshabilitados")
                Write_Log("Firma límites deshabilitados")
            Else
                Write_Monitor_Window("Signature limits disabled")
                Write_Log("Signature limits disabled")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Tag 241 on NumPad. The box turns yellow whether or not the pad appears.
    ''' </summary>
    Private Sub txtSigLimit_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtSigLimit.MouseDown
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 241
            NumPad.BringToFront()
        End If
        txtSigLimit.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' This handler calls no TrapKey, so any character can be typed. Validation happens only when
    ''' Enter arrives.
    ''' </summary>
    Private Sub txtSigLimit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSigLimit.KeyPress
        txtSigLimit.BackColor = Color.Yellow
        Select Case Asc(e.KeyChar)
            Case 13
                ' IsNumeric rejects text such as abc or an empty box before Val is used, so the
                ' range check only sees numbers.
                If IsNumeric(txtSigLimit.Text) Then
                    ' The accepted range is 1 to 25000 inclusive: 0 and 25001 are both rejected,
                    ' while 25000 passes.
                    If Val(txtSigLimit.Text) > 0 And Val(txtSigLimit.Text) < 25001 Then
                        WriteSoftwareINI()
                        Write_Monitor_Window("Signature limit changed to " & txtSigLimit.Text)
                        Write_Log("Signature limit changed to " & txtSigLimit.Text)
                        ' The warning comes after saving, so 7000 is kept and only produces a
                        ' notice. A value of exactly 5000 saves with no notice.
                        If Val(txtSigLimit.Text) > 5000 Then
                            MsgBox("Setting a high limit may adversely" & vbCrLf & "affect computer performance.", vbOKOnly, "Notice")
                        End If
                    Else
                        MsgBox("Entered value must be between 1 and 25,000.", vbOKOnly, "Input Error")
                        ' A rejected entry is replaced with Software_Sig_Limit rather than left in
                        ' the box, and WriteSoftwareINI is not called on this path.
                        txtSigLimit.Text = Software_Sig_Limit.ToString
                    End If
                Else
                    MsgBox("Entered value must be an number.", vbOKOnly, "Input Error")
                    txtSigLimit.Text = Software_Sig_Limit.ToString
                End If
                ' Whatever the outcome, Enter ends with a white background and the carriage return
                ' suppressed.
                txtSigLimit.BackColor = Color.White
                e.Handled = True
        End Select
    End Sub

    ''' <summary>
    ''' Toggling setpoint markers only persists the settings and writes no monitor or log message.
    ''' </summary>
    Private Sub chkSetpointMarkers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSetpointMarkers.Click
        WriteSoftwareINI()
    End Sub

    ''' <summary>
    ''' The colour is set before the keypad check, and Tag 39 marks the address box on NumPad.
    ''' </summary>
    Private Sub AddressOfSlimtxt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles AddressOfSlimtxt.MouseDown
        AddressOfSlimtxt.BackColor = Color.Yellow
        If Software_Keypad Then
            ' display numeric pad
            NumPad.Show()
            NumPad.Tag = 39
            NumPad.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' The service name commits like the external application label: Enter saves through
    ''' WriteSoftwareINI, resets the colour and logs English text with no language branch.
    ''' </summary>
    Private Sub txtServiceName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtServiceName.KeyPress
        ' set background color to indicate data entry
        txtServiceName.BackColor = System.Drawing.Color.Yellow
        Select Case Asc(e.KeyChar)
            Case 13
                Call WriteSoftwareINI()
                txtServiceName.BackColor = System.Drawing.Color.White
                e.Handled = True
                Write_Monitor_Window("External application service name changed to " & txtServiceName.Text)
                Write_Log("External application service name changed to " & txtServiceName.Text)

        End Select
    End Sub
End Class
