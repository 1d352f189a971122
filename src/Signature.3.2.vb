Partial Public Class Signature
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Decodes returnSignature, in the sws layout, into SWS_DIstance and iSignature(channel,
    ''' sample, trace). Trace 0 is the actual signal, 1 is pressure, 2 is the high envelope and 3 is
    ''' the low envelope. All arrays must already be sized, because this writes up to iSignature(9,
    ''' 284, 3), SWS_DIstance(1, 284), sMain_Header_Setpoints(6, 0) and Capacity(9).
    ''' </summary>
    Public Sub Old_File_Format()
        ' The steps run in a fixed order: setpoints and the decimal-place divisor come first, then
        ' the base addresses, then the two sample loops. The loop formulas read
        ' sMain_Header_Setpoints, ix and the address arrays, so moving any header step below the
        ' loops would scale or index samples with values left over from an earlier call.
        Try
            ' This is set to the same value on every call, whatever the file holds.
            iChannels_To_Draw = 4
            Dim sTest As String
            Dim ix As Short
            ' Each setpoint is built from an empty string: the high byte's hex text first, then
            ' the low byte's hex text.
            sTest = Nothing
            'Capacities
            If returnSignature(4031) = 0 Then
                ' A zero high byte becomes "00". A non-zero one is written unpadded, which is
                ' harmless because it is the leading part of the number.
                sTest &= Hex(returnSignature(4031)) & "0"
            Else
                sTest &= Hex(returnSignature(4031))
            End If
            If returnSignature(4030) = 0 Then
                sTest &= Hex(returnSignature(4030)) & "0"
            Else
                ' The low byte is padded to two hex digits so that it always fills the low eight
                ' bits. For example, high 0x01 and low 0x05 give "105", which is 261. Without the
                ' padding they would give "15", which is 21.
                sTest &= Hex(returnSignature(4030)).PadLeft(2, "0"c)
            End If
            If sTest = Nothing Then
                sMain_Header_Setpoints(0, 0) = 0
            Else
                ' The result equals byte4031 * 256 + byte4030, a little-endian 16-bit value from 0
                ' to 65535. For example, 0x01 and 0x2C give "12C", which is 300.
                sMain_Header_Setpoints(0, 0) = Convert.ToInt32(sTest, 16)
            End If

            sTest = Nothing
            ' Setpoint 1 uses the same two-byte scheme, with the high byte at 4033 and the low
            ' byte at 4032.
            If returnSignature(4033) = 0 Then
                sTest &= Hex(returnSignature(4033)) & "0"
            Else
                sTest &= Hex(returnSignature(4033))
            End If
            If returnSignature(4032) = 0 Then
                sTest &= Hex(returnSignature(4032)) & "0"
            Else
                sTest &= Hex(returnSignature(4032)).PadLeft(2, "0"c)
            End If
            If sTest = Nothing Then
                sMain_Header_Setpoints(1, 0) = 0
            Else
                sMain_Header_Setpoints(1, 0) = Convert.ToInt32(sTest, 16)
            End If
            ' Setpoints 5 and 6 exist only in files over 5000 bytes. For shorter files they keep
            ' whatever the array held before this call.
            If returnSignature.Length() > 5000 Then
                sTest = Nothing
                ' Setpoint 5 comes from 4041 (high) and 4040 (low), and setpoint 6 from 4043
                ' (high) and 4042 (low). The odd address always holds the high byte.
                If returnSignature(4041) = 0 Then
                    sTest &= Hex(returnSignature(4041)) & "0"
                Else
                    sTest &= Hex(returnSignature(4041))
                End If
                If returnSignature(4040) = 0 Then
                    sTest &= Hex(returnSignature(4040)) & "0"
                Else
                    sTest &= Hex(returnSignature(4040)).PadLeft(2, "0"c)
                End If
                If sTest = Nothing Then
                    sMain_Header_Setpoints(5, 0) = 0
                Else
                    sMain_Header_Setpoints(5, 0) = Convert.ToInt32(sTest, 16)
                End If
                sTest = Nothing
                If returnSignature(4043) = 0 Then
                    sTest &= Hex(returnSignature(4043)) & "0"
                Else
                    sTest &= Hex(returnSignature(4043))
                End If
                If returnSignature(4042) = 0 Then
                    sTest &= Hex(returnSignature(4042)) & "0"
                Else
                    sTest &= Hex(returnSignature(4042)).PadLeft(2, "0"c)
                End If
                If sTest = Nothing Then
                    sMain_Header_Setpoints(6, 0) = 0
                Else
                    sMain_Header_Setpoints(6, 0) = Convert.ToInt32(sTest, 16)
                End If
            End If
            ' Channel 0 uses setpoint 0, channels 1 to 4 share setpoint 1, channel 5 uses setpoint
            ' 5, and channels 6 to 9 share setpoint 6. The trace formulas below use the same
            ' grouping.
            Capacity(0) = sMain_Header_Setpoints(0, 0)
            ' Capacity is copied here, after all the setpoints are read. For a file of 5000 bytes
            ' or less, Capacity(5) to Capacity(9) therefore take the setpoint 5 and 6 values left
            ' by an earlier call.
            Capacity(1) = sMain_Header_Setpoints(1, 0)
            Capacity(2) = sMain_Header_Setpoints(1, 0)
            Capacity(3) = sMain_Header_Setpoints(1, 0)
            Capacity(4) = sMain_Header_Setpoints(1, 0)
            Capacity(5) = sMain_Header_Setpoints(5, 0)
            Capacity(6) = sMain_Header_Setpoints(6, 0)
            Capacity(7) = sMain_Header_Setpoints(6, 0)
            Capacity(8) = sMain_Header_Setpoints(6, 0)
            Capacity(9) = sMain_Header_Setpoints(6, 0)
            'Setup decimal place
            Decimal_Place_SWS = returnSignature(4011)
            ' Updated_DP gets the same raw byte as Decimal_Place_SWS.
            Updated_DP = returnSignature(4011)
            ' The divisor is 10 raised to the decimal place. A raw 2 gives ix = 100, so a scaled
            ' value of 75 becomes 0.75. A Short holds 1000, the largest divisor set here.
            Select Case CInt(Decimal_Place_SWS)
                Case 0
                    ix = 1
                Case 1
                    ix = 10
                Case 2
                    ix = 100
                Case 3
                    ix = 1000
            End Select
            'CCM
            SWS_Distance_Starting_Address(0) = 12
            SWS_Distance_Starting_Address(1) = 25
            ' Pressure A at offset 13 feeds channels 0 and 1, and pressure B at offset 24 feeds
            ' channels 5 and 6. No pressure trace is written for channels 2 to 4 or 7 to 9.
            SWS_CCM_Starting_Address(0) = 13
            SWS_CCM_Starting_Address(1) = 24
            'Channels
            SWS_Signal_Starting_Address(0) = 14
            SWS_Signal_Starting_Address(1) = 15
            SWS_Signal_Starting_Address(2) = 16
            SWS_Signal_Starting_Address(3) = 17
            SWS_Signal_Starting_Address(4) = 18
            SWS_Signal_Starting_Address(5) = 19
            SWS_Signal_Starting_Address(6) = 20
            SWS_Signal_Starting_Address(7) = 21
            SWS_Signal_Starting_Address(8) = 22
            SWS_Signal_Starting_Address(9) = 23
            'High Env

            SWS_HighEnv_Starting_Address(0) = 4122
            SWS_HighEnv_Starting_Address(1) = 4123
            SWS_HighEnv_Starting_Address(2) = 4124
            SWS_HighEnv_Starting_Address(3) = 4125
            SWS_HighEnv_Starting_Address(4) = 4126
            SWS_HighEnv_Starting_Address(5) = 4127
            SWS_HighEnv_Starting_Address(6) = 4128
            SWS_HighEnv_Starting_Address(7) = 4129
            SWS_HighEnv_Starting_Address(8) = 4130
            SWS_HighEnv_Starting_Address(9) = 4131

            'Low Env

            SWS_LowEnv_Starting_Address(0) = 8230
            SWS_LowEnv_Starting_Address(1) = 8231
            SWS_LowEnv_Starting_Address(2) = 8232
            SWS_LowEnv_Starting_Address(3) = 8233
            SWS_LowEnv_Starting_Address(4) = 8234
            SWS_LowEnv_Starting_Address(5) = 8235
            SWS_LowEnv_Starting_Address(6) = 8236
            SWS_LowEnv_Starting_Address(7) = 8237
            SWS_LowEnv_Starting_Address(8) = 8238
            SWS_LowEnv_Starting_Address(9) = 8239

            'From sample 35 to 75

            For i = 35 To 75
                'iCCM (Pressure trace)
                iSignature(0, i, 1) = (((returnSignature(SWS_CCM_Starting_Address(0)) - 64) * sMain_Header_Setpoints(0, 0)) / 128) / ix
                ' No address in this loop uses i, so every sample from 35 to 75 gets the values of
                ' the record at the base addresses and the stretch plots flat. This method never
                ' writes samples 0 to 34.
                iSignature(1, i, 1) = (((returnSignature(SWS_CCM_Starting_Address(0)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                ' Pressure uses the same formula as the signals: (raw - 64) * setpoint / 128 / ix.
                ' For example, raw 80 with setpoint 256 and ix 1 gives 16 * 256 / 128 = 32.
                iSignature(5, i, 1) = (((returnSignature(SWS_CCM_Starting_Address(1)) - 64) * sMain_Header_Setpoints(5, 0)) / 128) / ix
                iSignature(6, i, 1) = (((returnSignature(SWS_CCM_Starting_Address(1)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix

                'iCCM Distance trace
                SWS_DIstance(0, i) = (returnSignature(SWS_Distance_Starting_Address(0)) / 4).ToString
                ' Distance is the raw byte divided by 4, stored as text. For example, raw 10
                ' becomes "2.5" and raw 255 becomes "63.75".
                SWS_DIstance(1, i) = (returnSignature(SWS_Distance_Starting_Address(1)) / 4).ToString

                'Actual Signal
                iSignature(0, i, 0) = (((returnSignature(SWS_Signal_Starting_Address(0)) - 64) * sMain_Header_Setpoints(0, 0)) / 128) / ix
                ' A raw 64 maps to zero. For example, raw 96 with setpoint 300 and decimal place 1
                ' gives (32 * 300) / 128 = 75, then 75 / 10 = 7.5. Raw 0 gives -setpoint / 2 / ix,
                ' and raw 255 gives about 1.49 times setpoint / ix.
                iSignature(1, i, 0) = (((returnSignature(SWS_Signal_Starting_Address(1)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                iSignature(2, i, 0) = (((returnSignature(SWS_Signal_Starting_Address(2)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                iSignature(3, i, 0) = (((returnSignature(SWS_Signal_Starting_Address(3)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                iSignature(4, i, 0) = (((returnSignature(SWS_Signal_Starting_Address(4)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                iSignature(5, i, 0) = (((returnSignature(SWS_Signal_Starting_Address(5)) - 64) * sMain_Header_Setpoints(5, 0)) / 128) / ix
                iSignature(6, i, 0) = (((returnSignature(SWS_Signal_Starting_Address(6)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                iSignature(7, i, 0) = (((returnSignature(SWS_Signal_Starting_Address(7)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                iSignature(8, i, 0) = (((returnSignature(SWS_Signal_Starting_Address(8)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                iSignature(9, i, 0) = (((returnSignature(SWS_Signal_Starting_Address(9)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                ' Envelope traces (third index 2 and 3) are filled only for files over 5000 bytes.
                ' The last low-envelope read is byte 8239 + 249 * 16 = 12223, so the loop finishes
                ' only when the file is at least 12224 bytes long.
                If returnSignature.Length > 5000 Then
                    'Hyd High Env
                    iSignature(0, i, 2) = (((returnSignature(SWS_HighEnv_Starting_Address(0)) - 64) * sMain_Header_Setpoints(0, 0)) / 128) / ix
                    ' The envelopes use the same offset of 64, divisor of 128, ix and
                    ' channel-to-setpoint grouping as the actual signal. This keeps the three
                    ' traces of a channel on one scale.
                    iSignature(1, i, 2) = (((returnSignature(SWS_HighEnv_Starting_Address(1)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(2, i, 2) = (((returnSignature(SWS_HighEnv_Starting_Address(2)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(3, i, 2) = (((returnSignature(SWS_HighEnv_Starting_Address(3)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(4, i, 2) = (((returnSignature(SWS_HighEnv_Starting_Address(4)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(5, i, 2) = (((returnSignature(SWS_HighEnv_Starting_Address(5)) - 64) * sMain_Header_Setpoints(5, 0)) / 128) / ix
                    iSignature(6, i, 2) = (((returnSignature(SWS_HighEnv_Starting_Address(6)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                    iSignature(7, i, 2) = (((returnSignature(SWS_HighEnv_Starting_Address(7)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                    iSignature(8, i, 2) = (((returnSignature(SWS_HighEnv_Starting_Address(8)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                    iSignature(9, i, 2) = (((returnSignature(SWS_HighEnv_Starting_Address(9)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix

                    'Hyd Low Env
                    iSignature(0, i, 3) = (((returnSignature(SWS_LowEnv_Starting_Address(0)) - 64) * sMain_Header_Setpoints(0, 0)) / 128) / ix
                    ' The low envelope is scaled the same way. Only its base address differs from
                    ' the high envelope's.
                    iSignature(1, i, 3) = (((returnSignature(SWS_LowEnv_Starting_Address(1)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(2, i, 3) = (((returnSignature(SWS_LowEnv_Starting_Address(2)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(3, i, 3) = (((returnSignature(SWS_LowEnv_Starting_Address(3)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(4, i, 3) = (((returnSignature(SWS_LowEnv_Starting_Address(4)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(5, i, 3) = (((returnSignature(SWS_LowEnv_Starting_Address(5)) - 64) * sMain_Header_Setpoints(5, 0)) / 128) / ix
                    iSignature(6, i, 3) = (((returnSignature(SWS_LowEnv_Starting_Address(6)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                    iSignature(7, i, 3) = (((returnSignature(SWS_LowEnv_Starting_Address(7)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                    iSignature(8, i, 3) = (((returnSignature(SWS_LowEnv_Starting_Address(8)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                    iSignature(9, i, 3) = (((returnSignature(SWS_LowEnv_Starting_Address(9)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix

                End If
            Next
            ' Sample 284 is the last one. Its highest distance byte is 249 * 16 + 25 = 4009, which
            ' is just below the header fields that start at 4011.
            For i = 76 To 284
                'iCCM (Pressure trace)
                iSignature(0, i, 1) = (((returnSignature((i - 35) * 16 + SWS_CCM_Starting_Address(0)) - 64) * sMain_Header_Setpoints(0, 0)) / 128) / ix
                ' (i - 35) is the record number and 16 is the record size. Sample 76 is record 41,
                ' starting 656 bytes in, so its pressure A is read at 669. Records 1 to 40 are
                ' never read, and sample 284 reads record 249.
                iSignature(1, i, 1) = (((returnSignature((i - 35) * 16 + SWS_CCM_Starting_Address(0)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                iSignature(5, i, 1) = (((returnSignature((i - 35) * 16 + SWS_CCM_Starting_Address(1)) - 64) * sMain_Header_Setpoints(5, 0)) / 128) / ix
                iSignature(6, i, 1) = (((returnSignature((i - 35) * 16 + SWS_CCM_Starting_Address(1)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix

                'iCCM Distance trace
                SWS_DIstance(0, i) = (returnSignature((i - 35) * 16 + SWS_Distance_Starting_Address(0)) / 4).ToString
                ' Distance A for sample i is at (i - 35) * 16 + 12. For example, sample 100 reads
                ' byte 1052.
                SWS_DIstance(1, i) = (returnSignature((i - 35) * 16 + SWS_Distance_Starting_Address(1)) / 4).ToString

                'Actual Signal
                iSignature(0, i, 0) = (((returnSignature((i - 35) * 16 + SWS_Signal_Starting_Address(0)) - 64) * sMain_Header_Setpoints(0, 0)) / 128) / ix
                ' Channel c's signal is at (i - 35) * 16 + 14 + c. For example, channel 9 at
                ' sample 100 reads 65 * 16 + 23 = 1063.
                iSignature(1, i, 0) = (((returnSignature((i - 35) * 16 + SWS_Signal_Starting_Address(1)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                iSignature(2, i, 0) = (((returnSignature((i - 35) * 16 + SWS_Signal_Starting_Address(2)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                iSignature(3, i, 0) = (((returnSignature((i - 35) * 16 + SWS_Signal_Starting_Address(3)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                iSignature(4, i, 0) = (((returnSignature((i - 35) * 16 + SWS_Signal_Starting_Address(4)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                iSignature(5, i, 0) = (((returnSignature((i - 35) * 16 + SWS_Signal_Starting_Address(5)) - 64) * sMain_Header_Setpoints(5, 0)) / 128) / ix
                iSignature(6, i, 0) = (((returnSignature((i - 35) * 16 + SWS_Signal_Starting_Address(6)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                iSignature(7, i, 0) = (((returnSignature((i - 35) * 16 + SWS_Signal_Starting_Address(7)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                iSignature(8, i, 0) = (((returnSignature((i - 35) * 16 + SWS_Signal_Starting_Address(8)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                iSignature(9, i, 0) = (((returnSignature((i - 35) * 16 + SWS_Signal_Starting_Address(9)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                ' The length check is repeated for each sample. A file longer than 5000 bytes but
                ' shorter than 12224 bytes therefore fails partway through these reads, and the
                ' exception stops both loops.
                If returnSignature.Length > 5000 Then
                    'Hyd High Env
                    iSignature(0, i, 2) = (((returnSignature((i - 35) * 16 + SWS_HighEnv_Starting_Address(0)) - 64) * sMain_Header_Setpoints(0, 0)) / 128) / ix
                    ' The high envelope address adds the same record offset to the block base. For
                    ' example, channel 0 at sample 76 reads 656 + 4122 = 4778.
                    iSignature(1, i, 2) = (((returnSignature((i - 35) * 16 + SWS_HighEnv_Starting_Address(1)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(2, i, 2) = (((returnSignature((i - 35) * 16 + SWS_HighEnv_Starting_Address(2)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(3, i, 2) = (((returnSignature((i - 35) * 16 + SWS_HighEnv_Starting_Address(3)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(4, i, 2) = (((returnSignature((i - 35) * 16 + SWS_HighEnv_Starting_Address(4)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(5, i, 2) = (((returnSignature((i - 35) * 16 + SWS_HighEnv_Starting_Address(5)) - 64) * sMain_Header_Setpoints(5, 0)) / 128) / ix
                    iSignature(6, i, 2) = (((returnSignature((i - 35) * 16 + SWS_HighEnv_Starting_Address(6)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                    iSignature(7, i, 2) = (((returnSignature((i - 35) * 16 + SWS_HighEnv_Starting_Address(7)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                    iSignature(8, i, 2) = (((returnSignature((i - 35) * 16 + SWS_HighEnv_Starting_Address(8)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                    iSignature(9, i, 2) = (((returnSignature((i - 35) * 16 + SWS_HighEnv_Starting_Address(9)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                    'Hyd Low Env
                    iSignature(0, i, 3) = (((returnSignature((i - 35) * 16 + SWS_LowEnv_Starting_Address(0)) - 64) * sMain_Header_Setpoints(0, 0)) / 128) / ix
                    ' For example, channel 0 at sample 100 reads the low envelope at 65 * 16 +
                    ' 8230 = 9270.
                    iSignature(1, i, 3) = (((returnSignature((i - 35) * 16 + SWS_LowEnv_Starting_Address(1)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(2, i, 3) = (((returnSignature((i - 35) * 16 + SWS_LowEnv_Starting_Address(2)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(3, i, 3) = (((returnSignature((i - 35) * 16 + SWS_LowEnv_Starting_Address(3)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(4, i, 3) = (((returnSignature((i - 35) * 16 + SWS_LowEnv_Starting_Address(4)) - 64) * sMain_Header_Setpoints(1, 0)) / 128) / ix
                    iSignature(5, i, 3) = (((returnSignature((i - 35) * 16 + SWS_LowEnv_Starting_Address(5)) - 64) * sMain_Header_Setpoints(5, 0)) / 128) / ix
                    iSignature(6, i, 3) = (((returnSignature((i - 35) * 16 + SWS_LowEnv_Starting_Address(6)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                    iSignature(7, i, 3) = (((returnSignature((i - 35) * 16 + SWS_LowEnv_Starting_Address(7)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                    iSignature(8, i, 3) = (((returnSignature((i - 35) * 16 + SWS_LowEnv_Starting_Address(8)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                    iSignature(9, i, 3) = (((returnSignature((i - 35) * 16 + SWS_LowEnv_Starting_Address(9)) - 64) * sMain_Header_Setpoints(6, 0)) / 128) / ix
                End If
            Next
        Catch ex As Exception
            ' Any exception, such as an index past the end of a short file, is only shown to the
            ' user. Traces written before it stay filled, and the rest keep their earlier values.
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads OverlayFileName into returnOverlay and picks the decoder by sOverlay_Ext. A "sig" file
    ''' keeps its decimal place 10 bytes lower than a "sws" file does, at 4001 instead of 4011.
    ''' </summary>
    Public Sub RecallOverlaySignature()
        Dim ix(9) As Integer
        Dim txt(8) As String
        ' A missing or unreadable file, or a file too short for the decimal-place byte, makes this
        ' method throw, and the exception lands in the Catch below.
        Try
            ' The whole file is read into memory, replacing the previous overlay bytes.
            returnOverlay = My.Computer.FileSystem.ReadAllBytes(OverlayFileName)
            If sOverlay_Ext = "sig" Then
                ' A "sig" file shorter than 4002 bytes throws here, before any decoder runs.
                Decimal_Place_Overlay = returnOverlay(4001)
                txt(0) = Hex(returnOverlay(4021))
                txt(2) = Hex(returnOverlay(4020))
                txt(1) = Hex(returnOverlay(4023))
                txt(3) = Hex(returnOverlay(4022))

                txt(5) = Hex(returnOverlay(4031))
                txt(7) = Hex(returnOverlay(4030))
                txt(6) = Hex(returnOverlay(4033))
                txt(8) = Hex(returnOverlay(4032))


                ix(0) = 4
                ix(1) = 5
                ix(2) = 6
                ix(3) = 7
                ix(4) = 8
                ' The decoder is called without arguments. Of the shared fields set in this
                ' method, the "sig" and "sws" branches differ only in which byte they store in
                ' Decimal_Place_Overlay. returnOverlay is loaded the same way for both.
                Old_File_Overlay_Format()
            ElseIf sOverlay_Ext = "sws" Then
                ' This is the same byte Old_File_Format reads as the decimal place of the main
                ' signature.
                Decimal_Place_Overlay = returnOverlay(4011)
                txt(0) = Hex(returnOverlay(4031))
                txt(2) = Hex(returnOverlay(4030))
                txt(1) = Hex(returnOverlay(4033))
                txt(3) = Hex(returnOverlay(4032))

                txt(5) = Hex(returnOverlay(4041))
                txt(7) = Hex(returnOverlay(4040))
                txt(6) = Hex(returnOverlay(4043))
                txt(8) = Hex(returnOverlay(4042))

                ix(0) = 14
                ix(1) = 15
                ix(2) = 16
                ix(3) = 17
                ix(4) = 18

                ' This is the same decoder as the "sig" branch, reached with Decimal_Place_Overlay
                ' taken from byte 4011.
                Old_File_Overlay_Format()
            Else
                ' Any extension other than exactly "sig" or "sws" is decoded as the new format.
                New_File_Overlay_Format()
            End If
            ' This is reached only if no exception escapes the read or the decoder. After a
            ' failure, the button keeps its previous state.
            btnHideSigOverlay.Enabled = True

        Catch ex As Exception
            ' If the read succeeded before the failure, returnOverlay already holds the new file's
            ' bytes and Decimal_Place_Overlay may hold its byte. Only the button state stays as it
            ' was.
            MsgBox(ex.ToString)
        End Try
    End Sub

End Class
