Imports System.IO

Partial Module Global_Functions

    '************************************************************************************
    'Name:	                Load_Existing_Job
    'Inputs:	            
    'Outputs:	            
    'Description: 	        Parses the values stored in a .dat file located in "Job" folder
    '                       into program setpoints.
    'Change History:	    7.1.0.2		(1/28/16)   -   Populated comment block.
    '************************************************************************************
    Sub Load_Existing_Job(ByVal Job_Lookup As String)
        ' Copies each recognised key's value into its fixed slot of Job_Setpoints. No range or
        ' format check is made, so the text after the "=" is stored as written.
        Dim Job_File_Reader As StreamReader
        ' Holds one raw line of the file per pass of the loop; each pass overwrites it, so nothing
        ' from an earlier line carries into the next one.
        Dim file_line As String
        ' Declared As Object, so params(0) and params(1) are looked up at run time through late
        ' binding rather than as a typed String array. Each key comparison below is also made that
        ' way, against the string produced by Split.
        Dim params As Object
        ' Counts the lines that matched a known key, one per matching branch. A repeated key
        ' counts each time it appears. For example, a file holding Number twice and Name once ends
        ' with a count of 3, even though only slots 0 and 1 changed.
        Dim Job_Rec_Num As Integer

        ' The file is opened before the Try, so a bad path or missing file throws straight to the
        ' caller: no message box appears and the Finally below does not run. The path is
        ' Data_Dir\Job\<Job_Lookup>.dat, so Job_Lookup is the bare job name without extension.
        Job_File_Reader = New StreamReader(Data_Dir & "\Job\" & Job_Lookup & ".dat")
        ' Gives the line buffer a defined starting value before the loop. The loop assigns it
        ' again before any use, so an empty file leaves it at this value.
        file_line = ""
        ' The count is local and starts at zero on every call, so it covers only the file being
        ' read now and never adds onto a previous load.
        Job_Rec_Num = 0

        ' Slot 199 takes the lookup name before any line is read, so it changes even when the file
        ' is empty or a line fails.
        Job_Setpoints(199) = Job_Lookup

        ' The Try covers the read loop, the log and monitor messages, the three text box updates
        ' and the Write_Current_Job_INI call. A failure in any of these steps gets the same
        ' message box titled Load_Existing_Job() and the same rethrow, not only a failure while
        ' parsing.
        Try
            ' An empty file skips the loop entirely, yet the job is still logged, shown and
            ' recorded using whatever slots 0 to 2 already held.
            Do Until Job_File_Reader.EndOfStream

                ' ReadLine returns the line without its terminator, whether that is CR LF, LF or
                ' CR alone. Spaces inside the line, including trailing ones, stay in place. For
                ' example, "Name=Press A " stores "Press A " with its trailing space, and a line
                ' like "Name = X" has the key "Name " with a space, which matches nothing.
                file_line = Job_File_Reader.ReadLine()

                ' Split breaks the line at the first "=" only, so a value may itself contain "=".
                ' A line with no "=" gives a one-element array. That is skipped
                ' if the key is unknown, but a known key then throws on params(1), and the catch
                ' below ends the load.
                params = file_line.Split(New Char() {"="c}, 2)

                ' A key must match with no spaces around the "=", or the line is ignored; blank
                ' lines and unknown keys fall through every branch. A setpoint whose key is absent
                ' from the file is not cleared and keeps the value from the previous job. A
                ' repeated key overwrites the earlier one, so the last occurrence wins.
                If params(0) = "Number" Then
                    ' For the line "Number=1234", Split gives "Number" and "1234", so slot 0
                    ' becomes "1234". For "Number=12=34", the value kept is "12=34".
                    Job_Setpoints(0) = params(1)
                    ' Every matching branch below ends with the same increment, so the count rises
                    ' by exactly one for each recognised line and never for a blank or unknown
                    ' one.
                    Job_Rec_Num += 1

                ElseIf params(0) = "Name" Then
                    ' Slot 1 is one of the three slots copied to the main screen after the loop,
                    ' so the name shown there comes from the last Name line in the file.
                    Job_Setpoints(1) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Description" Then
                    ' A description must fit on one line. Each ReadLine is a separate record, so
                    ' any continuation lines are parsed as keys of their own. Those lines are
                    ' skipped unless their text before the first "=" happens to equal a known key.
                    Job_Setpoints(2) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighSet_0" Then
                    ' Keys HighSet_0 to HighSet_4 take consecutive slots 3 to 7, so the slot is 3
                    ' plus the digit. For example, HighSet_2 goes to slot 5.
                    Job_Setpoints(3) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighSet_1" Then
                    Job_Setpoints(4) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighSet_2" Then
                    Job_Setpoints(5) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighSet_3" Then
                    Job_Setpoints(6) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighSet_4" Then
                    Job_Setpoints(7) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowSet_0" Then
                    ' LowSet_0 to LowSet_4 follow directly at slots 8 to 12, which is 8 plus the
                    ' digit. For example, LowSet_3 goes to slot 11.
                    Job_Setpoints(8) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowSet_1" Then
                    Job_Setpoints(9) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowSet_2" Then
                    Job_Setpoints(10) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowSet_3" Then
                    Job_Setpoints(11) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowSet_4" Then
                    Job_Setpoints(12) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighPer_0" Then
                    ' HighPer_0 to HighPer_4 take slots 13 to 17, continuing the same run of five
                    ' slots per key family.
                    Job_Setpoints(13) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighPer_1" Then
                    Job_Setpoints(14) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighPer_2" Then
                    Job_Setpoints(15) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighPer_3" Then
                    Job_Setpoints(16) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighPer_4" Then
                    Job_Setpoints(17) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowPer_0" Then
                    ' LowPer_0 to LowPer_4 take slots 18 to 22.
                    Job_Setpoints(18) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowPer_1" Then
                    Job_Setpoints(19) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowPer_2" Then
                    Job_Setpoints(20) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowPer_3" Then
                    Job_Setpoints(21) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowPer_4" Then
                    Job_Setpoints(22) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Benchmark_0" Then
                    ' Benchmark_0 to Benchmark_4 take slots 23 to 27.
                    Job_Setpoints(23) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Benchmark_1" Then
                    Job_Setpoints(24) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Benchmark_2" Then
                    Job_Setpoints(25) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Benchmark_3" Then
                    Job_Setpoints(26) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Benchmark_4" Then
                    Job_Setpoints(27) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Reverse_0" Then
                    ' Reverse_0 to Reverse_4 close the first block at slots 28 to 32. Across the
                    ' six families in order HighSet, LowSet, HighPer, LowPer, Benchmark and
                    ' Reverse (numbered 0 to 5), the slot is 3 plus 5 times the family number plus
                    ' the digit. For example, Reverse_4 gives 3 + 25 + 4 = 32.
                    Job_Setpoints(28) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Reverse_1" Then
                    Job_Setpoints(29) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Reverse_2" Then
                    Job_Setpoints(30) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Reverse_3" Then
                    Job_Setpoints(31) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Reverse_4" Then
                    Job_Setpoints(32) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Stop_Degree" Then
                    ' Stop degree keys exist for zones 1 to 4 only, at slots 33 to 36, which is 32
                    ' plus the zone number. A Zone_5_Stop_Degree line matches no branch and is
                    ' ignored.
                    Job_Setpoints(33) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Stop_Degree" Then
                    Job_Setpoints(34) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Stop_Degree" Then
                    Job_Setpoints(35) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Stop_Degree" Then
                    Job_Setpoints(36) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_1_Ch0_High" Then
                    ' Channels 0 to 4 of the five zones fill slots 37 to 86. The slot is 37 plus
                    ' 10 times (zone minus 1), plus 5 for a Low key, plus the channel. For
                    ' example, Zone_3_Ch2_Low gives 37 + 20 + 5 + 2 = 64.
                    Job_Setpoints(37) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch1_High" Then
                    Job_Setpoints(38) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch2_High" Then
                    Job_Setpoints(39) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch3_High" Then
                    Job_Setpoints(40) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch4_High" Then
                    Job_Setpoints(41) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_1_Ch0_Low" Then
                    ' Zone 1 Low keys sit five slots after the matching High keys, at 42 to 46.
                    ' For example, Zone_1_Ch0_High is slot 37 and Zone_1_Ch0_Low is slot 42.
                    Job_Setpoints(42) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch1_Low" Then
                    Job_Setpoints(43) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch2_Low" Then
                    Job_Setpoints(44) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch3_Low" Then
                    Job_Setpoints(45) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch4_Low" Then
                    Job_Setpoints(46) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_2_Ch0_High" Then
                    ' Zone 2 starts ten slots after zone 1, at 47, because each zone uses five
                    ' High and five Low slots.
                    Job_Setpoints(47) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch1_High" Then
                    Job_Setpoints(48) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch2_High" Then
                    Job_Setpoints(49) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch3_High" Then
                    Job_Setpoints(50) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch4_High" Then
                    Job_Setpoints(51) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_2_Ch0_Low" Then
                    ' Zone 2 Low keys take slots 52 to 56.
                    Job_Setpoints(52) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch1_Low" Then
                    Job_Setpoints(53) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch2_Low" Then
                    Job_Setpoints(54) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch3_Low" Then
                    Job_Setpoints(55) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch4_Low" Then
                    Job_Setpoints(56) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch0_High" Then
                    ' Zone 3 High keys take slots 57 to 61, following the same ten-slots-per-zone
                    ' step.
                    Job_Setpoints(57) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch1_High" Then
                    Job_Setpoints(58) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch2_High" Then
                    Job_Setpoints(59) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch3_High" Then
                    Job_Setpoints(60) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch4_High" Then
                    Job_Setpoints(61) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_3_Ch0_Low" Then
                    ' Zone 3 Low keys take slots 62 to 66.
                    Job_Setpoints(62) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch1_Low" Then
                    Job_Setpoints(63) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch2_Low" Then
                    Job_Setpoints(64) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch3_Low" Then
                    Job_Setpoints(65) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch4_Low" Then
                    Job_Setpoints(66) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_4_Ch0_High" Then
                    ' Zone 4 High keys take slots 67 to 71.
                    Job_Setpoints(67) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch1_High" Then
                    Job_Setpoints(68) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch2_High" Then
                    Job_Setpoints(69) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch3_High" Then
                    Job_Setpoints(70) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch4_High" Then
                    Job_Setpoints(71) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch0_Low" Then
                    ' Zone 4 Low keys take slots 72 to 76.
                    Job_Setpoints(72) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch1_Low" Then
                    Job_Setpoints(73) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch2_Low" Then
                    Job_Setpoints(74) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch3_Low" Then
                    Job_Setpoints(75) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch4_Low" Then
                    Job_Setpoints(76) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_5_Ch0_High" Then
                    ' Zone 5 High keys take slots 77 to 81.
                    Job_Setpoints(77) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch1_High" Then
                    Job_Setpoints(78) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch2_High" Then
                    Job_Setpoints(79) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch3_High" Then
                    Job_Setpoints(80) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch4_High" Then
                    Job_Setpoints(81) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_5_Ch0_Low" Then
                    ' Zone 5 Low keys take slots 82 to 86, the last slot of the channel 0 to 4
                    ' table.
                    Job_Setpoints(82) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch1_Low" Then
                    Job_Setpoints(83) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch2_Low" Then
                    Job_Setpoints(84) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch3_Low" Then
                    Job_Setpoints(85) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch4_Low" Then
                    Job_Setpoints(86) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "HighSet_5" Then
                    ' Digits 5 to 9 of the six setpoint families are not placed next to digits 0
                    ' to 4. They have their own block at slots 87 to 116, in the same family
                    ' order. The slot is 87 plus 5 times the family number plus (digit minus 5).
                    ' For example, LowPer_7 is family 3 and gives 87 + 15 + 2 = 104.
                    Job_Setpoints(87) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighSet_6" Then
                    Job_Setpoints(88) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighSet_7" Then
                    Job_Setpoints(89) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighSet_8" Then
                    Job_Setpoints(90) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighSet_9" Then
                    Job_Setpoints(91) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowSet_5" Then
                    ' LowSet_5 to LowSet_9 take slots 92 to 96, five after the HighSet keys of the
                    ' same digits.
                    Job_Setpoints(92) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowSet_6" Then
                    Job_Setpoints(93) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowSet_7" Then
                    Job_Setpoints(94) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowSet_8" Then
                    Job_Setpoints(95) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowSet_9" Then
                    Job_Setpoints(96) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighPer_5" Then
                    ' HighPer_5 to HighPer_9 take slots 97 to 101.
                    Job_Setpoints(97) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighPer_6" Then
                    Job_Setpoints(98) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighPer_7" Then
                    Job_Setpoints(99) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighPer_8" Then
                    Job_Setpoints(100) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "HighPer_9" Then
                    Job_Setpoints(101) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowPer_5" Then
                    ' LowPer_5 to LowPer_9 take slots 102 to 106.
                    Job_Setpoints(102) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowPer_6" Then
                    Job_Setpoints(103) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowPer_7" Then
                    Job_Setpoints(104) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowPer_8" Then
                    Job_Setpoints(105) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "LowPer_9" Then
                    Job_Setpoints(106) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Benchmark_5" Then
                    ' Benchmark_5 to Benchmark_9 take slots 107 to 111.
                    Job_Setpoints(107) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Benchmark_6" Then
                    Job_Setpoints(108) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Benchmark_7" Then
                    Job_Setpoints(109) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Benchmark_8" Then
                    Job_Setpoints(110) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Benchmark_9" Then
                    Job_Setpoints(111) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Reverse_5" Then
                    ' Reverse_5 to Reverse_9 take slots 112 to 116, which ends this second family
                    ' block.
                    Job_Setpoints(112) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Reverse_6" Then
                    Job_Setpoints(113) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Reverse_7" Then
                    Job_Setpoints(114) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Reverse_8" Then
                    Job_Setpoints(115) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Reverse_9" Then
                    Job_Setpoints(116) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_1_Ch5_High" Then
                    ' Channels 5 to 9 use a second zone table at slots 117 to 166, laid out like
                    ' the first. The slot is 117 plus 10 times (zone minus 1), plus 5 for Low,
                    ' plus (channel minus 5). For example, Zone_2_Ch8_Low gives 117 + 10 + 5 + 3 =
                    ' 135.
                    Job_Setpoints(117) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch6_High" Then
                    Job_Setpoints(118) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch7_High" Then
                    Job_Setpoints(119) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch8_High" Then
                    Job_Setpoints(120) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch9_High" Then
                    Job_Setpoints(121) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_1_Ch5_Low" Then
                    ' Zone 1 Low keys for channels 5 to 9 take slots 122 to 126.
                    Job_Setpoints(122) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch6_Low" Then
                    Job_Setpoints(123) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch7_Low" Then
                    Job_Setpoints(124) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch8_Low" Then
                    Job_Setpoints(125) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_1_Ch9_Low" Then
                    Job_Setpoints(126) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_2_Ch5_High" Then
                    ' Zone 2 High keys for channels 5 to 9 take slots 127 to 131.
                    Job_Setpoints(127) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch6_High" Then
                    Job_Setpoints(128) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch7_High" Then
                    Job_Setpoints(129) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch8_High" Then
                    Job_Setpoints(130) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch9_High" Then
                    Job_Setpoints(131) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_2_Ch5_Low" Then
                    ' Zone 2 Low keys for channels 5 to 9 take slots 132 to 136.
                    Job_Setpoints(132) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch6_Low" Then
                    Job_Setpoints(133) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch7_Low" Then
                    Job_Setpoints(134) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch8_Low" Then
                    Job_Setpoints(135) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_2_Ch9_Low" Then
                    Job_Setpoints(136) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch5_High" Then
                    ' Zone 3 High keys for channels 5 to 9 take slots 137 to 141.
                    Job_Setpoints(137) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch6_High" Then
                    Job_Setpoints(138) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch7_High" Then
                    Job_Setpoints(139) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch8_High" Then
                    Job_Setpoints(140) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch9_High" Then
                    Job_Setpoints(141) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_3_Ch5_Low" Then
                    ' Zone 3 Low keys for channels 5 to 9 take slots 142 to 146.
                    Job_Setpoints(142) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch6_Low" Then
                    Job_Setpoints(143) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch7_Low" Then
                    Job_Setpoints(144) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch8_Low" Then
                    Job_Setpoints(145) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_3_Ch9_Low" Then
                    Job_Setpoints(146) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch5_High" Then
                    ' Zone 4 High keys for channels 5 to 9 take slots 147 to 151.
                    Job_Setpoints(147) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch6_High" Then
                    Job_Setpoints(148) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch7_High" Then
                    Job_Setpoints(149) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch8_High" Then
                    Job_Setpoints(150) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch9_High" Then
                    Job_Setpoints(151) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_4_Ch5_Low" Then
                    ' Zone 4 Low keys for channels 5 to 9 take slots 152 to 156.
                    Job_Setpoints(152) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch6_Low" Then
                    Job_Setpoints(153) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch7_Low" Then
                    Job_Setpoints(154) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch8_Low" Then
                    Job_Setpoints(155) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_4_Ch9_Low" Then
                    Job_Setpoints(156) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_5_Ch5_High" Then
                    ' Zone 5 High keys for channels 5 to 9 take slots 157 to 161.
                    Job_Setpoints(157) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch6_High" Then
                    Job_Setpoints(158) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch7_High" Then
                    Job_Setpoints(159) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch8_High" Then
                    Job_Setpoints(160) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch9_High" Then
                    Job_Setpoints(161) = params(1)
                    Job_Rec_Num += 1


                ElseIf params(0) = "Zone_5_Ch5_Low" Then
                    ' Zone 5 Low keys for channels 5 to 9 take slots 162 to 166, which closes the
                    ' second zone table.
                    Job_Setpoints(162) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch6_Low" Then
                    Job_Setpoints(163) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch7_Low" Then
                    Job_Setpoints(164) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch8_Low" Then
                    Job_Setpoints(165) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Zone_5_Ch9_Low" Then
                    Job_Setpoints(166) = params(1)
                    Job_Rec_Num += 1

                ElseIf params(0) = "Tonnage_Mode" Then
                    ' Tonnage_Mode at slot 167 is the highest slot filled from the file. Together
                    ' with slot 199 above, this method writes no slot from 168 to 198, so those
                    ' keep whatever they held before the call.
                    Job_Setpoints(167) = params(1)
                    Job_Rec_Num += 1

                End If

            Loop

            ' The load message is written only after the whole file has been read without error.
            ' Any Language value other than "Espanol", spelled without the tilde, falls back to
            ' English.
            If Language = "English" Then
                ' The monitor window and the log receive identical text, so the two records of a
                ' load always agree. This branch and the Else branch produce the same English
                ' message.
                Call Write_Monitor_Window("Loading Job " & Job_Lookup & " ...")
                Call Write_Log("Loading Job " & Job_Lookup & " ...")
            ElseIf Language = "Espanol" Then
                ' The Spanish text is used only for an exact match on the Language value. Any
                ' other spelling or letter form takes the English fallback.
                Call Write_Monitor_Window("Cargando tarea " & Job_Lookup & " ...")
                Call Write_Log("Cargando tarea " & Job_Lookup & " ...")
            Else
                ' This fallback repeats the English branch word for word, so an unset or
                ' unexpected Language still produces a load message.
                Call Write_Monitor_Window("Loading Job " & Job_Lookup & " ...")
                Call Write_Log("Loading Job " & Job_Lookup & " ...")
            End If

            ' Only slots 0 to 2 reach the main screen here.
            Main.txtJobNumber.Text = Job_Setpoints(0)
            ' The text boxes get the strings as stored, with no trimming, so leading or trailing
            ' spaces from the file show on screen.
            Main.txtJobName.Text = Job_Setpoints(1)
            ' If the file had no Description line, this box shows the description left over from
            ' whichever job set slot 2 last.
            Main.txtJobDescription.Text = Job_Setpoints(2)

            ' Recording the current job is the last step, so a failure while reading leaves the
            ' old record in place. The setpoint table may already be partly overwritten by then.
            Call Write_Current_Job_INI()

        Catch ex As Exception

            ' The error is shown and then rethrown, so the caller can tell that the load stopped
            ' partway. Slots read before the failing line already hold new values, and the rest
            ' keep old ones.
            MsgBox(ex.Message, , "Load_Existing_Job()")
            ' Throw with no operand rethrows the same exception with its original stack trace. The
            ' Finally block closes the reader before the exception reaches the caller.
            Throw

        Finally

            ' This runs on both success and failure, releasing the file handle opened above.
            Job_File_Reader.Close()

        End Try

    End Sub

End Module
