' Saves an edited job from the form's text boxes into a Key=Value .dat file in the Job folder
' under Data_Dir, and renames job files and signature folders when the lookup key changes.
' Save_Job_To_File first rejects a changed job number or name that already appears in an existing
' .dat file name. It then deletes the file selected in lstJobEdit, renames the matching signature
' folder and writes a fresh number.name.dat. Edit_Setpoints(0) and (1) are compared with the
' number and name boxes to detect a change and to name the old signature folder, and
' Job_Settings(0) chooses whether the name or the number acts as the job's key. Change_Job_Lookup
' renames the selected file and its signature folder to the new key and refreshes the listing.
Imports MySql.Data.MySqlClient
Imports System.IO

Partial Public Class job_display
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Requires an item selected in lstJobEdit, because that file is deleted before the new one is
    ''' written. Returns early and saves nothing when a duplicate number or name is found; an error
    ''' while writing is reported in a message box.
    ''' </summary>
    Public Sub Save_Job_To_File()
        Dim File As IO.StreamWriter
        Dim i As Integer
        Dim p As Integer

        Dim q As String = "No"
        ' Length of the value being checked for a duplicate, used by the number check and then
        ' reused by the name check.
        Dim dcount As Integer
        Dim size As String = ""

        ' Every .dat in the job folder is listed once here and scanned by both duplicate checks.
        Dim di As New IO.DirectoryInfo(Data_Dir & "\Job\")
        Dim aryFi As IO.FileInfo() = di.GetFiles("*.dat")


        ' The number check runs only when the number differs from Edit_Setpoints(0), so re-saving
        ' an unchanged number never matches the job's own file.
        If Edit_Setpoints(0) <> txte_jobnumber.Text Then
            dcount = Len(txte_jobnumber.Text)
            For Each fi2 In aryFi
                Dim l As Double = Math.Round(fi2.Length / 1024)
                size = l.ToString
                ' p becomes the length of the numeric prefix of the file name; a name of three
                ' digits and a period, such as 012.Part.dat, gives p = 3 directly.
                p = 1
                If IsNumeric(Microsoft.VisualBasic.Left(fi2.Name, 3)) And Mid(fi2.Name, 4, 1) = "." Then
                    p = 3
                Else
                    ' Otherwise p grows until Left(name, p) stops being numeric, and the
                    ' subtraction below turns that stopping point into the prefix length used for
                    ' comparison. A name with no leading digit leaves p at 1.
                    While IsNumeric(Microsoft.VisualBasic.Left(fi2.Name, p))
                        p = p + 1
                    End While
                    If p > 2 Then
                        p = p - 2
                    End If
                End If
                ' With equal lengths the entry must equal the whole prefix to count as taken. When
                ' the prefix is shorter than the entry, neither branch runs and the file is not
                ' treated as a match.
                If p = dcount Then
                    If txte_jobnumber.Text = Microsoft.VisualBasic.Left(fi2.Name, p) Then
                        Write_Monitor_Window("Job Number already exist. Changes were not saved")
                        Write_Log("Job Number already exist. Changes were not saved")
                        Exit Sub
                    End If
                ElseIf p > dcount Then
                    ' With a longer prefix, the entry is compared with the prefix's last dcount
                    ' characters, and it counts as taken only if every earlier character is 0.
                    ' Entering 7 against 007.Part.dat gives p = 3, dcount = 1 and Mid = "7", and
                    ' characters 2 and 1 are both 0, so the save is refused; against 107.Part.dat
                    ' the leading 1 jumps to dbl_break.
                    If txte_jobnumber.Text = Mid(fi2.Name, p - (dcount - 1), dcount) Then
                        For i = p - dcount To 1 Step -1
                            If "0" <> Mid(fi2.Name, i, 1) Then
                                GoTo dbl_break
                            End If
                        Next
                        Write_Monitor_Window("Job Number already exist. Changes were not saved")
                        Write_Log("Job Number already exist. Changes were not saved")
                        Exit Sub
                    End If
                End If


' Reached when a longer prefix has a non-zero leading character, moving on to the next file
' without refusing the save.
dbl_break:
            Next

            ' Padding comes after the checks, so 7 is checked as 7 but written, and used in the
            ' file and folder names below, as 007.
            txte_jobnumber.Text = txte_jobnumber.Text.PadLeft(3, "0"c)
        End If

        ' The name check likewise runs only when the name differs from Edit_Setpoints(1).
        If Edit_Setpoints(1) <> txte_name.Text Then
            dcount = Len(txte_name.Text)
            For Each fi3 In aryFi
                Dim m As Double = Math.Round(fi3.Length / 1024)
                size = m.ToString
                p = 1
                ' In names of three digits and a period, the job name starts at character 5; any
                ' other file name is compared from its first character.
                If IsNumeric(Microsoft.VisualBasic.Left(fi3.Name, 3)) And Mid(fi3.Name, 4, 1) = "." Then
                    p = 5
                Else
                    p = 1
                End If
                ' Only dcount characters are compared, so an entry that equals the start of an
                ' existing name also counts as taken: entering Bolt matches 003.BoltCap.dat
                ' because Mid gives Bolt.
                If txte_name.Text = Mid(fi3.Name, p, dcount) Then
                    Write_Monitor_Window("Job Name already exist. Changes were not saved")
                    Write_Log("Job Name already exist. Changes were not saved")
                    Exit Sub
                End If
            Next
        End If


        ' The old file is removed before the new one is written, so a changed number or name
        ' leaves a single .dat for the job instead of one under each name.
        My.Computer.FileSystem.DeleteFile(Data_Dir & "\Job\" & lstJobEdit.SelectedItem.ToString)


        ' The old signature folder is looked for as the old number, then the old name, then old
        ' number.name, and the first one found is renamed to the new number.name in the same
        ' parent folder. If none exists, nothing is renamed.
        If Edit_Setpoints(0) <> txte_jobnumber.Text Or Edit_Setpoints(1) <> txte_name.Text Then


            If IO.Directory.Exists(Data_Dir & "\Signature\" & Edit_Setpoints(0)) = True Then
                My.Computer.FileSystem.RenameDirectory(Data_Dir & "\Signature\" & Edit_Setpoints(0), txte_jobnumber.Text & "." & txte_name.Text)
            ElseIf IO.Directory.Exists(Data_Dir & "\Signature\" & Edit_Setpoints(1)) = True Then
                My.Computer.FileSystem.RenameDirectory(Data_Dir & "\Signature\" & Edit_Setpoints(1), txte_jobnumber.Text & "." & txte_name.Text)

            Else
                If IO.Directory.Exists(Data_Dir & "\Signature\" & Edit_Setpoints(0) & "." & Edit_Setpoints(1)) = True Then
                    My.Computer.FileSystem.RenameDirectory(Data_Dir & "\Signature\" & Edit_Setpoints(0) & "." & Edit_Setpoints(1), txte_jobnumber.Text & "." & txte_name.Text)

                End If

            End If




        End If

        ' False overwrites any existing file of that name instead of appending. The writer is
        ' opened before the Try, so a failure to create the file does not reach the handler below.
        File = New StreamWriter(Data_Dir & "\Job\" & txte_jobnumber.Text & "." & txte_name.Text & ".dat", False)
        Try

            Dim File_Length As Integer = Len(lstJobEdit.SelectedItem.ToString)
            Dim Number As String

            ' Both branches write the same [number.name] header; Job_Settings(0) decides only
            ' whether the name or the number appears in the saved message.
            If Job_Settings(0) = "Name" Then
                File.WriteLine("[" & txte_jobnumber.Text & "." & txte_name.Text & "]")
                Number = txte_name.Text
            Else
                File.WriteLine("[" & txte_jobnumber.Text & "." & txte_name.Text & "]")
                Number = txte_jobnumber.Text
            End If



            ' Each setting is written as a Key=Value line taken straight from its text box, with
            ' no validation or conversion. The order is channels 0 to 4 for the set, percent,
            ' benchmark and reverse groups, then the four stop degrees and zones 1 to 5 for those
            ' channels. The same groups and zones for channels 5 to 9 come next, with Tonnage_Mode
            ' last.
            File.WriteLine("Number=" & txte_jobnumber.Text)
            File.WriteLine("Name=" & txte_name.Text)
            File.WriteLine("Description=" & txte_description.Text)
            File.WriteLine("HighSet_0=" & txte_hs_0.Text)
            File.WriteLine("HighSet_1=" & txte_hs_1.Text)
            File.WriteLine("HighSet_2=" & txte_hs_2.Text)
            File.WriteLine("HighSet_3=" & txte_hs_3.Text)
            File.WriteLine("HighSet_4=" & txte_hs_4.Text)
            File.WriteLine("LowSet_0=" & txte_ls_0.Text)
            File.WriteLine("LowSet_1=" & txte_ls_1.Text)
            File.WriteLine("LowSet_2=" & txte_ls_2.Text)
            File.WriteLine("LowSet_3=" & txte_ls_3.Text)
            File.WriteLine("LowSet_4=" & txte_ls_4.Text)
            File.WriteLine("HighPer_0=" & txte_hper_0.Text)
            File.WriteLine("HighPer_1=" & txte_hper_1.Text)
            File.WriteLine("HighPer_2=" & txte_hper_2.Text)
            File.WriteLine("HighPer_3=" & txte_hper_3.Text)
            File.WriteLine("HighPer_4=" & txte_hper_4.Text)
            File.WriteLine("LowPer_0=" & txte_lper_0.Text)
            File.WriteLine("LowPer_1=" & txte_lper_1.Text)
            File.WriteLine("LowPer_2=" & txte_lper_2.Text)
            File.WriteLine("LowPer_3=" & txte_lper_3.Text)
            File.WriteLine("LowPer_4=" & txte_lper_4.Text)
            File.WriteLine("Benchmark_0=" & txte_bench_0.Text)
            File.WriteLine("Benchmark_1=" & txte_bench_1.Text)
            File.WriteLine("Benchmark_2=" & txte_bench_2.Text)
            File.WriteLine("Benchmark_3=" & txte_bench_3.Text)
            File.WriteLine("Benchmark_4=" & txte_bench_4.Text)
            File.WriteLine("Reverse_0=" & txte_rs_0.Text)
            File.WriteLine("Reverse_1=" & txte_rs_1.Text)
            File.WriteLine("Reverse_2=" & txte_rs_2.Text)
            File.WriteLine("Reverse_3=" & txte_rs_3.Text)
            File.WriteLine("Reverse_4=" & txte_rs_4.Text)
            ' Stop degrees exist for zones 1 to 4 only, while the zone limits below run up to zone
            ' 5.
            File.WriteLine("Zone_1_Stop_Degree=" & txte_pos1.Text)
            File.WriteLine("Zone_2_Stop_Degree=" & txte_pos2.Text)
            File.WriteLine("Zone_3_Stop_Degree=" & txte_pos3.Text)
            File.WriteLine("Zone_4_Stop_Degree=" & txte_pos4.Text)
            File.WriteLine("Zone_1_Ch0_High=" & txte_z1_h_0.Text)
            File.WriteLine("Zone_1_Ch1_High=" & txte_z1_h_1.Text)
            File.WriteLine("Zone_1_Ch2_High=" & txte_z1_h_2.Text)
            File.WriteLine("Zone_1_Ch3_High=" & txte_z1_h_3.Text)
            File.WriteLine("Zone_1_Ch4_High=" & txte_z1_h_4.Text)
            File.WriteLine("Zone_1_Ch0_Low=" & txte_z1_l_0.Text)
            File.WriteLine("Zone_1_Ch1_Low=" & txte_z1_l_1.Text)
            File.WriteLine("Zone_1_Ch2_Low=" & txte_z1_l_2.Text)
            File.WriteLine("Zone_1_Ch3_Low=" & txte_z1_l_3.Text)
            File.WriteLine("Zone_1_Ch4_Low=" & txte_z1_l_4.Text)
            File.WriteLine("Zone_2_Ch0_High=" & txte_z2_h_0.Text)
            File.WriteLine("Zone_2_Ch1_High=" & txte_z2_h_1.Text)
            File.WriteLine("Zone_2_Ch2_High=" & txte_z2_h_2.Text)
            File.WriteLine("Zone_2_Ch3_High=" & txte_z2_h_3.Text)
            File.WriteLine("Zone_2_Ch4_High=" & txte_z2_h_4.Text)
            File.WriteLine("Zone_2_Ch0_Low=" & txte_z2_l_0.Text)
            File.WriteLine("Zone_2_Ch1_Low=" & txte_z2_l_1.Text)
            File.WriteLine("Zone_2_Ch2_Low=" & txte_z2_l_2.Text)
            File.WriteLine("Zone_2_Ch3_Low=" & txte_z2_l_3.Text)
            File.WriteLine("Zone_2_Ch4_Low=" & txte_z2_l_4.Text)
            File.WriteLine("Zone_3_Ch0_High=" & txte_z3_h_0.Text)
            File.WriteLine("Zone_3_Ch1_High=" & txte_z3_h_1.Text)
            File.WriteLine("Zone_3_Ch2_High=" & txte_z3_h_2.Text)
            File.WriteLine("Zone_3_Ch3_High=" & txte_z3_h_3.Text)
            File.WriteLine("Zone_3_Ch4_High=" & txte_z3_h_4.Text)
            File.WriteLine("Zone_3_Ch0_Low=" & txte_z3_l_0.Text)
            File.WriteLine("Zone_3_Ch1_Low=" & txte_z3_l_1.Text)
            File.WriteLine("Zone_3_Ch2_Low=" & txte_z3_l_2.Text)
            File.WriteLine("Zone_3_Ch3_Low=" & txte_z3_l_3.Text)
            File.WriteLine("Zone_3_Ch4_Low=" & txte_z3_l_4.Text)
            File.WriteLine("Zone_4_Ch0_High=" & txte_z4_h_0.Text)
            File.WriteLine("Zone_4_Ch1_High=" & txte_z4_h_1.Text)
            File.WriteLine("Zone_4_Ch2_High=" & txte_z4_h_2.Text)
            File.WriteLine("Zone_4_Ch3_High=" & txte_z4_h_3.Text)
            File.WriteLine("Zone_4_Ch4_High=" & txte_z4_h_4.Text)
            File.WriteLine("Zone_4_Ch0_Low=" & txte_z4_l_0.Text)
            File.WriteLine("Zone_4_Ch1_Low=" & txte_z4_l_1.Text)
            File.WriteLine("Zone_4_Ch2_Low=" & txte_z4_l_2.Text)
            File.WriteLine("Zone_4_Ch3_Low=" & txte_z4_l_3.Text)
            File.WriteLine("Zone_4_Ch4_Low=" & txte_z4_l_4.Text)
            File.WriteLine("Zone_5_Ch0_High=" & txte_z5_h_0.Text)
            File.WriteLine("Zone_5_Ch1_High=" & txte_z5_h_1.Text)
            File.WriteLine("Zone_5_Ch2_High=" & txte_z5_h_2.Text)
            File.WriteLine("Zone_5_Ch3_High=" & txte_z5_h_3.Text)
            File.WriteLine("Zone_5_Ch4_High=" & txte_z5_h_4.Text)
            File.WriteLine("Zone_5_Ch0_Low=" & txte_z5_l_0.Text)
            File.WriteLine("Zone_5_Ch1_Low=" & txte_z5_l_1.Text)
            File.WriteLine("Zone_5_Ch2_Low=" & txte_z5_l_2.Text)
            File.WriteLine("Zone_5_Ch3_Low=" & txte_z5_l_3.Text)
            File.WriteLine("Zone_5_Ch4_Low=" & txte_z5_l_4.Text)
            ' Second block: channels 5 to 9, in the same group order used for channels 0 to 4
            ' above.
            File.WriteLine("HighSet_5=" & txte_hs_5.Text)
            File.WriteLine("HighSet_6=" & txte_hs_6.Text)
            File.WriteLine("HighSet_7=" & txte_hs_7.Text)
            File.WriteLine("HighSet_8=" & txte_hs_8.Text)
            File.WriteLine("HighSet_9=" & txte_hs_9.Text)
            File.WriteLine("LowSet_5=" & txte_ls_5.Text)
            File.WriteLine("LowSet_6=" & txte_ls_6.Text)
            File.WriteLine("LowSet_7=" & txte_ls_7.Text)
            File.WriteLine("LowSet_8=" & txte_ls_8.Text)
            File.WriteLine("LowSet_9=" & txte_ls_9.Text)
            File.WriteLine("HighPer_5=" & txte_hper_5.Text)
            File.WriteLine("HighPer_6=" & txte_hper_6.Text)
            File.WriteLine("HighPer_7=" & txte_hper_7.Text)
            File.WriteLine("HighPer_8=" & txte_hper_8.Text)
            File.WriteLine("HighPer_9=" & txte_hper_9.Text)
            File.WriteLine("LowPer_5=" & txte_lper_5.Text)
            File.WriteLine("LowPer_6=" & txte_lper_6.Text)
            File.WriteLine("LowPer_7=" & txte_lper_7.Text)
            File.WriteLine("LowPer_8=" & txte_lper_8.Text)
            File.WriteLine("LowPer_9=" & txte_lper_9.Text)
            File.WriteLine("Benchmark_5=" & txte_bench_5.Text)
            File.WriteLine("Benchmark_6=" & txte_bench_6.Text)
            File.WriteLine("Benchmark_7=" & txte_bench_7.Text)
            File.WriteLine("Benchmark_8=" & txte_bench_8.Text)
            File.WriteLine("Benchmark_9=" & txte_bench_9.Text)
            File.WriteLine("Reverse_5=" & txte_rs_5.Text)
            File.WriteLine("Reverse_6=" & txte_rs_6.Text)
            File.WriteLine("Reverse_7=" & txte_rs_7.Text)
            File.WriteLine("Reverse_8=" & txte_rs_8.Text)
            File.WriteLine("Reverse_9=" & txte_rs_9.Text)
            File.WriteLine("Zone_1_Ch5_High=" & txte_z1_h_5.Text)
            File.WriteLine("Zone_1_Ch6_High=" & txte_z1_h_6.Text)
            File.WriteLine("Zone_1_Ch7_High=" & txte_z1_h_7.Text)
            File.WriteLine("Zone_1_Ch8_High=" & txte_z1_h_8.Text)
            File.WriteLine("Zone_1_Ch9_High=" & txte_z1_h_9.Text)
            File.WriteLine("Zone_1_Ch5_Low=" & txte_z1_l_5.Text)
            File.WriteLine("Zone_1_Ch6_Low=" & txte_z1_l_6.Text)
            File.WriteLine("Zone_1_Ch7_Low=" & txte_z1_l_7.Text)
            File.WriteLine("Zone_1_Ch8_Low=" & txte_z1_l_8.Text)
            File.WriteLine("Zone_1_Ch9_Low=" & txte_z1_l_9.Text)
            File.WriteLine("Zone_2_Ch5_High=" & txte_z2_h_5.Text)
            File.WriteLine("Zone_2_Ch6_High=" & txte_z2_h_6.Text)
            File.WriteLine("Zone_2_Ch7_High=" & txte_z2_h_7.Text)
            File.WriteLine("Zone_2_Ch8_High=" & txte_z2_h_8.Text)
            File.WriteLine("Zone_2_Ch9_High=" & txte_z2_h_9.Text)
            File.WriteLine("Zone_2_Ch5_Low=" & txte_z2_l_5.Text)
            File.WriteLine("Zone_2_Ch6_Low=" & txte_z2_l_6.Text)
            File.WriteLine("Zone_2_Ch7_Low=" & txte_z2_l_7.Text)
            File.WriteLine("Zone_2_Ch8_Low=" & txte_z2_l_8.Text)
            File.WriteLine("Zone_2_Ch9_Low=" & txte_z2_l_9.Text)
            File.WriteLine("Zone_3_Ch5_High=" & txte_z3_h_5.Text)
            File.WriteLine("Zone_3_Ch6_High=" & txte_z3_h_6.Text)
            File.WriteLine("Zone_3_Ch7_High=" & txte_z3_h_7.Text)
            File.WriteLine("Zone_3_Ch8_High=" & txte_z3_h_8.Text)
            File.WriteLine("Zone_3_Ch9_High=" & txte_z3_h_9.Text)
            File.WriteLine("Zone_3_Ch5_Low=" & txte_z3_l_5.Text)
            File.WriteLine("Zone_3_Ch6_Low=" & txte_z3_l_6.Text)
            File.WriteLine("Zone_3_Ch7_Low=" & txte_z3_l_7.Text)
            File.WriteLine("Zone_3_Ch8_Low=" & txte_z3_l_8.Text)
            File.WriteLine("Zone_3_Ch9_Low=" & txte_z3_l_9.Text)
            File.WriteLine("Zone_4_Ch5_High=" & txte_z4_h_5.Text)
            File.WriteLine("Zone_4_Ch6_High=" & txte_z4_h_6.Text)
            File.WriteLine("Zone_4_Ch7_High=" & txte_z4_h_7.Text)
            File.WriteLine("Zone_4_Ch8_High=" & txte_z4_h_8.Text)
            File.WriteLine("Zone_4_Ch9_High=" & txte_z4_h_9.Text)
            File.WriteLine("Zone_4_Ch5_Low=" & txte_z4_l_5.Text)
            File.WriteLine("Zone_4_Ch6_Low=" & txte_z4_l_6.Text)
            File.WriteLine("Zone_4_Ch7_Low=" & txte_z4_l_7.Text)
            File.WriteLine("Zone_4_Ch8_Low=" & txte_z4_l_8.Text)
            File.WriteLine("Zone_4_Ch9_Low=" & txte_z4_l_9.Text)
            File.WriteLine("Zone_5_Ch5_High=" & txte_z5_h_5.Text)
            File.WriteLine("Zone_5_Ch6_High=" & txte_z5_h_6.Text)
            File.WriteLine("Zone_5_Ch7_High=" & txte_z5_h_7.Text)
            File.WriteLine("Zone_5_Ch8_High=" & txte_z5_h_8.Text)
            File.WriteLine("Zone_5_Ch9_High=" & txte_z5_h_9.Text)
            File.WriteLine("Zone_5_Ch5_Low=" & txte_z5_l_5.Text)
            File.WriteLine("Zone_5_Ch6_Low=" & txte_z5_l_6.Text)
            File.WriteLine("Zone_5_Ch7_Low=" & txte_z5_l_7.Text)
            File.WriteLine("Zone_5_Ch8_Low=" & txte_z5_l_8.Text)
            File.WriteLine("Zone_5_Ch9_Low=" & txte_z5_l_9.Text)
            ' Saves the combo box's displayed text, not its selected index.
            File.WriteLine("Tonnage_Mode=" & cbe_TonMode.Text)

            ' The file is closed before the messages are written, so it is complete on disk before
            ' anything is logged.
            File.Close()

            ' Any language other than English or Espanol falls back to the English message.
            If Language = "English" Then
                Write_Monitor_Window("(" & Number & ") changes were saved")
                Write_Log("(" & Number & ") changes were saved")
            ElseIf Language = "Espanol" Then
                Write_Monitor_Window("(" & Number & ") cambios feuron salvados")
                Write_Log("(" & Number & ") cambios feuron salvados")
            Else
                Write_Monitor_Window("(" & Number & ") changes were saved")
                Write_Log("(" & Number & ") changes were saved")
            End If

        Catch ex As Exception
            ' Close is retried so that a failure part way through the writes doesn't leave the
            ' file open, and a second error from Close is ignored. The partly written file stays
            ' on disk, and the earlier deletion is not undone.
            Try
                File.Close()
            Catch
            End Try
            MessageBox.Show("Write Job Settings Dat Error", "Job Settings Dat Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Renames the selected job's .dat file and signature folder when the key field is yellow and
    ''' no longer matches the selected file. Job_Settings(0) picks the name field or the number
    ''' field as the key, and the other field is not looked at.
    ''' </summary>
    Public Sub Change_Job_Lookup()
        If Job_Settings(0) = "Name" Then
            ' A name that already matches the selected file name plus .dat causes no rename, even
            ' when the field is yellow.
            If txte_name.BackColor = Color.Yellow And lstJobEdit.SelectedItem.ToString <> txte_name.Text & ".dat" Then
                My.Computer.FileSystem.RenameFile(Data_Dir & "\Job\" & lstJobEdit.SelectedItem.ToString, txte_name.Text & ".dat")
                ' The old folder name is the selected item with its last four characters, the
                ' .dat, removed; that folder must exist for the rename to succeed.
                My.Computer.FileSystem.RenameDirectory(Data_Dir & "\Signature\" & Microsoft.VisualBasic.Left(lstJobEdit.SelectedItem.ToString, lstJobEdit.SelectedItem.ToString.Length - 4), txte_name.Text)
                ' The listing is refreshed only after a rename, so lstJobEdit shows the new file
                ' name.
                Update_Job_Listing()
            End If
        Else
            ' Number mode follows the same steps with the job number as the key: selecting 012.dat
            ' with number 015 renames 012.dat to 015.dat and Signature\012 to Signature\015.
            If txte_jobnumber.BackColor = Color.Yellow And lstJobEdit.SelectedItem.ToString <> txte_jobnumber.Text & ".dat" Then
                My.Computer.FileSystem.RenameFile(Data_Dir & "\Job\" & lstJobEdit.SelectedItem.ToString, txte_jobnumber.Text & ".dat")
                My.Computer.FileSystem.RenameDirectory(Data_Dir & "\Signature\" & Microsoft.VisualBasic.Left(lstJobEdit.SelectedItem.ToString, lstJobEdit.SelectedItem.ToString.Length - 4), txte_jobnumber.Text)
                Update_Job_Listing()
            End If
        End If

    End Sub

End Class
