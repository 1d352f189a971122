' Relabels and enables the apply button when the job form's tab changes, then refreshes the job
' listing or proposes a new job number. Job_Number reads the .dat files in the Job folder under
' Data_Dir and counts up from 0 until no file name starts with that number (leading zeros are
' ignored). It then shows the number padded to three digits in txtJobNumber.
Imports System.IO

Partial Public Class job_display
    Inherits System.Windows.Forms.Form

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged


        ' Tabs are matched by their caption text, so a caption that equals none of these strings
        ' leaves the button unchanged.
        If TabControl1.SelectedTab.Text = Job_tab_Load Then
            btnApply.Text = Job_tab_Load
            btnApply.Enabled = True
            Update_Job_Listing()
        ElseIf TabControl1.SelectedTab.Text = Job_tab_Edit Then
            btnApply.Text = Job_lbl_SaveJob
            btnApply.Enabled = True
            Update_Job_Listing()
            Set_Backcolor_To_White()
        ElseIf TabControl1.SelectedTab.Text = Job_tab_CreateJob Then
            btnApply.Text = Job_tab_CreateJob
            btnApply.Enabled = True
            Job_Number()


        ElseIf TabControl1.SelectedTab.Text = Job_tab_DeleteJob Then
            btnApply.Text = Job_lbl_Delete


            ' Only these two User_ID values can delete; for anyone else the button is disabled.
            If User_ID = "Master" Or User_ID = "Fabrikam Automation" Then
                btnApply.Enabled = True
            Else
                btnApply.Enabled = False
            End If

            Update_Job_Listing()
        End If
    End Sub
    Sub Job_Number()



        Dim Detected_Dir As DirectoryInfo
        Dim Detected_File As FileInfo
        Dim Directory_Files() As FileInfo

        Dim Free_No As String = "Yes"
        Dim Count As Integer = 0
        Dim Free_No_Value As String = "000"
        Dim Curr_Size As String = ""
        Dim Length As Integer

        Detected_Dir = New DirectoryInfo(Data_Dir & "\Job\")

        Directory_Files = Detected_Dir.GetFiles("*.dat")

        ' With no .dat files the text box is set to 000. A missing Job folder makes GetFiles
        ' throw.
        If Directory_Files.Length = 0 Then
            txtJobNumber.Text = Free_No_Value
            Exit Sub
        End If
        ' Each pass tests one candidate, Count as text, and Count is raised only after the test,
        ' so on exit Free_No_Value holds the free number. Example: with 000.dat and 001.dat, 0 and
        ' 1 match and 2 matches neither, so the result is 002.
        Do While Free_No = "Yes"
            Free_No_Value = CStr(Count)
            Length = Len(Free_No_Value)
            For Each Detected_File In Directory_Files
                Curr_Size = Math.Round((Detected_File.Length / 1024)).ToString

                Dim File_Name As Integer = 1
                ' Three digits followed by a dot take a shortcut with a prefix length of 3.
                If IsNumeric(Microsoft.VisualBasic.Left(Detected_File.Name, 3)) And Mid(Detected_File.Name, 4, 1) = "." Then
                    File_Name = 3
                    GoTo CHECK_NAME
                End If
NEXT_LETTER:
                ' Otherwise File_Name grows until the leading part is no longer numeric, and 2 is
                ' then taken off when it is above 2.
                If IsNumeric(Microsoft.VisualBasic.Left(Detected_File.Name, File_Name)) Then
                    File_Name = File_Name + 1
                    GoTo NEXT_LETTER
                End If
                If File_Name > 2 Then File_Name = File_Name - 2
CHECK_NAME:
                ' With the same digit count, the candidate is taken only if it equals the prefix
                ' exactly.
                If Length = File_Name Then
                    If Free_No_Value = Microsoft.VisualBasic.Left(Detected_File.Name, File_Name) Then
                        Free_No = "Yes"

                        Exit For
                    End If
                ElseIf File_Name > Length Then
                    ' With a longer prefix, the candidate must match the prefix's last digits, and
                    ' every digit before them must be 0, so 007 counts as 7.
                    If Free_No_Value = Mid(Detected_File.Name, File_Name - (Length - 1), Length) Then
                        Dim So As Integer
                        For So = File_Name - Length To 1 Step -1
                            If "0" = Mid(Detected_File.Name, So, 1) Then
                            Else
                                ' A nonzero leading digit skips the No assignment, so Free_No
                                ' keeps the value it had before this file.
                                GoTo Finished
                            End If
                        Next
                        Free_No = "Yes"

                        Exit For
                    End If
                End If
                ' This file does not match; a later file can still set Yes and end the scan.
                Free_No = "No"
Finished:
            Next
            Count = Count + 1

        Loop

        ' Shorter numbers are padded to three digits; numbers with four or more digits stay as
        ' they are.
        Free_No_Value = Free_No_Value.PadLeft(3, "0"c)
        txtJobNumber.Text = Free_No_Value

    End Sub

End Class
