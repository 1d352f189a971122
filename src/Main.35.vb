' Decodes one ASCII message from recBuff into the map_ fields and the Map word table. Byte 2 picks
' the command, bytes 4 to 11 carry single-digit header fields, and the payload starts at offset 20
' with one 4-character field per channel. Header fields are packed two to a 16-bit Map(0, x) word,
' one in the upper byte and one in the lower. Most channel values are scaled so that 1024 equals
' that channel's map_Capacity, which only the "C" command sets. Any change noted in the two flags
' triggers ParseAlarms or ParseModeAndConfig once, after the command is handled.
' IsChannelCountInRange must approve a new channel count before the loops use it as an index
' limit.
Imports System.Threading
Partial Public Class Main
	Inherits System.Windows.Forms.Form
	
	'  LOCAL VARIABLES FOR DATA HEADER
	
    Private Sub HandleAsciiRx()
        'READ RECEIVE BUFFER
        Dim cCmd As Char = Convert.ToChar(recBuff(2)) 'COMMAND SENT BY THE BASE MONITOR TO THE LCD
        ' Set only by the header and the "@", "N", "[" and "_" cases, when a stored Map word
        ' differs from the new value; it decides whether ParseModeAndConfig runs at the end.
        Dim bHdrChgFlg As Boolean
        ' Set only in the "N" case when either alarm counter word changes; it decides whether
        ' ParseAlarms runs.
        Dim bAlmChgFlg As Boolean

        Dim sAMS As String = ""
        Dim sAMS1 As String = ""
        Dim sAMS2 As String = ""
        Dim sAMS3 As String = ""
        Dim sAMS4 As String = ""
        Dim sAMS3Num As String = ""
        Dim sAMS4Num As String = ""
        Dim sAlarmCnt As String = ""
        Dim sAMS1Num As String = ""
        Dim iHex As Integer = 0
        Dim sAMS2Num As String = ""
        Dim iASCIIByte As Integer = 0
        Dim iAMS1 As Integer = 0

        Dim sTemp As String = ""
        Dim iTemp As Integer = 0

        Dim sInteger As String = ""
        Dim iInteger As Integer = 0

        Dim sCV As String = ""
        Dim iCV As Integer = 0

        Dim sAvgC As String = ""
        Dim iAvgC As Integer = 0

        Dim sGA As String = ""
        Dim iGA As Integer = 0

        Dim sRC As String = ""
        Dim iRC As Integer = 0

        bHdrChgFlg = False
        bAlmChgFlg = False

        '  HANDLE DATA HEADER THAT IS COMMON TO ALL MESSAGES

        iHdrMaxChan = CInt(recBuff(4)) - 48
        ' Each header byte is one ASCII digit, so subtracting 48 ('0') gives its value, e.g. byte
        ' 52 ('4') gives 4. A count that fails the range check is ignored and the old map_MaxChan
        ' stays in force.
        If iHdrMaxChan <> map_MaxChan AndAlso IsChannelCountInRange(iHdrMaxChan) Then
            map_MaxChan = iHdrMaxChan
            ' Channel count goes in the upper byte of Map(0, 0) and the decimal point byte is
            ' kept, e.g. count 4 over &H0002 gives &H0402.
            Map(0, 0) = (map_MaxChan << 8) Or (Map(0, 0) And &HFF)
            bHdrChgFlg = True
        End If

        iHdrDecPt = CInt(recBuff(5)) - 48
        If iHdrDecPt <> map_DecPt Then
            map_DecPt = iHdrDecPt
            ' Masking with &HFF00 keeps the channel count in the upper byte while the decimal
            ' point replaces the lower byte.
            Map(0, 0) = (Map(0, 0) And &HFF00) Or map_DecPt
            bHdrChgFlg = True
        End If

        iHdrDiagMode = CInt(recBuff(6)) - 48
        If iHdrDiagMode <> map_DiagMode Then
            map_DiagMode = iHdrDiagMode
            ' Map(0, 1) holds diagnostic mode in the upper byte and time mode in the lower byte.
            Map(0, 1) = (map_DiagMode << 8) Or (Map(0, 1) And &HFF)
            bHdrChgFlg = True
        End If

        iHdrTimeMode = CInt(recBuff(7)) - 48
        If iHdrTimeMode <> map_TimeMode Then
            map_TimeMode = iHdrTimeMode
            Map(0, 1) = (Map(0, 1) And &HFF00) Or map_TimeMode
            bHdrChgFlg = True
        End If

        iHdrAvgMode = CInt(recBuff(8)) - 48
        If iHdrAvgMode <> map_AvgMode Then
            map_AvgMode = iHdrAvgMode
            ' Map(0, 2) holds average mode in the upper byte; its lower byte is the stop mode,
            ' which is read only in the "N" case.
            Map(0, 2) = (map_AvgMode << 8) Or (Map(0, 2) And &HFF)
            bHdrChgFlg = True
        End If

        iHdrShunt = CInt(recBuff(10)) - 48
        If iHdrShunt <> map_Shunt Then
            map_Shunt = iHdrShunt
            ' Map(0, 3) holds shunt in the upper byte and LED in the lower byte.
            Map(0, 3) = (map_Shunt << 8) Or (Map(0, 3) And &HFF)
            bHdrChgFlg = True
        End If

        iHdrLED = CInt(recBuff(11)) - 48
        If iHdrLED <> map_LED Then
            map_LED = iHdrLED
            Map(0, 3) = (Map(0, 3) And &HFF00) Or map_LED
            bHdrChgFlg = True
        End If

        '  PROCESS THE TYPE OF DATA

        Select Case cCmd

            Case "@"c 'Configuration Data
                ' Two characters become one byte, each taken as a nibble: "12" gives (1 << 4) + 2
                ' = &H12 (18), so decimal digits read as packed BCD. &HFFS on the next line is a
                ' Short 255 that keeps one byte.
                iTemp = ((recBuff(20) - 48) << 4) + (recBuff(21) - 48)
                map_PctBenchCap = iTemp And &HFFS
                iTemp = ((recBuff(22) - 48) << 4) + (recBuff(23) - 48)

                ' When alarm stops are not configurable, the hi-immediate byte is forced to 1
                ' whatever the message holds.
                If tonMonitor.bAlarmsStopConfigurable Then
                    map_HiImmed = iTemp And &HFFS
                Else
                    map_HiImmed = 1
                End If

                iTemp = (map_PctBenchCap << 8) Or map_HiImmed

                ' Percent bench capacity sits in the upper byte and hi-immediate in the lower.
                ' Comparing before the write means the flag is raised only on a real change.
                If Map(3, 0) <> iTemp Then
                    bHdrChgFlg = True
                End If
                Map(3, 0) = iTemp

                ' Val reads the leading number from the 4 characters and gives 0 when none is
                ' there. The fields read are at offsets 28, 36 and 40; offset 32 is skipped.
                sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 28, 4)
                iTemp = Val(sTemp)
                map_TFPNo1 = iTemp
                Map(5, 0) = iTemp
                sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 36, 4)
                iTemp = Val(sTemp)

                map_TFPNo2 = iTemp
                Map(7, 0) = iTemp

                sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 40, 4)
                iTemp = Val(sTemp)

                map_STINo = iTemp
                Map(8, 0) = iTemp

            Case "A"c
                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    ' Raw tons become a 1024-based fraction of capacity, e.g. 50 tons on a 200-ton
                    ' channel gives 50 * 1024 / 200 = 256. Channel N lives in Map row N + 3, and
                    ' column 1 holds average tons.
                    map_AvgTons(N) = Math.Round(iTemp * 1024 / map_Capacity(N), 0)
                    Map(N + 3, 1) = map_AvgTons(N)
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "B"c '  UP-STOKE BENCHMARK TONS
                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    ' Benchmark tons use Map column 2, with the same scaling as averages.
                    map_BMarkTons(N) = Math.Round(iTemp * 1024 / map_Capacity(N), 0)
                    Map(N + 3, 2) = map_BMarkTons(N)
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next
            Case "C"c 'REWORKED 10/11/04

                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    ' Capacity is stored raw in column 3. Every scaled command divides by it, so
                    ' scaled values depend on a "C" message having been handled first.
                    map_Capacity(N) = iTemp
                    Map(N + 3, 3) = map_Capacity(N)
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "D"c ' DELAY REVERSE AND SET RESERVOIR OFFSET AND POSITION
                ' Four unscaled 4-character fields at offsets 20, 24, 28 and 32 go to Map column
                ' 4, rows 3 to 6.
                sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20, 4)
                iTemp = Val(sTemp)
                map_DelayTime = iTemp
                Map(3, 4) = iTemp

                sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 24, 4)
                iTemp = Val(sTemp)
                map_DelayPos = iTemp
                Map(4, 4) = iTemp

                sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 28, 4)
                iTemp = Val(sTemp)
                map_RsvrOffset = iTemp
                Map(5, 4) = iTemp

                sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 32, 4)
                iTemp = Val(sTemp)
                map_RsvrPos = iTemp
                Map(6, 4) = iTemp

            Case "E"c 'AUTO-SPM - Auto-Setpoints
                Dim iTemp1 As Integer = 0
                Dim iTemp2 As Integer = 0

                For N As Integer = 0 To map_MaxChan 'PUT HI PCT IN THE UPPER BYTE WITH LO PCT IN THE LOWER
                    ' Per channel, characters 2 to 3 of the field hold the hi code and characters
                    ' 0 to 1 hold the lo code, each decoded as a nibble pair.
                    iTemp1 = ((recBuff(22 + (4 * N)) - 48) << 4) + (recBuff(23 + (4 * N)) - 48)
                    iTemp2 = ((recBuff(20 + (4 * N)) - 48) << 4) + (recBuff(21 + (4 * N)) - 48)
                    ' Except on model 5, a code is mapped to a percent: 0..10 doubles (0..20),
                    ' 11..15 steps by 5 from 25 to 45 (e.g. 12 gives (2 * 5) + 20 = 30), and
                    ' anything above 15 becomes 0. Model 5 keeps the raw code.
                    If iMonModel <> 5 Then

                        If iTemp1 <= 10 Then
                            iTemp1 = iTemp1 * 2
                        ElseIf iTemp1 <= 15 Then

                            iTemp1 = ((iTemp1 - 10) * 5) + 20
                        Else
                            iTemp1 = 0
                        End If
                    End If

                    iTemp1 = (iTemp1 << 8)
                    If iMonModel <> 5 Then


                        If iTemp2 <= 10 Then
                            iTemp2 = iTemp2 * 2
                        ElseIf iTemp2 <= 15 Then

                            iTemp2 = ((iTemp2 - 10) * 5) + 20
                        Else
                            iTemp2 = 0
                        End If
                    End If

                    ' Hi percent sits in the upper byte and lo percent in the lower. This word
                    ' goes only to map_AutoSetPct, not to Map.
                    map_AutoSetPct(N) = (iTemp1 + iTemp2)
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "H"c ' HI SETPOINT
                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    ' The setpoint and history commands ("H", "G", "I", "J", "K", "L", "M", "Q",
                    ' "R", "W") scale like averages but fill only their map_ arrays, not Map.
                    map_HiSetpt(N) = Math.Round(iTemp * 1024 / map_Capacity(N), 0)
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "G"c '  HIGHEST HI SINCE KNOWN NON-SETPOINT POINT
                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    map_HighestHi(N) = Math.Round(iTemp * 1024 / map_Capacity(N), 0)
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "I"c ' LAST HI ALARM POINT
                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    map_LastHiAlm(N) = Math.Round(iTemp * 1024 / map_Capacity(N), 0)
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "J"c ' LAST POINT: EITHER HI ALARM OR ABORT
                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    map_LastAlm(N) = Math.Round(iTemp * 1024 / map_Capacity(N), 0)
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "K"c ' LOWEST LO POINT
                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    map_LowestLo(N) = Math.Round(iTemp * 1024 / map_Capacity(N), 0)

                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "L"c ' LO SETPOINT
                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    map_LoSetpt(N) = Math.Round(iTemp * 1024 / map_Capacity(N), 0)
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "M"c ' LAST LO POINT
                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    map_LastLoAlm(N) = Math.Round(iTemp * 1024 / map_Capacity(N), 0)
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "N"c 'ALARM COUNTERS
                Dim j As Integer
                Dim i As Integer
                ' Bytes 12 to 15 are four digits, each Val'd to a value (0 if not numeric) and
                ' shifted in as a nibble, so "1203" gives &H1203. iHex starts at 0, so the result
                ' fits in 16 bits.
                For j = 0 To 3
                    sAMS1Num = System.Text.Encoding.ASCII.GetString(recBuff, 12 + j, 1)
                    iAMS1 = Val(sAMS1Num)
                    iHex = iHex << 4
                    iHex = iHex Or iAMS1
                Next

                If iHex <> Map(1, 14) Then 'AMS 1 & 2 COUNTER
                    Map(1, 14) = iHex 'Use same as listed in Modbus Document
                    bAlmChgFlg = True
                End If

                ' Bytes 16 to 19 form the second counter word the same way; iASCIIByte also starts
                ' at 0.
                For i = 0 To 3
                    sAMS2Num = System.Text.Encoding.ASCII.GetString(recBuff, 16 + i, 1)
                    iAMS1 = Val(sAMS2Num)
                    iASCIIByte = iASCIIByte << 4
                    iASCIIByte = iASCIIByte Or iAMS1
                Next

                If iASCIIByte <> Map(2, 14) Then 'AMS 3 & 4 COUNTER
                    Map(2, 14) = iASCIIByte 'Use same as listed in Modbus Document
                    bAlmChgFlg = True
                End If

                ' Stop mode comes from header byte 9 but is read only in this command, and it
                ' fills the lower byte of Map(0, 2).
                iHdrStop = CInt(recBuff(9)) - 48
                If iHdrStop <> map_Stop Then
                    map_Stop = iHdrStop
                    Map(0, 2) = (Map(0, 2) And &HFF00) Or map_Stop
                    bHdrChgFlg = True
                End If

                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    map_PeakTons(N) = Math.Round(iTemp * 1024 / map_Capacity(N), 0)
                    ' Peak tons use Map column 14, one row per channel from row 3.
                    Map(N + 3, 14) = map_PeakTons(N)
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

                ' Resolver position follows the last channel field at offset 24 + 4 * map_MaxChan
                ' and is 4 characters long, so the buffer must reach 28 + 4 * map_MaxChan. For
                ' example, 4 channels read bytes 40 to 43 and need a length of at least 44.
                If tonMonitor.bResolverSupported AndAlso 28 + 4 * map_MaxChan <= recBuff.Length Then 'MOVED CODE FROM END OF CASE STATEMENT
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * map_MaxChan + 4, 4)
                    iTemp = Val(sTemp)
                    map_RsvrPos = iTemp
                    Map(6, 4) = iTemp
                End If
            Case "Q"c ' LAST TIME BENCHMARK AMOUNT WAS CALCULATED
                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    map_B4Tons(N) = Math.Round(iTemp * 1024 / map_Capacity(N), 0)
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "R"c ' REVERSE POINT LAST TIME BENCHMARK WAS CALCULATED
                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    map_RevTons(N) = Math.Round(iTemp * 1024 / map_Capacity(N), 0)
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "T"c 'TRACK TONS
                Dim bUnderStroke As Boolean = False 'BENCHMARK (MARK) TONS GROW LEFT, TRACK TONS STARTS AT ZERO AND GROWS UP
                For N As Integer = 0 To map_MaxChan

                    ' Byte 45 is ASCII '-'. A negative field skips the sign and reads the three
                    ' digits after it.
                    If recBuff(20 + (4 * N)) = 45 Then 'NEGATIVE NUMBER AMID TRACK TONS
                        bUnderStroke = True
                        sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 21 + (4 * N), 3)

                    Else
                        bUnderStroke = False
                        sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + (4 * N), 4)
                    End If

                    iTemp = Val(sTemp)


                    ' Track tons are offset around 1024. With a 200-ton capacity, "-050" gives
                    ' 1024 - 256 = 768 and "0050" gives 256 + 1024 = 1280.
                    If bUnderStroke Then
                        map_TrackTons(N) = 1024 - Math.Round((iTemp * 1024) / map_Capacity(N), 0)
                    Else
                        map_TrackTons(N) = Math.Round((iTemp * 1024) / map_Capacity(N), 0) + 1024
                    End If

                    ' Bit 15 is then set, so 1280 is stored as &H8500.
                    map_TrackTons(N) = map_TrackTons(N) Or &H8000

                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "W"c
                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    map_RevSetpt(N) = Math.Round(iTemp * 1024 / map_Capacity(N), 0)
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "X"c ' HI ALARM COUNTER
                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    ' Alarm counters are stored raw, without capacity scaling.
                    map_HiAlmCnt(N) = iTemp
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "Y"c ' LO ALARM COUNTER
                For N As Integer = 0 To map_MaxChan
                    sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20 + 4 * N, 4)
                    iTemp = Val(sTemp)
                    map_LoAlmCnt(N) = iTemp
                    If N = 4 And map_MaxChan < 5 Then
                        Exit For
                    End If
                Next

            Case "["c 'RECEIVE SERVICE MODE RESPONSE
                sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 20, 4)
                iTemp = Val(sTemp)

                ' The threshold is scaled by channel 0's capacity only and kept in the upper byte
                ' of Map(3, 27). The comparison uses the shifted value, so the lower byte of the
                ' stored word takes part in it.
                map_Threshold = Math.Round((iTemp * 1024) / map_Capacity(0), 0)
                If (map_Threshold << 8) <> Map(3, 27) Then
                    Map(3, 27) = (map_Threshold << 8)
                    bHdrChgFlg = True
                End If

                sTemp = System.Text.Encoding.ASCII.GetString(recBuff, 32, 4)
                iTemp = Val(sTemp)

                map_SPM = iTemp
                Map(6, 27) = iTemp
                ' For models 5 and 7, handling stops after the SPM value. Exit Select still
                ' reaches the flag checks below.
                If iMonModel = 5 Or iMonModel = 7 Then Exit Select

                ' Setup count is nibble-decoded, but the address is decimal: "12" gives 1 * 10 + 2
                ' = 12. Setup count is packed into the upper byte of Map(7, 27) and the address
                ' into the lower.
                map_SetupCnt = ((recBuff(36) - 48) << 4) + (recBuff(37) - 48)

                map_Address = (((recBuff(38) - 48) * 10) + (recBuff(39) - 48))

                Map(7, 27) = (map_SetupCnt << 8) Or map_Address

            Case "^"c 'FREE RUN RESPONSE

                ' Free-run count is read from offset 32 and kept only in map_FreeRunCnt.
                sInteger = System.Text.Encoding.ASCII.GetString(recBuff, 32, 4)
                iInteger = Val(sInteger)

                map_FreeRunCnt = iInteger


            Case "_"c 'CONFIGURATION BAUD RATE SCREEN UPDATE USED FOR NON-VALIDATED MODULE PARAMETERS
                'LCD will use this command when the response from the DATASWITCH command is a non-validated parameter

                If tonMonitor.bConfigBaud Then
                    ' Two nibble-decoded bytes form the baud word, with the upper byte taken from
                    ' characters 36 to 37 and the lower byte from 38 to 39. Nothing is read unless
                    ' baud configuration is enabled.
                    iInteger = ((recBuff(36) - 48) << 4) + (recBuff(37) - 48)
                    iCV = ((recBuff(38) - 48) << 4) + (recBuff(39) - 48)
                    map_BaudUpperLower = (iInteger << 8) Or iCV
                    If map_BaudUpperLower <> Map(7, 31) Then
                        Map(7, 31) = map_BaudUpperLower
                        bHdrChgFlg = True
                    End If
                End If

            Case Else
                ' An unknown command stores no payload, but the header changes above have already
                ' been applied and are still acted on.
                Dim bUnknownCmd As Boolean = True

        End Select

        ' Alarms are reparsed before mode and configuration when both changed in one message.
        If bAlmChgFlg Then
            ParseAlarms()
        End If
        If bHdrChgFlg Then
            ParseModeAndConfig()
        End If

    End Sub

    ''' <summary>
    ''' Accepts a channel count only if it is zero or more and every per-channel structure can hold
    ''' index iMaxChan. This includes each array in the list, Map row iMaxChan + 3, and recBuff
    ''' through the last field, which ends at 20 + 4 * (iMaxChan + 1). For example, 7 channels need
    ''' a buffer length of at least 52. A header byte below '0' gives a negative count and is
    ''' rejected.
    ''' </summary>
    Private Function IsChannelCountInRange(ByVal iMaxChan As Integer) As Boolean
        If iMaxChan < 0 Then Return False
        Dim chanArrays As Array() = New Array() {map_Capacity, map_AvgTons, map_BMarkTons, map_AutoSetPct, map_HiSetpt, _
            map_HighestHi, map_LastHiAlm, map_LastAlm, map_LowestLo, map_LoSetpt, map_LastLoAlm, map_PeakTons, _
            map_B4Tons, map_RevTons, map_TrackTons, map_RevSetpt, map_HiAlmCnt, map_LoAlmCnt}
        For Each arr As Array In chanArrays
            ' Testing for Nothing first keeps GetUpperBound from being called on an array that has
            ' not been created.
            If arr Is Nothing OrElse iMaxChan > arr.GetUpperBound(0) Then Return False
        Next
        If iMaxChan + 3 > Map.GetUpperBound(0) Then Return False
        If 24 + 4 * iMaxChan > recBuff.Length Then Return False
        Return True
    End Function


End Class
