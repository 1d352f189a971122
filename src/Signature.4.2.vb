' Decodes overlay signature data from the byte buffer returnOverlay into form-level arrays, so
' that a second curve can be drawn over the signature picture. New_File_Overlay_Format handles a
' header-driven layout: a curve count, a fixed 32-byte header per curve, and 250 two-byte samples
' per enabled curve. Old_File_Overlay_Format handles a fixed layout, turning single bytes into
' tonnage values with capacities held in FileCapacity_Hex. The command buttons store a view number
' in pbxSignature.Tag, call SignatureDetails and then repaint the picture box.
Imports System
Imports System.Security
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Partial Public Class Signature
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills iCurve_Header and iOverlay_Curve from returnOverlay, and sets Overlay_Capacity_Scale
    ''' and bDrawSignature for enabled curves.
    ''' </summary>
    Sub New_File_Overlay_Format()
        Try
            Dim z As Integer
            Dim i As Integer
            Dim Tire(1) As Integer
            ' Byte 192 holds the number of curve headers that the loop below reads, and byte 193
            ' is kept in iFile_Header(5).
            iFile_Header(4) = returnOverlay(192)
            iFile_Header(5) = returnOverlay(193)
            ' ReDim takes upper bounds, so a count of 3 gives rows 0 to 3 and columns 0 to 13, one
            ' row more than the loop fills.
            ReDim iCurve_Header(iFile_Header(4), 13)

            ' All eight draw flags are cleared first, so a flag stays True only if this file sets
            ' it again.
            For i = 0 To 7
                bDrawSignature(i) = False
            Next

            For i = 0 To iFile_Header(4) - 1
                ' Each curve header is a 32-byte block that starts at 208, so curve 2 starts at
                ' 272. Hex followed by a base-16 parse leaves a single byte at its own value.
                iCurve_Header(i, 0) = Convert.ToInt32(Hex(returnOverlay(208 + (i * 32))), 16)
                iCurve_Header(i, 1) = Convert.ToInt32(Hex(returnOverlay(209 + (i * 32))), 16)
                iCurve_Header(i, 2) = Convert.ToInt32(Hex(returnOverlay(210 + (i * 32))), 16)
                ' Two-byte fields join the hex text of the higher-addressed byte with the text
                ' returned by Add_Zero_Overlay_Hex for the lower one, so the byte at the larger
                ' offset is the high part of the value.
                iCurve_Header(i, 3) = Convert.ToInt32((Hex(returnOverlay(212 + (i * 32))) & Add_Zero_Overlay_Hex(211 + (i * 32))), 16)       'Curve Color
                iCurve_Header(i, 4) = Convert.ToInt32(Hex(returnOverlay(213 + (i * 32))), 16)
                iCurve_Header(i, 5) = Convert.ToInt32((Hex(returnOverlay(215 + (i * 32))) & Add_Zero_Overlay_Hex(214 + (i * 32))), 16)
                iCurve_Header(i, 6) = Convert.ToInt32(Hex(returnOverlay(216 + (i * 32))), 16)
                iCurve_Header(i, 7) = Convert.ToInt32((Hex(returnOverlay(218 + (i * 32))) & Add_Zero_Overlay_Hex(217 + (i * 32))), 16)
                iCurve_Header(i, 8) = Convert.ToInt32((Hex(returnOverlay(220 + (i * 32))) & Add_Zero_Overlay_Hex(219 + (i * 32))), 16)
                iCurve_Header(i, 9) = Convert.ToInt32((Hex(returnOverlay(222 + (i * 32))) & Add_Zero_Overlay_Hex(221 + (i * 32))), 16)
                iCurve_Header(i, 10) = Convert.ToInt32((Hex(returnOverlay(224 + (i * 32))) & Add_Zero_Overlay_Hex(223 + (i * 32))), 16)
                iCurve_Header(i, 11) = Convert.ToInt32((Hex(returnOverlay(226 + (i * 32))) & Add_Zero_Overlay_Hex(225 + (i * 32))), 16)
                iCurve_Header(i, 12) = Convert.ToInt32((Hex(returnOverlay(228 + (i * 32))) & Add_Zero_Overlay_Hex(227 + (i * 32))), 16)
                ' Field 13 is used below as the byte offset in returnOverlay where this curve's
                ' samples begin.
                iCurve_Header(i, 13) = Convert.ToInt32((Hex(returnOverlay(230 + (i * 32))) & Add_Zero_Overlay_Hex(229 + (i * 32))), 16)

                ' Reset for each curve, so the first pass of the loop reads offsets 0 and 1 after
                ' the start. Each pass then moves both offsets on by 2.
                Tire(0) = -2
                Tire(1) = -1

                ' Only curves whose field 2 equals 0 are decoded and flagged for drawing, and any
                ' other value skips the curve.
                Select Case iCurve_Header(i, 2)
                    Case 0        'Enabled is Checked
                        bDrawSignature(0) = True            'For No Curve Data at the Present of the Signature
                        ' Gives the ratio of the curve's field 7 to Capacity(i) for the same
                        ' index.
                        Overlay_Capacity_Scale(i) = iCurve_Header(i, 7) / Capacity(i)

                        ' Field 1 picks the target row in iOverlay_Curve. A curve type of 2 is
                        ' shifted five rows down, so field 1 = 0 writes to row 5.
                        Select Case iCurve_Header(i, 0)
                            Case 2
                                For z = 35 To 284
                                    Tire(0) = Tire(0) + 2
                                    Tire(1) = Tire(1) + 2
                                    If z < 75 Then
                                        ' Points 35 to 284 are 250 samples taken from 500
                                        ' consecutive bytes. Each sample passes the odd byte and
                                        ' then the even byte of its pair to Convert_Hex_BitShift.
                                        iOverlay_Curve(iCurve_Header(i, 1) + 5, z) = Global_Functions.Convert_Hex_BitShift(returnOverlay(iCurve_Header(i, 13) + Tire(1)), returnOverlay(iCurve_Header(i, 13) + Tire(0)))
                                    Else
                                        iOverlay_Curve(iCurve_Header(i, 1) + 5, z) = Global_Functions.Convert_Hex_BitShift(returnOverlay(iCurve_Header(i, 13) + Tire(1)), returnOverlay(iCurve_Header(i, 13) + Tire(0)))
                                    End If
                                Next
                            Case Else               'Always Collection only - but we may need to come up with an expanded overlay header data block for the future
                                For z = 35 To 284
                                    Tire(0) = Tire(0) + 2
                                    Tire(1) = Tire(1) + 2
                                    If z < 75 Then
                                        iOverlay_Curve(iCurve_Header(i, 1), z) = Global_Functions.Convert_Hex_BitShift(returnOverlay(iCurve_Header(i, 13) + Tire(1)), returnOverlay(iCurve_Header(i, 13) + Tire(0)))
                                    Else
                                        iOverlay_Curve(iCurve_Header(i, 1), z) = Global_Functions.Convert_Hex_BitShift(returnOverlay(iCurve_Header(i, 13) + Tire(1)), returnOverlay(iCurve_Header(i, 13) + Tire(0)))
                                    End If
                                Next
                        End Select
                End Select
            Next
        Catch ex As Exception
            ' Any failure, such as an index beyond the buffer or an array bound, shows the full
            ' exception and stops decoding the remaining curves.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills the iOuterOverlay tonnage arrays for points 35 to 284 from fixed byte positions and
    ''' the shared offsets in a.
    ''' </summary>
    Sub Old_File_Overlay_Format()
        Try

            ' With decimals present, the raw capacities are stored at ten times their value, so
            ' 1234 becomes 123.4.
            If Decimal_Place_Overlay > 0 Then
                Scale_Factor_Overlay = 10
            Else
                Scale_Factor_Overlay = 1
            End If

            ' Each capacity joins two hex strings. For example, "1" followed by "F4" parses as
            ' 0x1F4 = 500.
            FileCapacity_Overlay(0) = Convert.ToInt32((FileCapacity_Hex(0) & FileCapacity_Hex(2)), 16)
            FileCapacity_Overlay(1) = Convert.ToInt32((FileCapacity_Hex(1) & FileCapacity_Hex(3)), 16)
            FileCapacity_Overlay(5) = Convert.ToInt32((FileCapacity_Hex(5) & FileCapacity_Hex(7)), 16)
            FileCapacity_Overlay(6) = Convert.ToInt32((FileCapacity_Hex(6) & FileCapacity_Hex(8)), 16)

            FileCapacity_Overlay(0) = FileCapacity_Overlay(0) / Scale_Factor_Overlay
            FileCapacity_Overlay(1) = FileCapacity_Overlay(1) / Scale_Factor_Overlay
            FileCapacity_Overlay(5) = FileCapacity_Overlay(5) / Scale_Factor_Overlay
            FileCapacity_Overlay(6) = FileCapacity_Overlay(6) / Scale_Factor_Overlay

            ' Point 35 is the zero starting point for every channel, and the loop fills from 36
            ' onward.
            iOuterOverlayTotalTonnage(35) = 0
            iOuterOverlayLRTonnage(35) = 0
            iOuterOverlayRRTonnage(35) = 0
            iOuterOverlayLFTonnage(35) = 0
            iOuterOverlayRFTonnage(35) = 0

            ' The a offsets advance by 16 on every pass, including the early ones, so the samples
            ' read from 75 onward depend on the values a held before the call. A second call
            ' continues from where the first one stopped.
            For i = 36 To 284
                a(0) = a(0) + 16
                a(1) = a(1) + 16
                a(2) = a(2) + 16
                a(3) = a(3) + 16
                a(4) = a(4) + 16
                ' Points 36 to 74 repeat one stored byte per channel, so that part of the curve is
                ' flat. Talsaro_Signature_Overlay picks the bytes at 654 to 658 in place of those
                ' at 644 to 648.
                If i < 75 Then
                    If Talsaro_Signature_Overlay = False Then
                        ' A byte of 64 maps to zero and 192 maps to full capacity. With capacity
                        ' 200, a byte of 96 gives 32 * 200 / 128 = 50. The detail channel uses
                        ' FileCapacity_Overlay(0) in place of (1).
                        iOuterOverlayTotalTonnage(i) = ((returnOverlay(644) - 64) * FileCapacity_Overlay(1)) / 128
                        iOuterOverlayTotalTonnageDetail(i) = ((returnOverlay(644) - 64) * FileCapacity_Overlay(0)) / 128
                        iOuterOverlayLRTonnage(i) = ((returnOverlay(645) - 64) * FileCapacity_Overlay(1)) / 128
                        iOuterOverlayRRTonnage(i) = ((returnOverlay(646) - 64) * FileCapacity_Overlay(1)) / 128
                        iOuterOverlayLFTonnage(i) = ((returnOverlay(647) - 64) * FileCapacity_Overlay(1)) / 128
                        iOuterOverlayRFTonnage(i) = ((returnOverlay(648) - 64) * FileCapacity_Overlay(1)) / 128
                    Else
                        iOuterOverlayTotalTonnage(i) = ((returnOverlay(654) - 64) * FileCapacity_Overlay(1)) / 128
                        iOuterOverlayTotalTonnageDetail(i) = ((returnOverlay(654) - 64) * FileCapacity_Overlay(0)) / 128
                        iOuterOverlayLRTonnage(i) = ((returnOverlay(655) - 64) * FileCapacity_Overlay(1)) / 128
                        iOuterOverlayRRTonnage(i) = ((returnOverlay(656) - 64) * FileCapacity_Overlay(1)) / 128
                        iOuterOverlayLFTonnage(i) = ((returnOverlay(657) - 64) * FileCapacity_Overlay(1)) / 128
                        iOuterOverlayRFTonnage(i) = ((returnOverlay(658) - 64) * FileCapacity_Overlay(1)) / 128
                    End If
                Else
                    ' From point 75 onward, each channel reads its own byte at a(0) to a(4). The
                    ' channels therefore sit in a 16-byte record whose fields are spaced by the
                    ' starting values of a.
                    iOuterOverlayTotalTonnage(i) = ((returnOverlay(a(0)) - 64) * FileCapacity_Overlay(1)) / 128
                    iOuterOverlayTotalTonnageDetail(i) = ((returnOverlay(a(0)) - 64) * FileCapacity_Overlay(0)) / 128
                    iOuterOverlayLRTonnage(i) = ((returnOverlay(a(1)) - 64) * FileCapacity_Overlay(1)) / 128
                    iOuterOverlayRRTonnage(i) = ((returnOverlay(a(2)) - 64) * FileCapacity_Overlay(1)) / 128
                    iOuterOverlayLFTonnage(i) = ((returnOverlay(a(3)) - 64) * FileCapacity_Overlay(1)) / 128
                    iOuterOverlayRFTonnage(i) = ((returnOverlay(a(4)) - 64) * FileCapacity_Overlay(1)) / 128
                End If
            Next
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The seven view buttons differ only in the Tag value: Corner 0, All 1, Total 2, LR 3, RR 4,
    ''' LF 5 and RF 6.
    ''' </summary>
    Private Sub Button7_Click(sender As System.Object, e As System.EventArgs) _
    Handles cmdCorner.Click
        ' Tag is set before SignatureDetails runs and before the repaint queued by Invalidate, so
        ' both happen after the new view number is in place.
        Me.pbxSignature.Tag = 0
        Call SignatureDetails()
        pbxSignature.Invalidate()
    End Sub


    Private Sub Button21_Click(sender As System.Object, e As System.EventArgs) _
    Handles cmdAll.Click
        Me.pbxSignature.Tag = 1
        Call SignatureDetails()
        pbxSignature.Invalidate()
    End Sub

    Private Sub Button11_Click(sender As System.Object, e As System.EventArgs) _
    Handles cmdTotal.Click
        Me.pbxSignature.Tag = 2
        Call SignatureDetails()
        pbxSignature.Invalidate()
    End Sub

    Private Sub Button6_Click(sender As System.Object, e As System.EventArgs) _
    Handles cmdLR.Click
        Me.pbxSignature.Tag = 3
        Call SignatureDetails()
        pbxSignature.Invalidate()
    End Sub

    Private Sub Button5_Click(sender As System.Object, e As System.EventArgs) _
    Handles cmdRR.Click
        Me.pbxSignature.Tag = 4
        Call SignatureDetails()
        pbxSignature.Invalidate()
    End Sub

    Private Sub Button12_Click(sender As System.Object, e As System.EventArgs) _
    Handles cmdLF.Click
        Me.pbxSignature.Tag = 5
        Call SignatureDetails()
        pbxSignature.Invalidate()
    End Sub

    Private Sub Button13_Click(sender As System.Object, e As System.EventArgs) _
    Handles cmdRF.Click
        ' Invalidate only queues a repaint, so the picture redraws once the click handler returns.
        Me.pbxSignature.Tag = 6
        Call SignatureDetails()
        pbxSignature.Invalidate()
    End Sub

End Class
