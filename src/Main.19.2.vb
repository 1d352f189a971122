' Builds request frames for a device addressed by Slim_Address in the shared bHexBytes buffer, one
' procedure per request: signature reads over two address ranges, a fixed checkout poll, checkout
' function and capacity writes, and capture position and time writes. Every frame starts with the
' address, a command byte (65 in the polls, 66 in the writes), a zero and a block count, followed
' by 10-byte blocks. Writes append their data after the block, with 16-bit words placed high byte
' first through the shared WriteWord, WriteHiByte and WriteLoByte scratch fields. Most procedures
' then set SendLength, call CalculateRecieveBytes and clear the Write_bits entry they are tied to.
' The buffer is shared and each procedure overwrites only the indexes it needs, so bytes beyond
' its own frame keep whatever the previous request left there.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports System.Type
Imports Microsoft.Win32
Imports System.Math
Partial Public Class Main
    Inherits System.Windows.Forms.Form




    ' = = = = = = =   S U B   P R O C E D U R E S   = = = = = = = 
    Sub Signature_Monitor_Poll_0_4()
        ' Builds a signature request: four header bytes (address, 65, 0, block count) followed by
        ' one 10-byte block for the selected signature region. Further blocks are appended when
        ' bAutoSet(10) is set, when CCMCurveUpdated is False, or when iCaptureMode is 5.
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 65

        bHexBytes(2) = 0
        ' Byte 3 counts the 10-byte blocks that follow and must stay in step with the blocks
        ' actually written below. It starts at 1 for the base block, or 4 with the three
        ' bAutoSet(10) blocks, and gains one each for the CCM block and the capture-mode-5 block.
        ' With all three conditions true it becomes 6, and SendLength ends at 15 + 30 + 10 + 10 =
        ' 65.
        If bAutoSet(10) Then
            bHexBytes(3) = 4
        Else
            bHexBytes(3) = 1
        End If
        If CCMCurveUpdated = False Then
            bHexBytes(3) += 1
        End If
        If iCaptureMode = 5 Then
            bHexBytes(3) += 1
        End If
        bHexBytes(4) = 3
        ' Signature regions are spaced 768 apart, starting at 1536. Both are multiples of 256, so
        ' the low byte is 0 and only the high byte goes into the block. Signature_Number 2 gives
        ' 3072 = 0x0C00, so byte 5 is 12; numbers 0 to 4 give 6, 9, 12, 15 and 18.
        SigByteNumber = ((Signature_Number * 768) + 1536)
        WriteLoByte = SigByteNumber And &HFF
        WriteHiByte = SigByteNumber And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(5) = WriteHiByte
        bHexBytes(6) = 70
        bHexBytes(7) = 5
        bHexBytes(8) = 1
        bHexBytes(9) = 0
        bHexBytes(10) = 0
        bHexBytes(11) = 1
        bHexBytes(12) = 244
        bHexBytes(13) = 0
        ' SendLength runs one past the last index written: the base block ends at index 13 and
        ' SendLength is 15. SigByteOffset tracks that last index, so the conditional blocks below
        ' can be appended at SigByteOffset + 1 whatever came before them.
        SendLength = 15
        SigByteOffset = 13


        ' The three extra blocks use the fixed high bytes 105, 108 and 111, continuing the same
        ' step of 3 (768 / 256) used for the signature regions.
        If bAutoSet(10) Then
            bHexBytes(14) = 3
            bHexBytes(15) = 105
            bHexBytes(16) = 70
            bHexBytes(17) = 5
            bHexBytes(18) = 1
            bHexBytes(19) = 0
            bHexBytes(20) = 0
            bHexBytes(21) = 1
            bHexBytes(22) = &HF4
            bHexBytes(23) = 0

            bHexBytes(24) = 3
            bHexBytes(25) = 108
            bHexBytes(26) = 70
            bHexBytes(27) = 5
            bHexBytes(28) = 1
            bHexBytes(29) = 0
            bHexBytes(30) = 0
            bHexBytes(31) = 1
            bHexBytes(32) = 244
            bHexBytes(33) = 0

            bHexBytes(34) = 3
            bHexBytes(35) = 111
            bHexBytes(36) = 70
            bHexBytes(37) = 5
            bHexBytes(38) = 1
            bHexBytes(39) = 0
            bHexBytes(40) = 0
            bHexBytes(41) = 1
            bHexBytes(42) = 244
            bHexBytes(43) = 0
            ' Three blocks add 30 bytes. SigByteOffset moves to 43, the last index of the third
            ' block, so any following block starts at 44.
            SendLength += 30
            SigByteOffset = 43

        End If
        ' Optional block for the fixed address 26112 = 0x6600, high byte 102. It lands at index 14
        ' or 44 depending on whether the bAutoSet(10) blocks were written.
        If CCMCurveUpdated = False Then
            bHexBytes(SigByteOffset + 1) = 3
            SigByteNumber = 26112
            WriteLoByte = SigByteNumber And &HFF
            WriteHiByte = SigByteNumber And &HFF00
            WriteHiByte = WriteHiByte >> 8

            bHexBytes(SigByteOffset + 2) = WriteHiByte
            bHexBytes(SigByteOffset + 3) = 70
            bHexBytes(SigByteOffset + 4) = 5
            bHexBytes(SigByteOffset + 5) = 1
            bHexBytes(SigByteOffset + 6) = 0
            bHexBytes(SigByteOffset + 7) = 0
            bHexBytes(SigByteOffset + 8) = 1
            bHexBytes(SigByteOffset + 9) = 244
            bHexBytes(SigByteOffset + 10) = 0
            SendLength += 10
            SigByteOffset += 10

        End If
        ' Optional block for the fixed address 25344 = 0x6300, high byte 99, appended after
        ' whichever blocks came before it. Byte 3 only counts blocks, so the order of these
        ' optional blocks is not encoded anywhere else in the frame.
        If iCaptureMode = 5 Then
            bHexBytes(SigByteOffset + 1) = 3
            SigByteNumber = 25344
            WriteLoByte = SigByteNumber And &HFF
            WriteHiByte = SigByteNumber And &HFF00
            WriteHiByte = WriteHiByte >> 8

            bHexBytes(SigByteOffset + 2) = WriteHiByte
            bHexBytes(SigByteOffset + 3) = 70
            bHexBytes(SigByteOffset + 4) = 5
            bHexBytes(SigByteOffset + 5) = 1
            bHexBytes(SigByteOffset + 6) = 0
            bHexBytes(SigByteOffset + 7) = 0
            bHexBytes(SigByteOffset + 8) = 1
            bHexBytes(SigByteOffset + 9) = 244
            bHexBytes(SigByteOffset + 10) = 0
            SendLength += 10
            SigByteOffset += 10
        End If
        ' CalculateRecieveBytes runs only after every block is placed and SendLength is final.
        CalculateRecieveBytes()
        GettingSigs = True
        Write_bits(39) = False

        ' When ColumnNumber exceeds 5, Signature_Number is kept and Write_bits(56) is raised; that
        ' is the flag Signature_Monitor_Poll_5_9 clears when it runs. Otherwise Signature_Number
        ' is reset to 0 here.
        If ColumnNumber > 5 Then
            Write_bits(56) = True
        Else
            Signature_Number = 0
        End If

    End Sub
    ''' <summary>
    ''' Uses the same frame layout as Signature_Monitor_Poll_0_4, but every address is 33024 (129 ×
    ''' 256) higher. The signature regions start at 34560, and the fixed blocks use high bytes 234,
    ''' 237, 240, 231 and 228 instead of 105, 108, 111, 102 and 99. Afterwards it copies the frame
    ''' into bytessent and resets Signature_Number in every case.
    ''' </summary>
    Sub Signature_Monitor_Poll_5_9()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 65

        bHexBytes(2) = 0
        If bAutoSet(10) Then
            bHexBytes(3) = 4
        Else
            bHexBytes(3) = 1
        End If
        If CCMCurveUpdated = False Then
            bHexBytes(3) += 1
        End If
        If iCaptureMode = 5 Then
            bHexBytes(3) += 1
        End If
        bHexBytes(4) = 3
        ' Signature_Number 0 gives 34560 = 0x8700, high byte 135, and each further number adds 3,
        ' so 1 gives 138. Sums past 65535 wrap through the &HFF00 mask: 41 gives 66048 = 0x10200,
        ' so only 2 is sent.
        SigByteNumber = (Signature_Number * 768) + 34560
        WriteLoByte = SigByteNumber And &HFF
        WriteHiByte = SigByteNumber And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(5) = WriteHiByte
        bHexBytes(6) = 70
        bHexBytes(7) = 5
        bHexBytes(8) = 1
        bHexBytes(9) = 0
        bHexBytes(10) = 0
        bHexBytes(11) = 1
        bHexBytes(12) = 244
        bHexBytes(13) = 0
        SendLength = 15
        SigByteOffset = 13


        If bAutoSet(10) Then
            bHexBytes(14) = 3
            bHexBytes(15) = 234
            bHexBytes(16) = 70
            bHexBytes(17) = 5
            bHexBytes(18) = 1
            bHexBytes(19) = 0
            bHexBytes(20) = 0
            bHexBytes(21) = 1
            bHexBytes(22) = &HF4
            bHexBytes(23) = 0

            bHexBytes(24) = 3
            bHexBytes(25) = 237
            bHexBytes(26) = 70
            bHexBytes(27) = 5
            bHexBytes(28) = 1
            bHexBytes(29) = 0
            bHexBytes(30) = 0
            bHexBytes(31) = 1
            bHexBytes(32) = 244
            bHexBytes(33) = 0

            bHexBytes(34) = 3
            bHexBytes(35) = 240
            bHexBytes(36) = 70
            bHexBytes(37) = 5
            bHexBytes(38) = 1
            bHexBytes(39) = 0
            bHexBytes(40) = 0
            bHexBytes(41) = 1
            bHexBytes(42) = 244
            bHexBytes(43) = 0
            SendLength += 30
            SigByteOffset = 43
        End If
        If CCMCurveUpdated = False Then
            bHexBytes(SigByteOffset + 1) = 3
            ' 59136 = 0x E700, high byte 231.
            SigByteNumber = 59136
            WriteLoByte = SigByteNumber And &HFF
            WriteHiByte = SigByteNumber And &HFF00
            WriteHiByte = WriteHiByte >> 8

            bHexBytes(SigByteOffset + 2) = WriteHiByte
            bHexBytes(SigByteOffset + 3) = 70
            bHexBytes(SigByteOffset + 4) = 5
            bHexBytes(SigByteOffset + 5) = 1
            bHexBytes(SigByteOffset + 6) = 0
            bHexBytes(SigByteOffset + 7) = 0
            bHexBytes(SigByteOffset + 8) = 1
            bHexBytes(SigByteOffset + 9) = 244
            bHexBytes(SigByteOffset + 10) = 0
            SendLength += 10
            SigByteOffset += 10

        End If
        If iCaptureMode = 5 Then
            bHexBytes(SigByteOffset + 1) = 3
            ' 58368 = 0xE400, high byte 228.
            SigByteNumber = 58368
            WriteLoByte = SigByteNumber And &HFF
            WriteHiByte = SigByteNumber And &HFF00
            WriteHiByte = WriteHiByte >> 8

            bHexBytes(SigByteOffset + 2) = WriteHiByte
            bHexBytes(SigByteOffset + 3) = 70
            bHexBytes(SigByteOffset + 4) = 5
            bHexBytes(SigByteOffset + 5) = 1
            bHexBytes(SigByteOffset + 6) = 0
            bHexBytes(SigByteOffset + 7) = 0
            bHexBytes(SigByteOffset + 8) = 1
            bHexBytes(SigByteOffset + 9) = 244
            bHexBytes(SigByteOffset + 10) = 0
            SendLength += 10
            SigByteOffset += 10
        End If


        CalculateRecieveBytes()
        GettingSigs = True
        Write_bits(56) = False

        ' The loop bound is inclusive, so SendLength + 1 bytes are copied: 16 for a single-block
        ' frame, including indexes 14 and 15, which this procedure does not write. bytessent must
        ' hold at least that many elements.
        For i As Integer = 0 To SendLength
            bytessent(i) = bHexBytes(i)
        Next
        ' Signature_Number is cleared unconditionally here, unlike in Signature_Monitor_Poll_0_4,
        ' which keeps it when ColumnNumber exceeds 5.
        Signature_Number = 0
    End Sub
    ''' <summary>
    ''' Builds no frame. It only logs to the monitor window, sets GettingSigs and clears
    ''' Write_bits(60), leaving bHexBytes and SendLength as the previous request left them.
    ''' Write_bits(60) is also the flag CheckoutChangeCapacity clears.
    ''' </summary>
    Sub Signature_Monitor_Poll_Alarm_Signature()
        Write_Monitor_Window("Retrieving Last Alarmed Signature")
        GettingSigs = True
        Write_bits(60) = False

    End Sub
    ''' <summary>
    ''' Sends a fixed four-block request with command byte 65 and block count 4. Each block starts
    ''' with 2 rather than the 3 used by the signature polls. SendLength 45 is the single-block 15
    ''' plus 10 for each of the three later blocks, and this procedure clears no Write_bits flag.
    ''' </summary>
    Sub CheckoutPoll()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 65
        bHexBytes(2) = 0
        bHexBytes(3) = 4
        bHexBytes(4) = 2
        bHexBytes(5) = 96
        bHexBytes(6) = 10
        bHexBytes(7) = 10
        ' The first block carries 9 in this position, where the other three blocks carry 1.
        bHexBytes(8) = 9
        bHexBytes(9) = 1 'one value
        bHexBytes(10) = 0
        bHexBytes(11) = 0 'offset
        bHexBytes(12) = 2 'two bytes
        bHexBytes(13) = 0

        bHexBytes(14) = 2
        bHexBytes(15) = 96
        bHexBytes(16) = 42
        bHexBytes(17) = 10
        bHexBytes(18) = 1
        bHexBytes(19) = 1
        bHexBytes(20) = 0
        bHexBytes(21) = 0
        bHexBytes(22) = 2
        bHexBytes(23) = 0

        bHexBytes(24) = 2
        bHexBytes(25) = 96
        bHexBytes(26) = 70
        bHexBytes(27) = 10
        bHexBytes(28) = 1
        bHexBytes(29) = 1
        bHexBytes(30) = 0
        bHexBytes(31) = 0
        bHexBytes(32) = 2
        bHexBytes(33) = 0

        bHexBytes(34) = 2
        bHexBytes(35) = 96
        bHexBytes(36) = 8
        bHexBytes(37) = 10
        bHexBytes(38) = 1
        bHexBytes(39) = 1
        bHexBytes(40) = 0
        bHexBytes(41) = 0
        bHexBytes(42) = 2
        bHexBytes(43) = 0
        CalculateRecieveBytes()
        SendLength = 45
    End Sub
    ''' <summary>
    ''' Sends a one-block frame with command byte 66 whose single data byte, at index 14, is
    ''' CheckoutFunction. It then mirrors the selection in the Child_Checkout form and in Map(9, 5).
    ''' </summary>
    Sub CheckoutChangeFunction()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 105
        bHexBytes(6) = 10
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 255

        bHexBytes(14) = CheckoutFunction
        SendLength = 16
        CalculateRecieveBytes()
        ' Functions 7 to 11 each highlight one of five buttons in orange and reset the other four
        ' to the control colour. The inputs group is enabled only for 10 and the outputs group
        ' only for 11. Any other value still sends the frame but leaves the form and Map
        ' untouched; Write_bits(61) is cleared in every case.
        If CheckoutFunction = 7 Then
            ' With Option Strict Off, the integer converts implicitly to the label text.
            Child_Checkout.FunctionDisp.Text = 7
            ' The function number is stored in the high byte of the word: 7 << 8 = 1792 (0x0700).
            Map(9, 5) = 7 << 8
            Child_Checkout.btn_UARTd.BackColor = Color.Orange
            Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.gbInputs.Enabled = False
            Child_Checkout.gbOutputs.Enabled = False
        ElseIf CheckoutFunction = 8 Then
            Child_Checkout.FunctionDisp.Text = 8
            Map(9, 5) = 8 << 8
            Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_UARTc.BackColor = Color.Orange
            Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.gbInputs.Enabled = False
            Child_Checkout.gbOutputs.Enabled = False
        ElseIf CheckoutFunction = 9 Then
            Child_Checkout.FunctionDisp.Text = 9
            Map(9, 5) = 9 << 8


            Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_RS485.BackColor = Color.Orange
            Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.gbInputs.Enabled = False
            Child_Checkout.gbOutputs.Enabled = False
        ElseIf CheckoutFunction = 10 Then
            Child_Checkout.FunctionDisp.Text = 10
            Map(9, 5) = 10 << 8
            Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnInputsTest.BackColor = Color.Orange
            Child_Checkout.btnOutputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.gbInputs.Enabled = True
            Child_Checkout.gbOutputs.Enabled = False
        ElseIf CheckoutFunction = 11 Then
            Child_Checkout.FunctionDisp.Text = 11
            Map(9, 5) = 11 << 8
            Child_Checkout.btn_UARTd.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_UARTc.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btn_RS485.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnInputsTest.BackColor = Color.FromKnownColor(KnownColor.Control)
            Child_Checkout.btnOutputsTest.BackColor = Color.Orange
            Child_Checkout.gbInputs.Enabled = False
            Child_Checkout.gbOutputs.Enabled = True
        End If
        Write_bits(61) = False
    End Sub
    ''' <summary>
    ''' Sends one block with command byte 66, followed by ten 16-bit words written high byte first
    ''' from index 14 to 33. The words are 4096 followed by four 1024s, and that group repeats once.
    ''' 4096 = 0x1000 gives bytes 16, 0, and 1024 = 0x0400 gives bytes 4, 0.
    ''' </summary>
    Sub CheckoutChangeCapacity()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 96
        bHexBytes(6) = 42
        bHexBytes(7) = 16
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 2
        bHexBytes(13) = 255

        WriteWord = 4096
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        WriteWord = 1024
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(16) = WriteHiByte
        bHexBytes(17) = WriteLoByte
        WriteWord = 1024
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(18) = WriteHiByte
        bHexBytes(19) = WriteLoByte
        WriteWord = 1024
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(20) = WriteHiByte
        bHexBytes(21) = WriteLoByte
        WriteWord = 1024
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(22) = WriteHiByte
        bHexBytes(23) = WriteLoByte

        WriteWord = 4096
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(24) = WriteHiByte
        bHexBytes(25) = WriteLoByte
        WriteWord = 1024
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(26) = WriteHiByte
        bHexBytes(27) = WriteLoByte
        WriteWord = 1024
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(28) = WriteHiByte
        bHexBytes(29) = WriteLoByte
        WriteWord = 1024
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(30) = WriteHiByte
        bHexBytes(31) = WriteLoByte
        WriteWord = 1024
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(32) = WriteHiByte
        bHexBytes(33) = WriteLoByte

        ' The twenty data bytes end at index 33, so SendLength 35 keeps the same one-past-the-end
        ' spacing as the other frames.
        SendLength = 35

        CalculateRecieveBytes()
        ' Write_bits(60) is shared with Signature_Monitor_Poll_Alarm_Signature.
        Write_bits(60) = False
    End Sub
    ''' <summary>
    ''' Uses the same header and length as CheckoutChangeCapacity, so it targets the same ten words.
    ''' Instead of the fixed 4096/1024 pattern, it writes CheckoutCapacity(0) through
    ''' CheckoutCapacity(9), each split high byte first. Any value above 65535 loses its upper bits
    ''' to the &amp;HFF00 mask.
    ''' </summary>
    Sub LeaveCheckout()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 96
        bHexBytes(6) = 42
        bHexBytes(7) = 16
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 2
        bHexBytes(13) = 255
        WriteWord = CheckoutCapacity(0)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        WriteWord = CheckoutCapacity(1)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(16) = WriteHiByte
        bHexBytes(17) = WriteLoByte
        WriteWord = CheckoutCapacity(2)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(18) = WriteHiByte
        bHexBytes(19) = WriteLoByte
        WriteWord = CheckoutCapacity(3)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(20) = WriteHiByte
        bHexBytes(21) = WriteLoByte
        WriteWord = CheckoutCapacity(4)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(22) = WriteHiByte
        bHexBytes(23) = WriteLoByte

        WriteWord = CheckoutCapacity(5)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(24) = WriteHiByte
        bHexBytes(25) = WriteLoByte
        WriteWord = CheckoutCapacity(6)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(26) = WriteHiByte
        bHexBytes(27) = WriteLoByte
        WriteWord = CheckoutCapacity(7)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(28) = WriteHiByte
        bHexBytes(29) = WriteLoByte
        WriteWord = CheckoutCapacity(8)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(30) = WriteHiByte
        bHexBytes(31) = WriteLoByte
        WriteWord = CheckoutCapacity(9)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(32) = WriteHiByte
        bHexBytes(33) = WriteLoByte

        SendLength = 35

        CalculateRecieveBytes()
        Write_bits(62) = False
    End Sub
    ''' <summary>
    ''' Resets CheckoutFunction to 0 before building, so the data byte at index 14 is 0. Otherwise
    ''' the frame matches CheckoutChangeFunction's, but the Child_Checkout form and Map(9, 5) are
    ''' not updated, and Write_bits(63) is cleared instead.
    ''' </summary>
    Sub LeaveCheckout2()
        CheckoutFunction = 0
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 105
        bHexBytes(6) = 10
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 1
        bHexBytes(13) = 255
        bHexBytes(14) = CheckoutFunction
        SendLength = 16
        CalculateRecieveBytes()
        Write_bits(63) = False
    End Sub
    ''' <summary>
    ''' Writes the word Write_Map(3, 7) in one block whose second byte is 99, high byte at index 14
    ''' and low byte at 15; for 300 (0x012C) these are 1 and 44. Clearing Write_bits(40) before
    ''' setting SendLength has no effect on the frame.
    ''' </summary>
    Sub Send_CapturePosition()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 99
        bHexBytes(6) = 14
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 2
        bHexBytes(13) = 255
        WriteWord = Write_Map(3, 7)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte
        Write_bits(40) = False
        SendLength = 17
        CalculateRecieveBytes()
    End Sub
    ''' <summary>
    ''' Works like Send_CapturePosition, but with 100 in the second block byte, the word taken from
    ''' Write_Map(4, 7), and Write_bits(41) as the flag it clears.
    ''' </summary>
    Sub Send_CaptureTime()
        bHexBytes(0) = Slim_Address
        bHexBytes(1) = 66
        bHexBytes(2) = 0
        bHexBytes(3) = 1
        bHexBytes(4) = 2
        bHexBytes(5) = 100
        bHexBytes(6) = 14
        bHexBytes(7) = 1
        bHexBytes(8) = 1
        bHexBytes(9) = 1
        bHexBytes(10) = 0
        bHexBytes(11) = 0
        bHexBytes(12) = 2
        bHexBytes(13) = 255
        WriteWord = Write_Map(4, 7)
        WriteLoByte = WriteWord And &HFF
        WriteHiByte = WriteWord And &HFF00
        WriteHiByte = WriteHiByte >> 8
        bHexBytes(14) = WriteHiByte
        bHexBytes(15) = WriteLoByte

        Write_bits(41) = False
        SendLength = 17
        CalculateRecieveBytes()
    End Sub

End Class
