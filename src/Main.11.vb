' Routes text typed on the on-screen alphapad into whichever form field a numeric selector code
' names. Most codes follow one pattern: copy the text into a text box on Child_Configure, call
' WriteSoftwareINI, set that box's background back to white, report the change through
' Write_Monitor_Window and Write_Log, then close AlphaPad. A few codes depart from it. Job fields
' go only to Child_Job, the login code hands off to Login_Logout, and the file-name code opens a
' save dialog. The press-label and Bluetooth codes validate first and keep the pad open on bad
' input. Labels with a language switch log in Spanish only when Language is exactly "Espanol".
Imports System.IO
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices
Imports System.Drawing.Printing


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This method applies the text entered on the alphapad to the field selected by y.
    ''' </summary>
    Public Sub Alphapad_Update(ByVal y As Integer, ByVal z As String)

        ' y is the selector code and z is the entered text. There is no Case Else, so a code
        ' outside 1 to 31 changes nothing and leaves AlphaPad open. Each case must close the pad
        ' itself, so a new case that forgets AlphaPad.Close leaves the keypad on screen.
        Select Case y

            Case 1 'Maximizer Label Text

                ' Each configuration case assigns the text box before calling WriteSoftwareINI,
                ' then resets the highlight colour, so the box shows its normal white background
                ' once the value is accepted.
                Child_Configure.txtMaximizerLabel.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtMaximizerLabel.BackColor = Color.White
                ' This case closes the pad before logging, while most others log first. Either
                ' order gives the same logged text, because z is already held in the parameter.
                AlphaPad.Close()

                Write_Monitor_Window("External application label changed to " & z)
                ' The new label is also copied to btnMaximizer below, so the main form's button
                ' caption stays the same as the configured label without a restart.
                Write_Log("External application label changed to " & z)

                'Update the Programmable Maximizer Button Text
                btnMaximizer.Text = z

            Case 2 'Maximizer Text Entry

                ' This field is also written by case 29, which does the same assignment and save
                ' but writes nothing to the monitor window or log.
                Child_Configure.txtMaximizerApp.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtMaximizerApp.BackColor = Color.White

                Write_Monitor_Window("External application changed to " & z)
                Write_Log("External application changed to " & z)

                AlphaPad.Close()


            Case 3 'Channel 0 label changed

                Child_Configure.txtChannel0_Label.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtChannel0_Label.BackColor = Color.White

                ' The text is chosen from the exact value of Language. "English" and any
                ' unrecognised value both produce the English message, so only "Espanol" switches
                ' to Spanish. The same three-way branch repeats for every channel and slide label
                ' below.
                If Language = "English" Then
                    Write_Monitor_Window("Channel 0 label changed to " & z)
                    Write_Log("Channel 0 label changed to " & z)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 0 etiqueta cambiada a " & z)
                    Write_Log("Canal 0 etiqueta cambiada a " & z)
                Else
                    Write_Monitor_Window("Channel 0 label changed to " & z)
                    Write_Log("Channel 0 label changed to " & z)
                End If

                ' The pad closes only after both messages are written, so a failure while logging
                ' would leave it open with the text already saved.
                AlphaPad.Close()

            Case 4 'Channel 1 label changed

                Child_Configure.txtChannel1_Label.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtChannel1_Label.BackColor = Color.White

                If Language = "English" Then
                    Write_Monitor_Window("Channel 1 label changed to " & z)
                    Write_Log("Channel 1 label changed to " & z)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 1 etiqueta cambiada a " & z)
                    Write_Log("Canal 1 etiqueta cambiada a " & z)
                Else
                    Write_Monitor_Window("Channel 1 label changed to " & z)
                    Write_Log("Channel 1 label changed to " & z)
                End If

                AlphaPad.Close()

            Case 5 'Channel 2 label changed

                Child_Configure.txtChannel2_Label.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtChannel2_Label.BackColor = Color.White

                If Language = "English" Then
                    Write_Monitor_Window("Channel 2 label changed to " & z)
                    Write_Log("Channel 2 label changed to " & z)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 2 etiqueta cambiada a " & z)
                    Write_Log("Canal 2 etiqueta cambiada a " & z)
                Else
                    Write_Monitor_Window("Channel 2 label changed to " & z)
                    Write_Log("Channel 2 label changed to " & z)
                End If

                AlphaPad.Close()

            Case 6 'Channel 3 label changed

                Child_Configure.txtChannel3_Label.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtChannel3_Label.BackColor = Color.White

                If Language = "English" Then
                    Write_Monitor_Window("Channel 3 label changed to " & z)
                    Write_Log("Channel 3 label changed to " & z)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 3 etiqueta cambiada a " & z)
                    Write_Log("Canal 3 etiqueta cambiada a " & z)
                Else
                    Write_Monitor_Window("Channel 3 label changed to " & z)
                    Write_Log("Channel 3 label changed to " & z)
                End If

                AlphaPad.Close()

            Case 7 'Channel 4 label changed

                Child_Configure.txtChannel4_Label.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtChannel4_Label.BackColor = Color.White

                If Language = "English" Then
                    Write_Monitor_Window("Channel 4 label changed to " & z)
                    Write_Log("Channel 4 label changed to " & z)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 4 etiqueta cambiada a " & z)
                    Write_Log("Canal 4 etiqueta cambiada a " & z)
                Else
                    Write_Monitor_Window("Channel 4 label changed to " & z)
                    Write_Log("Channel 4 label changed to " & z)
                End If

                AlphaPad.Close()

            Case 8 'Login ID

                ' Login_Logout receives the raw text and handles it entirely. Unlike the other
                ' cases, AlphaPad is not closed here, so whether the pad closes is up to
                ' Login_Logout.
                Login_Logout(z)

            Case 9 'Job Name

                ' Job name and description are placed only on Child_Job. Nothing is saved to the
                ' settings file or logged, so the entry persists only through whatever Child_Job
                ' does with its own fields.
                Child_Job.txte_name.Text = z
                AlphaPad.Close()

            Case 10 'Job Description

                Child_Job.txte_description.Text = z
                AlphaPad.Close()

            Case 11 'External Service Name

                ' The service name and service description in case 12 use the same save, recolour
                ' and log pattern as the other configuration fields, with an English-only message.
                Child_Configure.txtServiceName.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtServiceName.BackColor = Color.White

                Write_Monitor_Window("External application service name changed to " & z)
                Write_Log("External application service name changed to " & z)

                AlphaPad.Close()

            Case 12 'External Service Description

                Child_Configure.txtService.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtService.BackColor = Color.White

                Write_Monitor_Window("External application service changed to " & z)
                Write_Log("External application service changed to " & z)

                AlphaPad.Close()

            Case 13 'Slide Label Change

                ' The outer and inner slide labels in cases 13 and 14 differ only in the target
                ' text box and in the wording of the messages.
                Child_Configure.txtSlide_Outer_Label.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtSlide_Outer_Label.BackColor = Color.White

                If Language = "English" Then
                    Write_Monitor_Window("Outer slide label changed to " & z)
                    Write_Log("Outer slide label changed to " & z)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Etiqueta de Slide de afuera cambiada a " & z)
                    Write_Log("Etiqueta de Slide de afuera cambiada a " & z)
                Else
                    Write_Monitor_Window("Outer slide label changed to " & z)
                    Write_Log("Outer slide label changed to " & z)
                End If

                AlphaPad.Close()

            Case 14 'Slide Label Change
                Child_Configure.txtSlide_Inner_Label.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtSlide_Inner_Label.BackColor = Color.White


                If Language = "English" Then
                    Write_Monitor_Window("Inner slide label changed to " & z)
                    Write_Log("Inner slide label changed to " & z)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Etiqueta de Slide de adentro cambiada a " & z)
                    Write_Log("Etiqueta de Slide de adentro cambiada a " & z)
                Else
                    Write_Monitor_Window("Inner slide label changed to " & z)
                    Write_Log("Inner slide label changed to " & z)
                End If

                AlphaPad.Close()

            Case 15 'Channel 5 label changed

                ' Channel labels 5 to 9 use codes 15 to 19 rather than continuing from 7, because
                ' codes 8 to 14 were already taken by other fields.
                Child_Configure.txtChannel5_Label.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtChannel5_Label.BackColor = Color.White

                If Language = "English" Then
                    Write_Monitor_Window("Channel 5 label changed to " & z)
                    Write_Log("Channel 5 label changed to " & z)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 5 etiqueta cambiada a " & z)
                    Write_Log("Canal 5 etiqueta cambiada a " & z)
                Else
                    Write_Monitor_Window("Channel 5 label changed to " & z)
                    Write_Log("Channel 5 label changed to " & z)
                End If

                AlphaPad.Close()

            Case 16 'Channel 6 label changed

                Child_Configure.txtChannel6_Label.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtChannel6_Label.BackColor = Color.White

                If Language = "English" Then
                    Write_Monitor_Window("Channel 6 label changed to " & z)
                    Write_Log("Channel 6 label changed to " & z)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 6 etiqueta cambiada a " & z)
                    Write_Log("Canal 6 etiqueta cambiada a " & z)
                Else
                    Write_Monitor_Window("Channel 6 label changed to " & z)
                    Write_Log("Channel 6 label changed to " & z)
                End If

                AlphaPad.Close()

            Case 17 'Channel 7 label changed

                Child_Configure.txtChannel7_Label.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtChannel7_Label.BackColor = Color.White

                If Language = "English" Then
                    Write_Monitor_Window("Channel 7 label changed to " & z)
                    Write_Log("Channel 7 label changed to " & z)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 7 etiqueta cambiada a " & z)
                    Write_Log("Canal 7 etiqueta cambiada a " & z)
                Else
                    Write_Monitor_Window("Channel 7 label changed to " & z)
                    Write_Log("Channel 7 label changed to " & z)
                End If

                AlphaPad.Close()

            Case 18 'Channel 8 label changed

                Child_Configure.txtChannel8_Label.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtChannel8_Label.BackColor = Color.White

                If Language = "English" Then
                    Write_Monitor_Window("Channel 8 label changed to " & z)
                    Write_Log("Channel 8 label changed to " & z)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 8 etiqueta cambiada a " & z)
                    Write_Log("Canal 8 etiqueta cambiada a " & z)
                Else
                    Write_Monitor_Window("Channel 8 label changed to " & z)
                    Write_Log("Channel 8 label changed to " & z)
                End If

                AlphaPad.Close()

            Case 19 'Channel 9 label changed

                Child_Configure.txtChannel9_Label.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtChannel9_Label.BackColor = Color.White

                If Language = "English" Then
                    Write_Monitor_Window("Channel 9 label changed to " & z)
                    Write_Log("Channel 9 label changed to " & z)
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window("Canal 9 etiqueta cambiada a " & z)
                    Write_Log("Canal 9 etiqueta cambiada a " & z)
                Else
                    Write_Monitor_Window("Channel 9 label changed to " & z)
                    Write_Log("Channel 9 label changed to " & z)
                End If

                AlphaPad.Close()

            Case 20 'Network Server Pathname Change

                ' The network settings in cases 20 to 24 log the new value verbatim, so a server
                ' name, IP address or username typed here appears in both the monitor window and
                ' the log.
                Child_Configure.txtNetwork_Pathname.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtNetwork_Pathname.BackColor = Color.White

                Write_Monitor_Window("Server name changed to " & z)
                Write_Log("Server name changed to " & z)
                AlphaPad.Close()

            Case 21 'Network Server IP Change

                Child_Configure.txtNetwork_IP.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtNetwork_IP.BackColor = Color.White

                Write_Monitor_Window("Server IP address changed to " & z)
                Write_Log("Server IP address changed to " & z)
                AlphaPad.Close()


            Case 22 'Network Server DB Username Change

                Child_Configure.txtNetwork_DBUsername.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtNetwork_DBUsername.BackColor = Color.White

                Write_Monitor_Window("Server database username changed to " & z)
                Write_Log("Server database username changed to " & z)
                AlphaPad.Close()

            Case 23 'Network Server DB Password Change

                ' The password is stored and saved like the other fields, but the messages leave
                ' out z, so the entered text never reaches the monitor window or the log.
                Child_Configure.txtNetwork_DBPassword.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtNetwork_DBPassword.BackColor = Color.White

                Write_Monitor_Window("Server database password changed")
                Write_Log("Server database password changed")
                AlphaPad.Close()

            Case 24 'Network Press Name Change

                Child_Configure.txtNetwork_Pressname.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtNetwork_Pressname.BackColor = Color.White

                Write_Monitor_Window("Press name changed to " & z)
                Write_Log("Press name changed to " & z)
                AlphaPad.Close()

            Case 25 'Save .mon file name

                ' The typed text becomes the default file name in the signature form's save
                ' dialog. The pad is closed before ShowDialog, so the modal dialog opens without
                ' the keypad still on screen.
                Child_Signature.SaveFileDialog1.FileName = z
                AlphaPad.Close()
                ' The DialogResult is not examined here, so cancelling and confirming both leave
                ' this method the same way.
                Child_Signature.SaveFileDialog1.ShowDialog()


            Case 26 'Job Name

                Child_Job.txtJobName.Text = z
                AlphaPad.Close()

            Case 27 'Job Description

                Child_Job.txtJobDescription.Text = z
                AlphaPad.Close()
            Case 28 'Press Label 

                ' DBNameValid checks z against Slim_Address only when there is a local database.
                If bLocalDBConnection = False OrElse DBNameValid(Slim_Address, z) = True Then
                    ' The label is saved and logged only on the accepted path. On rejection
                    ' nothing is written and AlphaPad stays open, so the user can correct the
                    ' entry on the same pad.
                    Child_Configure.txtPress_Label.Text = z
                    Child_Configure.WriteSoftwareINI()

                    Write_Monitor_Window("Press label changed to " & z)
                    Write_Log("Press label changed to " & z)

                    Child_Configure.txtPress_Label.BackColor = Color.White 'recolor to white
                    AlphaPad.Close()
                Else 'Invalid DB Name Entered

                    ' The rejected text is echoed back in the message so the user can see which
                    ' entry failed. The box's highlight colour is not reset on this path.
                    MsgBox("The entered name: " & z & vbCrLf & _
                    "contains invalid characters." & vbCrLf & _
                    "Please choose a different name.", MsgBoxStyle.Exclamation)
                End If

            Case 29 'External Application Text Entry

                ' Same assignment, save and recolour as case 2 for this field, but silent, with no
                ' monitor or log entry.
                Child_Configure.txtMaximizerApp.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtMaximizerApp.BackColor = Color.White

                AlphaPad.Close()

            Case 30 '-- Bluetooth Device Name --

                ' Comparing a String to Nothing with = is also true for an empty string, so an
                ' empty entry is rejected along with anything longer than 16 characters. For
                ' example, a 16-character name passes and a 17-character name is refused.
                If z = Nothing Or z.Length > 16 Then
                    ' On rejection the error box is shown and AlphaPad stays open for another
                    ' attempt.
                    Dim DisplayMessage As String = " Bluetooth Alias Must Be Between 1 and 16 Characters."
                    MessageBox.Show(DisplayMessage, "Invalid Name Entry", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Else

                    ' Unlike most configuration fields, WriteSoftwareINI is not called here. The
                    ' name is kept only in the text box and in Com_lbl_BTname.
                    Child_Configure.txtDiscoverAs.Text = z
                    Child_Configure.txtDiscoverAs.BackColor = Color.White
                    ' Com_lbl_BTname is read back from the text box just assigned, so the two
                    ' always hold the same accepted name.
                    Com_lbl_BTname = Child_Configure.txtDiscoverAs.Text
                    AlphaPad.Close()
                End If

            Case 31 'signatures save-to directory

                ' The directory text is stored as typed. Nothing here checks that the path exists,
                ' and no monitor or log message is written for this change.
                Child_Configure.txtSigSaveDirectory.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtSigSaveDirectory.BackColor = Color.White

                AlphaPad.Close()

        End Select


    End Sub


End Class
