' Fills the job editor from a job file on disk whenever the selection in lstJobEdit changes. The
' handler reads the file line by line as key=value pairs and stores each recognized value in a
' fixed slot of the Edit_Setpoints array, slots 0 to 167. Only after the whole file has been read
' does it copy those slots into the editor's text boxes. Slots 87 to 166 and the inner position
' boxes reach the screen only when iNum_Channels is greater than 4. Edit_Setpoints is not declared
' in this handler, so the values read here are still there after it returns.
Partial Public Class job_display
    Inherits Form

    ''' <summary>
    ''' The work runs in two phases. Parsing fills Edit_Setpoints, then a fixed block of assignments
    ''' pushes those slots to the controls. A failure during parsing stops before the second phase,
    ''' so the controls keep what they showed for the earlier job.
    ''' </summary>
    Private Sub lstJobEdit_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstJobEdit.SelectedIndexChanged
        ' Nothing is read when the list has no selected item. The reader is opened inside the Try
        ' block, so a file that cannot be opened is reported by the MsgBox below.
        ' The file path is Data_Dir & "\Job\" & the list text.
        If lstJobEdit.SelectedItem Is Nothing Then Exit Sub
        ' Declared outside the Try and set to Nothing so the Finally block can test it. If the
        ' constructor throws, mySR stays Nothing and no Close is attempted.
        Dim mySR As System.IO.StreamReader = Nothing
        Dim SRead As String = ""
        Dim j As Integer = 0
        ' V is typed Object, so V(0) and V(1) are late-bound index operations on the String array
        ' that Split returns. This compiles only with Option Strict Off for the file.
        Dim V As Object
        ' One Try covers both the parse phase and the display phase. A single exception anywhere
        ' ends the handler before any later line runs.
        Try
            ' The list text is used as the file name exactly as shown, with nothing appended. Each
            ' entry in lstJobEdit must therefore be the full name of a file in the Job folder,
            ' extension included.
            mySR = New System.IO.StreamReader(Data_Dir & "\Job\" & lstJobEdit.SelectedItem.ToString)
            ' Only slot 167 is cleared before reading, so a job file without a Tonnage_Mode line
            ' shows an empty tonnage mode instead of the earlier job's. Slots 0 to 166 are not
            ' cleared: a key missing from this file leaves whatever the slot already held, such as
            ' the value from the job selected before. The array must have an index 167, or this
            ' line throws into the Catch.
            Edit_Setpoints(167) = ""
            ' EndOfStream is checked before each read. An empty file skips the loop entirely, and
            ' the controls are then filled from Edit_Setpoints as it already stands, with slot 167
            ' empty.
            Do Until mySR.EndOfStream
                ' ReadLine strips the line ending but keeps surrounding spaces. A line such as "
                ' Name=X" yields the key " Name", which matches no case below.
                SRead = mySR.ReadLine
                ' Each line is split at its first "=" only, so a value that itself contains "="
                ' is kept whole. For example, "Description=a=b" stores "a=b".
                ' A line with no "=" gives a one-element array; if that line exactly equals a key
                ' such as "Name", reading V(1) throws, and the Catch below skips the rest of the
                ' file and all text box updates.
                V = SRead.Split(New Char() {"="c}, 2)
                ' Keys are matched exactly and, unless Option Compare Text is in force,
                ' case-sensitively. An unknown key, a blank line, or a line with no "=" that is
                ' not itself a key falls through without touching any slot. When a key appears
                ' more than once, each occurrence overwrites its slot, so the last one in the file
                ' is kept.
                Select Case V(0)
                    ' Slots 0 to 2 hold the job number, name and description, which are copied to
                    ' the three header boxes after the loop.
                    Case "Number"
                        Edit_Setpoints(0) = V(1)
                        j += 1
                    Case "Name"
                        Edit_Setpoints(1) = V(1)
                        j += 1
                    Case "Description"
                        Edit_Setpoints(2) = V(1)
                        j += 1
                    ' Slots 3 to 32 are six blocks of five per-channel values for channels 0 to 4,
                    ' in the order HighSet, LowSet, HighPer, LowPer, Benchmark, Reverse. The slot
                    ' is 3 + 5 × block + channel, counting blocks from 0. For example, Reverse_2
                    ' is block 5, giving 3 + 25 + 2 = 30.
                    Case "HighSet_0"
                        Edit_Setpoints(3) = V(1)
                        j += 1
                    Case "HighSet_1"
                        Edit_Setpoints(4) = V(1)
                        j += 1
                    Case "HighSet_2"
                        Edit_Setpoints(5) = V(1)
                        j += 1
                    Case "HighSet_3"
                        Edit_Setpoints(6) = V(1)
                        j += 1
                    Case "HighSet_4"
                        Edit_Setpoints(7) = V(1)
                        j += 1
                    ' LowSet is block 1, so LowSet_0 lands at 3 + 5 + 0 = 8.
                    Case "LowSet_0"
                        Edit_Setpoints(8) = V(1)
                        j += 1
                    Case "LowSet_1"
                        Edit_Setpoints(9) = V(1)
                        j += 1
                    Case "LowSet_2"
                        Edit_Setpoints(10) = V(1)
                        j += 1
                    Case "LowSet_3"
                        Edit_Setpoints(11) = V(1)
                        j += 1
                    Case "LowSet_4"
                        Edit_Setpoints(12) = V(1)
                        j += 1
                    Case "HighPer_0"
                        Edit_Setpoints(13) = V(1)
                        j += 1
                    Case "HighPer_1"
                        Edit_Setpoints(14) = V(1)
                        j += 1
                    Case "HighPer_2"
                        Edit_Setpoints(15) = V(1)
                        j += 1
                    Case "HighPer_3"
                        Edit_Setpoints(16) = V(1)
                        j += 1
                    Case "HighPer_4"
                        Edit_Setpoints(17) = V(1)
                        j += 1
                    Case "LowPer_0"
                        Edit_Setpoints(18) = V(1)
                        j += 1
                    Case "LowPer_1"
                        Edit_Setpoints(19) = V(1)
                        j += 1
                    Case "LowPer_2"
                        Edit_Setpoints(20) = V(1)
                        j += 1
                    Case "LowPer_3"
                        Edit_Setpoints(21) = V(1)
                        j += 1
                    Case "LowPer_4"
                        Edit_Setpoints(22) = V(1)
                        j += 1
                    ' Benchmark is block 4, so Benchmark_3 lands at 3 + 20 + 3 = 26.
                    Case "Benchmark_0"
                        Edit_Setpoints(23) = V(1)
                        j += 1
                    Case "Benchmark_1"
                        Edit_Setpoints(24) = V(1)
                        j += 1
                    Case "Benchmark_2"
                        Edit_Setpoints(25) = V(1)
                        j += 1
                    Case "Benchmark_3"
                        Edit_Setpoints(26) = V(1)
                        j += 1
                    Case "Benchmark_4"
                        Edit_Setpoints(27) = V(1)
                        j += 1
                    ' Reverse is block 5 and closes the first channel bank at slot 32.
                    Case "Reverse_0"
                        Edit_Setpoints(28) = V(1)
                        j += 1
                    Case "Reverse_1"
                        Edit_Setpoints(29) = V(1)
                        j += 1
                    Case "Reverse_2"
                        Edit_Setpoints(30) = V(1)
                        j += 1
                    Case "Reverse_3"
                        Edit_Setpoints(31) = V(1)
                        j += 1
                    Case "Reverse_4"
                        Edit_Setpoints(32) = V(1)
                        j += 1
                    ' Slots 33 to 36 hold one stop degree for each of zones 1 to 4; there is no
                    ' stop degree key for zone 5. These four slots feed the txte_pos boxes and,
                    ' with more than four channels, the txte_pos_Inner boxes as well.
                    Case "Zone_1_Stop_Degree"
                        Edit_Setpoints(33) = V(1)
                        j += 1
                    Case "Zone_2_Stop_Degree"
                        Edit_Setpoints(34) = V(1)
                        j += 1
                    Case "Zone_3_Stop_Degree"
                        Edit_Setpoints(35) = V(1)
                        j += 1
                    Case "Zone_4_Stop_Degree"
                        Edit_Setpoints(36) = V(1)
                        j += 1
                    ' Slots 37 to 86 cover zones 1 to 5 for channels 0 to 4, ten slots per zone:
                    ' five High values followed by five Low values. A High slot is 37 + 10 × (zone
                    ' − 1) + channel, and a Low slot is 5 more. For example, Zone_3_Ch2_Low is 37
                    ' + 20 + 5 + 2 = 64.
                    Case "Zone_1_Ch0_High"
                        Edit_Setpoints(37) = V(1)
                        j += 1
                    Case "Zone_1_Ch1_High"
                        Edit_Setpoints(38) = V(1)
                        j += 1
                    Case "Zone_1_Ch2_High"
                        Edit_Setpoints(39) = V(1)
                        j += 1
                    Case "Zone_1_Ch3_High"
                        Edit_Setpoints(40) = V(1)
                        j += 1
                    Case "Zone_1_Ch4_High"
                        Edit_Setpoints(41) = V(1)
                        j += 1
                    ' Zone 1 Low values follow its High values, so Zone_1_Ch0_Low is 37 + 0 + 5 +
                    ' 0 = 42.
                    Case "Zone_1_Ch0_Low"
                        Edit_Setpoints(42) = V(1)
                        j += 1
                    Case "Zone_1_Ch1_Low"
                        Edit_Setpoints(43) = V(1)
                        j += 1
                    Case "Zone_1_Ch2_Low"
                        Edit_Setpoints(44) = V(1)
                        j += 1
                    Case "Zone_1_Ch3_Low"
                        Edit_Setpoints(45) = V(1)
                        j += 1
                    Case "Zone_1_Ch4_Low"
                        Edit_Setpoints(46) = V(1)
                        j += 1
                    ' Zone 2 starts ten slots after zone 1, at 37 + 10 = 47.
                    Case "Zone_2_Ch0_High"
                        Edit_Setpoints(47) = V(1)
                        j += 1
                    Case "Zone_2_Ch1_High"
                        Edit_Setpoints(48) = V(1)
                        j += 1
                    Case "Zone_2_Ch2_High"
                        Edit_Setpoints(49) = V(1)
                        j += 1
                    Case "Zone_2_Ch3_High"
                        Edit_Setpoints(50) = V(1)
                        j += 1
                    Case "Zone_2_Ch4_High"
                        Edit_Setpoints(51) = V(1)
                        j += 1
                    Case "Zone_2_Ch0_Low"
                        Edit_Setpoints(52) = V(1)
                        j += 1
                    Case "Zone_2_Ch1_Low"
                        Edit_Setpoints(53) = V(1)
                        j += 1
                    Case "Zone_2_Ch2_Low"
                        Edit_Setpoints(54) = V(1)
                        j += 1
                    Case "Zone_2_Ch3_Low"
                        Edit_Setpoints(55) = V(1)
                        j += 1
                    Case "Zone_2_Ch4_Low"
                        Edit_Setpoints(56) = V(1)
                        j += 1
                    Case "Zone_3_Ch0_High"
                        Edit_Setpoints(57) = V(1)
                        j += 1
                    Case "Zone_3_Ch1_High"
                        Edit_Setpoints(58) = V(1)
                        j += 1
                    Case "Zone_3_Ch2_High"
                        Edit_Setpoints(59) = V(1)
                        j += 1
                    Case "Zone_3_Ch3_High"
                        Edit_Setpoints(60) = V(1)
                        j += 1
                    Case "Zone_3_Ch4_High"
                        Edit_Setpoints(61) = V(1)
                        j += 1
                    Case "Zone_3_Ch0_Low"
                        Edit_Setpoints(62) = V(1)
                        j += 1
                    Case "Zone_3_Ch1_Low"
                        Edit_Setpoints(63) = V(1)
                        j += 1
                    Case "Zone_3_Ch2_Low"
                        Edit_Setpoints(64) = V(1)
                        j += 1
                    Case "Zone_3_Ch3_Low"
                        Edit_Setpoints(65) = V(1)
                        j += 1
                    Case "Zone_3_Ch4_Low"
                        Edit_Setpoints(66) = V(1)
                        j += 1
                    Case "Zone_4_Ch0_High"
                        Edit_Setpoints(67) = V(1)
                        j += 1
                    Case "Zone_4_Ch1_High"
                        Edit_Setpoints(68) = V(1)
                        j += 1
                    Case "Zone_4_Ch2_High"
                        Edit_Setpoints(69) = V(1)
                        j += 1
                    Case "Zone_4_Ch3_High"
                        Edit_Setpoints(70) = V(1)
                        j += 1
                    Case "Zone_4_Ch4_High"
                        Edit_Setpoints(71) = V(1)
                        j += 1
                    Case "Zone_4_Ch0_Low"
                        Edit_Setpoints(72) = V(1)
                        j += 1
                    Case "Zone_4_Ch1_Low"
                        Edit_Setpoints(73) = V(1)
                        j += 1
                    Case "Zone_4_Ch2_Low"
                        Edit_Setpoints(74) = V(1)
                        j += 1
                    Case "Zone_4_Ch3_Low"
                        Edit_Setpoints(75) = V(1)
                        j += 1
                    Case "Zone_4_Ch4_Low"
                        Edit_Setpoints(76) = V(1)
                        j += 1
                    ' Zone 5 is the last zone in this layout. Its Ch4 Low value at slot 86 ends
                    ' the zone slots for channels 0 to 4.
                    Case "Zone_5_Ch0_High"
                        Edit_Setpoints(77) = V(1)
                        j += 1
                    Case "Zone_5_Ch1_High"
                        Edit_Setpoints(78) = V(1)
                        j += 1
                    Case "Zone_5_Ch2_High"
                        Edit_Setpoints(79) = V(1)
                        j += 1
                    Case "Zone_5_Ch3_High"
                        Edit_Setpoints(80) = V(1)
                        j += 1
                    Case "Zone_5_Ch4_High"
                        Edit_Setpoints(81) = V(1)
                        j += 1
                    Case "Zone_5_Ch0_Low"
                        Edit_Setpoints(82) = V(1)
                        j += 1
                    Case "Zone_5_Ch1_Low"
                        Edit_Setpoints(83) = V(1)
                        j += 1
                    Case "Zone_5_Ch2_Low"
                        Edit_Setpoints(84) = V(1)
                        j += 1
                    Case "Zone_5_Ch3_Low"
                        Edit_Setpoints(85) = V(1)
                        j += 1
                    Case "Zone_5_Ch4_Low"
                        Edit_Setpoints(86) = V(1)
                        j += 1
                    ' Slots 87 to 116 repeat the six-block layout for channels 5 to 9, using slot
                    ' = 87 + 5 × block + (channel − 5). For example, Benchmark_7 is block 4,
                    ' giving 87 + 20 + 2 = 109. These keys are parsed whatever the value of
                    ' iNum_Channels; only the display step depends on it.
                    Case "HighSet_5"
                        Edit_Setpoints(87) = V(1)
                        j = j + 1
                    Case "HighSet_6"
                        Edit_Setpoints(88) = V(1)
                        j = j + 1
                    Case "HighSet_7"
                        Edit_Setpoints(89) = V(1)
                        j = j + 1
                    Case "HighSet_8"
                        Edit_Setpoints(90) = V(1)
                        j += 1
                    Case "HighSet_9"
                        Edit_Setpoints(91) = V(1)
                        j += 1
                    Case "LowSet_5"
                        Edit_Setpoints(92) = V(1)
                        j += 1
                    Case "LowSet_6"
                        Edit_Setpoints(93) = V(1)
                        j += 1
                    Case "LowSet_7"
                        Edit_Setpoints(94) = V(1)
                        j += 1
                    Case "LowSet_8"
                        Edit_Setpoints(95) = V(1)
                        j += 1
                    Case "LowSet_9"
                        Edit_Setpoints(96) = V(1)
                        j += 1
                    ' HighPer is block 2, so HighPer_5 lands at 87 + 10 + 0 = 97.
                    Case "HighPer_5"
                        Edit_Setpoints(97) = V(1)
                        j += 1
                    Case "HighPer_6"
                        Edit_Setpoints(98) = V(1)
                        j += 1
                    Case "HighPer_7"
                        Edit_Setpoints(99) = V(1)
                        j += 1
                    Case "HighPer_8"
                        Edit_Setpoints(100) = V(1)
                        j += 1
                    Case "HighPer_9"
                        Edit_Setpoints(101) = V(1)
                        j += 1
                    Case "LowPer_5"
                        Edit_Setpoints(102) = V(1)
                        j += 1
                    Case "LowPer_6"
                        Edit_Setpoints(103) = V(1)
                        j += 1
                    Case "LowPer_7"
                        Edit_Setpoints(104) = V(1)
                        j += 1
                    Case "LowPer_8"
                        Edit_Setpoints(105) = V(1)
                        j += 1
                    Case "LowPer_9"
                        Edit_Setpoints(106) = V(1)
                        j += 1
                    Case "Benchmark_5"
                        Edit_Setpoints(107) = V(1)
                        j += 1
                    Case "Benchmark_6"
                        Edit_Setpoints(108) = V(1)
                        j += 1
                    Case "Benchmark_7"
                        Edit_Setpoints(109) = V(1)
                        j += 1
                    Case "Benchmark_8"
                        Edit_Setpoints(110) = V(1)
                        j += 1
                    Case "Benchmark_9"
                        Edit_Setpoints(111) = V(1)
                        j += 1
                    Case "Reverse_5"
                        Edit_Setpoints(112) = V(1)
                        j += 1
                    Case "Reverse_6"
                        Edit_Setpoints(113) = V(1)
                        j += 1
                    Case "Reverse_7"
                        Edit_Setpoints(114) = V(1)
                        j += 1
                    Case "Reverse_8"
                        Edit_Setpoints(115) = V(1)
                        j += 1
                    Case "Reverse_9"
                        Edit_Setpoints(116) = V(1)
                        j += 1
                    ' Slots 117 to 166 repeat the zone layout for channels 5 to 9. A High slot is
                    ' 117 + 10 × (zone − 1) + (channel − 5), and a Low slot is 5 more. For
                    ' example, Zone_4_Ch8_Low is 117 + 30 + 5 + 3 = 155.
                    Case "Zone_1_Ch5_High"
                        Edit_Setpoints(117) = V(1)
                        j += 1
                    Case "Zone_1_Ch6_High"
                        Edit_Setpoints(118) = V(1)
                        j += 1
                    Case "Zone_1_Ch7_High"
                        Edit_Setpoints(119) = V(1)
                        j += 1
                    Case "Zone_1_Ch8_High"
                        Edit_Setpoints(120) = V(1)
                        j += 1
                    Case "Zone_1_Ch9_High"
                        Edit_Setpoints(121) = V(1)
                        j += 1
                    Case "Zone_1_Ch5_Low"
                        Edit_Setpoints(122) = V(1)
                        j += 1
                    Case "Zone_1_Ch6_Low"
                        Edit_Setpoints(123) = V(1)
                        j += 1
                    Case "Zone_1_Ch7_Low"
                        Edit_Setpoints(124) = V(1)
                        j += 1
                    Case "Zone_1_Ch8_Low"
                        Edit_Setpoints(125) = V(1)
                        j += 1
                    Case "Zone_1_Ch9_Low"
                        Edit_Setpoints(126) = V(1)
                        j += 1
                    Case "Zone_2_Ch5_High"
                        Edit_Setpoints(127) = V(1)
                        j += 1
                    Case "Zone_2_Ch6_High"
                        Edit_Setpoints(128) = V(1)
                        j += 1
                    Case "Zone_2_Ch7_High"
                        Edit_Setpoints(129) = V(1)
                        j += 1
                    Case "Zone_2_Ch8_High"
                        Edit_Setpoints(130) = V(1)
                        j += 1
                    Case "Zone_2_Ch9_High"
                        Edit_Setpoints(131) = V(1)
                        j += 1
                    Case "Zone_2_Ch5_Low"
                        Edit_Setpoints(132) = V(1)
                        j += 1
                    Case "Zone_2_Ch6_Low"
                        Edit_Setpoints(133) = V(1)
                        j += 1
                    Case "Zone_2_Ch7_Low"
                        Edit_Setpoints(134) = V(1)
                        j += 1
                    Case "Zone_2_Ch8_Low"
                        Edit_Setpoints(135) = V(1)
                        j += 1
                    Case "Zone_2_Ch9_Low"
                        Edit_Setpoints(136) = V(1)
                        j += 1
                    Case "Zone_3_Ch5_High"
                        Edit_Setpoints(137) = V(1)
                        j += 1
                    Case "Zone_3_Ch6_High"
                        Edit_Setpoints(138) = V(1)
                        j += 1
                    Case "Zone_3_Ch7_High"
                        Edit_Setpoints(139) = V(1)
                        j += 1
                    Case "Zone_3_Ch8_High"
                        Edit_Setpoints(140) = V(1)
                        j += 1
                    Case "Zone_3_Ch9_High"
                        Edit_Setpoints(141) = V(1)
                        j += 1
                    Case "Zone_3_Ch5_Low"
                        Edit_Setpoints(142) = V(1)
                        j += 1
                    Case "Zone_3_Ch6_Low"
                        Edit_Setpoints(143) = V(1)
                        j += 1
                    Case "Zone_3_Ch7_Low"
                        Edit_Setpoints(144) = V(1)
                        j += 1
                    Case "Zone_3_Ch8_Low"
                        Edit_Setpoints(145) = V(1)
                        j += 1
                    Case "Zone_3_Ch9_Low"
                        Edit_Setpoints(146) = V(1)
                        j += 1
                    Case "Zone_4_Ch5_High"
                        Edit_Setpoints(147) = V(1)
                        j += 1
                    Case "Zone_4_Ch6_High"
                        Edit_Setpoints(148) = V(1)
                        j += 1
                    Case "Zone_4_Ch7_High"
                        Edit_Setpoints(149) = V(1)
                        j += 1
                    Case "Zone_4_Ch8_High"
                        Edit_Setpoints(150) = V(1)
                        j += 1
                    Case "Zone_4_Ch9_High"
                        Edit_Setpoints(151) = V(1)
                        j += 1
                    Case "Zone_4_Ch5_Low"
                        Edit_Setpoints(152) = V(1)
                        j += 1
                    Case "Zone_4_Ch6_Low"
                        Edit_Setpoints(153) = V(1)
                        j += 1
                    Case "Zone_4_Ch7_Low"
                        Edit_Setpoints(154) = V(1)
                        j += 1
                    Case "Zone_4_Ch8_Low"
                        Edit_Setpoints(155) = V(1)
                        j += 1
                    Case "Zone_4_Ch9_Low"
                        Edit_Setpoints(156) = V(1)
                        j += 1
                    ' Zone 5 for channels 5 to 9 starts at 117 + 40 = 157 and ends at slot 166.
                    Case "Zone_5_Ch5_High"
                        Edit_Setpoints(157) = V(1)
                        j += 1
                    Case "Zone_5_Ch6_High"
                        Edit_Setpoints(158) = V(1)
                        j += 1
                    Case "Zone_5_Ch7_High"
                        Edit_Setpoints(159) = V(1)
                        j += 1
                    Case "Zone_5_Ch8_High"
                        Edit_Setpoints(160) = V(1)
                        j += 1
                    Case "Zone_5_Ch9_High"
                        Edit_Setpoints(161) = V(1)
                        j += 1
                    Case "Zone_5_Ch5_Low"
                        Edit_Setpoints(162) = V(1)
                        j += 1
                    Case "Zone_5_Ch6_Low"
                        Edit_Setpoints(163) = V(1)
                        j += 1
                    Case "Zone_5_Ch7_Low"
                        Edit_Setpoints(164) = V(1)
                        j += 1
                    Case "Zone_5_Ch8_Low"
                        Edit_Setpoints(165) = V(1)
                        j += 1
                    Case "Zone_5_Ch9_Low"
                        Edit_Setpoints(166) = V(1)
                        j += 1
                    ' Tonnage_Mode goes to slot 167, the only slot reset before the loop.
                    Case "Tonnage_Mode"
                        Edit_Setpoints(167) = V(1)
                        j += 1
                End Select

            Loop


            ' Display starts only after the file has been read to its end. The boxes therefore get
            ' the final value of each slot, including values kept from earlier loads for keys this
            ' file lacked. Text is assigned as stored, with no number parsing or range check here.
            txte_jobnumber.Text = Edit_Setpoints(0)
            txte_name.Text = Edit_Setpoints(1)
            txte_description.Text = Edit_Setpoints(2)
            ' Slot 167 was set before the loop, so this is either the file's Tonnage_Mode value or
            ' an empty string.
            cbe_TonMode.Text = Edit_Setpoints(167)
            ' Channel boxes follow the slot layout in order: hs, ls, hper, lper, bench, then rs,
            ' for channels 0 to 4, using slots 3 to 32.
            txte_hs_0.Text = Edit_Setpoints(3)
            txte_hs_1.Text = Edit_Setpoints(4)
            txte_hs_2.Text = Edit_Setpoints(5)
            txte_hs_3.Text = Edit_Setpoints(6)
            txte_hs_4.Text = Edit_Setpoints(7)
            txte_ls_0.Text = Edit_Setpoints(8)
            txte_ls_1.Text = Edit_Setpoints(9)
            txte_ls_2.Text = Edit_Setpoints(10)
            txte_ls_3.Text = Edit_Setpoints(11)
            txte_ls_4.Text = Edit_Setpoints(12)
            txte_hper_0.Text = Edit_Setpoints(13)
            txte_hper_1.Text = Edit_Setpoints(14)
            txte_hper_2.Text = Edit_Setpoints(15)
            txte_hper_3.Text = Edit_Setpoints(16)
            txte_hper_4.Text = Edit_Setpoints(17)
            txte_lper_0.Text = Edit_Setpoints(18)
            txte_lper_1.Text = Edit_Setpoints(19)
            txte_lper_2.Text = Edit_Setpoints(20)
            txte_lper_3.Text = Edit_Setpoints(21)
            txte_lper_4.Text = Edit_Setpoints(22)
            txte_bench_0.Text = Edit_Setpoints(23)
            txte_bench_1.Text = Edit_Setpoints(24)
            txte_bench_2.Text = Edit_Setpoints(25)
            txte_bench_3.Text = Edit_Setpoints(26)
            txte_bench_4.Text = Edit_Setpoints(27)
            txte_rs_0.Text = Edit_Setpoints(28)
            txte_rs_1.Text = Edit_Setpoints(29)
            txte_rs_2.Text = Edit_Setpoints(30)
            txte_rs_3.Text = Edit_Setpoints(31)
            txte_rs_4.Text = Edit_Setpoints(32)
            ' The four stop degree slots fill txte_pos1 to txte_pos4. The same slots are copied
            ' again to the inner position boxes inside the channel check below.
            txte_pos1.Text = Edit_Setpoints(33)
            txte_pos2.Text = Edit_Setpoints(34)
            txte_pos3.Text = Edit_Setpoints(35)
            txte_pos4.Text = Edit_Setpoints(36)
            ' Zone boxes are named by zone, h or l, and channel, and take slots 37 to 86 in the
            ' same order the parse used.
            txte_z1_h_0.Text = Edit_Setpoints(37)
            txte_z1_h_1.Text = Edit_Setpoints(38)
            txte_z1_h_2.Text = Edit_Setpoints(39)
            txte_z1_h_3.Text = Edit_Setpoints(40)
            txte_z1_h_4.Text = Edit_Setpoints(41)
            txte_z1_l_0.Text = Edit_Setpoints(42)
            txte_z1_l_1.Text = Edit_Setpoints(43)
            txte_z1_l_2.Text = Edit_Setpoints(44)
            txte_z1_l_3.Text = Edit_Setpoints(45)
            txte_z1_l_4.Text = Edit_Setpoints(46)
            txte_z2_h_0.Text = Edit_Setpoints(47)
            txte_z2_h_1.Text = Edit_Setpoints(48)
            txte_z2_h_2.Text = Edit_Setpoints(49)
            txte_z2_h_3.Text = Edit_Setpoints(50)
            txte_z2_h_4.Text = Edit_Setpoints(51)
            txte_z2_l_0.Text = Edit_Setpoints(52)
            txte_z2_l_1.Text = Edit_Setpoints(53)
            txte_z2_l_2.Text = Edit_Setpoints(54)
            txte_z2_l_3.Text = Edit_Setpoints(55)
            txte_z2_l_4.Text = Edit_Setpoints(56)
            txte_z3_h_0.Text = Edit_Setpoints(57)
            txte_z3_h_1.Text = Edit_Setpoints(58)
            txte_z3_h_2.Text = Edit_Setpoints(59)
            txte_z3_h_3.Text = Edit_Setpoints(60)
            txte_z3_h_4.Text = Edit_Setpoints(61)
            txte_z3_l_0.Text = Edit_Setpoints(62)
            txte_z3_l_1.Text = Edit_Setpoints(63)
            txte_z3_l_2.Text = Edit_Setpoints(64)
            txte_z3_l_3.Text = Edit_Setpoints(65)
            txte_z3_l_4.Text = Edit_Setpoints(66)
            txte_z4_h_0.Text = Edit_Setpoints(67)
            txte_z4_h_1.Text = Edit_Setpoints(68)
            txte_z4_h_2.Text = Edit_Setpoints(69)
            txte_z4_h_3.Text = Edit_Setpoints(70)
            txte_z4_h_4.Text = Edit_Setpoints(71)
            txte_z4_l_0.Text = Edit_Setpoints(72)
            txte_z4_l_1.Text = Edit_Setpoints(73)
            txte_z4_l_2.Text = Edit_Setpoints(74)
            txte_z4_l_3.Text = Edit_Setpoints(75)
            txte_z4_l_4.Text = Edit_Setpoints(76)
            txte_z5_h_0.Text = Edit_Setpoints(77)
            txte_z5_h_1.Text = Edit_Setpoints(78)
            txte_z5_h_2.Text = Edit_Setpoints(79)
            txte_z5_h_3.Text = Edit_Setpoints(80)
            txte_z5_h_4.Text = Edit_Setpoints(81)
            txte_z5_l_0.Text = Edit_Setpoints(82)
            txte_z5_l_1.Text = Edit_Setpoints(83)
            txte_z5_l_2.Text = Edit_Setpoints(84)
            txte_z5_l_3.Text = Edit_Setpoints(85)
            txte_z5_l_4.Text = Edit_Setpoints(86)

            ' With iNum_Channels at 4 or less, slots 87 to 166 are still filled from the file, but
            ' their boxes and the inner position boxes are not assigned. Those boxes keep whatever
            ' text they held before.
            If iNum_Channels > 4 Then
                ' Channels 5 to 9 map to slots 87 to 116 in the same hs, ls, hper, lper, bench, rs
                ' order as channels 0 to 4.
                txte_hs_5.Text = Edit_Setpoints(87)
                txte_hs_6.Text = Edit_Setpoints(88)
                txte_hs_7.Text = Edit_Setpoints(89)
                txte_hs_8.Text = Edit_Setpoints(90)
                txte_hs_9.Text = Edit_Setpoints(91)
                txte_ls_5.Text = Edit_Setpoints(92)
                txte_ls_6.Text = Edit_Setpoints(93)
                txte_ls_7.Text = Edit_Setpoints(94)
                txte_ls_8.Text = Edit_Setpoints(95)
                txte_ls_9.Text = Edit_Setpoints(96)
                txte_hper_5.Text = Edit_Setpoints(97)
                txte_hper_6.Text = Edit_Setpoints(98)
                txte_hper_7.Text = Edit_Setpoints(99)
                txte_hper_8.Text = Edit_Setpoints(100)
                txte_hper_9.Text = Edit_Setpoints(101)
                txte_lper_5.Text = Edit_Setpoints(102)
                txte_lper_6.Text = Edit_Setpoints(103)
                txte_lper_7.Text = Edit_Setpoints(104)
                txte_lper_8.Text = Edit_Setpoints(105)
                txte_lper_9.Text = Edit_Setpoints(106)
                txte_bench_5.Text = Edit_Setpoints(107)
                txte_bench_6.Text = Edit_Setpoints(108)
                txte_bench_7.Text = Edit_Setpoints(109)
                txte_bench_8.Text = Edit_Setpoints(110)
                txte_bench_9.Text = Edit_Setpoints(111)
                txte_rs_5.Text = Edit_Setpoints(112)
                txte_rs_6.Text = Edit_Setpoints(113)
                txte_rs_7.Text = Edit_Setpoints(114)
                txte_rs_8.Text = Edit_Setpoints(115)
                txte_rs_9.Text = Edit_Setpoints(116)
                ' Zone boxes for channels 5 to 9 take slots 117 to 166 zone by zone, High before
                ' Low.
                txte_z1_h_5.Text = Edit_Setpoints(117)
                txte_z1_h_6.Text = Edit_Setpoints(118)
                txte_z1_h_7.Text = Edit_Setpoints(119)
                txte_z1_h_8.Text = Edit_Setpoints(120)
                txte_z1_h_9.Text = Edit_Setpoints(121)
                txte_z1_l_5.Text = Edit_Setpoints(122)
                txte_z1_l_6.Text = Edit_Setpoints(123)
                txte_z1_l_7.Text = Edit_Setpoints(124)
                txte_z1_l_8.Text = Edit_Setpoints(125)
                txte_z1_l_9.Text = Edit_Setpoints(126)
                txte_z2_h_5.Text = Edit_Setpoints(127)
                txte_z2_h_6.Text = Edit_Setpoints(128)
                txte_z2_h_7.Text = Edit_Setpoints(129)
                txte_z2_h_8.Text = Edit_Setpoints(130)
                txte_z2_h_9.Text = Edit_Setpoints(131)
                txte_z2_l_5.Text = Edit_Setpoints(132)
                txte_z2_l_6.Text = Edit_Setpoints(133)
                txte_z2_l_7.Text = Edit_Setpoints(134)
                txte_z2_l_8.Text = Edit_Setpoints(135)
                txte_z2_l_9.Text = Edit_Setpoints(136)
                txte_z3_h_5.Text = Edit_Setpoints(137)
                txte_z3_h_6.Text = Edit_Setpoints(138)
                txte_z3_h_7.Text = Edit_Setpoints(139)
                txte_z3_h_8.Text = Edit_Setpoints(140)
                txte_z3_h_9.Text = Edit_Setpoints(141)
                txte_z3_l_5.Text = Edit_Setpoints(142)
                txte_z3_l_6.Text = Edit_Setpoints(143)
                txte_z3_l_7.Text = Edit_Setpoints(144)
                txte_z3_l_8.Text = Edit_Setpoints(145)
                txte_z3_l_9.Text = Edit_Setpoints(146)
                txte_z4_h_5.Text = Edit_Setpoints(147)
                txte_z4_h_6.Text = Edit_Setpoints(148)
                txte_z4_h_7.Text = Edit_Setpoints(149)
                txte_z4_h_8.Text = Edit_Setpoints(150)
                txte_z4_h_9.Text = Edit_Setpoints(151)
                txte_z4_l_5.Text = Edit_Setpoints(152)
                txte_z4_l_6.Text = Edit_Setpoints(153)
                txte_z4_l_7.Text = Edit_Setpoints(154)
                txte_z4_l_8.Text = Edit_Setpoints(155)
                txte_z4_l_9.Text = Edit_Setpoints(156)
                txte_z5_h_5.Text = Edit_Setpoints(157)
                txte_z5_h_6.Text = Edit_Setpoints(158)
                txte_z5_h_7.Text = Edit_Setpoints(159)
                txte_z5_h_8.Text = Edit_Setpoints(160)
                txte_z5_h_9.Text = Edit_Setpoints(161)
                txte_z5_l_5.Text = Edit_Setpoints(162)
                txte_z5_l_6.Text = Edit_Setpoints(163)
                txte_z5_l_7.Text = Edit_Setpoints(164)
                txte_z5_l_8.Text = Edit_Setpoints(165)
                txte_z5_l_9.Text = Edit_Setpoints(166)
                ' The inner position boxes show the same stop degree slots 33 to 36 as txte_pos1
                ' to txte_pos4; the file has no separate keys for them.
                txte_pos1_Inner.Text = Edit_Setpoints(33)
                txte_pos2_Inner.Text = Edit_Setpoints(34)
                txte_pos3_Inner.Text = Edit_Setpoints(35)
                txte_pos4_Inner.Text = Edit_Setpoints(36)
            End If
        Catch ex As Exception
            ' Any failure ends up here: opening the file, indexing V(1), or writing a slot or a
            ' control. Only the message is shown, and the handler returns normally. Slots written
            ' before the failure stay changed in Edit_Setpoints even though no control was
            ' updated.
            MsgBox(ex.Message)
        Finally
            ' Runs on success and on failure, so the file handle is released either way. The
            ' Nothing check covers the case where the StreamReader constructor itself threw.
            If mySR IsNot Nothing Then mySR.Close()
        End Try
    End Sub
End Class
