' Event handlers for a configuration form. Mouse-downs on numeric fields open a shared NumPad form
' and give it a Tag number for that field. Buttons pick a position device, radio buttons pick a
' baud code or a filter or autoset option, and two text boxes commit a threshold or an offset when
' Enter is pressed. Each setting is stored in the shared Write_Map array or a module variable, and
' a matching Write_bits entry is set to True. bRev2 decides which Write_Map cell a value goes to.
' Each change is echoed to Write_Monitor_Window and Write_Log, with the text chosen by Language.
Imports System.Data.OleDb

Partial Public Class Configure
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The keypad opens only when Software_Keypad is on. These handlers differ only in the Tag
    ''' number, here 135, and no two handlers in this file use the same number, so a new field needs
    ''' a number not yet taken.
    ''' </summary>
    Private Sub NewGainCh7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NewGainCh7.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            ' Tag is assigned after Show, so anything NumPad runs while it is first shown still
            ' sees the previous Tag. BringToFront is needed because Show on a form that is already
            ' visible does not raise it above this one.
            NumPad.Tag = 135
            NumPad.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' The gain boxes for channels 7 to 9 use tags 135 to 137. These sit next to the channel 6 to 9
    ''' load cell tags, 130 to 133.
    ''' </summary>
    Private Sub NewGainCh8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NewGainCh8.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 136
            NumPad.BringToFront()
        End If
    End Sub


    Private Sub NewGainCh9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NewGainCh9.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 137
            NumPad.BringToFront()
        End If
    End Sub

    Private Sub TextBox_KeyPress_Cal(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles STItxt.KeyPress
        ' TrapKey's result becomes e.Handled, so a True result drops the key before it reaches
        ' STItxt.
        e.Handled = TrapKey(Asc(e.KeyChar))
        ' sender is typed Object, so this BackColor assignment is late bound and is resolved at
        ' run time. The box turns yellow on every key, even one TrapKey rejected, and nothing in
        ' this handler sets it back.
        sender.backcolor = Color.Yellow
    End Sub

    ''' <summary>
    ''' The four load cell boxes use tags 25 to 28. Unlike the capacity boxes further down, they do
    ''' not change colour on mouse down.
    ''' </summary>
    Private Sub txtLRLoad_Cell_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLRLoad_Cell.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 25
            NumPad.BringToFront()
        End If
    End Sub

    Private Sub txtRRLoad_Cell_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRRLoad_Cell.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 26
            NumPad.BringToFront()
        End If
    End Sub

    Private Sub txtLFLoad_Cell_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtLFLoad_Cell.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 27
            NumPad.BringToFront()
        End If
    End Sub

    Private Sub txtRFLoad_Cell_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtRFLoad_Cell.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 28
            NumPad.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' The channel 6 to 9 load cell boxes follow the same keypad pattern with tags 130 to 133.
    ''' </summary>
    Private Sub txtCH6Load_Cell_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCH6Load_Cell.MouseDown
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 130
            NumPad.BringToFront()
        End If
    End Sub

    Private Sub txtCH7Load_Cell_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCH7Load_Cell.MouseDown
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 131
            NumPad.BringToFront()
        End If
    End Sub

    Private Sub txtCH8Load_Cell_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCH8Load_Cell.MouseDown
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 132
            NumPad.BringToFront()
        End If
    End Sub

    Private Sub txtCH9Load_Cell_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCH9Load_Cell.MouseDown
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 133
            NumPad.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' The chosen device button turns orange and the other four turn WhiteSmoke, so only one shows
    ''' as selected. Threshold leaves only txtThreshold editable.
    ''' </summary>
    Private Sub btnThreshold_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnThreshold.Click
        Try

            ' NOTE: auto-hide case statement for these buttons causes problems
            btnThreshold.BackColor = Color.Orange
            btnProbe.BackColor = Color.WhiteSmoke
            btnResolver.BackColor = Color.WhiteSmoke
            btnEncoder.BackColor = Color.WhiteSmoke
            btnGrayCode.BackColor = Color.WhiteSmoke

            txtThreshold.Enabled = True
            txtAngle.Enabled = False
            txtOffset.Enabled = False
            txtTurnsRatio.Enabled = False

            ' On bRev2 units the device code goes to Write_Map(8, 7): threshold 0, resolver 512,
            ' probe 256, encoder 768. Otherwise it goes to Write_Map(3, 27), which
            ' txtThreshold_KeyPress also writes on that path, so a later Enter there replaces the
            ' 61 stored here.
            If bRev2 Then
                Write_Map(8, 7) = 0
            Else
                Write_Map(3, 27) = 61 'model 61=trackercall
            End If

            ' All four device buttons set the same entry 24, so the flag does not say which device
            ' was chosen. The choice is carried only by the Write_Map cell written above.
            Write_bits(24) = True

            ' The Espanol branch differs only by a trailing period. Any other Language falls back
            ' to the English text.
            Select Case Language
                Case "English"
                    Write_Monitor_Window("Position device set to Threshold")
                    Write_Log("Position device set to Threshold")
                Case "Espanol"
                    Write_Monitor_Window("Position device set to Threshold.")
                    Write_Log("Position device set to Threshold.")
                Case Else
                    Write_Monitor_Window("Position device set to Threshold")
                    Write_Log("Position device set to Threshold")

            End Select
        Catch ex As Exception
            ' Any exception above is shown in full, stack trace included. The handler then
            ' returns, keeping whatever colours and map values were already set.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Resolver enables angle and offset entry. Turns ratio is enabled only when iMonModel is 10 or
    ''' 11, so for any other model it stays disabled, as it does for every other device.
    ''' </summary>
    Private Sub btnResolver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResolver.Click
        Try

            ' NOTE: setting auto-hide case statement for these buttons could cause them to fail for populating Write_Map/bits
            btnThreshold.BackColor = Color.WhiteSmoke
            btnProbe.BackColor = Color.WhiteSmoke
            btnResolver.BackColor = Color.Orange
            btnEncoder.BackColor = Color.WhiteSmoke
            btnGrayCode.BackColor = Color.WhiteSmoke

            txtThreshold.Enabled = False
            txtAngle.Enabled = True
            txtOffset.Enabled = True

            If iMonModel = 10 Or iMonModel = 11 Then
                txtTurnsRatio.Enabled = True
            Else
                txtTurnsRatio.Enabled = False
            End If

            ' The resolver code is 512 in the Rev2 cell and 1024 in the older cell. Check the
            ' values the other device buttons write before adding a new device code.
            If bRev2 Then
                Write_Map(8, 7) = 512
            Else
                Write_Map(3, 27) = 1024
            End If
            Write_bits(24) = True

            Select Case Language
                Case "English"
                    Write_Monitor_Window("Position device set to Resolver")
                    Write_Log("Position device set to Resolver")
                Case "Espanol"
                    Write_Monitor_Window("Position device set to Resolver.")
                    Write_Log("Position device set to Resolver.")
                Case Else
                    Write_Monitor_Window("Position device set to Resolver")
                    Write_Log("Position device set to Resolver")

            End Select
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Probe disables all four entry boxes, because this device takes no threshold, angle, offset
    ''' or turns ratio.
    ''' </summary>
    Private Sub btnProbe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnProbe.Click
        Try
            ' NOTE: setting auto-hide case statement for these buttons could cause them to fail for populating Write_Map/bits
            btnThreshold.BackColor = Color.WhiteSmoke
            btnProbe.BackColor = Color.Orange
            btnResolver.BackColor = Color.WhiteSmoke
            btnEncoder.BackColor = Color.WhiteSmoke
            btnGrayCode.BackColor = Color.WhiteSmoke

            txtThreshold.Enabled = False
            txtAngle.Enabled = False
            txtOffset.Enabled = False
            txtTurnsRatio.Enabled = False

            ' Probe writes 256 to the Rev2 cell and 0 to the older cell.
            If bRev2 Then
                Write_Map(8, 7) = 256
            Else
                Write_Map(3, 27) = 0
            End If
            Write_bits(24) = True

            Select Case Language
                Case "English"
                    Write_Monitor_Window("Position device set to Probe")
                    Write_Log("Position device set to Probe")
                Case "Espanol"
                    Write_Monitor_Window("Position device set to Probe.")
                    Write_Log("Position device set to Probe.")
                Case Else
                    Write_Monitor_Window("Position device set to Probe")
                    Write_Log("Position device set to Probe")

            End Select
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Encoder enables angle and offset like resolver, but turns ratio stays disabled whatever the
    ''' model.
    ''' </summary>
    Private Sub btnEncoder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEncoder.Click
        Try
            ' NOTE: setting auto-hide case statement for these buttons could cause them to fail for populating Write_Map/bits

            btnThreshold.BackColor = Color.WhiteSmoke
            btnProbe.BackColor = Color.WhiteSmoke
            btnResolver.BackColor = Color.WhiteSmoke
            btnEncoder.BackColor = Color.Orange
            btnGrayCode.BackColor = Color.WhiteSmoke

            txtThreshold.Enabled = False
            txtAngle.Enabled = True
            txtOffset.Enabled = True
            txtTurnsRatio.Enabled = False

            ' Unlike the other three device buttons, there is no bRev2 test here. 768 is always
            ' written to Write_Map(8, 7), and Write_Map(3, 27) is left unchanged.
            Write_Map(8, 7) = 768
            Write_bits(24) = True

            Select Case Language
                Case "English"
                    Write_Monitor_Window("Position device set to Encoder")
                    Write_Log("Position device set to Encoder")
                Case "Espanol"
                    Write_Monitor_Window("Position device set to Encoder.")
                    Write_Log("Position device set to Encoder.")
                Case Else
                    Write_Monitor_Window("Position device set to Encoder")
                    Write_Log("Position device set to Encoder")

            End Select
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Each baud radio sets Write_bits entry 21 and stores a code in BaudRate1, not the rate
    ''' itself: 0 for 38400, 1 for 57600, 2 for 115200, 3 for 230k, 4 for 460k and 6 for 9600. No
    ''' handler here stores 5. Click fires even on the radio that is already selected, so the flag
    ''' is set again each time.
    ''' </summary>
    Private Sub Radio38400_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio38400.Click
        Write_bits(21) = True 'BaudRate1
        BaudRate1 = 0 ' 38400
    End Sub

    Private Sub Radio57600_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio57600.Click
        Write_bits(21) = True 'BaudRate1
        BaudRate1 = 1 ' 57600
    End Sub

    Private Sub Radio115_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio115.Click
        Write_bits(21) = True ' BaudRate1
        BaudRate1 = 2 ' 115.2k navigator
    End Sub

    Private Sub Radio230_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio230.Click
        Write_bits(21) = True ' BaudRate1
        BaudRate1 = 3 ' 230k navigator
    End Sub

    Private Sub Radio460_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio460.Click
        Write_bits(21) = True ' BaudRate1
        BaudRate1 = 4 ' 460k
    End Sub

    Private Sub Radio9600_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio9600.Click
        Write_bits(21) = True ' BaudRate1
        BaudRate1 = 6 ' 9600
    End Sub

    ''' <summary>
    ''' Toggles ComStartStop. ListBox1 is enabled only while communication is stopped, so the
    ''' selection can change only then. Yellow marks stopped and lime green marks running, with the
    ''' text following Language and falling back to English.
    ''' </summary>
    Private Sub Comstartbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Comstartbutton.Click
        If ComStartStop = True Then
            ComStartStop = False
            ListBox1.Enabled = True

            If Language = "English" Then
                Comstartbutton.Text = "Communication Not Running"
            ElseIf Language = "Espanol" Then
                Comstartbutton.Text = "Comunicaciones no trabajando"
            Else : Comstartbutton.Text = "Communication Not Running"
            End If
            Comstartbutton.BackColor = Color.Yellow
        Else
            ComStartStop = True
            ListBox1.Enabled = False

            If Language = "English" Then
                Comstartbutton.Text = "Communication Running"
            ElseIf Language = "Espanol" Then
                Comstartbutton.Text = "Comunicaciones trabajando"
            Else : Comstartbutton.Text = "Communication Running"
            End If

            Comstartbutton.BackColor = Color.LimeGreen
        End If

    End Sub

    ''' <summary>
    ''' Fires on any change of the selected index, including one made from code. It only sets
    ''' bChangeSerial and never clears it.
    ''' </summary>
    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        bChangeSerial = True
    End Sub

    '5.1.9 added private sub to handle count mouse down
    Private Sub NewtxtSignature_Count_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            ' This handler has no Handles clause, so it runs only if attached to an event with
            ' AddHandler. It uses tag 29, between the load cell tags and the first capacity tag.
            NumPad.Show()
            NumPad.Tag = 29
            NumPad.BringToFront()
        End If
    End Sub

    ''' <summary>
    ''' The capacity boxes turn yellow on every mouse down, even with the keypad off, so the field
    ''' shows as being edited. Their tags run 30 to 34 for boxes 0 to 4 and 125 to 129 for boxes 5
    ''' to 9.
    ''' </summary>
    Private Sub NewtxtCap0_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCap0.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 30
            NumPad.BringToFront()
        End If
        txtCap0.BackColor = Color.Yellow
    End Sub

    Private Sub NewtxtCap1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCap1.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 31
            NumPad.BringToFront()
        End If
        txtCap1.BackColor = Color.Yellow
    End Sub

    Private Sub NewtxtCap2_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCap2.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 32
            NumPad.BringToFront()
        End If
        txtCap2.BackColor = Color.Yellow
    End Sub

    Private Sub NewtxtCap3_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCap3.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 33
            NumPad.BringToFront()
        End If
        txtCap3.BackColor = Color.Yellow
    End Sub

    Private Sub NewtxtCap4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCap4.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 34
            NumPad.BringToFront()
        End If
        txtCap4.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' The tag numbering jumps here: box 5 uses 125 rather than continuing after box 4's 34.
    ''' </summary>
    Private Sub NewtxtCap5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCap5.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 125
            NumPad.BringToFront()
        End If
        txtCap5.BackColor = Color.Yellow
    End Sub

    Private Sub NewtxtCap6_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCap6.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 126
            NumPad.BringToFront()
        End If
        txtCap6.BackColor = Color.Yellow
    End Sub

    Private Sub NewtxtCap7_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCap7.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 127
            NumPad.BringToFront()
        End If
        txtCap7.BackColor = Color.Yellow
    End Sub

    Private Sub NewtxtCap8_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCap8.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 128
            NumPad.BringToFront()
        End If
        txtCap8.BackColor = Color.Yellow
    End Sub

    Private Sub NewtxtCap9_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtCap9.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 129
            NumPad.BringToFront()
        End If
        txtCap9.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Threshold and offset use tags 35 and 36. Each box turns yellow so it matches the KeyPress
    ''' handlers below, which set it back to white once Enter commits.
    ''' </summary>
    Private Sub NewtxtThreshold_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtThreshold.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 35
            NumPad.BringToFront()
        End If
        txtThreshold.BackColor = Color.Yellow
    End Sub

    Private Sub NewtxtOffset_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtOffset.MouseDown
        ' Added 5.2.3 software keypad
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 36
            NumPad.BringToFront()
        End If
        txtOffset.BackColor = Color.Yellow
    End Sub

    ''' <summary>
    ''' Turns ratio uses tag 243, far from the other tags. Like the other entry boxes, it turns
    ''' yellow on mouse down.
    ''' </summary>
    Private Sub txtTurnsRatio_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtTurnsRatio.MouseDown
        ' 07/15/10 added new textbox txtTurnsRatio for devices F10,F11
        ' model addenda 0,, version 1,, code 24
        If Software_Keypad Then
            NumPad.Show()
            NumPad.Tag = 243
            NumPad.BringToFront()
        End If
        txtTurnsRatio.BackColor = Color.Yellow
    End Sub


    ''' <summary>
    ''' This handler has no Handles clause, so it runs only if wired with AddHandler. It calls
    ''' WriteSoftwareINI and sets no Write_bits entry, unlike the other option handlers here.
    ''' </summary>
    Private Sub chkSignatureAnalysis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WriteSoftwareINI()
    End Sub

    ''' <summary>
    ''' A CheckBox updates Checked before raising Click, so the test below sees the new state. Entry
    ''' 34 is set on every click, whichever way the box went.
    ''' </summary>
    Private Sub chkEnableEnv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkEnableEnv.Click
        Write_bits(34) = True
        If chkEnableEnv.Checked = True Then
            If Language = "English" Then
                Write_Monitor_Window("Enveloping enabled")
                Write_Log("Enveloping enabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Envoltura habilitada?")
                Write_Log("Envoltura habilitada?")
            Else
                Write_Monitor_Window("Enveloping enabled")
                Write_Log("Enveloping enabled")
            End If
        Else
            If Language = "English" Then
                Write_Monitor_Window("Enveloping disabled")
                Write_Log("Enveloping disabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Envoltura deshabilitada?")
                Write_Log("Envoltura deshabilitada?")
            Else
                Write_Monitor_Window("Enveloping disabled")
                Write_Log("Enveloping disabled")
            End If
        End If
    End Sub

    ''' <summary>
    ''' bPerCap True means percent capacity is the active mode. The guard lets only a switch away
    ''' from it through, so clicking benchmark when it is already chosen does not set entry 33
    ''' again.
    ''' </summary>
    Private Sub rdAutosetBench_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdAutosetBench.Click
        ' added 6.2.1
        If Not bPerCap Then Exit Sub
        ' bPerCap is cleared and the flag set before the Checked test, so the mode changes even if
        ' the message below is skipped.
        bPerCap = False : Write_bits(33) = True
        If rdAutosetBench.Checked = True Then
            If Language = "English" Then
                Write_Monitor_Window("Autoset percent benchmark enabled")
                Write_Log("Autoset percent benchmark enabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Autoset percent benchmark enabled")
                Write_Log("Autoset percent benchmark enabled")
            Else
                Write_Monitor_Window("Autoset percent benchmark enabled")
                Write_Log("Autoset percent benchmark enabled")
            End If
        End If
    End Sub

    ''' <summary>
    ''' This mirrors the benchmark handler: it exits when bPerCap is already True, so entry 33 is
    ''' set only on a real switch.
    ''' </summary>
    Private Sub rdAutoSetCap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdAutoSetCap.Click
        ' added 6.2.1
        If bPerCap Then Exit Sub
        bPerCap = True : Write_bits(33) = True
        If rdAutoSetCap.Checked = True Then
            If Language = "English" Then
                Write_Monitor_Window("Autoset percent capacity enabled")
                Write_Log("Autoset percent capacity enabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Autoajuste de porcentaje de capacidad habiliado")
                Write_Log("Autoajuste de porcentaje de capacidad habiliado")
            Else
                Write_Monitor_Window("Autoset percent capacity enabled")
                Write_Log("Autoset percent capacity enabled")
            End If
        End If
    End Sub

    ''' <summary>
    ''' iTonFilter holds 0 for Normal, 1 for Medium and 2 for None. Each handler exits when its
    ''' value is already set, so entry 75 is set only on a real change.
    ''' </summary>
    Private Sub rdTonFilterNormal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdTonFilterNormal.Click
        ' added 6.2.1
        If iTonFilter = 0 Then Exit Sub
        iTonFilter = 0 : Write_bits(75) = True
        If rdTonFilterNormal.Checked = True Then
            If Language = "English" Then
                Write_Monitor_Window("Tonnage filter set to Normal")
                Write_Log("Tonnage filter set to Normal")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Filtro de tonelaje establecido en normal")
                Write_Log("Filtro de tonelaje establecido en normal")
            Else
                Write_Monitor_Window("Tonnage filter set to Normal")
                Write_Log("Tonnage filter set to Normal")
            End If
        End If
    End Sub

    Private Sub rdTonFilterMedium_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdTonFilterMedium.Click
        ' added 6.2.1
        If iTonFilter = 1 Then Exit Sub
        iTonFilter = 1 : Write_bits(75) = True
        If rdTonFilterMedium.Checked = True Then
            If Language = "English" Then
                Write_Monitor_Window("Tonnage filter set to Medium")
                Write_Log("Tonnage filter set to Medium")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Filtro de tonelaje ajustado a medio")
                Write_Log("Filtro de tonelaje ajustado a medio")
            Else
                Write_Monitor_Window("Tonnage filter set to Medium")
                Write_Log("Tonnage filter set to Medium")
            End If
        End If
    End Sub

    Private Sub rdTonFilterNone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdTonFilterNone.Click
        ' added 6.2.1
        If iTonFilter = 2 Then Exit Sub
        iTonFilter = 2 : Write_bits(75) = True
        If rdTonFilterNone.Checked = True Then
            If Language = "English" Then
                Write_Monitor_Window("Tonnage filter disabled")
                Write_Log("Tonnage filter disabled")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Filtro de tonelaje deshabilitado")
                Write_Log("Filtro de tonelaje deshabilitado")
            Else
                Write_Monitor_Window("Tonnage filter disabled")
                Write_Log("Tonnage filter disabled")
            End If
        End If
    End Sub

    ''' <summary>
    ''' bBypass_Poll is set True on every key and cleared only when Enter commits. It stays True
    ''' while the user is typing, and also if they leave the box without pressing Enter.
    ''' </summary>
    Private Sub txtThreshold_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtThreshold.KeyPress
        ' added bypass 1/21/11
        bBypass_Poll = True
        e.Handled = TrapKey(Asc(e.KeyChar))
        txtThreshold.BackColor = Color.Yellow
        ' Character code 13 is Enter, which commits the typed value.
        If Asc(e.KeyChar) = 13 Then
            ' The entry is scaled by 1024 / map_Capacity(0). For example, 50 typed with a capacity
            ' of 200 gives 50 * 1024 / 200 = 256. The quotient is a Double and is rounded on
            ' assignment, so 100 with a capacity of 300 gives 341.33 and stores 341. Val reads
            ' only the leading number, so empty text stores 0. A capacity of 0 makes the quotient
            ' infinite or NaN, and the Integer conversion then throws, with no Try here to catch
            ' it.
            Dim iTemp As Integer = Val(txtThreshold.Text) * 1024 / map_Capacity(0)
            ' Rev2 stores the threshold in Write_Map(5, 7), a separate cell from the device code.
            If bRev2 Then
                Write_Map(5, 7) = iTemp
            Else
                Write_Map(3, 27) = iTemp
            End If
            Write_bits(35) = True
            txtThreshold.BackColor = Color.White
            bBypass_Poll = False
            ' Handled is forced True for Enter, whatever TrapKey returned, so the Enter character
            ' never reaches the box.
            e.Handled = True
            ' The logged number is the scaled map value, not the text typed. This message is not
            ' switched on Language.
            Write_Monitor_Window("Threshold value changed to " & iTemp.ToString)
            Write_Log("Threshold value changed to " & iTemp.ToString)
        End If
    End Sub

    Private Sub txtOffset_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtOffset.KeyPress
        ' added bypass 1/21/11
        bBypass_Poll = True
        e.Handled = TrapKey(Asc(e.KeyChar))
        txtOffset.BackColor = Color.Yellow
        If Asc(e.KeyChar) = 13 Then
            ' No scaling is done here: the value of the text goes straight into an Integer, so
            ' 12.6 stores 13 and 2.5 stores 2 under round-half-to-even. Val stops at the first
            ' character it cannot read, so 45abc stores 45.
            Dim iTemp As Integer = Val(txtOffset.Text)
            If bRev2 Then
                ' Rev2 stores the offset in Write_Map(4, 4) and the older layout in Write_Map(5,
                ' 4). Entry 36 is set on both paths.
                Write_Map(4, 4) = iTemp
            Else
                Write_Map(5, 4) = iTemp
            End If
            Write_bits(36) = True
            txtOffset.BackColor = Color.White
            bBypass_Poll = False
            e.Handled = True
            ' All three branches log the same English text.
            If Language = "English" Then
                Write_Monitor_Window("Resolver offset changed to " & iTemp.ToString)
                Write_Log("Resolver offset changed to " & iTemp.ToString)

            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("Resolver offset changed to " & iTemp.ToString)
                Write_Log("Resolver offset changed to " & iTemp.ToString)
            Else
                Write_Monitor_Window("Resolver offset changed to " & iTemp.ToString)
                Write_Log("Resolver offset changed to " & iTemp.ToString)
            End If
        End If
    End Sub


End Class
