Imports System.IO.Ports
Imports System.Net.Sockets
Imports System.Threading
Imports MySql.Data.MySqlClient
Imports MySql.Data
Imports ZenleTro.Global_Functions
Imports SoftwareToolbox.OPCServer
Imports SoftwareToolbox
Partial Module Global_Functions

#Region "Login/Out"
    'This function will take the password the user types in the main screen. It will use this information to determine what type of user should be logged in. (Master, Setup, Operator, Temp Alnolor User, or a logout) If the user string does not match anything, then it will display an error message
    Public Sub Login_Logout_With_DB(ByVal Input As String)
        ' Input is tested against Password(0), Password(1), Password(2), the fixed literal, then
        ' "0", and the first match wins. If two slots hold the same text, the earlier slot's
        ' higher-rights login is used. A password slot that holds "0" would also be taken before
        ' the logout branch.
        Try
            If Input = Password(0) Then         'Master Login!
                Master_Login()
                ' Only the exact value "Espanol" gets Spanish text. "English" and every other
                ' value, including an unset language, fall to English text identical to the first
                ' branch.
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Master"
                    User_ID = "Master"
                    Write_Monitor_Window("Logged in as Master")
                    Write_Log("Logged in as Master")
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Registrado como Master"
                    User_ID = "Master"
                    Write_Monitor_Window("Registrado como Master")
                    Write_Log("Registrado como Master")
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Master"
                    User_ID = "Master"
                    Write_Monitor_Window("Logged in as Master")
                    Write_Log("Logged in as Master")
                End If
                ' With neither Hardware_Serial nor Hardware_Enet set, the title built above is
                ' replaced by the viewer-mode title, which drops the press label and monitor
                ' model. User_ID and the log entries written above still stand.
                If Not Hardware_Serial And Not Hardware_Enet Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Master"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador - Registrado como Master"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Master"
                    End If
                End If
                ' The flag is cleared on each password-slot login, so a flag left True by the
                ' literal-password branch does not carry into a Master, Setup or Operator session.
                Alnolor_User = False
            ElseIf Input = Password(1) Then           'Setup Login
                ' The Setup branch follows the same pattern as Master: call the login routine, set
                ' the title and User_ID, write to the window and the log, apply the viewer-mode
                ' override, and clear the flag.
                Setup_Login()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Setup"
                    User_ID = "Setup"
                    Write_Monitor_Window("Logged in as Setup")
                    Write_Log("Logged in as Setup")
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Registrado como Ajuste"
                    User_ID = "Setup"
                    Write_Monitor_Window("Registrado como Ajuste")
                    Write_Log("Registrado como Ajuste")
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Setup"
                    User_ID = "Setup"
                    Write_Monitor_Window("Logged in as Setup")
                    Write_Log("Logged in as Setup")
                End If
                If Not Hardware_Serial And Not Hardware_Enet Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Setup"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador - Registrado como Ajuste"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Setup"
                    End If
                End If
                Alnolor_User = False
            ElseIf Input = Password(2) Then      'Operator Login
                ' The Operator branch repeats the same steps, with User_ID "Operator" and the
                ' Spanish label "Operador".
                Operator_Login()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Operator"
                    User_ID = "Operator"
                    Write_Monitor_Window("Logged in as Operator")
                    Write_Log("Logged in as Operator")
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Registrado como Operador"
                    User_ID = "Operator"
                    Write_Monitor_Window("Registrado como Operador")
                    Write_Log("Registrado como Operador")
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Operator"
                    User_ID = "Operator"
                    Write_Monitor_Window("Logged in as Operator")
                    Write_Log("Logged in as Operator")
                End If
                If Not Hardware_Serial And Not Hardware_Enet Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Operator"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador - Registrado como Operador"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Operator"
                    End If
                End If
                Alnolor_User = False
            ElseIf Input = "<vendor-password>" Then
                ' This branch grants the same Master_Login rights as Password(0). It writes
                ' English text only, skips the viewer-mode title override, and is the only place
                ' here that sets Alnolor_User to True.
                Master_Login()
                Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Alnolor Integrated Systems"
                User_ID = "Alnolor Integrated Systems"
                Write_Monitor_Window("Logged in as Alnolor Integrated Systems")
                Write_Log("Logged in as Alnolor Integrated Systems")
                Alnolor_User = True
            ElseIf Input = "0" Then
                ' For logout, the title falls back to the plain press/monitor form, or the bare
                ' viewer-mode title. This branch itself leaves User_ID and Alnolor_User as they
                ' were.
                Logout()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel
                End If
                If Not Hardware_Serial And Not Hardware_Enet Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode"
                    End If
                End If
            Else
                ' An unmatched input changes no login state and writes only English text, whatever
                ' Language is set to. Control still reaches the timer block below.
                Write_Monitor_Window("Incorrect password, please re-enter your password")
                Write_Log("Incorrect password, please re-enter your password")
            End If
        Catch ex As Exception
            ' Any exception is shown in full in a message box instead of being rethrown, and
            ' execution carries on to the timer block.
            MsgBox(ex.ToString)
        End Try
        ' This block runs after every input, not just successful logins. While User_Logged_In is
        ' true, even a wrong password restarts the countdown. A timer setting of 0 or less leaves
        ' the timer untouched.
        If User_Logged_In And Software_Logout_Timer > 0 Then
            ' Switching Enabled off and then on makes the countdown start over from zero, rather
            ' than continuing the time already elapsed.
            Main.tmrLogout.Enabled = False
            Main.tmrLogout.Enabled = True
            ' The setting is in minutes and Interval is in milliseconds. For example, a value of 5
            ' gives 5 * 60000 = 300000 ms, which is five minutes before tmrLogout fires.
            Main.tmrLogout.Interval = Software_Logout_Timer * 60000
            Main.tmrLogout.Start()
        End If
    End Sub
    ''' <summary>
    ''' This is the OPC counterpart of the password login. It maps fixed codes to rights: "3" is
    ''' Master, "2" is Setup, "1" is Operator and "0" is logout. It never changes Alnolor_User, so a
    ''' True value from an earlier literal-password login survives an OPC login. It also never
    ''' restarts tmrLogout, so the logout countdown is left exactly as it was.
    ''' </summary>
    Public Sub Login_Logout_With_OPC(ByVal Input As String)
        Try
            ' The code is compared as a string, so values such as "03", " 3" or "3.0" do not match
            ' any branch and fall to the invalid-value message.
            If Input = "3" Then
                Master_Login()
                ' Monitor and log text carry an "(through OPC)" suffix, or "(Atravez OPC)" in
                ' Spanish, so these logins can be told apart from keyboard logins. The title bar
                ' text is the same as for a password login.
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Master"
                    User_ID = "Master"
                    Write_Monitor_Window("Logged in as Master (through OPC) ")
                    Write_Log("Logged in as Master (through OPC)")
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Registrado como Master"
                    User_ID = "Master"
                    Write_Monitor_Window("Registrado como Master (Atravez OPC) ")
                    Write_Log("Registrado como Master (Atravez OPC)")
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Master"
                    User_ID = "Master"
                    Write_Monitor_Window("Logged in as Master (through OPC) ")
                    Write_Log("Logged in as Master (through OPC)")
                End If
                ' Same viewer-mode rule as the password path: with no serial or Ethernet hardware,
                ' the press/monitor title is overwritten.
                If Not Hardware_Serial And Not Hardware_Enet Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Master"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador - Registrado como Master"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Master"
                    End If
                End If
            ElseIf Input = "2" Then                     'Setup Login
                ' The Setup code runs Setup_Login, then sets the title, User_ID and messages in
                ' the same way as the Master code.
                Setup_Login()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Setup"
                    User_ID = "Setup"
                    Write_Monitor_Window("Logged in as Setup (through OPC) ")
                    Write_Log("Logged in as Setup (through OPC)")
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Registrado como Ajuste"
                    User_ID = "Setup"
                    Write_Monitor_Window("Registrado como Ajuste (Atravez OPC) ")
                    Write_Log("Registrado como Ajuste (Atravez OPC)")
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Setup"
                    User_ID = "Setup"
                    Write_Monitor_Window("Logged in as Setup (through OPC) ")
                    Write_Log("Logged in as Setup (through OPC)")
                End If
                If Not Hardware_Serial And Not Hardware_Enet Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Setup"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador - Registrado como Ajuste"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Setup"
                    End If
                End If
            ElseIf Input = "1" Then                     'Operator Login
                ' The Operator code runs Operator_Login, then follows the same steps, with the
                ' "Operador" wording in Spanish.
                Operator_Login()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Operator"
                    User_ID = "Operator"
                    Write_Monitor_Window("Logged in as Operator (through OPC) ")
                    Write_Log("Logged in as Operator (through OPC)")
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Registrado como Operador"
                    User_ID = "Operator"
                    Write_Monitor_Window("Registrado como Operador (Atravez OPC) ")
                    Write_Log("Registrado como Operador (Atravez OPC)")
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel & " - Logged in as Operator"
                    User_ID = "Operator"
                    Write_Monitor_Window("Logged in as Operator (through OPC) ")
                    Write_Log("Logged in as Operator (through OPC)")
                End If
                If Not Hardware_Serial And Not Hardware_Enet Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Operator"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador - Registrado como Operador"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode - Logged in as Operator"
                    End If
                End If
            ElseIf Input = "0" Then
                ' An OPC logout writes no monitor or log message, unlike the login codes. Only the
                ' title changes here.
                Logout()
                If Language = "English" Then
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel
                ElseIf Language = "Espanol" Then
                    Main.Text = "TalsaRo - Prensa: " & Software_Press_Label & " - Monitor: " & strMonModel
                Else
                    Main.Text = "TalsaRo - Press: " & Software_Press_Label & " - Monitor: " & strMonModel
                End If
                If Not Hardware_Serial And Not Hardware_Enet Then
                    If Language = "English" Then
                        Main.Text = "TalsaRo - Viewer Mode"
                    ElseIf Language = "Espanol" Then
                        Main.Text = "TalsaRo - Modo espectador"
                    Else
                        Main.Text = "TalsaRo - Viewer Mode"
                    End If
                End If
            Else
                ' Unrecognised codes change no login state, and the message is written in English
                ' whatever Language is set to.
                Write_Monitor_Window("Invalid login value received through OPC")
                Write_Log("Invalid login value received through OPC")
            End If
        Catch ex As Exception
            ' Exceptions are reported in a message box and not rethrown. Because no timer block
            ' follows, a failed OPC call leaves the logout countdown as it was.
            MsgBox(ex.ToString)
        End Try
    End Sub
#End Region
End Module
