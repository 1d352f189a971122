' Converts the job's setpoints in Job_Setpoints into register values in the Write_Map table, which
' is indexed by channel and then register, and sets three Write_bits flags once their registers
' are filled. Some setpoints are scaled by each channel's map_Capacity and Hardware_DP_Int. Paired
' small values are packed as the high and low bytes of one register. The control-unit name becomes
' bit patterns in register 7 of channels 1 and 2. Channels 0 to 4 are always written, and channels
' 5 to 9 only when ColumnIndexer exceeds 4; a conversion failure is shown in a message box instead
' of reaching the caller.
Partial Module Global_Functions

    ''' <summary>
    ''' Entry 0 is the lot size, entries 3 to 86 serve channels 0 to 4, entries 87 to 166 serve
    ''' channels 5 to 9, and entry 167 names the control unit. The method writes only into Write_Map
    ''' and Write_bits and returns nothing.
    ''' </summary>
    Public Sub Send_Job_Settings()
        Dim LotSize_Low As Integer
        Dim LotSize_High As Integer
        ' A setpoint that CInt or Convert.ToInt32 cannot convert ends the method at that point.
        ' The registers already assigned keep their new values, and none of the Write_bits flags
        ' below is set.
        Try
            'Job Settings
            LotSize_Low = (Val(Job_Setpoints(0)) And &HFF) << 8  ' Bit shift lot size to high byte
            ' Together with the line above, this swaps the two bytes of the lot size. For 300
            ' (&H012C) the line above gives &H2C00 and this line gives &H01, so the register gets
            ' &H2C01 (11265). The masks drop any bits above the low 16.
            LotSize_High = (Val(Job_Setpoints(0)) And &HFF00) >> 8
            Write_Map(1, 5) = LotSize_Low Or LotSize_High
            ' The value is setpoint × 1024 × 10^Hardware_DP_Int ÷ the channel's capacity, rounded
            ' to Hardware_DP_Int decimals. A setpoint of 50 with capacity 100 and Hardware_DP_Int
            ' 1 gives 50 × 1024 × 10 ÷ 100 = 5120. Val returns 0 when a setpoint has no leading
            ' number, so such a setpoint writes 0 instead of failing. Register 22 takes entries 3
            ' to 7 for channels 0 to 4.
            Write_Map(0, 22) = Math.Round(Val(Job_Setpoints(3)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(0), Hardware_DP_Int)
            Write_Map(1, 22) = Math.Round(Val(Job_Setpoints(4)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(1), Hardware_DP_Int)
            Write_Map(2, 22) = Math.Round(Val(Job_Setpoints(5)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(2), Hardware_DP_Int)
            Write_Map(3, 22) = Math.Round(Val(Job_Setpoints(6)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(3), Hardware_DP_Int)
            Write_Map(4, 22) = Math.Round(Val(Job_Setpoints(7)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(4), Hardware_DP_Int)

            ' Register 23 uses the same scaling, sending entry 8 + n to channel n.
            Write_Map(0, 23) = Math.Round(Val(Job_Setpoints(8)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(0), Hardware_DP_Int)
            Write_Map(1, 23) = Math.Round(Val(Job_Setpoints(9)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(1), Hardware_DP_Int)
            Write_Map(2, 23) = Math.Round(Val(Job_Setpoints(10)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(2), Hardware_DP_Int)
            Write_Map(3, 23) = Math.Round(Val(Job_Setpoints(11)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(3), Hardware_DP_Int)
            Write_Map(4, 23) = Math.Round(Val(Job_Setpoints(12)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(4), Hardware_DP_Int)

            'SSL Break Points
            Write_Map(0, 24) = Math.Round(Val(Job_Setpoints(23)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(0), Hardware_DP_Int)
            ' Each line divides by the capacity of the channel it writes, because map_Capacity
            ' holds one value per channel.
            Write_Map(1, 24) = Math.Round(Val(Job_Setpoints(24)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(1), Hardware_DP_Int)
            Write_Map(2, 24) = Math.Round(Val(Job_Setpoints(25)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(2), Hardware_DP_Int)
            Write_Map(3, 24) = Math.Round(Val(Job_Setpoints(26)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(3), Hardware_DP_Int)
            Write_Map(4, 24) = Math.Round(Val(Job_Setpoints(27)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(4), Hardware_DP_Int)

            'No Del VFT Segs & No M60 Del Segs
            If Job_Setpoints(18) <= 15 Then
                ' This packs entry 13 into the high byte and entry 18 into the low byte by joining
                ' their hex digits and parsing the text as base 16. Hex of a value up to 15 is a
                ' single digit, so a "0" is inserted to keep it in the low byte. For example, 3
                ' and 5 give "305", which is &H305 (773), or 3 × 256 + 5.
                Write_Map(0, 16) = Convert.ToInt32(Hex(Job_Setpoints(13)) & "0" & Hex(Job_Setpoints(18)), 16)
            Else
                ' From 16 upward the second value already has two hex digits, so no padding is
                ' needed: 3 and 20 give "314", which is &H314 (788). The byte layout holds only
                ' while the second value is 255 or less.
                Write_Map(0, 16) = Convert.ToInt32(Hex(Job_Setpoints(13)) & Hex(Job_Setpoints(18)), 16)
            End If
            If Job_Setpoints(19) <= 15 Then
                Write_Map(1, 16) = Convert.ToInt32(Hex(Job_Setpoints(14)) & "0" & Hex(Job_Setpoints(19)), 16)
            Else
                Write_Map(1, 16) = Convert.ToInt32(Hex(Job_Setpoints(14)) & Hex(Job_Setpoints(19)), 16)
            End If
            If Job_Setpoints(20) <= 15 Then
                Write_Map(2, 16) = Convert.ToInt32(Hex(Job_Setpoints(15)) & "0" & Hex(Job_Setpoints(20)), 16)
            Else
                Write_Map(2, 16) = Convert.ToInt32(Hex(Job_Setpoints(15)) & Hex(Job_Setpoints(20)), 16)
            End If
            If Job_Setpoints(21) <= 15 Then
                Write_Map(3, 16) = Convert.ToInt32(Hex(Job_Setpoints(16)) & "0" & Hex(Job_Setpoints(21)), 16)
            Else
                Write_Map(3, 16) = Convert.ToInt32(Hex(Job_Setpoints(16)) & Hex(Job_Setpoints(21)), 16)
            End If
            If Job_Setpoints(22) <= 15 Then
                Write_Map(4, 16) = Convert.ToInt32(Hex(Job_Setpoints(17)) & "0" & Hex(Job_Setpoints(22)), 16)
            Else
                Write_Map(4, 16) = Convert.ToInt32(Hex(Job_Setpoints(17)) & Hex(Job_Setpoints(22)), 16)
            End If

            'VFT Reset Point
            Write_Map(0, 17) = Math.Round(Val(Job_Setpoints(28)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(0), Hardware_DP_Int)
            ' Register 17 is scaled like registers 22 to 24, from entries 28 to 32.
            Write_Map(1, 17) = Math.Round(Val(Job_Setpoints(29)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(1), Hardware_DP_Int)
            Write_Map(2, 17) = Math.Round(Val(Job_Setpoints(30)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(2), Hardware_DP_Int)
            Write_Map(3, 17) = Math.Round(Val(Job_Setpoints(31)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(3), Hardware_DP_Int)
            Write_Map(4, 17) = Math.Round(Val(Job_Setpoints(32)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(4), Hardware_DP_Int)

            'M29_M30_Counts
            Write_Map(0, 45) = CInt(Job_Setpoints(33))
            ' Register 45 is written for channels 0 to 3 only, from entries 33 to 36, so this
            ' method leaves channel 4's register 45 as it was. CInt rounds halves to the even
            ' neighbour and throws on non-numeric text.
            Write_Map(1, 45) = CInt(Job_Setpoints(34))
            Write_Map(2, 45) = CInt(Job_Setpoints(35))
            Write_Map(3, 45) = CInt(Job_Setpoints(36))

            'M60 Weight Group
            Write_Map(0, 40) = CInt(Job_Setpoints(37))
            ' The first entry goes to the high byte and the entry five places later to the low
            ' byte. For example, 2 shifted becomes 512, and 512 Or 7 gives 519 (&H207). Because OR
            ' merges bits, the low value must fit in 8 bits to keep the two bytes separate.
            Write_Map(0, 40) <<= 8
            Write_Map(0, 40) = Write_Map(0, 40) Or Job_Setpoints(42)
            ' Channel n of register 40 pairs entry 37 + n with entry 42 + n. Registers 41 to 44
            ' follow the same scheme, starting at entries 47, 57, 67 and 77.
            Write_Map(1, 40) = CInt(Job_Setpoints(38))
            Write_Map(1, 40) <<= 8
            Write_Map(1, 40) = Write_Map(1, 40) Or Job_Setpoints(43)
            Write_Map(2, 40) = CInt(Job_Setpoints(39))
            Write_Map(2, 40) <<= 8
            Write_Map(2, 40) = Write_Map(2, 40) Or Job_Setpoints(44)
            Write_Map(3, 40) = CInt(Job_Setpoints(40))
            Write_Map(3, 40) <<= 8
            Write_Map(3, 40) = Write_Map(3, 40) Or Job_Setpoints(45)
            Write_Map(4, 40) = CInt(Job_Setpoints(41))
            Write_Map(4, 40) <<= 8
            Write_Map(4, 40) = Write_Map(4, 40) Or Job_Setpoints(46)

            'M61 Weight Group
            Write_Map(0, 41) = CInt(Job_Setpoints(47))
            Write_Map(0, 41) <<= 8
            Write_Map(0, 41) = Write_Map(0, 41) Or Job_Setpoints(52)
            Write_Map(1, 41) = CInt(Job_Setpoints(48))
            Write_Map(1, 41) <<= 8
            Write_Map(1, 41) = Write_Map(1, 41) Or Job_Setpoints(53)
            Write_Map(2, 41) = CInt(Job_Setpoints(49))
            Write_Map(2, 41) <<= 8
            Write_Map(2, 41) = Write_Map(2, 41) Or Job_Setpoints(54)
            Write_Map(3, 41) = CInt(Job_Setpoints(50))
            Write_Map(3, 41) <<= 8
            Write_Map(3, 41) = Write_Map(3, 41) Or Job_Setpoints(55)
            Write_Map(4, 41) = CInt(Job_Setpoints(51))
            Write_Map(4, 41) <<= 8
            Write_Map(4, 41) = Write_Map(4, 41) Or Job_Setpoints(56)

            'M62 Weight Group
            Write_Map(0, 42) = CInt(Job_Setpoints(57))
            Write_Map(0, 42) <<= 8
            Write_Map(0, 42) = Write_Map(0, 42) Or Job_Setpoints(62)
            Write_Map(1, 42) = CInt(Job_Setpoints(58))
            Write_Map(1, 42) <<= 8
            Write_Map(1, 42) = Write_Map(1, 42) Or Job_Setpoints(63)
            Write_Map(2, 42) = CInt(Job_Setpoints(59))
            Write_Map(2, 42) <<= 8
            Write_Map(2, 42) = Write_Map(2, 42) Or Job_Setpoints(64)
            Write_Map(3, 42) = CInt(Job_Setpoints(60))
            Write_Map(3, 42) <<= 8
            Write_Map(3, 42) = Write_Map(3, 42) Or Job_Setpoints(65)
            Write_Map(4, 42) = CInt(Job_Setpoints(61))
            Write_Map(4, 42) <<= 8
            Write_Map(4, 42) = Write_Map(4, 42) Or Job_Setpoints(66)

            'M63 Weight Group
            Write_Map(0, 43) = CInt(Job_Setpoints(67))
            Write_Map(0, 43) <<= 8
            Write_Map(0, 43) = Write_Map(0, 43) Or Job_Setpoints(72)
            Write_Map(1, 43) = CInt(Job_Setpoints(68))
            Write_Map(1, 43) <<= 8
            Write_Map(1, 43) = Write_Map(1, 43) Or Job_Setpoints(73)
            Write_Map(2, 43) = CInt(Job_Setpoints(69))
            Write_Map(2, 43) <<= 8
            Write_Map(2, 43) = Write_Map(2, 43) Or Job_Setpoints(74)
            Write_Map(3, 43) = CInt(Job_Setpoints(70))
            Write_Map(3, 43) <<= 8
            Write_Map(3, 43) = Write_Map(3, 43) Or Job_Setpoints(75)
            Write_Map(4, 43) = CInt(Job_Setpoints(71))
            Write_Map(4, 43) <<= 8
            Write_Map(4, 43) = Write_Map(4, 43) Or Job_Setpoints(76)

            'M64 Weight Group
            Write_Map(0, 44) = CInt(Job_Setpoints(77))
            ' Register 44's entries end at 86, the last index used for channels 0 to 4.
            Write_Map(0, 44) <<= 8
            Write_Map(0, 44) = Write_Map(0, 44) Or Job_Setpoints(82)
            Write_Map(1, 44) = CInt(Job_Setpoints(78))
            Write_Map(1, 44) <<= 8
            Write_Map(1, 44) = Write_Map(1, 44) Or Job_Setpoints(83)
            Write_Map(2, 44) = CInt(Job_Setpoints(79))
            Write_Map(2, 44) <<= 8
            Write_Map(2, 44) = Write_Map(2, 44) Or Job_Setpoints(84)
            Write_Map(3, 44) = CInt(Job_Setpoints(80))
            Write_Map(3, 44) <<= 8
            Write_Map(3, 44) = Write_Map(3, 44) Or Job_Setpoints(85)
            Write_Map(4, 44) = CInt(Job_Setpoints(81))
            Write_Map(4, 44) <<= 8
            Write_Map(4, 44) = Write_Map(4, 44) Or Job_Setpoints(86)

            'Only Send Channels 5 thru 9 if they are available
            If ColumnIndexer > 4 Then
                'SBO Setpoints
                Write_Map(5, 22) = Math.Round(Val(Job_Setpoints(87)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(5), Hardware_DP_Int)
                ' This block mirrors the one for channels 0 to 4. The scaled registers and the
                ' register-16 packing read the entry used for channel n − 5 plus 84, while the
                ' weight groups read it plus 80, because the four register-45 entries (33 to 36)
                ' have no counterpart here. For example, channel 5's register 22 reads entry 87,
                ' matching entry 3 for channel 0. When ColumnIndexer is 4 or less, none of this
                ' runs and channels 5 to 9 keep their previous values.
                Write_Map(6, 22) = Math.Round(Val(Job_Setpoints(88)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(6), Hardware_DP_Int)
                Write_Map(7, 22) = Math.Round(Val(Job_Setpoints(89)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(7), Hardware_DP_Int)
                Write_Map(8, 22) = Math.Round(Val(Job_Setpoints(90)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(8), Hardware_DP_Int)
                Write_Map(9, 22) = Math.Round(Val(Job_Setpoints(91)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(9), Hardware_DP_Int)

                'Top Off Target
                Write_Map(5, 23) = Math.Round(Val(Job_Setpoints(92)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(5), Hardware_DP_Int)
                Write_Map(6, 23) = Math.Round(Val(Job_Setpoints(93)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(6), Hardware_DP_Int)
                Write_Map(7, 23) = Math.Round(Val(Job_Setpoints(94)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(7), Hardware_DP_Int)
                Write_Map(8, 23) = Math.Round(Val(Job_Setpoints(95)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(8), Hardware_DP_Int)
                Write_Map(9, 23) = Math.Round(Val(Job_Setpoints(96)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(9), Hardware_DP_Int)

                'SSL Break Points
                Write_Map(5, 24) = Math.Round(Val(Job_Setpoints(107)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(5), Hardware_DP_Int)
                Write_Map(6, 24) = Math.Round(Val(Job_Setpoints(108)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(6), Hardware_DP_Int)
                Write_Map(7, 24) = Math.Round(Val(Job_Setpoints(109)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(7), Hardware_DP_Int)
                Write_Map(8, 24) = Math.Round(Val(Job_Setpoints(110)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(8), Hardware_DP_Int)
                Write_Map(9, 24) = Math.Round(Val(Job_Setpoints(111)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(9), Hardware_DP_Int)

                'No Del VFT Segs & No M60 Del Segs
                If Job_Setpoints(102) <= 15 Then
                    ' This uses the same hex packing, with entry 97 + k in the high byte and entry
                    ' 102 + k in the low byte, padded with "0" when the low value is 15 or less.
                    Write_Map(5, 16) = Convert.ToInt32(Hex(Job_Setpoints(97)) & "0" & Hex(Job_Setpoints(102)), 16)
                Else
                    Write_Map(5, 16) = Convert.ToInt32(Hex(Job_Setpoints(97)) & Hex(Job_Setpoints(102)), 16)
                End If
                If Job_Setpoints(103) <= 15 Then
                    Write_Map(6, 16) = Convert.ToInt32(Hex(Job_Setpoints(98)) & "0" & Hex(Job_Setpoints(103)), 16)
                Else
                    Write_Map(6, 16) = Convert.ToInt32(Hex(Job_Setpoints(98)) & Hex(Job_Setpoints(103)), 16)
                End If
                If Job_Setpoints(104) <= 15 Then
                    Write_Map(7, 16) = Convert.ToInt32(Hex(Job_Setpoints(99)) & "0" & Hex(Job_Setpoints(104)), 16)
                Else
                    Write_Map(7, 16) = Convert.ToInt32(Hex(Job_Setpoints(99)) & Hex(Job_Setpoints(104)), 16)
                End If
                If Job_Setpoints(105) <= 15 Then
                    Write_Map(8, 16) = Convert.ToInt32(Hex(Job_Setpoints(100)) & "0" & Hex(Job_Setpoints(105)), 16)
                Else
                    Write_Map(8, 16) = Convert.ToInt32(Hex(Job_Setpoints(100)) & Hex(Job_Setpoints(105)), 16)
                End If
                If Job_Setpoints(106) <= 15 Then
                    Write_Map(9, 16) = Convert.ToInt32(Hex(Job_Setpoints(101)) & "0" & Hex(Job_Setpoints(106)), 16)
                Else
                    Write_Map(9, 16) = Convert.ToInt32(Hex(Job_Setpoints(101)) & Hex(Job_Setpoints(106)), 16)
                End If

                'VFT Reset Point
                Write_Map(5, 17) = Math.Round(Val(Job_Setpoints(112)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(5), Hardware_DP_Int)
                Write_Map(6, 17) = Math.Round(Val(Job_Setpoints(113)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(6), Hardware_DP_Int)
                Write_Map(7, 17) = Math.Round(Val(Job_Setpoints(114)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(7), Hardware_DP_Int)
                Write_Map(8, 17) = Math.Round(Val(Job_Setpoints(115)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(8), Hardware_DP_Int)
                Write_Map(9, 17) = Math.Round(Val(Job_Setpoints(116)) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(9), Hardware_DP_Int)

                'M60 Weight Group
                Write_Map(5, 40) = CInt(Job_Setpoints(117))
                ' Register 40 pairs entry 117 + k with 122 + k, and registers 41 to 44 start at
                ' 127, 137, 147 and 157.
                Write_Map(5, 40) <<= 8
                Write_Map(5, 40) = Write_Map(5, 40) Or Job_Setpoints(122)
                Write_Map(6, 40) = CInt(Job_Setpoints(118))
                Write_Map(6, 40) <<= 8
                Write_Map(6, 40) = Write_Map(6, 40) Or Job_Setpoints(123)
                Write_Map(7, 40) = CInt(Job_Setpoints(119))
                Write_Map(7, 40) <<= 8
                Write_Map(7, 40) = Write_Map(7, 40) Or Job_Setpoints(124)
                Write_Map(8, 40) = CInt(Job_Setpoints(120))
                Write_Map(8, 40) <<= 8
                Write_Map(8, 40) = Write_Map(8, 40) Or Job_Setpoints(125)
                Write_Map(9, 40) = CInt(Job_Setpoints(121))
                Write_Map(9, 40) <<= 8
                Write_Map(9, 40) = Write_Map(9, 40) Or Job_Setpoints(126)

                'M61 Weight Group
                Write_Map(5, 41) = CInt(Job_Setpoints(127))
                Write_Map(5, 41) <<= 8
                Write_Map(5, 41) = Write_Map(5, 41) Or Job_Setpoints(132)
                Write_Map(6, 41) = CInt(Job_Setpoints(128))
                Write_Map(6, 41) <<= 8
                Write_Map(6, 41) = Write_Map(6, 41) Or Job_Setpoints(133)
                Write_Map(7, 41) = CInt(Job_Setpoints(129))
                Write_Map(7, 41) <<= 8
                Write_Map(7, 41) = Write_Map(7, 41) Or Job_Setpoints(134)
                Write_Map(8, 41) = CInt(Job_Setpoints(130))
                Write_Map(8, 41) <<= 8
                Write_Map(8, 41) = Write_Map(8, 41) Or Job_Setpoints(135)
                Write_Map(9, 41) = CInt(Job_Setpoints(131))
                Write_Map(9, 41) <<= 8
                Write_Map(9, 41) = Write_Map(9, 41) Or Job_Setpoints(136)

                'M62 Weight Group
                Write_Map(5, 42) = CInt(Job_Setpoints(137))
                Write_Map(5, 42) <<= 8
                Write_Map(5, 42) = Write_Map(5, 42) Or Job_Setpoints(142)
                Write_Map(6, 42) = CInt(Job_Setpoints(138))
                Write_Map(6, 42) <<= 8
                Write_Map(6, 42) = Write_Map(6, 42) Or Job_Setpoints(143)
                Write_Map(7, 42) = CInt(Job_Setpoints(139))
                Write_Map(7, 42) <<= 8
                Write_Map(7, 42) = Write_Map(7, 42) Or Job_Setpoints(144)
                Write_Map(8, 42) = CInt(Job_Setpoints(140))
                Write_Map(8, 42) <<= 8
                Write_Map(8, 42) = Write_Map(8, 42) Or Job_Setpoints(145)
                Write_Map(9, 42) = CInt(Job_Setpoints(141))
                Write_Map(9, 42) <<= 8
                Write_Map(9, 42) = Write_Map(9, 42) Or Job_Setpoints(146)

                'M63 Weight Group
                Write_Map(5, 43) = CInt(Job_Setpoints(147))
                Write_Map(5, 43) <<= 8
                Write_Map(5, 43) = Write_Map(5, 43) Or Job_Setpoints(152)
                Write_Map(6, 43) = CInt(Job_Setpoints(148))
                Write_Map(6, 43) <<= 8
                Write_Map(6, 43) = Write_Map(6, 43) Or Job_Setpoints(153)
                Write_Map(7, 43) = CInt(Job_Setpoints(149))
                Write_Map(7, 43) <<= 8
                Write_Map(7, 43) = Write_Map(7, 43) Or Job_Setpoints(154)
                Write_Map(8, 43) = CInt(Job_Setpoints(150))
                Write_Map(8, 43) <<= 8
                Write_Map(8, 43) = Write_Map(8, 43) Or Job_Setpoints(155)
                Write_Map(9, 43) = CInt(Job_Setpoints(151))
                Write_Map(9, 43) <<= 8
                Write_Map(9, 43) = Write_Map(9, 43) Or Job_Setpoints(156)

                'M64 Weight Group
                Write_Map(5, 44) = CInt(Job_Setpoints(157))
                Write_Map(5, 44) <<= 8
                Write_Map(5, 44) = Write_Map(5, 44) Or Job_Setpoints(162)
                Write_Map(6, 44) = CInt(Job_Setpoints(158))
                Write_Map(6, 44) <<= 8
                Write_Map(6, 44) = Write_Map(6, 44) Or Job_Setpoints(163)
                Write_Map(7, 44) = CInt(Job_Setpoints(159))
                Write_Map(7, 44) <<= 8
                Write_Map(7, 44) = Write_Map(7, 44) Or Job_Setpoints(164)
                Write_Map(8, 44) = CInt(Job_Setpoints(160))
                Write_Map(8, 44) <<= 8
                Write_Map(8, 44) = Write_Map(8, 44) Or Job_Setpoints(165)
                Write_Map(9, 44) = CInt(Job_Setpoints(161))
                Write_Map(9, 44) <<= 8
                Write_Map(9, 44) = Write_Map(9, 44) Or Job_Setpoints(166)
            End If

            ' This flag is reached only after every per-channel assignment above has run,
            ' including channels 5 to 9 when present.
            Write_bits(22) = True

            'get control unit lines packed into an integer
            Dim hiB, LoB As Integer
            ' hiB holds bits already in the upper-byte position and is ORed into channel 1's
            ' register 7. LoB is a plain byte value that is later shifted into the upper byte of
            ' channel 2's register 7. Both start at 0.
            hiB = 0
            LoB = 0
            ' Entry 167 is compared against the listed names, and any other text takes Case Else,
            ' which writes the same zeros as STANDARD.
            Select Case Job_Setpoints(167)
                Case "STANDARD"
                    hiB = 0
                    LoB = 0
                Case "FIRST"
                    hiB = 0
                    LoB = 17 '&h11
                ' STI sets bit 8 in hiB, and its LoB of 1 becomes &H100 after the final shift.
                Case "STI"
                    hiB = 256 '(1 << 8)
                    LoB = 1
                Case "TFP"
                    hiB = &H200
                    LoB = 0
                ' PENDULUM and MULTI-STRIKE share hiB &H300 and differ only in LoB: 64 ends up as
                ' &H4000 and 80 as &H5000.
                Case "PENDULUM"
                    hiB = &H300
                    LoB = 64
                Case "MULTI-STRIKE"
                    hiB = &H300
                    LoB = 80
                Case Else
                    hiB = 0
                    LoB = 0
            End Select

            ' OR keeps every bit of map_DecPt and adds hiB's bits 8 and 9 when they are set. For
            ' example, map_DecPt 2 with TFP gives &H202.
            Write_Map(1, 7) = map_DecPt Or hiB
            ' Each control-unit register has its own flag, which is set right after that register
            ' is assigned.
            Write_bits(25) = True
            ' LoB moves into the upper byte and leaves the low byte 0, so FIRST's 17 (&H11)
            ' becomes &H1100 (4352).
            Write_Map(2, 7) = LoB << 8
            Write_bits(23) = True

        Catch ex As Exception
            ' The full exception text, including the stack trace, is shown, and the method then
            ' returns normally. A partly written set of registers therefore looks to the caller
            ' like a finished call.
            MsgBox(ex.ToString)
        End Try
    End Sub

End Module
