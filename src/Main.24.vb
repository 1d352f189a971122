' Builds outgoing command frames for the SlimCxm in the shared bHexBytes buffer, one frame per
' method. Each frame starts with Global_Variables.Slim_Address and a command byte: &H41 for the
' two poll frames and &H42 for the single-block frames that carry data. The command byte is
' followed by a block count and ten-byte blocks. Each method sets SendLength to one more than the
' number of bytes it built, then calls CalculateRecieveBytes or sets Serial.ReceivedBytesThreshold
' directly, so the receive side knows how large a reply to expect. Every method except
' CheckoutPoll clears one Global_Variables.Write_bits flag, marking that pending request as built.
' All frames share bHexBytes, SendLength and the WriteHiByte/WriteLoByte scratch values, so a
' frame must be sent before the next method runs, and bytes past SendLength can still hold an
' earlier, longer frame.
Option Strict Off
Option Explicit On
Imports MySql.Data.MySqlClient
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO.Ports 'Includes the SerialPort library.
Imports System.Threading.Thread 'Includes the Thread library.
Imports System.Data.SqlClient


Partial Public Class Main
    Inherits System.Windows.Forms.Form

    '***** Functions for Sending Commands to SlimCxm *****

    Sub Signature_Alarm_Poll_5_9()

        ' Builds a &H41 poll frame whose blocks all follow the pattern &H3, one varying byte,
        ' &H46, &H5, &H1, 0, 0, &H1, &HF4, 0. The fixed blocks start at index 4, plus 14, 24 and
        ' 34 with auto-set, and one more block is appended only while CCMCurveUpdated is False.
        bHexBytes(0) = Global_Variables.Slim_Address
        bHexBytes(1) = &H41
        bHexBytes(2) = &H0
        ' Byte 3 holds the number of ten-byte blocks that follow: four when bAutoSet(10) is set
        ' and one otherwise, with one more added just below for the curve block. For example, with
        ' bAutoSet(10) False and CCMCurveUpdated False the count becomes 2.
        If Global_Variables.bAutoSet(10) Then
            bHexBytes(3) = &H4
        Else
            bHexBytes(3) = &H1
        End If

        Dim i As Object
        ' The count adjustment uses the same condition as the curve block appended further down,
        ' so byte 3 agrees with the blocks actually present in the frame.
        If Not Global_Variables.CCMCurveUpdated Then bHexBytes(3) += 1
        bHexBytes(4) = &H3
        bHexBytes(5) = &HD2
        bHexBytes(6) = &H46
        bHexBytes(7) = &H5
        bHexBytes(8) = &H1
        bHexBytes(9) = &H0
        bHexBytes(10) = &H0
        bHexBytes(11) = &H1
        bHexBytes(12) = &HF4
        bHexBytes(13) = &H0

        ' SendLength starts at 15, covering the header and one block (bytes 0 to 13) plus one.
        ' SigByteOffset records the index of the last byte written so far, so the optional curve
        ' block can be placed right after it.
        SendLength = 15
        SigByteOffset = 13
        ' With bAutoSet(10), three more blocks occupy indices 14 to 43, so SendLength grows by 30
        ' to 45 and SigByteOffset moves to 43.
        If Global_Variables.bAutoSet(10) Then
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

        ' The curve block starts at SigByteOffset + 1, so it lands at 14 without auto-set and at
        ' 44 with it, and SendLength then becomes 25 or 55.
        If Not Global_Variables.CCMCurveUpdated Then
            bHexBytes(SigByteOffset + 1) = &H3
            SigByteNumber = &HE700 : 'Send address of the first DCP byte.
            ' Only the high byte goes into the frame: &HE700 And &HFF00 gives &HE700, and shifting
            ' right by 8 gives &HE7. That value fills the block's second byte, where the fixed
            ' blocks carry &HD2, &HEA, &HED or &HF0.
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


        ' SendLength is final at this point, so CalculateRecieveBytes sees the full frame length,
        ' including any curve block.
        CalculateRecieveBytes()

        ' GettingSigs marks a signature poll as in progress, and clearing Write_bits(79) marks
        ' this request as built.
        Global_Variables.GettingSigs = True
        Global_Variables.Write_bits(79) = False

        ' The loop runs from 0 to SendLength inclusive, so it copies SendLength + 1 bytes into
        ' bytessent; none of the other methods in this file copy into bytessent.
        For i = 0 To SendLength
            bytessent(i) = bHexBytes(i)
        Next i

    End Sub

    ''' <summary>
    ''' Builds a fixed &amp;H41 poll of four blocks, with a count of 4 in byte 3. The blocks begin
    ''' with &amp;H2, carry &amp;H2 in their ninth byte, and differ only in their third byte
    ''' (&amp;HA, &amp;H2A, &amp;H46, &amp;H8) and in the fifth byte of the first block.
    ''' </summary>
    Sub CheckoutPoll()

        bHexBytes(0) = Global_Variables.Slim_Address
        bHexBytes(1) = &H41
        bHexBytes(2) = &H0

        bHexBytes(3) = &H4

        bHexBytes(4) = &H2
        bHexBytes(5) = &H60
        bHexBytes(6) = &HA
        bHexBytes(7) = &HA
        bHexBytes(8) = &H9
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &H0

        bHexBytes(14) = &H2
        bHexBytes(15) = &H60
        bHexBytes(16) = &H2A
        bHexBytes(17) = &HA
        bHexBytes(18) = &H1
        bHexBytes(19) = &H1
        bHexBytes(20) = &H0
        bHexBytes(21) = &H0
        bHexBytes(22) = &H2
        bHexBytes(23) = &H0

        bHexBytes(24) = &H2
        bHexBytes(25) = &H60
        bHexBytes(26) = &H46
        bHexBytes(27) = &HA
        bHexBytes(28) = &H1
        bHexBytes(29) = &H1
        bHexBytes(30) = &H0
        bHexBytes(31) = &H0
        bHexBytes(32) = &H2
        bHexBytes(33) = &H0

        bHexBytes(34) = &H2
        bHexBytes(35) = &H60
        bHexBytes(36) = &H8
        bHexBytes(37) = &HA
        bHexBytes(38) = &H1
        bHexBytes(39) = &H1
        bHexBytes(40) = &H0
        bHexBytes(41) = &H0
        bHexBytes(42) = &H2
        bHexBytes(43) = &H0

        CalculateRecieveBytes()
        ' 45 is the 44 bytes built (indices 0 to 43) plus one, the same length rule as the
        ' signature poll.
        SendLength = 45
    End Sub

    ''' <summary>
    ''' Builds a &amp;H42 frame of one block in which byte 7 is 1 and byte 12 is 1, followed by a
    ''' single data byte at index 14 taken from CheckoutFunction. SendLength 16 is those 15 bytes
    ''' plus one.
    ''' </summary>
    Sub CheckoutChangeFunction()

        bHexBytes(0) = Global_Variables.Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H69
        bHexBytes(6) = &HA
        bHexBytes(7) = &H1
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H1
        bHexBytes(13) = &HFF
        bHexBytes(14) = Global_Variables.CheckoutFunction
        SendLength = 16
        CalculateRecieveBytes()

        ' Only functions 7 to 11 update the checkout screen. Each highlights its own button in
        ' orange, resets the other four to the control color, and sets map_DiagMode to the
        ' function number shifted into the high byte, so 9 gives &H900. Any other value still
        ' sends the frame but leaves the screen and map_DiagMode unchanged.
        If Global_Variables.CheckoutFunction = 7 Then
            Child_Checkout.FunctionDisp.Text = 7
            Global_Variables.map_DiagMode = &H700
            Child_Checkout.btn_UARTd.BackColor = Color.Orange
            Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.gbInputs.Enabled = False
            Child_Checkout.gbOutputs.Enabled = False

        ElseIf Global_Variables.CheckoutFunction = 8 Then
            Child_Checkout.FunctionDisp.Text = 8
            Global_Variables.map_DiagMode = &H800
            Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_UARTc.BackColor = Color.Orange
            Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.gbInputs.Enabled = False
            Child_Checkout.gbOutputs.Enabled = False

        ElseIf Global_Variables.CheckoutFunction = 9 Then
            Child_Checkout.FunctionDisp.Text = 9
            Global_Variables.map_DiagMode = &H900
            Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_RS485.BackColor = Color.Orange
            Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.gbInputs.Enabled = False
            Child_Checkout.gbOutputs.Enabled = False

        ElseIf Global_Variables.CheckoutFunction = 10 Then
            Child_Checkout.FunctionDisp.Text = 10
            Global_Variables.map_DiagMode = &HA00
            Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnInputsTest.BackColor = Color.Orange
            Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            ' The inputs group is enabled only for function 10 and the outputs group only for
            ' function 11; every other branch disables both.
            Child_Checkout.gbInputs.Enabled = True
            Child_Checkout.gbOutputs.Enabled = False

        ElseIf Global_Variables.CheckoutFunction = 11 Then
            Child_Checkout.FunctionDisp.Text = 11
            Global_Variables.map_DiagMode = &HB00
            Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnOutputsTest.BackColor = Color.Orange
            Child_Checkout.gbInputs.Enabled = False
            Child_Checkout.gbOutputs.Enabled = True
        End If

        ' &H3D is flag 61, and it is cleared for every CheckoutFunction value, including values
        ' outside 7 to 11.
        Global_Variables.Write_bits(&H3D) = False  'Tell the System that the data has been sent

    End Sub 'Changes the command function number in the CxM. 'Display Function Number on screen.


    ''' <summary>
    ''' Writes ten 16-bit words in one &amp;H42 block. Byte 7 is &amp;HA and byte 12 is 2, matching
    ''' the twenty data bytes at indices 14 to 33. The words are fixed values: &amp;H1000 in the
    ''' first and sixth positions and &amp;H400 in the rest.
    ''' </summary>
    Sub CheckoutChangeCapacity()
        bHexBytes(0) = Global_Variables.Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60
        bHexBytes(6) = &H2A
        bHexBytes(7) = &HA
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF

        ' Each word goes out high byte first. &H1000 And &HFF00 is &H1000, and shifting right 8
        ' gives &H10 at index 14, while &H1000 And &HFF gives 0 at index 15. &H400 likewise
        ' becomes &H04 followed by &H00.
        WriteWord = &H1000
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte

        WriteWord = &H400
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(16) = WriteHiByte
        bHexBytes(17) = WriteLoByte

        WriteWord = &H400
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(18) = WriteHiByte
        bHexBytes(19) = WriteLoByte

        WriteWord = &H400
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(20) = WriteHiByte
        bHexBytes(21) = WriteLoByte

        WriteWord = &H400
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(22) = WriteHiByte
        bHexBytes(23) = WriteLoByte

        WriteWord = &H1000
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(24) = WriteHiByte
        bHexBytes(25) = WriteLoByte

        WriteWord = &H400
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(26) = WriteHiByte
        bHexBytes(27) = WriteLoByte

        WriteWord = &H400
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(28) = WriteHiByte
        bHexBytes(29) = WriteLoByte

        WriteWord = &H400
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(30) = WriteHiByte
        bHexBytes(31) = WriteLoByte

        WriteWord = &H400
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(32) = WriteHiByte
        bHexBytes(33) = WriteLoByte

        ' 35 is the 34 bytes built plus one, the same length LeaveCheckout uses for this frame
        ' shape.
        SendLength = 35

        CalculateRecieveBytes()
        ' &H3C is flag 60, separate from the flags cleared by LeaveCheckout (&H3E) and
        ' LeaveCheckout2 (&H3F), so each of these requests is marked on its own.
        Global_Variables.Write_bits(&H3C) = False  'Tell the System that the data has been sent
    End Sub


    'This sub will set the CXMs functions back to the original settings when leaving the screen.
    'Writes the original CheckoutCapacity array back to the CxM.
    Sub LeaveCheckout()
        ' Builds the same frame as CheckoutChangeCapacity, except that the ten stored words
        ' replace the fixed test values.
        bHexBytes(0) = Global_Variables.Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H60
        bHexBytes(6) = &H2A
        bHexBytes(7) = &HA
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF

        ' CheckoutCapacity must hold entries 0 to 9. Each entry is split by masking, so only its
        ' low 16 bits reach the frame, high byte first as in CheckoutChangeCapacity.
        WriteWord = Global_Variables.CheckoutCapacity(0)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte


        WriteWord = Global_Variables.CheckoutCapacity(1)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(16) = WriteHiByte
        bHexBytes(17) = WriteLoByte


        WriteWord = Global_Variables.CheckoutCapacity(2)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(18) = WriteHiByte
        bHexBytes(19) = WriteLoByte


        WriteWord = Global_Variables.CheckoutCapacity(3)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(20) = WriteHiByte
        bHexBytes(21) = WriteLoByte


        WriteWord = Global_Variables.CheckoutCapacity(4)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(22) = WriteHiByte
        bHexBytes(23) = WriteLoByte


        WriteWord = Global_Variables.CheckoutCapacity(5)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(24) = WriteHiByte
        bHexBytes(25) = WriteLoByte


        WriteWord = Global_Variables.CheckoutCapacity(6)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(26) = WriteHiByte
        bHexBytes(27) = WriteLoByte


        WriteWord = Global_Variables.CheckoutCapacity(7)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(28) = WriteHiByte
        bHexBytes(29) = WriteLoByte


        WriteWord = Global_Variables.CheckoutCapacity(8)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(30) = WriteHiByte
        bHexBytes(31) = WriteLoByte


        WriteWord = Global_Variables.CheckoutCapacity(9)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(32) = WriteHiByte
        bHexBytes(33) = WriteLoByte

        SendLength = 35
        CalculateRecieveBytes()
        ' &H3E is flag 62; clearing it marks the restore-capacity request as built.
        Global_Variables.Write_bits(&H3E) = False  'Tell the System that the data has been sent

    End Sub


    ''' <summary>
    ''' Resets CheckoutFunction to 0 before building, so the data byte at index 14 is always 0. The
    ''' frame is otherwise the same as the one CheckoutChangeFunction sends, but no screen state or
    ''' map_DiagMode is touched. CheckoutFunction stays 0 afterwards until something sets it again.
    ''' </summary>
    Sub LeaveCheckout2()
        Global_Variables.CheckoutFunction = 0

        bHexBytes(0) = Global_Variables.Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H69
        bHexBytes(6) = &HA
        bHexBytes(7) = &H1
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H1
        bHexBytes(13) = &HFF
        bHexBytes(14) = Global_Variables.CheckoutFunction
        SendLength = 16
        CalculateRecieveBytes()
        ' &H3F is flag 63; clearing it marks the restore-function request as built.
        Global_Variables.Write_bits(&H3F) = False  'Tell the System that the data has been sent

    End Sub 'Changes the command function number in the CxM back to its original setting.


    ''' <summary>
    ''' Sends one 16-bit word from Write_Map(3, 7). Byte 7 is 1 and byte 12 is 2, so the word
    ''' occupies indices 14 and 15, high byte first.
    ''' </summary>
    Sub Send_CapturePosition()
        bHexBytes(0) = Global_Variables.Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H63 'To CapturePosition
        bHexBytes(6) = &HE
        bHexBytes(7) = &H1
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF
        WriteWord = Global_Variables.Write_Map(3, 7) 'Send the STICs CapturePosition.
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        ' The flag is cleared while the frame is still being built, before SendLength and the
        ' receive count are set; nothing in between reads it.
        Global_Variables.Write_bits(40) = False  'Tell the System that the data has been sent

        ' 17 is the 16 bytes built (indices 0 to 15) plus one.
        SendLength = 17
        CalculateRecieveBytes() 'Calculate How Many Bytes to recieve back from CxM.

    End Sub 'Send position for vehicle capture.


    ''' <summary>
    ''' Same frame as Send_CapturePosition except for byte 5 (&amp;H64), the source Write_Map(4, 7)
    ''' and the cleared flag 41. A stored value of &amp;H012C, for example, goes out as &amp;H01
    ''' then &amp;H2C.
    ''' </summary>
    Sub Send_CaptureTime()
        bHexBytes(0) = Global_Variables.Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H64 'To CaptureTime
        bHexBytes(6) = &HE
        bHexBytes(7) = &H1
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H2
        bHexBytes(13) = &HFF
        WriteWord = Global_Variables.Write_Map(4, 7) 'Send the STICs CaptureTime.
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        Global_Variables.Write_bits(41) = False  'Tell the System that the data has been sent

        SendLength = 17
        CalculateRecieveBytes() 'Calculate How Many Bytes to recieve back from CxM.

    End Sub 'Send Max time for vehicle capture.


    ''' <summary>
    ''' Single-byte &amp;H42 write shaped like the function-change frame, with &amp;H66 in byte 5
    ''' and &amp;H8 in byte 6, carrying BaudRate2 at index 14.
    ''' </summary>
    Sub Send_BaudPort2()

        bHexBytes(0) = Global_Variables.Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H66
        bHexBytes(6) = &H8
        bHexBytes(7) = &H1
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H1
        bHexBytes(13) = &HFF
        bHexBytes(14) = Global_Variables.BaudRate2
        Global_Variables.Write_bits(42) = False  'Tell the System that the data has been sent

        SendLength = 16
        ' Instead of calling CalculateRecieveBytes, this sets the serial port's
        ' ReceivedBytesThreshold to 6 directly, so the SerialPort DataReceived event fires once
        ' six bytes are waiting in its input buffer.
        Serial.ReceivedBytesThreshold = 6
    End Sub 'Send Baudrate for Port2


    ''' <summary>
    ''' Differs from Send_BaudPort2 only in byte 6 (&amp;H9), the value BaudRate3 and the cleared
    ''' flag 43.
    ''' </summary>
    Sub Send_BaudPort3()

        bHexBytes(0) = Global_Variables.Slim_Address
        bHexBytes(1) = &H42
        bHexBytes(2) = &H0
        bHexBytes(3) = &H1
        bHexBytes(4) = &H2
        bHexBytes(5) = &H66
        bHexBytes(6) = &H9
        bHexBytes(7) = &H1
        bHexBytes(8) = &H1
        bHexBytes(9) = &H1
        bHexBytes(10) = &H0
        bHexBytes(11) = &H0
        bHexBytes(12) = &H1
        bHexBytes(13) = &HFF
        bHexBytes(14) = Global_Variables.BaudRate3
        Global_Variables.Write_bits(43) = False  'Tell the System that the data has been sent

        SendLength = 16
        ' As for port 2, the expected reply is set directly to six bytes rather than through
        ' CalculateRecieveBytes.
        Serial.ReceivedBytesThreshold = 6
    End Sub 'Send Baudrate for Port3



End Class
