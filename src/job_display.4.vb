' Handles the Apply action of a job management form, choosing by the selected tab's caption
' whether to load a job file, save edits, delete a job file or create a new job. Job files are
' .dat files under Data_Dir\Job, and the list boxes show their file names. The main form's job
' number and name text boxes identify the loaded job, and edits and deletes of that job are
' refused. Each change is followed by Update_Job_Listing so the lists stay current, and messages
' follow the global Language setting with English as the fallback.
Imports ZenleTro.Global_Functions

Partial Public Class job_display
    Inherits System.Windows.Forms.Form

#Region "Job Tab User Access"

    ''' <summary>
    ''' Tabs are told apart by comparing SelectedTab.Text with the Job_tab_* captions, so a caption
    ''' matching none of them falls through to the create-new-job branch.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Try
            If TabControl1.SelectedTab.Text = Job_tab_Load Then
                'check for job load
                If lstJob.SelectedItem = Nothing Then
                    MsgBox("You must select a job to load")
                    Return
                End If

                'load job
                Write_Job_INI(Microsoft.VisualBasic.Left(lstJob.SelectedItem, lstJob.SelectedItem.Trim.Length - 4))
                ReadJobINI()

                'update lists to not show job that was loaded
                Update_Job_Listing()
            ElseIf TabControl1.SelectedTab.Text = Job_tab_Edit Then

                'check for selected job
                If lstJobEdit.SelectedItem = Nothing Then
                    ' Any Language value other than "English" or "Espanol" gets the English text.
                    If Language = "English" Then
                        MessageBox.Show("You must first select a job", "No Job Selected", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    ElseIf Language = "Espanol" Then
                        MessageBox.Show("Primero se debe seleccionar la tarea", "Tarea no seleccionada", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    Else
                        MessageBox.Show("You must first select a job", "No Job Selected", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End If

                End If

                'see if job being edited is the job that is loaded
                If lstJobEdit.SelectedItem = (Main.txtJobNumber.Text & "." & Main.txtJobName.Text & ".dat") Or lstJobEdit.SelectedItem = (Main.txtJobName.Text & ".dat") Or lstJobEdit.SelectedItem = (Main.txtJobNumber.Text & ".dat") Then
                    MessageBox.Show("Job is currently loaded.  Can't edit a loaded job.", "Job is currently loaded.  Can't edit a loaded job.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' Re-running the selection handler restores the edit fields from the selected
                    ' file, discarding unsaved changes, before the highlight colours are cleared.
                    lstJobEdit_SelectedIndexChanged(sender, e)
                    Set_Backcolor_To_White()
                    Return
                End If

                'write job file
                Save_Job_To_File()

                'update each list
                Update_Job_Listing()

                'set txtbackcolors to white
                Set_Backcolor_To_White()
            ElseIf TabControl1.SelectedTab.Text = Job_tab_DeleteJob Then

                'check for selected job
                If lstJob_Delete.SelectedItem Is Nothing Then
                    MsgBox("You must select a job to delete")
                    Return
                End If

                'see if job being deleted is currently loaded
                If lstJob_Delete.SelectedItem.ToString = Main.txtJobNumber.Text & "." & Main.txtJobName.Text & ".dat" Or lstJob_Delete.SelectedItem.ToString = Main.txtJobName.Text & ".dat" Or lstJob_Delete.SelectedItem.ToString = Main.txtJobNumber.Text & ".dat" Then
                    MessageBox.Show("Job is currently loaded.  Can't delete a loaded job.", "Job is currently loaded.  Can't delete a loaded job.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If


                'Get jobname without job number
                Dim A, Lengt As Integer
                Dim jobnm As String
                A = 1
                Lengt = Len(lstJob_Delete.SelectedItem.ToString)
                ' Builds the job label used in the monitor and log messages, and its form depends
                ' on Job_Settings(0).
                If Job_Settings(0) = "Name" Then
                    ' A three-digit prefix followed by a dot is skipped: for "006.Gadget.dat" A is
                    ' 5 and Mid takes 14 - 8 = 6 characters, giving "Gadget". Without such a
                    ' prefix, A is 1 and only ".dat" is removed.
                    If IsNumeric(Microsoft.VisualBasic.Left(lstJob_Delete.SelectedItem.ToString, 3)) And Mid(lstJob_Delete.SelectedItem.ToString, 4, 1) = "." Then
                        A = 5
                    Else
                        A = 1
                    End If
                    jobnm = Mid(lstJob_Delete.SelectedItem.ToString, A, Lengt - (A + 3))
                Else
                    ' In number mode a "NNN." prefix sets A to 3, so the label becomes the
                    ' three-digit number.
                    If IsNumeric(Microsoft.VisualBasic.Left(lstJob_Delete.SelectedItem.ToString, 3)) And Mid(lstJob_Delete.SelectedItem.ToString, 4, 1) = "." Then
                        A = 3
                    Else
                        ' Lengthens the prefix until it is no longer numeric, then A is reduced by
                        ' 2 when above 2. A name with no leading digit, such as "Widget.dat",
                        ' leaves A at 1.
                        Do While IsNumeric(Microsoft.VisualBasic.Left(lstJob_Delete.SelectedItem.ToString, A))
                            A = A + 1
                        Loop
                        If A > 2 Then A = A - 2
                    End If
                    ' When no number length remains, the label falls back to the file name without
                    ' ".dat", for example "Widget".
                    If A <= 1 Then
                        A = 1
                        jobnm = Mid(lstJob_Delete.SelectedItem.ToString, A, Lengt - (A + 3))
                    Else
                        ' A is the length of the leading job number, so "006.Gadget.dat" gives "006".
                        jobnm = Microsoft.VisualBasic.Left(lstJob_Delete.SelectedItem.ToString, A)
                    End If
                End If

                'get approval
                If Language = "English" Then
                    Result = MessageBox.Show("Do you want to delete " & lstJob_Delete.SelectedItem.ToString & "?", "Delete Job File", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                ElseIf Language = "Espanol" Then
                    Result = MessageBox.Show("Quieres borrar " & lstJob_Delete.SelectedItem.ToString & "?", "Borra el archivo de la tarea", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Else
                    Result = MessageBox.Show("Do you want to delete " & lstJob_Delete.SelectedItem.ToString & "?", "Delete Job File", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                End If
                ' The file is deleted only on Yes, and the lists are refreshed before the success
                ' message is written to the monitor window and the log.
                If Result = Windows.Forms.DialogResult.Yes Then
                    My.Computer.FileSystem.DeleteFile(Data_Dir & "\Job\" & lstJob_Delete.SelectedItem.ToString)
                    Update_Job_Listing()

                    'print to monitor windows
                    Write_Monitor_Window("(" & jobnm & ") was successfully deleted")
                    Write_Log("(" & jobnm & ") was successfully deleted")
                Else
                    Return
                End If
            Else
                ' Comparing a string with Nothing treats Nothing as an empty string, so any blank
                ' box blocks creation and shows the incomplete form message.
                If txtJobNumber.Text <> Nothing And txtJobName.Text <> Nothing And txtJobDescription.Text <> Nothing Then
                    ' Create_New_Job runs before Job_Number.
                    Create_New_Job()
                    Job_Number()
                Else
                    If Language = "English" Then
                        MessageBox.Show("All forms must be filled out for this job to be created", "Incomplete Form Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ElseIf Language = "Espanol" Then
                        MessageBox.Show("Todos los formatos deben ser llenados para que esta tarea se realize", "Formato incompleto introducido", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Else
                        MessageBox.Show("All forms must be filled out for this job to be created", "Incomplete Form Entry", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End If
                End If
            End If
        Catch ex As Exception
            ' Every exception in the handler ends here, and its full text is shown in a message
            ' box without being rethrown.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Clears the three new-job entry boxes and resets their highlight colours to white.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        txtJobDescription.Text = Nothing
        txtJobName.Text = Nothing
        txtJobNumber.Text = Nothing
        txtJobNumber.BackColor = Color.White
        txtJobName.BackColor = Color.White
        txtJobDescription.BackColor = Color.White
    End Sub

#End Region

End Class
