''' <summary>
''' Stand-in for one member of System.IO.Ports.SerialPort that Mono leaves out: its
''' ReceivedBytesThreshold setter throws NotImplementedException. The program sets the threshold
''' before every request and its poll compares BytesToRead with it (SendTimer_Tick), so the
''' stand-in keeps the value; the DataReceived event, which the threshold would drive, is not used.
''' </summary>
Public Class MonoSerialPort
    Inherits System.IO.Ports.SerialPort

    Private threshold As Integer = 1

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
End Class
