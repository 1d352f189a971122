Partial Public Class Signature
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the legacy layout from returnSignature into the header, setpoint and signature arrays,
    ''' then sets the buttons and the curves to draw. With On Error Resume Next, a failing statement
    ''' is skipped and reading carries on.
    ''' </summary>
    Private Sub Old_File_Format()
        'This function reads the older 'legacy' file format.
        On Error Resume Next
        Dim i As Integer
        Dim j As Integer
        Dim tempvar(10) As Integer
        Dim sTemp As String = Nothing
        Dim k As Integer
        Dim j2 As Integer
        Dim lx As Integer
        Dim offset As Integer = 0
        Dim nLoopVariable As Integer
        Dim l As UInteger
        Dim startTime As DateTime

        'clear temp array
        k = 0
        nLoopVariable = 0
        Dim ScaleArray(10) As Double 'An array to hold the scale factors for the signatures.
        Dim TimeBaseOff As Integer = 35 'offset to signature times in numeric signature file format
        Dim template_offset As Integer = 284 'Offset to values in template for this file format

        'set the global to indicate the
        bTimeBased = True

        For i = 0 To 10 Step 1
            tempvar(i) = 0
        Next

        'clear array on header
        For i = 0 To 20 Step 1
            ' Header text fields are built by appending characters, so they are reset here.
            ' Otherwise a second load would append to the previous file's values.
            sMain_Header(i) = Nothing
        Next

        'clear temp setpoints array
        For i = 0 To 64
            For j = 0 To 9 Step 1
                ' Fields 2 to 6 of this table are accumulated with +=, so they must start at zero
                ' on every load.
                iSignature_Header(i, j) = 0
            Next
        Next

        'set signature scale factors to 1 temporarily
        For i = 0 To 9 Step 1
            ScaleArray(i) = 1
        Next

        'load signature header
        'fill with blanks
        For j = 0 To 1 Step 1
            sMain_Header(0) &= Convert.ToChar(returnSignature(j))
        Next

        sMain_Header(1) = returnSignature(2)
        sMain_Header(2) = "1"
        'SerNum
        For j2 = 4 To 43 Step 1
            sMain_Header(3) &= Convert.ToChar(returnSignature(j2))
        Next
        ' Each text field is a fixed 40 bytes padded with spaces, so Trim removes the padding.
        sMain_Header(3) = Trim(sMain_Header(3))
        'Model
        For j2 = 44 To 83 Step 1
            sMain_Header(4) &= Convert.ToChar(returnSignature(j2))
        Next
        sMain_Header(4) = Trim(sMain_Header(4))

        'Tag
        For j2 = 84 To 123 Step 1
            sMain_Header(5) &= Convert.ToChar(returnSignature(j2))
        Next
        sMain_Header(5) = Trim(sMain_Header(5))
        'Analyst
        For j2 = 124 To 163 Step 1
            sMain_Header(6) &= Convert.ToChar(returnSignature(j2))
        Next
        sMain_Header(6) = Trim(sMain_Header(6))

        'loc-dsc
        For j2 = 164 To 203 Step 1
            sMain_Header(7) &= Convert.ToChar(returnSignature(j2))
        Next
        sMain_Header(7) = Trim(sMain_Header(7))

        'not used
        For j2 = 204 To 207 Step 1
            ' These four bytes are the raw time field; the text built here is replaced by the
            ' converted date below.
            sMain_Header(8) &= Convert.ToChar(returnSignature(j2))
        Next
        'using a datetime object will ensure that US vs International
        'format are handled automatically. Basically, in Unix time, the
        'integer value of the time is stored as a 32 bit (4 byte) unsigned value
        'and represents the number of seconds that have elapsed since
        '1/1/1970, UTC (basically GMT). Unix time is not time-zone bound.
        'Convert the integer value to a AD datetime.
        l = 0
        startTime = New DateTime(1970, 1, 1)
        ' The recording time is a 32-bit little-endian count of seconds, assembled from byte 207
        ' (the highest) down to byte 204. For example, bytes 204 to 207 = 0x10, 0x0E, 0, 0 give
        ' 3600, one hour after the epoch.
        l = returnSignature(207)
        l = l << 8
        l = l + returnSignature(206)
        l = l << 8
        l = l + returnSignature(205)
        l = l << 8
        l = l + returnSignature(204)
        startTime = startTime.AddSeconds(l)
        ' ToString formats with the current culture, so the stored text differs between regional
        ' settings.
        sMain_Header(8) = startTime.ToString 'Date and time
        'Channels
        For j = 209 To 208 Step -1
            sMain_Header(9) += returnSignature(j)
        Next

        'PdChannels
        For j = 213 To 210 Step -1
            sMain_Header(10) += returnSignature(j)
        Next
        'the number of points per channel sizes every band read below, so it
        'has to fit the signature array before anything is read with it.
        Dim nPdChannels As Integer
        ' This check runs before any band is located, because every offset below is a multiple of
        ' this point count. A count that is not numeric or does not fit the signature array exits
        ' here, leaving only the header fields read so far.
        If Not Integer.TryParse(sMain_Header(10), nPdChannels) OrElse nPdChannels < 0 OrElse nPdChannels > UBound(iSignature, 2) + 1 Then
            Exit Sub
        End If
        ' One less than the channel count, for example 10 channels gives 9. This uses the channel
        ' field, which is not covered by the point-count check above.
        iChannels_To_Draw = sMain_Header(9) - 1

        'PdSigPts
        For j = 215 To 214 Step -1
            sMain_Header(11) += returnSignature(j)
        Next
        'SigRevPts
        For j = 217 To 216 Step -1
            sMain_Header(12) += returnSignature(j)
        Next
        'Units
        sMain_Header(13) = "1"

        'FilterType
        For j = 221 To 220 Step -1
            sMain_Header(14) += returnSignature(j)
        Next
        'Lo-Hi Setpnts
        For j = 231 To 230 Step -1
            sMain_Header(16) += returnSignature(j)
        Next
        'TripDelay
        For j = 233 To 232 Step -1
            sMain_Header(17) += returnSignature(j)
        Next
        'TimeBase
        For j = 235 To 234 Step -1
            sMain_Header(18) += returnSignature(j)
        Next
        'SetTimeBase
        If sMain_Header(18) = "1" Then
            ' A TimeBase value of "1" selects the time-based layout; any other value, including an
            ' empty one, selects the fixed layout.
            timebased_offset = 40
            bTimeBased = True
        Else
            timebased_offset = 0
            bTimeBased = False
        End If

        'FilterSetng
        For j = 245 To 244 Step -1
            sMain_Header(20) += returnSignature(j)
        Next

        'read setpoint temp array with data
        If sMain_Header(14) = "1" Then
            ' Only filter type "1" enables both buttons. Otherwise Inner is hidden and the tags go
            ' back to 1 and 0 for overall data.
            cmdOuter.Enabled = True
            cmdInner.Enabled = True
            cmdInner.Visible = True
            cmdOuter.BackColor = Color.Orange
            cmdInner.BackColor = Color.Orange
            cmdOuter.Tag = 1
            cmdInner.Tag = 1
        Else
            cmdOuter.Enabled = False
            cmdInner.Enabled = False
            cmdInner.Visible = False
            cmdOuter.Tag = 1 'return data to overall
            cmdInner.Tag = 0 'return data to overall
        End If
        ' load the envelope data
        If sMain_Header(20) = "1" Then
            bEnvelope = True
        Else
            bEnvelope = False
        End If
        'load the time markers only if they are used
        If bTimeBased = True Then
            TimeBaseOff = 0
            template_offset = 249
        Else
            TimeBaseOff = 35
            template_offset = 284
        End If
        'Read the first band of setpoints directly from the template and use
        'it to set the scale factors for scaling the signatures when making them ratiometric.
        sTemp = Nothing
        For j = 0 To 40 Step 4
            ' Eleven setpoints (rows 0 to 10), 4 bytes each, read from the highest address down.
            ' For example, j = 4 reads bytes 1723 to 1720 into row 1.
            For lx = 1719 + j To 1716 + j Step -1
                ' Hex of a byte below 16 is a single digit, so a leading "0" is added to keep
                ' that byte two digits wide.
                If Len(Hex(returnSignature(lx))) = 1 Then
                    sTemp = sTemp & "0" & Hex(returnSignature(lx))
                Else
                    sTemp = sTemp & Hex(returnSignature(lx))
                End If
            Next
            If sTemp = Nothing Then
                sMain_Header_Setpoints(0 + (j / 4), 0) = 0
            Else
                sMain_Header_Setpoints(0 + (j / 4), 0) = ConvertHexToSingle(sTemp)
            End If
            sTemp = Nothing
        Next


        'initialize the values that the chart will initially draw with
        'I do it here because there is no file to load.  All other chart
        'type load these values from the file header.
        Capacity(0) = sMain_Header_Setpoints(0, 0)
        ' Rows 1 to 4 all take row 1's setpoint, and rows 6 to 9 all take row 6's, matching the
        ' reference rows used for the scale factors below.
        Capacity(1) = sMain_Header_Setpoints(1, 0)
        Capacity(2) = sMain_Header_Setpoints(1, 0)
        Capacity(3) = sMain_Header_Setpoints(1, 0)
        Capacity(4) = sMain_Header_Setpoints(1, 0)
        Capacity(5) = sMain_Header_Setpoints(5, 0)
        Capacity(6) = sMain_Header_Setpoints(6, 0)
        Capacity(7) = sMain_Header_Setpoints(6, 0)
        Capacity(8) = sMain_Header_Setpoints(6, 0)
        Capacity(9) = sMain_Header_Setpoints(6, 0)

        'for version 2 signatures we will load in the hi and low
        'setpoints (two additional bands of setpoints).
        If sMain_Header(1) = "2" Then
            bVer2Sig = True
            'read setpoint temp array with Hi setpoint data
            For j = 0 To 40 Step 4
                ' The hi band sits 256 bytes after the first band, and the lo band a further 256
                ' bytes on.
                For lx = 1975 + j To 1972 + j Step -1
                    If Len(Hex(returnSignature(lx))) = 1 Then
                        sTemp = sTemp & "0" & Hex(returnSignature(lx))
                    Else
                        sTemp = sTemp & Hex(returnSignature(lx))
                    End If
                Next
                If sTemp = Nothing Then
                    sMain_Header_Setpoints(0 + (j / 4), 1) = 0
                Else
                    sMain_Header_Setpoints(0 + (j / 4), 1) = ConvertHexToSingle(sTemp)
                End If
                sTemp = Nothing

                'Lo Setpoints
                For lx = 2231 + j To 2228 + j Step -1
                    If Len(Hex(returnSignature(lx))) = 1 Then
                        sTemp = sTemp & "0" & Hex(returnSignature(lx))
                    Else
                        sTemp = sTemp & Hex(returnSignature(lx))
                    End If
                Next
                If sTemp = Nothing Then
                    sMain_Header_Setpoints(0 + (j / 4), 2) = 0
                Else
                    sMain_Header_Setpoints(0 + (j / 4), 2) = ConvertHexToSingle(sTemp)
                End If
                sTemp = Nothing

            Next
            'now set the global array directly - the colours and rest of the
            'initialization happens as normal.
            For j = 0 To 9 Step 1
                HiSetpt(j) = sMain_Header_Setpoints(j, 1)
                LoSetpt(j) = sMain_Header_Setpoints(j, 2)
            Next
        Else
            bVer2Sig = False
        End If

        'set signature scale factors
        For j = 1 To 4 Step 1
            If sMain_Header_Setpoints(1, 0) <> 0 Then
                ' Positions 1 to 4 are scaled relative to row 1, and positions 6 to 9 relative to
                ' row 6. For example, row 1 = 2.0 and row 3 = 3.0 give ScaleArray(3) = 1.5. A zero
                ' reference row leaves the factor at 1 rather than dividing by zero.
                ScaleArray(j) = sMain_Header_Setpoints(j, 0) / sMain_Header_Setpoints(1, 0)
            Else
                ScaleArray(j) = 1
            End If
        Next
        For j = 6 To 9 Step 1
            If sMain_Header_Setpoints(6, 0) <> 0 Then
                ScaleArray(j) = sMain_Header_Setpoints(j, 0) / sMain_Header_Setpoints(6, 0)
            Else
                ScaleArray(j) = 1
            End If
        Next

        'load overall signature setpoints, we dont need to load the colours unless
        'they want to re-create a cmxu signature in dynamic which is very unlikely.
        'the setpoints currently read from the template are used.
        For j = 308 To 1715 Step 22
            ' The header table is made of 22-byte records starting at 308; the last record starts
            ' at 1694, giving rows 0 to 63. Fields 2 to 6 each add up two bytes into their cell,
            ' which is why the table is zeroed first.
            iSignature_Header((j - 308) / 22, 0) = returnSignature(j)
            iSignature_Header((j - 308) / 22, 1) = returnSignature(j + 2)
            For lx = j + 4 To j + 3 Step -1
                iSignature_Header((j - 308) / 22, 2) += returnSignature(lx)
            Next
            For lx = j + 6 To j + 5 Step -1
                iSignature_Header((j - 308) / 22, 3) += returnSignature(lx)
            Next
            For lx = j + 8 To j + 7 Step -1
                iSignature_Header((j - 308) / 22, 4) += returnSignature(lx)
            Next
            For lx = j + 10 To j + 9 Step -1
                iSignature_Header((j - 308) / 22, 5) += returnSignature(lx)
            Next
            For lx = j + 12 To j + 11 Step -1
                iSignature_Header((j - 308) / 22, 6) += returnSignature(lx)
            Next
        Next

        'temporary read of first band of setpoints directly from the template
        '#Get Overall Direct
        If sMain_Header(1) = "2" Then
            ' Version 2 files carry the hi and lo setpoint bands from byte 1972 onward, so their
            ' signature data starts later, at 2486. Version 1 files start the signature data at
            ' 1972.
            tempvar(0) = 2486
        Else
            tempvar(0) = 1972
        End If
        'add one position in the signature to the position in the template
        '#Get Overall 4 Positionsers  ub,map,ansp,sws
        offset = 0
        For j2 = 0 To 4 Step 1
            ' Each band holds one 4-byte value per point, so band k starts at tempvar(0) + points
            ' * 4 * k. With 200 points in a version 1 file, positions 0 to 4 start at 1972, 2772,
            ' 3572, 4372 and 5172, span (band 5) at 5972 and range (band 6) at 6772.
            offset = tempvar(0) + CInt(CDbl(sMain_Header(10)) * 4 * j2)
            For nLoopVariable = offset To offset + CInt(CDbl(sMain_Header(10)) * 4 - 4) Step 4
                ' The four bytes are taken from the highest address down, so the hex string is
                ' built most significant byte first. A single-digit byte gets a leading zero so
                ' each value is always eight hex digits.
                For lx = 3 + nLoopVariable To nLoopVariable Step -1
                    If Len(Hex(returnSignature(lx))) = 1 Then
                        sTemp = sTemp & "0" & Hex(returnSignature(lx))
                    Else
                        sTemp = sTemp & Hex(returnSignature(lx))
                    End If
                Next
                If sTemp = Nothing Then
                    ' When the file is not time based, TimeBaseOff is 35, so point 0 lands at
                    ' column 35 of the signature array. Time-based files start at column 0.
                    iSignature(j2, (nLoopVariable - offset) / 4 + TimeBaseOff, 0) = 0
                Else
                    iSignature(j2, (nLoopVariable - offset) / 4 + TimeBaseOff, 0) = ConvertHexToSingle(sTemp)
                End If
                ' sTemp is appended to with &, so it has to be reset after every value or the next
                ' value would be read with the previous digits in front of it.
                sTemp = Nothing
            Next
        Next

        ' CODE CHECKED l1 OK
        'the location to read from in the template will be index + 6 rows plus the offset for the number of channels

        'to locate the range line setpoint(index +1*200)(abs).
        tempvar(1) = tempvar(0) + CInt(CDbl(sMain_Header(10)) * 4 * 6)
        'to locate the span setpoint(index +2*200)(abs). index num
        tempvar(2) = tempvar(0) + CInt(CDbl(sMain_Header(10)) * 4 * 5)
        'for the range local take the data from the template
        For j2 = tempvar(1) To tempvar(1) + CInt(CDbl(sMain_Header(10)) * 4 - 4) Step 4
            For lx = 3 + j2 To j2 Step -1
                If Len(Hex(returnSignature(lx))) = 1 Then
                    sTemp = sTemp & "0" & Hex(returnSignature(lx))
                Else
                    sTemp = sTemp & Hex(returnSignature(lx))
                End If
            Next
            If sTemp = Nothing Then
                iSignature(0, (j2 - tempvar(1)) / 4 + TimeBaseOff, 1) = 0
            Else
                iSignature(0, (j2 - tempvar(1)) / 4 + TimeBaseOff, 1) = ConvertHexToSingle(sTemp)
            End If
            sTemp = Nothing
        Next

        ' CODE CHECKED I2 OK
        'for the span overall from the template recall the span setpints start
        'at the index value into the signature which is 5*200
        For j2 = tempvar(2) To tempvar(2) + CInt(CDbl(sMain_Header(10)) * 4 - 4) Step 4
            For lx = 3 + j2 To j2 Step -1
                If Len(Hex(returnSignature(lx))) = 1 Then
                    sTemp = sTemp & "0" & Hex(returnSignature(lx))
                Else
                    sTemp = sTemp & Hex(returnSignature(lx))
                End If
            Next
            If sTemp = Nothing Then
                iSignature(1, (j2 - tempvar(2)) / 4 + TimeBaseOff, 1) = 0
                iSignature(2, (j2 - tempvar(2)) / 4 + TimeBaseOff, 1) = 0
                iSignature(3, (j2 - tempvar(2)) / 4 + TimeBaseOff, 1) = 0
                iSignature(4, (j2 - tempvar(2)) / 4 + TimeBaseOff, 1) = 0
            Else
                iSignature(1, (j2 - tempvar(2)) / 4 + TimeBaseOff, 1) = ConvertHexToSingle(sTemp)
                ' Only the span for position 1 is read from the file. Positions 2 to 4 reuse it
                ' multiplied by their scale factors, which must already be set from the first
                ' setpoint band above.
                iSignature(2, (j2 - tempvar(2)) / 4 + TimeBaseOff, 1) = ConvertHexToSingle(sTemp) * ScaleArray(2)
                iSignature(3, (j2 - tempvar(2)) / 4 + TimeBaseOff, 1) = ConvertHexToSingle(sTemp) * ScaleArray(3)
                iSignature(4, (j2 - tempvar(2)) / 4 + TimeBaseOff, 1) = ConvertHexToSingle(sTemp) * ScaleArray(4)
            End If
            sTemp = Nothing
        Next

        'Load the values from the file (float) without converting to half the value.
        'this is the 3 additional bands of setpoints for overall being saved from
        'the file (epk, rms) and the corresponding overall values for these bands
        'from the template using same index
        '#Dash_Overall
        If sMain_Header(20) = "1" Then
            'ONLY LOAD THIS DATA IF ITS BEEN SAVED
            'EPK DASHES
            tempvar(3) = tempvar(0) + CInt(CDbl(sMain_Header(10)) * 4 * 7)
            ' The dash bands (7 to 11 and 12 to 16) are only present when the envelope flag was
            ' saved as "1", so they are skipped otherwise.
            For j2 = 0 To 4 Step 1
                offset = tempvar(3) + CInt(CDbl(sMain_Header(10)) * 4 * j2)
                For nLoopVariable = offset To offset + CInt(CDbl(sMain_Header(10)) * 4 - 4) Step 4
                    For lx = 3 + nLoopVariable To nLoopVariable Step -1
                        If Len(Hex(returnSignature(lx))) = 1 Then
                            sTemp = sTemp & "0" & Hex(returnSignature(lx))
                        Else
                            sTemp = sTemp & Hex(returnSignature(lx))
                        End If
                    Next
                    If sTemp = Nothing Then
                        iSignature(j2, (nLoopVariable - offset) / 4 + TimeBaseOff, 2) = 0
                    Else
                        iSignature(j2, (nLoopVariable - offset) / 4 + TimeBaseOff, 2) = ConvertHexToSingle(sTemp)
                    End If
                    sTemp = Nothing
                Next
            Next

            'rms
            tempvar(4) = tempvar(0) + CInt(CDbl(sMain_Header(10)) * 4 * 12)
            For j2 = 0 To 4 Step 1
                offset = tempvar(4) + CInt(CDbl(sMain_Header(10)) * 4 * j2)
                For nLoopVariable = offset To offset + CInt(CDbl(sMain_Header(10)) * 4 - 4) Step 4
                    For lx = 3 + nLoopVariable To nLoopVariable Step -1
                        If Len(Hex(returnSignature(lx))) = 1 Then
                            sTemp = sTemp & "0" & Hex(returnSignature(lx))
                        Else
                            sTemp = sTemp & Hex(returnSignature(lx))
                        End If
                    Next
                    If sTemp = Nothing Then
                        iSignature(j2, (nLoopVariable - offset) / 4 + TimeBaseOff, 3) = 0
                    Else
                        iSignature(j2, (nLoopVariable - offset) / 4 + TimeBaseOff, 3) = ConvertHexToSingle(sTemp)
                    End If
                    sTemp = Nothing
                Next
            Next
        End If


        'taken as data only and is not being used in dynamic
        'for epk and rms overall take the data from the template
        If CInt(sMain_Header(14)) = 1 Then
            'for epk overall take the data from the template
            '#Get overall epk
            tempvar(5) = tempvar(0) + CInt(CDbl(sMain_Header(10)) * 4 * 17)
            ' Filtered overall bands go to positions 5 to 9 of the signature array, after the five
            ' unfiltered positions.
            For j2 = 0 To 4 Step 1   'for each position in signature
                offset = tempvar(5) + CInt(CDbl(sMain_Header(10)) * 4 * j2)
                For nLoopVariable = offset To offset + CInt(CDbl(sMain_Header(10)) * 4 - 4) Step 4
                    For lx = 3 + nLoopVariable To nLoopVariable Step -1
                        If Len(Hex(returnSignature(lx))) = 1 Then
                            sTemp = sTemp & "0" & Hex(returnSignature(lx))
                        Else
                            sTemp = sTemp & Hex(returnSignature(lx))
                        End If
                    Next
                    If sTemp = Nothing Then
                        iSignature(j2 + 5, (nLoopVariable - offset) / 4 + TimeBaseOff, 0) = 0
                    Else
                        iSignature(j2 + 5, (nLoopVariable - offset) / 4 + TimeBaseOff, 0) = ConvertHexToSingle(sTemp)
                    End If
                    sTemp = Nothing
                Next
            Next
            '#Get overall top vel
            tempvar(6) = tempvar(0) + CInt(CDbl(sMain_Header(10)) * 4 * 23)
            ' Top velocity is band 23 and bottom is band 22. Positions 7 to 9 reuse band 22 scaled
            ' by their factors, in the same way as the span above.
            tempvar(7) = tempvar(0) + CInt(CDbl(sMain_Header(10)) * 4 * 22)
            For j2 = tempvar(6) To tempvar(6) + CInt(CDbl(sMain_Header(10)) * 4 - 4) Step 4
                For lx = 3 + j2 To j2 Step -1
                    If Len(Hex(returnSignature(lx))) = 1 Then
                        sTemp = sTemp & "0" & Hex(returnSignature(lx))
                    Else
                        sTemp = sTemp & Hex(returnSignature(lx))
                    End If
                Next
                If sTemp = Nothing Then
                    iSignature(5, (j2 - tempvar(6)) / 4 + TimeBaseOff, 1) = 0
                Else
                    iSignature(5, (j2 - tempvar(6)) / 4 + TimeBaseOff, 1) = ConvertHexToSingle(sTemp)
                End If
                sTemp = Nothing
            Next

            For j2 = tempvar(7) To tempvar(7) + CInt(CDbl(sMain_Header(10)) * 4 - 4) Step 4
                For lx = 3 + j2 To j2 Step -1
                    If Len(Hex(returnSignature(lx))) = 1 Then
                        sTemp = sTemp & "0" & Hex(returnSignature(lx))
                    Else
                        sTemp = sTemp & Hex(returnSignature(lx))
                    End If
                Next
                If sTemp = Nothing Then
                    iSignature(6, (j2 - tempvar(7)) / 4 + TimeBaseOff, 1) = 0
                    iSignature(7, (j2 - tempvar(7)) / 4 + TimeBaseOff, 1) = 0
                    iSignature(8, (j2 - tempvar(7)) / 4 + TimeBaseOff, 1) = 0
                    iSignature(9, (j2 - tempvar(7)) / 4 + TimeBaseOff, 1) = 0
                Else
                    iSignature(6, (j2 - tempvar(7)) / 4 + TimeBaseOff, 1) = ConvertHexToSingle(sTemp)
                    iSignature(7, (j2 - tempvar(7)) / 4 + TimeBaseOff, 1) = ConvertHexToSingle(sTemp) * ScaleArray(7)
                    iSignature(8, (j2 - tempvar(7)) / 4 + TimeBaseOff, 1) = ConvertHexToSingle(sTemp) * ScaleArray(8)
                    iSignature(9, (j2 - tempvar(7)) / 4 + TimeBaseOff, 1) = ConvertHexToSingle(sTemp) * ScaleArray(9)
                End If
                sTemp = Nothing
            Next
            'read in filtered overall ranges from template
            '#Filtered_Overall
            If sMain_Header(20) = "1" Then
                'for epk and rms overall take the data from the template
                tempvar(8) = tempvar(0) + CInt(CDbl(sMain_Header(10)) * 4 * 24)
                For j2 = 0 To 4 Step 1   'for each position in signature
                    offset = tempvar(8) + CInt(CDbl(sMain_Header(10)) * 4 * j2)
                    For nLoopVariable = offset To offset + CInt(CDbl(sMain_Header(10)) * 4 - 4) Step 4
                        For lx = 3 + nLoopVariable To nLoopVariable Step -1
                            If Len(Hex(returnSignature(lx))) = 1 Then
                                sTemp = sTemp & "0" & Hex(returnSignature(lx))
                            Else
                                sTemp = sTemp & Hex(returnSignature(lx))
                            End If
                        Next
                        If sTemp = Nothing Then
                            iSignature(j2 + 5, (nLoopVariable - offset) / 4 + TimeBaseOff, 2) = 0
                        Else
                            iSignature(j2 + 5, (nLoopVariable - offset) / 4 + TimeBaseOff, 2) = ConvertHexToSingle(sTemp)
                        End If
                        sTemp = Nothing
                    Next
                Next
                'RMS OVERALL
                tempvar(9) = tempvar(0) + CInt(CDbl(sMain_Header(10)) * 4 * 29)
                For j2 = 0 To 4 Step 1   'for each position in signature
                    offset = tempvar(9) + CInt(CDbl(sMain_Header(10)) * 4 * j2)
                    For nLoopVariable = offset To offset + CInt(CDbl(sMain_Header(10)) * 4 - 4) Step 4
                        For lx = 3 + nLoopVariable To nLoopVariable Step -1
                            If Len(Hex(returnSignature(lx))) = 1 Then
                                sTemp = sTemp & "0" & Hex(returnSignature(lx))
                            Else
                                sTemp = sTemp & Hex(returnSignature(lx))
                            End If
                        Next
                        If sTemp = Nothing Then
                            iSignature(j2 + 5, (nLoopVariable - offset) / 4 + TimeBaseOff, 3) = 0
                        Else
                            iSignature(j2 + 5, (nLoopVariable - offset) / 4 + TimeBaseOff, 3) = ConvertHexToSingle(sTemp)
                        End If
                        sTemp = Nothing
                    Next
                Next
            End If 'end of flt overall
        End If 'filter>0

        'read the time markers from the file only if they are used
        '#Get_Time
        'begin with this block 'If bTimeBased = True Then'
        offset = 0
        If bTimeBased = True Then
            ' ReDim gives points + 1 elements (indices 0 to points). The loop below fills indices
            ' 0 to points - 1.
            ReDim iSigTime(CInt(sMain_Header(10)))
            ' The band holding the time markers is given by field 6 of header record 0, not by a
            ' fixed band number. For example, with 200 points and a field value of 34, it starts
            ' at 1972 + 27200.
            offset = tempvar(0) + CInt(CDbl(sMain_Header(10)) * 4 * iSignature_Header(0, 6))
            For nLoopVariable = offset To offset + CInt(CDbl(sMain_Header(10)) * 4 - 4) Step 4
                For lx = 3 + nLoopVariable To nLoopVariable Step -1
                    If Len(Hex(returnSignature(lx))) = 1 Then
                        sTemp = sTemp & "0" & Hex(returnSignature(lx))
                    Else
                        sTemp = sTemp & Hex(returnSignature(lx))
                    End If
                Next
                If sTemp = Nothing Then
                    iSigTime((nLoopVariable - offset) / 4) = 0
                Else
                    iSigTime((nLoopVariable - offset) / 4) = ConvertHexToSingle(sTemp)
                End If
                sTemp = Nothing
            Next
            'compute the interval between signature data recording from the first
            'two points in time. We will use this to step back in time from the rest
            'of the data in the file
            nTmSigInverval = iSigTime(1) - iSigTime(0)
        End If
        'end of this block 'If bTimeBased = True Then'

        'set it up so that what should be displayed actually CAN be
        'displayed when the form is shown. We can change this later
        'using the setup form.
        bDrawSignature(0) = True
        bDrawSignature(1) = True
        bDrawSignature(2) = True
        bDrawSignature(3) = True
        bDrawSignature(4) = True
        bDrawSignature(5) = True
        bDrawSignature(6) = True
        bDrawSignature(7) = True
        bDrawSignature(8) = True

        'Set the display array for static screens
        bDrawSignature(0) = True 'UO
        bDrawSignature(1) = True 'UI
        'First check the envelop flag. If false then do not draw envelop
        'signatures regardless of what the setpoints say.
        If sMain_Header(20) = "1" Then
            bDrawSignature(2) = True 'LO env
            bDrawSignature(3) = True 'IO env
            bDrawSignature(4) = True 'FLT env
        Else
            bDrawSignature(2) = False 'LO env
            bDrawSignature(3) = False 'IO env
            bDrawSignature(4) = False 'FLT env
        End If
        bDrawSignature(5) = False 'TOD
        bDrawSignature(6) = False 'BOD
        bDrawSignature(7) = False 'not drawn at capture time
        ' Curve 8 is only shown when the capture mode is 5.
        If iCaptureMode = 5 Then
            bDrawSignature(8) = True 'not drawn at capture time
        Else
            bDrawSignature(8) = False 'not drawn at capture time
        End If
    End Sub

End Class
