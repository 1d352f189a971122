' Takes a string typed on the on-screen AlphaPad and routes it to one target chosen by an integer
' code. Most codes set a text box on Child_Configure, call WriteSoftwareINI, reset the box's
' background to white, report the change through Write_Monitor_Window and Write_Log, and close
' AlphaPad. Other codes fill job fields on Child_Job, start a signature save dialog, pass the text
' to Login_Logout, or check and store a Bluetooth alias. Configure codes that have channel and
' slide labels word their messages in English or Spanish based on the shared Language value.
Imports SoftwareToolbox
Imports MySql
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.IO
Imports System.Data.SqlServerCe

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' This subroutine writes changes from the AlphaPad so that they are reflected on the form and saved accordingly in the configure settings file.
    ''' </summary>
    ''' <param name="y">
    ''' Integer which specifies a specific alphapad.
    ''' </param>
    ''' <param name="z">
    ''' String which specifies which name to change a certain alphapad to.
    ''' </param>
    ''' <remarks>
    ''' </remarks>
    Public Sub Alphapad_Update(ByVal y As Integer, ByVal z As String)

        ' y selects the target field; a value outside 1 to 30 matches no Case, so nothing changes,
        ' nothing is logged and AlphaPad is left open.
        Select Case y

            Case 1      'maximizer label

                ' In each configure case the text box is assigned before WriteSoftwareINI runs, so
                ' the save call is made while the box already holds z; keep that order when adding
                ' a case.
                Child_Configure.txtMaximizerLabel.Text = z
                Child_Configure.WriteSoftwareINI()
                ' After saving, the background of the edited box is set back to white, which is
                ' done in every configure case, including the Bluetooth one.
                Child_Configure.txtMaximizerLabel.BackColor = Color.White
                ' Here AlphaPad is closed before the messages are written, whereas most other
                ' cases close it last; either order gives the same result because nothing after
                ' the close reads from AlphaPad.
                AlphaPad.Close()
                Write_Monitor_Window("External application label changed to " & z)
                Write_Log("External application label changed to " & z)

                ' Case 1 is the only case that also changes a control on Main itself: the
                ' btnMaximizer caption is kept equal to the saved label, for example typing
                ' "Editor" renames both the setting and the button.
                btnMaximizer.Text = z

            Case 2      'maximizer path

                ' Case 2 writes the same txtMaximizerApp field as case 29, but only this case
                ' reports the change to the monitor window and log.
                Child_Configure.txtMaximizerApp.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtMaximizerApp.BackColor = Color.White
                Write_Monitor_Window("External application changed to " & z)
                Write_Log("External application changed to " & z)
                AlphaPad.Close()

            Case 3      'channel 0 label

                Child_Configure.txtChannel0_Label.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtChannel0_Label.BackColor = Color.White
                ' Language is compared as an exact string, with case sensitivity under the default
                ' binary comparison, so only "English" and "Espanol" match; a value such as
                ' "espanol" or "French" falls to the Else branch and gives the English message.
                If Language = "English" Then
                    Write_Monitor_Window("Channel 0 label changed to " & z)
                    Write_Log("Channel 0 label changed to " & z)
                ElseIf Language = "Espanol" Then
                    ' The Spanish and English branches pass the same text to both
                    ' Write_Monitor_Window and Write_Log, so the screen and the log always agree
                    ' for a given language.
                    Write_Monitor_Window("Canal 0 etiqueta cambiada a " & z)
                    Write_Log("Canal 0 etiqueta cambiada a " & z)
                Else
                    Write_Monitor_Window("Channel 0 label changed to " & z)
                    Write_Log("Channel 0 label changed to " & z)
                End If

                AlphaPad.Close()

            Case 4      'channel 1 label

                ' Cases 4 to 7 and 15 to 19 repeat the case 3 pattern for channels 1 to 9; note
                ' that channel 5 is code 15, not 8, because codes 8 to 14 were already taken.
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

            Case 5      'channel 2 label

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

            Case 6      'channel 3 label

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

            Case 7      'channel 4 label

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

            Case 8      'log in

                ' Case 8 hands z straight to Login_Logout and does not close AlphaPad, touch
                ' Child_Configure or write any message here.
                Login_Logout(z)

            Case 9      'job name

                ' Cases 9 and 10 only fill Child_Job fields; there is no WriteSoftwareINI call and
                ' no log entry.
                Child_Job.txte_name.Text = z
                AlphaPad.Close()

            Case 10     'job description

                Child_Job.txte_description.Text = z
                AlphaPad.Close()

            Case 11      'service name

                ' Codes 11 and 12 store the service name and path the same way as the external
                ' application label and path.
                Child_Configure.txtServiceName.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtServiceName.BackColor = Color.White
                Write_Monitor_Window("External application service name changed to " & z)
                Write_Log("External application service name changed to " & z)
                AlphaPad.Close()

            Case 12      'service path

                Child_Configure.txtService.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtService.BackColor = Color.White
                Write_Monitor_Window("External application service changed to " & z)
                Write_Log("External application service changed to " & z)
                AlphaPad.Close()

            Case 13     'outer slide label

                ' Codes 13 and 14 handle the slide labels with the same two-language messages as
                ' the channel labels, but with their own Spanish wording.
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

            Case 14     'inner slide label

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

            Case 15     'channel 5 label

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

            Case 16     'channel 6 label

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

            Case 17     'channel 7 label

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

            Case 18     'channel 8 label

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

            Case 19     'channel 9 label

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

            Case 20

                ' Codes 20 to 24 store the network settings: server name, IP address, database
                ' username, database password and press name. z is saved as typed, with no format
                ' check on the IP address.
                Child_Configure.txtNetwork_Pathname.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtNetwork_Pathname.BackColor = Color.White
                Write_Monitor_Window("Server name changed to " & z)
                Write_Log("Server name changed to " & z)
                AlphaPad.Close()

            Case 21

                Child_Configure.txtNetwork_IP.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtNetwork_IP.BackColor = Color.White
                Write_Monitor_Window("Server IP address changed to " & z)
                Write_Log("Server IP address changed to " & z)
                AlphaPad.Close()

            Case 22

                Child_Configure.txtNetwork_DBUsername.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtNetwork_DBUsername.BackColor = Color.White
                Write_Monitor_Window("Server database username changed to " & z)
                Write_Log("Server database username changed to " & z)
                AlphaPad.Close()

            Case 23

                ' For the password, the messages leave z out, so the typed text is stored in the
                ' box and the settings file but never appears in the monitor window or the log.
                Child_Configure.txtNetwork_DBPassword.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtNetwork_DBPassword.BackColor = Color.White
                Write_Monitor_Window("Server database password changed")
                Write_Log("Server database password changed")
                AlphaPad.Close()

            Case 24

                Child_Configure.txtNetwork_Pressname.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtNetwork_Pressname.BackColor = Color.White
                Write_Monitor_Window("Press name changed to " & z)
                Write_Log("Press name changed to " & z)
                AlphaPad.Close()

            Case 25

                ' FileName is preset to z before the dialog opens, so the typed name is offered as
                ' the default.
                Child_Signature.SaveFileDialog1.FileName = z
                ' AlphaPad is closed first because ShowDialog blocks until the user closes the
                ' save dialog; closing it afterwards would keep the keypad open for the whole
                ' dialog.
                AlphaPad.Close()
                Child_Signature.SaveFileDialog1.ShowDialog()

            Case 26 'Job name changed

                ' Codes 26 and 27 target txtJobName and txtJobDescription, which are different
                ' controls from txte_name and txte_description used by codes 9 and 10.
                Child_Job.txtJobName.Text = z
                AlphaPad.Close()

            Case 27 'Job description changed

                Child_Job.txtJobDescription.Text = z
                AlphaPad.Close()

            Case 28 'Press name

                ' Code 28 saves the press label in txtPress_Label, which is separate from the
                ' network press name saved by code 24 in txtNetwork_Pressname.
                Child_Configure.txtPress_Label.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtPress_Label.BackColor = Color.White
                Write_Monitor_Window("Press label changed to " & z)
                Write_Log("Press label changed to " & z)
                AlphaPad.Close()

            Case 29

                ' Code 29 saves the same field as code 2 but writes no monitor or log message.
                Child_Configure.txtMaximizerApp.Text = z
                Child_Configure.WriteSoftwareINI()
                Child_Configure.txtMaximizerApp.BackColor = Color.White

                AlphaPad.Close()

            Case 30     'bluetooth name

                ' Comparing a String to Nothing with = is also True for an empty string, so an
                ' empty entry is rejected here. For example, "" fails and "ABCDEFGHIJKLMNOPQ" (17
                ' characters) fails, while a name of exactly 16 characters is accepted.
                If z = Nothing Or z.Length > 16 Then
                    ' On rejection, AlphaPad is not closed, so the user can correct the entry and
                    ' submit again.
                    MessageBox.Show(" Bluetooth Alias Must Be Between 1 and 16 Characters.", "Invalid Name Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Else
                    ' This is the only configure case that does not call WriteSoftwareINI and
                    ' writes no monitor or log message; the alias is kept in the text box and in
                    ' Com_lbl_BTname.
                    Child_Configure.txtDiscoverAs.Text = z
                    Child_Configure.txtDiscoverAs.BackColor = Color.White
                    ' Com_lbl_BTname is read back from the text box just after it was set, so it
                    ' holds the same value as z.
                    Com_lbl_BTname = Child_Configure.txtDiscoverAs.Text
                    AlphaPad.Close()
                End If

        End Select

    End Sub

End Class
