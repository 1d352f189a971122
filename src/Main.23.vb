' Turns the current channel and slide names into label, tab and group captions on the tonnage,
' signature, configure, job, setpoint and statistics child forms, and builds the request bytes
' sent to a signature monitor. The request builders all write into the shared bHexBytes buffer and
' set SendLength. Rev 2 builders also track SigByteOffset and end by calling
' CalculateRecieveBytes; rev 1 builders set Serial.ReceivedBytesThreshold and TCPBytesExpected to
' the same count themselves. The signature polls also share GettingSigs, Signature_Number and
' Write_bits flags: the 0–4 poll leaves Signature_Number in place and sets Write_bits(56) when
' there are more than five columns, and the 5–9 poll clears that flag and resets Signature_Number.
Imports Microsoft.VisualBasic.FileIO
Imports System.Math
Imports SoftwareToolbox
Imports MySql.Data.MySqlClient

Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies Software_Corner_Name (indices 0–9) and Software_Slide_Name (indices 0–1) onto every
    ''' child form and works out the three bar-height thresholds. Both arrays must hold at least
    ''' that many entries. A shorter array throws inside the Try, and every caption after the
    ''' failing one keeps its old text.
    ''' </summary>
    Public Sub Update_Labels()

        Try
            ' With fewer than five channels, Child_Tonnage uses the corner-named labels and
            ' measures bars from Panel7. Otherwise it uses the numbered channel labels and the two
            ' slide labels, and measures from barCH1. Either way the same three xBar_Height slots
            ' are filled.
            If iNum_Channels < 5 Then
                Child_Tonnage.lblTotal.Text = Software_Corner_Name(0)
                Child_Tonnage.lblLR.Text = Software_Corner_Name(1)
                Child_Tonnage.lblRR.Text = Software_Corner_Name(2)
                Child_Tonnage.lblLF.Text = Software_Corner_Name(3)
                Child_Tonnage.lblRF.Text = Software_Corner_Name(4)
                ' The usable bar height is the container height minus the cap height. For example,
                ' Panel7 at 300 and a cap of 10 give 290, so the slots become about 280, 29 and
                ' 10, in the ratio 28:2.9:1.
                xBar_Height(0) = (Child_Tonnage.Panel7.Height - CInt(Child_Tonnage.barCap_LR.Height)) * 0.9655172 '28/29
                xBar_Height(1) = (Child_Tonnage.Panel7.Height - CInt(Child_Tonnage.barCap_LR.Height)) * 0.1 '1/10 - approximately 0-10%
                xBar_Height(2) = (Child_Tonnage.Panel7.Height - CInt(Child_Tonnage.barCap_LR.Height)) * 0.0344827 'for approximately 0-3% - 1/29

            Else
                Child_Tonnage.lbl_CH0.Text = Software_Corner_Name(0)
                Child_Tonnage.lbl_CH1.Text = Software_Corner_Name(1)
                Child_Tonnage.lbl_CH2.Text = Software_Corner_Name(2)
                Child_Tonnage.lbl_CH3.Text = Software_Corner_Name(3)
                Child_Tonnage.lbl_CH4.Text = Software_Corner_Name(4)
                Child_Tonnage.lbl_CH5.Text = Software_Corner_Name(5)
                Child_Tonnage.lbl_CH6.Text = Software_Corner_Name(6)
                Child_Tonnage.lbl_CH7.Text = Software_Corner_Name(7)
                Child_Tonnage.lbl_CH8.Text = Software_Corner_Name(8)
                Child_Tonnage.lbl_CH9.Text = Software_Corner_Name(9)
                Child_Tonnage.lblOuter_Slide.Text = Software_Slide_Name(0)
                Child_Tonnage.lblInner_Slide.Text = Software_Slide_Name(1)
                ' Same three fractions as the small-channel branch, but measured against barCH1
                ' and its cap. The thresholds therefore follow whichever layout is shown.
                xBar_Height(0) = (Child_Tonnage.barCH1.Height - CInt(Child_Tonnage.barCap_CH1.Height)) * 0.9655172 '28/29
                xBar_Height(1) = (Child_Tonnage.barCH1.Height - CInt(Child_Tonnage.barCap_CH1.Height)) * 0.1 '1/10 - approximately 0-10%
                xBar_Height(2) = (Child_Tonnage.barCH1.Height - CInt(Child_Tonnage.barCap_CH1.Height)) * 0.0344827 'for approximately 0-3% - 1/29
            End If


            ' Everything from here on runs whatever the channel count, so forms for ten channels
            ' get their captions even when only five are in use.
            Child_Signature.cmdOuter.Text = Software_Slide_Name(0)
            Child_Signature.cmdInner.Text = Software_Slide_Name(1)

            Child_Configure.lblTotal.Text = Software_Corner_Name(0)
            Child_Configure.lblLR.Text = Software_Corner_Name(1)
            Child_Configure.lblRR.Text = Software_Corner_Name(2)
            Child_Configure.lblLF.Text = Software_Corner_Name(3)
            Child_Configure.lblRF.Text = Software_Corner_Name(4)
            Child_Configure.lblCH5.Text = Software_Corner_Name(5)
            Child_Configure.lblCH6.Text = Software_Corner_Name(6)
            Child_Configure.lblCH7.Text = Software_Corner_Name(7)
            Child_Configure.lblCH8.Text = Software_Corner_Name(8)
            Child_Configure.lblCH9.Text = Software_Corner_Name(9)

            ' The calibration labels skip indices 0 and 5, so only eight corner names appear in
            ' this group.
            Child_Configure.lblLR_Cal.Text = Software_Corner_Name(1)
            Child_Configure.lblRR_Cal.Text = Software_Corner_Name(2)
            Child_Configure.lblLF_Cal.Text = Software_Corner_Name(3)
            Child_Configure.lblRF_Cal.Text = Software_Corner_Name(4)
            Child_Configure.lblCH6_Cal.Text = Software_Corner_Name(6)
            Child_Configure.lblCH7_Cal.Text = Software_Corner_Name(7)
            Child_Configure.lblCH8_Cal.Text = Software_Corner_Name(8)
            Child_Configure.lblCH9_Cal.Text = Software_Corner_Name(9)

            Child_Configure.grpCal_Outer.Text = Software_Slide_Name(0)
            Child_Configure.grpCal_Inner.Text = Software_Slide_Name(1)

            Child_Configure.grpCap_Outer.Text = Software_Slide_Name(0)
            Child_Configure.grpCap_Inner.Text = Software_Slide_Name(1)

            Child_Configure.TabPage1.Text = Software_Slide_Name(0)
            Child_Configure.TabPage2.Text = Software_Slide_Name(1)

            Child_Configure.lblCap0.Text = Software_Corner_Name(0)
            Child_Configure.lblCap1.Text = Software_Corner_Name(1)
            Child_Configure.lblCap2.Text = Software_Corner_Name(2)
            Child_Configure.lblCap3.Text = Software_Corner_Name(3)
            Child_Configure.lblCap4.Text = Software_Corner_Name(4)
            Child_Configure.lblCap5.Text = Software_Corner_Name(5)
            Child_Configure.lblCap6.Text = Software_Corner_Name(6)
            Child_Configure.lblCap7.Text = Software_Corner_Name(7)
            Child_Configure.lblCap8.Text = Software_Corner_Name(8)
            Child_Configure.lblCap9.Text = Software_Corner_Name(9)

            ' Each job tab caption is the localized tab text followed by the slide name in
            ' brackets. For example, tab text "Setpoints" and slide "Outer" give "Setpoints
            ' (Outer)". Tabs 6 and 7 belong to slide 0, and tabs 4 and 8 to slide 1.
            Child_Job.TabPage6.Text = Job_tab_Setpoints & " (" & Software_Slide_Name(0) & ")"
            Child_Job.TabPage7.Text = Job_tab_Env & " (" & Software_Slide_Name(0) & ")"
            Child_Job.TabPage4.Text = Job_tab_Setpoints & " (" & Software_Slide_Name(1) & ")"
            Child_Job.TabPage8.Text = Job_tab_Env & " (" & Software_Slide_Name(1) & ")"

            ' Slide 0 tabs go with channel labels 0–4, and slide 1 tabs with channel labels 5–9,
            ' matching the split used on the statistics form.
            Child_Setpoints.TabPage1.Text = Setpt_lbl_StdSetpts & " (" & Software_Slide_Name(0) & ")"
            Child_Setpoints.TabPage2.Text = Setpt_lbl_EnvSetpts & " (" & Software_Slide_Name(0) & ")"
            Child_Setpoints.lblCH0.Text = Software_Corner_Name(0)
            Child_Setpoints.lblCH1.Text = Software_Corner_Name(1)
            Child_Setpoints.lblCH2.Text = Software_Corner_Name(2)
            Child_Setpoints.lblCH3.Text = Software_Corner_Name(3)
            Child_Setpoints.lblCH4.Text = Software_Corner_Name(4)

            Child_Setpoints.TabPage3.Text = Setpt_lbl_StdSetpts & " (" & Software_Slide_Name(1) & ")"
            Child_Setpoints.TabPage4.Text = Setpt_lbl_EnvSetpts & " (" & Software_Slide_Name(1) & ")"
            Child_Setpoints.lblCH5.Text = Software_Corner_Name(5)
            Child_Setpoints.lblCH6.Text = Software_Corner_Name(6)
            Child_Setpoints.lblCH7.Text = Software_Corner_Name(7)
            Child_Setpoints.lblCH8.Text = Software_Corner_Name(8)
            Child_Setpoints.lblCH9.Text = Software_Corner_Name(9)

            Child_Statistics.TabPage1.Text = Software_Slide_Name(0)
            Child_Statistics.lblCH0.Text = Software_Corner_Name(0)
            Child_Statistics.lblCH1.Text = Software_Corner_Name(1)
            Child_Statistics.lblCH2.Text = Software_Corner_Name(2)
            Child_Statistics.lblCH3.Text = Software_Corner_Name(3)
            Child_Statistics.lblCH4.Text = Software_Corner_Name(4)
            Child_Statistics.TabPage2.Text = Software_Slide_Name(1)
            Child_Statistics.lblCH5.Text = Software_Corner_Name(5)
            Child_Statistics.lblCH6.Text = Software_Corner_Name(6)
            Child_Statistics.lblCH7.Text = Software_Corner_Name(7)
            Child_Statistics.lblCH8.Text = Software_Corner_Name(8)
            Child_Statistics.lblCH9.Text = Software_Corner_Name(9)
        Catch ex As Exception
            ' Any failure, such as a missing form control or a short name array, is shown to the
            ' user in full rather than passed up to the caller.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Fills bHexBytes with the opening request for the monitor and sets how many bytes go out.
    ''' Which request is built depends on bRev2 and, for rev 2, on iMonModel.
    ''' </summary>
    Sub FindSlimSend()

        'for rev 2 electronics, sends wrong communication protocal to Rev 2 include "Hi Rev 2"
        'depending on mon type and form (s-wire, b-wire, or wire-over-can), send different initialization string
        'buffer for Rev_2 is less awkward than Rev_1
        If bRev2 Then
            ' E1 wire-over-can - (also new S- and B- wire units)
            If (iMonModel = 11) Or (iMonModel = 10) Then


                ' Models 10 and 11 get a fourteen-byte request, written to indices 0 through 13.
                bHexBytes(0) = &HFF '255
                bHexBytes(1) = &H41 '65
                bHexBytes(2) = &H0 '0
                bHexBytes(3) = &H1 '1
                bHexBytes(4) = &H2 '2 for Wire_over_Can
                bHexBytes(5) = &H60 '96
                bHexBytes(6) = &H8 '8
                bHexBytes(7) = &H0 '0
                bHexBytes(8) = &H0 '0
                bHexBytes(9) = &H1 '1
                bHexBytes(10) = &H0 '0
                bHexBytes(11) = &H0 '0
                bHexBytes(12) = &H2 '2
                bHexBytes(13) = &H0 '0
                ' SendLength is one more than the last index written, a pattern the rev 2 builders
                ' below share.
                SendLength = 15

                'PLC
            Else


                ' For the other rev 2 models only indices 0–3 are written here, yet SendLength is
                ' 17. The remaining bytes go out with whatever the buffer already holds.
                bHexBytes(0) = &HFF '255
                bHexBytes(1) = &H41 '65
                bHexBytes(2) = &H0 '0
                bHexBytes(3) = &H0 '0
                SendLength = 17

            End If

            ' Rev 2 relies on CalculateRecieveBytes, called after the buffer and SendLength are
            ' set, instead of setting the receive threshold directly as the rev 1 branch does.
            CalculateRecieveBytes()
            'for rev 1 electroncis, always send Hi Rev 1 & (S rev 1)
        Else

            ' Adding 48 turns TryCounts into its ASCII digit character, so 0 gives "0" and 3 gives
            ' "3". This holds only for values 0–9.
            bHexBytes(0) = AscW(Chr((TryCounts + 48)))
            bHexBytes(1) = &H2B  '+
            bHexBytes(2) = &H5B '[
            bHexBytes(3) = &H27 '''
            bHexBytes(4) = &H28 '(
            ' Indices 5 and 6 are not written, so the bytes between the brackets keep their
            ' current buffer contents.
            bHexBytes(7) = &H29 ')
            bHexBytes(8) = &HD 'Carriage Return
            ' The reply size starts at 41 bytes, and models 2 and 3 each add 8. Model 3 therefore
            ' waits for 49 bytes and every other model for 41.
            Serial.ReceivedBytesThreshold = 41
            If iMonModel = 3 Then
                Serial.ReceivedBytesThreshold = Serial.ReceivedBytesThreshold + 8
            End If
            If iMonModel = 2 Then
                Serial.ReceivedBytesThreshold = Serial.ReceivedBytesThreshold + 8
            End If
            ' The TCP path is given the same expected count as the serial threshold, so both links
            ' wait for replies of the same size.
            TCPBytesExpected = Serial.ReceivedBytesThreshold
            SendLength = 8
        End If

    End Sub

    ''' <summary>
    ''' Builds the request for signature data on channels 0–4 and marks a signature read as in
    ''' progress. The rev 2 request is one header plus a run of ten-byte blocks, and the rev 1
    ''' request is a fixed short ASCII command.
    ''' </summary>
    Sub Signature_Monitor_Poll_0_4()

        'if rev 2, create different command
        If bRev2 Then

            ' Bytes 0–4 are the header: address, two fixed bytes, a block count and the first
            ' block's &H3 marker. The header overlaps the first block, which occupies indices
            ' 4–13.
            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H41 '65
            bHexBytes(2) = &H0

            'if using 4 digit address then need to select 2 byte address
            If bAutoSet(10) Then
                ' Byte 3 counts the ten-byte blocks that follow. The base is 4 when bAutoSet(10)
                ' adds three extra blocks and 1 otherwise, and the CCM and pause checks below each
                ' add one. Changing which blocks are appended without adjusting this count would
                ' put the header out of step with the body.
                bHexBytes(3) = &H4
            Else
                bHexBytes(3) = &H1
            End If

            'add 1 to 2 byte address for CCM pass
            If CCMCurveUpdated = False Then
                bHexBytes(3) += 1
            End If

            'add 1 to 2 byte address for Pause pass
            If iCaptureMode = 5 Then
                bHexBytes(3) += 1
            End If

            bHexBytes(4) = &H3  'data return packet


            'PLC
            SigByteNumber = (Signature_Number * 768) + 1536
            ' SigByteNumber = Signature_Number * 768 + 1536, and only its high byte is sent.
            ' Signature 0 gives &H600, so byte 6; signature 2 gives &HC00, so byte 12. Each step
            ' of 768 moves the high byte by 3 and leaves the low byte 0.
            WriteLoByte = SigByteNumber And &HFF
            WriteHiByte = SigByteNumber And &HFF00
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(5) = WriteHiByte
            bHexBytes(6) = &H46
            bHexBytes(7) = &H5
            bHexBytes(8) = &H1
            bHexBytes(9) = &H0
            bHexBytes(10) = &H0
            bHexBytes(11) = &H1
            bHexBytes(12) = &HF4
            bHexBytes(13) = &H0
            ' Fourteen bytes are written here (indices 0–13), so SendLength is 15 and
            ' SigByteOffset marks the last filled index for the blocks appended next.
            SendLength = 15
            SigByteOffset = 13

            ' The three extra blocks at indices 14–43 reuse the same eight trailing bytes, with
            ' second bytes &H69, &H6C and &H6F, three apart like the per-signature step. Each
            ' block adds 10 to SendLength.
            If bAutoSet(10) Then
                bHexBytes(14) = &H3
                bHexBytes(15) = &H69

                bHexBytes(16) = &H46
                bHexBytes(17) = &H5
                bHexBytes(18) = &H1
                bHexBytes(19) = &H0
                bHexBytes(20) = &H0
                bHexBytes(21) = &H1
                bHexBytes(22) = &HF4
                bHexBytes(23) = &H0

                bHexBytes(24) = &H3
                bHexBytes(25) = &H6C

                bHexBytes(26) = &H46
                bHexBytes(27) = &H5
                bHexBytes(28) = &H1
                bHexBytes(29) = &H0
                bHexBytes(30) = &H0
                bHexBytes(31) = &H1
                bHexBytes(32) = &HF4
                bHexBytes(33) = &H0

                bHexBytes(34) = &H3
                bHexBytes(35) = &H6F

                bHexBytes(36) = &H46
                bHexBytes(37) = &H5
                bHexBytes(38) = &H1
                bHexBytes(39) = &H0
                bHexBytes(40) = &H0
                bHexBytes(41) = &H1
                bHexBytes(42) = &HF4
                bHexBytes(43) = &H0

                ' Three ten-byte blocks add 30, giving SendLength 45 with 43 as the last index, so
                ' SendLength stays equal to SigByteOffset plus 2.
                SendLength += 30
                SigByteOffset = 43
            End If

            ' Appended when the CCM curve has not been updated. 26112 is &H6600, so the block's
            ' second byte is &H66. It goes right after the last block and advances SigByteOffset,
            ' which places a following pause block after it.
            If CCMCurveUpdated = False Then
                bHexBytes(SigByteOffset + 1) = &H3
                SigByteNumber = 26112
                WriteLoByte = SigByteNumber And &HFF
                WriteHiByte = SigByteNumber And &HFF00
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(SigByteOffset + 2) = WriteHiByte
                bHexBytes(SigByteOffset + 3) = &H46
                bHexBytes(SigByteOffset + 4) = &H5
                bHexBytes(SigByteOffset + 5) = &H1
                bHexBytes(SigByteOffset + 6) = &H0
                bHexBytes(SigByteOffset + 7) = &H0
                bHexBytes(SigByteOffset + 8) = &H1
                bHexBytes(SigByteOffset + 9) = &HF4
                bHexBytes(SigByteOffset + 10) = &H0

                SendLength += 10
                SigByteOffset += 10
            End If

            ' Pause-mode block, appended last. 25344 is &H6300, so its second byte is &H63.
            ' Without bAutoSet(10) and with both extra blocks, the request ends at index 33 with
            ' SendLength 35.
            If iCaptureMode = 5 Then
                bHexBytes(SigByteOffset + 1) = &H3
                SigByteNumber = 25344
                WriteLoByte = SigByteNumber And &HFF
                WriteHiByte = SigByteNumber And &HFF00
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(SigByteOffset + 2) = WriteHiByte
                bHexBytes(SigByteOffset + 3) = &H46
                bHexBytes(SigByteOffset + 4) = &H5
                bHexBytes(SigByteOffset + 5) = &H1
                bHexBytes(SigByteOffset + 6) = &H0
                bHexBytes(SigByteOffset + 7) = &H0
                bHexBytes(SigByteOffset + 8) = &H1
                bHexBytes(SigByteOffset + 9) = &HF4
                bHexBytes(SigByteOffset + 10) = &H0
                SendLength += 10
                SigByteOffset += 10
            End If


            ' GettingSigs is set and Write_bits(39) is cleared only after the request is complete.
            CalculateRecieveBytes()
            GettingSigs = True
            Write_bits(39) = False

            ' With more than five columns, Write_bits(56) is set, the same flag
            ' Signature_Monitor_Poll_5_9 clears. Signature_Number is kept in that case because the
            ' 5–9 poll uses it for its own block and resets it afterwards.
            If ColumnNumber > 5 Then
                Write_bits(56) = True
            Else
                Signature_Number = 0
            End If

            'for Rev 1 electronics
        Else
            ' Rev 1 sends an ASCII command that starts with the address as a digit character, so
            ' address 1 gives "1". Indices 5 and 6 are left as they are.
            bHexBytes(0) = AscW(Chr((Slim_Address + 48)))  '0
            bHexBytes(1) = &H2B  '+
            bHexBytes(2) = &H4E  ' N
            bHexBytes(3) = &H26  '&
            bHexBytes(4) = &H28  '(
            bHexBytes(7) = &H29  ')
            bHexBytes(8) = &HD   ' carriage_return

            ' Rev 1 replies are read as one fixed 4096-byte block on both serial and TCP, with no
            ' per-model sizing.
            Serial.ReceivedBytesThreshold = 4096

            TCPBytesExpected = 4096


            SendLength = 8
            GettingSigs = True
            Write_bits(39) = False

            ' Rev 1 reads every channel in one command, so the signature counter is reset at once.
            Signature_Number = 0

        End If

    End Sub
    ''' <summary>
    ''' Builds the rev 2 request for channels 5–9 without checking bRev2, so it is only meaningful
    ''' for rev 2 monitors. It follows the same header-and-blocks layout as the 0–4 poll, offset to
    ''' a higher base.
    ''' </summary>
    Sub Signature_Monitor_Poll_5_9()

        bHexBytes(0) = Slim_Address
        bHexBytes(1) = &H41 '65
        bHexBytes(2) = &H0

        ' Same block count as the 0–4 poll: base 4 or 1, plus one each for the CCM and pause
        ' blocks.
        If bAutoSet(10) Then
            bHexBytes(3) = &H4
        Else
            bHexBytes(3) = &H1
        End If

        Dim i As Object

        'add 1 to 2 byte address for CCM pass
        If CCMCurveUpdated = False Then
            bHexBytes(3) += 1
        End If

        'add 1 to 2 byte address for Pause pass
        If iCaptureMode = 5 Then
            bHexBytes(3) += 1
        End If

        bHexBytes(4) = &H3  'data return packet

        ' The base here is 34560 (&H8700) instead of 1536. Signature 0 sends &H87, and signature 1
        ' sends 35328 (&H8A00), so &H8A.
        SigByteNumber = (Signature_Number * 768) + 34560
        WriteLoByte = SigByteNumber And &HFF
        WriteHiByte = SigByteNumber And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(5) = WriteHiByte
        bHexBytes(6) = &H46
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1
        bHexBytes(9) = &H0
        bHexBytes(10) = &H0
        bHexBytes(11) = &H1
        bHexBytes(12) = &HF4
        bHexBytes(13) = &H0
        SendLength = 15
        SigByteOffset = 13

        ' The extra blocks here use &HEA, &HED and &HF0, again three apart and starting three
        ' above the base block's &H87 step sequence.
        If bAutoSet(10) Then

            bHexBytes(14) = &H3
            bHexBytes(15) = &HEA

            bHexBytes(16) = &H46
            bHexBytes(17) = &H5
            bHexBytes(18) = &H1
            bHexBytes(19) = &H0
            bHexBytes(20) = &H0
            bHexBytes(21) = &H1
            bHexBytes(22) = &HF4
            bHexBytes(23) = &H0

            bHexBytes(24) = &H3
            bHexBytes(25) = &HED

            bHexBytes(26) = &H46
            bHexBytes(27) = &H5
            bHexBytes(28) = &H1
            bHexBytes(29) = &H0
            bHexBytes(30) = &H0
            bHexBytes(31) = &H1
            bHexBytes(32) = &HF4
            bHexBytes(33) = &H0

            bHexBytes(34) = &H3
            bHexBytes(35) = &HF0

            bHexBytes(36) = &H46
            bHexBytes(37) = &H5
            bHexBytes(38) = &H1
            bHexBytes(39) = &H0
            bHexBytes(40) = &H0
            bHexBytes(41) = &H1
            bHexBytes(42) = &HF4
            bHexBytes(43) = &H0

            SendLength += 30
            SigByteOffset = 43

        End If

        ' 59136 is &HE700, so the CCM block's second byte is &HE7. It advances SigByteOffset so a
        ' pause block lands after it.
        If CCMCurveUpdated = False Then
            bHexBytes(SigByteOffset + 1) = &H3
            SigByteNumber = 59136
            WriteLoByte = SigByteNumber And &HFF
            WriteHiByte = SigByteNumber And &HFF00
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(SigByteOffset + 2) = WriteHiByte
            bHexBytes(SigByteOffset + 3) = &H46
            bHexBytes(SigByteOffset + 4) = &H5
            bHexBytes(SigByteOffset + 5) = &H1
            bHexBytes(SigByteOffset + 6) = &H0
            bHexBytes(SigByteOffset + 7) = &H0
            bHexBytes(SigByteOffset + 8) = &H1
            bHexBytes(SigByteOffset + 9) = &HF4
            bHexBytes(SigByteOffset + 10) = &H0

            SendLength += 10
            SigByteOffset += 10
        End If

        'new pause

        If iCaptureMode = 5 Then
            ' 58368 is &HE400, giving second byte &HE4 for the pause block.
            bHexBytes(SigByteOffset + 1) = &H3
            SigByteNumber = 58368
            WriteLoByte = SigByteNumber And &HFF
            WriteHiByte = SigByteNumber And &HFF00
            WriteHiByte = WriteHiByte >> 8
            bHexBytes(SigByteOffset + 2) = WriteHiByte
            bHexBytes(SigByteOffset + 3) = &H46
            bHexBytes(SigByteOffset + 4) = &H5
            bHexBytes(SigByteOffset + 5) = &H1
            bHexBytes(SigByteOffset + 6) = &H0
            bHexBytes(SigByteOffset + 7) = &H0
            bHexBytes(SigByteOffset + 8) = &H1
            bHexBytes(SigByteOffset + 9) = &HF4
            bHexBytes(SigByteOffset + 10) = &H0
            SendLength += 10
            SigByteOffset += 10
        End If

        CalculateRecieveBytes()
        GettingSigs = True
        Write_bits(56) = False
        ' Copies indices 0 through SendLength inclusive into bytessent, which is one element past
        ' the last byte counted in SendLength.
        For i = 0 To SendLength
            bytessent(i) = bHexBytes(i)
        Next

        ' Resets the counter the 0–4 poll left in place, so the next 0–4 poll starts again from
        ' signature 0.
        Signature_Number = 0

    End Sub


    ''' <summary>
    ''' Only logs the step, marks a signature read as in progress and clears Write_bits(60). It
    ''' builds no request bytes, so bHexBytes and SendLength keep their last values.
    ''' </summary>
    Sub Signature_Monitor_Poll_Alarm_Signature()



        Write_Monitor_Window("Retrieving Last Alarmed Signature")
        GettingSigs = True
        Write_bits(60) = False


    End Sub

    ''' <summary>
    ''' Builds the request for the last alarmed signature on channels 0–4. It mirrors
    ''' Signature_Monitor_Poll_0_4, but its block position does not depend on Signature_Number and
    ''' there is no pause block.
    ''' </summary>
    Sub Signature_Alarm_Poll_0_4()

        'for rev 2 always have a slightly different buffer
        If bRev2 Then

            bHexBytes(0) = Slim_Address
            bHexBytes(1) = &H41 '65
            bHexBytes(2) = &H0

            'if using 4 digit address then need to select 2 byte address
            If bAutoSet(10) Then
                bHexBytes(3) = &H4
            Else
                bHexBytes(3) = &H1
            End If
            ' Byte 3 gets only the CCM increment here, matching the fact that this request never
            ' appends a pause block.
            If CCMCurveUpdated = False Then
                bHexBytes(3) += 1
            End If

            ' The first block's second byte is the fixed &H51 set below, so this request is the
            ' same whichever signature was last read.
            bHexBytes(4) = &H3  'data return packet

            'PLC
            bHexBytes(5) = &H51
            bHexBytes(6) = &H46
            bHexBytes(7) = &H5
            bHexBytes(8) = &H1
            bHexBytes(9) = &H0
            bHexBytes(10) = &H0
            bHexBytes(11) = &H1
            bHexBytes(12) = &HF4
            bHexBytes(13) = &H0
            SendLength = 15
            SigByteOffset = 13

            If bAutoSet(10) Then

                bHexBytes(14) = &H3
                bHexBytes(15) = &H69

                bHexBytes(16) = &H46
                bHexBytes(17) = &H5
                bHexBytes(18) = &H1
                bHexBytes(19) = &H0
                bHexBytes(20) = &H0
                bHexBytes(21) = &H1
                bHexBytes(22) = &HF4
                bHexBytes(23) = &H0

                bHexBytes(24) = &H3
                bHexBytes(25) = &H6C

                bHexBytes(26) = &H46
                bHexBytes(27) = &H5
                bHexBytes(28) = &H1
                bHexBytes(29) = &H0
                bHexBytes(30) = &H0
                bHexBytes(31) = &H1
                bHexBytes(32) = &HF4
                bHexBytes(33) = &H0

                bHexBytes(34) = &H3
                bHexBytes(35) = &H6F

                bHexBytes(36) = &H46
                bHexBytes(37) = &H5
                bHexBytes(38) = &H1
                bHexBytes(39) = &H0
                bHexBytes(40) = &H0
                bHexBytes(41) = &H1
                bHexBytes(42) = &HF4
                bHexBytes(43) = &H0

                SendLength += 30
                SigByteOffset = 43
            End If

            ' The CCM block is the final block here, so only SendLength is advanced. SigByteOffset
            ' is not moved because nothing is appended after it.
            If CCMCurveUpdated = False Then
                bHexBytes(SigByteOffset + 1) = &H3
                SigByteNumber = 26112
                WriteLoByte = SigByteNumber And &HFF
                WriteHiByte = SigByteNumber And &HFF00
                WriteHiByte = WriteHiByte >> 8
                bHexBytes(SigByteOffset + 2) = WriteHiByte
                bHexBytes(SigByteOffset + 3) = &H46
                bHexBytes(SigByteOffset + 4) = &H5
                bHexBytes(SigByteOffset + 5) = &H1
                bHexBytes(SigByteOffset + 6) = &H0
                bHexBytes(SigByteOffset + 7) = &H0
                bHexBytes(SigByteOffset + 8) = &H1
                bHexBytes(SigByteOffset + 9) = &HF4
                bHexBytes(SigByteOffset + 10) = &H0

                SendLength += 10
            End If

            ' GettingSigs is set and Write_bits(59) is cleared only once the request is built and
            ' sized.
            CalculateRecieveBytes()
            GettingSigs = True
            Write_bits(59) = False

            ' With more than five columns, Write_bits(79) is set alongside the 0–4 request.
            ' Signature_Number is not touched on either branch.
            If ColumnNumber > 5 Then
                Write_bits(79) = True
            End If
            'for Rev 1 electronics
        Else
            ' Same rev 1 ASCII layout as the monitor poll, differing only in the command byte at
            ' index 2, with indices 5 and 6 again left unchanged.
            bHexBytes(0) = AscW(Chr((Slim_Address + 48)))  '0
            bHexBytes(1) = &H2B  '+
            bHexBytes(2) = &H41  ' A
            bHexBytes(3) = &H26  '&
            bHexBytes(4) = &H28  '(
            bHexBytes(7) = &H29  ')
            bHexBytes(8) = &HD   ' carriage_return

            ' Rev 1 alarm replies are read as a fixed 4096-byte block on both serial and TCP, the
            ' same as the monitor poll.
            Serial.ReceivedBytesThreshold = 4096

            TCPBytesExpected = 4096


            SendLength = 8
            GettingSigs = True
            Write_bits(59) = False

        End If

    End Sub

End Class
