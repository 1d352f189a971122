Imports System.IO
Imports System.Threading

''' <summary>
''' Stand-in for the parts of System.IO.Ports.SerialPort that Mono does not give the program:
''' - ReceivedBytesThreshold: Mono's setter throws NotImplementedException. The program sets it
'''   before every request and its poll compares BytesToRead with it, so the value is kept here.
''' - the input queue: the program waits until BytesToRead holds the whole reply (up to 15 kB for
'''   signatures), as a Windows driver's queue allows; a Linux terminal holds 4 kB at most, so a
'''   thread here moves what arrives into a queue of the port's own.
''' - pseudo-terminals (the socat link to the monitor stand-in): Mono's Open sets the modem lines,
'''   which a pseudo-terminal does not have, and fails; such a port is opened as the device file.
''' </summary>
Public Class MonoSerialPort
    Inherits System.IO.Ports.SerialPort

    Private threshold As Integer = 1
    Private link As Stream
    Private ReadOnly received As New List(Of Byte)

    Public Sub New(container As System.ComponentModel.IContainer)
        MyBase.New(container)
    End Sub

    Public Shadows Property ReceivedBytesThreshold As Integer
        Get
            Return threshold
        End Get
        Set(value As Integer)
            threshold = value
        End Set
    End Property

    Public Shadows Sub Open()
        Try
            MyBase.Open()
            link = MyBase.BaseStream
        Catch ex As IOException
            link = New FileStream(PortName, FileMode.Open, FileAccess.ReadWrite, FileShare.ReadWrite, 1)
        End Try
        Dim reader As New Thread(AddressOf Receive) With {.IsBackground = True}
        reader.Start(link)
    End Sub

    Private Sub Receive(source As Object)
        Dim buffer(4095) As Byte
        Try
            Do
                Dim n = CType(source, Stream).Read(buffer, 0, buffer.Length)
                If n <= 0 Then Exit Do
                SyncLock received
                    received.AddRange(buffer.Take(n))
                End SyncLock
            Loop
        Catch ex As Exception
            ' The port was closed.
        End Try
    End Sub

    Public Shadows ReadOnly Property IsOpen As Boolean
        Get
            Return link IsNot Nothing
        End Get
    End Property

    Public Shadows Sub Close()
        If link Is Nothing Then Return
        If MyBase.IsOpen Then MyBase.Close() Else link.Close()
        link = Nothing
        DiscardInBuffer()
    End Sub

    Public Shadows ReadOnly Property BytesToRead As Integer
        Get
            SyncLock received
                Return received.Count
            End SyncLock
        End Get
    End Property

    Public Shadows Function Read(buffer As Byte(), offset As Integer, count As Integer) As Integer
        SyncLock received
            count = Math.Min(count, received.Count)
            received.CopyTo(0, buffer, offset, count)
            received.RemoveRange(0, count)
            Return count
        End SyncLock
    End Function

    Public Shadows Sub Write(buffer As Byte(), offset As Integer, count As Integer)
        link.Write(buffer, offset, count)
        link.Flush()
    End Sub

    Public Shadows Sub DiscardInBuffer()
        SyncLock received
            received.Clear()
        End SyncLock
    End Sub

    Public Shadows Sub DiscardOutBuffer()
        If MyBase.IsOpen Then MyBase.DiscardOutBuffer()
    End Sub
End Class
