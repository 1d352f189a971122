''' <summary>
''' The tonnage monitor's memory and its rev2 binary link:
''' the register map of 17 columns of 16-bit words that the program reads and writes, and the
''' curve memory of 5 curves x 250 words per bank. Handle takes one request frame and gives the
''' reply frame; RecordStroke takes the load curves of one press stroke and updates peaks,
''' statistics and alarms the way the program reads them.
''' </summary>
Public Class MonitorMap

    Public Const Columns As Integer = 17
    Public Const Rows As Integer = 128          ' one byte of offset inside a column: words 0..127
    Public Const Points As Integer = 250        ' words per curve, crank angle 35..284 degrees
    Public Const FirstAngle As Integer = 35
    Public Const Zero As Integer = 1024         ' raw value of 0 tons; 1024 more = full capacity
    Const HistoryDepth As Integer = 25          ' strokes kept: banks &H06 + 3n, n = 0..24

    ' Run mode bits, high byte of Map(0,5).
    Const ModeSetup As Integer = &H1
    Const ModeLearn As Integer = &H2
    Const ModeReset As Integer = &H10
    Const ModeAlarm As Integer = &H20
    Const ModeRelearn As Integer = &H80
    ' Current-alarm bit of each alarm byte (Alarm_Status bit 2 / 10 in the program).
    Const AlarmLow As Integer = &H4             ' low byte: low setpoint (row 19), reverse (row 18)
    Const AlarmHigh As Integer = &H400          ' high byte: high setpoint (row 19), capacity (row 18)

    Public ReadOnly Regs(Columns - 1, Rows - 1) As Integer
    ReadOnly Banks As New Dictionary(Of Integer, Integer())
    ReadOnly History As New List(Of Integer(,))  ' raw curves of past strokes, newest first
    Dim AlarmCurves As Integer(,)

    Public Sub New(address As Integer, channels As Integer)
        Regs(5, 4) = address << 8                   ' address << 8 | baud code 0 (38400)
        Regs(8, 4) = 3021                           ' firmware number
        Regs(0, 7) = (channels - 1) << 8            ' MaxChan: 4 = total + 4 corners, 9 = two slides
        Regs(1, 7) = 1                              ' press type 0, one decimal place
        Regs(5, 7) = 51                             ' threshold, 5 % of capacity
        Regs(7, 7) = &H200                          ' autoset on: learning sets the setpoints
        SetNetwork("127.0.0.1", 31000, "255.255.255.0", "0.0.0.0")
        For ch = 0 To 9
            Dim tons As Integer = If(ch = 0 Or ch = 5, 2000, 500)
            Regs(ch, 9) = 600                       ' gain
            Regs(ch, 16) = 10                       ' auto-setpoint %
            Regs(ch, 17) = Zero                     ' reverse setpoint (1024 = off)
            Regs(ch, 21) = tons * 10                ' capacity, tons x 10^DP
            Regs(ch, 22) = 717                      ' high setpoint, 70 % of capacity
            Regs(ch, 23) = 256                      ' low setpoint, 25 % of capacity
            Regs(ch, 34) = Zero                     ' lowest load since clear
        Next
    End Sub

    ''' <summary>The address the monitor answers to (Map(5,4) high byte).</summary>
    Public ReadOnly Property Address As Integer
        Get
            Return Regs(5, 4) >> 8
        End Get
    End Property

    ''' <summary>Puts the network settings the monitor really has into Map(5,5), (6..7,4..6).</summary>
    Public Sub SetNetwork(ip As String, port As Integer, subnet As String, gateway As String)
        SyncLock Me
            Dim a = ip.Split("."c), m = subnet.Split("."c), g = gateway.Split("."c)
            Regs(6, 4) = (CInt(a(0)) << 8) Or CInt(a(1))
            Regs(6, 5) = (CInt(a(2)) << 8) Or CInt(a(3))
            Regs(7, 4) = (CInt(m(0)) << 8) Or CInt(m(1))
            Regs(7, 5) = (CInt(m(2)) << 8) Or CInt(m(3))
            Regs(6, 6) = (CInt(g(0)) << 8) Or CInt(g(1))
            Regs(7, 6) = (CInt(g(2)) << 8) Or CInt(g(3))
            Regs(5, 5) = port
        End SyncLock
    End Sub

    ''' <summary>Modbus CRC-16 (init &HFFFF, reflected polynomial &HA001) of the first count bytes.</summary>
    Public Shared Function Crc16(data As Byte(), count As Integer) As Integer
        Dim crc As Integer = &HFFFF
        For i = 0 To count - 1
            crc = crc Xor data(i)
            For b = 1 To 8
                If (crc And 1) = 1 Then crc = (crc >> 1) Xor &HA001 Else crc >>= 1
            Next
        Next
        Return crc
    End Function

    ''' <summary>
    ''' Answers one request frame (all bytes that came before an idle gap). Returns Nothing for a
    ''' frame with a bad CRC or for another address, as the device stays silent then.
    ''' </summary>
    Public Function Handle(frame As Byte()) As Byte()
        If frame Is Nothing OrElse frame.Length < 6 Then Return Nothing
        Dim n = frame.Length
        Dim crc = Crc16(frame, n - 2)
        If frame(n - 2) <> (crc And &HFF) OrElse frame(n - 1) <> (crc >> 8) Then Return Nothing
        Dim blocks = frame(3), dataAt = 4 + 10 * frame(3)
        If dataAt > n - 2 Then Return Nothing
        SyncLock Me
            If frame(0) <> Address AndAlso frame(0) <> &HFF Then Return Nothing
            Dim reply As New List(Of Byte)
            If frame(1) = &H41 Then
                reply.AddRange(frame.Take(dataAt))
                reply(0) = CByte(Address)
                For i = 0 To blocks - 1
                    ReadBlock(frame, 4 + 10 * i, reply)
                Next
            ElseIf frame(1) = &H42 Then
                For i = 0 To blocks - 1
                    dataAt = WriteBlock(frame, 4 + 10 * i, dataAt, n - 2)
                Next
                AfterWrite()
                reply.AddRange({CByte(Address), CByte(&H42), CByte(0), CByte(blocks), CByte(0), CByte(0)})
            Else
                Return Nothing
            End If
            Dim c = Crc16(reply.ToArray(), reply.Count)
            reply.Add(CByte(c And &HFF))
            reply.Add(CByte(c >> 8))
            Return reply.ToArray()
        End SyncLock
    End Function

    ' Block descriptor: +0 area (2 map, 3 curves), +1 &H60+column / bank, +2 byte offset, +3 columns,
    ' +4 rows, +7..+8 element size, +9 write mask.
    Private Sub ReadBlock(f As Byte(), o As Integer, reply As List(Of Byte))
        Dim cols As Integer = f(o + 3), rows As Integer = f(o + 4), size As Integer = CInt(f(o + 7)) << 8 Or f(o + 8)
        If f(o) = 3 Then
            Dim words = CurveBank(f(o + 1))
            For i = 0 To cols * rows * size \ 2 - 1
                Dim w = If(i < words.Length, words(i), Zero)
                reply.Add(CByte((w >> 8) And &HFF))
                reply.Add(CByte(w And &HFF))
            Next
        Else
            For r = 0 To rows - 1
                For c = 0 To cols - 1
                    Dim w = Word(f(o + 1) - &H60 + c, f(o + 2) \ 2 + r)
                    reply.Add(CByte(w >> 8))
                    reply.Add(CByte(w And &HFF))
                Next
            Next
        End If
    End Sub

    ' Applies one block's data (high byte first). Bytes: new = (old And Not mask) Or (value And mask);
    ' words are overwritten. A block whose data is cut short takes what is there. Returns where the
    ' next block's data starts.
    Private Function WriteBlock(f As Byte(), o As Integer, p As Integer, last As Integer) As Integer
        Dim cols As Integer = f(o + 3), rows As Integer = f(o + 4), size As Integer = CInt(f(o + 7)) << 8 Or f(o + 8)
        Dim mask As Integer = f(o + 9), col0 As Integer = f(o + 1) - &H60, offset As Integer = f(o + 2)
        If f(o) = 3 Then
            Dim words((cols * rows * size) \ 2 - 1) As Integer
            For i = 0 To words.Length - 1
                words(i) = If(p + 1 < last, CInt(f(p)) << 8 Or f(p + 1), Zero)
                p += 2
            Next
            Banks(f(o + 1)) = words
            Return p
        End If
        For r = 0 To rows - 1
            For c = 0 To cols - 1
                If size = 1 Then
                    If p < last Then
                        Dim old = GetByte(col0 + c, offset + r)
                        SetByte(col0 + c, offset + r, (old And Not mask And &HFF) Or (f(p) And mask))
                    End If
                    p += 1
                Else
                    If p + 1 < last Then SetWord(col0 + c, offset \ 2 + r, CInt(f(p)) << 8 Or f(p + 1))
                    p += 2
                End If
            Next
        Next
        Return p
    End Function

    ' What the monitor does on its own after a write: a reset request clears the alarms, a relearn
    ' request is taken, and a setpoint alarm whose setpoint was moved past the peak that raised it
    ' goes out.
    Private Sub AfterWrite()
        Dim mode = Regs(0, 5) >> 8
        If (mode And ModeReset) <> 0 Then
            For ch = 0 To 9
                Regs(ch, 18) = Regs(ch, 18) And Not (AlarmHigh Or AlarmLow)
                Regs(ch, 19) = Regs(ch, 19) And Not (AlarmHigh Or AlarmLow)
            Next
            Console.WriteLine("reset: alarms cleared")
        End If
        For ch = 0 To 9
            If (Regs(ch, 19) And AlarmHigh) <> 0 AndAlso Regs(ch, 36) <= Regs(ch, 22) Then Regs(ch, 19) = Regs(ch, 19) And Not AlarmHigh
            If (Regs(ch, 19) And AlarmLow) <> 0 AndAlso Regs(ch, 37) >= Regs(ch, 23) Then Regs(ch, 19) = Regs(ch, 19) And Not AlarmLow
        Next
        SetMode((mode And Not (ModeReset Or ModeRelearn Or ModeAlarm)) Or If(AnyAlarm(), ModeAlarm, 0))
    End Sub

    ''' <summary>
    ''' Takes the load curves of one stroke in tons (channel 0..9, point 0..249) and does what the
    ''' monitor does at the end of a stroke: raw curves through each channel's capacity, peak and
    ''' level rows, highest/lowest, counters, and alarms against the setpoints (setpoint alarms
    ''' are off in setup mode). In learn mode the stroke becomes the benchmark and, with autoset on,
    ''' the setpoints are set the autoset % (of the peak, or of capacity) around the peak.
    ''' </summary>
    Public Sub RecordStroke(load As Double(,), strokesPerMinute As Integer)
        SyncLock Me
            Dim maxChan = Math.Min(Regs(0, 7) >> 8, 9)
            Dim scale = 10 ^ (Regs(1, 7) And &HFF)
            Dim mode = Regs(0, 5) >> 8
            Dim raw(9, Points - 1) As Integer
            Dim alarm As Boolean = False
            For ch = 0 To 9
                Dim capacity = If(Regs(ch, 21) > 0, Regs(ch, 21), 1)
                Dim peak = 0, reverse = 0
                For k = 0 To Points - 1
                    raw(ch, k) = CInt(Math.Max(0, Math.Min(65535, Zero + load(ch, k) * scale * 1024 / capacity)))
                    peak = Math.Max(peak, raw(ch, k) - Zero)
                    reverse = Math.Max(reverse, Zero - raw(ch, k))
                Next
                If ch > maxChan Then Continue For
                Regs(ch, 25) = peak
                Regs(ch, 26) = Math.Max(0, raw(ch, 180 - 4 - FirstAngle) - Zero)    ' 4 degrees before bottom
                Regs(ch, 27) = Math.Max(0, raw(ch, 170 - FirstAngle) - Zero)        ' first level
                Regs(ch, 28) = Math.Max(0, raw(ch, 175 - FirstAngle) - Zero)        ' second level
                Dim at = Regs(3, 7) - FirstAngle                                      ' capture position
                Regs(ch, 29) = If(at >= 0 And at < Points, Math.Max(0, raw(ch, Math.Max(0, at)) - Zero), peak)
                Regs(ch, 30) = peak
                Regs(ch, 32) = reverse
                Regs(ch, 33) = Math.Max(Regs(ch, 33), peak)
                Regs(ch, 34) = Math.Min(Regs(ch, 34), peak)
                Regs(ch, 35) = peak
                Dim autoset = Regs(7, 7) >> 8
                If (mode And ModeLearn) <> 0 Then
                    Regs(ch, 24) = peak
                    If (autoset And 2) <> 0 Then
                        Dim band = If((autoset And 8) <> 0, Zero, peak) * Regs(ch, 16) \ 100
                        Regs(ch, 22) = peak + band
                        Regs(ch, 23) = Math.Max(0, peak - band)
                    End If
                End If
                If peak > Zero Then
                    Regs(ch, 18) = Regs(ch, 18) Or AlarmHigh : Regs(ch, 90) += 1 : Regs(ch, 31) = peak : alarm = True
                End If
                If (mode And ModeSetup) = 0 Then
                    If peak > Regs(ch, 22) Then
                        Regs(ch, 19) = Regs(ch, 19) Or AlarmHigh : Regs(ch, 36) = peak : Regs(ch, 38) += 1 : Regs(ch, 31) = peak : alarm = True
                    End If
                    If peak < Regs(ch, 23) Then
                        Regs(ch, 19) = Regs(ch, 19) Or AlarmLow : Regs(ch, 37) = peak : Regs(ch, 39) += 1 : Regs(ch, 31) = peak : alarm = True
                    End If
                    If Regs(ch, 17) <> Zero AndAlso reverse > Regs(ch, 17) Then
                        Regs(ch, 18) = Regs(ch, 18) Or AlarmLow : Regs(ch, 92) += 1 : alarm = True
                    End If
                End If
            Next
            History.Insert(0, raw)
            If History.Count > HistoryDepth Then History.RemoveAt(HistoryDepth)
            If (mode And ModeLearn) <> 0 Then
                Banks(&H6F) = Group(raw, 0)
                Banks(&HF0) = Group(raw, 5)
            End If
            If alarm Then
                AlarmCurves = raw
                mode = mode Or ModeAlarm
                Console.WriteLine("stroke {0}: alarm", Regs(0, 5) And &HFF)
            End If
            SetMode(mode)
            Regs(0, 5) = (Regs(0, 5) And &HFF00) Or ((Regs(0, 5) + 1) And &HFF)     ' stroke counter
            Regs(2, 5) = strokesPerMinute
            Dim parts = ((Regs(11, 26) << 16) Or Regs(11, 27)) + 1
            Regs(11, 26) = (parts >> 16) And &HFFFF
            Regs(11, 27) = parts And &HFFFF
        End SyncLock
    End Sub

    ' Curve bank by address high byte: live strokes &H06 + 3n / &H87 + 3n,
    ' alarm stroke &H51 / &HD2, position &H63 / &HE4, CCM &H66 / &HE7, high and low envelope
    ' &H69, &H6C / &HEA, &HED, benchmark &H6F / &HF0; the second of each pair holds channels 5-9.
    Private Function CurveBank(bank As Integer) As Integer()
        Dim first = If(bank < &H80, 0, 5)
        Dim b = If(bank < &H80, bank, bank - &H81)
        If b >= &H6 AndAlso b < &H51 AndAlso (b - &H6) Mod 3 = 0 Then
            Dim n = (b - &H6) \ 3
            Return If(n < History.Count, Group(History(n), first), Flat(Zero))
        End If
        Select Case b
            Case &H51
                Return If(AlarmCurves IsNot Nothing, Group(AlarmCurves, first), Flat(Zero))
            Case &H63
                Dim words(5 * Points - 1) As Integer
                For i = 0 To words.Length - 1
                    words(i) = FirstAngle + i Mod Points
                Next
                Return words
            Case &H66
                Return Average(first)
            Case &H69, &H6C
                Dim benchBank = bank + If(b = &H69, 6, 3)
                Dim bench = If(Banks.ContainsKey(benchBank), Banks(benchBank), Flat(Zero))
                Dim words(bench.Length - 1) As Integer
                For i = 0 To words.Length - 1
                    Dim pct = Regs(first + i \ Points, 16)
                    Dim band = Math.Abs(bench(i) - Zero) * pct \ 100 + 10
                    words(i) = If(b = &H69, bench(i) + band, Math.Max(0, bench(i) - band))
                Next
                Return words
        End Select
        Return If(Banks.ContainsKey(bank), Banks(bank), Flat(Zero))
    End Function

    Private Shared Function Group(raw As Integer(,), first As Integer) As Integer()
        Dim words(5 * Points - 1) As Integer
        For i = 0 To words.Length - 1
            words(i) = raw(first + i \ Points, i Mod Points)
        Next
        Return words
    End Function

    ' Cycle-to-cycle reference: the mean of the strokes kept.
    Private Function Average(first As Integer) As Integer()
        If History.Count = 0 Then Return Flat(Zero)
        Dim words(5 * Points - 1) As Integer
        For i = 0 To words.Length - 1
            Dim sum = 0
            For Each s In History
                sum += s(first + i \ Points, i Mod Points)
            Next
            words(i) = sum \ History.Count
        Next
        Return words
    End Function

    Private Shared Function Flat(value As Integer) As Integer()
        Return Enumerable.Repeat(value, 5 * Points).ToArray()
    End Function

    Private Function AnyAlarm() As Boolean
        For ch = 0 To 9
            If ((Regs(ch, 18) Or Regs(ch, 19)) And (AlarmHigh Or AlarmLow)) <> 0 Then Return True
        Next
        Return False
    End Function

    Private Sub SetMode(mode As Integer)
        Regs(0, 5) = ((mode And &HFF) << 8) Or (Regs(0, 5) And &HFF)
    End Sub

    Private Function Word(col As Integer, row As Integer) As Integer
        If col < 0 Or col >= Columns Or row < 0 Or row >= Rows Then Return 0
        Return Regs(col, row)
    End Function

    Private Sub SetWord(col As Integer, row As Integer, value As Integer)
        If col < 0 Or col >= Columns Or row < 0 Or row >= Rows Then Return
        Regs(col, row) = value And &HFFFF
    End Sub

    ' Byte b of a column: even = high byte of word b \ 2.
    Private Function GetByte(col As Integer, b As Integer) As Integer
        Dim w = Word(col, b \ 2)
        Return If(b Mod 2 = 0, w >> 8, w And &HFF)
    End Function

    Private Sub SetByte(col As Integer, b As Integer, value As Integer)
        Dim w = Word(col, b \ 2)
        SetWord(col, b \ 2, If(b Mod 2 = 0, (value << 8) Or (w And &HFF), (w And &HFF00) Or value))
    End Sub

End Class
