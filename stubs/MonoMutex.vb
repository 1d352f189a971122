Imports System.IO

''' <summary>
''' Stand-in for the named System.Threading.Mutex with which Main lets only one copy of the program
''' run (Main.3.vb): under Mono a named Mutex is private to its process, so every copy would own
''' it. Here the name is a file in the temp folder whose first byte is locked with FileStream.Lock,
''' a lock that Mono makes between processes; the lock is held for the life of the process.
''' </summary>
Public Class MonoMutex

    Private ReadOnly lockFile As FileStream
    Private owned As Boolean

    Public Sub New(initiallyOwned As Boolean, name As String, ByRef createdNew As Boolean)
        lockFile = New FileStream(Path.Combine(Path.GetTempPath(), name), FileMode.OpenOrCreate, FileAccess.ReadWrite, FileShare.ReadWrite)
        createdNew = TryLock()
        If Not initiallyOwned And createdNew Then
            lockFile.Unlock(0, 1)
            owned = False
        End If
    End Sub

    ''' <summary>True when this process holds the lock, or takes it within millisecondsTimeout (-1: no limit).</summary>
    Public Function WaitOne(millisecondsTimeout As Integer, exitContext As Boolean) As Boolean
        Dim until = DateTime.Now.AddMilliseconds(millisecondsTimeout)
        Do Until owned OrElse TryLock() OrElse (millisecondsTimeout >= 0 AndAlso DateTime.Now >= until)
            Threading.Thread.Sleep(50)
        Loop
        Return owned
    End Function

    Private Function TryLock() As Boolean
        Try
            lockFile.Lock(0, 1)
            owned = True
        Catch ex As IOException
            ' Another process holds the lock.
        End Try
        Return owned
    End Function
End Class
