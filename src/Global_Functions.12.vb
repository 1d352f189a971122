Imports System.Threading
Imports SoftwareToolbox
Imports SoftwareToolbox.OPCDAL
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient
Imports System.Drawing.Printing

Partial Module Global_Functions

    ''' <summary>
    ''' Maps a login level received from a PLC tag to a session: "3" is Master, "2" is Setup, "1" is
    ''' Operator and "0" is logout. The match is an exact string comparison, so values such as " 3"
    ''' or "03" fall through to the invalid branch. Each branch first runs the matching login
    ''' routine, which sets the button states and User_Logged_Level. Only then does it write the
    ''' window title, User_ID and the monitor and log entries. Any exception is shown in a message
    ''' box with its full text and is not rethrown, so the caller never sees it.
    ''' </summary>
    Public Sub Login_Logout_With_PLCTag(ByVal Input As String)
        Try

            ' Level 3 path; Master_Login is the only routine here that enables the configure
            ' button.
            If Input = "3" Then

                Master_Login()
                ' "Espanol" selects Spanish text; every other Language value, including an empty
                ' one, reaches the Else branch, which repeats the English text word for word.
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & Global_Variables.strMonModel & " - Logged in as Master"
                    ' User_ID keeps the English level name in every language, so anything reading
                    ' it does not depend on Language.
                    Global_Variables.User_ID = "Master"
                    Write_Monitor_Window("Logged in as Master (through PLC) ")
                    Write_Log("Logged in as Master (through PLC)")

                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & Global_Variables.strMonModel & " - Registrado como Master"
                    Global_Variables.User_ID = "Master"
                    Write_Monitor_Window("Registrado como Master (Atravez PLC) ")
                    Write_Log("Registrado como Master (Atravez PLC)")
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & Global_Variables.strMonModel & " - Logged in as Master"
                    Global_Variables.User_ID = "Master"
                    Write_Monitor_Window("Logged in as Master (through PLC) ")
                    Write_Log("Logged in as Master (through PLC)")
                End If
                ' When both hardware flags are false, the title set above is overwritten with the
                ' viewer-mode text, which drops the press label and monitor model; User_ID and the
                ' log entries already written stay as they are.
                If Hardware_Serial = False And Hardware_Enet = False Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Master"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador - Registrado como Master"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Master"
                    End If
                    ' Nothing follows the If chain except the Catch, so leaving here has the same
                    ' effect as falling through.
                    Exit Sub
                End If


            ElseIf Input = "2" Then

                ' Level 2: Setup_Login leaves configure disabled but enables child windows and
                ' reset without conditions.
                Setup_Login()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & Global_Variables.strMonModel & " - Logged in as Setup"
                    Global_Variables.User_ID = "Setup"
                    Write_Monitor_Window("Logged in as Setup (through PLC) ")
                    Write_Log("Logged in as Setup (through PLC)")

                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & Global_Variables.strMonModel & " - Registrado como Ajuste"
                    Global_Variables.User_ID = "Setup"
                    Write_Monitor_Window("Registrado como Ajuste (Atravez PLC) ")
                    Write_Log("Registrado como Ajuste (Atravez PLC)")
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & Global_Variables.strMonModel & " - Logged in as Setup"
                    Global_Variables.User_ID = "Setup"
                    Write_Monitor_Window("Logged in as Setup (through PLC) ")
                    Write_Log("Logged in as Setup (through PLC)")
                End If
                If Hardware_Serial = False And Hardware_Enet = False Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Setup"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador - Registrado como Ajuste"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Setup"
                    End If
                    Exit Sub
                End If

            ElseIf Input = "1" Then

                ' Level 1: Operator_Login disables child windows and enables reset only when one
                ' of two software flags allows it.
                Operator_Login()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & Global_Variables.strMonModel & " - Logged in as Operator"
                    Global_Variables.User_ID = "Operator"
                    Write_Monitor_Window("Logged in as Operator (through PLC) ")
                    Write_Log("Logged in as Operator (through PLC)")

                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & Global_Variables.strMonModel & " - Registrado como Operador"
                    Global_Variables.User_ID = "Operator"
                    Write_Monitor_Window("Registrado como Operador (Atravez PLC) ")
                    Write_Log("Registrado como Operador (Atravez PLC)")
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & Global_Variables.strMonModel & " - Logged in as Operator"
                    Global_Variables.User_ID = "Operator"
                    Write_Monitor_Window("Logged in as Operator (through PLC) ")
                    Write_Log("Logged in as Operator (through PLC)")
                End If
                If Hardware_Serial = False And Hardware_Enet = False Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Operator"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador - Registrado como Operador"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Operator"
                    End If
                    Exit Sub
                End If
            ElseIf Input = "0" Then
                ' Logout already sets the title, User_ID and the log entries and moves to the
                ' tonnage page; the lines below then assign the title again with the same text for
                ' the current language.
                Logout()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & Global_Variables.strMonModel
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & Global_Variables.strMonModel
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & Global_Variables.strMonModel
                End If
                ' Same viewer-mode override as the login branches, with no user level in the
                ' title.
                If Hardware_Serial = False And Hardware_Enet = False Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode"
                    End If

                    Exit Sub
                End If

            Else
                ' Reached for any Input other than "0" to "3"; the current login state is left
                ' unchanged.
                Write_Monitor_Window("Invalid login value received through PLC")
                Write_Log("Invalid login value received through PLC")
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)

        End Try

    End Sub

    ''' <summary>
    ''' Sets up the lowest login level (1). All UI changes and the level are set before the database
    ''' update, so a failed update still leaves the operator logged in.
    ''' </summary>
    Public Sub Operator_Login()
        Try

            Main.btnConfigure.Enabled = False
            ' The second argument is False here and True for Setup and Master; its effect is
            ' decided inside Main.Main_Setup_Learn.
            Main.Main_Setup_Learn(True, False)
            Main.Child_Window_Enable(False)
            ' Reset is offered to operators when resetting needs no password or when operator
            ' reset is turned on; either flag is enough.
            If Software_Reset_Without_Pass = True Or Software_Operator_Reset = True Then
                Main.Main_Reset_Enable(True)
            Else
                Main.Main_Reset_Enable(False)
            End If
            User_Logged_In = True
            Main.btnLogin.Text = Main_btn_Logout
            Main.btnLogin.BackColor = Drawing.Color.LimeGreen
            User_Logged_Level = 1
            ' On a line panel, the Status row whose SlimAddress equals
            ' Global_Variables.Slim_Address gets Idle=0 on each login, at every level.
            If Global_Variables.bLinePanel = True Then
                Try
                    Dim sqlstr As String = "UPDATE Status SET Idle=0 WHERE SlimAddress=" & Global_Variables.Slim_Address
                    ExecuteSQLCommand(sqlstr)
                Catch ex As Exception
                    ' A database error is reported in its own message box titled with the method
                    ' name and caught here, so it never reaches the outer handler and the login
                    ' already applied stands.
                    MsgBox(ex.Message, , "Operator_Login()")
                End Try
            End If


        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try
    End Sub

    ''' <summary>
    ''' Sets up login level 2; reset and child windows are enabled without conditions, and configure
    ''' stays disabled.
    ''' </summary>
    Public Sub Setup_Login()
        Try

            ' Here the level is assigned before the Main calls, while Operator_Login and
            ' Master_Login assign it after them.
            User_Logged_Level = 2
            Main.btnConfigure.Enabled = False
            Main.Main_Setup_Learn(True, True)
            Main.Child_Window_Enable(True)
            Main.Main_Reset_Enable(True)

            User_Logged_In = True
            Main.btnLogin.Text = Main_btn_Logout
            Main.btnLogin.BackColor = Drawing.Color.LimeGreen

            If Global_Variables.bLinePanel = True Then
                Try
                    Dim sqlstr As String = "UPDATE Status SET Idle=0 WHERE SlimAddress=" & Global_Variables.Slim_Address
                    ExecuteSQLCommand(sqlstr)
                Catch ex As Exception
                    MsgBox(ex.Message, , "Setup_Login()")
                End Try
            End If

        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try
    End Sub


    ''' <summary>
    ''' Sets up level 3, the only level that enables the configure button; apart from that it
    ''' matches Setup_Login, including the Status update on a line panel.
    ''' </summary>
    Public Sub Master_Login()
        Try

            Main.btnConfigure.Enabled = True
            Main.Main_Setup_Learn(True, True)
            Main.Main_Reset_Enable(True)
            Main.Child_Window_Enable(True)
            User_Logged_In = True
            Main.btnLogin.Text = Main_btn_Logout
            Main.btnLogin.BackColor = Drawing.Color.LimeGreen
            User_Logged_Level = 3

            If Global_Variables.bLinePanel = True Then
                Try
                    Dim sqlstr As String = "UPDATE Status SET Idle=0 WHERE SlimAddress=" & Global_Variables.Slim_Address
                    ExecuteSQLCommand(sqlstr)
                Catch ex As Exception
                    MsgBox(ex.Message, , "Master_Login()")
                End Try
            End If
        Catch ex As Exception

            MsgBox(ex.ToString)

        End Try
    End Sub
    ''' <summary>
    ''' Returns to the logged-out state at level 0: setup and learn are both off, child windows are
    ''' off, and the login button gets back its login text and WhiteSmoke colour.
    ''' </summary>
    Public Sub Logout()
        Try

            Main.btnConfigure.Enabled = False
            Main.Main_Setup_Learn(False, False)

            ' Only Software_Reset_Without_Pass is checked here; Software_Operator_Reset, which
            ' enables reset for operators, does not keep reset enabled after logout.
            If Software_Reset_Without_Pass = True Then
                Main.Main_Reset_Enable(True)
            Else
                Main.Main_Reset_Enable(False)
            End If
            Main.Child_Window_Enable(False)
            ' User_Logged_In and User_Logged_Level are reset together, matching the pairs each
            ' login routine sets.
            User_Logged_In = False
            Main.btnLogin.Text = Main_btn_Login
            Main.btnLogin.BackColor = Drawing.Color.WhiteSmoke
            User_Logged_Level = 0
            If Language = "English" Then
                Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & Global_Variables.strMonModel
                Global_Variables.User_ID = "No Login"
                ' Alnolor_User is cleared on every logout, in all three language branches; none of
                ' the login routines shown set it.
                Alnolor_User = False
                Write_Monitor_Window("Logged out ")
                Write_Log("Logged out")
            ElseIf Language = "Espanol" Then
                Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & Global_Variables.strMonModel
                Global_Variables.User_ID = "No Login"
                Alnolor_User = False
                Write_Monitor_Window("Salida ")
                Write_Log("Salida")
            Else
                Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & Global_Variables.strMonModel
                Global_Variables.User_ID = "No Login"
                Alnolor_User = False
                Write_Monitor_Window("Logged out ")
                Write_Log("Logged out")
            End If
            ' Same viewer-mode title rule as in Login_Logout_With_PLCTag; unlike there, execution
            ' goes on to the tonnage page switch below.
            If Hardware_Serial = False And Hardware_Enet = False Then
                If Language = "English" Then
                    Main.Text = "TalsaRo - Viewer Mode"
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Modo espectador"
                Else
                    Main.Text = "TalsaRo - Viewer Mode"
                End If
            End If

            ' Go to Tonnage Screen when Logged Out 
            Main.Go_To_Tonnage_Page_After_Logout()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Turns the decimal place count in Hardware_DP_Int into a pattern with one zero per decimal
    ''' place, stored in Hardware_DP_String. The result has the form of a .NET custom numeric format
    ''' string: a count of 2 gives "0.00", and 12.3 formatted with that pattern reads "12.30".
    ''' </summary>
    Public Sub Update_DP()


        ' Checked in order from 0 to 3; exactly one branch assigns the string, so
        ' Hardware_DP_String is always replaced on each call.
        If Hardware_DP_Int = 0 Then
            Hardware_DP_String = "0"
        ElseIf Hardware_DP_Int = 1 Then
            Hardware_DP_String = "0.0"
        ElseIf Hardware_DP_Int = 2 Then
            Hardware_DP_String = "0.00"
        ElseIf Hardware_DP_Int = 3 Then
            Hardware_DP_String = "0.000"
        Else
            ' Any count outside 0 to 3, such as 4 or -1, falls back to "0", the same as zero
            ' decimal places.
            Hardware_DP_String = "0"
        End If
    End Sub

End Module
