' Prepares the setpoint editing form and manages its edit mode. On load it hooks mouse-down
' handling onto the form and every child control, loads the language strings, and labels zones,
' channels, tabs and corners. It also shows or hides group boxes according to the monitor's
' capabilities and the iMonModel value. Two helpers switch edit mode on and off: one shows Apply
' and Cancel, locks the navigation on Main and sets the shared bBypass_Poll flag, and the other
' undoes each of those changes, so they are meant to be called as a pair.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Partial Public Class Setpoints
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the form loads and fills its text from the loaded language strings.
    ''' </summary>
    Private Sub Setpoints_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        ' This line of code allows the program to sense which object the user presses with his mouse in real time.
        'The user can use this information with the forms mouse events to tell the program what to do with that object.
        AddHandler MyBase.MouseDown, AddressOf MouseDownHandling
        MouseDownSetting(Me) 'This function recursively adds the forms mouse event handler to every object on the form.
        '--------------------------------
        'Load Language
        '--------------------------------
        Load_Language()
        Label1.Text = Setpt_lbl_HighSetpt
        Label7.Text = Setpt_lbl_PeakTonnage
        Label8.Text = Setpt_lbl_Benchmark
        Label9.Text = Setpt_lbl_LowSetpt
        Label10.Text = Setpt_lbl_HighPerct
        Label11.Text = Setpt_lbl_LowPerct
        Label12.Text = Setpt_lbl_RevTonnage
        Label13.Text = Setpt_lbl_RevSetpt
        ' Zones are numbered 1 to 5, and channels 0 to 4 each get a high and a low percent label,
        ' for example Label6 becomes the channel text, then " 0 ", then the high percent text.
        Label18.Text = Setpt_lbl_Zone & " 1"
        Label19.Text = Setpt_lbl_Zone & " 2"
        Label16.Text = Setpt_lbl_Zone & " 3"
        Label14.Text = Setpt_lbl_Zone & " 4"
        Label5.Text = Setpt_lbl_Zone & " 5"
        Label6.Text = Setpt_lbl_Channel & " 0 " & Setpt_lbl_HighPerct
        Label4.Text = Setpt_lbl_Channel & " 0 " & Setpt_lbl_LowPerct
        Label17.Text = Setpt_lbl_Channel & " 1 " & Setpt_lbl_HighPerct
        Label15.Text = Setpt_lbl_Channel & " 1 " & Setpt_lbl_LowPerct
        Label21.Text = Setpt_lbl_Channel & " 2 " & Setpt_lbl_HighPerct
        Label20.Text = Setpt_lbl_Channel & " 2 " & Setpt_lbl_LowPerct
        Label23.Text = Setpt_lbl_Channel & " 3 " & Setpt_lbl_HighPerct
        Label22.Text = Setpt_lbl_Channel & " 3 " & Setpt_lbl_LowPerct
        Label25.Text = Setpt_lbl_Channel & " 4 " & Setpt_lbl_HighPerct
        Label24.Text = Setpt_lbl_Channel & " 4 " & Setpt_lbl_LowPerct
        Label3.Text = Setpt_lbl_Position

        ' These labels repeat the setpoint captions for the second set of tab pages.
        Label30.Text = Setpt_lbl_HighSetpt
        Label31.Text = Setpt_lbl_PeakTonnage
        Label34.Text = Setpt_lbl_Benchmark
        Label38.Text = Setpt_lbl_LowSetpt
        Label42.Text = Setpt_lbl_HighPerct
        Label41.Text = Setpt_lbl_LowPerct
        Label36.Text = Setpt_lbl_RevTonnage
        Label32.Text = Setpt_lbl_RevSetpt

        ' The reverse tonnage and reverse setpoint boxes on both pages follow the tonMonitor
        ' support flags, so they are shown only when the monitor reports support.
        gbRevTonsOuter.Visible = tonMonitor.bRevTonsSupported
        gbRevSetptOuter.Visible = tonMonitor.bRevSetptSupported

        gbRevTonsInner.Visible = tonMonitor.bRevTonsSupported
        gbRevSetptInner.Visible = tonMonitor.bRevSetptSupported

        ' When iMonModel is 7, the benchmark and percent boxes are hidden; for any other value
        ' they keep the visibility set in the designer.
        If iMonModel = 7 Then
            gbBench.Visible = False
            gbHighPct.Visible = False
            gbLowPct.Visible = False
        End If

        ' Channels 5 to 9 belong to the second slide's pages.
        Label46.Text = Setpt_lbl_Zone & " 1"
        Label47.Text = Setpt_lbl_Zone & " 2"
        Label45.Text = Setpt_lbl_Zone & " 3"
        Label44.Text = Setpt_lbl_Zone & " 4"
        Label43.Text = Setpt_lbl_Zone & " 5"
        Label49.Text = Setpt_lbl_Channel & " 5 " & Setpt_lbl_HighPerct
        Label48.Text = Setpt_lbl_Channel & " 5 " & Setpt_lbl_LowPerct
        Label51.Text = Setpt_lbl_Channel & " 6 " & Setpt_lbl_HighPerct
        Label50.Text = Setpt_lbl_Channel & " 6 " & Setpt_lbl_LowPerct
        Label53.Text = Setpt_lbl_Channel & " 7 " & Setpt_lbl_HighPerct
        Label52.Text = Setpt_lbl_Channel & " 7 " & Setpt_lbl_LowPerct
        Label55.Text = Setpt_lbl_Channel & " 8 " & Setpt_lbl_HighPerct
        Label54.Text = Setpt_lbl_Channel & " 8 " & Setpt_lbl_LowPerct
        Label57.Text = Setpt_lbl_Channel & " 9 " & Setpt_lbl_HighPerct
        Label56.Text = Setpt_lbl_Channel & " 9 " & Setpt_lbl_LowPerct
        Label65.Text = Setpt_lbl_Position

        btnApply.Text = Setpt_btn_Apply
        btnCancel.Text = Setpt_btn_Cancel
        lblAutoSetMessage1.Text = Setpt_lbl_AutoSetMssg1
        lblAutoSetMessage2.Text = Setpt_lbl_AutoSetMssg2

        ' The two auto-set messages are shown or hidden together, following element 9 of bAutoSet.
        If bAutoSet(9) = True Then
            lblAutoSetMessage1.Visible = True
            lblAutoSetMessage2.Visible = True
        Else
            lblAutoSetMessage1.Visible = False
            lblAutoSetMessage2.Visible = False
        End If

        ' If either name array lacks an index used here, the exception text is shown in a message
        ' box and the rest of the block is skipped.
        Try

            TabPage1.Text = Setpt_lbl_StdSetpts & " (" & Software_Slide_Name(0) & ")"
            TabPage2.Text = Setpt_lbl_EnvSetpts & " (" & Software_Slide_Name(0) & ")"
            lblCH0.Text = Software_Corner_Name(0)
            lblCH1.Text = Software_Corner_Name(1)
            lblCH2.Text = Software_Corner_Name(2)
            lblCH3.Text = Software_Corner_Name(3)
            lblCH4.Text = Software_Corner_Name(4)

            ' With four or fewer channels, the second slide's tabs and lblCH5 to lblCH9 keep their
            ' existing text.
            If iNum_Channels > 4 Then
                TabPage3.Text = Setpt_lbl_StdSetpts & " (" & Software_Slide_Name(1) & ")"
                TabPage4.Text = Setpt_lbl_EnvSetpts & " (" & Software_Slide_Name(1) & ")"
                lblCH5.Text = Software_Corner_Name(5)
                lblCH6.Text = Software_Corner_Name(6)
                lblCH7.Text = Software_Corner_Name(7)
                lblCH8.Text = Software_Corner_Name(8)
                lblCH9.Text = Software_Corner_Name(9)

                Label63.Text = "35" & Chr(176)
                Label62.Text = "284" & Chr(176)

            End If

            ' Chr(176) appends a degree sign to each angle label.
            lblZone1Start.Text = "35" & Chr(176)
            lblZone5End.Text = "284" & Chr(176)

            Label63.Text = "35" & Chr(176)
            Label62.Text = "284" & Chr(176)

        Catch ex As Exception

            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Enters edit mode: shows Apply and Cancel, disables Main's navigation buttons and Panel1, and
    ''' sets bBypass_Poll.
    ''' </summary>
    Private Sub Setpoints_Apply_Or_Cancel()
        btnApply.Visible = True
        btnCancel.Visible = True
        Main.btnLogin.Enabled = False
        Main.btnConfigure.Enabled = False
        Main.btnSetpoints.Enabled = False
        Main.btnStatistics.Enabled = False
        Main.btnSignature.Enabled = False
        Main.btnMaximizer.Enabled = False
        Main.btnTonnage.Enabled = False
        Main.Panel1.Enabled = False
        bBypass_Poll = True
    End Sub

    ''' <summary>
    ''' Leaves edit mode by reversing each change made by Setpoints_Apply_Or_Cancel, including
    ''' clearing bBypass_Poll.
    ''' </summary>
    Private Sub Setpoints_Apply_Or_Cancel_Done()
        btnApply.Visible = False
        btnCancel.Visible = False
        Main.btnLogin.Enabled = True
        ' The Configure button is re-enabled only for these two user IDs; for any other user it
        ' stays disabled.
        If User_ID = "Master" Or User_ID = "Northwind Controls" Then Main.btnConfigure.Enabled = True
        Main.btnSetpoints.Enabled = True
        Main.btnStatistics.Enabled = True
        Main.btnSignature.Enabled = True
        Main.btnMaximizer.Enabled = True
        Main.btnTonnage.Enabled = True
        Main.Panel1.Enabled = True
        bBypass_Poll = False
    End Sub

End Class
