Imports System.Threading

''' <summary>
''' The press the monitor watches: every few seconds one stroke. Each corner (channels 1-4 of the
''' outer slide, 6-9 of the inner one) carries its share of the slide's die load with a little
''' scatter, now and then one corner takes a hard hit, and the slide totals (channels 0 and 5) are
''' the sums of their corners. The load over the crank angle rises to the peak just before bottom
''' dead centre, snaps through to a small reverse load and dies away.
''' </summary>
Public Class PressSim

    ReadOnly Monitor As MonitorMap
    ReadOnly Rnd As Random
    ReadOnly Period As Integer
    Dim Clock As Timer
    ' Die load of each slide in tons and each corner's share of it.
    ReadOnly SlideTons() As Double = {1100, 800}
    ReadOnly Share() As Double = {0, 0.27, 0.24, 0.26, 0.23, 0, 0.25, 0.26, 0.25, 0.24}
    Const HardHitChance As Double = 0.1
    Const HardHit As Double = 1.4

    Public Sub New(monitor As MonitorMap, strokeMilliseconds As Integer, Optional seed As Integer = 0)
        Me.Monitor = monitor
        Period = strokeMilliseconds
        Rnd = If(seed = 0, New Random(), New Random(seed))
    End Sub

    Public Sub Start()
        Clock = New Timer(Sub(state) Stroke(), Nothing, Period, Period)
    End Sub

    ''' <summary>Runs one stroke and hands its load curves to the monitor.</summary>
    Public Sub Stroke()
        Dim load(9, MonitorMap.Points - 1) As Double
        Dim hit = If(Rnd.NextDouble() < HardHitChance, Rnd.Next(1, 10), -1)
        Dim bottom = 178 + Rnd.NextDouble() * 2 - 1
        For ch = 1 To 9
            If ch = 5 Then Continue For
            Dim tons = SlideTons(ch \ 5) * Share(ch) * (1 + Scatter() * 0.06)
            If ch = hit Then tons *= HardHit
            Dim total = If(ch < 5, 0, 5)
            For k = 0 To MonitorMap.Points - 1
                Dim v = tons * Shape(MonitorMap.FirstAngle + k, bottom)
                load(ch, k) = v
                load(total, k) += v
            Next
        Next
        Monitor.RecordStroke(load, CInt(60000 / Period))
    End Sub

    ' Share of the peak load at a crank angle: die contact 28 degrees before the peak, a sine rise,
    ' snap-through to -8 % within 6 degrees and back to nothing 16 degrees later.
    Private Shared Function Shape(angle As Double, peakAt As Double) As Double
        If angle < peakAt - 28 Then Return 0
        If angle <= peakAt Then Return Math.Sin((angle - peakAt + 28) / 28 * Math.PI / 2) ^ 2
        If angle <= peakAt + 6 Then Return 1 - 1.08 * (angle - peakAt) / 6
        If angle <= peakAt + 22 Then Return -0.08 * (1 - (angle - peakAt - 6) / 16)
        Return 0
    End Function

    ' Roughly normal scatter, mean 0, spread 1.
    Private Function Scatter() As Double
        Return Rnd.NextDouble() + Rnd.NextDouble() + Rnd.NextDouble() - 1.5
    End Function

End Class
