' Reads one signature data frame from a serial port or a TCP stream into the shared buffer
' recBuff, checks its trailing CRC-16, and unpacks the payload into the shared curve arrays of
' Main. The frame length comes from Serial.ReceivedBytesThreshold or TCPBytesExpected, and the
' last two bytes hold the CRC, low byte first. After a good CRC, the payload is read as
' consecutive big-endian 16-bit words, 250 per curve row, using a running offset whose start
' depends on bHexBytes(3). Which groups of rows follow the signatures depends on bAutoSet(10),
' CCMCurveUpdated and iCaptureMode, and each group is read from where the enabled groups before it
' end. A good frame sets DataReceived and can trigger Child_Signature.Signature_Update, while any
' exception is shown in a message box and clears ComStartStop.
Imports ZenleTro.Global_Variables
Imports ZenleTro.GlobalConst
Imports ZenleTro.Constants
Imports System.Threading
Imports System.IO.Ports
Imports System.Net.Sockets

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing is stored in three cases: no bytes are waiting, a TCP frame arrives incomplete, or
    ''' the CRC does not match; in each case DataReceived is left as it was.
    ''' </summary>
    Public Sub GetSWSXSigData()
        ' Set only when the polled source reports waiting bytes, and it gates the whole read,
        ' check and unpack sequence.
        Dim bByteRead As Boolean = False
        Dim bytes As Integer = 0
        ' Running count of TCP bytes received so far; it is the write position in recBuff and is
        ' also subtracted from the requested count, so successive reads append rather than
        ' overwrite. It starts at 0 on every call, so a frame left partial by an earlier call is
        ' not resumed.
        Dim overallBytes As Integer = 0

        Try

            ' Hardware_Serial picks where the frame length Bytesread comes from and which source
            ' is polled for waiting data.
            If Hardware_Serial Then
                ' The receive threshold also serves as the full frame length, used for the read,
                ' for the CRC range and for the positions of the two CRC bytes.
                Bytesread = Serial.ReceivedBytesThreshold

                If Serial.BytesToRead > 0 Then
                    bByteRead = True
                End If
            Else
                ' For TCP the frame length is the expected count, which is also the completion
                ' target of the read loop below.
                Bytesread = TCPBytesExpected

                If myTcpStream.DataAvailable Then
                    bByteRead = True
                End If
            End If

            If bByteRead Then
                ' The read path is chosen by bTCPconnected, not by Hardware_Serial, so Bytesread
                ' comes from the branch above while the bytes come from whichever link this flag
                ' selects.
                If bTCPconnected Then
                    Do While myTcpStream.DataAvailable
                        ' Each read asks only for the bytes still missing; with 1000 expected and
                        ' 400 already received, it requests at most 600 bytes, written at index
                        ' 400.
                        bytes = myTcpStream.Read(recBuff, overallBytes, Bytesread - overallBytes)
                        overallBytes = overallBytes + bytes

                        ' While the frame is incomplete, the loop pauses 250 ms so more data can
                        ' arrive before DataAvailable is tested again; without the pause, the loop
                        ' could end as soon as the socket buffer is briefly empty.
                        If (overallBytes <> TCPBytesExpected) Then
                            Thread.Sleep(250)
                        End If

                        ' Stops once the target count is reached, even if more data is already
                        ' waiting; those bytes stay in the stream.
                        If (overallBytes >= TCPBytesExpected) Then
                            Exit Do
                        End If
                    Loop

                    ' A frame cut short because DataAvailable went false is dropped here without a
                    ' CRC check; its bytes stay in recBuff until the next call writes over them
                    ' from index 0.
                    If (overallBytes <> TCPBytesExpected) Then
                        Exit Sub
                    End If


                    myTcpStream.Flush()
                Else
                    ' Reads from index 0, so the frame starts at recBuff(0), as the CRC range and
                    ' the payload offsets below expect.
                    Serial.Read(recBuff, 0, Bytesread)

                    ' Drops whatever is left in the input buffer after this frame, so the next
                    ' call starts from new input.
                    Serial.DiscardInBuffer()
                End If

                ' CRC-16 with start value FFFF hex, processed least significant bit first: each
                ' byte is XORed into the low bits and then shifted out over eight steps.
                Crc = &HFFFF
                IGenPoly = &HA001 ' reversed polynomial

                ' Covers every byte except the last two, which carry the received CRC; for a
                ' 10-byte frame, bytes 0 to 7 are hashed and bytes 8 and 9 are compared.
                For iReadByteLoop = 0 To Bytesread - 3
                    HexByte = recBuff(iReadByteLoop)
                    Crc = (Crc) Xor HexByte

                    For ILoopByte = 1 To 8 Step 1
                        ' Comparing Crc / 2 with its truncated Int value tests the lowest bit, as
                        ' long as Ans231 keeps the fraction. Crc = 5 gives 2.5 against 2, so the
                        ' polynomial is applied after the shift. Crc = 4 gives 2 against 2, so
                        ' only the shift happens.
                        Ans231 = Crc / 2
                        Ans2 = Int(Crc / 2)
                        If Ans231 <> Ans2 Then
                            ' divide with stripping
                            Crc = Crc >> 1

                            ' xor with reversed polynomial
                            Crc = Crc Xor IGenPoly
                        Else
                            Crc = Crc >> 1 'just strip the remainder
                        End If
                    Next
                Next


                'lsb of CRC
                CsumFirstByte = Crc And &HFF
                'msb of CRC
                CsumSecondByte = Crc And &HFF00
                ' Masking with FF00 and shifting by 8 isolates the high byte, so Crc = 1234 hex
                ' gives 34 hex as the first byte and 12 hex as the second.
                CsumSecondByte = CsumSecondByte >> 8


                HCrc = recBuff(Bytesread - 1) 'high byte of CRC received value
                HCrc2 = recBuff(Bytesread - 2) 'low byte of CRC received value

                ' The frame is accepted only when the computed low byte equals the second-to-last
                ' received byte and the high byte equals the last one. On a mismatch nothing below
                ' runs, and the shared arrays keep their previous contents.
                If (CsumFirstByte = recBuff(Bytesread - 2) And CsumSecondByte = recBuff(Bytesread - 1)) Then
                    ' The payload start grows by 10 for each step of bHexBytes(3), from 14 for 1
                    ' to 64 for 6; any other value leaves DataOffset at whatever it held before.
                    If bHexBytes(3) = 1 Then
                        DataOffset = 14
                    ElseIf bHexBytes(3) = 2 Then
                        DataOffset = 24
                    ElseIf bHexBytes(3) = 3 Then
                        DataOffset = 34
                    ElseIf bHexBytes(3) = 4 Then
                        DataOffset = 44
                    ElseIf bHexBytes(3) = 5 Then
                        DataOffset = 54
                    ElseIf bHexBytes(3) = 6 Then
                        DataOffset = 64
                    End If

                    ' Each block reads 250 words for indexes 35 to 284 and moves DataOffset on by
                    ' 500 bytes. The five signature blocks together span 2500 bytes, so a start of
                    ' 14 ends at 2514.
                    For GetDataLoop = 35 To 284
                        HiByte = recBuff(DataOffset)
                        LoByte = recBuff(DataOffset + 1)
                        ' Bytes are combined high first: HiByte 01 hex and LoByte 2C hex give 012C
                        ' hex, which is 300.
                        MakeWord = HiByte
                        MakeWord = MakeWord << 8
                        MakeWord = MakeWord Or LoByte
                        ' recBuff(5) picks the half of each array: 81 or less fills rows 0 to 4,
                        ' and 82 or more fills rows 5 to 9. Every block uses the same test, so one
                        ' frame fills only one half.
                        If recBuff(5) < 82 Then Sigs(0, GetDataLoop) = MakeWord Else Sigs(5, GetDataLoop) = MakeWord
                        DataOffset = DataOffset + 2
                    Next

                    For GetDataLoop = 35 To 284
                        HiByte = recBuff(DataOffset)
                        LoByte = recBuff(DataOffset + 1)
                        MakeWord = HiByte
                        MakeWord = MakeWord << 8
                        MakeWord = MakeWord Or LoByte
                        If recBuff(5) < 82 Then Sigs(1, GetDataLoop) = MakeWord Else Sigs(6, GetDataLoop) = MakeWord
                        DataOffset = DataOffset + 2
                    Next

                    For GetDataLoop = 35 To 284
                        HiByte = recBuff(DataOffset)
                        LoByte = recBuff(DataOffset + 1)
                        MakeWord = HiByte
                        MakeWord = MakeWord << 8
                        MakeWord = MakeWord Or LoByte
                        If recBuff(5) < 82 Then Sigs(2, GetDataLoop) = MakeWord Else Sigs(7, GetDataLoop) = MakeWord
                        DataOffset = DataOffset + 2
                    Next

                    For GetDataLoop = 35 To 284
                        HiByte = recBuff(DataOffset)
                        LoByte = recBuff(DataOffset + 1)
                        MakeWord = HiByte
                        MakeWord = MakeWord << 8
                        MakeWord = MakeWord Or LoByte
                        If recBuff(5) < 82 Then Sigs(3, GetDataLoop) = MakeWord Else Sigs(8, GetDataLoop) = MakeWord
                        DataOffset = DataOffset + 2
                    Next

                    For GetDataLoop = 35 To 284
                        HiByte = recBuff(DataOffset)
                        LoByte = recBuff(DataOffset + 1)
                        MakeWord = HiByte
                        MakeWord = MakeWord << 8
                        MakeWord = MakeWord Or LoByte
                        If recBuff(5) < 82 Then Sigs(4, GetDataLoop) = MakeWord Else Sigs(9, GetDataLoop) = MakeWord
                        DataOffset = DataOffset + 2
                    Next


                    ' The envelope section is read only when bAutoSet(10) is set. It holds fifteen
                    ' blocks, five rows each of high, low and Bmark envelopes, 7500 bytes in all,
                    ' so from 2514 it ends at 10014. When the flag is clear, the following
                    ' sections are read from where the signatures end.
                    If bAutoSet(10) Then
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then HighEnvelope(0, GetDataLoop) = MakeWord Else HighEnvelope(5, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then HighEnvelope(1, GetDataLoop) = MakeWord Else HighEnvelope(6, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then HighEnvelope(2, GetDataLoop) = MakeWord Else HighEnvelope(7, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then HighEnvelope(3, GetDataLoop) = MakeWord Else HighEnvelope(8, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then HighEnvelope(4, GetDataLoop) = MakeWord Else HighEnvelope(9, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        ' The low envelope rows continue from where the high envelope rows
                        ' stopped, so the order of these groups fixes which bytes each array
                        ' receives.
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then LowEnvelope(0, GetDataLoop) = MakeWord Else LowEnvelope(5, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then LowEnvelope(1, GetDataLoop) = MakeWord Else LowEnvelope(6, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then LowEnvelope(2, GetDataLoop) = MakeWord Else LowEnvelope(7, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then LowEnvelope(3, GetDataLoop) = MakeWord Else LowEnvelope(8, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then LowEnvelope(4, GetDataLoop) = MakeWord Else LowEnvelope(9, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then BmarkEnvelope(0, GetDataLoop) = MakeWord Else BmarkEnvelope(5, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then BmarkEnvelope(1, GetDataLoop) = MakeWord Else BmarkEnvelope(6, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then BmarkEnvelope(2, GetDataLoop) = MakeWord Else BmarkEnvelope(7, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then BmarkEnvelope(3, GetDataLoop) = MakeWord Else BmarkEnvelope(8, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then BmarkEnvelope(4, GetDataLoop) = MakeWord Else BmarkEnvelope(9, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next
                    End If

                    ' The CCM curve rows are read only while CCMCurveUpdated is False. A
                    ' successful frame below can set it True, and later frames then skip these
                    ' 2500 bytes, so any position rows are read from the earlier offset.
                    If (CCMCurveUpdated = False) Then
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then CCMCurve(0, GetDataLoop) = MakeWord Else CCMCurve(5, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then CCMCurve(1, GetDataLoop) = MakeWord Else CCMCurve(6, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then CCMCurve(2, GetDataLoop) = MakeWord Else CCMCurve(7, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then CCMCurve(3, GetDataLoop) = MakeWord Else CCMCurve(8, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then CCMCurve(4, GetDataLoop) = MakeWord Else CCMCurve(9, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next
                    End If

                    ' Position rows are read only in capture mode 5, from wherever the enabled
                    ' sections before them ended; with every section present and a start of 14,
                    ' they occupy bytes 12514 to 15013.
                    If iCaptureMode = 5 Then

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then PosCurve(0, GetDataLoop) = MakeWord Else PosCurve(5, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then PosCurve(1, GetDataLoop) = MakeWord Else PosCurve(6, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then PosCurve(2, GetDataLoop) = MakeWord Else PosCurve(7, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then PosCurve(3, GetDataLoop) = MakeWord Else PosCurve(8, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next

                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord = MakeWord << 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 82 Then PosCurve(4, GetDataLoop) = MakeWord Else PosCurve(9, GetDataLoop) = MakeWord
                            DataOffset = DataOffset + 2
                        Next
                    End If

                    ' The update flags and the Child_Signature refresh run when ColumnNumber is
                    ' below 6, or otherwise when recBuff(5) is not 6. When ColumnNumber is 6 or
                    ' more and recBuff(5) is 6, the arrays are still filled but neither flag is
                    ' set and Signature_Update is not called.
                    If ColumnNumber < 6 Then
                        SignatureUpdated = True
                        ' While this stays True, later frames skip the CCM block in the offset
                        ' sequence above.
                        CCMCurveUpdated = True
                        Child_Signature.Signature_Update()
                    ElseIf recBuff(5) <> 6 Then
                        SignatureUpdated = True
                        CCMCurveUpdated = True
                        Child_Signature.Signature_Update()
                    End If

                    ' Set only after a frame has passed the CRC check and been unpacked, whichever
                    ' branch above was taken.
                    DataReceived = True
                End If
            End If
        Catch ex As Exception
            ' Any exception ends the call here after its text is shown, for example an index
            ' beyond the bounds of recBuff when the enabled sections need more bytes than it
            ' holds.
            MsgBox("Get Sig Data " & Chr(13) & ex.ToString)
            ' On this path, clearing ComStartStop is the only added state change, but the arrays
            ' may already be partly overwritten if the failure happened during unpacking.
            ComStartStop = False

            Exit Sub
        End Try
    End Sub
End Class
