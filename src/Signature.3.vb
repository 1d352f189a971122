' Loads a signature already held in returnSignature into the form's curve arrays, refreshes the
' form, and classifies signature and overlay files by their header. RecallSignature branches on
' the flags that Determine_File_Format sets, so that check must run first. For old files it fills
' the decimal place, capacity text and offset table a, then calls Old_File_Format; otherwise
' New_File_Format walks fixed 32-byte curve headers and copies each curve's points into the array
' chosen by its curve type. New_File_Format may also mirror channels into the map arrays, and it
' ends by calling Update_Sig_DP with the first curve's header field 6. ConvertHexToSingle turns a
' hex string, most significant byte first, into a Single.
Partial Public Class Signature
    Inherits System.Windows.Forms.Form

#Region "Update_Sig_DP"
    ''' <summary>
    ''' Chooses a reader from Talsaro_Signature and Talsaro_Old_Format, then enables print, overlay
    ''' and save and shows the file name and creation time. Any exception goes to a message box, and
    ''' the enabling lines after the failing step are then skipped.
    ''' </summary>
    Sub RecallSignature()

        Try
            If Talsaro_Signature = False Then
                Dim local_bUseMeasurements As Boolean = True
                If returnSignature(2) <> 2 Then
                    local_bUseMeasurements = False
                End If

                ' In the old format the decimal place is the byte at offset 4001.
                Decimal_Place = returnSignature(4001)

                ' The two four-byte capacity fields at 4020-4023 and 4030-4033 are stored as hex
                ' text with each pair of bytes swapped: index 0 takes 4021 and index 1 takes 4023.
                ' Index 4 is not set between the two groups.
                FileCapacity_Hex(0) = Hex(returnSignature(4021))
                FileCapacity_Hex(2) = Hex(returnSignature(4020))
                FileCapacity_Hex(1) = Hex(returnSignature(4023))
                FileCapacity_Hex(3) = Hex(returnSignature(4022))

                FileCapacity_Hex(5) = Hex(returnSignature(4031))
                FileCapacity_Hex(7) = Hex(returnSignature(4030))
                FileCapacity_Hex(6) = Hex(returnSignature(4033))
                FileCapacity_Hex(8) = Hex(returnSignature(4032))

                'Old file formats that begin with #1  or #2
                a(0) = 2
                a(1) = 3
                a(2) = 4
                a(3) = 5
                a(4) = 6
                a(5) = 7
                a(6) = 8

                ' Table a holds byte offsets for Old_File_Format: 2-8 first, then 4100-4104 and
                ' 8196-8200, which are offsets 2-6 shifted by 4098 and by 8194. Slots 7-11 and
                ' 17-21 are not set here.
                a(12) = 4100
                a(13) = 4101
                a(14) = 4102
                a(15) = 4103
                a(16) = 4104

                a(22) = 8196
                a(23) = 8197
                a(24) = 8198
                a(25) = 8199
                a(26) = 8200

                ' The offset table and the capacity fields above must be filled before this call.
                Old_File_Format()
            ElseIf Talsaro_Old_Format = True Then
                ' This branch runs only if Talsaro_Old_Format was set True elsewhere, because
                ' Determine_File_Format resets it to False.
                Old_File_Format()
            Else
                New_File_Format()
            End If

            btnPrint.Enabled = True
            btnOpenSigOverlay.Enabled = True
            btnSaveSig.Enabled = True

            lblFileName.Text = "Filename: " & FileName
            ' The creation time is read from disk by path, so FileName must still name the file
            ' that was loaded.
            sigFileCreatedDate = System.IO.File.GetCreationTime(FileName)

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    'This is the new file format 
    Sub New_File_Format()

        ' Reads the new format in one pass. The file header gives the curve count and mode, each
        ' curve header is decoded, and then that curve's points are read before the next header.
        ' Errors inside the Try are shown in a message box, and the steps after it still run.
        Try


            ' These are the byte offsets of the current point's two bytes relative to the curve's
            ' data start. They begin at -2 and -1, so the first += 2 yields 0 and 1.
            Dim Byte_Data(1) As Integer
            Dim nChannels_Used As Integer = 0




            'Update the file header to reflect transducer data
            iFile_Header(4) = returnSignature(192)
            ' Byte 192 is the number of curve headers and byte 193 the sampling mode. Mode 2 means
            ' time-based sampling, with the interval at byte 194.
            iFile_Header(5) = returnSignature(193)

            If iFile_Header(5) = 2 Then
                bTimeBased = True
                nTmSigInverval = returnSignature(194)
            Else
                bTimeBased = False
            End If

            'Determine the number of channels being stored in the signature
            nChannels_Used = returnSignature(188) + returnSignature(189) + returnSignature(190) + returnSignature(191)

            ' The bytes at 188-191 are summed to give the channel count, and this stores the last
            ' zero-based channel index. For example, if each byte is 1 the sum is 4 and the index
            ' is 3. The inner button appears only when the index is above 4.
            iChannels_To_Draw = nChannels_Used - 1

            If iChannels_To_Draw > 4 Then
                cmdInner.Enabled = True
                cmdInner.Visible = True
                cmdOuter.Tag = 1
                cmdInner.Tag = 1
            Else
                cmdInner.Enabled = False
                cmdInner.Visible = False
                cmdOuter.Tag = 1
                cmdInner.Tag = 0
            End If


            'This will count the number of curves stored in the signature file
            ReDim iCurve_Header(iFile_Header(4), 13) 'added 6 for capacity if position or actuator signature.
            'Count the curves
            'Feed back the signature information
            'If the curve is 0, that means it is the setpoint
            'If the curv isn't 0, that means it is the setpoint over and the curve determines the channel 0=inner, otherwise = cannel # (ie. 04,11, 06, 08)
            For i = 0 To 8 Step 1
                ' All nine draw flags are cleared first, so only the curve types found in this
                ' file are drawn. The ReDim above uses the curve count as its upper bound, which
                ' gives one more row than there are curves and discards earlier header values.
                bDrawSignature(i) = False
            Next

            ' Each curve header is 32 bytes starting at 208 + c*32, so curve 2 starts at 272.
            ' Field 0 selects the channel offset, 1 is the channel, 2 the curve type, 3 the point
            ' count and 5 the first point index. Field 7 holds the capacity, 8-12 the setpoints
            ' and 13 the data start address. The 16-bit fields come from Convert_Hex_BitShift with
            ' the later byte passed first.
            For c = 0 To iFile_Header(4) - 1 Step 1
                ' Formatting as hex and parsing back in base 16 returns the byte's own numeric
                ' value.
                iCurve_Header(c, 0) = Convert.ToInt32(Hex(returnSignature(208 + (c * 32))), 16)
                iCurve_Header(c, 1) = Convert.ToInt32(Hex(returnSignature(209 + (c * 32))), 16)
                iCurve_Header(c, 2) = Convert.ToInt32(Hex(returnSignature(210 + (c * 32))), 16)
                iCurve_Header(c, 3) = Convert_Hex_BitShift(returnSignature(212 + (c * 32)), returnSignature(211 + (c * 32)))
                iCurve_Header(c, 4) = Convert.ToInt32(Hex(returnSignature(213 + (c * 32))), 16)
                iCurve_Header(c, 5) = Convert_Hex_BitShift(returnSignature(215 + (c * 32)), returnSignature(214 + (c * 32)))
                iCurve_Header(c, 6) = Convert.ToInt32(Hex(returnSignature(216 + (c * 32))), 16)
                iCurve_Header(c, 7) = Convert_Hex_BitShift(returnSignature(218 + (c * 32)), returnSignature(217 + (c * 32)))
                'Setpoints
                iCurve_Header(c, 8) = Convert_Hex_BitShift(returnSignature(220 + (c * 32)), returnSignature(219 + (c * 32)))
                iCurve_Header(c, 9) = Convert_Hex_BitShift(returnSignature(222 + (c * 32)), returnSignature(221 + (c * 32)))
                iCurve_Header(c, 10) = Convert_Hex_BitShift(returnSignature(224 + (c * 32)), returnSignature(223 + (c * 32)))
                iCurve_Header(c, 11) = Convert_Hex_BitShift(returnSignature(226 + (c * 32)), returnSignature(225 + (c * 32)))
                iCurve_Header(c, 12) = Convert_Hex_BitShift(returnSignature(228 + (c * 32)), returnSignature(227 + (c * 32)))
                'Start address for the signature information
                iCurve_Header(c, 13) = Convert_Hex_BitShift(returnSignature(230 + (c * 32)), returnSignature(229 + (c * 32)))

                ' The offsets restart for each curve, so every curve reads from its own data start
                ' address.
                Byte_Data(0) = -2
                Byte_Data(1) = -1


                ' The curve type picks the target array: 0 is the signature, which also stores
                ' capacity and setpoints, 1 is iCCM_Curve, 2 the high envelope, 3 the low
                ' envelope, 4 the benchmark and 8 the position curve. Types 5-7 only set their
                ' draw flag and read no points.
                Select Case iCurve_Header(c, 2)
                    Case 0 'Highlights the Signature

                        bDrawSignature(0) = True
                        ' Capacity is indexed by curve number c, not by channel.
                        Capacity(c) = iCurve_Header(c, 7)

                        ' When field 0 is 2, the channel row is shifted by 5, so channel 1 lands
                        ' in row 6. Any other value uses the channel as given.
                        Select Case iCurve_Header(c, 0)
                            Case 2
                                ' The four setpoint slots take header fields 10, 9, 8 and 11 in
                                ' that order. Field 12 is not stored.
                                iSetpoints_Raw(iCurve_Header(c, 1) + 5, 0) = iCurve_Header(c, 10)
                                iSetpoints_Raw(iCurve_Header(c, 1) + 5, 1) = iCurve_Header(c, 9)
                                iSetpoints_Raw(iCurve_Header(c, 1) + 5, 2) = iCurve_Header(c, 8)
                                iSetpoints_Raw(iCurve_Header(c, 1) + 5, 3) = iCurve_Header(c, 11)

                                ' Index i runs from the first point index for the point count, so
                                ' a start of 0 and a count of 100 gives 0-99. Each point reads the
                                ' bytes at data start + 1 and + 0, the next point + 3 and + 2, and
                                ' so on.
                                For i = iCurve_Header(c, 5) To iCurve_Header(c, 5) + iCurve_Header(c, 3) - 1 Step 1
                                    Byte_Data(0) += 2
                                    Byte_Data(1) += 2
                                    If i < iCurve_Header(c, 5) + 40 Then
                                        iSignature_Curve(iCurve_Header(c, 1) + 5, i) = Convert_Hex_BitShift(returnSignature(iCurve_Header(c, 13) + Byte_Data(1)), returnSignature(iCurve_Header(c, 13) + Byte_Data(0)))
                                    Else
                                        iSignature_Curve(iCurve_Header(c, 1) + 5, i) = Convert_Hex_BitShift(returnSignature(iCurve_Header(c, 13) + Byte_Data(1)), returnSignature(iCurve_Header(c, 13) + Byte_Data(0)))
                                    End If
                                Next

                            Case Else
                                iSetpoints_Raw(iCurve_Header(c, 1), 0) = iCurve_Header(c, 10)
                                iSetpoints_Raw(iCurve_Header(c, 1), 1) = iCurve_Header(c, 9)
                                iSetpoints_Raw(iCurve_Header(c, 1), 2) = iCurve_Header(c, 8)
                                iSetpoints_Raw(iCurve_Header(c, 1), 3) = iCurve_Header(c, 11)

                                For i = iCurve_Header(c, 5) To iCurve_Header(c, 5) + iCurve_Header(c, 3) - 1 Step 1
                                    Byte_Data(0) += 2
                                    Byte_Data(1) += 2
                                    If i < iCurve_Header(c, 5) + 40 Then
                                        iSignature_Curve(iCurve_Header(c, 1), i) = Convert_Hex_BitShift(returnSignature(iCurve_Header(c, 13) + Byte_Data(1)), returnSignature(iCurve_Header(c, 13) + Byte_Data(0)))
                                    Else
                                        iSignature_Curve(iCurve_Header(c, 1), i) = Convert_Hex_BitShift(returnSignature(iCurve_Header(c, 13) + Byte_Data(1)), returnSignature(iCurve_Header(c, 13) + Byte_Data(0)))
                                    End If
                                Next

                        End Select

                    Case 1

                        bDrawSignature(1) = True

                        Select Case iCurve_Header(c, 0)
                            Case 2
                                For i = iCurve_Header(c, 5) To iCurve_Header(c, 5) + iCurve_Header(c, 3) - 1 Step 1
                                    Byte_Data(0) += 2
                                    Byte_Data(1) += 2
                                    iCCM_Curve(iCurve_Header(c, 1) + 5, i) = Convert_Hex_BitShift(returnSignature(iCurve_Header(c, 13) + Byte_Data(1)), returnSignature(iCurve_Header(c, 13) + Byte_Data(0)))
                                Next
                            Case Else
                                For i = iCurve_Header(c, 5) To iCurve_Header(c, 5) + iCurve_Header(c, 3) - 1 Step 1
                                    Byte_Data(0) += 2
                                    Byte_Data(1) += 2
                                    iCCM_Curve(iCurve_Header(c, 1), i) = Convert_Hex_BitShift(returnSignature(iCurve_Header(c, 13) + Byte_Data(1)), returnSignature(iCurve_Header(c, 13) + Byte_Data(0)))
                                Next

                        End Select

                    Case 2 'Highlights the High Envelope

                        bDrawSignature(2) = True

                        Select Case iCurve_Header(c, 0)
                            Case 2
                                For i = iCurve_Header(c, 5) To iCurve_Header(c, 5) + iCurve_Header(c, 3) - 1 Step 1
                                    Byte_Data(0) += 2
                                    Byte_Data(1) += 2
                                    iHighEnv_Curve(iCurve_Header(c, 1) + 5, i) = Convert_Hex_BitShift(returnSignature(iCurve_Header(c, 13) + Byte_Data(1)), returnSignature(iCurve_Header(c, 13) + Byte_Data(0)))
                                Next

                            Case Else
                                For i = iCurve_Header(c, 5) To iCurve_Header(c, 5) + iCurve_Header(c, 3) - 1 Step 1
                                    Byte_Data(0) += 2
                                    Byte_Data(1) += 2
                                    iHighEnv_Curve(iCurve_Header(c, 1), i) = Convert_Hex_BitShift(returnSignature(iCurve_Header(c, 13) + Byte_Data(1)), returnSignature(iCurve_Header(c, 13) + Byte_Data(0)))
                                Next

                        End Select

                    Case 3 'Highlights the Low Envelope

                        bDrawSignature(3) = True

                        Select Case iCurve_Header(c, 0)
                            Case 2
                                For i = iCurve_Header(c, 5) To iCurve_Header(c, 5) + iCurve_Header(c, 3) - 1 Step 1
                                    Byte_Data(0) += 2
                                    Byte_Data(1) += 2
                                    iLowEnv_Curve(iCurve_Header(c, 1) + 5, i) = Convert_Hex_BitShift(returnSignature(iCurve_Header(c, 13) + Byte_Data(1)), returnSignature(iCurve_Header(c, 13) + Byte_Data(0)))
                                Next

                            Case Else
                                For i = iCurve_Header(c, 5) To iCurve_Header(c, 5) + iCurve_Header(c, 3) - 1 Step 1
                                    Byte_Data(0) += 2
                                    Byte_Data(1) += 2
                                    iLowEnv_Curve(iCurve_Header(c, 1), i) = Convert_Hex_BitShift(returnSignature(iCurve_Header(c, 13) + Byte_Data(1)), returnSignature(iCurve_Header(c, 13) + Byte_Data(0)))
                                Next

                        End Select

                    Case 4 'Highlights the Benchmark Envelope

                        bDrawSignature(4) = True

                        Select Case iCurve_Header(c, 0)
                            Case 2
                                For i = iCurve_Header(c, 5) To iCurve_Header(c, 5) + iCurve_Header(c, 3) - 1 Step 1
                                    Byte_Data(0) += 2
                                    Byte_Data(1) += 2

                                    iBenchEnv_Curve(iCurve_Header(c, 1) + 5, i) = Convert_Hex_BitShift(returnSignature(iCurve_Header(c, 13) + Byte_Data(1)), returnSignature(iCurve_Header(c, 13) + Byte_Data(0)))
                                Next
                            Case Else
                                For i = iCurve_Header(c, 5) To iCurve_Header(c, 5) + iCurve_Header(c, 3) - 1 Step 1
                                    Byte_Data(0) += 2
                                    Byte_Data(1) += 2
                                    iBenchEnv_Curve(iCurve_Header(c, 1), i) = Convert_Hex_BitShift(returnSignature(iCurve_Header(c, 13) + Byte_Data(1)), returnSignature(iCurve_Header(c, 13) + Byte_Data(0)))
                                Next

                        End Select

                    Case 5

                        bDrawSignature(5) = True

                    Case 6

                        bDrawSignature(6) = True


                    Case 7

                        bDrawSignature(7) = True


                    Case 8 'Highlights the Position curve

                        bDrawSignature(8) = True

                        Select Case iCurve_Header(c, 0)
                            Case 2
                                For i = iCurve_Header(c, 5) To iCurve_Header(c, 5) + iCurve_Header(c, 3) - 1 Step 1
                                    Byte_Data(0) += 2
                                    Byte_Data(1) += 2
                                    iPos_Curve(iCurve_Header(c, 1) + 5, i) = Convert_Hex_BitShift(returnSignature(iCurve_Header(c, 13) + Byte_Data(1)), returnSignature(iCurve_Header(c, 13) + Byte_Data(0)))
                                Next
                            Case Else
                                For i = iCurve_Header(c, 5) To iCurve_Header(c, 5) + iCurve_Header(c, 3) - 1 Step 1
                                    Byte_Data(0) += 2
                                    Byte_Data(1) += 2
                                    iPos_Curve(iCurve_Header(c, 1), i) = Convert_Hex_BitShift(returnSignature(iCurve_Header(c, 13) + Byte_Data(1)), returnSignature(iCurve_Header(c, 13) + Byte_Data(0)))
                                Next
                        End Select

                End Select

            Next

            ' The map arrays are filled only when both Hardware_Enet and Hardware_Serial are
            ' False. The trigger mode is 0 for time-based files and 2 otherwise.
            If Not Hardware_Enet And Not Hardware_Serial Then
                map_MaxChan = iChannels_To_Draw
                ' Header field 6 of the first curve is taken as the value for all channels.
                Hardware_DP_Int = iCurve_Header(0, 6)

                If bTimeBased Then
                    map_TriggerMode = 0
                Else
                    map_TriggerMode = 2
                End If

                For j = 0 To iChannels_To_Draw
                    map_Capacity(j) = Capacity(j)
                    ' The point range for channel j comes from curve header j, so this copy
                    ' assumes the first curves in the file are channels 0 to iChannels_To_Draw in
                    ' order.
                    For i = iCurve_Header(j, 5) To iCurve_Header(j, 5) + iCurve_Header(j, 3) - 1
                        Sigs(j, i) = iSignature_Curve(j, i)
                        CCMCurve(j, i) = iCCM_Curve(j, i)
                    Next
                Next
            End If


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


        ' This runs after the Try even when an error was caught, and it passes the first curve's
        ' field 6 on to Update_Sig_DP.
        Updated_DP = iCurve_Header(0, 6)

        Update_Sig_DP()

    End Sub

    ''' <summary>
    ''' Each pair of hex digits becomes one byte, and the array is reversed so the first pair ends
    ''' up as the most significant byte for BitConverter. For example, "3F800000" gives 1.0. A
    ''' shorter string such as "3F80" leaves trailing zero bytes and gives the same 1.0. With On
    ''' Error Resume Next, a pair that fails to parse leaves its byte at 0.
    ''' </summary>
    Private Function ConvertHexToSingle(ByVal hexValue As String) As Single
        On Error Resume Next
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim data() As Byte
        data = New Byte(3) {}

        For i = 0 To hexValue.Length - 1 Step 2
            data(j) = CType(Byte.Parse(hexValue(i) + hexValue(i + 1), System.Globalization.NumberStyles.HexNumber), Byte)
            j = j + 1
        Next
        Array.Reverse(data)
        Return BitConverter.ToSingle(data, 0)
    End Function

#End Region

    ''' <summary>
    ''' Text "1" or "2" in byte 2 marks the old format. Talsaro_Old_Format is always reset to False
    ''' here.
    ''' </summary>
    Private Sub Determine_File_Format()

        On Error Resume Next

        Dim j As Integer
        Dim serial As String
        Dim version As String
        Dim APacket As String
        Dim ASerial As String

        serial = ""
        version = ""
        APacket = ""
        ASerial = ""

        For j = 0 To 1

            ' Bytes 0 and 1 are read as characters into serial.
            ASerial = Convert.ToChar(returnSignature(j))
            serial = serial & ASerial

        Next

        ' The value is converted to its decimal text, so a stored value of 1 or 2 matches. If the
        ' read fails, On Error Resume Next leaves version as "", and the file is treated as the
        ' Talsaro format.
        version = returnSignature(2)
        APacket = returnSignature(3)

        If version = "1" Or version = "2" Then
            Talsaro_Signature = False
            'This indicates the old file format.
        Else
            Talsaro_Signature = True
        End If


        Talsaro_Old_Format = False

    End Sub

    ''' <summary>
    ''' Applies the same version test to returnOverlay and sets only the overlay flags, so the
    ''' overlay is classified separately from the main signature.
    ''' </summary>
    Private Sub Determine_File_Format_Overlay()

        On Error Resume Next

        Dim j As Integer
        Dim serial As String
        Dim version As String
        Dim APacket As String
        Dim ASerial As String

        serial = ""
        version = ""
        APacket = ""
        ASerial = ""

        For j = 0 To 1

            ASerial = Convert.ToChar(returnOverlay(j))
            serial = serial & ASerial

        Next

        version = returnOverlay(2)
        APacket = returnOverlay(3)

        If version = "1" Or version = "2" Then
            Talsaro_Signature_Overlay = False
            'This indicates the old file format.
        Else
            Talsaro_Signature_Overlay = True
        End If


        Talsaro_Overlay_Old_Format = False

    End Sub

End Class
