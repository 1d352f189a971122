Partial Module Global_Functions

    ''' <summary>
    ''' Copies two stored settings entries onto the form and the output bit array. Entry 0 drives
    ''' the mode-delay timer. Entry 1 selects exactly one of four setup or learn states, and any
    ''' other text in entry 1 leaves the buttons and bits untouched. Any error, such as a
    ''' non-numeric delay that makes CInt throw, ends the method and shows the full exception text
    ''' in a message box, so the steps after the failing one are skipped.
    ''' </summary>
    Public Sub Settings_INI()
        Try
            ' Comparing a String with Nothing in VB treats Nothing as an empty string, so this
            ' block runs for any non-empty delay entry. For example, "500" gives an interval of
            ' 500 and starts the timer. The timer is started here before entry 1 is looked at, and
            ' only the setup_off case below stops it again.
            If TalsaRo_Stat_Variables(0) <> Nothing Then
                Main.tmrModeDelay.Interval = CInt(TalsaRo_Stat_Variables(0))
                ' Write_Map(0, 5) is set to 1 only when a delay was supplied; nothing in this
                ' method sets it back.
                Write_Map(0, 5) = 1
                Main.tmrModeDelay.Enabled = True
            End If

            ' The match is exact and case-sensitive, so "Setup_On" or a value with a trailing
            ' space selects no branch.
            If TalsaRo_Stat_Variables(1) = "setup_on" Then
                Tonnage.btnSetup.BackColor = Color.Orange
                ' Bits 1 and 2 are written as a complementary pair: setup on sets 1 and clears 2,
                ' and setup off does the reverse.
                Write_bits(1) = True
                Write_bits(2) = False

                ' In the setup-on state the same delay is applied again and the timer is enabled.
                ' With an empty entry 0 the timer keeps whatever state it had.
                If TalsaRo_Stat_Variables(0) <> Nothing Then
                    Main.tmrModeDelay.Interval = CInt(TalsaRo_Stat_Variables(0))
                    Main.tmrModeDelay.Enabled = True
                End If
            ElseIf TalsaRo_Stat_Variables(1) = "setup_off" Then
                Tonnage.btnSetup.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
                Write_bits(1) = False
                Write_bits(2) = True
                ' Turning setup off stops the mode-delay timer even though the first block may
                ' have just started it, so in this state the timer always ends disabled.
                Main.tmrModeDelay.Enabled = False
            ElseIf TalsaRo_Stat_Variables(1) = "learn_on" Then
                ' Bits 3 and 4 form the learn pair and mirror the setup pair: learn on sets 3 and
                ' clears 4. Setup and learn are exclusive branches, so one call changes at most
                ' one pair.
                Write_bits(4) = False
                Write_bits(3) = True
                Tonnage.btnLearn.BackColor = Color.Orange
            ElseIf TalsaRo_Stat_Variables(1) = "learn_off" Then
                Write_bits(4) = True
                Write_bits(3) = False
                Tonnage.btnLearn.BackColor = Color.FromKnownColor(KnownColor.ButtonHighlight)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Reads entry 2 as a boolean flag and accepts only the three spellings listed for each value.
    ''' Anything else, including an empty entry or mixed case such as "tRUE", writes no bits and
    ''' logs nothing. Bits 65 and 66 are written as complements. This method has no Try block, so an
    ''' exception from the monitor or log writers reaches the caller.
    ''' </summary>
    Public Sub Enveloping_INI()
        If TalsaRo_Stat_Variables(2) = "TRUE" Or TalsaRo_Stat_Variables(2) = "True" Or TalsaRo_Stat_Variables(2) = "true" Then
            Write_bits(65) = True
            Write_bits(66) = False

            ' Each change is reported twice with the same text, once in the on-screen monitor
            ' window and once in the log.
            Write_Monitor_Window("Enveloping enabled (through INI)")
            Write_Log("Enveloping enabled (through INI)")
        ElseIf TalsaRo_Stat_Variables(2) = "FALSE" Or TalsaRo_Stat_Variables(2) = "False" Or TalsaRo_Stat_Variables(2) = "false" Then
            Write_bits(65) = False
            Write_bits(66) = True

            Write_Monitor_Window("Enveloping disabled (through INI)")
            Write_Log("Enveloping disabled (through INI)")
        End If
    End Sub
    ''' <summary>
    ''' Handles an interactive login from the on-screen keypad. The entry is compared in order
    ''' against Password(0), Password(1) and Password(2), then a fixed extra code, then "0" for
    ''' logout, and the first match wins. So if two stored passwords are equal, the earlier role
    ''' (Master before Setup before Operator) is chosen, and a stored password of "0" logs in rather
    ''' than out. Each successful login calls the role routine, updates the database status, sets
    ''' the title and User_ID, writes monitor and log entries, and closes the keypad.
    ''' </summary>
    Public Sub Login_Logout(ByVal Input As String)
        Try
            If Input = Password(0) Then
                Master_Login()
                UpdateDBLoginStatus()
                ' The title is built per language, and any Language value other than the two
                ' checked falls back to the English text.
                If Language = "English" Then
                    ' Software_Press_Label and strMonModel are read at this moment, so they must
                    ' already hold their values before a login for the title to show them.
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Master"
                    User_ID = "Master"
                    Write_Monitor_Window("Logged in as Master ")
                    Write_Log("Logged in as Master")
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Registrado como Master"
                    User_ID = "Master"
                    Write_Monitor_Window("Registrado como Master ")
                    Write_Log("Registrado como Master")
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Master"
                    User_ID = "Master"
                    Write_Monitor_Window("Logged in as Master ")
                    Write_Log("Logged in as Master")
                End If
                ' When neither serial nor Ethernet hardware is enabled, the program runs as a
                ' viewer. This replaces the title just set with a viewer-mode one that drops the
                ' press and monitor details, while the log and monitor entries above still record
                ' an ordinary login.
                If Hardware_Serial = False And Hardware_Enet = False Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Master"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador - Registrado como Master"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Master"
                    End If
                End If
                ' Every ordinary role login clears this flag, so it stays true only after the
                ' fixed-code login below.
                Alnolor_User = False
                ' Closing the keypad here ends the entry cycle; only the wrong-password branch
                ' keeps it open.
                AlphaPad.Close()
            ElseIf Input = Password(1) Then
                Setup_Login()
                UpdateDBLoginStatus()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Setup"
                    User_ID = "Setup"
                    Write_Monitor_Window("Logged in as Setup ")
                    Write_Log("Logged in as Setup")
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Registrado como Ajuste"
                    User_ID = "Setup"
                    Write_Monitor_Window("Registrado como Ajuste ")
                    Write_Log("Registrado como Ajuste")
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Setup"
                    User_ID = "Setup"
                    Write_Monitor_Window("Logged in as Setup ")
                    Write_Log("Logged in as Setup")
                End If
                If Hardware_Serial = False And Hardware_Enet = False Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Setup"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador - Registrado como Ajuste"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Setup"
                    End If
                End If
                Alnolor_User = False
                AlphaPad.Close()
            ElseIf Input = Password(2) Then
                ' Operator login follows the same order as Master and Setup: the role routine runs
                ' first, and the database status is updated after it.
                Operator_Login()
                UpdateDBLoginStatus()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Operator"
                    User_ID = "Operator"
                    Write_Monitor_Window("Logged in as Operator ")
                    Write_Log("Logged in as Operator")
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Registrado como Operador"
                    User_ID = "Operator"
                    Write_Monitor_Window("Registrado como Operador ")
                    Write_Log("Registrado como Operador")
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Operator"
                    User_ID = "Operator"
                    Write_Monitor_Window("Logged in as Operator ")
                    Write_Log("Logged in as Operator")
                End If
                If Hardware_Serial = False And Hardware_Enet = False Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Operator"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador - Registrado como Operador"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Operator"
                    End If
                End If
                Alnolor_User = False
                AlphaPad.Close()
            ElseIf Input = "4170" Then
                Master_Login()
                UpdateDBLoginStatus()
                Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Alnolor Integrated Systems"
                User_ID = "Alnolor Integrated Systems"
                Write_Monitor_Window("Logged in as Alnolor Integrated Systems")
                Write_Log("Logged in as Alnolor Integrated Systems")
                Alnolor_User = True
                AlphaPad.Close()
            ElseIf Input = "0" Then
                Logout()
                UpdateDBLoginStatus()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel
                End If
                If Hardware_Serial = False And Hardware_Enet = False Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode"
                    End If
                End If
                AlphaPad.Close()
            Else
                ' A wrong entry changes no role state. The keypad stays on screen, is brought to
                ' the front, and its text box is emptied so the user can type again.
                MessageBox.Show("Incorrect password, please re-enter your password", "Invalid Password", MessageBoxButtons.OK, MessageBoxIcon.Error)
                AlphaPad.Show()
                AlphaPad.BringToFront()
                AlphaPad.txtEntry.Text = ""
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same role dispatch as Login_Logout for logins that come from settings rather than
    ''' the keypad. Besides the passwords, the digits "3", "2" and "1" select Master, Setup and
    ''' Operator. This path does not call UpdateDBLoginStatus and does not touch the keypad or the
    ''' special-user flag. A wrong entry is reported only to the monitor window and log, not in a
    ''' message box.
    ''' </summary>
    Public Sub Login_Logout_With_INI(ByVal Input As String)
        Try
            ' Or evaluates both sides, and the branches are checked in order. So an input of "3"
            ' logs in as Master even if Password(2) also equals "3".
            If Input = Password(0) Or Input = "3" Then
                Master_Login()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Master"
                    User_ID = "Master"
                    ' Monitor and log texts carry a "(through INI)" suffix, which lets these
                    ' automatic logins be told apart from keypad logins in the log.
                    Write_Monitor_Window("Logged in as Master (through INI) ")
                    Write_Log("Logged in as Master (through INI)")
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Registrado como Master"
                    User_ID = "Master"
                    Write_Monitor_Window("Registrado como Master (Atravez INI) ")
                    Write_Log("Registrado como Master (Atravez INI)")
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Master"
                    User_ID = "Master"
                    Write_Monitor_Window("Logged in as Master (through INI) ")
                    Write_Log("Logged in as Master (through INI)")
                End If
                ' This is the same viewer-mode title override as in the keypad path.
                If Hardware_Serial = False And Hardware_Enet = False Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Master"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador - Registrado como Master"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Master"
                    End If
                End If
            ElseIf Input = Password(1) Or Input = "2" Then
                Setup_Login()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Setup"
                    User_ID = "Setup"
                    Write_Monitor_Window("Logged in as Setup (through INI) ")
                    Write_Log("Logged in as Setup (through INI)")
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Registrado como Ajuste"
                    User_ID = "Setup"
                    Write_Monitor_Window("Registrado como Ajuste (Atravez INI) ")
                    Write_Log("Registrado como Ajuste (Atravez INI)")
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Setup"
                    User_ID = "Setup"
                    Write_Monitor_Window("Logged in as Setup (through INI) ")
                    Write_Log("Logged in as Setup (through INI)")
                End If
                If Hardware_Serial = False And Hardware_Enet = False Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Setup"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador - Registrado como Adjuste"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Setup"
                    End If
                End If
            ElseIf Input = Password(2) Or Input = "1" Then
                Operator_Login()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Operator"
                    User_ID = "Operator"
                    Write_Monitor_Window("Logged in as Operator (through INI) ")
                    Write_Log("Logged in as Operator (through INI)")
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Registrado como Operador"
                    User_ID = "Operator"
                    Write_Monitor_Window("Registrado como Operador (Atravez INI) ")
                    Write_Log("Registrado como Operador (Atravez INI)")
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Operator"
                    User_ID = "Operator"
                    Write_Monitor_Window("Logged in as Operator (through INI) ")
                    Write_Log("Logged in as Operator (through INI)")
                End If
                If Hardware_Serial = False And Hardware_Enet = False Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Operator"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador - Registrado como Operador"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Operator"
                    End If
                End If
            ElseIf Input = "4170" Then
                ' The fixed code again gives Master rights, with no language or viewer-mode title
                ' handling.
                Master_Login()
                Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Alnolor Integrated Systems"
                User_ID = "Alnolor Integrated Systems"
                Write_Monitor_Window("Logged in as Alnolor Integrated Systems (through INI)")
                Write_Log("Logged in as Alnolor Integrated Systems (through INI)")
            ElseIf Input = "0" Then
                Logout()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel
                End If
                If Hardware_Serial = False And Hardware_Enet = False Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode"
                    End If
                End If
            Else
                ' A failed settings login leaves the current role unchanged and only records the
                ' rejection.
                Write_Monitor_Window("Incorrect password, please re-enter your password")
                Write_Log("Incorrect password, please re-enter your password")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

End Module
