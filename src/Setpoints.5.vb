' Takes the Setpoints window's edited values two ways. Apply converts every channel's set points,
' percentages, zone limits and stop degrees into the shared Write_Map words and raises bSend_Data
' for the serial sender. Update_Job writes the same boxes as text into the loaded job's .dat file,
' and Apply calls it only when a job is loaded and the save setting allows it. Both paths end in
' the Cancel handler, which whitens the edited boxes and calls Setpoints_Apply_Or_Cancel_Done.
' Write_Map, bSend_Data, Job_Setpoints, Job_Settings and the map_ values are shared with the rest
' of the program, so Apply must fill Write_Map before it raises the flag.
Imports Microsoft.VisualBasic

Imports System
Imports System.IO
Imports System.IO.Ports
Imports System.Threading.Thread
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient


Partial Public Class Setpoints
    Inherits System.Windows.Forms.Form

#Region "Buttons"

    ''' <summary>
    ''' Apply handler, the counterpart of Cancel. It takes the edited boxes into Write_Map in the
    ''' rows Setpoints_Page_Send writes (16 high/low %, 17 reverse, 22 high set, 23 low set, 40-44
    ''' zone high/low %, 45 stop degrees), flags bSend_Data so SendSerial sends them, stores them
    ''' in the loaded job by the Job_Settings(1) save rule, then returns the screen to normal.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click

        ' Each array lists the ten channel boxes in channel order, so index iChannel picks that
        ' channel's box; the loop below reads every array by that one index, and a ColumnIndexer
        ' above 9 would run past the arrays and end in the Catch.
        Dim HS() As TextBox = {txtHS_CH0, txtHS_CH1, txtHS_CH2, txtHS_CH3, txtHS_CH4, txtHS_CH5, txtHS_CH6, txtHS_CH7, txtHS_CH8, txtHS_CH9}
        Dim LS() As TextBox = {txtLS_CH0, txtLS_CH1, txtLS_CH2, txtLS_CH3, txtLS_CH4, txtLS_CH5, txtLS_CH6, txtLS_CH7, txtLS_CH8, txtLS_CH9}
        Dim RevS() As TextBox = {txtRevS_CH0, txtRevS_CH1, txtRevS_CH2, txtRevS_CH3, txtRevS_CH4, txtRevS_CH5, txtRevS_CH6, txtRevS_CH7, txtRevS_CH8, txtRevS_CH9}
        ' HighP and LowP hold the high and low percentages that share one packed word per channel
        ' in row 16.
        Dim HighP() As TextBox = {txtHighP_CH0, txtHighP_CH1, txtHighP_CH2, txtHighP_CH3, txtHighP_CH4, txtHighP_CH5, txtHighP_CH6, txtHighP_CH7, txtHighP_CH8, txtHighP_CH9}
        Dim LowP() As TextBox = {txtLowP_CH0, txtLowP_CH1, txtLowP_CH2, txtLowP_CH3, txtLowP_CH4, txtLowP_CH5, txtLowP_CH6, txtLowP_CH7, txtLowP_CH8, txtLowP_CH9}
        ' ZoneHigh and ZoneLow are indexed (channel, zone - 1): row 0 holds channel 0's zones 1-5,
        ' so ZoneHigh(3, 4) is channel 3, zone 5.
        Dim ZoneHigh(,) As TextBox = {{txtChannel0_High_Zone1, txtChannel0_High_Zone2, txtChannel0_High_Zone3, txtChannel0_High_Zone4, txtChannel0_High_Zone5}, {txtChannel1_High_Zone1, txtChannel1_High_Zone2, txtChannel1_High_Zone3, txtChannel1_High_Zone4, txtChannel1_High_Zone5}, {txtChannel2_High_Zone1, txtChannel2_High_Zone2, txtChannel2_High_Zone3, txtChannel2_High_Zone4, txtChannel2_High_Zone5}, {txtChannel3_High_Zone1, txtChannel3_High_Zone2, txtChannel3_High_Zone3, txtChannel3_High_Zone4, txtChannel3_High_Zone5}, {txtChannel4_High_Zone1, txtChannel4_High_Zone2, txtChannel4_High_Zone3, txtChannel4_High_Zone4, txtChannel4_High_Zone5}, {txtChannel5_High_Zone1, txtChannel5_High_Zone2, txtChannel5_High_Zone3, txtChannel5_High_Zone4, txtChannel5_High_Zone5}, {txtChannel6_High_Zone1, txtChannel6_High_Zone2, txtChannel6_High_Zone3, txtChannel6_High_Zone4, txtChannel6_High_Zone5}, {txtChannel7_High_Zone1, txtChannel7_High_Zone2, txtChannel7_High_Zone3, txtChannel7_High_Zone4, txtChannel7_High_Zone5}, {txtChannel8_High_Zone1, txtChannel8_High_Zone2, txtChannel8_High_Zone3, txtChannel8_High_Zone4, txtChannel8_High_Zone5}, {txtChannel9_High_Zone1, txtChannel9_High_Zone2, txtChannel9_High_Zone3, txtChannel9_High_Zone4, txtChannel9_High_Zone5}}
        Dim ZoneLow(,) As TextBox = {{txtChannel0_Low_Zone1, txtChannel0_Low_Zone2, txtChannel0_Low_Zone3, txtChannel0_Low_Zone4, txtChannel0_Low_Zone5}, {txtChannel1_Low_Zone1, txtChannel1_Low_Zone2, txtChannel1_Low_Zone3, txtChannel1_Low_Zone4, txtChannel1_Low_Zone5}, {txtChannel2_Low_Zone1, txtChannel2_Low_Zone2, txtChannel2_Low_Zone3, txtChannel2_Low_Zone4, txtChannel2_Low_Zone5}, {txtChannel3_Low_Zone1, txtChannel3_Low_Zone2, txtChannel3_Low_Zone3, txtChannel3_Low_Zone4, txtChannel3_Low_Zone5}, {txtChannel4_Low_Zone1, txtChannel4_Low_Zone2, txtChannel4_Low_Zone3, txtChannel4_Low_Zone4, txtChannel4_Low_Zone5}, {txtChannel5_Low_Zone1, txtChannel5_Low_Zone2, txtChannel5_Low_Zone3, txtChannel5_Low_Zone4, txtChannel5_Low_Zone5}, {txtChannel6_Low_Zone1, txtChannel6_Low_Zone2, txtChannel6_Low_Zone3, txtChannel6_Low_Zone4, txtChannel6_Low_Zone5}, {txtChannel7_Low_Zone1, txtChannel7_Low_Zone2, txtChannel7_Low_Zone3, txtChannel7_Low_Zone4, txtChannel7_Low_Zone5}, {txtChannel8_Low_Zone1, txtChannel8_Low_Zone2, txtChannel8_Low_Zone3, txtChannel8_Low_Zone4, txtChannel8_Low_Zone5}, {txtChannel9_Low_Zone1, txtChannel9_Low_Zone2, txtChannel9_Low_Zone3, txtChannel9_Low_Zone4, txtChannel9_Low_Zone5}}
        ' Only four stop degree boxes exist, one for each of zones 1-4; zone 5 has none.
        Dim StopDeg() As TextBox = {txtStopDeg_Zone1, txtStopDeg_Zone2, txtStopDeg_Zone3, txtStopDeg_Zone4}

        ' Conversion and save sit in one Try, so a failure skips the remaining steps but still
        ' falls through to the Cancel call after End Try.
        Try
            ' Same scaling as Send_Job_Settings: full capacity is 1024 * 10^Hardware_DP_Int
            ' counts. Percentages are packed high % in the upper byte and low % in the lower
            ' byte, the way Update_Setpoints_Screen unpacks them.
            For iChannel = 0 To ColumnIndexer
                ' Val takes the leading number of the text and gives 0 for empty or non-numeric
                ' text, and CInt rounds it. Example: high 110 and low 90 give 110 << 8 = 28160, Or
                ' 90 = 28250. Each percentage has to lie in 0-255, because a low value of 300
                ' would set bits in the high byte and change the high percentage when unpacked.
                Write_Map(iChannel, 16) = (CInt(Val(HighP(iChannel).Text)) << 8) Or CInt(Val(LowP(iChannel).Text))
                ' Example with map_Capacity 200, Hardware_DP_Int 1 and an entry of 150: 150 * 1024
                ' * 10 / 200 = 7680 counts. An entry equal to the capacity gives 1024 *
                ' 10^Hardware_DP_Int. Math.Round keeps Hardware_DP_Int decimal places, and the
                ' high and low set rows below use the same formula.
                Write_Map(iChannel, 17) = Math.Round(Val(RevS(iChannel).Text) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(iChannel), Hardware_DP_Int)
                Write_Map(iChannel, 22) = Math.Round(Val(HS(iChannel).Text) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(iChannel), Hardware_DP_Int)
                Write_Map(iChannel, 23) = Math.Round(Val(LS(iChannel).Text) * 1024 * (10 ^ Hardware_DP_Int) / map_Capacity(iChannel), Hardware_DP_Int)
                ' Zones 1-5 go to rows 40-44 with the same byte packing as row 16, so zone 1 high
                ' 105 and low 95 give 105 * 256 + 95 = 26975.
                For iZone = 0 To 4
                    Write_Map(iChannel, 40 + iZone) = (CInt(Val(ZoneHigh(iChannel, iZone).Text)) << 8) Or CInt(Val(ZoneLow(iChannel, iZone).Text))
                Next
            Next
            ' Stop degrees belong to no channel: the zone index is reused as the first Write_Map
            ' index, so zone 1 goes to (0, 45) and zone 4 to (3, 45). They are whole numbers, and
            ' CInt rounds an entry of 12.6 to 13.
            For iZone = 0 To 3
                Write_Map(iZone, 45) = CInt(Val(StopDeg(iZone).Text))
            Next
            ' Raised only after every word is in place; SendSerial sends page 3 before any write bit.
            bSend_Data = True

            ' Same save rule as the Configure mode buttons: "Always" saves, "Prompt" asks, any
            ' other value saves nothing.
            If Job_Settings(1) = "Prompt" Or Job_Settings(1) = "Always" Then
                ' Job_Setpoints(199) is the name Update_Job builds the file path from. When it is
                ' empty there is no file to write, so the save is refused.
                If Len(Job_Setpoints(199)) > 0 Then
                    ' OrElse keeps the dialog from showing when the setting is Always. The prompt
                    ' names the job by number when Job_Settings(0) is Number and by name
                    ' otherwise, and only Yes saves.
                    If Job_Settings(1) = "Always" OrElse MessageBox.Show("Do you want to save these settings to current job " & If(Job_Settings(0) = "Number", Main.txtJobNumber.Text, Main.txtJobName.Text), "Save Job Settings", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' Runs only after Write_Map is filled and bSend_Data raised, so a failed
                        ' or declined save does not hold back the send.
                        Update_Job()
                    End If
                Else
                    ' With no job loaded the values have already been flagged for sending; only
                    ' the save is refused.
                    MessageBox.Show("Can't update setpoints. No job loaded.", "Can't update setpoints.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Catch ex As Exception
            ' Shows the full exception text. A failure during conversion leaves bSend_Data unset,
            ' so the partly filled Write_Map is not flagged. A failure opening the job file also
            ' ends here, because Update_Job creates its writer before its own Try.
            MsgBox(ex.ToString)
        End Try

        ' The fields go back to White and the main window is unlocked exactly as Cancel does; the
        ' next poll then shows what the monitor holds.
        btnCancel_Click(sender, e)

    End Sub

    ''' <summary>
    ''' Leaves the typed text in the boxes and only clears the highlight colour, ends the edit state
    ''' and moves focus away. Apply calls this handler at its end, so whatever is added here also
    ''' runs after every Apply, including one that threw.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        ' Change the Text Box to White (needed if the user changed a setting in the Setpoints window then cancels out fo the Setpoints window)

        txtHS_CH0.BackColor = Color.White
        txtHS_CH1.BackColor = Color.White
        txtHS_CH2.BackColor = Color.White
        txtHS_CH3.BackColor = Color.White
        txtHS_CH4.BackColor = Color.White
        txtHS_CH5.BackColor = Color.White
        txtHS_CH6.BackColor = Color.White
        txtHS_CH7.BackColor = Color.White
        txtHS_CH8.BackColor = Color.White
        txtHS_CH9.BackColor = Color.White
        txtLS_CH0.BackColor = Color.White
        txtLS_CH1.BackColor = Color.White
        txtLS_CH2.BackColor = Color.White
        txtLS_CH3.BackColor = Color.White
        txtLS_CH4.BackColor = Color.White
        txtLS_CH5.BackColor = Color.White
        txtLS_CH6.BackColor = Color.White
        txtLS_CH7.BackColor = Color.White
        txtLS_CH8.BackColor = Color.White
        txtLS_CH9.BackColor = Color.White
        txtHighP_CH0.BackColor = Color.White
        txtHighP_CH1.BackColor = Color.White
        txtHighP_CH2.BackColor = Color.White
        txtHighP_CH3.BackColor = Color.White
        txtHighP_CH4.BackColor = Color.White
        txtHighP_CH5.BackColor = Color.White
        txtHighP_CH6.BackColor = Color.White
        txtHighP_CH7.BackColor = Color.White
        txtHighP_CH8.BackColor = Color.White
        txtHighP_CH9.BackColor = Color.White
        txtLowP_CH0.BackColor = Color.White
        txtLowP_CH1.BackColor = Color.White
        txtLowP_CH2.BackColor = Color.White
        txtLowP_CH3.BackColor = Color.White
        txtLowP_CH4.BackColor = Color.White
        txtLowP_CH5.BackColor = Color.White
        txtLowP_CH6.BackColor = Color.White
        txtLowP_CH7.BackColor = Color.White
        txtLowP_CH8.BackColor = Color.White
        txtLowP_CH9.BackColor = Color.White
        txtRevS_CH0.BackColor = Color.White
        txtRevS_CH1.BackColor = Color.White
        txtRevS_CH2.BackColor = Color.White
        txtRevS_CH3.BackColor = Color.White
        txtRevS_CH4.BackColor = Color.White
        txtRevS_CH5.BackColor = Color.White
        txtRevS_CH6.BackColor = Color.White
        txtRevS_CH7.BackColor = Color.White
        txtRevS_CH8.BackColor = Color.White
        txtRevS_CH9.BackColor = Color.White

        ' The stop degree boxes come next, then the 50 zone high boxes and the 50 zone low boxes;
        ' with the channel boxes above, this covers every box in Apply's arrays.
        txtStopDeg_Zone1.BackColor = Color.White

        txtStopDeg_Zone2.BackColor = Color.White

        txtStopDeg_Zone3.BackColor = Color.White

        txtStopDeg_Zone4.BackColor = Color.White

        ' Zone high boxes, five zones for each of channels 0-9.
        txtChannel0_High_Zone1.BackColor = Color.White

        txtChannel0_High_Zone2.BackColor = Color.White

        txtChannel0_High_Zone3.BackColor = Color.White

        txtChannel0_High_Zone4.BackColor = Color.White

        txtChannel0_High_Zone5.BackColor = Color.White

        txtChannel1_High_Zone1.BackColor = Color.White

        txtChannel1_High_Zone2.BackColor = Color.White

        txtChannel1_High_Zone3.BackColor = Color.White

        txtChannel1_High_Zone4.BackColor = Color.White

        txtChannel1_High_Zone5.BackColor = Color.White

        txtChannel2_High_Zone1.BackColor = Color.White

        txtChannel2_High_Zone2.BackColor = Color.White

        txtChannel2_High_Zone3.BackColor = Color.White

        txtChannel2_High_Zone4.BackColor = Color.White

        txtChannel2_High_Zone5.BackColor = Color.White

        txtChannel3_High_Zone1.BackColor = Color.White

        txtChannel3_High_Zone2.BackColor = Color.White

        txtChannel3_High_Zone3.BackColor = Color.White

        txtChannel3_High_Zone4.BackColor = Color.White

        txtChannel3_High_Zone5.BackColor = Color.White

        txtChannel4_High_Zone1.BackColor = Color.White

        txtChannel4_High_Zone2.BackColor = Color.White

        txtChannel4_High_Zone3.BackColor = Color.White

        txtChannel4_High_Zone4.BackColor = Color.White

        txtChannel4_High_Zone5.BackColor = Color.White

        txtChannel5_High_Zone1.BackColor = Color.White

        txtChannel5_High_Zone2.BackColor = Color.White

        txtChannel5_High_Zone3.BackColor = Color.White

        txtChannel5_High_Zone4.BackColor = Color.White

        txtChannel5_High_Zone5.BackColor = Color.White

        txtChannel6_High_Zone1.BackColor = Color.White

        txtChannel6_High_Zone2.BackColor = Color.White

        txtChannel6_High_Zone3.BackColor = Color.White

        txtChannel6_High_Zone4.BackColor = Color.White

        txtChannel6_High_Zone5.BackColor = Color.White

        txtChannel7_High_Zone1.BackColor = Color.White

        txtChannel7_High_Zone2.BackColor = Color.White

        txtChannel7_High_Zone3.BackColor = Color.White

        txtChannel7_High_Zone4.BackColor = Color.White

        txtChannel7_High_Zone5.BackColor = Color.White

        txtChannel8_High_Zone1.BackColor = Color.White

        txtChannel8_High_Zone2.BackColor = Color.White

        txtChannel8_High_Zone3.BackColor = Color.White

        txtChannel8_High_Zone4.BackColor = Color.White

        txtChannel8_High_Zone5.BackColor = Color.White

        txtChannel9_High_Zone1.BackColor = Color.White

        txtChannel9_High_Zone2.BackColor = Color.White

        txtChannel9_High_Zone3.BackColor = Color.White

        txtChannel9_High_Zone4.BackColor = Color.White

        txtChannel9_High_Zone5.BackColor = Color.White

        ' Zone low boxes, in the same channel-then-zone order as the high boxes.
        txtChannel0_Low_Zone1.BackColor = Color.White

        txtChannel0_Low_Zone2.BackColor = Color.White

        txtChannel0_Low_Zone3.BackColor = Color.White

        txtChannel0_Low_Zone4.BackColor = Color.White

        txtChannel0_Low_Zone5.BackColor = Color.White

        txtChannel1_Low_Zone1.BackColor = Color.White

        txtChannel1_Low_Zone2.BackColor = Color.White

        txtChannel1_Low_Zone3.BackColor = Color.White

        txtChannel1_Low_Zone4.BackColor = Color.White

        txtChannel1_Low_Zone5.BackColor = Color.White

        txtChannel2_Low_Zone1.BackColor = Color.White

        txtChannel2_Low_Zone2.BackColor = Color.White

        txtChannel2_Low_Zone3.BackColor = Color.White

        txtChannel2_Low_Zone4.BackColor = Color.White

        txtChannel2_Low_Zone5.BackColor = Color.White

        txtChannel3_Low_Zone1.BackColor = Color.White

        txtChannel3_Low_Zone2.BackColor = Color.White

        txtChannel3_Low_Zone3.BackColor = Color.White

        txtChannel3_Low_Zone4.BackColor = Color.White

        txtChannel3_Low_Zone5.BackColor = Color.White

        txtChannel4_Low_Zone1.BackColor = Color.White

        txtChannel4_Low_Zone2.BackColor = Color.White

        txtChannel4_Low_Zone3.BackColor = Color.White

        txtChannel4_Low_Zone4.BackColor = Color.White

        txtChannel4_Low_Zone5.BackColor = Color.White

        txtChannel5_Low_Zone1.BackColor = Color.White

        txtChannel5_Low_Zone2.BackColor = Color.White

        txtChannel5_Low_Zone3.BackColor = Color.White

        txtChannel5_Low_Zone4.BackColor = Color.White

        txtChannel5_Low_Zone5.BackColor = Color.White

        txtChannel6_Low_Zone1.BackColor = Color.White

        txtChannel6_Low_Zone2.BackColor = Color.White

        txtChannel6_Low_Zone3.BackColor = Color.White

        txtChannel6_Low_Zone4.BackColor = Color.White

        txtChannel6_Low_Zone5.BackColor = Color.White

        txtChannel7_Low_Zone1.BackColor = Color.White

        txtChannel7_Low_Zone2.BackColor = Color.White

        txtChannel7_Low_Zone3.BackColor = Color.White

        txtChannel7_Low_Zone4.BackColor = Color.White

        txtChannel7_Low_Zone5.BackColor = Color.White

        txtChannel8_Low_Zone1.BackColor = Color.White

        txtChannel8_Low_Zone2.BackColor = Color.White

        txtChannel8_Low_Zone3.BackColor = Color.White

        txtChannel8_Low_Zone4.BackColor = Color.White

        txtChannel8_Low_Zone5.BackColor = Color.White

        txtChannel9_Low_Zone1.BackColor = Color.White

        txtChannel9_Low_Zone2.BackColor = Color.White

        txtChannel9_Low_Zone3.BackColor = Color.White

        txtChannel9_Low_Zone4.BackColor = Color.White

        txtChannel9_Low_Zone5.BackColor = Color.White

        ' Runs after every colour is reset and before the focus move, for Cancel and Apply alike.
        Setpoints_Apply_Or_Cancel_Done()
        'Set the focus to Label 1 so that none of the text boxes are highlighted

        Label1.Focus()

    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Overwrites the loaded job's .dat file with the current text of the boxes, not with the
    ''' scaled Write_Map values, so the file keeps the units the user typed. It also saves the
    ''' benchmark boxes, which Apply does not send. The order is fixed: header, job identity,
    ''' channel 0-4 settings and zones, the same for channels 5-9, then the tonnage mode.
    ''' </summary>
    Sub Update_Job()

        ' Write values to the Job.Dat file

        Dim Buffer As String

        ' The file name comes from Job_Setpoints(199), the same value Apply checks before calling
        ' here, so the save goes to the file named by that value under the Job folder of Data_Dir.
        Buffer = Data_Dir & "\Job\" & Job_Setpoints(199) & ".dat"
        ' Append is False, so an existing file is truncated and a missing one created. The writer
        ' is built before the Try, so a missing directory or a locked file raises to the caller
        ' instead of reaching the message at the end.
        Dim objWriter As New System.IO.StreamWriter(Buffer, False)
        Try
            ' The section header repeats the file's name in brackets; key=value lines follow.
            objWriter.WriteLine("[" & Job_Setpoints(199) & "]") ' Write to the File
            ' Number, name and description are copied back from Job_Setpoints, so rewriting the
            ' file keeps them; only the setpoint lines come from the boxes.
            objWriter.WriteLine("Number=" & Job_Setpoints(0)) ' The Job Number.
            objWriter.WriteLine("Name=" & Job_Setpoints(1)) ' The Job Name.
            objWriter.WriteLine("Description=" & Job_Setpoints(2)) ' The Job Description.

            ' Notice the channels (0),(1)
            objWriter.WriteLine("HighSet_0=" & txtHS_CH0.Text)
            objWriter.WriteLine("HighSet_1=" & txtHS_CH1.Text)
            objWriter.WriteLine("HighSet_2=" & txtHS_CH2.Text)
            objWriter.WriteLine("HighSet_3=" & txtHS_CH3.Text)
            objWriter.WriteLine("HighSet_4=" & txtHS_CH4.Text)
            objWriter.WriteLine("LowSet_0=" & txtLS_CH0.Text)
            objWriter.WriteLine("LowSet_1=" & txtLS_CH1.Text)
            objWriter.WriteLine("LowSet_2=" & txtLS_CH2.Text)
            objWriter.WriteLine("LowSet_3=" & txtLS_CH3.Text)
            objWriter.WriteLine("LowSet_4=" & txtLS_CH4.Text)
            objWriter.WriteLine("HighPer_0=" & txtHighP_CH0.Text)
            objWriter.WriteLine("HighPer_1=" & txtHighP_CH1.Text)
            objWriter.WriteLine("HighPer_2=" & txtHighP_CH2.Text)
            objWriter.WriteLine("HighPer_3=" & txtHighP_CH3.Text)
            objWriter.WriteLine("HighPer_4=" & txtHighP_CH4.Text)
            objWriter.WriteLine("LowPer_0=" & txtLowP_CH0.Text)
            objWriter.WriteLine("LowPer_1=" & txtLowP_CH1.Text)
            objWriter.WriteLine("LowPer_2=" & txtLowP_CH2.Text)
            objWriter.WriteLine("LowPer_3=" & txtLowP_CH3.Text)
            objWriter.WriteLine("LowPer_4=" & txtLowP_CH4.Text)
            ' Benchmark boxes are saved only here; Apply neither converts nor sends them.
            objWriter.WriteLine("Benchmark_0=" & txtBench_CH0.Text)
            objWriter.WriteLine("Benchmark_1=" & txtBench_CH1.Text)
            objWriter.WriteLine("Benchmark_2=" & txtBench_CH2.Text)
            objWriter.WriteLine("Benchmark_3=" & txtBench_CH3.Text)
            objWriter.WriteLine("Benchmark_4=" & txtBench_CH4.Text)
            objWriter.WriteLine("Reverse_0=" & txtRevS_CH0.Text)
            objWriter.WriteLine("Reverse_1=" & txtRevS_CH1.Text)
            objWriter.WriteLine("Reverse_2=" & txtRevS_CH2.Text)
            objWriter.WriteLine("Reverse_3=" & txtRevS_CH3.Text)
            objWriter.WriteLine("Reverse_4=" & txtRevS_CH4.Text)
            objWriter.WriteLine("Zone_1_Stop_Degree=" & txtStopDeg_Zone1.Text) ' 12/11/2020 Save the Stop Degrees
            objWriter.WriteLine("Zone_2_Stop_Degree=" & txtStopDeg_Zone2.Text) ' 12/11/2020 Save the Stop Degrees
            objWriter.WriteLine("Zone_3_Stop_Degree=" & txtStopDeg_Zone3.Text) ' 12/11/2020 Save the Stop Degrees
            objWriter.WriteLine("Zone_4_Stop_Degree=" & txtStopDeg_Zone4.Text) ' 12/11/2020 Save the Stop Degrees

            ' Zone limits are written zone by zone, high then low, for channels 0-4. Each key
            ' carries the numbers from its box name, so zone keys count from 1 while channel keys
            ' count from 0.
            objWriter.WriteLine("Zone_1_Ch0_High=" & txtChannel0_High_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch1_High=" & txtChannel1_High_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch2_High=" & txtChannel2_High_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch3_High=" & txtChannel3_High_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch4_High=" & txtChannel4_High_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch0_Low=" & txtChannel0_Low_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch1_Low=" & txtChannel1_Low_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch2_Low=" & txtChannel2_Low_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch3_Low=" & txtChannel3_Low_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch4_Low=" & txtChannel4_Low_Zone1.Text)

            objWriter.WriteLine("Zone_2_Ch0_High=" & txtChannel0_High_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch1_High=" & txtChannel1_High_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch2_High=" & txtChannel2_High_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch3_High=" & txtChannel3_High_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch4_High=" & txtChannel4_High_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch0_Low=" & txtChannel0_Low_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch1_Low=" & txtChannel1_Low_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch2_Low=" & txtChannel2_Low_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch3_Low=" & txtChannel3_Low_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch4_Low=" & txtChannel4_Low_Zone2.Text)

            objWriter.WriteLine("Zone_3_Ch0_High=" & txtChannel0_High_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch1_High=" & txtChannel1_High_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch2_High=" & txtChannel2_High_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch3_High=" & txtChannel3_High_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch4_High=" & txtChannel4_High_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch0_Low=" & txtChannel0_Low_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch1_Low=" & txtChannel1_Low_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch2_Low=" & txtChannel2_Low_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch3_Low=" & txtChannel3_Low_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch4_Low=" & txtChannel4_Low_Zone3.Text)

            objWriter.WriteLine("Zone_4_Ch0_High=" & txtChannel0_High_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch1_High=" & txtChannel1_High_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch2_High=" & txtChannel2_High_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch3_High=" & txtChannel3_High_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch4_High=" & txtChannel4_High_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch0_Low=" & txtChannel0_Low_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch1_Low=" & txtChannel1_Low_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch2_Low=" & txtChannel2_Low_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch3_Low=" & txtChannel3_Low_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch4_Low=" & txtChannel4_Low_Zone4.Text)

            objWriter.WriteLine("Zone_5_Ch0_High=" & txtChannel0_High_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch1_High=" & txtChannel1_High_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch2_High=" & txtChannel2_High_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch3_High=" & txtChannel3_High_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch4_High=" & txtChannel4_High_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch0_Low=" & txtChannel0_Low_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch1_Low=" & txtChannel1_Low_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch2_Low=" & txtChannel2_Low_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch3_Low=" & txtChannel3_Low_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch4_Low=" & txtChannel4_Low_Zone5.Text)

            ' The second block repeats the same keys for channels 5-9, in the same order, after
            ' every channel 0-4 line.
            objWriter.WriteLine("HighSet_5=" & txtHS_CH5.Text)
            objWriter.WriteLine("HighSet_6=" & txtHS_CH6.Text)
            objWriter.WriteLine("HighSet_7=" & txtHS_CH7.Text)
            objWriter.WriteLine("HighSet_8=" & txtHS_CH8.Text)
            objWriter.WriteLine("HighSet_9=" & txtHS_CH9.Text)
            objWriter.WriteLine("LowSet_5=" & txtLS_CH5.Text)
            objWriter.WriteLine("LowSet_6=" & txtLS_CH6.Text)
            objWriter.WriteLine("LowSet_7=" & txtLS_CH7.Text)
            objWriter.WriteLine("LowSet_8=" & txtLS_CH8.Text)
            objWriter.WriteLine("LowSet_9=" & txtLS_CH9.Text)
            objWriter.WriteLine("HighPer_5=" & txtHighP_CH5.Text)
            objWriter.WriteLine("HighPer_6=" & txtHighP_CH6.Text)
            objWriter.WriteLine("HighPer_7=" & txtHighP_CH7.Text)
            objWriter.WriteLine("HighPer_8=" & txtHighP_CH8.Text)
            objWriter.WriteLine("HighPer_9=" & txtHighP_CH9.Text)
            objWriter.WriteLine("LowPer_5=" & txtLowP_CH5.Text)
            objWriter.WriteLine("LowPer_6=" & txtLowP_CH6.Text)
            objWriter.WriteLine("LowPer_7=" & txtLowP_CH7.Text)
            objWriter.WriteLine("LowPer_8=" & txtLowP_CH8.Text)
            objWriter.WriteLine("LowPer_9=" & txtLowP_CH9.Text)
            objWriter.WriteLine("Benchmark_5=" & txtBench_CH5.Text)
            objWriter.WriteLine("Benchmark_6=" & txtBench_CH6.Text)
            objWriter.WriteLine("Benchmark_7=" & txtBench_CH7.Text)
            objWriter.WriteLine("Benchmark_8=" & txtBench_CH8.Text)
            objWriter.WriteLine("Benchmark_9=" & txtBench_CH9.Text)
            objWriter.WriteLine("Reverse_5=" & txtRevS_CH5.Text)
            objWriter.WriteLine("Reverse_6=" & txtRevS_CH6.Text)
            objWriter.WriteLine("Reverse_7=" & txtRevS_CH7.Text)
            objWriter.WriteLine("Reverse_8=" & txtRevS_CH8.Text)
            objWriter.WriteLine("Reverse_9=" & txtRevS_CH9.Text)

            ' Zone limits for channels 5-9, in the same zone-by-zone, high-then-low layout as the
            ' first block.
            objWriter.WriteLine("Zone_1_Ch5_High=" & txtChannel5_High_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch6_High=" & txtChannel6_High_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch7_High=" & txtChannel7_High_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch8_High=" & txtChannel8_High_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch9_High=" & txtChannel9_High_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch5_Low=" & txtChannel5_Low_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch6_Low=" & txtChannel6_Low_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch7_Low=" & txtChannel7_Low_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch8_Low=" & txtChannel8_Low_Zone1.Text)
            objWriter.WriteLine("Zone_1_Ch9_Low=" & txtChannel9_Low_Zone1.Text)

            objWriter.WriteLine("Zone_2_Ch5_High=" & txtChannel5_High_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch6_High=" & txtChannel6_High_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch7_High=" & txtChannel7_High_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch8_High=" & txtChannel8_High_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch9_High=" & txtChannel9_High_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch5_Low=" & txtChannel5_Low_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch6_Low=" & txtChannel6_Low_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch7_Low=" & txtChannel7_Low_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch8_Low=" & txtChannel8_Low_Zone2.Text)
            objWriter.WriteLine("Zone_2_Ch9_Low=" & txtChannel9_Low_Zone2.Text)

            objWriter.WriteLine("Zone_3_Ch5_High=" & txtChannel5_High_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch6_High=" & txtChannel6_High_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch7_High=" & txtChannel7_High_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch8_High=" & txtChannel8_High_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch9_High=" & txtChannel9_High_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch5_Low=" & txtChannel5_Low_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch6_Low=" & txtChannel6_Low_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch7_Low=" & txtChannel7_Low_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch8_Low=" & txtChannel8_Low_Zone3.Text)
            objWriter.WriteLine("Zone_3_Ch9_Low=" & txtChannel9_Low_Zone3.Text)

            objWriter.WriteLine("Zone_4_Ch5_High=" & txtChannel5_High_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch6_High=" & txtChannel6_High_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch7_High=" & txtChannel7_High_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch8_High=" & txtChannel8_High_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch9_High=" & txtChannel9_High_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch5_Low=" & txtChannel5_Low_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch6_Low=" & txtChannel6_Low_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch7_Low=" & txtChannel7_Low_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch8_Low=" & txtChannel8_Low_Zone4.Text)
            objWriter.WriteLine("Zone_4_Ch9_Low=" & txtChannel9_Low_Zone4.Text)

            objWriter.WriteLine("Zone_5_Ch5_High=" & txtChannel5_High_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch6_High=" & txtChannel6_High_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch7_High=" & txtChannel7_High_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch8_High=" & txtChannel8_High_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch9_High=" & txtChannel9_High_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch5_Low=" & txtChannel5_Low_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch6_Low=" & txtChannel6_Low_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch7_Low=" & txtChannel7_Low_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch8_Low=" & txtChannel8_Low_Zone5.Text)
            objWriter.WriteLine("Zone_5_Ch9_Low=" & txtChannel9_Low_Zone5.Text)

            ' ST names the tonnage mode from the press type and capture mode. Example: press type
            ' 3 with capture mode 80 gives MULTI-STRIKE, and press type 0 with capture mode 17
            ' gives FIRST. Any pair not listed, such as press type 0 with capture mode 5 or press
            ' type 4, leaves ST empty, and the line is written as Tonnage_Mode= with no value.
            Dim ST As String = ""
            If map_PressType = 0 Then
                If map_CaptureMode = 0 Then
                    ST = "STANDARD"
                ElseIf map_CaptureMode = 17 Then
                    ST = "FIRST"
                End If
            ElseIf map_PressType = 1 Then
                ' Press types 1 and 2 ignore the capture mode.
                ST = "STI"
            ElseIf map_PressType = 2 Then
                ST = "TFP"
            ElseIf map_PressType = 3 Then
                ' Press type 3 names a mode only for capture modes 64 and 80.
                If map_CaptureMode = 64 Then
                    ST = "PENDULUM"
                ElseIf map_CaptureMode = 80 Then
                    ST = "MULTI-STRIKE"
                End If
            End If
            objWriter.WriteLine("Tonnage_Mode=" & ST) ' 05/10/21 Save the Tonnage Mode (Standard, First, STI, TFP)
            ' Close flushes the buffered lines to disk. The success messages below run only after
            ' it returns, so a write that threw shows none.
            objWriter.Close()

            ' Job_Settings(0) picks the identifier for the message: Job # uses the job number, and
            ' any other value uses the job name.
            If Job_Settings(0) = "Job #" Then
                ' English and any unknown Language value get the English text; only Espanol gets
                ' the Spanish one. Each message goes both to the monitor window and to the log.
                If Language = "English" Then
                    Write_Monitor_Window(Job_Setpoints(0) & " was successfully updated")
                    Write_Log(Job_Setpoints(0) & " was successfully updated")
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window(Job_Setpoints(0) & " Fue satisfactoriamente actualizado")
                    Write_Log(Job_Setpoints(0) & " Fue satisfactoriamente actualizado")
                Else
                    Write_Monitor_Window(Job_Setpoints(0) & " was successfully updated")
                    Write_Log(Job_Setpoints(0) & " was successfully updated")
                End If
            Else
                If Language = "English" Then
                    Write_Monitor_Window(Job_Setpoints(1) & " was successfully updated")
                    Write_Log(Job_Setpoints(1) & " was successfully updated")
                ElseIf Language = "Espanol" Then
                    Write_Monitor_Window(Job_Setpoints(1) & " Fue satisfactoriamente actualizado")
                    Write_Log(Job_Setpoints(1) & " Fue satisfactoriamente actualizado")
                Else
                    Write_Monitor_Window(Job_Setpoints(1) & " was successfully updated")
                    Write_Log(Job_Setpoints(1) & " was successfully updated")
                End If
            End If

        Catch objException As Exception
            ' Any error while writing the lines or closing the file shows this fixed message. The
            ' exception detail is neither shown nor logged, and no success line is written.
            MessageBox.Show("Write Job Settings Dat Error", "Job Settings Dat Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

End Class
