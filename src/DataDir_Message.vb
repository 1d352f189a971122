' A form that offers to move the program's data from the install folder to a folder under the
' common application data path, built as <common app data>\<company>\<product>. Load shows both
' paths. Yes creates that folder, copies the top-level .ini files and five named subfolders into
' it, saves settings and closes. No only saves settings and closes. The shared Data_Dir value is
' switched to the new folder before copying and is put back if creation or copying throws.
Option Explicit On
Option Strict On
Imports Microsoft.VisualBasic.FileIO.FileSystem

Public Class DataDir_Message

    Private Sub DataDir_Message_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        '
        ' Rename the textboxes to indicate which directory is which.
        '
        Dim progdatadir As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName
        ' The second box shows the install folder, the copy source, not whatever Data_Dir held
        ' before.
        Dim prevdatadir As String = My.Application.Info.DirectoryPath

        txtProgDataDir.Text = progdatadir
        txtPrevDataDir.Text = prevdatadir

    End Sub

    Private Sub btnYes_Click(sender As System.Object, e As System.EventArgs) Handles btnYes.Click


        Dim StringNewPathOnly As String
        ' Kept so both failure paths can restore Data_Dir, leaving the program on its earlier
        ' location.
        Dim PrevDataDir As String = Data_Dir

        ' Data_Dir is switched before copying because every destination path below is built from
        ' it.
        Data_Dir = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & My.Application.Info.CompanyName & "\" & My.Application.Info.ProductName
        '
        ' Create default "common" TalsaRo data directory.
        '
        Try
            ' An existing folder is reused rather than treated as an error, so the copies below
            ' overwrite files of the same name.
            If IO.Directory.Exists(Data_Dir) Then
                MsgBox(Data_Dir & " already exists!")
            Else
                My.Computer.FileSystem.CreateDirectory(Data_Dir)
                MsgBox(Data_Dir & " created!")
            End If
        Catch ex As Exception
            ' A failure here is reported and the previous data location is kept.
            MsgBox(ex.Message, , "btnYes_Click()")
            Data_Dir = PrevDataDir
            Exit Sub
        End Try

        ' Any copy failure is logged and reported. The remaining folders in this block are then skipped,
        ' and the previous data location is kept.
        Try
            '
            ' Copy ini files
            '
            For Each File_Path As String In My.Computer.FileSystem.GetFiles(My.Application.Info.DirectoryPath, FileIO.SearchOption.SearchTopLevelOnly, "*.ini")
                ' Cutting off the install path's length leaves the file name with its leading
                ' separator, e.g. install path "C:\App" and file "C:\App\a.ini" give "\a.ini".
                StringNewPathOnly = File_Path.Remove(0, My.Application.Info.DirectoryPath.Length)
                My.Computer.FileSystem.CopyFile(File_Path, Data_Dir & "\" & StringNewPathOnly, True)
            Next
            '
            ' DataLog
            '
            If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\DataLog") Then
                ' A missing source folder still yields an empty folder, so the new location always
                ' ends up with all five subfolders.
                CopyDirectory(My.Application.Info.DirectoryPath & "\DataLog", Data_Dir & "\DataLog")
            Else
                My.Computer.FileSystem.CreateDirectory(Data_Dir & "\DataLog")
            End If
            '
            ' ExtData
            '
            If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\ExtData") Then
                CopyDirectory(My.Application.Info.DirectoryPath & "\ExtData", Data_Dir & "\ExtData")
            Else
                My.Computer.FileSystem.CreateDirectory(Data_Dir & "\ExtData")
            End If
            '
            ' Hardhit
            '
            If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Hardhit") Then
                CopyDirectory(My.Application.Info.DirectoryPath & "\Hardhit", Data_Dir & "\Hardhit")
            Else
                My.Computer.FileSystem.CreateDirectory(Data_Dir & "\Hardhit")
            End If
            '
            ' Job
            '
            If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Job") Then
                CopyDirectory(My.Application.Info.DirectoryPath & "\Job", Data_Dir & "\Job")
            Else
                My.Computer.FileSystem.CreateDirectory(Data_Dir & "\Job")
            End If
            '
            ' Signature
            '
            If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Signature") Then
                CopyDirectory(My.Application.Info.DirectoryPath & "\Signature", Data_Dir & "\Signature")
            Else
                My.Computer.FileSystem.CreateDirectory(Data_Dir & "\Signature")
            End If
        Catch ex As Exception
            ' The full exception text goes to the monitor window and the log, while the user sees
            ' only the message.
            Write_Monitor_Window(ex.ToString)
            Write_Log(ex.ToString)
            MsgBox(ex.Message, , "btnYes_Click()")
            ' Files already copied before the failure stay in the new folder. Only the setting is
            ' reverted.
            Data_Dir = PrevDataDir
            Exit Sub
        End Try

        ' Runs only when the directory creation and copying succeeded.
        Configure.WriteSoftwareINI()
        MessageBox.Show("It Is Recommended That You Restart TalsaRo Now", "File copying complete.", MessageBoxButtons.OK, MessageBoxIcon.Information)

        Me.Close()

    End Sub

    Private Sub btnNo_Click(sender As System.Object, e As System.EventArgs) Handles btnNo.Click
        ' Data_Dir is left unchanged here, but the settings are still written.
        Configure.WriteSoftwareINI()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Recursively mirrors sourcePath into destinationPath, creating folders as needed and
    ''' overwriting files of the same name. A subfolder "a\b" becomes destinationPath\a\b through
    ''' one nested call per level.
    ''' </summary>
    Public Sub CopyDirectory(ByVal sourcePath As String, ByVal destinationPath As String)
        Dim sourceDirectory As New System.IO.DirectoryInfo(sourcePath)
        If (Not System.IO.Directory.Exists(destinationPath)) Then
            System.IO.Directory.CreateDirectory(destinationPath)
        End If
        For Each sourceFileOrDirectory As System.IO.FileSystemInfo In sourceDirectory.GetFileSystemInfos()
            Dim destinationFileOrDirectory As String = System.IO.Path.Combine(destinationPath, sourceFileOrDirectory.Name)
            If TypeOf sourceFileOrDirectory Is System.IO.FileInfo Then
                'source is a file, copy the file
                System.IO.File.Copy(sourceFileOrDirectory.FullName, destinationFileOrDirectory, True)
            Else
                'source is a directory, copy the directory
                CopyDirectory(sourceFileOrDirectory.FullName, destinationFileOrDirectory)
            End If
        Next
    End Sub


    Private Sub lnkMoreInfo_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnkMoreInfo.LinkClicked

        ' Show opens the info form non-modally, so this form stays usable.
        DataDir_MoreInfo.Show()

    End Sub

End Class
