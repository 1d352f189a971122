Option Explicit On

Imports System.IO
Imports MySql.Data.MySqlClient

Partial Public Class Signature
    Inherits Form

#Region "Non-sub Methods"
    Private Sub Move_Files(sourceDir As String, destDir As String, fileExt As String)
        '=========================================================================
        '=========================================================================
        Try
            ' Subfolders are searched too, but each file lands directly in the backup folder, so
            ' files with the same name overwrite one another there.
            For Each Dir As String In My.Computer.FileSystem.GetFiles(sourceDir, FileIO.SearchOption.SearchAllSubDirectories, "*." + fileExt)

                Dim File As String = Path.GetFileName(Dir)
                ' Path.Combine drops sourceDir when destDir is a rooted path; a relative destDir
                ' ends up inside sourceDir.
                My.Computer.FileSystem.MoveFile(Dir, Path.Combine(sourceDir, destDir, File), True)
            Next
            ' This is a case-sensitive match anywhere in the path, so every folder path containing
            ' "HardHit" is kept.
            If sourceDir.Contains("HardHit") Then
                'DO NOT DELETE
            Else
                ' This throws if subfolders or files of other types remain, and the message box
                ' reports it.
                My.Computer.FileSystem.DeleteDirectory(sourceDir, FileIO.DeleteDirectoryOption.ThrowIfDirectoryNonEmpty)
            End If
        Catch ex As Exception
            ' Any failure stops the remaining moves, and files already moved stay moved.
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Move_Files() Error")
        End Try
    End Sub

    Private Sub Move_Directories(sourceDir As String, destDir As String)
        '============================================================================
        '============================================================================
        Dim File As String, Dir As String
        Dim sub_source_dir As String, sub_dest_dir As String
        Dim sub_dir_new As DirectoryInfo
        Try
            'move files from the top directory
            For Each Dir In My.Computer.FileSystem.GetFiles(sourceDir, FileIO.SearchOption.SearchTopLevelOnly, "*.*")
                File = Path.GetFileName(Dir)
                My.Computer.FileSystem.MoveFile(Dir, Path.Combine(sourceDir, destDir, File), True)
            Next
            'move files in sub directories
            For Each Dir In My.Computer.FileSystem.GetDirectories(sourceDir, FileIO.SearchOption.SearchTopLevelOnly, "*")
                sub_dir_new = New DirectoryInfo(Dir)
                sub_source_dir = sourceDir + "\" + sub_dir_new.Name
                sub_dest_dir = destDir + "\" + sub_dir_new.Name
                'create same directory in the Backup folder
                If My.Computer.FileSystem.DirectoryExists(sub_dest_dir) Then
                Else
                    My.Computer.FileSystem.CreateDirectory(sub_dest_dir)
                End If
                ' Files at the top of each subfolder move here, and deeper folders are moved by the
                ' nested call below before the delete.
                For Each sub_Dir_Files As String In My.Computer.FileSystem.GetFiles(sub_source_dir, FileIO.SearchOption.SearchTopLevelOnly, "*.*")
                    File = Path.GetFileName(sub_Dir_Files)
                    My.Computer.FileSystem.MoveFile(sub_Dir_Files, Path.Combine(sub_source_dir, sub_dest_dir, File), True)
                Next
                Move_Directories(sub_source_dir, sub_dest_dir)
                My.Computer.FileSystem.DeleteDirectory(sub_source_dir, FileIO.DeleteDirectoryOption.ThrowIfDirectoryNonEmpty)
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Move_Directories() Error")
        End Try
    End Sub

    ''' <summary>
    ''' Removes a signature file whose save failed part-way, so that no part-written file is left
    ''' to be opened or loaded later. A file that cannot be removed is left as it is.
    ''' </summary>
    Private Sub Delete_Partial_Signature_File(ByVal File_Name As String)
        Try
            If My.Computer.FileSystem.FileExists(File_Name) Then
                My.Computer.FileSystem.DeleteFile(File_Name)
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' True for a failed create or write of a signature file, the only errors that end a save.
    ''' </summary>
    Private Function Is_File_Error(ByVal ex As Exception) As Boolean
        Return TypeOf ex Is IOException Or TypeOf ex Is UnauthorizedAccessException
    End Function

    ''' <summary>
    ''' Names a signature file that a background save could not write, with the reason, in the
    ''' monitoring window and the log.
    ''' </summary>
    Private Sub Report_Signature_Not_Saved(ByVal File_Name As String, ByVal Reason As String)
        Dim Save_Error As String = "Signature not saved: " & File_Name & " (" & Reason & ")"
        Write_Monitor_Window(Save_Error)
        Write_Log(Save_Error)
    End Sub

#End Region

End Class
