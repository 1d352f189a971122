' Creates a new job settings file from the current Map array and the job number, name and
' description text boxes on the form. It first splits packed 16-bit words from Map into high and
' low bytes for the per-channel timer values and the per-zone envelope values. It then pads the
' job number to three digits and checks every .dat file in the Job folder for a number or name
' clash. If a clash is found it highlights the clashing boxes in yellow and stops before anything
' is written. Otherwise it writes a bracketed section of key=value lines, logs the creation and
' clears the inputs; a write error closes the writer and shows an error box.
Imports System.IO

Partial Public Class job_display
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads class-level state (Map, iEnvelopePer, Data_Dir, Job_Settings, Hardware_DP_Int) and the
    ''' form's text boxes, so Map must already hold the values to save before this is called. Map
    ''' rows 0–9 are used as channels and its columns as parameters. iEnvelopePer is overwritten for
    ''' zones 1–5 as a side effect.
    ''' </summary>
    Sub Create_New_Job()
        Dim Dir As DirectoryInfo, fi As FileInfo()

        Dim oWrite As StreamWriter
        Dim FI1 As FileInfo

        Dim temp As String
        ' Local table with one row per channel 0–9: column 0 receives the high byte and column 1
        ' the low byte of that channel's Map column 16 word.
        Dim Timer(9, 1) As Integer
        Dim jobLogName As String
        Dim File_Size As String
        File_Size = ""

        Dim i, j As Integer
        Dim temp1 As String
        ' The folder path is Data_Dir plus "\Job\", and only the .dat files directly inside it are
        ' listed. This runs outside the Try block, so an exception from listing a missing folder
        ' is not handled by the Catch below.
        Dir = New DirectoryInfo(Data_Dir & "\Job\")
        fi = Dir.GetFiles("*.dat")
        ' And 255 keeps the low 8 bits and >> 8 keeps everything above them. For example, Map(i,
        ' 16) = &H0A32 (2610) gives Timer(i, 0) = 10 and Timer(i, 1) = 50.
        For i = 0 To 9
            Timer(i, 0) = Map(i, 16)
            Timer(i, 1) = Timer(i, 0) And 255
            Timer(i, 0) = Timer(i, 0) >> 8
        Next

        ' Zones 1–5 read Map columns 40–44 in turn (zone i uses column 39 + i), with the same
        ' high/low byte split as the timer loop. The result lands in iEnvelopePer(zone, 0 = high /
        ' 1 = low, channel). The zone index starts at 1, so slot 0 of the first dimension is not
        ' filled here.
        For i = 1 To 5
            For j = 0 To 9
                Select Case i
                    Case 1
                        iEnvelopePer(i, 0, j) = Map(j, 40)
                        iEnvelopePer(i, 1, j) = iEnvelopePer(i, 0, j) And 255
                        iEnvelopePer(i, 0, j) = iEnvelopePer(i, 0, j) >> 8
                    Case 2
                        iEnvelopePer(i, 0, j) = Map(j, 41)
                        iEnvelopePer(i, 1, j) = iEnvelopePer(i, 0, j) And 255
                        iEnvelopePer(i, 0, j) = iEnvelopePer(i, 0, j) >> 8
                    Case 3
                        iEnvelopePer(i, 0, j) = Map(j, 42)
                        iEnvelopePer(i, 1, j) = iEnvelopePer(i, 0, j) And 255
                        iEnvelopePer(i, 0, j) = iEnvelopePer(i, 0, j) >> 8
                    Case 4
                        iEnvelopePer(i, 0, j) = Map(j, 43)
                        iEnvelopePer(i, 1, j) = iEnvelopePer(i, 0, j) And 255
                        iEnvelopePer(i, 0, j) = iEnvelopePer(i, 0, j) >> 8
                    Case 5
                        iEnvelopePer(i, 0, j) = Map(j, 44)
                        iEnvelopePer(i, 1, j) = iEnvelopePer(i, 0, j) And 255
                        iEnvelopePer(i, 0, j) = iEnvelopePer(i, 0, j) >> 8
                End Select

            Next
        Next

        ' Pads short numbers to three characters and writes the padded text back to the box, e.g.
        ' "7" becomes "007" and "42" becomes "042". Empty text takes the Else branch and becomes
        ' "0", and text of three or more characters such as "1234" is left unchanged.
        If Len(txtJobNumber.Text) < 3 Then
            If Len(txtJobNumber.Text) = 1 Then
                txtJobNumber.Text = "00" & txtJobNumber.Text
            Else
                txtJobNumber.Text = "0" & txtJobNumber.Text
            End If
        End If

        ' The name shown in the monitor and log messages is the job name when the first job
        ' setting is "Name" and the padded job number otherwise.
        If Job_Settings(0) = "Name" Then
            jobLogName = txtJobName.Text
        Else
            jobLogName = txtJobNumber.Text
        End If

        ' Base file name in the form number.name, e.g. "042.Press". It is used both for the clash
        ' checks and as the section header and file name.
        temp1 = txtJobNumber.Text & "." & txtJobName.Text

        ' Each existing file is tested against three checks in order, and the first match shows a
        ' message, marks the clashing box or boxes yellow and leaves the sub without writing. The
        ' first check is an exact match of the whole file name. The second is the same first three
        ' characters, skipped when the new number starts "000". The third is the same text from
        ' the fifth character on, which is the name part after "NNN.".
        For Each FI1 In fi
            File_Size = Math.Round(FI1.Length / 1024).ToString
            If FI1.Name = temp1 & ".dat" Then
                MessageBox.Show("Job Number and Job Name already exist.", "Job Number and Job Name already exist.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtJobNumber.BackColor = Color.Yellow
                txtJobName.BackColor = Color.Yellow
                txtJobDescription.BackColor = Color.White
                Exit Sub
            ElseIf Strings.Left(FI1.Name, 3) = Strings.Left(temp1, 3) And Strings.Left(temp1, 3) <> "000" Then
                MessageBox.Show("Job Number already exist.", "Job Number already exist.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtJobNumber.BackColor = Color.Yellow
                txtJobName.BackColor = Color.White
                txtJobDescription.BackColor = Color.White
                Exit Sub
            ElseIf Mid(FI1.Name, 5) = Mid(temp1, 5) & ".dat" Then
                MessageBox.Show("Job Name already exist.", "Job Name already exist.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtJobNumber.BackColor = Color.White
                txtJobName.BackColor = Color.Yellow
                txtJobDescription.BackColor = Color.White
                Exit Sub
            End If
        Next

        ' Passing False creates the file or overwrites it. The writer is opened before the Try, so
        ' an exception from the constructor is not handled by the Catch below.
        oWrite = New StreamWriter(Data_Dir & "\Job\" & temp1 & ".dat", False)
        Try
            ' The section header repeats the base file name in brackets, e.g. "[042.Press]",
            ' followed by the key=value lines.
            oWrite.WriteLine("[" & temp1 & "]")
            oWrite.WriteLine("Number=" & txtJobNumber.Text)
            oWrite.WriteLine("Name=" & txtJobName.Text)
            oWrite.WriteLine("Description=" & txtJobDescription.Text)
            ' Set points are scaled as Map(c, 22) * Map(c, 21) / 1024, then divided by 10 ^
            ' Hardware_DP_Int and rounded to that many decimals. For example, 2048 * 500 / 1024 =
            ' 1000, which with Hardware_DP_Int = 1 is written as 100.
            oWrite.WriteLine("HighSet_0=" & Math.Round((Map(0, 22) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("HighSet_1=" & Math.Round((Map(1, 22) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("HighSet_2=" & Math.Round((Map(2, 22) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("HighSet_3=" & Math.Round((Map(3, 22) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("HighSet_4=" & Math.Round((Map(4, 22) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            ' Low set points use column 23 with the same column 21 multiplier and scaling as the
            ' high set points.
            oWrite.WriteLine("LowSet_0=" & Math.Round((Map(0, 23) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("LowSet_1=" & Math.Round((Map(1, 23) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("LowSet_2=" & Math.Round((Map(2, 23) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("LowSet_3=" & Math.Round((Map(3, 23) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("LowSet_4=" & Math.Round((Map(4, 23) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            ' Per values are written straight from the byte split done at the top, with no
            ' scaling.
            oWrite.WriteLine("HighPer_0=" & Timer(0, 0).ToString)
            oWrite.WriteLine("HighPer_1=" & Timer(1, 0).ToString)
            oWrite.WriteLine("HighPer_2=" & Timer(2, 0).ToString)
            oWrite.WriteLine("HighPer_3=" & Timer(3, 0).ToString)
            oWrite.WriteLine("HighPer_4=" & Timer(4, 0).ToString)
            oWrite.WriteLine("LowPer_0=" & Timer(0, 1).ToString)
            oWrite.WriteLine("LowPer_1=" & Timer(1, 1).ToString)
            oWrite.WriteLine("LowPer_2=" & Timer(2, 1).ToString)
            oWrite.WriteLine("LowPer_3=" & Timer(3, 1).ToString)
            oWrite.WriteLine("LowPer_4=" & Timer(4, 1).ToString)
            ' Benchmark uses column 24 and Reverse uses column 17, both scaled exactly like the
            ' set points.
            oWrite.WriteLine("Benchmark_0=" & Math.Round((Map(0, 24) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Benchmark_1=" & Math.Round((Map(1, 24) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Benchmark_2=" & Math.Round((Map(2, 24) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Benchmark_3=" & Math.Round((Map(3, 24) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Benchmark_4=" & Math.Round((Map(4, 24) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Reverse_0=" & Math.Round((Map(0, 17) * Map(0, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Reverse_1=" & Math.Round((Map(1, 17) * Map(1, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Reverse_2=" & Math.Round((Map(2, 17) * Map(2, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Reverse_3=" & Math.Round((Map(3, 17) * Map(3, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Reverse_4=" & Math.Round((Map(4, 17) * Map(4, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            ' Stop degrees are written raw from column 45 for rows 0–3 only, keyed as zones 1–4.
            oWrite.WriteLine("Zone_1_Stop_Degree=" & Map(0, 45).ToString)
            oWrite.WriteLine("Zone_2_Stop_Degree=" & Map(1, 45).ToString)
            oWrite.WriteLine("Zone_3_Stop_Degree=" & Map(2, 45).ToString)
            oWrite.WriteLine("Zone_4_Stop_Degree=" & Map(3, 45).ToString)
            ' Envelope lines for channels 0–4 come first, zone by zone, with the high bytes before
            ' the low bytes.
            oWrite.WriteLine("Zone_1_Ch0_High=" & iEnvelopePer(1, 0, 0))
            oWrite.WriteLine("Zone_1_Ch1_High=" & iEnvelopePer(1, 0, 1))
            oWrite.WriteLine("Zone_1_Ch2_High=" & iEnvelopePer(1, 0, 2))
            oWrite.WriteLine("Zone_1_Ch3_High=" & iEnvelopePer(1, 0, 3))
            oWrite.WriteLine("Zone_1_Ch4_High=" & iEnvelopePer(1, 0, 4))
            oWrite.WriteLine("Zone_1_Ch0_Low=" & iEnvelopePer(1, 1, 0))
            oWrite.WriteLine("Zone_1_Ch1_Low=" & iEnvelopePer(1, 1, 1))
            oWrite.WriteLine("Zone_1_Ch2_Low=" & iEnvelopePer(1, 1, 2))
            oWrite.WriteLine("Zone_1_Ch3_Low=" & iEnvelopePer(1, 1, 3))
            oWrite.WriteLine("Zone_1_Ch4_Low=" & iEnvelopePer(1, 1, 4))

            oWrite.WriteLine("Zone_2_Ch0_High=" & iEnvelopePer(2, 0, 0))
            oWrite.WriteLine("Zone_2_Ch1_High=" & iEnvelopePer(2, 0, 1))
            oWrite.WriteLine("Zone_2_Ch2_High=" & iEnvelopePer(2, 0, 2))
            oWrite.WriteLine("Zone_2_Ch3_High=" & iEnvelopePer(2, 0, 3))
            oWrite.WriteLine("Zone_2_Ch4_High=" & iEnvelopePer(2, 0, 4))
            oWrite.WriteLine("Zone_2_Ch0_Low=" & iEnvelopePer(2, 1, 0))
            oWrite.WriteLine("Zone_2_Ch1_Low=" & iEnvelopePer(2, 1, 1))
            oWrite.WriteLine("Zone_2_Ch2_Low=" & iEnvelopePer(2, 1, 2))
            oWrite.WriteLine("Zone_2_Ch3_Low=" & iEnvelopePer(2, 1, 3))
            oWrite.WriteLine("Zone_2_Ch4_Low=" & iEnvelopePer(2, 1, 4))

            oWrite.WriteLine("Zone_3_Ch0_High=" & iEnvelopePer(3, 0, 0))
            oWrite.WriteLine("Zone_3_Ch1_High=" & iEnvelopePer(3, 0, 1))
            oWrite.WriteLine("Zone_3_Ch2_High=" & iEnvelopePer(3, 0, 2))
            oWrite.WriteLine("Zone_3_Ch3_High=" & iEnvelopePer(3, 0, 3))
            oWrite.WriteLine("Zone_3_Ch4_High=" & iEnvelopePer(3, 0, 4))
            oWrite.WriteLine("Zone_3_Ch0_Low=" & iEnvelopePer(3, 1, 0))
            oWrite.WriteLine("Zone_3_Ch1_Low=" & iEnvelopePer(3, 1, 1))
            oWrite.WriteLine("Zone_3_Ch2_Low=" & iEnvelopePer(3, 1, 2))
            oWrite.WriteLine("Zone_3_Ch3_Low=" & iEnvelopePer(3, 1, 3))
            oWrite.WriteLine("Zone_3_Ch4_Low=" & iEnvelopePer(3, 1, 4))

            oWrite.WriteLine("Zone_4_Ch0_High=" & iEnvelopePer(4, 0, 0))
            oWrite.WriteLine("Zone_4_Ch1_High=" & iEnvelopePer(4, 0, 1))
            oWrite.WriteLine("Zone_4_Ch2_High=" & iEnvelopePer(4, 0, 2))
            oWrite.WriteLine("Zone_4_Ch3_High=" & iEnvelopePer(4, 0, 3))
            oWrite.WriteLine("Zone_4_Ch4_High=" & iEnvelopePer(4, 0, 4))
            oWrite.WriteLine("Zone_4_Ch0_Low=" & iEnvelopePer(4, 1, 0))
            oWrite.WriteLine("Zone_4_Ch1_Low=" & iEnvelopePer(4, 1, 1))
            oWrite.WriteLine("Zone_4_Ch2_Low=" & iEnvelopePer(4, 1, 2))
            oWrite.WriteLine("Zone_4_Ch3_Low=" & iEnvelopePer(4, 1, 3))
            oWrite.WriteLine("Zone_4_Ch4_Low=" & iEnvelopePer(4, 1, 4))

            oWrite.WriteLine("Zone_5_Ch0_High=" & iEnvelopePer(5, 0, 0))
            oWrite.WriteLine("Zone_5_Ch1_High=" & iEnvelopePer(5, 0, 1))
            oWrite.WriteLine("Zone_5_Ch2_High=" & iEnvelopePer(5, 0, 2))
            oWrite.WriteLine("Zone_5_Ch3_High=" & iEnvelopePer(5, 0, 3))
            oWrite.WriteLine("Zone_5_Ch4_High=" & iEnvelopePer(5, 0, 4))
            oWrite.WriteLine("Zone_5_Ch0_Low=" & iEnvelopePer(5, 1, 0))
            oWrite.WriteLine("Zone_5_Ch1_Low=" & iEnvelopePer(5, 1, 1))
            oWrite.WriteLine("Zone_5_Ch2_Low=" & iEnvelopePer(5, 1, 2))
            oWrite.WriteLine("Zone_5_Ch3_Low=" & iEnvelopePer(5, 1, 3))
            oWrite.WriteLine("Zone_5_Ch4_Low=" & iEnvelopePer(5, 1, 4))

            'Added
            oWrite.WriteLine("HighSet_5=" & Math.Round((Map(5, 22) * Map(5, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            ' These lines and the HighSet_5 line above repeat the channel 0–4 keys for channels
            ' 5–9 with the same formulas. They are written after the zone blocks, so the file
            ' order is not channel order.
            oWrite.WriteLine("HighSet_6=" & Math.Round((Map(6, 22) * Map(6, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("HighSet_7=" & Math.Round((Map(7, 22) * Map(7, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("HighSet_8=" & Math.Round((Map(8, 22) * Map(8, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("HighSet_9=" & Math.Round((Map(9, 22) * Map(9, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("LowSet_5=" & Math.Round((Map(5, 23) * Map(5, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("LowSet_6=" & Math.Round((Map(6, 23) * Map(6, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("LowSet_7=" & Math.Round((Map(7, 23) * Map(7, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("LowSet_8=" & Math.Round((Map(8, 23) * Map(8, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("LowSet_9=" & Math.Round((Map(9, 23) * Map(9, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            ' Per values for channels 5–9 come from the same Timer split as channels 0–4.
            oWrite.WriteLine("HighPer_5=" & Timer(5, 0).ToString)
            oWrite.WriteLine("HighPer_6=" & Timer(6, 0).ToString)
            oWrite.WriteLine("HighPer_7=" & Timer(7, 0).ToString)
            oWrite.WriteLine("HighPer_8=" & Timer(8, 0).ToString)
            oWrite.WriteLine("HighPer_9=" & Timer(9, 0).ToString)
            oWrite.WriteLine("LowPer_5=" & Timer(5, 1).ToString)
            oWrite.WriteLine("LowPer_6=" & Timer(6, 1).ToString)
            oWrite.WriteLine("LowPer_7=" & Timer(7, 1).ToString)
            oWrite.WriteLine("LowPer_8=" & Timer(8, 1).ToString)
            oWrite.WriteLine("LowPer_9=" & Timer(9, 1).ToString)
            ' Benchmark and Reverse for channels 5–9 use the same columns and scaling as for
            ' channels 0–4.
            oWrite.WriteLine("Benchmark_5=" & Math.Round((Map(5, 24) * Map(5, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Benchmark_6=" & Math.Round((Map(6, 24) * Map(6, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Benchmark_7=" & Math.Round((Map(7, 24) * Map(7, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Benchmark_8=" & Math.Round((Map(8, 24) * Map(8, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Benchmark_9=" & Math.Round((Map(9, 24) * Map(9, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Reverse_5=" & Math.Round((Map(5, 17) * Map(5, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Reverse_6=" & Math.Round((Map(6, 17) * Map(6, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Reverse_7=" & Math.Round((Map(7, 17) * Map(7, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Reverse_8=" & Math.Round((Map(8, 17) * Map(8, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            oWrite.WriteLine("Reverse_9=" & Math.Round((Map(9, 17) * Map(9, 21)) / 1024 / 10 ^ Hardware_DP_Int, Hardware_DP_Int))
            'Envelope Percentage Additions
            oWrite.WriteLine("Zone_1_Ch5_High=" & iEnvelopePer(1, 0, 5))
            ' The envelope values for channels 5–9 follow for each zone in the same high-then-low
            ' layout as the channel 0–4 blocks.
            oWrite.WriteLine("Zone_1_Ch6_High=" & iEnvelopePer(1, 0, 6))
            oWrite.WriteLine("Zone_1_Ch7_High=" & iEnvelopePer(1, 0, 7))
            oWrite.WriteLine("Zone_1_Ch8_High=" & iEnvelopePer(1, 0, 8))
            oWrite.WriteLine("Zone_1_Ch9_High=" & iEnvelopePer(1, 0, 9))
            oWrite.WriteLine("Zone_1_Ch5_Low=" & iEnvelopePer(1, 1, 5))
            oWrite.WriteLine("Zone_1_Ch6_Low=" & iEnvelopePer(1, 1, 6))
            oWrite.WriteLine("Zone_1_Ch7_Low=" & iEnvelopePer(1, 1, 7))
            oWrite.WriteLine("Zone_1_Ch8_Low=" & iEnvelopePer(1, 1, 8))
            oWrite.WriteLine("Zone_1_Ch9_Low=" & iEnvelopePer(1, 1, 9))

            oWrite.WriteLine("Zone_2_Ch5_High=" & iEnvelopePer(2, 0, 5))
            oWrite.WriteLine("Zone_2_Ch6_High=" & iEnvelopePer(2, 0, 6))
            oWrite.WriteLine("Zone_2_Ch7_High=" & iEnvelopePer(2, 0, 7))
            oWrite.WriteLine("Zone_2_Ch8_High=" & iEnvelopePer(2, 0, 8))
            oWrite.WriteLine("Zone_2_Ch9_High=" & iEnvelopePer(2, 0, 9))
            oWrite.WriteLine("Zone_2_Ch5_Low=" & iEnvelopePer(2, 1, 5))
            oWrite.WriteLine("Zone_2_Ch6_Low=" & iEnvelopePer(2, 1, 6))
            oWrite.WriteLine("Zone_2_Ch7_Low=" & iEnvelopePer(2, 1, 7))
            oWrite.WriteLine("Zone_2_Ch8_Low=" & iEnvelopePer(2, 1, 8))
            oWrite.WriteLine("Zone_2_Ch9_Low=" & iEnvelopePer(2, 1, 9))

            oWrite.WriteLine("Zone_3_Ch5_High=" & iEnvelopePer(3, 0, 5))
            oWrite.WriteLine("Zone_3_Ch6_High=" & iEnvelopePer(3, 0, 6))
            oWrite.WriteLine("Zone_3_Ch7_High=" & iEnvelopePer(3, 0, 7))
            oWrite.WriteLine("Zone_3_Ch8_High=" & iEnvelopePer(3, 0, 8))
            oWrite.WriteLine("Zone_3_Ch9_High=" & iEnvelopePer(3, 0, 9))
            oWrite.WriteLine("Zone_3_Ch5_Low=" & iEnvelopePer(3, 1, 5))
            oWrite.WriteLine("Zone_3_Ch6_Low=" & iEnvelopePer(3, 1, 6))
            oWrite.WriteLine("Zone_3_Ch7_Low=" & iEnvelopePer(3, 1, 7))
            oWrite.WriteLine("Zone_3_Ch8_Low=" & iEnvelopePer(3, 1, 8))
            oWrite.WriteLine("Zone_3_Ch9_Low=" & iEnvelopePer(3, 1, 9))

            oWrite.WriteLine("Zone_4_Ch5_High=" & iEnvelopePer(4, 0, 5))
            oWrite.WriteLine("Zone_4_Ch6_High=" & iEnvelopePer(4, 0, 6))
            oWrite.WriteLine("Zone_4_Ch7_High=" & iEnvelopePer(4, 0, 7))
            oWrite.WriteLine("Zone_4_Ch8_High=" & iEnvelopePer(4, 0, 8))
            oWrite.WriteLine("Zone_4_Ch9_High=" & iEnvelopePer(4, 0, 9))
            oWrite.WriteLine("Zone_4_Ch5_Low=" & iEnvelopePer(4, 1, 5))
            oWrite.WriteLine("Zone_4_Ch6_Low=" & iEnvelopePer(4, 1, 6))
            oWrite.WriteLine("Zone_4_Ch7_Low=" & iEnvelopePer(4, 1, 7))
            oWrite.WriteLine("Zone_4_Ch8_Low=" & iEnvelopePer(4, 1, 8))
            oWrite.WriteLine("Zone_4_Ch9_Low=" & iEnvelopePer(4, 1, 9))

            oWrite.WriteLine("Zone_5_Ch5_High=" & iEnvelopePer(5, 0, 5))
            oWrite.WriteLine("Zone_5_Ch6_High=" & iEnvelopePer(5, 0, 6))
            oWrite.WriteLine("Zone_5_Ch7_High=" & iEnvelopePer(5, 0, 7))
            oWrite.WriteLine("Zone_5_Ch8_High=" & iEnvelopePer(5, 0, 8))
            oWrite.WriteLine("Zone_5_Ch9_High=" & iEnvelopePer(5, 0, 9))
            oWrite.WriteLine("Zone_5_Ch5_Low=" & iEnvelopePer(5, 1, 5))
            oWrite.WriteLine("Zone_5_Ch6_Low=" & iEnvelopePer(5, 1, 6))
            oWrite.WriteLine("Zone_5_Ch7_Low=" & iEnvelopePer(5, 1, 7))
            oWrite.WriteLine("Zone_5_Ch8_Low=" & iEnvelopePer(5, 1, 8))
            oWrite.WriteLine("Zone_5_Ch9_Low=" & iEnvelopePer(5, 1, 9))

            ' The tonnage mode is chosen from the high byte (bits 8–15) of Map(1, 7), and for two
            ' cases also of Map(2, 7). For example, Map(1, 7) = &H0305 and Map(2, 7) = &H4012 give
            ' &H0300 and &H4000, which selects "PENDULUM". Any combination not listed leaves temp
            ' empty, so "Tonnage_Mode=" is written with no value.
            temp = ""
            If (Map(1, 7) And &HFF00) = &H0 Then
                If (Map(2, 7) And &HFF00) = &H0 Then
                    temp = "STANDARD"
                ElseIf (Map(2, 7) And &HFF00) = &H1100 Then
                    temp = "FIRST"
                End If
            ElseIf (Map(1, 7) And &HFF00) = &H100 Then
                temp = "STI"
            ElseIf (Map(1, 7) And &HFF00) = &H200 Then
                temp = "TFP"
            ElseIf (Map(1, 7) And &HFF00) = &H300 Then
                If (Map(2, 7) And &HFF00) = &H4000 Then
                    temp = "PENDULUM"
                ElseIf (Map(2, 7) And &HFF00) = &H5000 Then
                    temp = "MULTI-STRIKE"
                End If
            End If
            oWrite.WriteLine("Tonnage_Mode=" & temp)
            ' Close flushes the buffered lines to disk before success is reported, so the messages
            ' below only follow a complete write.
            oWrite.Close()

            ' The same success text goes both to the on-screen monitor window and to the log.
            Write_Monitor_Window("(" & jobLogName & ") was successfully created")
            Write_Log("(" & jobLogName & ") was successfully created")

            ' Any yellow highlight left by an earlier clash is cleared, and the tonnage mode box
            ' is reset along with the text boxes.
            txtJobNumber.BackColor = Color.White
            txtJobName.BackColor = Color.White
            txtJobDescription.BackColor = Color.White
            cbe_TonMode.BackColor = Color.White

            ' Clearing the boxes means the next call starts from blank inputs; with an empty
            ' number box the padding above would produce "0".
            txtJobNumber.Clear()
            txtJobName.Clear()
            txtJobDescription.Clear()
        Catch ex As Exception
            ' Close sits in its own Try so that a second failure while closing cannot escape the
            ' handler. No file is removed here, so lines written before the error remain on disk.
            Try
                oWrite.Close()
            Catch
            End Try
            MessageBox.Show("Write Job Settings Dat Error", "Job Settings Dat Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

End Class
