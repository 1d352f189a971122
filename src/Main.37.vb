' Receives device replies over either a serial port or a TCP stream into the shared recBuff and
' turns them into form state. GetSIGSigData reads one signature frame and derives the header from
' fixed offsets: depth count, time or angle mode, corner count and envelope flag. It then unpacks
' every curve's 250 points into Sigs, CCMCurve, SigFileDegTm and SigFileInches, and uses
' GetSignatureFileAddress to fill each sigflags slot. GetFindSlimData reads a reply and checks a
' CRC-16 over it; on a match it stores the device address, and on serial the baud rate, to the INI
' file and the configuration form. Both methods share Bytesread, recBuff and the connection flags,
' set DataReceived when they succeed, and clear ComStartStop after showing any exception.
Imports System.Drawing.Printing
Imports System.IO.Ports
Imports System.Threading
Imports System.Math
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices


Partial Public Class Main
    Inherits Form

    'Find Device Declarations


#Region "Get Sig Data"
    ''' <summary>
    ''' Reads one frame, parses the header block that starts at byte 4000, then loops once per curve
    ''' (corner 0..nCorners for each depth), decoding the 16-byte point records at bytes 0..3999.
    ''' </summary>
    Public Sub GetSIGSigData()

        ' Untyped base address shared by every curve's time, angle and distance fields. It is set
        ' at 197 to 17 per depth, so 17 for one depth and 34 for two.
        Dim i
        Dim validhi As Boolean
        Dim validmid As Boolean
        Dim validlow As Boolean
        Dim Num_Bytes As Integer
        ' Per-point flag, true only when an angle-mode record carries its expected degree. It is
        ' built on the first curve and reused by every later curve and by the gap fill.
        Dim DistOkay(0 To 249) As Boolean
        Dim bDataAvailable As Boolean = False
        Dim iReadByteLoop As Integer

        Dim LowEnvOffset As Integer

        Dim LowRange As Integer
        Dim HiRange As Integer
        Dim nCrvType As Integer

        Dim nBytesRead As Integer
        Dim vers As Integer
        Dim nNumDepths As Integer
        Dim nCurvesPerCorner As Integer
        Dim lLoopCntC As Integer
        Dim nCurrentDepth As Integer
        Dim nCurrentCorner As Integer
        Dim nCurAgHiCrv As Integer
        Dim nCurAgLowCrv As Integer

        ' Any exception in parsing is reported in a message box, and ComStartStop is cleared.
        Try

            'get number of bytes read
            If (Hardware_Serial) Then
                ' On serial the frame length is taken as the port's ReceivedBytesThreshold, so a
                ' whole frame is expected once that many bytes have arrived.
                Bytesread = Serial.ReceivedBytesThreshold
                'wait for rs-422 to be ready
                If (Serial.BytesToRead > 0) Then
                    bDataAvailable = True
                End If
            Else
                ' On TCP the frame length is TCPBytesExpected, which the accumulating read loop
                ' below checks against.
                Bytesread = TCPBytesExpected
                'wait for rs-422 to be ready
                If (myTcpStream.DataAvailable) Then
                    bDataAvailable = True
                End If
            End If

            ' When nothing is waiting, parsing is skipped, but the update flags and
            ' Signature_Update at the end still run.
            If (bDataAvailable) Then

                ' The read path follows bTCPconnected, not Hardware_Serial, which only chose the
                ' length above.
                If (bTCPconnected) Then

                    While (myTcpStream.DataAvailable)
                        ' Appends at iReadByteLoop and asks only for the bytes still missing, so
                        ' partial TCP reads build one contiguous frame in recBuff.
                        nBytesRead = myTcpStream.Read(recBuff, iReadByteLoop, Bytesread - iReadByteLoop) 'Output buffer

                        iReadByteLoop += nBytesRead

                        ' Waits 250 ms between partial reads. The loop continues only while
                        ' DataAvailable stays true, so a stream that pauses too long ends the loop
                        ' early.
                        If (iReadByteLoop <> TCPBytesExpected) Then
                            System.Threading.Thread.Sleep(250)
                        End If

                        If iReadByteLoop >= TCPBytesExpected Then
                            Exit While
                        End If
                    End While

                    ' An incomplete TCP frame leaves without touching the header, the curves or
                    ' any flag, including DataReceived.
                    If (iReadByteLoop <> TCPBytesExpected) Then
                        Exit Sub
                    End If
                Else

                    ' Reads the frame from offset 0, then discards anything still buffered so the
                    ' next call starts at a frame boundary.
                    Serial.Read(recBuff, 0, Bytesread) 'Output buffer
                    Serial.DiscardInBuffer()

                End If

                ' 250 points of 16 bytes fill bytes 0..3999, so the header fields sit at 4000 and
                ' above.
                mySigHeader.nPoints = 250

                ' Header byte 4000 above 4 means two depths. For example, a value of 7 gives two
                ' depths, and the same value also drops two signatures at 154.
                If recBuff(4000) > 4 Then
                    mySigHeader.nDepths = 2
                Else
                    mySigHeader.nDepths = 1
                End If

                mySigHeader.bOuterValid = 1

                If mySigHeader.nDepths > 1 Then
                    mySigHeader.bInnerValid = 1
                Else
                    mySigHeader.bInnerValid = 0
                End If

                ' The characters "TB" at bytes 4040-4041 mark a time-based frame. Angle and
                ' distance validity are then the opposite of time validity, so exactly one of time
                ' or angle mode is active.
                If Chr(recBuff(4040)) = "T" And Chr(recBuff(4041)) = "B" Then
                    mySigHeader.bTimeValid = 1
                Else
                    mySigHeader.bTimeValid = 0
                End If

                If mySigHeader.bTimeValid = 1 Then
                    mySigHeader.bAngleValid = 0
                Else
                    mySigHeader.bAngleValid = 1
                End If

                mySigHeader.bDistanceValid = mySigHeader.bAngleValid

                ' With two depths there are always 4 corners. With one depth, angle mode takes the
                ' corner count from byte 4000. Time mode counts channels instead: it scans record
                ' bytes 5, 6 and 7 for any value other than 64, the zero level used by the
                ' (byte-64) conversion, and skips records that start with 255.
                If mySigHeader.bInnerValid Then
                    mySigHeader.nCorners = 4
                Else
                    If mySigHeader.bTimeValid = 0 Then
                        mySigHeader.nCorners = recBuff(4000)
                    Else
                        mySigHeader.nCorners = 4
                        For index1 As Integer = 0 To mySigHeader.nPoints - 1
                            If recBuff(index1 * 16) <> 255 Then
                                If recBuff(index1 * 16 + 5) <> 64 Then
                                    validhi = True
                                End If
                                If recBuff(index1 * 16 + 6) <> 64 Then
                                    validmid = True
                                End If
                                If recBuff(index1 * 16 + 7) <> 64 Then
                                    validlow = True
                                End If
                            End If
                        Next index1

                        ' A live low channel gives 4 corners, a live mid channel gives 2, and
                        ' otherwise the frame has 1.
                        If validlow = True Then
                            mySigHeader.nCorners = 4
                        Else
                            If validmid = True Then
                                mySigHeader.nCorners = 2
                            Else
                                mySigHeader.nCorners = 1
                            End If
                        End If
                    End If
                End If

                ' Signatures are corners plus one, times depths. For example, 4 corners and 2
                ' depths give 10, or 8 when byte 4000 is 7.
                mySigHeader.nSignatures = (mySigHeader.nCorners + 1) * mySigHeader.nDepths

                If (recBuff(4000) = 7) Then
                    mySigHeader.nSignatures -= 2
                End If

                ' Bit 2 (value 4) of byte 4004 sets the envelope flag. It decides the envelope
                ' slot addresses at 262-281 and the envelope requests at 425.
                mySigHeader.bEnvelopesValid = If((recBuff(4004) And 4) = 0, 0, 1)
                ' Depends on cVersion, which this method reads but never sets.
                mySigHeader.bShunt = If(mySigHeader.cVersion > 1, 1, 0)

                'compute total number of bytes to read
                Num_Bytes = mySigHeader.nPoints * 4

                If mySigHeader.bTimeValid <> 0 Then
                    ' Time-mode interval and sample rate are big-endian words at 4046 and 4048.
                    ' Zero becomes 1. For example, bytes 1 and 44 give 300, so the x axis at 292
                    ' runs 0, 300, 600, and so on.
                    nTmSigInverval = recBuff(4046) * 256 + recBuff(4047)
                    If nTmSigInverval = 0 Then
                        nTmSigInverval = 1
                    End If

                    nTmSigSampleRate = recBuff(4048) * 256 + recBuff(4049)
                    If nTmSigSampleRate = 0 Then
                        nTmSigSampleRate = 1
                    End If
                Else
                    nTmSigInverval = 1
                    nTmSigSampleRate = 1
                End If

                mySigHeader.bValidDepthReserved(0) = 0
                mySigHeader.bValidDepthReserved(1) = 0
                mySigHeader.bValidDepthReserved(2) = 0
                mySigHeader.bValidDepthReserved(3) = 0

                mySigHeader.bDisplayWayReserved(0) = 0
                mySigHeader.bDisplayWayReserved(1) = 0
                mySigHeader.bDisplayWayReserved(2) = 0
                mySigHeader.bDisplayWayReserved(3) = 0

                'load up pointers to signature files
                'Start with header values
                nCrvType = 0
                nCurrentDepth = 0
                nCurrentCorner = 0
                ' Byte 4001 is a power-of-ten divisor for fHighSet and fLowSet at 225-229.
                vers = recBuff(4001)
                nNumDepths = mySigHeader.nDepths
                nCurvesPerCorner = 3
                ' Evaluates to 17 per depth, one past the last slot GetSignatureFileAddress can
                ' return for that depth count (16 or 33).
                i = 5 * nCurvesPerCorner * nNumDepths + 2 * nNumDepths
                ' Envelope slot indices start right after the main curves. For example, 4 corners
                ' and 1 depth put the high slots from 5 and the low slots from 10; all three
                ' indices advance together at 410.
                nCurAgHiCrv = (mySigHeader.nCorners + 1) * nNumDepths
                nCurAgLowCrv = (mySigHeader.nCorners + 1) * nNumDepths * 2

                Dim noLimit As Integer = 0
                Dim slope As Single
                Dim Fa As Integer
                Dim PtNum As Integer
                Dim PCnt As Integer

                Fa = 0
                slope = 0
                LowRange = 0
                HiRange = 249
                LowEnvOffset = 0
                ' In angle mode, point n stands for degree n+35. The same 35 appears in the Sigs
                ' column and in LowEnvOffset below.
                If mySigHeader.bAngleValid <> 0 Then
                    LowRange = 35
                    HiRange = 284
                End If

                'Read Loop
                Do While nCurrentDepth < nNumDepths

                    'I need to know the depth and the corner here
                    mySigHeader.fCaps(nCrvType) = CSng(recBuff(4021 + (2 * nCrvType)) * 256 + recBuff(4020 + (2 * nCrvType)))

                    ' Only in angle mode with cVersion above 1. Each set point is a little-endian
                    ' word times the cap, divided by 1024 and by 10^vers. For example, word 512,
                    ' cap 1000 and vers 1 give 512*1000/1024/10 = 50.
                    If mySigHeader.cVersion > 1 Then
                        If mySigHeader.bTimeValid = 0 Then
                            mySigHeader.fHighSet(nCrvType) =
                                CSng((recBuff(4041 + (2 * nCrvType)) * 256 +
                                      recBuff(4040 + (2 * nCrvType)))) *
                                mySigHeader.fCaps(nCrvType) / 1024 / (10 ^ vers)
                            mySigHeader.fLowSet(nCrvType) =
                                CSng((recBuff(4061 + (2 * nCrvType)) * 256 +
                                      recBuff(4060 + (2 * nCrvType)))) *
                                mySigHeader.fCaps(nCrvType) / 1024 / (10 ^ vers)
                        End If
                    End If

                    '------------------------------------------------------------------------------------

                    mySigHeader.sigflags(nCrvType).nCorner = nCurrentCorner
                    ' The signature slot goes into both nIndex and nAddress, and the CCM slot goes
                    ' into nCCMAddress.
                    mySigHeader.sigflags(nCrvType).nIndex =
                        GetSignatureFileAddress(nCurrentCorner, nCurrentDepth, 0)
                    mySigHeader.sigflags(nCrvType).nAddress =
                        GetSignatureFileAddress(nCurrentCorner, nCurrentDepth, 0)
                    mySigHeader.sigflags(nCrvType).nDepth = nCurrentDepth
                    mySigHeader.sigflags(nCrvType).nCCMAddress =
                        GetSignatureFileAddress(nCurrentCorner, nCurrentDepth, 1)
                    mySigHeader.sigflags(nCrvType).nTimeAddress = i
                    mySigHeader.sigflags(nCrvType).nAngleAddress = i

                    ' Curve types 0-4 take distance address i+1 and types 5-9 take i+2. Any other
                    ' type keeps the value the slot already held.
                    If nCrvType >= 0 And nCrvType <= 4 Then mySigHeader.sigflags(nCrvType).nDistanceAddress = i + 1
                    If nCrvType >= 5 And nCrvType <= 9 Then mySigHeader.sigflags(nCrvType).nDistanceAddress = i + 2

                    ' Envelope slots get fixed indices, but their time, angle and distance
                    ' addresses are -1 unless envelopes are valid. Their CCM address is always -1.
                    If mySigHeader.bAngleValid Then
                        'Ag Crvs

                        mySigHeader.sigflags(nCurAgHiCrv).nCorner = nCurrentCorner
                        mySigHeader.sigflags(nCurAgHiCrv).nIndex =
                            GetSignatureFileAddress(nCurrentCorner, nCurrentDepth, 2)
                        mySigHeader.sigflags(nCurAgHiCrv).nAddress =
                            GetSignatureFileAddress(nCurrentCorner, nCurrentDepth, 2)
                        mySigHeader.sigflags(nCurAgHiCrv).nDepth = nCurrentDepth
                        mySigHeader.sigflags(nCurAgHiCrv).nCCMAddress = -1 'nothing
                        mySigHeader.sigflags(nCurAgHiCrv).nTimeAddress =
                            If(mySigHeader.bEnvelopesValid <> 0, i, -1)
                        mySigHeader.sigflags(nCurAgHiCrv).nAngleAddress =
                            If(mySigHeader.bEnvelopesValid <> 0, i, -1) 'angle or distance
                        mySigHeader.sigflags(nCurAgHiCrv).nDistanceAddress =
                            If(mySigHeader.bEnvelopesValid <> 0, i + 1, -1) 'distance
                        'Ag Crvs

                        mySigHeader.sigflags(nCurAgLowCrv).nCorner = nCurrentCorner
                        mySigHeader.sigflags(nCurAgLowCrv).nIndex =
                            GetSignatureFileAddress(nCurrentCorner, nCurrentDepth, 3)
                        mySigHeader.sigflags(nCurAgLowCrv).nAddress =
                            GetSignatureFileAddress(nCurrentCorner, nCurrentDepth, 3)
                        mySigHeader.sigflags(nCurAgLowCrv).nDepth = nCurrentDepth
                        mySigHeader.sigflags(nCurAgLowCrv).nCCMAddress = -1 'nothing
                        mySigHeader.sigflags(nCurAgLowCrv).nTimeAddress =
                            If(mySigHeader.bEnvelopesValid <> 0, i, -1)
                        mySigHeader.sigflags(nCurAgLowCrv).nAngleAddress =
                            If(mySigHeader.bEnvelopesValid <> 0, i, -1)
                        mySigHeader.sigflags(nCurAgLowCrv).nDistanceAddress =
                            If(mySigHeader.bEnvelopesValid <> 0, i + 1, -1)
                    End If

                    ' Record layout as read here: bytes 0-1 hold the point number (255 first means
                    ' missing), byte 2+13*depth holds inches, byte 3+11*depth holds CCM, and byte
                    ' 4+nCrvType holds the curve value.
                    For lLoopCntC = 0 To mySigHeader.nPoints - 1

                        'Read Signature Data
                        If nCrvType = 0 Then
                            ' The x axis and DistOkay are built only on the first curve. In time
                            ' mode the x axis is interval times point.
                            If mySigHeader.bAngleValid = 0 Then

                                If mySigHeader.bTimeValid <> 0 Then
                                    SigFileDegTm(lLoopCntC) = nTmSigInverval * lLoopCntC
                                End If
                            Else

                                ' A first byte of 255 marks a missing point: it gets its nominal
                                ' degree, DistOkay is cleared, and noLimit counts it for the gap
                                ' fill.
                                If recBuff(0 + 16 * lLoopCntC) = 255 Then
                                    SigFileDegTm(lLoopCntC) = lLoopCntC + 35
                                    DistOkay(lLoopCntC) = False
                                    noLimit += 1
                                Else

                                    ' The stored big-endian point number must equal point+35. For
                                    ' example, point 10 must carry 45; a mismatch is treated like
                                    ' a missing point.
                                    If ((recBuff(0 + 16 * lLoopCntC) * 256) + (recBuff(1 + 16 * lLoopCntC))) <>
                                       lLoopCntC + 35 Then
                                        SigFileDegTm(lLoopCntC) = lLoopCntC + 35
                                        DistOkay(lLoopCntC) = False
                                        noLimit += 1
                                    Else
                                        SigFileDegTm(lLoopCntC) = (recBuff(0 + 16 * lLoopCntC) * 256) +
                                                                  recBuff(1 + 16 * lLoopCntC)
                                        DistOkay(lLoopCntC) = True
                                        PtNum = lLoopCntC
                                    End If

                                End If
                            End If

                        End If


                        If mySigHeader.bAngleValid Then

                            ' Converts as (byte-64)*cap/128. For example, with cap 1000, byte 192
                            ' gives 1000, byte 64 gives 0 and byte 0 gives -500. Points without
                            ' DistOkay are left for the gap fill.
                            If DistOkay(lLoopCntC) Then
                                ' The row is corner + 5*depth, so depth 1 always starts at row 5,
                                ' even when corners are fewer than 4 and nCrvType is smaller.
                                Sigs(nCurrentCorner + nCurrentDepth * 5, lLoopCntC + 35) =
                                    CInt(CSng(
                                        ((recBuff(4 + 16 * lLoopCntC + nCrvType)) - 64) * mySigHeader.fCaps(nCrvType) /
                                        128))
                            End If

                            LowEnvOffset = 35

                        Else

                            If mySigHeader.bTimeValid <> 0 Then
                                ' In time mode the column is the point index with no degree
                                ' offset.
                                Sigs(nCurrentCorner + nCurrentDepth * 5, lLoopCntC) =
                                    CInt(CSng(
                                        ((recBuff(4 + 16 * lLoopCntC + nCrvType)) - 64) * mySigHeader.fCaps(nCrvType) /
                                        128))

                                LowEnvOffset = 0
                            End If

                        End If

                        ' CCM uses the same (byte-64)*cap/128 scale with the current curve's cap,
                        ' in the column offset for the active mode.
                        CCMCurve(nCurrentCorner + nCurrentDepth * 5, lLoopCntC + LowEnvOffset) =
                            CInt(CSng(
                                ((recBuff(3 + 16 * lLoopCntC + 11 * nCurrentDepth)) - 64) *
                                mySigHeader.fCaps(nCrvType) / 128))

                        'Depth of the Points
                        If ((nCurrentCorner = 0) And (mySigHeader.bDistanceValid <> 0)) Then
                            ' Inches are stored once per depth, from corner 0 only, and only in
                            ' angle mode.
                            SigFileInches(lLoopCntC, nCurrentDepth) =
                                recBuff(2 + 16 * lLoopCntC + 13 * nCurrentDepth)
                        End If

                    Next lLoopCntC


                    ' noLimit is nonzero only in angle mode, after missing points. A gap at point
                    ' 0 copies the next good point. A gap that runs to the end holds the last good
                    ' point. An interior gap steps from the last good point toward the next good
                    ' point by their difference divided by the gap length plus one.
                    If noLimit Then
                        ' PtNum tracks the last good or filled point and PCnt the next good point
                        ' after a gap.
                        PtNum = 0
                        PCnt = 0
                        For lLoopCntC = 0 To mySigHeader.nPoints - 1

                            If Not DistOkay(lLoopCntC) Then
                                noLimit = 0
                                'This processes noLimit Sig Points
                                For Fa = lLoopCntC To 249
                                    If DistOkay(Fa) Then
                                        PCnt = Fa
                                        Exit For
                                    End If
                                    noLimit += 1
                                Next

                                ' Only the point itself is filled in these two branches. Later
                                ' points of the same gap are reached by the outer loop with PtNum
                                ' naming the point just filled, so they copy or hold the same
                                ' value.
                                If lLoopCntC = 0 Then
                                    'just fill in the same number
                                    Sigs(nCurrentCorner + nCurrentDepth * 5, lLoopCntC + LowEnvOffset) =
                                        Sigs(nCurrentCorner + nCurrentDepth * 5, PCnt + LowEnvOffset)
                                ElseIf Fa >= 249 Then
                                    'if noLimit number of points goes past 249 then they are also extended points.
                                    Sigs(nCurrentCorner + nCurrentDepth * 5, lLoopCntC + LowEnvOffset) =
                                        Sigs(nCurrentCorner + nCurrentDepth * 5, PtNum + LowEnvOffset)
                                Else
                                    'find slope of interrupting point between the
                                    'last time (PtNum) and the start time (PCnt)
                                    slope = (Sigs(nCurrentCorner + nCurrentDepth * 5, PCnt + LowEnvOffset) -
                                             Sigs(nCurrentCorner + nCurrentDepth * 5, PtNum + LowEnvOffset)) / CSng(noLimit + 1)

                                    'fill in values from last point to first point
                                    Do While lLoopCntC < PCnt
                                        ' Each step adds slope to the previous point. For example,
                                        ' a last good value of 100 at point 9 and a next good
                                        ' value of 130 at point 12 give a gap of 2 and a slope of
                                        ' 10, so points 10 and 11 become 110 and 120.
                                        Sigs(nCurrentCorner + nCurrentDepth * 5, lLoopCntC + LowEnvOffset) =
                                            Sigs(nCurrentCorner + nCurrentDepth * 5, PtNum + LowEnvOffset) + slope
                                        PtNum = lLoopCntC
                                        lLoopCntC += 1
                                    Loop

                                End If


                                ' After interpolation lLoopCntC stands at PCnt, a good point, so
                                ' PtNum points there and the Next resumes after it.
                                PtNum = lLoopCntC
                            Else
                                PtNum = lLoopCntC
                            End If
                        Next
                    End If

                    ' The corner runs 0..nCorners inclusive before wrapping, so each depth has
                    ' nCorners+1 curves.
                    nCrvType += 1
                    nCurAgHiCrv += 1
                    nCurAgLowCrv += 1
                    nCurrentCorner += 1

                    'we're done at the last corner
                    ' so the depth has to go up by one
                    If nCurrentCorner > mySigHeader.nCorners Then
                        nCurrentCorner = 0
                        nCurrentDepth += 1
                    End If

                Loop


                ' Both envelope request flags are raised only when bit 2 was set, and are
                ' otherwise left unchanged.
                If mySigHeader.bEnvelopesValid <> 0 Then
                    bGetHiEnv = True
                    bGetLoEnv = True
                End If

            End If

            ' Runs whether or not a frame was available; only the incomplete-TCP exit skips it.
            SignatureUpdated = True
            CCMCurveUpdated = True

            Child_Signature.Signature_Update() 'make sure data is received ok

            DataReceived = True

        Catch myError As Exception
            ' The full exception text is shown, then ComStartStop is cleared.
            MsgBox("Get Sig Data " + vbCr + myError.ToString)
            ComStartStop = False
        End Try

    End Sub

    'get offset into the signature file
    Private Function GetSignatureFileAddress(nCorner As Integer, nDepth As Integer, nType As Integer) As Integer

        ' 0 = sig, 1, = ccm

        Select Case nType
            ' Slot layout for depth 0: 0-4 signature, 5 or 6 CCM (6 for corner 0), 7-11 high
            ' envelope, 12-16 low envelope. Any nonzero depth adds 17. For example, corner 2 at
            ' depth 1 gives high slot 26.
            Case 1 'CCM address
                If nDepth = 0 Then
                    If nCorner = 0 Then
                        GetSignatureFileAddress = 6
                    Else
                        GetSignatureFileAddress = 5
                    End If
                Else
                    If nCorner = 0 Then
                        GetSignatureFileAddress = 23
                    Else
                        GetSignatureFileAddress = 22
                    End If
                End If
            Case 2 'ag high address
                If nDepth = 0 Then
                    GetSignatureFileAddress = 7 + nCorner
                Else
                    GetSignatureFileAddress = 24 + nCorner
                End If
            Case 3 'ag low address
                If nDepth = 0 Then
                    GetSignatureFileAddress = 12 + nCorner
                Else
                    GetSignatureFileAddress = 29 + nCorner
                End If
            Case Else
                If nDepth = 0 Then
                    GetSignatureFileAddress = 0 + nCorner
                Else
                    GetSignatureFileAddress = 17 + nCorner
                End If
        End Select

    End Function
#End Region
    ''' <summary>
    ''' Handles a find-device reply. The frame is accepted only when its trailing CRC matches.
    ''' </summary>
    Public Sub GetFindSlimData()
        Try

            'get number of bytes read
            If (Hardware_Serial) Then

                ' The length is chosen by Hardware_Serial, but the read path below is chosen by
                ' Serial.IsOpen.
                Bytesread = Serial.ReceivedBytesThreshold
            Else
                Bytesread = TCPBytesExpected

            End If

            ' With neither link open nothing is read, and the CRC runs over whatever recBuff
            ' already holds.
            If (Serial.IsOpen Or bTCPconnected) Then

                If (Serial.IsOpen) Then

                    If Serial.BytesToRead > 0 Then
                        Serial.Read(recBuff, 0, Bytesread)
                        Serial.DiscardInBuffer()
                    End If
                Else
                    ' Any TCP read exception ends the call silently, without setting DataReceived
                    ' or clearing ComStartStop.
                    Try
                        If myTcpStream.CanRead Then
                            myTcpStream.Read(recBuff, 0, Bytesread)
                        Else
                            Write_Monitor_Window("Cannot read from network stream...")
                        End If

                    Catch err1 As Exception
                        Exit Sub
                    End Try
                End If

            End If

            ' CRC-16 with initial value 0xFFFF and polynomial 40961 (0xA001), the reflected form
            ' used by the Modbus RTU CRC.
            Crc = 65535
            IGenPoly = 40961

            ' Covers every byte except the last two, which carry the CRC.
            For iReadByteLoop = 0 To Bytesread - 3

                HexByte = recBuff(iReadByteLoop)
                Crc = Crc Xor HexByte

                For ILoopByte = 1 To 8
                    ' Crc/2 differs from Int(Crc/2) only when Crc is odd, so this tests the low
                    ' bit. For example, 5/2 = 2.5 against 2 means shift and XOR.
                    Ans231 = Crc / 2
                    Ans2 = Int(Crc / 2)
                    If Ans231 <> Ans2 Then
                        Crc = Crc >> 1
                        Crc = Crc Xor IGenPoly
                    Else
                        Crc = Crc >> 1
                    End If
                Next ILoopByte

            Next iReadByteLoop

            ' Splits the CRC into low and high bytes. The low byte must be second-to-last and the
            ' high byte last; for example, CRC 0x1234 expects 0x34 then 0x12.
            CsumFirstByte = Crc And &HFF
            CsumSecondByte = Crc And &HFF00
            CsumSecondByte = CsumSecondByte >> 8

            HCrc = recBuff(Bytesread - 1)
            HCrc2 = recBuff(Bytesread - 2)

            ' A mismatch skips everything below silently, leaving the address, the INI file and
            ' DataReceived untouched.
            If CsumFirstByte = recBuff(Bytesread - 2) And CsumSecondByte = recBuff(Bytesread - 1) Then

                Write_bits(38) = False


                ' The device address is the first byte of the reply.
                Slim_Address = recBuff(0)

                If Hardware_Serial Then

                    ' Any language other than "Espanol" gets the English text.
                    If Language = "English" Then
                        MsgBox("Tonnage Monitor Found At Address: " & Slim_Address & vbCr & "Baud Rate: " &
                               Serial.BaudRate)
                    ElseIf Language = "Espanol" Then
                        MsgBox(
                            "Dispositivo encontrado en esta direccion: " & Slim_Address & vbCr & "Baud Rate: " &
                            Serial.BaudRate)
                    Else
                        MsgBox("Tonnage Monitor Found At Address: " & Slim_Address & vbCr & "Baud Rate: " &
                               Serial.BaudRate)
                    End If

                    Child_Configure.Label13.Visible = False

                    ' The baud rate is saved under the Hardware section of the INI file in
                    ' Data_Dir.
                    sIniFile = Data_Dir & "\" & "TalsaRo_Hardware.ini"
                    sSection = "Hardware"
                    sKeyName = "Baud Rate"
                    sValue = CStr(Serial.BaudRate)

                    WritePrivateProfileString(sSection, sKeyName, sValue, sIniFile)

                    Dim BaudRate As String
                    BaudRate = sValue

                    ' The string is compared with numeric Case values through implicit conversion.
                    ' Each listed rate checks exactly one radio button, and any other rate leaves
                    ' all five unchanged.
                    Select Case BaudRate

                        Case 9600
                            Child_Configure.Radio38400.Checked = True
                            Child_Configure.Radio57600.Checked = False
                            Child_Configure.Radio115.Checked = False
                            Child_Configure.Radio230.Checked = False
                            Child_Configure.Radio460.Checked = False

                        Case 38400
                            Child_Configure.Radio38400.Checked = False
                            Child_Configure.Radio57600.Checked = True
                            Child_Configure.Radio115.Checked = False
                            Child_Configure.Radio230.Checked = False
                            Child_Configure.Radio460.Checked = False

                        Case 115200
                            Child_Configure.Radio38400.Checked = False
                            Child_Configure.Radio57600.Checked = False
                            Child_Configure.Radio115.Checked = True
                            Child_Configure.Radio230.Checked = False
                            Child_Configure.Radio460.Checked = False

                        Case 230400
                            Child_Configure.Radio38400.Checked = False
                            Child_Configure.Radio57600.Checked = False
                            Child_Configure.Radio115.Checked = False
                            Child_Configure.Radio230.Checked = True
                            Child_Configure.Radio460.Checked = False

                        Case 460800
                            Child_Configure.Radio38400.Checked = False
                            Child_Configure.Radio57600.Checked = False
                            Child_Configure.Radio115.Checked = False
                            Child_Configure.Radio230.Checked = False
                            Child_Configure.Radio460.Checked = True

                    End Select

                Else

                    If Language = "English" Then
                        MsgBox("Tonnage Monitor Found At Address: " & Slim_Address)
                    ElseIf Language = "Espanol" Then
                        MsgBox("Dispositivo encontrado en esta direccion: " & Slim_Address)
                    Else
                        MsgBox("Tonnage Monitor Found At Address: " & Slim_Address)
                    End If

                End If

                ' The address is saved with the sSection and sIniFile values current at this
                ' point. These are assigned in this method only on the serial path.
                sKeyName = "Address"
                sValue = CStr(Slim_Address)

                WritePrivateProfileString(sSection, sKeyName, sValue, sIniFile)

                ' Str puts a leading space before a non-negative number, so the text box shows,
                ' for example, " 5".
                Child_Configure.AddressOfSlimtxt.Text = Str(Slim_Address)

                Slim_Address_ini = Slim_Address

                ' Set only after a matching CRC.
                DataReceived = True

            End If

        Catch myError As Exception
            MsgBox("Get Find Device " + vbCr + myError.ToString)
            ComStartStop = False
        End Try

    End Sub


End Class
