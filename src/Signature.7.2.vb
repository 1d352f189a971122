Option Strict Off
Option Explicit On
Imports MySql.Data.MySqlClient
Partial Public Class Signature
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the signature file at sFileName in three passes. First the file header goes out with
    ''' append off, which replaces any existing file. Then one curve header per curve is appended,
    ''' then one data block per curve, both in the same curve order. Every write after the first
    ''' appends, so the order of the WriteAllBytes calls is the file layout. byFile_Header(192)
    ''' holds the curve count, and that count drives both later passes.
    ''' </summary>
    Sub Save_Signature_File(ByVal sFileName As String)
        ' Errors are not trapped here. A CByte overflow, a short StrToByteArray result or a failed
        ' write stops the save at that statement and the error is raised to the caller.
        On Error GoTo 0
        Dim ichnls As Integer
        Dim iTotal_Curve_Bytes As Integer = 0
        ichnls = 0

        'file id tells the end user that this is file is explaining the exact type of curve, data points,
        'type of machine and chanel used for capturing the curve.
        byHold = Global_Functions.StrToByteArray("TT")
        ' Bytes 0 and 1 take the first two bytes of "TT", and bytes 2 and 3 are the fixed values 1
        ' and 0. StrToByteArray must return at least two bytes here.
        byFile_Header(0) = byHold(0)
        byFile_Header(1) = byHold(1)
        byFile_Header(2) = CByte(1)
        byFile_Header(3) = CByte(0)

        'insert the slim character
        byHold = Global_Functions.StrToByteArray("SLIM")
        ' Bytes 4 to 7 take the four bytes of "SLIM".
        byFile_Header(4) = byHold(0)
        byFile_Header(5) = byHold(1)
        byFile_Header(6) = byHold(2)
        byFile_Header(7) = byHold(3)

        'insert the company name "25 chars", if not used fill with spaces
        byHold = Global_Functions.StrToByteArray("COMPANY NAME")
        ' This text field starts at offset 24. Only bytes 24 to 35 are written here, and the next
        ' field starts at 56, so text placed here must end by byte 55.
        byFile_Header(24) = byHold(0)
        byFile_Header(25) = byHold(1)
        byFile_Header(26) = byHold(2)
        byFile_Header(27) = byHold(3)
        byFile_Header(28) = byHold(4)
        byFile_Header(29) = byHold(5)
        byFile_Header(30) = byHold(6)
        byFile_Header(31) = byHold(7)
        byFile_Header(32) = byHold(8)
        byFile_Header(33) = byHold(9)
        byFile_Header(34) = byHold(10)
        byFile_Header(35) = byHold(11)

        'record the die name "18 ch" max chars
        byHold = Global_Functions.StrToByteArray("DIE NAME")
        ' The die name field starts at 56 and the next field at 76, so at most 20 bytes fit. Eight
        ' are written here.
        byFile_Header(56) = byHold(0)
        byFile_Header(57) = byHold(1)
        byFile_Header(58) = byHold(2)
        byFile_Header(59) = byHold(3)
        byFile_Header(60) = byHold(4)
        byFile_Header(61) = byHold(5)
        byFile_Header(62) = byHold(6)
        byFile_Header(63) = byHold(7)

        'record the part number "20 ch" max chars
        byHold = Global_Functions.StrToByteArray("PART NUMBER")
        ' The part number field starts at 76 and the next field at 108. Bytes 76 to 86 are written
        ' here.
        byFile_Header(76) = byHold(0)
        byFile_Header(77) = byHold(1)
        byFile_Header(78) = byHold(2)
        byFile_Header(79) = byHold(3)
        byFile_Header(80) = byHold(4)
        byFile_Header(81) = byHold(5)
        byFile_Header(82) = byHold(6)
        byFile_Header(83) = byHold(7)
        byFile_Header(84) = byHold(8)
        byFile_Header(85) = byHold(9)
        byFile_Header(86) = byHold(10)

        'record the remark "30 ch" max chars
        byHold = Global_Functions.StrToByteArray("SIGNATURE REMARK")
        ' The remark field starts at 108, and the next field written is at 184. Bytes 108 to 123
        ' are written here.
        byFile_Header(108) = byHold(0)
        byFile_Header(109) = byHold(1)
        byFile_Header(110) = byHold(2)
        byFile_Header(111) = byHold(3)
        byFile_Header(112) = byHold(4)
        byFile_Header(113) = byHold(5)
        byFile_Header(114) = byHold(6)
        byFile_Header(115) = byHold(7)
        byFile_Header(116) = byHold(8)
        byFile_Header(117) = byHold(9)
        byFile_Header(118) = byHold(10)
        byFile_Header(119) = byHold(11)
        byFile_Header(120) = byHold(12)
        byFile_Header(121) = byHold(13)
        byFile_Header(122) = byHold(14)
        byFile_Header(123) = byHold(15)

        ''insert the date this curve was acquired, system date, "10 ch" for now
        byHold = Global_Functions.StrToByteArray("DATE")
        ' Only bytes 184 to 187 are written. Byte 188 onward holds the channel group sizes, so a
        ' longer date here would overwrite them.
        byFile_Header(184) = byHold(0)
        byFile_Header(185) = byHold(1)
        byFile_Header(186) = byHold(2)
        byFile_Header(187) = byHold(3)

        'record the number of channels used for acquistion
        Select Case iChannels_To_Draw
            ' Bytes 188 to 191 record channel group sizes, and their sum later picks the header
            ' and data layout. Two channels give 2+1+0+0 = 3, four give 4+1+0+0 = 5, seven give
            ' 4+1+2+1 = 8, and nine give 4+1+4+1 = 10. Any other iChannels_To_Draw sets none of
            ' bytes 188 to 192, so they keep whatever byFile_Header already held.
            Case 2
                byFile_Header(188) = CByte(2)
                byFile_Header(189) = CByte(1)
                byFile_Header(190) = CByte(0)
                byFile_Header(191) = CByte(0)

                'record the total number of curves contained in this file
                'each 2 chl signature will be a X Bar curve...which = 2 curves
                'it will also have the Ccm (1 curve)
                'if they have high,low and benchmark they=3 then you add
                'the 3 more after that
                'so for a result you have this
                '1.)XBar = 6 ..b/c you need high, low and b mark
                '2.)Ccm comparison thresholds is another 3
                '3.)Auto limits bar chart displayed in SCDisp will have at least 6 more plus...
                'initially 6
                iTotal_Curve_Bytes = 6
                ' Two channel curve counts are 6 base, 15 with bAutoSet(10), 9 with capture mode 5
                ' only, and 18 with both. The header and data branches below cover positions 0 to
                ' 17, the most this case can produce.
                If Global_Variables.bAutoSet(10) Then iTotal_Curve_Bytes = iTotal_Curve_Bytes + 9 'SiteScope

                ' Capture mode 5 adds three curves, one per X bar curve (bytes 188 + 189 = 3).
                If Global_Variables.iCaptureMode = 5 Then iTotal_Curve_Bytes = iTotal_Curve_Bytes + 3 'gage studies

                ' The count is at most 60 in this method, so CByte does not overflow. It also sets
                ' the size of both later loops.
                byFile_Header(192) = CByte(iTotal_Curve_Bytes)
            Case 4
                byFile_Header(188) = CByte(4)
                byFile_Header(189) = CByte(1)
                byFile_Header(190) = CByte(0)
                byFile_Header(191) = CByte(0)

                'record the total number of curves contained in this file
                'each 2 chl signature will be a X Bar curve...which = 2 curves
                'it will also have the Ccm (1 curve)
                'if they have high,low and benchmark they=3 then you add
                'the 3 more after that
                'so for a result you have this
                '1.)XBar = 6 ..b/c you need high, low and b mark
                '2.)Ccm comparison thresholds is another 3
                '3.)Auto limits bar chart displayed in SCDisp will have at least 6 more plus...
                'initially 10
                iTotal_Curve_Bytes = 10
                ' Four channel counts are 10 base, 25 with bAutoSet(10), 15 with capture mode 5
                ' only, and 30 with both. The value 15 is the one tested later to choose PosCurve
                ' over HighEnvelope.
                If Global_Variables.bAutoSet(10) Then iTotal_Curve_Bytes = iTotal_Curve_Bytes + 15 'SiteScope
                ' Capture mode 5 adds five curves, one per X bar curve (bytes 188 + 189 = 5).
                If Global_Variables.iCaptureMode = 5 Then iTotal_Curve_Bytes = iTotal_Curve_Bytes + 5 'gage studies
                byFile_Header(192) = CByte(iTotal_Curve_Bytes)

            ' Seven channels are stored as two groups: bytes 188 + 189 = 5 in the first and 190 +
            ' 191 = 3 in the second. That split sets the 5-then-3 block pattern in the sum 8
            ' layout.
            Case 7
                byFile_Header(188) = CByte(4)
                byFile_Header(189) = CByte(1)
                byFile_Header(190) = CByte(2)
                byFile_Header(191) = CByte(1)

                'record the total number of curves contained in this file
                'each signature will be a X Bar curve...which = 1 curve
                'if they have high,low and benchmark they=3 then you add
                'the 3 more after that
                'so for a result you have this
                '1.)XBar = 12 because this capture is 7 chan this time...
                '2.)Ccm comparison thresholds is another 3
                '3.)Auto limits bar chart displayed in SCDisp will have at least 6 more plus...
                'initially 16
                iTotal_Curve_Bytes = 16
                ' Seven channel counts are 16 base, 40 with bAutoSet(10), 24 with capture mode 5
                ' only, and 48 with both. The value 24 is tested later.
                If Global_Variables.bAutoSet(10) Then iTotal_Curve_Bytes = iTotal_Curve_Bytes + 24 'sitescope
                ' Capture mode 5 adds eight curves, one per X bar curve across both groups (5 +
                ' 3).
                If Global_Variables.iCaptureMode = 5 Then iTotal_Curve_Bytes = iTotal_Curve_Bytes + 8 'gage studies
                byFile_Header(192) = CByte(iTotal_Curve_Bytes)

            ' Nine channels are stored as two groups of 5 (4 + 1 each), which gives the sum 10
            ' layout with blocks of ten.
            Case 9
                byFile_Header(188) = CByte(4)
                byFile_Header(189) = CByte(1)
                byFile_Header(190) = CByte(4)
                byFile_Header(191) = CByte(1)
                'record the total number of curves contained in this file
                'each signature will be a X Bar curve...which = 1 curve
                'if they have high,low and benchmark they=3 then you add
                'the 3 more after that
                'so for a result you have this
                '1.)XBar = 15 because this capture is 9 chan this time...
                '2.)Ccm comparison thresholds is another 3
                '3.)Auto limits bar chart displayed in SCDisp will have at least 6 more plus...
                'initially 20
                iTotal_Curve_Bytes = 20
                ' Nine channel counts are 20 base, 50 with bAutoSet(10), 30 with capture mode 5
                ' only, and 60 with both. The value 30 is tested later.
                If Global_Variables.bAutoSet(10) Then iTotal_Curve_Bytes = iTotal_Curve_Bytes + 30 'site scope
                ' Capture mode 5 adds ten curves, one per X bar curve across both groups.
                If Global_Variables.iCaptureMode = 5 Then iTotal_Curve_Bytes = iTotal_Curve_Bytes + 10 'gage studies
                byFile_Header(192) = CByte(iTotal_Curve_Bytes)
        End Select

        'Version Number
        byFile_Header(193) = CByte(0)
        'WRITE THIS DATA TO THE FILE
        My.Computer.FileSystem.WriteAllBytes(sFileName, byFile_Header, False)

        'WRITE THE CURVE HEADER AND DATA FOR CURVES
        'these large arrays will stor curve headers and data
        ReDim byCurve_Header(byFile_Header(192), 31)
        ' The second dimension runs 0 to 284, which covers the highest source index the data pass
        ' reads (35 + 249).
        ReDim byCurve_Data(byFile_Header(192), 284, 1)
        'get total number of channels to draw...need to know the # of chnls...
        'in later versions of stime the number of curves stored will only be 1 channel becuase we
        'are using idiot proof 2
        ichnls = CByte(byFile_Header(188) + byFile_Header(189) + byFile_Header(190) + byFile_Header(191))


        'This is the modification for having more curve types available
        Select Case ichnls
            'by more types it is meant that the ccm is different, the envelop is different that the xbar etc...
            Case 3
                'two channel
                For iChnl = 0 To byFile_Header(192) - 1
                    'based on the channel to land the X Bar, CCM, or Environ put these things in the header as the curve comes in now
                    byCurve_Single_Header(0) = CByte(1)

                    '.31, has to be that to work
                    byCurve_Single_Header(3) = CByte(250)
                    ' Bytes 3 and 4 hold 250 and 0, the point count per curve. This must match the
                    ' data pass, which writes 250 points per curve (i from 0 to 498 in steps of
                    ' 2).
                    byCurve_Single_Header(4) = CByte(0)

                    'because byte 5 is shit, 35 with 5 - 2 = 33...can't have points < than 300 or we don't know where the index is pointing
                    byCurve_Single_Header(5) = CByte(2)
                    ' Bytes 5 to 7 hold 2, 35, 0. The 35 equals the first source index the data
                    ' pass reads (35 + i / 2 with i = 0), so the stored points are source indices
                    ' 35 to 284.
                    byCurve_Single_Header(6) = CByte(35)
                    byCurve_Single_Header(7) = CByte(0)

                    'THIS NEEDS TO BE SAVED AS THE REAL HARDWARE_DP...if close to 7 they should see ...this is important b/c the signatures are stored
                    'as either 5 or 7 points after a capture...also needed to turn the envelopes into the correct number of points
                    byCurve_Single_Header(8) = CByte(Global_Variables.Hardware_DP_Int)

                    ' In the two channel layout the position picks the curve type in blocks of
                    ' three. 0..2 are X bar (type 0), 3..5 CCM (1), 6..8 high envelope (2) or
                    ' PosCurve (8), 9..11 low envelope (3), 12..14 benchmark (4), and 15..17
                    ' PosCurve (8). The data pass uses the same blocks and source arrays in the
                    ' same order. A boundary moved here must be moved there too, or headers and
                    ' data blocks will describe different curves.
                    Select Case iChnl
                        Case 0, 1, 2
                            'X BAR CURVES
                            byCurve_Single_Header(1) = CByte(iChnl)
                            'because in Slim they are stored one after the other in that window
                            'sort of table way so you can btwn then
                            byCurve_Single_Header(2) = CByte(0)

                            ' Bytes 9 and 10 store Map(iChnl, 21), and bytes 11 to 18 store
                            ' setpoint columns 2, 1, 0, 3 in that order, each as a pair. Each pair
                            ' is read from Hi_Low_Byte_Return straight after its own Hi_Lo_Byte
                            ' call. Reordering the calls or the columns changes what a reader
                            ' finds at each offset.
                            Hi_Lo_Byte(Global_Variables.Map(iChnl, 21))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)
                            'if it is a pos. signature then byte 28 should be equal to 1
                            'this will be used to identify in SCDisp
                            byCurve_Single_Header(19) = CByte(0)
                            'TOTAL
                            byCurve_Single_Header(20) = CByte(0)

                        Case 3, 4, 5
                            'CCM CURVES
                            byCurve_Single_Header(1) = CByte(iChnl - 3)
                            byCurve_Single_Header(2) = CByte(1)    'CCM deviations...
                            ' The buffer is reused for every curve, so bytes 9 to 20 are zeroed on
                            ' purpose. Without this they would keep the Map value and setpoints
                            ' written for the previous X bar curve.
                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                        Case 6, 7, 8
                            'POS CURVE
                            'Idiot proof two...this will have to change if ever it is redone to
                            'to allow for more than 7 .31 chnls to be cap. on 1 chnl
                            If byFile_Header(192) = 9 Then

                                'idiot proof 2
                                byCurve_Single_Header(1) = CByte(iChnl - 6)
                                ' Count 9 is reached only as 6 + 3, capture mode 5 without
                                ' bAutoSet(10). Then positions 6 to 8 are the gage study curves,
                                ' type 8, and the data pass writes PosCurve for them. With count
                                ' 15 or 18 the same positions are high envelopes, type 2. If the
                                ' base count or either increment changes, this test and the one in
                                ' the data pass must change with it.
                                byCurve_Single_Header(2) = CByte(8) 'POS CURVE

                                byCurve_Single_Header(9) = CByte(0)
                                byCurve_Single_Header(10) = CByte(0) 'channel number
                                byCurve_Single_Header(11) = CByte(0)

                                byCurve_Single_Header(12) = CByte(0)
                                byCurve_Single_Header(13) = CByte(0)
                                byCurve_Single_Header(14) = CByte(0)
                                byCurve_Single_Header(15) = CByte(0)
                                byCurve_Single_Header(16) = CByte(0)
                                byCurve_Single_Header(17) = CByte(0)
                                byCurve_Single_Header(18) = CByte(0)
                                byCurve_Single_Header(19) = CByte(0)
                                byCurve_Single_Header(20) = CByte(0)

                            Else
                                'THIS PART ALWAYS KICKS IN WITH SLIM VERSION 6+
                                'FOR THOSE CASE WHERE WE DONT HAVE IDIOT PROOF 3 TURNED ON
                                'OBVIOUSLY THEY ALSO DONT HAVE GAGE STUDIES 3 CHL SIGNATURES
                                'FOR SAVING FILES
                                byCurve_Single_Header(1) = CByte(iChnl - 6)
                                ' Type 2 marks a high envelope. The data pass writes
                                ' HighEnvelope(iChnl - 6) for these positions whenever the count
                                ' is not 9.
                                byCurve_Single_Header(2) = CByte(2)

                                byCurve_Single_Header(9) = CByte(0)
                                byCurve_Single_Header(10) = CByte(0) 'channel number
                                byCurve_Single_Header(11) = CByte(0)

                                byCurve_Single_Header(12) = CByte(0)
                                byCurve_Single_Header(13) = CByte(0)
                                byCurve_Single_Header(14) = CByte(0)
                                byCurve_Single_Header(15) = CByte(0)
                                byCurve_Single_Header(16) = CByte(0)
                                byCurve_Single_Header(17) = CByte(0)
                                byCurve_Single_Header(18) = CByte(0)
                                byCurve_Single_Header(19) = CByte(0)
                                byCurve_Single_Header(20) = CByte(0)
                            End If
                        Case 9, 10, 11
                            'NEG CURVE DELETED 12-4-07
                            byCurve_Single_Header(1) = CByte(iChnl - 9)
                            ' Type 3 marks a low envelope. The data pass writes LowEnvelope(iChnl
                            ' - 9) for these positions.
                            byCurve_Single_Header(2) = CByte(3)

                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)
                        Case 12, 13, 14
                            'NEG CURVE 2 ADDED 12-4-07
                            byCurve_Single_Header(1) = CByte(iChnl - 12)
                            ' Type 4 marks a benchmark envelope. The data pass writes
                            ' BmarkEnvelope(iChnl - 12) for these positions.
                            byCurve_Single_Header(2) = CByte(4)

                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)
                        Case 15, 16, 17
                            'NEG 3 (BMARK)
                            'ADDED AND FORCED THEM TO BE PLOTTED IN DATA WINDOW, PROD SCREEN, SO PEOPLE
                            '12-4-07
                            byCurve_Single_Header(1) = CByte(iChnl - 15)
                            ' Type 8 marks PosCurve. Positions 15 to 17 exist only when the count
                            ' is 18, that is bAutoSet(10) and capture mode 5 together.
                            byCurve_Single_Header(2) = CByte(8)

                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                    End Select

                    'determine the first byte address of
                    'first data address will be, array byte 9 x byte 20 (curve header)
                    If iChnl = 0 Then
                        'THIS OFFSET IS GOOD
                        iFirst_Data_Address = 208 + byFile_Header(192) * 32
                    Else
                        ' Each curve's data block is placed 512 bytes after the previous one. The
                        ' first block sits after 208 bytes of file header plus 32 bytes per curve
                        ' header. These offsets only match the file if byFile_Header is 208 bytes,
                        ' byCurve_Single_Header is 32 and byCurve_Single_Data is 512, since
                        ' WriteAllBytes writes whole arrays. Example with 15 curves: curve 0 at
                        ' 208 + 15 * 32 = 688, curve 1 at 1200, curve 14 at 688 + 14 * 512 = 7856.
                        ' iFirst_Data_Address is not local; it carries from one curve to the next
                        ' and is reset only when iChnl is 0.
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If
                    ' The largest offset this method can produce is for 60 curves: 208 + 60 * 32 =
                    ' 2128 for the first block and 2128 + 59 * 512 = 32336 for the last. That is
                    ' the value Hi_Lo_Byte has to split into the two bytes stored at 21 and 22.
                    Hi_Lo_Byte(iFirst_Data_Address)

                    'turn integers into bytes and store in the array
                    'last two bytes for this curves header
                    byCurve_Single_Header(21) = CByte(Hi_Low_Byte_Return(0))
                    ' Bytes 21 and 22 close this curve's header with the data offset computed
                    ' above. A reader seeks there to find the curve's 250 points.
                    byCurve_Single_Header(22) = CByte(Hi_Low_Byte_Return(1))

                    ' Each curve header is appended straight after the previous one, so under the
                    ' sizes above header k starts at 208 + 32 * k.
                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)
                Next iChnl

            Case 5
                'four channel
                For iChnl = 0 To byFile_Header(192) - 1
                    'based on the channel to land the X Bar, CCM, or Environ put these things in the header as the curve comes in now
                    byCurve_Single_Header(0) = CByte(1)

                    '.31, has to be that to work
                    byCurve_Single_Header(3) = CByte(250)
                    byCurve_Single_Header(4) = CByte(0)

                    'because byte 5 is shit, 35 with 5 - 2 = 33...can't have points < than 300 or we don't know where the index is pointing
                    byCurve_Single_Header(5) = CByte(2)
                    byCurve_Single_Header(6) = CByte(35)
                    byCurve_Single_Header(7) = CByte(0)

                    'THIS NEEDS TO BE SAVED AS THE REAL HARDWARE_DP...if close to 7 they should see ...this is important b/c the signatures are stored
                    'as either 5 or 7 points after a capture...also needed to turn the envelopes into the correct number of points
                    byCurve_Single_Header(8) = CByte(Global_Variables.Hardware_DP_Int)

                    ' In the four channel layout the blocks are five wide. 0..4 are X bar, 5..9
                    ' CCM, 10..14 high envelope or PosCurve, 15..19 low envelope, 20..24
                    ' benchmark, and 25..29 PosCurve. Byte 0 stays 1 for every curve here.
                    Select Case iChnl
                        Case 0, 1, 2, 3, 4
                            'X BAR CURVES
                            byCurve_Single_Header(1) = CByte(iChnl)
                            'because in Slim they are stored one after the other in that window
                            'sort of table way so you can btwn then
                            byCurve_Single_Header(2) = CByte(0)

                            'THIS IS WHERE YOU PLACE THE CHANNEL ON WHICH THIS CURVE IS FOUND
                            'BECUASE OF SLIM TYPE SIG. LAND IS USELESS
                            'FOR XBAR CHANNEL THAT IS FOUND FOR 4 CHL
                            Hi_Lo_Byte(Global_Variables.Map(iChnl, 21))
                            ' Same field order as the two channel layout: Map(iChnl, 21) first,
                            ' then setpoint columns 2, 1, 0, 3.
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)

                            'if it is a pos. signature then byte 28 should be equal to 1
                            'this will be used to identify in SCDisp
                            byCurve_Single_Header(19) = CByte(0)
                            'TOTAL
                            byCurve_Single_Header(20) = CByte(0)

                        Case 5, 6, 7, 8, 9
                            'CCM CURVES
                            byCurve_Single_Header(1) = CByte(iChnl - 5)
                            byCurve_Single_Header(2) = CByte(1)    'CCM deviations...
                            ' Bytes 9 to 20 are cleared so the reused buffer does not carry the
                            ' previous X bar setpoints into a CCM header.
                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                        Case 10, 11, 12, 13, 14
                            'POS CURVE
                            'Idiot proof two...this will have to change if ever it is redone to
                            'to allow for more than 7 .31 chnls to be cap. on 1 chnl
                            If byFile_Header(192) = 15 Then

                                'idiot proof 2
                                byCurve_Single_Header(1) = CByte(iChnl - 10)
                                ' Count 15 is reached only as 10 + 5, capture mode 5 without
                                ' bAutoSet(10). The data pass tests the same 15 to write PosCurve
                                ' here.
                                byCurve_Single_Header(2) = CByte(8) 'POS CURVE

                                byCurve_Single_Header(9) = CByte(0)
                                byCurve_Single_Header(10) = CByte(0) 'channel number
                                byCurve_Single_Header(11) = CByte(0)

                                byCurve_Single_Header(12) = CByte(0)
                                byCurve_Single_Header(13) = CByte(0)
                                byCurve_Single_Header(14) = CByte(0)
                                byCurve_Single_Header(15) = CByte(0)
                                byCurve_Single_Header(16) = CByte(0)
                                byCurve_Single_Header(17) = CByte(0)
                                byCurve_Single_Header(18) = CByte(0)
                                byCurve_Single_Header(19) = CByte(0)
                                byCurve_Single_Header(20) = CByte(0)

                            Else
                                'THIS PART ALWAYS KICKS IN WITH SLIM VERSION 6+
                                'FOR THOSE CASE WHERE WE DONT HAVE IDIOT PROOF 3 TURNED ON
                                'OBVIOUSLY THEY ALSO DONT HAVE GAGE STUDIES 3 CHL SIGNATURES
                                'FOR SAVING FILES
                                byCurve_Single_Header(1) = CByte(iChnl - 10)
                                ' Type 2 with HighEnvelope(iChnl - 10) in the data pass, used when
                                ' the count is 25 or 30.
                                byCurve_Single_Header(2) = CByte(2)

                                byCurve_Single_Header(9) = CByte(0)
                                byCurve_Single_Header(10) = CByte(0) 'channel number
                                byCurve_Single_Header(11) = CByte(0)

                                byCurve_Single_Header(12) = CByte(0)
                                byCurve_Single_Header(13) = CByte(0)
                                byCurve_Single_Header(14) = CByte(0)
                                byCurve_Single_Header(15) = CByte(0)
                                byCurve_Single_Header(16) = CByte(0)
                                byCurve_Single_Header(17) = CByte(0)
                                byCurve_Single_Header(18) = CByte(0)
                                byCurve_Single_Header(19) = CByte(0)
                                byCurve_Single_Header(20) = CByte(0)
                            End If
                        Case 15, 16, 17, 18, 19
                            'NEG CURVE DELETED 12-4-07
                            byCurve_Single_Header(1) = CByte(iChnl - 15)
                            ' Type 3, matched by LowEnvelope(iChnl - 15) in the data pass.
                            byCurve_Single_Header(2) = CByte(3)

                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)
                        Case 20, 21, 22, 23, 24
                            'NEG CURVE 2 ADDED 12-4-07
                            byCurve_Single_Header(1) = CByte(iChnl - 20)
                            ' Type 4, matched by BmarkEnvelope(iChnl - 20) in the data pass.
                            byCurve_Single_Header(2) = CByte(4)

                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)
                        Case 25, 26, 27, 28, 29
                            'NEG 3 (BMARK)
                            'ADDED AND FORCED THEM TO BE PLOTTED IN DATA WINDOW, PROD SCREEN, SO PEOPLE
                            '12-4-07
                            byCurve_Single_Header(1) = CByte(iChnl - 25)
                            ' Type 8, matched by PosCurve(iChnl - 25). These positions exist only
                            ' with a count of 30.
                            byCurve_Single_Header(2) = CByte(8)

                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                    End Select

                    'determine the first byte address of
                    'first data address will be, array byte 9 x byte 20 (curve header)
                    If iChnl = 0 Then
                        'THIS OFFSET IS GOOD
                        iFirst_Data_Address = 208 + byFile_Header(192) * 32
                    Else
                        ' Example with 30 curves: curve 0 at 208 + 30 * 32 = 1168, and curve 29 at
                        ' 1168 + 29 * 512 = 16016.
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If
                    Hi_Lo_Byte(iFirst_Data_Address)

                    'turn integers into bytes and store in the array
                    'last two bytes for this curves header
                    byCurve_Single_Header(21) = CByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = CByte(Hi_Low_Byte_Return(1))

                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)
                Next iChnl

            Case 8

                ' Unlike the two and four channel layouts, byte 0 is set in each branch. It is 1
                ' for the first group of five channels and 2 for the second group of three, and
                ' byte 1 is the index inside that group. Every curve kind therefore takes a block
                ' of five followed by a block of three.
                For iChnl = 0 To byFile_Header(192) - 1
                    byCurve_Single_Header(3) = CByte(250)
                    byCurve_Single_Header(4) = CByte(0)
                    byCurve_Single_Header(5) = CByte(2)
                    byCurve_Single_Header(6) = CByte(35)
                    byCurve_Single_Header(7) = CByte(0)
                    byCurve_Single_Header(8) = CByte(Global_Variables.Hardware_DP_Int)
                    ' Positions for sum 8: 0..4 and 5..7 X bar, 8..12 and 13..15 CCM, 16..20 and
                    ' 21..23 high envelope or PosCurve, 24..28 and 29..31 low envelope (3), 32..36
                    ' and 37..39 benchmark (4), 40..44 and 45..47 PosCurve (8).
                    Select Case iChnl
                        Case 0, 1, 2, 3, 4
                            'THE 2 CHAN SIGS HAVE MORE BITS OF
                            'INFORMATION SO THIS PIECE IS DIFERENT HERE
                            byCurve_Single_Header(0) = CByte(1)
                            byCurve_Single_Header(1) = CByte(iChnl)
                            byCurve_Single_Header(2) = CByte(0)
                            'THIS IS WHERE YOU PLACE THE CHANNEL ON WHICH THIS CURVE IS FOUND
                            'BECUASE OF SLIM TYPE SIG. LAND IS USELESS
                            'FOR XBAR CHANNEL THAT IS FOUND FOR 4 CHL
                            Hi_Lo_Byte(Global_Variables.Map(iChnl, 21))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)

                            'if it is a pos. signature then byte 28 should be equal to 1
                            'this will be used to identify in SCDisp
                            byCurve_Single_Header(19) = CByte(0)
                            'TOTAL
                            byCurve_Single_Header(20) = CByte(0)

                        Case 5, 6, 7
                            'THE 2 CHAN SIGS HAVE MORE BITS OF
                            'INFORMATION SO THIS PIECE IS DIFERENT HERE
                            byCurve_Single_Header(0) = CByte(2)
                            byCurve_Single_Header(1) = CByte(iChnl - 5)
                            byCurve_Single_Header(2) = CByte(0)
                            'THIS IS WHERE YOU PLACE THE CHANNEL ON WHICH THIS CURVE IS FOUND
                            'BECUASE OF SLIM TYPE SIG. LAND IS USELESS
                            'FOR XBAR CHANNEL THAT IS FOUND FOR 4 CHL
                            Hi_Lo_Byte(Global_Variables.Map(iChnl, 21))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)

                            'if it is a pos. signature then byte 28 should be equal to 1
                            'this will be used to identify in SCDisp
                            byCurve_Single_Header(19) = CByte(0)
                            'TOTAL
                            byCurve_Single_Header(20) = CByte(0)

                        Case 8, 9, 10, 11, 12
                            'else they will also have the cash machine
                            'CCM...SCDISP catches this and parses if out
                            'byte 1
                            byCurve_Single_Header(0) = CByte(1)
                            byCurve_Single_Header(1) = CByte(iChnl - 8)
                            byCurve_Single_Header(2) = CByte(1)    'CCM deviations...
                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                        Case 13, 14, 15
                            'else they will also have the cash machine
                            'CCM...SCDISP catches this and parses if out
                            'byte 1
                            byCurve_Single_Header(0) = CByte(2)
                            byCurve_Single_Header(1) = CByte(iChnl - 13)
                            byCurve_Single_Header(2) = CByte(1)    'CCM deviations...
                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                        Case 16, 17, 18, 19, 20
                            'Idiot proof two...this will have to change if ever it is redone to
                            'to allow for more than 7 .31 chnls to be cap. on 1 chnl
                            If byFile_Header(192) = 24 Then

                                'idiot proof 2
                                byCurve_Single_Header(0) = CByte(1)
                                byCurve_Single_Header(1) = CByte(iChnl - 16)
                                ' Count 24 is reached only as 16 + 8, capture mode 5 without
                                ' bAutoSet(10). The data pass tests the same 24 to choose
                                ' PosCurve.
                                byCurve_Single_Header(2) = CByte(8) 'POS CURVE

                                byCurve_Single_Header(9) = CByte(0)
                                byCurve_Single_Header(10) = CByte(0) 'channel number
                                byCurve_Single_Header(11) = CByte(0)

                                byCurve_Single_Header(12) = CByte(0)
                                byCurve_Single_Header(13) = CByte(0)
                                byCurve_Single_Header(14) = CByte(0)
                                byCurve_Single_Header(15) = CByte(0)
                                byCurve_Single_Header(16) = CByte(0)
                                byCurve_Single_Header(17) = CByte(0)
                                byCurve_Single_Header(18) = CByte(0)
                                byCurve_Single_Header(19) = CByte(0)
                                byCurve_Single_Header(20) = CByte(0)

                            Else
                                'THIS PART ALWAYS KICKS IN WITH SLIM VERSION 6+
                                'FOR THOSE CASE WHERE WE DONT HAVE IDIOT PROOF 3 TURNED ON
                                'OBVIOUSLY THEY ALSO DONT HAVE GAGE STUDIES 3 CHL SIGNATURES
                                'FOR SAVING FILES
                                byCurve_Single_Header(0) = CByte(1)
                                byCurve_Single_Header(1) = CByte(iChnl - 16)
                                byCurve_Single_Header(2) = CByte(2)

                                byCurve_Single_Header(9) = CByte(0)
                                byCurve_Single_Header(10) = CByte(0) 'channel number
                                byCurve_Single_Header(11) = CByte(0)

                                byCurve_Single_Header(12) = CByte(0)
                                byCurve_Single_Header(13) = CByte(0)
                                byCurve_Single_Header(14) = CByte(0)
                                byCurve_Single_Header(15) = CByte(0)
                                byCurve_Single_Header(16) = CByte(0)
                                byCurve_Single_Header(17) = CByte(0)
                                byCurve_Single_Header(18) = CByte(0)
                                byCurve_Single_Header(19) = CByte(0)
                                byCurve_Single_Header(20) = CByte(0)
                            End If
                        Case 21, 22, 23
                            'Idiot proof two...this will have to change if ever it is redone to
                            'to allow for more than 7 .31 chnls to be cap. on 1 chnl
                            If byFile_Header(192) = 24 Then

                                'idiot proof 2
                                byCurve_Single_Header(0) = CByte(2)
                                ' Second group of the same block: group 2 in byte 0, index iChnl -
                                ' 21 in byte 1.
                                byCurve_Single_Header(1) = CByte(iChnl - 21)
                                byCurve_Single_Header(2) = CByte(8) 'POS CURVE

                                byCurve_Single_Header(9) = CByte(0)
                                byCurve_Single_Header(10) = CByte(0) 'channel number
                                byCurve_Single_Header(11) = CByte(0)

                                byCurve_Single_Header(12) = CByte(0)
                                byCurve_Single_Header(13) = CByte(0)
                                byCurve_Single_Header(14) = CByte(0)
                                byCurve_Single_Header(15) = CByte(0)
                                byCurve_Single_Header(16) = CByte(0)
                                byCurve_Single_Header(17) = CByte(0)
                                byCurve_Single_Header(18) = CByte(0)
                                byCurve_Single_Header(19) = CByte(0)
                                byCurve_Single_Header(20) = CByte(0)

                            Else
                                'THIS PART ALWAYS KICKS IN WITH SLIM VERSION 6+
                                'FOR THOSE CASE WHERE WE DONT HAVE IDIOT PROOF 3 TURNED ON
                                'OBVIOUSLY THEY ALSO DONT HAVE GAGE STUDIES 3 CHL SIGNATURES
                                'FOR SAVING FILES
                                byCurve_Single_Header(0) = CByte(2)
                                byCurve_Single_Header(1) = CByte(iChnl - 21)
                                byCurve_Single_Header(2) = CByte(2)

                                byCurve_Single_Header(9) = CByte(0)
                                byCurve_Single_Header(10) = CByte(0) 'channel number
                                byCurve_Single_Header(11) = CByte(0)

                                byCurve_Single_Header(12) = CByte(0)
                                byCurve_Single_Header(13) = CByte(0)
                                byCurve_Single_Header(14) = CByte(0)
                                byCurve_Single_Header(15) = CByte(0)
                                byCurve_Single_Header(16) = CByte(0)
                                byCurve_Single_Header(17) = CByte(0)
                                byCurve_Single_Header(18) = CByte(0)
                                byCurve_Single_Header(19) = CByte(0)
                                byCurve_Single_Header(20) = CByte(0)
                            End If
                        Case 24, 25, 26, 27, 28
                            'NEG CURVE DELETED 12-4-07
                            byCurve_Single_Header(0) = CByte(1)
                            byCurve_Single_Header(1) = CByte(iChnl - 24)
                            ' Low envelope, type 3, first group. The data pass reads
                            ' LowEnvelope(iChnl - 24) across all eight positions.
                            byCurve_Single_Header(2) = CByte(3)

                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)
                        Case 29, 30, 31
                            'NEG CURVE DELETED 12-4-07
                            byCurve_Single_Header(0) = CByte(2)
                            byCurve_Single_Header(1) = CByte(iChnl - 29)
                            byCurve_Single_Header(2) = CByte(3)

                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                        Case 32, 33, 34, 35, 36
                            byCurve_Single_Header(0) = CByte(1)
                            byCurve_Single_Header(1) = CByte(iChnl - 32)
                            ' Benchmark, type 4, first group. The data pass reads
                            ' BmarkEnvelope(iChnl - 32).
                            byCurve_Single_Header(2) = CByte(4)
                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0)
                            byCurve_Single_Header(11) = CByte(0)
                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                        Case 37, 38, 39
                            byCurve_Single_Header(0) = CByte(2)
                            byCurve_Single_Header(1) = CByte(iChnl - 37)
                            byCurve_Single_Header(2) = CByte(4)
                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0)
                            byCurve_Single_Header(11) = CByte(0)
                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                        Case 40, 41, 42, 43, 44
                            'Idiot proof gage studies (8 chnls total)
                            'This print out will help ensure everything works find with the three signatures
                            byCurve_Single_Header(0) = CByte(1)
                            byCurve_Single_Header(1) = CByte(iChnl - 40)
                            ' PosCurve, type 8, first group. These positions exist only with a
                            ' count of 48.
                            byCurve_Single_Header(2) = CByte(8)
                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0)
                            byCurve_Single_Header(11) = CByte(0)
                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                        Case 45, 46, 47
                            'Idiot proof gage studies (4 chnls total)
                            'This print out will help ensure everything works find with the three signatures
                            byCurve_Single_Header(0) = CByte(2)
                            byCurve_Single_Header(1) = CByte(iChnl - 45)
                            byCurve_Single_Header(2) = CByte(8)
                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0)
                            byCurve_Single_Header(11) = CByte(0)
                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                    End Select


                    If iChnl = 0 Then
                        'THIS OFFSET IS GOOD
                        iFirst_Data_Address = 208 + byFile_Header(192) * 32
                    Else
                        ' Example with 48 curves: curve 0 at 208 + 48 * 32 = 1744, and curve 47 at
                        ' 1744 + 47 * 512 = 25808.
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If
                    Hi_Lo_Byte(iFirst_Data_Address)

                    'turn integers into bytes and store in the array
                    'last two bytes for this curves header
                    byCurve_Single_Header(21) = CByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = CByte(Hi_Low_Byte_Return(1))
                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)
                Next iChnl

            Case 10
                'CAPTURE MORE THAN (3) CHANNEL LONG SIG ***** THIS IS THE NEW STUFF
                For iChnl = 0 To byFile_Header(192) - 1
                    byCurve_Single_Header(3) = CByte(250)
                    byCurve_Single_Header(4) = CByte(0)
                    byCurve_Single_Header(5) = CByte(2)
                    byCurve_Single_Header(6) = CByte(35)
                    byCurve_Single_Header(7) = CByte(0)
                    byCurve_Single_Header(8) = CByte(Global_Variables.Hardware_DP_Int)
                    ' Positions for sum 10: 0..4 and 5..9 X bar, 10..14 and 15..19 CCM, 20..24 and
                    ' 25..29 high envelope or PosCurve, 30..34 and 35..39 low envelope (3), 40..44
                    ' and 45..49 benchmark (4), 50..54 and 55..59 PosCurve (8). Byte 0 gives the
                    ' group (1 or 2) and byte 1 the index inside it.
                    Select Case iChnl
                        Case 0, 1, 2, 3, 4
                            'THE 2 CHAN SIGS HAVE MORE BITS OF
                            'INFORMATION SO THIS PIECE IS DIFERENT HERE
                            byCurve_Single_Header(0) = CByte(1)
                            byCurve_Single_Header(1) = CByte(iChnl)
                            byCurve_Single_Header(2) = CByte(0)
                            'THIS IS WHERE YOU PLACE THE CHANNEL ON WHICH THIS CURVE IS FOUND
                            'BECUASE OF SLIM TYPE SIG. LAND IS USELESS
                            'FOR XBAR CHANNEL THAT IS FOUND FOR 4 CHL
                            Hi_Lo_Byte(Global_Variables.Map(iChnl, 21))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)

                            'if it is a pos. signature then byte 28 should be equal to 1
                            'this will be used to identify in SCDisp
                            byCurve_Single_Header(19) = CByte(0)
                            'TOTAL
                            byCurve_Single_Header(20) = CByte(0)

                        Case 5, 6, 7, 8, 9
                            'THE 2 CHAN SIGS HAVE MORE BITS OF
                            'INFORMATION SO THIS PIECE IS DIFERENT HERE
                            byCurve_Single_Header(0) = CByte(2)
                            byCurve_Single_Header(1) = CByte(iChnl - 5)
                            byCurve_Single_Header(2) = CByte(0)
                            'THIS IS WHERE YOU PLACE THE CHANNEL ON WHICH THIS CURVE IS FOUND
                            'BECUASE OF SLIM TYPE SIG. LAND IS USELESS
                            'FOR XBAR CHANNEL THAT IS FOUND FOR 4 CHL
                            Hi_Lo_Byte(Global_Variables.Map(iChnl, 21))
                            byCurve_Single_Header(9) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(10) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 2))
                            byCurve_Single_Header(11) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(12) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 1))
                            byCurve_Single_Header(13) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(14) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 0))
                            byCurve_Single_Header(15) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(16) = Hi_Low_Byte_Return(1)

                            Hi_Lo_Byte(iSetpoints_Raw(iChnl, 3))
                            byCurve_Single_Header(17) = Hi_Low_Byte_Return(0)
                            byCurve_Single_Header(18) = Hi_Low_Byte_Return(1)

                            'if it is a pos. signature then byte 28 should be equal to 1
                            'this will be used to identify in SCDisp
                            byCurve_Single_Header(19) = CByte(0)
                            'TOTAL
                            byCurve_Single_Header(20) = CByte(0)

                        Case 10, 11, 12, 13, 14
                            byCurve_Single_Header(0) = CByte(1)
                            byCurve_Single_Header(1) = CByte(iChnl - 10)
                            byCurve_Single_Header(2) = CByte(1)
                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0)
                            byCurve_Single_Header(11) = CByte(0)
                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                        Case 15, 16, 17, 18, 19
                            byCurve_Single_Header(0) = CByte(2)
                            byCurve_Single_Header(1) = CByte(iChnl - 15)
                            byCurve_Single_Header(2) = CByte(1)
                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0)
                            byCurve_Single_Header(11) = CByte(0)
                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                        Case 20, 21, 22, 23, 24
                            'Idiot proof two...this will have to change if ever it is redone to
                            'to allow for more than 7 .31 chnls to be cap. on 1 chnl
                            If byFile_Header(192) = 30 Then

                                'idiot proof 2
                                byCurve_Single_Header(0) = CByte(1)
                                ' Count 30 is reached only as 20 + 10, capture mode 5 without
                                ' bAutoSet(10). The data pass tests the same 30.
                                byCurve_Single_Header(1) = CByte(iChnl - 20)
                                byCurve_Single_Header(2) = CByte(8) 'POS CURVE

                                byCurve_Single_Header(9) = CByte(0)
                                byCurve_Single_Header(10) = CByte(0) 'channel number
                                byCurve_Single_Header(11) = CByte(0)

                                byCurve_Single_Header(12) = CByte(0)
                                byCurve_Single_Header(13) = CByte(0)
                                byCurve_Single_Header(14) = CByte(0)
                                byCurve_Single_Header(15) = CByte(0)
                                byCurve_Single_Header(16) = CByte(0)
                                byCurve_Single_Header(17) = CByte(0)
                                byCurve_Single_Header(18) = CByte(0)
                                byCurve_Single_Header(19) = CByte(0)
                                byCurve_Single_Header(20) = CByte(0)

                            Else
                                'THIS PART ALWAYS KICKS IN WITH SLIM VERSION 6+
                                'FOR THOSE CASE WHERE WE DONT HAVE IDIOT PROOF 3 TURNED ON
                                'OBVIOUSLY THEY ALSO DONT HAVE GAGE STUDIES 3 CHL SIGNATURES
                                'FOR SAVING FILES
                                byCurve_Single_Header(0) = CByte(1)
                                byCurve_Single_Header(1) = CByte(iChnl - 20)
                                byCurve_Single_Header(2) = CByte(2)

                                byCurve_Single_Header(9) = CByte(0)
                                byCurve_Single_Header(10) = CByte(0) 'channel number
                                byCurve_Single_Header(11) = CByte(0)

                                byCurve_Single_Header(12) = CByte(0)
                                byCurve_Single_Header(13) = CByte(0)
                                byCurve_Single_Header(14) = CByte(0)
                                byCurve_Single_Header(15) = CByte(0)
                                byCurve_Single_Header(16) = CByte(0)
                                byCurve_Single_Header(17) = CByte(0)
                                byCurve_Single_Header(18) = CByte(0)
                                byCurve_Single_Header(19) = CByte(0)
                                byCurve_Single_Header(20) = CByte(0)
                            End If

                        Case 25, 26, 27, 28, 29
                            'Idiot proof two...this will have to change if ever it is redone to
                            'to allow for more than 7 .31 chnls to be cap. on 1 chnl
                            If byFile_Header(192) = 30 Then

                                'idiot proof 2
                                byCurve_Single_Header(0) = CByte(2)
                                byCurve_Single_Header(1) = CByte(iChnl - 25)
                                byCurve_Single_Header(2) = CByte(8) 'POS CURVE

                                byCurve_Single_Header(9) = CByte(0)
                                byCurve_Single_Header(10) = CByte(0) 'channel number
                                byCurve_Single_Header(11) = CByte(0)

                                byCurve_Single_Header(12) = CByte(0)
                                byCurve_Single_Header(13) = CByte(0)
                                byCurve_Single_Header(14) = CByte(0)
                                byCurve_Single_Header(15) = CByte(0)
                                byCurve_Single_Header(16) = CByte(0)
                                byCurve_Single_Header(17) = CByte(0)
                                byCurve_Single_Header(18) = CByte(0)
                                byCurve_Single_Header(19) = CByte(0)
                                byCurve_Single_Header(20) = CByte(0)

                            Else
                                'THIS PART ALWAYS KICKS IN WITH SLIM VERSION 6+
                                'FOR THOSE CASE WHERE WE DONT HAVE IDIOT PROOF 3 TURNED ON
                                'OBVIOUSLY THEY ALSO DONT HAVE GAGE STUDIES 3 CHL SIGNATURES
                                'FOR SAVING FILES
                                byCurve_Single_Header(0) = CByte(2)
                                byCurve_Single_Header(1) = CByte(iChnl - 25)
                                byCurve_Single_Header(2) = CByte(2)

                                byCurve_Single_Header(9) = CByte(0)
                                byCurve_Single_Header(10) = CByte(0) 'channel number
                                byCurve_Single_Header(11) = CByte(0)

                                byCurve_Single_Header(12) = CByte(0)
                                byCurve_Single_Header(13) = CByte(0)
                                byCurve_Single_Header(14) = CByte(0)
                                byCurve_Single_Header(15) = CByte(0)
                                byCurve_Single_Header(16) = CByte(0)
                                byCurve_Single_Header(17) = CByte(0)
                                byCurve_Single_Header(18) = CByte(0)
                                byCurve_Single_Header(19) = CByte(0)
                                byCurve_Single_Header(20) = CByte(0)
                            End If


                        Case 30, 31, 32, 33, 34
                            'NEG CURVE DELETED 12-4-07
                            byCurve_Single_Header(0) = CByte(1)
                            byCurve_Single_Header(1) = CByte(iChnl - 30)
                            byCurve_Single_Header(2) = CByte(3)

                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                        Case 35, 36, 37, 38, 39
                            'NEG CURVE DELETED 12-4-07
                            byCurve_Single_Header(0) = CByte(2)
                            byCurve_Single_Header(1) = CByte(iChnl - 35)
                            byCurve_Single_Header(2) = CByte(3)

                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)
                        Case 40, 41, 42, 43, 44
                            'NEG CURVE DELETED 12-4-07
                            byCurve_Single_Header(0) = CByte(1)
                            byCurve_Single_Header(1) = CByte(iChnl - 40)
                            byCurve_Single_Header(2) = CByte(4)

                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                        Case 45, 46, 47, 48, 49
                            'NEG CURVE DELETED 12-4-07
                            byCurve_Single_Header(0) = CByte(2)
                            byCurve_Single_Header(1) = CByte(iChnl - 45)
                            byCurve_Single_Header(2) = CByte(4)

                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0) 'channel number
                            byCurve_Single_Header(11) = CByte(0)

                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)

                        Case 50, 51, 52, 53, 54
                            'Idiot proof gage studies (8 chnls total)
                            'This print out will help ensure everything works find with the three signatures
                            byCurve_Single_Header(0) = CByte(1)
                            ' PosCurve, type 8. Positions 50 to 59 exist only with a count of 60.
                            byCurve_Single_Header(1) = CByte(iChnl - 50)
                            byCurve_Single_Header(2) = CByte(8)
                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0)
                            byCurve_Single_Header(11) = CByte(0)
                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)
                        Case 55, 56, 57, 58, 59
                            'Idiot proof gage studies (4 chnls total)
                            'This print out will help ensure everything works find with the three signatures
                            byCurve_Single_Header(0) = CByte(2)
                            byCurve_Single_Header(1) = CByte(iChnl - 55)
                            byCurve_Single_Header(2) = CByte(8)
                            byCurve_Single_Header(9) = CByte(0)
                            byCurve_Single_Header(10) = CByte(0)
                            byCurve_Single_Header(11) = CByte(0)
                            byCurve_Single_Header(12) = CByte(0)
                            byCurve_Single_Header(13) = CByte(0)
                            byCurve_Single_Header(14) = CByte(0)
                            byCurve_Single_Header(15) = CByte(0)
                            byCurve_Single_Header(16) = CByte(0)
                            byCurve_Single_Header(17) = CByte(0)
                            byCurve_Single_Header(18) = CByte(0)
                            byCurve_Single_Header(19) = CByte(0)
                            byCurve_Single_Header(20) = CByte(0)
                    End Select

                    If iChnl = 0 Then
                        'THIS OFFSET IS GOOD
                        iFirst_Data_Address = 208 + byFile_Header(192) * 32
                    Else
                        ' Example with 60 curves: curve 0 at 208 + 60 * 32 = 2128, and curve 59 at
                        ' 32336, the largest offset this method writes.
                        iFirst_Data_Address = iFirst_Data_Address + 512
                    End If

                    Hi_Lo_Byte(iFirst_Data_Address)

                    'turn integers into bytes and store in the array
                    'last two bytes for this curves header
                    byCurve_Single_Header(21) = CByte(Hi_Low_Byte_Return(0))
                    byCurve_Single_Header(22) = CByte(Hi_Low_Byte_Return(1))
                    My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Header, True)
                Next iChnl
            Case Else
                ' This runs when bytes 188 to 191 do not sum to 3, 5, 8 or 10. The data pass below
                ' has no matching case either, so the file keeps only the file header written
                ' above.
                MessageBox.Show("Error Saving Signature.  Please Try Resaving.", "Saving Error", MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Select

        'NOW THAT THE HEADER IS COMPLETE WE MOVE ONTO WRITTING THE data portion
        'MAP STARTING WITH BYTE 34 PLACE IN THE CURVE DATA...28 NUMBERS ARE USED FOR EAC CHANNEL WHICH YIELDS 34 + 28 X (2 X byFile_Header(192))
        'OR PLACE IN THE CURVE DATA --> 34 + 28 X (5 x 3) = 664 total bytes for 15 curves
        'WE ARE REWRITTING HOW DATA IS BEING STORED...THIS IS TO FIX A BIG BUG...
        'THE NUMBER OF DATA POINTS IS UNKOWN IS THE PROBLEM...SO BY REWORKING THINGS WE
        'PUT THE RESPONSIBILITY OF STORING THE NUMBER OF DATA POINTS ON THE CURVE HEADER...ANOTHER BYTE BEING ADDED
        'FOR NUMBER OF DATA POINTS TOTALS

        'okay so now the curve data is properly stored and the curve data header does 'record
        'this information, the next step is to fix the curve readin in SCDISP to
        'read this properly ...

        ''''''''This old code may be modified in the future when the envelops are switched back on to look for the number of
        ''''''''envelop points that are returned from the UDP_INFO blocks..switching envelope files in to represent
        ''''''''the efficiency signatures and analysis signatures is going to make this information critical again in the
        ''''''''curve header...

        'array to pass be passed with the curve data and header (255) locations for curve data and
        'the rest of the locations for the curve header

        'THIS LOGIC LOOKS AT THE TOTAL CHANNELS AND THE TOTAL CHANNELS ON CERTAIN CONSCRITS
        '2 = X BAR2...2 AND 4 = X BAR4...4,5 AND 7 = CCM...7 ETC..
        'REFER to iChannels_To_Draw notes...units 4 chls = 4 and 7 chls = 5 and 9 = 7

        '2 channel sigs = 2
        Select Case ichnls
            ' Sum 3 comes from bytes 188 to 191 holding 2, 1, 0, 0.
            Case 3 ' 2+4+1
                ' One data block per curve, written in the same order as the curve headers, so
                ' block k starts at the offset stored in header k.
                For iChnl = 0 To byFile_Header(192) - 1
                    Select Case iChnl
                        Case 0, 1, 2
                            ' i runs 0 to 498 in steps of 2, giving 250 points. i / 2 is floating
                            ' division but exact for even i, so CInt gives source indices 35 to
                            ' 284. Point j goes into bytes 2j and 2j + 1.
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(Global_Variables.Sigs(iChnl, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                ' Each point is stored as the same byte pair Hi_Lo_Byte gives the
                                ' header fields, in the same order.
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            ' byCurve_Single_Data is reused. Only bytes 0 to 499 are set here, and
                            ' any bytes past 499 are written as they stand.
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        ' CCMCurve is read with the in-block index iChnl - 3, the same value
                        ' stored in header byte 1.
                        Case 3, 4, 5
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(CCMCurve(iChnl - 3, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 6, 7, 8 'POSITIVE ERROR
                            ' The data pass must use the same count test as the header pass. Count
                            ' 9 arises only from 6 base curves plus 3 gage study curves without
                            ' bAutoSet(10). In that file positions 6 to 8 carry PosCurve, matching
                            ' header type 8; otherwise they carry HighEnvelope, matching header
                            ' type 2.
                            If byFile_Header(192) = 9 Then
                                For i = 0 To 499 Step 2
                                    'read 250 points for each curve
                                    Hi_Lo_Byte(PosCurve(iChnl - 6, CInt(35 + i / 2)))
                                    'change the integer into bytes and add it to the array
                                    byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                                Next i
                            Else
                                For i = 0 To 499 Step 2
                                    'read 250 points for each curve
                                    Hi_Lo_Byte(HighEnvelope(iChnl - 6, CInt(35 + i / 2)))
                                    'change the integer into bytes and add it to the array
                                    byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                                Next i
                            End If
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        ' LowEnvelope for positions 9 to 11, matching header type 3.
                        Case 9, 10, 11
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(LowEnvelope(iChnl - 9, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        ' BmarkEnvelope for positions 12 to 14, matching header type 4.
                        Case 12, 13, 14
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(BmarkEnvelope(iChnl - 12, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                        ' PosCurve for positions 15 to 17, matching header type 8. These are
                        ' reached only with a count of 18.
                        Case 15, 16, 17
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(PosCurve(iChnl - 15, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                    End Select
                Next iChnl
            ' Sum 5 comes from bytes 188 to 191 holding 4, 1, 0, 0.
            Case 5 ' 2+4+1
                For iChnl = 0 To byFile_Header(192) - 1
                    Select Case iChnl
                        Case 0, 1, 2, 3, 4
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(Global_Variables.Sigs(iChnl, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 5, 6, 7, 8, 9
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(CCMCurve(iChnl - 5, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 10, 11, 12, 13, 14 'POSITIVE ERROR
                            ' Count 15 must match the test in the header pass. Only then are
                            ' positions 10 to 14 PosCurve, type 8; otherwise they are
                            ' HighEnvelope, type 2.
                            If byFile_Header(192) = 15 Then
                                For i = 0 To 499 Step 2
                                    'read 250 points for each curve
                                    Hi_Lo_Byte(PosCurve(iChnl - 10, CInt(35 + i / 2)))
                                    'change the integer into bytes and add it to the array
                                    byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                                Next i
                            Else
                                For i = 0 To 499 Step 2
                                    'read 250 points for each curve
                                    Hi_Lo_Byte(HighEnvelope(iChnl - 10, CInt(35 + i / 2)))
                                    'change the integer into bytes and add it to the array
                                    byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                                Next i
                            End If
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 15, 16, 17, 18, 19
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(LowEnvelope(iChnl - 15, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 20, 21, 22, 23, 24
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(BmarkEnvelope(iChnl - 20, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        ' PosCurve for positions 25 to 29, matching header type 8. These exist
                        ' only with a count of 30.
                        Case 25, 26, 27, 28, 29
                            'IT IS NOT VERY CLEAR HERE..BUT THIS IS NEGATIVE CURVE # 3 B MARK...WHICH IS USED IN GAGE STUDIES
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(PosCurve(iChnl - 25, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                    End Select
                Next iChnl

            ' Sum 8 comes from bytes 188 to 191 holding 4, 1, 2, 1. Here each curve kind takes one
            ' block of eight. The 5 and 3 group split lives only in header bytes 0 and 1, and the
            ' source arrays use the overall offset.
            Case 8
                'FOR GAGE STUDIES...HMMM...THIS MAY CAUSE HOT LICKS SWITCHING OUT THE NUMBER OF SIGNATURES
                'SAVED FROM SCDISP...DON'T THINK.
                For iChnl = 0 To byFile_Header(192) - 1
                    Select Case iChnl
                        Case 0, 1, 2, 3, 4, 5, 6, 7
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(Global_Variables.Sigs(iChnl, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 8, 9, 10, 11, 12, 13, 14, 15
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(CCMCurve(iChnl - 8, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 16, 17, 18, 19, 20, 21, 22, 23 'POSITIVE ERROR
                            ' Count 24 must match the test in the header pass for positions 16 to
                            ' 23.
                            If byFile_Header(192) = 24 Then
                                For i = 0 To 499 Step 2
                                    'read 250 points for each curve
                                    Hi_Lo_Byte(PosCurve(iChnl - 16, CInt(35 + i / 2)))
                                    'change the integer into bytes and add it to the array
                                    byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                                Next i
                            Else
                                For i = 0 To 499 Step 2
                                    'read 250 points for each curve
                                    Hi_Lo_Byte(HighEnvelope(iChnl - 16, CInt(35 + i / 2)))
                                    'change the integer into bytes and add it to the array
                                    byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                                Next i
                            End If
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 24, 25, 26, 27, 28, 29, 30, 31
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(LowEnvelope(iChnl - 24, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        Case 32, 33, 34, 35, 36, 37, 38, 39
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(BmarkEnvelope(iChnl - 32, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                            'idiot proof curves...this shows if the software picks up all 8 gage studies on the array properly
                        Case 40, 41, 42, 43, 44, 45, 46, 47
                            ' PosCurve for positions 40 to 47, matching header type 8. These exist
                            ' only with a count of 48.
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(PosCurve(iChnl - 40, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                    End Select

                Next iChnl

            ' Sum 10 comes from bytes 188 to 191 holding 4, 1, 4, 1. Each curve kind takes one
            ' block of ten, indexed by overall offset.
            Case 10
                'CAPTURE MORE THAN (3) CHANNEL LONG SIG ***** THIS IS THE NEW STUFF
                'FOR GAGE STUDIES...HMMM...THIS MAY CAUSE HOT LICKS SWITCHING OUT THE NUMBER OF SIGNATURES
                'SAVED FROM SCDISP...DON'T THINK.
                For iChnl = 0 To byFile_Header(192) - 1
                    Select Case iChnl
                        Case 0, 1, 2, 3, 4, 5, 6, 7, 8, 9
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(Global_Variables.Sigs(iChnl, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 10, 11, 12, 13, 14, 15, 16, 17, 18, 19
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(CCMCurve(iChnl - 10, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 20, 21, 22, 23, 24, 25, 26, 27, 28, 29 'POSITIVE ERROR
                            ' Count 30 must match the test in the header pass for positions 20 to
                            ' 29.
                            If byFile_Header(192) = 30 Then
                                For i = 0 To 499 Step 2
                                    'read 250 points for each curve
                                    Hi_Lo_Byte(PosCurve(iChnl - 20, CInt(35 + i / 2)))
                                    'change the integer into bytes and add it to the array
                                    byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                                Next i
                            Else
                                For i = 0 To 499 Step 2
                                    'read 250 points for each curve
                                    Hi_Lo_Byte(HighEnvelope(iChnl - 20, CInt(35 + i / 2)))
                                    'change the integer into bytes and add it to the array
                                    byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                    byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                                Next i
                            End If
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)
                        Case 30, 31, 32, 33, 34, 35, 36, 37, 38, 39
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(LowEnvelope(iChnl - 30, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        Case 40, 41, 42, 43, 44, 45, 46, 47, 48, 49
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(BmarkEnvelope(iChnl - 40, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)

                        Case 50, 51, 52, 53, 54, 55, 56, 57, 58, 59
                            ' PosCurve for positions 50 to 59, matching header type 8. These exist
                            ' only with a count of 60.
                            For i = 0 To 499 Step 2
                                'read 250 points for each curve
                                Hi_Lo_Byte(PosCurve(iChnl - 50, CInt(35 + i / 2)))
                                'change the integer into bytes and add it to the array
                                byCurve_Single_Data(i) = CByte(Hi_Low_Byte_Return(0))
                                byCurve_Single_Data(i + 1) = CByte(Hi_Low_Byte_Return(1))
                            Next i
                            My.Computer.FileSystem.WriteAllBytes(sFileName, byCurve_Single_Data, True)


                    End Select

                Next iChnl
        End Select
    End Sub

End Class
