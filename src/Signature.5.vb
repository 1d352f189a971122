Option Explicit On
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.IO

Partial Public Class Signature
    Inherits System.Windows.Forms.Form

    Public Sub RecallOverlaySignature()

        Dim iCurveHeader(9) As Int32
        Dim iFileHeader(8) As String

        Try

            returnOverlay = My.Computer.FileSystem.ReadAllBytes(OverlayFileName)

            ' Modify this for slimlog sig files.  For not set as kp800 new format
            If sOverlay_Ext = "sig" And returnOverlay(2) = 3 Then
                sOverlay_Ext = "newsig"
                Talsaro_Signature_Overlay = True
                Talsaro_Overlay_Old_Format = False
            End If


            ' Extensions are matched exactly and case-sensitively. Anything other than "sig" or
            ' "sws" goes to the newer-layout reader.
            If sOverlay_Ext = "sig" Then
                Decimal_Place_Overlay = returnOverlay(4001)
                ' Each pair is read with the higher address first, matching the file's
                ' little-endian order.
                iFileHeader(0) = Hex(returnOverlay(4021))
                iFileHeader(2) = Hex(returnOverlay(4020))
                iFileHeader(1) = Hex(returnOverlay(4023))
                iFileHeader(3) = Hex(returnOverlay(4022))
                iFileHeader(5) = Hex(returnOverlay(4031))
                iFileHeader(7) = Hex(returnOverlay(4030))
                iFileHeader(6) = Hex(returnOverlay(4033))
                iFileHeader(8) = Hex(returnOverlay(4032))

                iCurveHeader(0) = 4
                iCurveHeader(1) = 5
                iCurveHeader(2) = 6
                iCurveHeader(3) = 7
                iCurveHeader(4) = 8
                Call Old_File_Overlay_Format()
            ElseIf sOverlay_Ext = "sws" Then
                Decimal_Place_Overlay = returnOverlay(4011)
                iFileHeader(0) = Hex(returnOverlay(4031))
                iFileHeader(2) = Hex(returnOverlay(4030))
                iFileHeader(1) = Hex(returnOverlay(4033))
                iFileHeader(3) = Hex(returnOverlay(4032))
                iFileHeader(5) = Hex(returnOverlay(4041))
                iFileHeader(7) = Hex(returnOverlay(4040))
                iFileHeader(6) = Hex(returnOverlay(4043))
                iFileHeader(8) = Hex(returnOverlay(4042))

                iCurveHeader(0) = 14
                iCurveHeader(1) = 15
                iCurveHeader(2) = 16
                iCurveHeader(3) = 17
                iCurveHeader(4) = 18
                Call Old_File_Overlay_Format()
            Else
                Call New_File_Overlay_Format()
            End If

            ' Both readers handle their own errors, so the button is enabled even when parsing
            ' stopped partway.
            btnHideSigOverlay.Enabled = True 'Changed from btnOverlay.Enabled to avoid confusion with overlay button
            btnHideSigOverlay.Text = Sig_btn_Hide

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub


    Public Sub New_File_Overlay_Format()
        Dim d As Int32
        Dim i As Int32

        Try
            Dim iChHeaderByte(1) As Int32

            ' Byte 192 holds the number of curves and byte 193 the signature type. Type 2 means
            ' time based, with the interval taken from the single byte at 194, so it is 0 to 255.
            iFile_Header(4) = returnOverlay(192)
            iFile_Header(5) = returnOverlay(193)

            If iFile_Header(5) = 2 Then
                bTimeBased = True
                nTmSigInverval = returnOverlay(194)
            Else
                bTimeBased = False
            End If

            ' ReDim drops the previous file's curve headers. With a curve count of 0 the loop
            ' below does not run and nothing is marked for drawing.
            ReDim iCurve_Header(iFile_Header(4), 13)      ' redim's the overlay channel header parameters according to file
            ' Draw flags are cleared first so a curve from an earlier file is not drawn over this
            ' one.
            For i = 0 To 8
                bDrawSignature(i) = False
            Next i

            For i = 0 To iFile_Header(4) - 1 'loops to check curve headers in file
                ' Each curve header is 32 bytes, the first starting at 208 (192 + 16); the third
                ' curve's header starts at 272.
                iCurve_Header(i, 0) = Convert.ToInt32(Hex(returnOverlay(192 + 16 + (i * 32))), 16)   ' if 2, cap vs time; if 0 vs set pt
                iCurve_Header(i, 1) = Convert.ToInt32(Hex(returnOverlay(192 + 17 + (i * 32))), 16)   ' channel number
                iCurve_Header(i, 2) = Convert.ToInt32(Hex(returnOverlay(192 + 18 + (i * 32))), 16)   ' capacity had to hex the value because of the endian type
                ' Two-byte fields are little-endian: the byte at the higher offset forms the
                ' leading hex digits. The low byte must come out as two digits, so a high 01 and a
                ' low 05 must join as "105", which is 261.
                iCurve_Header(i, 3) = Convert.ToInt32((Hex(returnOverlay(192 + 20 + (i * 32))) & Add_Zero_Overlay_Hex((192 + 19 + (i * 32)))), 16)   ' num of samples
                iCurve_Header(i, 4) = Convert.ToInt32(Hex(returnOverlay(192 + 21 + (i * 32))), 16)   ' ch tmsig offset
                iCurve_Header(i, 5) = Convert.ToInt32((Hex(returnOverlay(192 + 23 + (i * 32))) & Add_Zero_Overlay_Hex((192 + 22 + (i * 32)))), 16)    ' capdata offset
                iCurve_Header(i, 6) = Convert.ToInt32(Hex(returnOverlay(192 + 24 + (i * 32))), 16)   ' ch timesig offset
                iCurve_Header(i, 7) = Convert.ToInt32((Hex(returnOverlay(192 + 26 + (i * 32))) & Add_Zero_Overlay_Hex((192 + 25 + (i * 32)))), 16)  ' set point. Add_Zero_Overlay_Hex to pad decimals when the value is less than 4 digits due to endian nature of the hex.
                iCurve_Header(i, 8) = Convert.ToInt32((Hex(returnOverlay(192 + 28 + (i * 32))) & Add_Zero_Overlay_Hex((192 + 27 + (i * 32)))), 16)
                iCurve_Header(i, 9) = Convert.ToInt32((Hex(returnOverlay(192 + 30 + (i * 32))) & Add_Zero_Overlay_Hex((192 + 29 + (i * 32)))), 16)
                iCurve_Header(i, 10) = Convert.ToInt32((Hex(returnOverlay(192 + 32 + (i * 32))) & Add_Zero_Overlay_Hex((192 + 31 + (i * 32)))), 16)
                iCurve_Header(i, 11) = Convert.ToInt32((Hex(returnOverlay(192 + 34 + (i * 32))) & Add_Zero_Overlay_Hex((192 + 33 + (i * 32)))), 16)
                iCurve_Header(i, 12) = Convert.ToInt32((Hex(returnOverlay(192 + 36 + (i * 32))) & Add_Zero_Overlay_Hex((192 + 35 + (i * 32)))), 16)
                iCurve_Header(i, 13) = Convert.ToInt32((Hex(returnOverlay(192 + 38 + (i * 32))) & Add_Zero_Overlay_Hex((192 + 37 + (i * 32)))), 16)

                ' These start two below the data base, so the first pass, after adding 2, reads
                ' bytes base + 1 and base + 0. Point n uses base + 2n and base + 2n + 1; with a
                ' base of 500 the third point reads 505 and 504.
                iChHeaderByte(0) = -2
                iChHeaderByte(1) = -1


                ' Only curves whose capacity field is 0 are loaded; all others are skipped
                ' entirely.
                If iCurve_Header(i, 2) = 0 Then
                    bDrawSignature(0) = True
                    ' Capacity is indexed by curve position here, not by channel number, and it
                    ' must be non-zero. A zero gives infinity or NaN, which cannot convert to
                    ' Decimal, and the exception stops the reading of every remaining curve.
                    Overlay_Capacity_Scale(i) = (iCurve_Header(i, 7) / Capacity(i))
                    ' Capacity-vs-time curves go in row channel + 5 and set-point curves in row
                    ' channel. Columns run from the data offset for the sample count, so a count
                    ' of 0 stores nothing.
                    If iCurve_Header(i, 0) = 2 Then
                        For d = (iCurve_Header(i, 5)) To (iCurve_Header(i, 5) + (iCurve_Header(i, 3) - 1))    ' total number of points
                            iChHeaderByte(0) = iChHeaderByte(0) + 2
                            iChHeaderByte(1) = iChHeaderByte(1) + 2

                            If d < iCurve_Header(i, 5) + (40) Then              ' cap vs time not used
                                iOverlay_Curve(iCurve_Header(i, 1) + 5, d) = Convert_Hex_BitShift(returnOverlay(iCurve_Header(i, 13) + iChHeaderByte(1)), returnOverlay(iCurve_Header(i, 13) + iChHeaderByte(0)))
                            Else
                                iOverlay_Curve(iCurve_Header(i, 1) + 5, d) = Convert_Hex_BitShift(returnOverlay(iCurve_Header(i, 13) + iChHeaderByte(1)), returnOverlay(iCurve_Header(i, 13) + iChHeaderByte(0)))  ' change
                            End If

                        Next d
                    Else
                        For d = (iCurve_Header(i, 5)) To (iCurve_Header(i, 5) + (iCurve_Header(i, 3) - 1))
                            iChHeaderByte(0) = iChHeaderByte(0) + 2
                            iChHeaderByte(1) = iChHeaderByte(1) + 2
                            If d < iCurve_Header(i, 5) + (40) Then
                                iOverlay_Curve(iCurve_Header(i, 1), d) = (Convert_Hex_BitShift(returnOverlay(iCurve_Header(i, 13) + iChHeaderByte(1)), returnOverlay(iCurve_Header(i, 13) + iChHeaderByte(0))))
                            Else
                                iOverlay_Curve(iCurve_Header(i, 1), d) = (Convert_Hex_BitShift(returnOverlay(iCurve_Header(i, 13) + iChHeaderByte(1)), returnOverlay(iCurve_Header(i, 13) + iChHeaderByte(0))))
                            End If
                        Next d


                    End If
                End If
            Next i
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    Public Sub Old_File_Overlay_Format()
        ' Errors never leave this method. A failing statement is skipped and the next one runs, so
        ' a short or damaged file leaves the affected fields at their cleared or earlier values
        ' instead of stopping the read.
        On Error Resume Next
        Dim c, j As Integer
        Dim k As Integer
        Dim returnhex_One As String = Nothing
        Dim returnhex_Two As String = Nothing
        Dim i As Integer
        Dim count As Integer = 0
        Dim count2 As Integer = 0
        Dim p As Integer
        Dim s As Integer
        Dim ch(10) As Integer
        Dim chbyteoffset As Integer = 0
        Dim fSetPt(10) As Double
        Dim row_offset As Integer = 35
        Dim colomn_offset As Integer = 284
        Dim boolsigpts As Boolean = True
        Dim fStartTime As DateTime

        For s = 0 To 10
            ch(s) = 0
        Next
        ' The header fields below are built by appending or adding to their current value, so they
        ' must be cleared first. Without this a second recall would extend the previous file's
        ' values. The same holds for the signature header table cleared next.
        For s = 0 To 20
            sMain_Header_Overlay(s) = Nothing
        Next
        For s = 0 To 64
            For j = 0 To 9
                iSignature_Header_Overlay(s, j) = Nothing
            Next
        Next
        For s = 0 To 9
            fSetPt(s) = 1.0
        Next

        For c = 0 To 1
            sMain_Header_Overlay(0) = sMain_Header_Overlay(0) & Convert.ToChar(returnOverlay(c))
        Next c
        sMain_Header_Overlay(1) = returnOverlay(2)
        sMain_Header_Overlay(2) = "1"

        For c = 4 To 43
            sMain_Header_Overlay(3) = sMain_Header_Overlay(3) & Convert.ToChar(returnOverlay(c))
        Next c
        sMain_Header_Overlay(3) = Trim(sMain_Header_Overlay(3))

        For c = 44 To 83
            sMain_Header_Overlay(4) = sMain_Header_Overlay(4) & Convert.ToChar(returnOverlay(c))
        Next c
        sMain_Header_Overlay(4) = Trim(sMain_Header_Overlay(4))
        For c = 84 To 123
            sMain_Header_Overlay(5) = sMain_Header_Overlay(5) & Convert.ToChar(returnOverlay(c))
        Next c
        sMain_Header_Overlay(5) = Trim(sMain_Header_Overlay(5))
        For c = 124 To 163
            sMain_Header_Overlay(6) = sMain_Header_Overlay(6) & Convert.ToChar(returnOverlay(c))
        Next c
        sMain_Header_Overlay(6) = Trim(sMain_Header_Overlay(6))
        For c = 164 To 203
            sMain_Header_Overlay(7) = sMain_Header_Overlay(7) & Convert.ToChar(returnOverlay(c))
        Next c
        sMain_Header_Overlay(7) = Trim(sMain_Header_Overlay(7))
        For c = 204 To 207
            sMain_Header_Overlay(8) = sMain_Header_Overlay(8) & Convert.ToChar(returnOverlay(c))
        Next c

        Dim sigtime As UInt32 = 0
        Dim tStartTime As New DateTime(1970, 1, 1)
        ' The start time is a 32-bit unsigned count of seconds, stored low byte first at 204 to
        ' 207 and added to the Unix epoch. Bytes 10 0E 00 00 give 3600, one hour after it.
        sigtime = returnOverlay(207)
        sigtime <<= 8
        sigtime += returnOverlay(206)
        sigtime <<= 8
        sigtime += returnOverlay(205)
        sigtime <<= 8
        sigtime += returnOverlay(204)
        fStartTime = tStartTime.AddSeconds(sigtime)
        ' This replaces the four raw characters gathered into the same field above. The text
        ' follows the current culture's date format.
        sMain_Header_Overlay(8) = fStartTime.ToString
        For c = 209 To 208 Step -1
            sMain_Header_Overlay(9) = sMain_Header_Overlay(9) + returnOverlay(c)          ' number of channels
        Next c
        iChannels_To_Draw = sMain_Header_Overlay(9) - 1               ' reduced by one b/c talsaro starts at zero, multinet is 1
        For c = 213 To 210 Step -1
            sMain_Header_Overlay(10) = sMain_Header_Overlay(10) + returnOverlay(c)        ' number of pts
        Next c
        For c = 215 To 214 Step -1
            sMain_Header_Overlay(11) = sMain_Header_Overlay(11) + returnOverlay(c)        ' lwBytesPerCurve
        Next
        For c = 217 To 216 Step -1
            sMain_Header_Overlay(12) = sMain_Header_Overlay(12) + returnOverlay(c)        ' lwBytesPerPoint
        Next
        sMain_Header_Overlay(13) = "1"                              ' type of file, if 0, old talsaro, not matrix; if 1 old talsaro matrix; if 2 newer matrix (300 and 301); if 3 new kp800 matrix (kp805)
        For c = 221 To 220 Step -1
            sMain_Header_Overlay(14) = sMain_Header_Overlay(14) + returnOverlay(c)      ' number of pt's with timesig
        Next
        For c = 231 To 230 Step -1
            sMain_Header_Overlay(16) = sMain_Header_Overlay(16) + returnOverlay(c)      ' max number of pts
        Next
        For c = 233 To 232 Step -1                  ' num of channels
            sMain_Header_Overlay(17) = sMain_Header_Overlay(17) + returnOverlay(c)
        Next
        For c = 235 To 234 Step -1                  ' num of axes #
            sMain_Header_Overlay(18) = sMain_Header_Overlay(18) + returnOverlay(c)
        Next
        ' A value of "1" marks a point-based signature: rows start at 0 and timebased_offset is
        ' 40. Any other value uses a row offset of 35.
        If sMain_Header_Overlay(18) = "1" Then
            timebased_offset = 40
            boolsigpts = True
        Else
            timebased_offset = 0
            boolsigpts = False
        End If
        For c = 245 To 244 Step -1
            sMain_Header_Overlay(20) = sMain_Header_Overlay(20) + returnOverlay(c)
        Next
        If sMain_Header_Overlay(20) = "1" Then
            bEnvelope = True
        Else
            bEnvelope = False
        End If

        If boolsigpts Then
            row_offset = 0
            colomn_offset = 249
        Else
            row_offset = 35
            colomn_offset = 284
        End If

        returnhex_One = Nothing
        For k = 0 To 40 Step 4
            ' Eleven four-byte capacity groups sit at 1716 to 1759, each read from its highest
            ' byte down. A byte below 16 gets a leading "0" so it still takes two digits.
            For i = 1719 + k To 1716 + k Step -1  ' Hit the section for Capacity
                If returnOverlay(i) < 16 Then
                    returnhex_One = returnhex_One & "0" & Hex(returnOverlay(i))
                Else
                    returnhex_One = returnhex_One & Hex(returnOverlay(i))
                End If
            Next i
            If returnhex_One = Nothing Then                                                                      ' set header value
                ' k / 4 gives rows 0 to 10.
                sMain_Header_Setpoints((k / 4), 0) = 0
            Else
                sMain_Header_Setpoints((k / 4), 0) = ConvertHexToSingle(returnhex_One)
            End If
            returnhex_One = Nothing
        Next k
        ' Channels 1 to 4 share the pressure capacity and 6 to 9 share the torque capacity, so the
        ' scale below is each setpoint as a share of its group's capacity. A setpoint of 500
        ' against a pressure capacity of 2000 gives 0.25; channels 1, 5 and 6 get 1 whenever their
        ' value is non-zero.
        Capacity(0) = sMain_Header_Setpoints(0, 0) ' Header Channel - no capacity
        Capacity(1) = sMain_Header_Setpoints(1, 0)  ' Pressure
        Capacity(2) = sMain_Header_Setpoints(1, 0)  ' Low Pressure
        Capacity(3) = sMain_Header_Setpoints(1, 0)  ' VacuumA
        Capacity(4) = sMain_Header_Setpoints(1, 0)  ' VacuumB
        Capacity(5) = sMain_Header_Setpoints(5, 0)  ' Flow
        Capacity(6) = sMain_Header_Setpoints(6, 0)  ' Torque
        Capacity(7) = sMain_Header_Setpoints(6, 0)  ' Force A
        Capacity(8) = sMain_Header_Setpoints(6, 0)  ' ForceB
        Capacity(9) = sMain_Header_Setpoints(6, 0)  ' Release
        For i = 0 To 9
            ' A zero capacity makes this ratio infinite or undefined, which cannot become a
            ' Decimal. The error is skipped and that channel keeps its previous scale.
            Overlay_Capacity_Scale(i) = (sMain_Header_Setpoints(i, 0) / Capacity(i)) ' Zero Offset Found in the Capacity vs Time Curve
        Next
        If sMain_Header_Overlay(1) = "2" Then               ' Set Version 2 Sig data structure.  Offsets setpoints by 154.
            bVer2Sig = True
        Else
            bVer2Sig = False
        End If
        ' This block of code iniatializes the setpoint array for sig normalization
        For i = 1 To 4                                      ' Intializes pressure setpoint
            If sMain_Header_Setpoints(1, 0) <> 0 Then
                fSetPt(i) = (sMain_Header_Setpoints(i, 0) / sMain_Header_Setpoints(1, 0))       ' divide setpoint values to intialize ratio setpoint values for sig normalization
            Else
                fSetPt(i) = 1.0
            End If
        Next
        For i = 6 To 9                                      ' Intializes torque setpoint
            If sMain_Header_Setpoints(6, 0) <> 0 Then
                fSetPt(i) = (sMain_Header_Setpoints(i, 0) / sMain_Header_Setpoints(6, 0))       ' divide setpoint values to intialize ratio setpoint values for sig normalization
            Else
                fSetPt(i) = 1.0
            End If
        Next


        ' Records are 22 bytes apart from 308. The last start below 1715 is 1694, giving 64
        ' records with indices 0 to 63, and (c - 308) / 22 is always a whole number.
        For c = 308 To 1715 Step 22             ' 308 to 1714 to cycle through the signature for the header data.  Assumes a 35 point signature
            iSignature_Header_Overlay((c - 308) / 22, 0) = returnOverlay(c)   ' Normal Setpt Value
            iSignature_Header_Overlay((c - 308) / 22, 1) = returnOverlay(c + 2) ' Normal Set Pt Value.  Probably isn't needed.
            For i = c + 4 To c + 3 Step -1
                iSignature_Header_Overlay((c - 308) / 22, 2) = iSignature_Header_Overlay((c - 308) / 22, 2) + returnOverlay(i)
            Next i
            For i = c + 6 To c + 5 Step -1
                iSignature_Header_Overlay((c - 308) / 22, 3) = iSignature_Header_Overlay((c - 308) / 22, 3) + returnOverlay(i)
            Next i
            For i = c + 8 To c + 7 Step -1
                iSignature_Header_Overlay((c - 308) / 22, 4) = iSignature_Header_Overlay((c - 308) / 22, 4) + returnOverlay(i)
            Next i
            For i = c + 10 To c + 9 Step -1
                iSignature_Header_Overlay((c - 308) / 22, 5) = iSignature_Header_Overlay((c - 308) / 22, 5) + returnOverlay(i)
            Next i
            For i = c + 12 To c + 11 Step -1                          ' signature value
                iSignature_Header_Overlay((c - 308) / 22, 6) = iSignature_Header_Overlay((c - 308) / 22, 6) + returnOverlay(i)
            Next i
        Next c

        ' Normalized data starts at 2486 in version 2 files and at 1972 otherwise. Every channel
        ' offset below is counted from this.
        If sMain_Header_Overlay(1) = "2" Then
            ch(0) = 154 + 2332  'total length in bytes (x) before data section sig data
        Else
            ch(0) = 1972        ' Intial length before Normalized Signature Data
        End If

        For p = 0 To 4                                         ' Loops through each CH with a sig (Ch0 - Ch4)
            ' Each channel block holds number-of-points × 4 bytes, placed one after another from
            ' ch(0). With 200 points in the older layout, channel 2 starts at 1972 + 800 × 2 =
            ' 3572.
            chbyteoffset = ch(0) + ((sMain_Header_Overlay(10) * 4) * p)      ' offset to start of channel data being normalized (pressure = 1656)
            ' Each point is four bytes stored low byte first. They are read from the highest
            ' address down and every byte is padded to two hex digits, so bytes 00 00 80 3F become
            ' "3F800000" before conversion.
            For k = chbyteoffset To chbyteoffset + ((sMain_Header_Overlay(10) * 4) - 4) Step 4     ' x are the number of bytes based on the number of data point (1656 - 1659 for pressure x1, etc.)
                j = 3 + k
                For i = j To k Step -1
                    If Hex(returnOverlay(i)).Length = 1 Then
                        returnhex_One = returnhex_One & "0" & Hex(returnOverlay(i))
                    Else
                        returnhex_One = returnhex_One & Hex(returnOverlay(i))
                    End If
                Next i
                If returnhex_One = Nothing Then
                    ' The row is the point number plus row_offset, so in the time-based layout the
                    ' first point lands in row 35 and this loop leaves rows 0 to 34 untouched.
                    iOverlay(p, ((k - chbyteoffset) / 4) + row_offset, 0) = 0
                Else
                    iOverlay(p, ((k - chbyteoffset) / 4) + row_offset, 0) = ConvertHexToSingle(returnhex_One)
                End If
                returnhex_One = Nothing
            Next k
        Next p

        ch(1) = ch(0) + ((sMain_Header_Overlay(10) * 4) * 6)         '1980

        ch(2) = ch(0) + ((sMain_Header_Overlay(10) * 4) * 5)              ' Torque Start Point (old talsaro signature with 200 data points  		ch(2) = 3540 + 4		
        If CInt(sMain_Header_Overlay(14)) = 1 Then
            ' Time-signature blocks begin 17 channel blocks after ch(0) and go into rows 5 to 9.
            ' With 200 points that start is 1972 + 800 × 17 = 15572.
            ch(5) = ch(0) + ((sMain_Header_Overlay(10) * 4) * 17)              ' Torque time sig start (old talsaro signature with 200 data points    ch(5) = 7308 + 4
            For p = 0 To 4
                chbyteoffset = ch(5) + ((sMain_Header_Overlay(10) * 4) * p)      ' offset to start of channel data being normalized (pressure = 1656)
                For k = chbyteoffset To chbyteoffset + ((sMain_Header_Overlay(10) * 4) - 4) Step 4     ' x are the number of bytes based on the number of data point (1656 - 1659 for pressure x1, etc.)
                    j = 3 + k
                    For i = j To k Step -1
                        If Hex(returnOverlay(i)).Length = 1 Then
                            returnhex_One = returnhex_One & "0" & Hex(returnOverlay(i))
                        Else
                            returnhex_One = returnhex_One & Hex(returnOverlay(i))
                        End If
                    Next i
                    If returnhex_One = Nothing Then
                        iOverlay(p + 5, ((k - chbyteoffset) / 4) + row_offset, 0) = 0
                    Else
                        iOverlay(p + 5, ((k - chbyteoffset) / 4) + row_offset, 0) = ConvertHexToSingle(returnhex_One)
                    End If
                    returnhex_One = Nothing
                Next k
            Next p
        End If

        chbyteoffset = 0
        If boolsigpts Then      '  bSigPoints (Point based signature, not time based)
            ' ReDim discards the previous times. The array holds points + 1 entries, one more than
            ' the loop fills.
            ReDim iSigTime_Overlay((sMain_Header_Overlay(10))) ' redim's the array to hold the starting time of the signature
            ' The block read as signature time is chosen by the value field of the first signature
            ' header record.
            chbyteoffset = ch(0) + (((sMain_Header_Overlay(10)) * 4) * iSignature_Header_Overlay(0, 6))
            For k = chbyteoffset To chbyteoffset + ((sMain_Header_Overlay(10) * 4) - 4) Step 4     ' x are the number of bytes based on the number of data point (1656 - 1659 for pressure x1, etc.)
                j = 3 + k
                For i = j To k Step -1
                    If Hex(returnOverlay(i)).Length = 1 Then
                        returnhex_One = returnhex_One & "0" & Hex(returnOverlay(i))
                    Else
                        returnhex_One = returnhex_One & Hex(returnOverlay(i))
                    End If
                Next i
                If returnhex_One = Nothing Then
                    iSigTime_Overlay(((k - chbyteoffset) / 4)) = 0
                Else
                    iSigTime_Overlay(((k - chbyteoffset) / 4)) = ConvertHexToSingle(returnhex_One)
                End If
                returnhex_One = Nothing
            Next k
            nTmSigInverval = (iSigTime_Overlay(1) - iSigTime_Overlay(0))
        End If

    End Sub

#Region "Button Control and Sub Click Events for Signature.vb form"

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCorner.Click
        ' Resetting Tag before SignatureDetails runs, then repainting, returns the chart to its
        ' default view.
        pbxSignature.Tag = 0
        SignatureDetails()
        pbxSignature.Invalidate()
    End Sub

#End Region


End Class
