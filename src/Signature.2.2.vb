' Decodes a loaded signature file image, read byte by byte through
' Global_Variables.returnSignature, into the form's shared curve arrays, setpoints, capacities and
' draw flags. Bytes 188 to 193 give the channel total and the curve count. Each curve then has a
' 32-byte header block from byte 208 onward, naming a curve type, a target row and a data offset.
' The routine copies 250 two-byte points from that offset into the array for the type. Its only
' results are the shared fields it writes, so they hold the new file's values only once it
' returns.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO

Partial Public Class Signature
    Inherits Form


    ''' <summary>
    ''' Header fields land in iCurve_Header(curve, 0 to 13). Fields 0, 1, 2, 4 and 6 are single
    ''' bytes. The others are byte pairs combined by Convert_Hex_BitShift.
    ''' </summary>
    Public Sub New_File_Format()
        Dim i As Integer
        Dim iOffset() As Integer
        Dim iCurve, iChannels As Integer

        Try
            ' iOffset(0) and iOffset(1) track the two byte positions of the current point,
            ' relative to the curve's data offset.
            ReDim iOffset(1)
            iChannels = 0

            ' Slot 4 of the file header is the curve count; it sizes iCurve_Header and bounds the
            ' curve loop below.
            iFile_Header(4) = Global_Variables.returnSignature(192)
            iFile_Header(5) = Global_Variables.returnSignature(193)

            ' Each of the four bytes 188 to 191 adds to the channel total. For example, bytes 1,
            ' 1, 0, 1 give 3 channels, so iChannels_To_Draw becomes 2, one less than the total.
            iChannels = Global_Variables.returnSignature(188) + Global_Variables.returnSignature(189) + Global_Variables.returnSignature(190) + Global_Variables.returnSignature(191)
            Global_Variables.iChannels_To_Draw = iChannels - 1

            ' The upper bound is the curve count itself, so rows run from 0 to the count. With a
            ' count of 0, row 0 still exists for the Updated_DP read after the Try. ReDim without
            ' Preserve also drops headers left from an earlier file.
            ReDim iCurve_Header(iFile_Header(4), 13)

            ' All nine draw flags are cleared first, so a type shown for a previous file stays off
            ' unless this file has a curve of that type.
            For iCurve = 0 To 8
                bDrawSignature(iCurve) = False
            Next

            ' Curve n's header block starts at byte 208 + 32n. Curve 0 uses bytes 208 to 230, and
            ' curve 2 starts at 272.
            For iCurve = 0 To iFile_Header(4) - 1
                ' Fields 0 to 2 take the byte value itself, read back through its hex text.
                iCurve_Header(iCurve, 0) = Convert.ToInt32(Hex(Global_Variables.returnSignature(208 + iCurve * 32)), 16)
                iCurve_Header(iCurve, 1) = Convert.ToInt32(Hex(Global_Variables.returnSignature(209 + iCurve * 32)), 16)
                iCurve_Header(iCurve, 2) = Convert.ToInt32(Hex(Global_Variables.returnSignature(210 + iCurve * 32)), 16)
                ' From field 3 on, the two-byte fields take bytes in pairs, and the later byte of
                ' each pair is passed as Convert_Hex_BitShift's first argument. For curve 0, field
                ' 3 passes byte 212 and then 211.
                iCurve_Header(iCurve, 3) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(212 + iCurve * 32), Global_Variables.returnSignature(211 + iCurve * 32)))
                iCurve_Header(iCurve, 4) = Convert.ToInt32(Hex(Global_Variables.returnSignature(213 + iCurve * 32)), 16)
                iCurve_Header(iCurve, 5) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(215 + iCurve * 32), Global_Variables.returnSignature(214 + iCurve * 32)))
                iCurve_Header(iCurve, 6) = Convert.ToInt32(Hex(Global_Variables.returnSignature(216 + iCurve * 32)), 16)
                iCurve_Header(iCurve, 7) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(218 + iCurve * 32), Global_Variables.returnSignature(217 + iCurve * 32)))
                iCurve_Header(iCurve, 8) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(220 + iCurve * 32), Global_Variables.returnSignature(219 + iCurve * 32)))
                iCurve_Header(iCurve, 9) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(222 + iCurve * 32), Global_Variables.returnSignature(221 + iCurve * 32)))
                iCurve_Header(iCurve, 10) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(224 + iCurve * 32), Global_Variables.returnSignature(223 + iCurve * 32)))
                iCurve_Header(iCurve, 11) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(226 + iCurve * 32), Global_Variables.returnSignature(225 + iCurve * 32)))
                iCurve_Header(iCurve, 12) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(228 + iCurve * 32), Global_Variables.returnSignature(227 + iCurve * 32)))
                ' Field 13 is the byte position in the file image where this curve's point data
                ' starts.
                iCurve_Header(iCurve, 13) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(230 + iCurve * 32), Global_Variables.returnSignature(229 + iCurve * 32)))

                ' Starting one step below 0 and 1 means the first increment makes them 0 and 1.
                ' Point i then reads bytes base + 2(i - 35) and the byte after. With base 1000,
                ' point 35 uses 1000 and 1001 and point 284 uses 1498 and 1499, 500 bytes in all.
                ' Resetting here keeps each curve from continuing where the previous curve's
                ' offsets stopped.
                iOffset(0) = -2
                iOffset(1) = -1

                ' Field 2 picks the target array and its draw flag. A value above 8 matches no
                ' case, so that curve raises no flag and copies nothing.
                Select Case iCurve_Header(iCurve, 2)
                    Case 0
                        bDrawSignature(0) = True
                        ' Capacity is indexed by curve number, not by the row given in field 1.
                        Capacity(iCurve) = iCurve_Header(iCurve, 7)
                        ' When field 0 is 2, the row is field 1 plus 5, so field 1 = 3 lands in
                        ' row 8. Any other field 0 uses field 1 as the row directly. Every type
                        ' below uses the same rule.
                        Select Case iCurve_Header(iCurve, 0)
                            Case 2
                                ' The four setpoint columns take header fields 10, 9, 8 and 11, in
                                ' that order.
                                iSetpoints_Raw(iCurve_Header(iCurve, 1) + 5, 0) = iCurve_Header(iCurve, 10)
                                iSetpoints_Raw(iCurve_Header(iCurve, 1) + 5, 1) = iCurve_Header(iCurve, 9)
                                iSetpoints_Raw(iCurve_Header(iCurve, 1) + 5, 2) = iCurve_Header(iCurve, 8)
                                iSetpoints_Raw(iCurve_Header(iCurve, 1) + 5, 3) = iCurve_Header(iCurve, 11)
                                ' Points fill columns 35 through 284 of the row, which is 250
                                ' values; columns below 35 are not written here.
                                For i = 35 To 284
                                    iOffset(0) += 2
                                    iOffset(1) += 2
                                    If i < 75 Then
                                        iSignature_Curve(iCurve_Header(iCurve, 1) + 5, i) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(1)), Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(0))))
                                    Else
                                        iSignature_Curve(iCurve_Header(iCurve, 1) + 5, i) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(1)), Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(0))))
                                    End If
                                Next
                            ' Same copy as the field-0-equals-2 branch, only without the 5-row
                            ' shift for setpoints and points.
                            Case Else
                                iSetpoints_Raw(iCurve_Header(iCurve, 1), 0) = iCurve_Header(iCurve, 10)
                                iSetpoints_Raw(iCurve_Header(iCurve, 1), 1) = iCurve_Header(iCurve, 9)
                                iSetpoints_Raw(iCurve_Header(iCurve, 1), 2) = iCurve_Header(iCurve, 8)
                                iSetpoints_Raw(iCurve_Header(iCurve, 1), 3) = iCurve_Header(iCurve, 11)
                                For i = 35 To 284
                                    iOffset(0) += 2
                                    iOffset(1) += 2
                                    If i < 75 Then
                                        iSignature_Curve(iCurve_Header(iCurve, 1), i) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(1)), Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(0))))
                                    Else
                                        iSignature_Curve(iCurve_Header(iCurve, 1), i) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(1)), Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(0))))
                                    End If
                                Next
                        End Select

                    ' Types 1 to 4 and 8 copy points exactly as type 0 does, into their own
                    ' arrays, but set no setpoints or capacity.
                    Case 1
                        bDrawSignature(1) = True
                        Select Case iCurve_Header(iCurve, 0)
                            Case 2
                                For i = 35 To 284
                                    iOffset(0) += 2
                                    iOffset(1) += 2
                                    ' The second byte of each pair, at offset iOffset(1), again
                                    ' goes in as the first argument.
                                    iCCM_Curve(iCurve_Header(iCurve, 1) + 5, i) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(1)), Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(0))))
                                Next
                            Case Else
                                For i = 35 To 284
                                    iOffset(0) += 2
                                    iOffset(1) += 2
                                    iCCM_Curve(iCurve_Header(iCurve, 1), i) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(1)), Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(0))))
                                Next
                        End Select

                    Case 2
                        bDrawSignature(2) = True
                        Select Case iCurve_Header(iCurve, 0)
                            Case 2
                                For i = 35 To 284
                                    iOffset(0) += 2
                                    iOffset(1) += 2
                                    iHighEnv_Curve(iCurve_Header(iCurve, 1) + 5, i) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(1)), Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(0))))
                                Next
                            Case Else
                                For i = 35 To 284
                                    iOffset(0) += 2
                                    iOffset(1) += 2
                                    iHighEnv_Curve(iCurve_Header(iCurve, 1), i) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(1)), Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(0))))
                                Next
                        End Select

                    Case 3
                        bDrawSignature(3) = True
                        Select Case iCurve_Header(iCurve, 0)
                            Case 2
                                For i = 35 To 284
                                    iOffset(0) += 2
                                    iOffset(1) += 2
                                    iLowEnv_Curve(iCurve_Header(iCurve, 1) + 5, i) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(1)), Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(0))))
                                Next
                            Case Else
                                For i = 35 To 284
                                    iOffset(0) += 2
                                    iOffset(1) += 2
                                    iLowEnv_Curve(iCurve_Header(iCurve, 1), i) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(1)), Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(0))))
                                Next
                        End Select

                    Case 4
                        bDrawSignature(4) = True
                        Select Case iCurve_Header(iCurve, 0)
                            Case 2
                                For i = 35 To 284
                                    iOffset(0) += 2
                                    iOffset(1) += 2
                                    iBenchEnv_Curve(iCurve_Header(iCurve, 1) + 5, i) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(1)), Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(0))))
                                Next
                            Case Else
                                For i = 35 To 284
                                    iOffset(0) += 2
                                    iOffset(1) += 2
                                    iBenchEnv_Curve(iCurve_Header(iCurve, 1), i) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(1)), Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(0))))
                                Next
                        End Select

                    ' Types 5, 6 and 7 only raise their draw flag. No points are copied for them,
                    ' so their arrays keep whatever they held before.
                    Case 5
                        bDrawSignature(5) = True

                    Case 6
                        bDrawSignature(6) = True

                    Case 7
                        bDrawSignature(7) = True

                    ' Position curves follow the same row rule and 500-byte layout as the other
                    ' copied types.
                    Case 8
                        bDrawSignature(8) = True
                        Select Case iCurve_Header(iCurve, 0)
                            Case 2
                                For i = 35 To 284
                                    iOffset(0) += 2
                                    iOffset(1) += 2
                                    iPos_Curve(iCurve_Header(iCurve, 1) + 5, i) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(1)), Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(0))))
                                Next
                            Case Else
                                For i = 35 To 284
                                    iOffset(0) += 2
                                    iOffset(1) += 2
                                    iPos_Curve(iCurve_Header(iCurve, 1), i) = CInt(Global_Functions.Convert_Hex_BitShift(Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(1)), Global_Variables.returnSignature(iCurve_Header(iCurve, 13) + iOffset(0))))
                                Next
                        End Select
                End Select
            Next

        Catch ex As Exception
            ' Any exception ends the curve loop, leaves the remaining curves unread and shows the
            ' error text in a message box. Flags and arrays already written for earlier curves
            ' stay set.
            MsgBox(ex.ToString())
        End Try

        ' This runs after the Try, so Updated_DP takes curve 0's field 6 even when parsing stopped
        ' partway through an error.
        Updated_DP = iCurve_Header(0, 6)
    End Sub

End Class
