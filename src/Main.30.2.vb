' Receives one binary frame from either the serial port or the TCP stream into the shared recBuff,
' checks its trailing CRC-16, and unpacks the payload into the form's two-dimensional curve
' arrays. Unpacking walks one running DataOffset through consecutive 500-byte sections, so which
' optional groups are parsed (the three envelope arrays, CCMCurve, PosCurve) depends on form flags
' at the time of the call, and the sender's frame layout has to follow the same flags. Byte 5 of
' the frame decides whether rows 0 to 4 or rows 5 to 9 of every array are filled. After a frame
' passes the check, Child_Signature.Signature_Update may be called and DataReceived is set; any
' exception is shown in a message box and clears ComStartStop.
Imports System.Net.Sockets

Partial Public Class Main
    Inherits System.Windows.Forms.Form


#Region " Declarations"

#End Region

    ''' <summary>
    ''' Returns without reading anything when the selected link has no bytes waiting. The expected
    ''' frame length Bytesread is set before that test, and every later index, including where the
    ''' received CRC sits, is derived from it.
    ''' </summary>
    Sub GetSigData()
        Dim bDataReady As Boolean = False
        Try
            If Hardware_Serial = True Then
                ' On serial the frame length is taken to be the port's ReceivedBytesThreshold, so
                ' that setting and the device's frame size must match; one waiting byte is enough
                ' to count as ready.
                Bytesread = Serial.ReceivedBytesThreshold
                If Serial.BytesToRead > 0 Then bDataReady = True
            Else
                ' On TCP the length comes from TCPBytesExpected, and readiness is
                ' myTcpStream.DataAvailable.
                Bytesread = TCPBytesExpected
                If myTcpStream.DataAvailable Then bDataReady = True
            End If
            If bDataReady Then
                ' The read path is chosen by bTCPconnected, not by Hardware_Serial as in the
                ' readiness test above, so the two flags have to agree for the link that reported
                ' data to be the one read.
                If bTCPconnected = True Then
                    ' A short frame is dropped after a 250 ms wait for the rest, rather than
                    ' blocking on Read.
                    Dim iTcpGot As Integer = 0
                    ' NetworkStream.Read may return fewer bytes than asked for, so iTcpGot
                    ' accumulates the count and each call writes at the next free position.
                    ' Leaving through Exit Sub skips the CRC check, so recBuff is left partly
                    ' overwritten and DataReceived is not set by this call.
                    Do While iTcpGot < Bytesread
                        If Not myTcpStream.DataAvailable Then System.Threading.Thread.Sleep(250)
                        If Not myTcpStream.DataAvailable Then Exit Sub
                        ' Each read is capped at CInt(Bytesread) - iTcpGot, so any bytes queued
                        ' after this frame stay in the stream for the next call.
                        iTcpGot += myTcpStream.Read(recBuff, iTcpGot, CInt(Bytesread) - iTcpGot)
                    Loop
                Else
                    ' DiscardInBuffer drops whatever is still queued after the read, so the next
                    ' call works only with bytes that arrive later.
                    Serial.Read(recBuff, 0, Bytesread)
                    Serial.DiscardInBuffer()
                End If
                ' Reflected CRC-16 with start value 0xFFFF and polynomial 0xA001, processed least
                ' significant bit first. It covers bytes 0 to Bytesread-3, leaving out the last
                ' two bytes, which carry the received CRC. If Bytesread is below 2, the index
                ' Bytesread-1 used below is negative and the exception path runs.
                Crc = 65535
                IGenPoly = 40961

                For iReadByteLoop = 0 To Bytesread - 3
                    HexByte = recBuff(iReadByteLoop)
                    Crc = Crc Xor HexByte
                    ' Eight shift steps per byte, so every bit of the byte just XORed into Crc is
                    ' processed before the next byte is folded in.
                    For ILoopByte = 1 To 8
                        Ans231 = Crc / 2
                        Ans2 = Int(Crc / 2)
                        ' Crc / 2 is floating-point division and Int truncates it, so the two
                        ' differ only when Crc is odd, which makes this a test of the low bit.
                        ' Example: Crc = 5 gives 2.5 against 2, so it is shifted to 2 and XORed to
                        ' 0xA003; Crc = 4 gives 2 against 2 and is only shifted.
                        If Ans231 <> Ans2 Then
                            Crc = Crc >> 1
                            Crc = Crc Xor IGenPoly

                        Else
                            Crc = Crc >> 1
                        End If
                    Next
                Next
                ' Splits the CRC into its low and high bytes; with Crc = 0x1234, CsumFirstByte is
                ' 0x34 and CsumSecondByte is 0x1200 shifted right by 8, which is 0x12.
                CsumFirstByte = Crc And 255
                CsumSecondByte = Crc And 65280
                CsumSecondByte = CsumSecondByte >> 8
                ' HCrc gets the last byte and HCrc2 the one before it; the comparison below reads
                ' recBuff directly rather than these fields.
                HCrc = recBuff(Bytesread - 1)
                HCrc2 = recBuff(Bytesread - 2)

                ' The received CRC must be stored low byte first: the low byte at Bytesread-2 and
                ' the high byte at Bytesread-1. On a mismatch nothing is unpacked, and the arrays,
                ' DataReceived and the update flags keep their earlier values.
                If CsumFirstByte = recBuff(Bytesread - 2) And CsumSecondByte = recBuff(Bytesread - 1) Then

                    ' The payload start works out to 4 + 10 × bHexBytes(3), so 1 starts at byte 14
                    ' and 6 at byte 64. Any value outside 1 to 6 leaves DataOffset at whatever it
                    ' held before this call. The selector comes from bHexBytes, not from recBuff.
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

                    ' Each section holds 250 big-endian 16-bit words (high byte first) for columns
                    ' 35 to 284, so it uses 500 bytes and moves DataOffset on by 500; columns
                    ' below 35 are not written here. A byte 5 value below 79 fills row 0,
                    ' otherwise row 5. Example: bytes 0x01 then 0x2C give MakeWord 0x012C, which
                    ' is 300.
                    For GetDataLoop = 35 To 284
                        HiByte = recBuff(DataOffset)
                        LoByte = recBuff(DataOffset + 1)
                        MakeWord = HiByte
                        MakeWord <<= 8
                        MakeWord = MakeWord Or LoByte
                        If recBuff(5) < 79 Then
                            Sigs(0, GetDataLoop) = MakeWord
                        Else
                            Sigs(5, GetDataLoop) = MakeWord
                        End If

                        DataOffset = DataOffset + 2
                    Next
                    ' The five Sigs sections lie back to back and fill rows 1 to 4 (or 6 to 9) in
                    ' turn. With a start of 24, the first section covers bytes 24 to 523 and the
                    ' fifth ends at byte 2523.
                    For GetDataLoop = 35 To 284
                        HiByte = recBuff(DataOffset)
                        LoByte = recBuff(DataOffset + 1)
                        MakeWord = HiByte
                        MakeWord <<= 8
                        MakeWord = MakeWord Or LoByte
                        If recBuff(5) < 79 Then
                            Sigs(1, GetDataLoop) = MakeWord
                        Else
                            Sigs(6, GetDataLoop) = MakeWord
                        End If

                        DataOffset = DataOffset + 2
                    Next
                    For GetDataLoop = 35 To 284
                        HiByte = recBuff(DataOffset)
                        LoByte = recBuff(DataOffset + 1)
                        MakeWord = HiByte
                        MakeWord <<= 8
                        MakeWord = MakeWord Or LoByte
                        If recBuff(5) < 79 Then
                            Sigs(2, GetDataLoop) = MakeWord
                        Else
                            Sigs(7, GetDataLoop) = MakeWord
                        End If

                        DataOffset = DataOffset + 2
                    Next
                    For GetDataLoop = 35 To 284
                        HiByte = recBuff(DataOffset)
                        LoByte = recBuff(DataOffset + 1)
                        MakeWord = HiByte
                        MakeWord <<= 8
                        MakeWord = MakeWord Or LoByte
                        If recBuff(5) < 79 Then
                            Sigs(3, GetDataLoop) = MakeWord
                        Else
                            Sigs(8, GetDataLoop) = MakeWord
                        End If

                        DataOffset = DataOffset + 2
                    Next
                    For GetDataLoop = 35 To 284
                        HiByte = recBuff(DataOffset)
                        LoByte = recBuff(DataOffset + 1)
                        MakeWord = HiByte
                        MakeWord <<= 8
                        MakeWord = MakeWord Or LoByte
                        If recBuff(5) < 79 Then
                            Sigs(4, GetDataLoop) = MakeWord
                        Else
                            Sigs(9, GetDataLoop) = MakeWord
                        End If

                        DataOffset = DataOffset + 2
                    Next
                    ' The fifteen envelope sections, five each for HighEnvelope, LowEnvelope and
                    ' BmarkEnvelope, take up 7500 bytes and are parsed only when the Envelopes
                    ' auto-set flag is on. When the flag is off, the bytes that follow the Sigs
                    ' are read as CCMCurve or PosCurve data instead.
                    If bAutoSet(auto_set.Envelopes) = True Then
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                HighEnvelope(0, GetDataLoop) = MakeWord
                            Else
                                HighEnvelope(5, GetDataLoop) = MakeWord
                            End If
                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                HighEnvelope(1, GetDataLoop) = MakeWord
                            Else
                                HighEnvelope(6, GetDataLoop) = MakeWord
                            End If
                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                HighEnvelope(2, GetDataLoop) = MakeWord
                            Else
                                HighEnvelope(7, GetDataLoop) = MakeWord
                            End If
                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                HighEnvelope(3, GetDataLoop) = MakeWord
                            Else
                                HighEnvelope(8, GetDataLoop) = MakeWord
                            End If
                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                HighEnvelope(4, GetDataLoop) = MakeWord
                            Else
                                HighEnvelope(9, GetDataLoop) = MakeWord
                            End If
                            DataOffset = DataOffset + 2
                        Next
                        ' LowEnvelope begins 2500 bytes after the first HighEnvelope section and
                        ' uses the same row choice from byte 5.
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                LowEnvelope(0, GetDataLoop) = MakeWord
                            Else
                                LowEnvelope(5, GetDataLoop) = MakeWord
                            End If
                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                LowEnvelope(1, GetDataLoop) = MakeWord
                            Else
                                LowEnvelope(6, GetDataLoop) = MakeWord
                            End If
                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                LowEnvelope(2, GetDataLoop) = MakeWord
                            Else
                                LowEnvelope(7, GetDataLoop) = MakeWord
                            End If
                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                LowEnvelope(3, GetDataLoop) = MakeWord
                            Else
                                LowEnvelope(8, GetDataLoop) = MakeWord
                            End If
                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                LowEnvelope(4, GetDataLoop) = MakeWord
                            Else
                                LowEnvelope(9, GetDataLoop) = MakeWord
                            End If
                            DataOffset = DataOffset + 2
                        Next
                        ' BmarkEnvelope is the last envelope group. With a payload start of 24 it
                        ' begins at byte 24 + 2500 × 3 = 7524 and ends at byte 10023.
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                BmarkEnvelope(0, GetDataLoop) = MakeWord
                            Else
                                BmarkEnvelope(5, GetDataLoop) = MakeWord
                            End If
                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                BmarkEnvelope(1, GetDataLoop) = MakeWord
                            Else
                                BmarkEnvelope(6, GetDataLoop) = MakeWord
                            End If
                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                BmarkEnvelope(2, GetDataLoop) = MakeWord
                            Else
                                BmarkEnvelope(7, GetDataLoop) = MakeWord
                            End If
                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                BmarkEnvelope(3, GetDataLoop) = MakeWord
                            Else
                                BmarkEnvelope(8, GetDataLoop) = MakeWord
                            End If
                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                BmarkEnvelope(4, GetDataLoop) = MakeWord
                            Else
                                BmarkEnvelope(9, GetDataLoop) = MakeWord
                            End If
                            DataOffset = DataOffset + 2
                        Next
                    End If

                    ' CCMCurve is read only while CCMCurveUpdated is False, and the update block
                    ' below can set that flag to True. Once it is True, later frames leave
                    ' CCMCurve unchanged, and because no bytes are skipped, PosCurve is then read
                    ' from the offset where CCMCurve would otherwise start.
                    If CCMCurveUpdated = False Then
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                CCMCurve(0, GetDataLoop) = MakeWord
                            Else
                                CCMCurve(5, GetDataLoop) = MakeWord
                            End If

                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                CCMCurve(1, GetDataLoop) = MakeWord
                            Else
                                CCMCurve(6, GetDataLoop) = MakeWord
                            End If

                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                CCMCurve(2, GetDataLoop) = MakeWord
                            Else
                                CCMCurve(7, GetDataLoop) = MakeWord
                            End If

                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                CCMCurve(3, GetDataLoop) = MakeWord
                            Else
                                CCMCurve(8, GetDataLoop) = MakeWord
                            End If

                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                CCMCurve(4, GetDataLoop) = MakeWord
                            Else
                                CCMCurve(9, GetDataLoop) = MakeWord
                            End If

                            DataOffset = DataOffset + 2
                        Next
                    End If

                    ' PosCurve sections are read only in capture mode 5, starting wherever the
                    ' earlier optional groups left DataOffset. Example: a start of 24, envelopes
                    ' on and CCMCurve still pending give 24 + 2500 + 7500 + 2500 = 12524 as the
                    ' first PosCurve byte.
                    If iCaptureMode = 5 Then
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                PosCurve(0, GetDataLoop) = MakeWord
                            Else
                                PosCurve(5, GetDataLoop) = MakeWord
                            End If

                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                PosCurve(1, GetDataLoop) = MakeWord
                            Else
                                PosCurve(6, GetDataLoop) = MakeWord
                            End If

                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                PosCurve(2, GetDataLoop) = MakeWord
                            Else
                                PosCurve(7, GetDataLoop) = MakeWord
                            End If

                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                PosCurve(3, GetDataLoop) = MakeWord
                            Else
                                PosCurve(8, GetDataLoop) = MakeWord
                            End If

                            DataOffset = DataOffset + 2
                        Next
                        For GetDataLoop = 35 To 284
                            HiByte = recBuff(DataOffset)
                            LoByte = recBuff(DataOffset + 1)
                            MakeWord = HiByte
                            MakeWord <<= 8
                            MakeWord = MakeWord Or LoByte
                            If recBuff(5) < 79 Then
                                PosCurve(4, GetDataLoop) = MakeWord
                            Else
                                PosCurve(9, GetDataLoop) = MakeWord
                            End If

                            DataOffset = DataOffset + 2
                        Next
                    End If
                    ' When ColumnNumber is below 6, every accepted frame triggers the update.
                    ' Otherwise a frame whose byte 5 equals 6 is unpacked but does not set
                    ' SignatureUpdated or CCMCurveUpdated or call Signature_Update. Because 6 is
                    ' below 79, that frame has still written rows 0 to 4.
                    If ColumnNumber < 6 Then
                        SignatureUpdated = True
                        CCMCurveUpdated = True
                        Child_Signature.Signature_Update()
                    Else
                        If recBuff(5) <> 6 Then
                            SignatureUpdated = True
                            CCMCurveUpdated = True
                            Child_Signature.Signature_Update()
                        End If
                    End If
                    ' Set for every frame that passes the CRC check, including a frame that
                    ' skipped the update above.
                    DataReceived = True

                End If

            End If
        Catch ex As Exception
            ' Any failure lands here, for example an index past the end of recBuff when the frame
            ' is shorter than the offsets the flags call for, or an error from the port or stream.
            ' The full exception text is shown and ComStartStop is cleared.
            MsgBox("Get Sig Data " & vbCr & ex.ToString)
            ComStartStop = False
        End Try
    End Sub

End Class
