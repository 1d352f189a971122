Imports MySql.Data.MySqlClient
Imports System.Math

Partial Public Class Signature
    Inherits System.Windows.Forms.Form

#Region "VARIABLES"

    ''' <summary>
    ''' Class-level string array declared with Dim and no bounds. Dim at class scope makes it
    ''' Private to Signature across all of its partial files. It holds Nothing until some code
    ''' assigns or ReDims it, so any reader has to allow for that Nothing. SignatureDetails below
    ''' neither reads nor writes it, so the detail labels never depend on what it holds.
    ''' </summary>
    Dim nDegree_TM() As String

    ''' <summary>
    ''' Fills the detail panel for the point iDetail_Degree on the signature chart: the x-axis
    ''' value, the column headers, the row names and each row's signature and overlay values. The
    ''' channel layout is chosen by pbxSignature.Tag, the outer and inner button tags,
    ''' iDetail_Button and the channel count. Absent channels show "---" for values and a blank
    ''' name.
    ''' </summary>
    Public Sub SignatureDetails()

        ' Local, and reset to False on every call, so a two-channel state from an earlier call
        ' never carries over. It is settled from iChannels_To_Draw before the first label is
        ' written. Every later blanking test in the LOAD group and the mixed layouts reads this
        ' one value, so all rows follow the same channel-count decision.
        Dim bTwoChan As Boolean = False

        ' A drawn channel count of 2 or 7 marks the two-channel layout. In the LOAD group this
        ' blanks channels 8 and 9. The LMIN group also requires iChannels_To_Draw = 2, so with 7
        ' channels, channels 3 and 4 are still shown.
        If iChannels_To_Draw = 2 Or iChannels_To_Draw = 7 Then
            ' Worked cases: a drawn count of 2 or 7 sets the flag. Counts of 3, 4, 8 or 10 leave
            ' it False, and the LOAD group then reads and shows channels 8 and 9 from the curve
            ' arrays. Both comparisons are plain integer tests, so the order of the two operands
            ' makes no difference.
            bTwoChan = True
        End If

        ' Every array read below uses Degree - iDegree, so Degree is fixed once here. The method
        ' reads the same point throughout, even if iDetail_Degree changes while the labels are
        ' being filled.
        Degree = iDetail_Degree

        ' iDegree_Min is not declared in this method, so the 135 or 35 set here stays after it
        ' returns and is seen by any other code that reads it.
        If bDrawSignature(8) Then
            ' This 135 is what makes the angle-mode index offset 135 - 35 = 100 a few lines
            ' further down. Changing it moves every array read in the method, while the printed
            ' degree stays the same.
            iDegree_Min = 135
        Else
            ' With 35 the offset becomes 35 - 35 = 0, so in angle mode Degree is used directly as
            ' the second index of every curve array and as the printed value.
            iDegree_Min = 35
        End If

        ' Local offset subtracted from Degree on every array read in the method. It is derived
        ' fresh on each call from iDegree_Min, or forced to 35 in time mode, so it never keeps a
        ' value from an earlier call.
        Dim iDegree As Integer   'Degree when sig & overlay are zeroed
        ' Only the two degree labels print this value, and it never indexes an array. It can
        ' therefore hold a degree, a millisecond count or, in the Talsaro_Signature branch, a
        ' position reading, without changing which sample is read for the value cells.
        Dim iDegree_Act As Integer  'Actual degree, if time based

        ' iDegree is subtracted from Degree to get the array index used everywhere below. It is
        ' 100 when bDrawSignature(8) is set and 0 otherwise. For example, Degree 150 with
        ' bDrawSignature(8) reads index 50, but the label still shows 150. Degree must be at least
        ' iDegree and inside the curve arrays, or every read below throws
        ' IndexOutOfRangeException.
        iDegree = iDegree_Min - 35 'If bDrawSignature(8), 100 for Lt... else 0 for Lt.

        ' In angle mode the label shows Degree itself, not the index. With the 100 offset the
        ' printed value and the array index therefore differ by 100.
        iDegree_Act = Degree

        ' bTimeBased is tested after iDegree was taken from iDegree_Min, so time mode overrides
        ' that offset. Example: bDrawSignature(8) and bTimeBased both True give iDegree_Min 135
        ' and a first iDegree of 100, but iDegree then becomes 35, so Degree 135 reads index 100,
        ' not index 35.
        If bTimeBased Then
            ' In time mode the offset is always 35, whatever bDrawSignature(8) says, so Degree 35
            ' reads index 0 and is shown as 0 ms. This keeps the displayed time and the array
            ' index in step.
            iDegree = 35
            ' Subtracting 35 before scaling makes the first sample, at Degree 35, read as time 0.
            ' Scaling first and subtracting afterwards would give Degree * interval - 35 instead.
            ' For example, with Degree 135 and an interval of 4, that would print 505 rather than
            ' 400.
            iDegree_Act -= 35
            ' This turns the point into milliseconds: (Degree - 35) * nTmSigInverval. For example,
            ' Degree 135 with an interval of 4 gives (135 - 35) * 4 = 400 ms. It must run after
            ' iDegree_Act is copied from Degree and before any label is filled, because every
            ' branch prints iDegree_Act.
            iDegree_Act *= nTmSigInverval
            ' The axis header text is a literal here, while angle mode uses the Sig_lbl_Deg text.
            lblDeg.Text = "Time (ms)"
        Else
            ' In angle mode the header takes the Sig_lbl_Deg text. Both modes write the header on
            ' every call, so moving between time and angle mode is reflected on the next call in
            ' either direction.
            lblDeg.Text = Sig_lbl_Deg
        End If

        ' lblDeg was already written in both modes before this test, so the axis header follows
        ' bTimeBased whichever format flag is active.
        If Talsaro_Old_Format Then

            'SHOW ONLY ONE CURVE



            If bOverlay Then
                'SHOW OVERLAY
            End If

        Else   'TALSARO checks

            ' Without Talsaro_Signature, signature values come from the three-index iSignature
            ' array, already in counts and only divided by 10 ^ Updated_DP. Overlay values still
            ' come from the raw iOverlay_Curve.
            If Talsaro_Signature = False Then

                ' pbxSignature.Tag selects the view. 0 shows the corners with all channels side by
                ' side. 1 shows four channels in one column. 2 to 6 each show one channel with all
                ' four quantities. Any other value matches no case and leaves every value label
                ' unchanged.
                Select Case pbxSignature.Tag

                    ' View 1 puts four channels in four rows, with two value columns side by side.
                    ' In the LOAD and LMIN groups the first column header is Sig_btn_Signal and
                    ' the second is the overlay caption. In the mixed group both headers come from
                    ' Software_Slide_Name, because both columns then hold signature data.
                    Case 1

                        ' The two button tags choose the channel group. Outer 0 with inner 1 is
                        ' the LOAD group (channels 5 to 9), and outer 1 with inner 0 is the LMIN
                        ' group (channels 0 to 4). Any other pair falls to the Else branch, which
                        ' pairs each LMIN channel with the LOAD channel five higher. "And" does
                        ' not short-circuit, so both Tags are always read.
                        If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then 'LOAD

                            ' Overlay values and the overlay degree are filled only when bOverlay
                            ' is set. Otherwise every overlay label is reset to "---", so no value
                            ' from an earlier overlay is left on screen.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                ' Both arms of the bOverlay test give lblSignal the same
                                ' Sig_btn_Signal caption. Only the overlay header, the overlay
                                ' degree and the overlay cells change when the overlay is switched
                                ' on or off.
                                lblSignal.Text = Sig_btn_Signal
                                ' The overlay header is written again on every call because the
                                ' Else arm replaces it with "---". Without this line the header
                                ' would stay at "---" after the overlay is switched back on.
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' The overlay is read from iOverlay_Curve in raw form and scaled
                                ' with Capacity around 1024. The signature values on the rows
                                ' below are read from iSignature and are only divided by 10 ^
                                ' Updated_DP. The two columns use different arrays, so a change to
                                ' one scaling does not carry over to the other.
                                lblOverlay_Load.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iOverlay_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                ' Example: Capacity(7) 2000, Updated_DP 0 and a raw overlay sample
                                ' of 512 give 2000 * (512 - 1024) / 1024 = -1000. A sample of
                                ' exactly 1024 shows 0 whatever Capacity holds, and a sample of
                                ' 2048 shows the full 2000.
                                lblOverlay_CCM.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iOverlay_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                ' With 2 or 7 channels drawn, channels 8 and 9 are not read at
                                ' all, which keeps the read inside the iOverlay_Curve channel
                                ' range.
                                If bTwoChan Then
                                    ' This test uses bTwoChan alone, so with 7 channels drawn the
                                    ' overlay cells for channels 8 and 9 also show "---". The LMIN
                                    ' group uses a stricter test for its channels 3 and 4.
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"
                                Else
                                    ' Reached for any drawn count other than 2 or 7, including
                                    ' small counts such as 4. Channels 8 and 9 are then read from
                                    ' iOverlay_Curve at the same index as channels 6 and 7, each
                                    ' scaled by its own Capacity entry.
                                    lblOverlay_HiEnv.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iOverlay_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblOverlay_LowEnv.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iOverlay_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                End If

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                ' The signal header is set exactly as in the overlay arm, so
                                ' switching bOverlay off leaves the first column's heading and its
                                ' degree label unchanged.
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"
                                lblOverlay_CCM.Text = "---"
                                lblOverlay_HiEnv.Text = "---"
                                lblOverlay_LowEnv.Text = "---"

                            End If

                            ' Row names use Software_Corner_Name with the same channel numbers as
                            ' the data (6 to 9). Renumbering one without the other mislabels the
                            ' rows.
                            lblLoad.Text = Software_Corner_Name(6)
                            ' Software_Corner_Name is indexed by channel number, so for this group
                            ' it must hold entries up to 9. Each entry becomes a row label, not a
                            ' column header, because in view 1 the rows are channels.
                            lblCCM.Text = Software_Corner_Name(7)
                            ' Absent channels get an empty name but "---" in the value columns.
                            If bTwoChan Then
                                lblHiEnv.Text = ""
                                lblLowEnv.Text = ""
                            Else
                                ' For any drawn count other than 2 or 7, the last two rows carry
                                ' the names of channels 8 and 9. This matches the values read
                                ' below under the same test.
                                lblHiEnv.Text = Software_Corner_Name(8)
                                lblLowEnv.Text = Software_Corner_Name(9)
                            End If

                            ' iSignature values are only shifted by the decimal count: raw 12345
                            ' with Updated_DP 2 shows 123.45, and with Updated_DP 0 the divisor is
                            ' 1. The third index picks the quantity: 0 load, 1 CCM, 2 high
                            ' envelope, 3 low envelope. Here it stays 0 because each row is a
                            ' different channel.
                            lblLoad_Signal.Text = Format(iSignature(6, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Example: iSignature(7, 20, 0) = -4321 with Updated_DP 3 becomes
                            ' -4.321 before formatting. The ^ operator always yields a Double, so
                            ' the division never truncates to an integer. Sig_DP_String alone
                            ' decides how many decimals are printed.
                            lblCCM_Signal.Text = Format(iSignature(7, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Same bTwoChan test as the overlay cells and the row names, so the
                            ' name, signature and overlay of channels 8 and 9 are always hidden or
                            ' shown together.
                            If bTwoChan Then
                                lblHiEnv_Signal.Text = "---"
                                lblLowEnv_Signal.Text = "---"
                            Else
                                ' Reached for counts other than 2 and 7. These are the only reads
                                ' of channels 8 and 9 from iSignature in this view, and both use
                                ' quantity index 0, the same as channels 6 and 7 above.
                                lblHiEnv_Signal.Text = Format(iSignature(8, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                lblLowEnv_Signal.Text = Format(iSignature(9, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            End If

                        ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then 'Same as above for LMIN

                            ' LMIN counterpart of the block above. Rows are channels 1 to 4
                            ' instead of 6 to 9, with the same 1024-centred overlay scaling.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' The LMIN rows start at channel 1, not channel 0. Channel 0
                                ' appears only in the single-channel view 2, where it is shown
                                ' with its four quantities.
                                lblOverlay_Load.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iOverlay_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                lblOverlay_CCM.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iOverlay_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                ' This test is stricter than in the LOAD group. Channels 3 and 4
                                ' are hidden only when exactly 2 channels are drawn, because
                                ' bTwoChan alone would also be true for 7.
                                If bTwoChan And iChannels_To_Draw = 2 Then
                                    ' Example: 2 channels drawn blanks these two overlay cells. 7
                                    ' channels drawn makes the count test False, so channels 3 and
                                    ' 4 are read and shown. 8 channels make bTwoChan False, which
                                    ' also shows them.
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"
                                Else
                                    ' Reached for every drawn count except exactly 2, so with
                                    ' bOverlay set iOverlay_Curve is read at channels 3 and 4 for
                                    ' counts of 7, of 3 to 6, and above 7.
                                    lblOverlay_HiEnv.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iOverlay_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblOverlay_LowEnv.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iOverlay_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                End If

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                ' Same signal caption as the overlay arm, so in the LMIN group too
                                ' only the second column changes with bOverlay.
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"
                                lblOverlay_CCM.Text = "---"
                                lblOverlay_HiEnv.Text = "---"
                                lblOverlay_LowEnv.Text = "---"

                            End If

                            ' Same naming rule as the LOAD block, using channels 1 to 4.
                            lblLoad.Text = Software_Corner_Name(1)
                            ' Channels 1 to 4 take their names from the same Software_Corner_Name
                            ' array as the LOAD channels 6 to 9, so one array carries the names
                            ' for both groups, indexed by channel.
                            lblCCM.Text = Software_Corner_Name(2)
                            ' The names of channels 3 and 4 are hidden only when exactly 2
                            ' channels are drawn. With 7 they stay visible, which matches the
                            ' values read under the same test below.
                            If bTwoChan And iChannels_To_Draw = 2 Then
                                lblHiEnv.Text = ""
                                lblLowEnv.Text = ""
                            Else
                                lblHiEnv.Text = Software_Corner_Name(3)
                                lblLowEnv.Text = Software_Corner_Name(4)
                            End If

                            ' LMIN signature rows read iSignature channels 1 to 4 with third index
                            ' 0 (load). Each row is a channel, not a quantity.
                            lblLoad_Signal.Text = Format(iSignature(1, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            lblCCM_Signal.Text = Format(iSignature(2, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Uses the same count test as the names and overlay cells of channels
                            ' 3 and 4, so a row's label and its values are hidden or shown
                            ' together.
                            If bTwoChan And iChannels_To_Draw = 2 Then
                                lblHiEnv_Signal.Text = "---"
                                lblLowEnv_Signal.Text = "---"
                            Else
                                lblHiEnv_Signal.Text = Format(iSignature(3, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                lblLowEnv_Signal.Text = Format(iSignature(4, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            End If

                        Else

                            ' Mixed group: the first column takes LMIN channels 1 to 4 and the
                            ' second takes LOAD channels 6 to 9. Each row name "CHn / CHm" pairs a
                            ' channel with the one five higher.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                ' In the mixed view the column headers come from
                                ' Software_Slide_Name(0) and (1) instead of the signal and overlay
                                ' captions, because both columns hold signature data.
                                lblSignal.Text = Software_Slide_Name(0)
                                ' The first column holds LMIN channels 1 to 4 and is headed by
                                ' Software_Slide_Name(0). The second holds LOAD channels 6 to 9
                                ' and is headed by Software_Slide_Name(1). Swapping the two
                                ' headers would mislabel both columns.
                                lblOverlay.Text = Software_Slide_Name(1)
                                ' The row names here are fixed literals and do not come from
                                ' Software_Corner_Name.
                                lblLoad.Text = "CH1 / CH6"
                                ' In each pair the first channel feeds the first column and the
                                ' second channel feeds the second column. So "CH2 / CH7" shows
                                ' channel 2 on the left and channel 7 on the right of the same
                                ' row.
                                lblCCM.Text = "CH2 / CH7"
                                If bTwoChan Then
                                    ' With 2 or 7 channels drawn, the right half of these names
                                    ' becomes "---". This matches the blanked second-column cells
                                    ' for channels 8 and 9.
                                    lblHiEnv.Text = "CH3 / ---"
                                    lblLowEnv.Text = "CH4 / ---"
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"
                                Else
                                    lblHiEnv.Text = "CH3 / CH8"
                                    lblLowEnv.Text = "CH4 / CH9"
                                    ' In the mixed view the second column is read from iSignature
                                    ' for the LOAD channels, not from iOverlay_Curve, so it uses
                                    ' the plain 10 ^ Updated_DP scaling.
                                    lblOverlay_HiEnv.Text = Format(iSignature(8, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblOverlay_LowEnv.Text = Format(iSignature(9, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                End If
                                ' Channels 6 and 7 fill the first two rows of the second column
                                ' after the count test, so they are written for every channel
                                ' count, including 2.
                                lblOverlay_Load.Text = Format(iSignature(6, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                lblOverlay_CCM.Text = Format(iSignature(7, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)

                                ' Channels 3 and 4 are read here whatever the channel count; only
                                ' the LOAD side (8 and 9) is blanked for two channels.
                                lblLoad_Signal.Text = Format(iSignature(1, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                ' The left column reads channels 1 and 2 with the same plain 10 ^
                                ' Updated_DP scaling as the right column, because in the mixed
                                ' view both columns come from iSignature.
                                lblCCM_Signal.Text = Format(iSignature(2, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                lblHiEnv_Signal.Text = Format(iSignature(3, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                lblLowEnv_Signal.Text = Format(iSignature(4, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                ' This arm writes the same labels from the same sources as the
                                ' bOverlay arm, only in a different order. bOverlay therefore
                                ' makes no visible difference in the mixed view 1, and both degree
                                ' labels always show iDegree_Act.
                                lblSignal.Text = Software_Slide_Name(0)
                                lblOverlay.Text = Software_Slide_Name(1)
                                lblLoad.Text = "CH1 / CH6"
                                lblCCM.Text = "CH2 / CH7"
                                ' Row names here match the bOverlay arm, including the "---"
                                ' halves for two-channel layouts, so the names do not flicker when
                                ' the overlay switch changes.
                                If bTwoChan Then
                                    lblHiEnv.Text = "CH3 / ---"
                                    lblLowEnv.Text = "CH4 / ---"
                                Else
                                    lblHiEnv.Text = "CH3 / CH8"
                                    lblLowEnv.Text = "CH4 / CH9"
                                End If
                                ' Channels 1 to 4 are read with no count test, as in the other
                                ' arm, so the left column is filled at every drawn count.
                                lblLoad_Signal.Text = Format(iSignature(1, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                lblCCM_Signal.Text = Format(iSignature(2, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                lblHiEnv_Signal.Text = Format(iSignature(3, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                lblLowEnv_Signal.Text = Format(iSignature(4, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                lblOverlay_Load.Text = Format(iSignature(6, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                lblOverlay_CCM.Text = Format(iSignature(7, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                ' Only channels 8 and 9 of the second column depend on bTwoChan.
                                ' Channels 6 and 7 were written just above at every count.
                                If bTwoChan Then
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"
                                Else
                                    lblOverlay_HiEnv.Text = Format(iSignature(8, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblOverlay_LowEnv.Text = Format(iSignature(9, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                End If

                            End If

                        End If

                    ' View 2 shows a single channel, 5 in the LOAD group or 0 in LMIN. The four
                    ' rows are the four quantities of that channel, taken from the third index of
                    ' iSignature.
                    Case 2

                        ' Group test for view 2. Outer 0 with inner 1 shows channel 5, and outer 1
                        ' with inner 0 shows channel 0. Every other pair reaches the mixed branch,
                        ' which shows both channels side by side.
                        If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then 'LOAD

                            ' In single-channel views, bOverlay decides only the load overlay
                            ' cell, the overlay header and the overlay degree. The four signature
                            ' rows are written after the If in both cases.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' The overlay has only one value per channel and point, so in the
                                ' single-channel views only the load row has an overlay reading.
                                ' The CCM and envelope overlay rows are always set to "---" below.
                                lblOverlay_Load.Text = Format(Val((Capacity(5) / 10 ^ Updated_DP) * ((iOverlay_Curve(5, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                ' With bOverlay off, only the three labels tied to the load
                                ' overlay are reset here. The other three overlay cells are reset
                                ' after the If, whichever arm ran.
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            ' In single-channel views the rows are quantities, so the row names
                            ' are the fixed Load/CCM/envelope captions rather than channel names.
                            lblLoad.Text = Sig_lbl_Load
                            ' The CCM row caption is a literal, while the other three row captions
                            ' come from the Sig_lbl_ texts.
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' The third index runs 0 to 3 for load, CCM, high envelope and low
                            ' envelope, matching the order of the four rows.
                            lblLoad_Signal.Text = Format(iSignature(5, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Example: Degree 200 in angle mode with bDrawSignature(8) set gives
                            ' iDegree 100. This line then reads iSignature(5, 100, 1), while the
                            ' degree label shows 200.
                            lblCCM_Signal.Text = Format(iSignature(5, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Channel 5's quantities are read with no channel-count test, so this
                            ' view shows them for every drawn count, including 2.
                            lblHiEnv_Signal.Text = Format(iSignature(5, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(iSignature(5, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)

                            ' These are written after the If/Else, so they are cleared whether
                            ' bOverlay is on or off.
                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then 'Same as above for LMIN

                            ' The LMIN block mirrors the LOAD block above, with channel 0 in place
                            ' of channel 5, including the three overlay cells that are cleared
                            ' after the If.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' The LMIN partner of channel 5 is channel 0, using Capacity(0)
                                ' with the same 1024-centred scaling.
                                lblOverlay_Load.Text = Format(Capacity(0) / 10 ^ Updated_DP * ((iOverlay_Curve(0, (Degree - iDegree)) - 1024) / 1024), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            ' Row captions name quantities, not channels, so they are the same for
                            ' the LMIN, LOAD and mixed groups in every single-channel view.
                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' The LMIN single-channel view reads channel 0 of iSignature across
                            ' all four quantity indexes.
                            lblLoad_Signal.Text = Format(iSignature(0, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Channel 0 is read whatever the drawn count, so in this view all four
                            ' of its quantities are always shown.
                            lblCCM_Signal.Text = Format(iSignature(0, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(iSignature(0, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(iSignature(0, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)

                            ' Cleared after the If in both arms, so these cells never keep values
                            ' left over from a multi-channel view shown on an earlier call.
                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        Else

                            'Signature
                            lblDeg_Signal.Text = iDegree_Act.ToString

                            'Overlay
                            lblDeg_Overlay.Text = iDegree_Act.ToString
                            ' Mixed single-channel view: the first column is channel 0 and the
                            ' second is channel 5, both from signature data. bOverlay is not
                            ' tested here, so the second column is always filled.
                            lblSignal.Text = Software_Slide_Name(0)
                            ' Both headers use Software_Slide_Name even though no overlay is
                            ' drawn, because the second column holds channel 5's signature, not
                            ' overlay data.
                            lblOverlay.Text = Software_Slide_Name(1)
                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv
                            ' The first column reads all four quantities of channel 0. Each row's
                            ' quantity index matches that row's caption: 0 for load, then 1, 2 and
                            ' 3 for CCM, high envelope and low envelope.
                            lblLoad_Signal.Text = Format(iSignature(0, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            lblCCM_Signal.Text = Format(iSignature(0, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(iSignature(0, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(iSignature(0, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                            ' The second column reads iSignature channel 5, not iOverlay_Curve, so
                            ' it shows the LOAD channel's signature and not the overlay.
                            lblOverlay_Load.Text = Format(iSignature(5, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Channel 5 is read with no count test, the same as channel 0 on the
                            ' left, so both columns of this view are always filled.
                            lblOverlay_CCM.Text = Format(iSignature(5, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            lblOverlay_HiEnv.Text = Format(iSignature(5, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblOverlay_LowEnv.Text = Format(iSignature(5, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)

                        End If

                    ' View 3 shows channel 6 (LOAD) or 1 (LMIN). The same five-channel offset
                    ' between the groups holds for views 3 to 6.
                    Case 3

                        ' Same group test as view 2, now selecting channel 6 for LOAD and channel
                        ' 1 for LMIN, with the mixed branch showing both.
                        If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then 'LOAD

                            ' As in view 2, bOverlay changes only the load overlay cell, the
                            ' overlay header and the overlay degree. The signature rows below are
                            ' written in both arms.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' Overlay for view 3 in the LOAD group comes from iOverlay_Curve
                                ' channel 6, matching the signature channel.
                                lblOverlay_Load.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iOverlay_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                ' Same signal caption as the overlay arm, so the first column
                                ' heading does not depend on bOverlay.
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            ' These four labels also hold channel names in views 1 and 0, and
                            ' channel pairs in the mixed layouts. Writing the quantity captions on
                            ' every call replaces whatever those views left in them.
                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' All four quantities of channel 6, using third index 0 to 3.
                            lblLoad_Signal.Text = Format(iSignature(6, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Example: Updated_DP 2 and iSignature(6, i, 1) = 150 give 1.5 in the
                            ' CCM row, with Sig_DP_String deciding how many decimals are printed.
                            lblCCM_Signal.Text = Format(iSignature(6, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(iSignature(6, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(iSignature(6, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then 'Same as above for LMIN

                            ' LMIN view 3 follows the LOAD block, with channel 1 in place of
                            ' channel 6 and Capacity(1) for the overlay.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' The LMIN overlay for view 3 reads channel 1 with Capacity(1).
                                ' The channel and capacity indexes must stay equal.
                                lblOverlay_Load.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iOverlay_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' LMIN rows are channel 1 across the four quantity indexes.
                            lblLoad_Signal.Text = Format(iSignature(1, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Reads channel 1 at quantity indexes 1 to 3. The index order matches
                            ' the row captions set just above, so a change to one needs the same
                            ' change to the other.
                            lblCCM_Signal.Text = Format(iSignature(1, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(iSignature(1, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(iSignature(1, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        Else

                            'Signature
                            lblDeg_Signal.Text = iDegree_Act.ToString

                            'Overlay
                            lblDeg_Overlay.Text = iDegree_Act.ToString
                            ' Mixed view 3: first column channel 1, second column channel 6, both
                            ' from iSignature.
                            lblSignal.Text = Software_Slide_Name(0)
                            ' The second column heading comes from Software_Slide_Name(1), and
                            ' bOverlay is never tested in this arm.
                            lblOverlay.Text = Software_Slide_Name(1)
                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv
                            ' Channel 1's four quantities fill the first column in caption order,
                            ' with no count test.
                            lblLoad_Signal.Text = Format(iSignature(1, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            lblCCM_Signal.Text = Format(iSignature(1, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(iSignature(1, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(iSignature(1, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                            ' The second column takes channel 6 from iSignature, so it always has
                            ' all four quantities, unlike the overlay column elsewhere.
                            lblOverlay_Load.Text = Format(iSignature(6, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Channel 6 fills the second column for all four quantities. In this
                            ' mixed view no cell of either column is set to "---" at any channel
                            ' count.
                            lblOverlay_CCM.Text = Format(iSignature(6, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            lblOverlay_HiEnv.Text = Format(iSignature(6, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblOverlay_LowEnv.Text = Format(iSignature(6, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)

                        End If

                    ' View 4 shows channel 7 (LOAD) or 2 (LMIN).
                    Case 4

                        ' Same group test, now selecting channel 7 for LOAD and channel 2 for
                        ' LMIN.
                        If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then 'LOAD

                            ' The overlay cell for channel 7 is filled only when bOverlay is set.
                            ' The rest of the overlay column is cleared after the If.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' Overlay load for channel 7, scaled by Capacity(7) around 1024.
                                lblOverlay_Load.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iOverlay_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' Channel 7 is read without a channel-count test. Only channels 8 and
                            ' 9 are gated on the count in the single-channel views.
                            lblLoad_Signal.Text = Format(iSignature(7, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Example: Updated_DP 1 and a raw CCM value of -35 give -3.5. With
                            ' Updated_DP 0 the divisor is 1 and the same value shows as -35.
                            lblCCM_Signal.Text = Format(iSignature(7, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(iSignature(7, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(iSignature(7, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then 'Same as above for LMIN

                            ' LMIN view 4 follows the LOAD block, with channel 2 in place of
                            ' channel 7.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' LMIN overlay for view 4 reads channel 2.
                                lblOverlay_Load.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iOverlay_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' Rows are the four quantities of channel 2.
                            lblLoad_Signal.Text = Format(iSignature(2, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Channel 2's quantity indexes 1 to 3 follow the row captions, in the
                            ' same order as every other single-channel view.
                            lblCCM_Signal.Text = Format(iSignature(2, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(iSignature(2, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(iSignature(2, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        Else

                            'Signature
                            lblDeg_Signal.Text = iDegree_Act.ToString

                            'Overlay
                            lblDeg_Overlay.Text = iDegree_Act.ToString
                            ' Mixed view 4: first column channel 2, second column channel 7.
                            lblSignal.Text = Software_Slide_Name(0)
                            ' Second column heading for channel 7, written whatever bOverlay
                            ' holds.
                            lblOverlay.Text = Software_Slide_Name(1)
                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv
                            ' Channel 2 fills the first column at every drawn count.
                            lblLoad_Signal.Text = Format(iSignature(2, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            lblCCM_Signal.Text = Format(iSignature(2, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(iSignature(2, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(iSignature(2, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                            ' The second column reads channel 7 of iSignature for all four
                            ' quantities.
                            lblOverlay_Load.Text = Format(iSignature(7, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Channel 7 fills the second column at every drawn count. By contrast,
                            ' the LOAD-group views 5 and 6 gate channels 8 and 9 on the count.
                            lblOverlay_CCM.Text = Format(iSignature(7, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            lblOverlay_HiEnv.Text = Format(iSignature(7, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblOverlay_LowEnv.Text = Format(iSignature(7, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)

                        End If

                    ' View 5 shows channel 8 (LOAD) or 3 (LMIN). Channel 8 exists only when more
                    ' than 7 channels are drawn.
                    Case 5

                        ' Same group test, now selecting channel 8 for LOAD and channel 3 for
                        ' LMIN.
                        If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then 'LOAD

                            ' With bOverlay set, channel 8's overlay value is read whatever the
                            ' drawn count. The signature rows below are read only when more than 7
                            ' channels are drawn.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' Overlay load for channel 8, scaled by Capacity(8) around 1024.
                                lblOverlay_Load.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iOverlay_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' Channel 8 is read only when more than 7 channels are drawn.
                            ' Otherwise all four rows show "---", so the index into the channel
                            ' dimension stays within what was captured.
                            If iChannels_To_Draw > 7 Then
                                ' Example: with 8 or more channels drawn, these four rows are
                                ' filled from channel 8. With 7 or fewer, including 2, the Else
                                ' arm shows "---" instead.
                                lblLoad_Signal.Text = Format(iSignature(8, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                lblCCM_Signal.Text = Format(iSignature(8, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                lblHiEnv_Signal.Text = Format(iSignature(8, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                lblLowEnv_Signal.Text = Format(iSignature(8, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                            Else
                                ' Counts of 7 or fewer land here. The quantity captions above stay
                                ' in place, so the view keeps its layout but shows no values.
                                lblLoad_Signal.Text = "---"
                                lblCCM_Signal.Text = "---"
                                lblHiEnv_Signal.Text = "---"
                                lblLowEnv_Signal.Text = "---"
                            End If

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then 'Same as above for LMIN

                            ' LMIN view 5 follows the LOAD block, with channel 3 in place of
                            ' channel 8 and Capacity(3) for the overlay.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' LMIN overlay for view 5 reads channel 3.
                                lblOverlay_Load.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iOverlay_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' Channel 3 is read with no channel-count test, unlike channel 8 in
                            ' the LOAD group.
                            lblLoad_Signal.Text = Format(iSignature(3, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Indexes 1 to 3 read channel 3's CCM, high envelope and low envelope,
                            ' in caption order.
                            lblCCM_Signal.Text = Format(iSignature(3, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(iSignature(3, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(iSignature(3, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        Else

                            'Signature
                            lblDeg_Signal.Text = iDegree_Act.ToString

                            'Overlay
                            lblDeg_Overlay.Text = iDegree_Act.ToString
                            ' Mixed view 5: first column channel 3, second column channel 8 if it
                            ' was captured.
                            lblSignal.Text = Software_Slide_Name(0)
                            ' Headers come from Software_Slide_Name whatever the drawn count, even
                            ' when the second column ends up showing "---" in every cell.
                            lblOverlay.Text = Software_Slide_Name(1)
                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv
                            ' The LMIN half of mixed view 5 reads channel 3 for all four rows at
                            ' every drawn count.
                            lblLoad_Signal.Text = Format(iSignature(3, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            lblCCM_Signal.Text = Format(iSignature(3, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(iSignature(3, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(iSignature(3, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Channel 8 fills the second column only with more than 7 channels
                            ' drawn; otherwise all four rows read "---".
                            If iChannels_To_Draw > 7 Then
                                ' Example: with 10 channels drawn, this column shows channel 8's
                                ' four quantities. With 7 it shows "---" in every row.
                                lblOverlay_Load.Text = Format(iSignature(8, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                lblOverlay_CCM.Text = Format(iSignature(8, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                lblOverlay_HiEnv.Text = Format(iSignature(8, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                lblOverlay_LowEnv.Text = Format(iSignature(8, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                            Else
                                ' The header still reads Software_Slide_Name(1) while all four
                                ' cells show "---", so the column stays visible but empty.
                                lblOverlay_Load.Text = "---"
                                lblOverlay_CCM.Text = "---"
                                lblOverlay_HiEnv.Text = "---"
                                lblOverlay_LowEnv.Text = "---"
                            End If

                        End If

                    ' View 6 shows channel 9 (LOAD) or 4 (LMIN). Channel 9 is gated on the channel
                    ' count the same way as channel 8.
                    Case 6

                        ' Same group test, now selecting channel 9 for LOAD and channel 4 for
                        ' LMIN.
                        If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then 'LOAD

                            ' With bOverlay set, channel 9's overlay value is read whatever the
                            ' drawn count. Only the signature rows below are gated on the channel
                            ' count.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' Overlay load for channel 9 uses Capacity(9).
                                lblOverlay_Load.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iOverlay_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' Channel 9 is read only when more than 7 channels are drawn, as in
                            ' view 5.
                            If iChannels_To_Draw > 7 Then
                                ' Example: with 8 or more channels drawn, channel 9's four
                                ' quantities are shown. With 7 or fewer, all four rows show "---".
                                lblLoad_Signal.Text = Format(iSignature(9, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                lblCCM_Signal.Text = Format(iSignature(9, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                lblHiEnv_Signal.Text = Format(iSignature(9, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                lblLowEnv_Signal.Text = Format(iSignature(9, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                            Else
                                lblLoad_Signal.Text = "---"
                                lblCCM_Signal.Text = "---"
                                lblHiEnv_Signal.Text = "---"
                                lblLowEnv_Signal.Text = "---"
                            End If

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then 'Same as above for LMIN

                            ' LMIN view 6 follows the LOAD block, with channel 4 in place of
                            ' channel 9.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' LMIN overlay for view 6 reads channel 4.
                                lblOverlay_Load.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iOverlay_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"
                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' Rows are the four quantities of channel 4.
                            lblLoad_Signal.Text = Format(iSignature(4, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            ' Channel 4's indexes 1 to 3 are read at every drawn count, including
                            ' 2.
                            lblCCM_Signal.Text = Format(iSignature(4, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(iSignature(4, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(iSignature(4, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        Else

                            'Signature
                            lblDeg_Signal.Text = iDegree_Act.ToString

                            'Overlay
                            lblDeg_Overlay.Text = iDegree_Act.ToString
                            ' Mixed view 6 pairs channel 4 on the left with channel 9 on the
                            ' right. bOverlay is not tested here.
                            lblSignal.Text = Software_Slide_Name(0)
                            lblOverlay.Text = Software_Slide_Name(1)
                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv
                            ' The left column is filled from channel 4 at every count.
                            lblLoad_Signal.Text = Format(iSignature(4, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                            lblCCM_Signal.Text = Format(iSignature(4, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(iSignature(4, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(iSignature(4, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                            ' As in view 5, the LOAD channel in the second column is read only
                            ' when more than 7 channels are drawn.
                            If iChannels_To_Draw > 7 Then
                                ' Example: with 8 channels drawn this column shows channel 9. With
                                ' 7 or fewer, every cell reads "---" while the left column is
                                ' still filled.
                                lblOverlay_Load.Text = Format(iSignature(9, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                lblOverlay_CCM.Text = Format(iSignature(9, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                lblOverlay_HiEnv.Text = Format(iSignature(9, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                lblOverlay_LowEnv.Text = Format(iSignature(9, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                            Else
                                lblOverlay_Load.Text = "---"
                                lblOverlay_CCM.Text = "---"
                                lblOverlay_HiEnv.Text = "---"
                                lblOverlay_LowEnv.Text = "---"
                            End If
                        End If

                    ' Corners view: rows are channels (6 to 9, 1 to 4, or pairs), and
                    ' iDetail_Button picks the quantity shown on every row.
                    Case 0 'Corners

                        If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then 'LOAD

                            ' Row names are set before the iDetail_Button choice because they
                            ' depend only on the channel group, not on the quantity.
                            lblLoad.Text = Software_Corner_Name(6)
                            lblCCM.Text = Software_Corner_Name(7)
                            ' With 7 channels drawn this also hides channels 8 and 9, the same
                            ' rule as the LOAD group of view 1.
                            If bTwoChan Then
                                lblHiEnv.Text = ""
                                lblLowEnv.Text = ""
                            Else
                                lblHiEnv.Text = Software_Corner_Name(8)
                                lblLowEnv.Text = Software_Corner_Name(9)
                            End If

                            ' In the corners view iDetail_Button picks which quantity fills the
                            ' four channel rows: 0 load (the only one with an overlay), 1 CCM, 2
                            ' high envelope, 3 low envelope. Any other value sets none of the
                            ' value labels, so they keep their previous text, although the row
                            ' names above were already updated.
                            Select Case iDetail_Button

                                ' Only the load quantity has overlay data, so this is the only
                                ' button case that tests bOverlay.
                                Case 0

                                    ' Button 0 is the only quantity that consults bOverlay. Each
                                    ' arm writes both degree labels, both headers and all four
                                    ' overlay cells, so nothing shown under another button
                                    ' survives.
                                    If bOverlay Then 'Only display overlay when checked
                                        'Signature
                                        lblDeg_Signal.Text = iDegree_Act.ToString

                                        'Overlay
                                        lblDeg_Overlay.Text = iDegree_Act.ToString
                                        lblSignal.Text = Sig_btn_Signal
                                        lblOverlay.Text = Sig_lbl_Overlay
                                        ' Example: Capacity(6) 1000, Updated_DP 1 (divisor 10) and
                                        ' a raw overlay sample of 1280 give 100 * (1280 - 1024) /
                                        ' 1024 = 25.
                                        lblOverlay_Load.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iOverlay_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblOverlay_CCM.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iOverlay_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        If bTwoChan Then
                                            lblOverlay_HiEnv.Text = "---"
                                            lblOverlay_LowEnv.Text = "---"
                                        Else
                                            ' Reached for counts other than 2 and 7. Channels 8
                                            ' and 9 each use their own Capacity entry.
                                            lblOverlay_HiEnv.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iOverlay_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                            lblOverlay_LowEnv.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iOverlay_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        End If

                                    Else

                                        'Signature
                                        lblDeg_Signal.Text = iDegree_Act.ToString

                                        'Overlay
                                        lblDeg_Overlay.Text = "---"
                                        lblSignal.Text = Sig_btn_Signal
                                        lblOverlay.Text = "---"
                                        lblOverlay_Load.Text = "---"
                                        lblOverlay_CCM.Text = "---"
                                        lblOverlay_HiEnv.Text = "---"
                                        lblOverlay_LowEnv.Text = "---"

                                    End If

                                    ' Load rows read third index 0 for each channel 6 to 9.
                                    lblLoad_Signal.Text = Format(iSignature(6, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                    ' Channel 7's load value comes from quantity index 0, the same
                                    ' index used for channel 6 on the row above.
                                    lblCCM_Signal.Text = Format(iSignature(7, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                    If bTwoChan Then
                                        lblHiEnv_Signal.Text = "---"
                                        lblLowEnv_Signal.Text = "---"
                                    Else
                                        lblHiEnv_Signal.Text = Format(iSignature(8, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(iSignature(9, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                    End If

                                ' CCM rows carry no overlay, so the overlay column and its degree
                                ' are forced to "---" whatever bOverlay says.
                                Case 1

                                    ' Buttons 1 to 3 always print the signal degree and blank the
                                    ' overlay degree. Moving from button 0 with bOverlay on
                                    ' therefore clears the whole overlay side.
                                    lblDeg_Signal.Text = iDegree_Act.ToString
                                    lblDeg_Overlay.Text = "---"

                                    ' With a single quantity on every row, the first column header
                                    ' names that quantity instead of the signal caption.
                                    lblSignal.Text = "CCM"
                                    ' The overlay header is blanked along with all four overlay
                                    ' cells below, so the second column is empty for this button.
                                    lblOverlay.Text = "---"

                                    ' Third index 1 selects CCM for each channel.
                                    lblLoad_Signal.Text = Format(iSignature(6, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                    ' Example: in time mode, Degree 35 with iDegree 35 reads
                                    ' iSignature(7, 0, 1), the sample at index 0 of channel 7's
                                    ' CCM.
                                    lblCCM_Signal.Text = Format(iSignature(7, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                    If bTwoChan Then
                                        lblHiEnv_Signal.Text = "---"
                                        lblLowEnv_Signal.Text = "---"
                                    Else
                                        lblHiEnv_Signal.Text = Format(iSignature(8, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(iSignature(9, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                    End If

                                    ' Cleared after the rows, so overlay values shown under button
                                    ' 0 do not remain when CCM is selected.
                                    lblOverlay_Load.Text = "---"
                                    lblOverlay_CCM.Text = "---"
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"

                                ' High envelope: third index 2 on each channel, with the overlay
                                ' column blank.
                                Case 2

                                    lblDeg_Signal.Text = iDegree_Act.ToString
                                    lblDeg_Overlay.Text = "---"

                                    ' The header names the quantity, here the high-envelope
                                    ' caption, because every row shows that quantity for a
                                    ' different channel.
                                    lblSignal.Text = Sig_lbl_HighEnv
                                    lblOverlay.Text = "---"

                                    ' Quantity index 2 is used on every channel row, so all four
                                    ' rows show the same measure for different channels.
                                    lblLoad_Signal.Text = Format(iSignature(6, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblCCM_Signal.Text = Format(iSignature(7, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                    If bTwoChan Then
                                        lblHiEnv_Signal.Text = "---"
                                        lblLowEnv_Signal.Text = "---"
                                    Else
                                        lblHiEnv_Signal.Text = Format(iSignature(8, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(iSignature(9, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                    End If

                                    lblOverlay_Load.Text = "---"
                                    lblOverlay_CCM.Text = "---"
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"
                                ' Low envelope: third index 3 on each channel, with the overlay
                                ' column blank.
                                Case 3

                                    lblDeg_Signal.Text = iDegree_Act.ToString
                                    lblDeg_Overlay.Text = "---"

                                    ' The low-envelope caption heads the column, just as the
                                    ' high-envelope caption does for button 2.
                                    lblSignal.Text = Sig_lbl_LowEnv
                                    lblOverlay.Text = "---"

                                    ' Quantity index 3 on channels 6 and 7. Channels 8 and 9
                                    ' follow under the same bTwoChan test as the other buttons.
                                    lblLoad_Signal.Text = Format(iSignature(6, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblCCM_Signal.Text = Format(iSignature(7, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                    If bTwoChan Then
                                        lblHiEnv_Signal.Text = "---"
                                        lblLowEnv_Signal.Text = "---"
                                    Else
                                        lblHiEnv_Signal.Text = Format(iSignature(8, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(iSignature(9, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                    End If

                                    lblOverlay_Load.Text = "---"
                                    lblOverlay_CCM.Text = "---"
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"

                            End Select

                        ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then 'Same as above for LMIN

                            ' LMIN corners use channels 1 to 4 and hide 3 and 4 only when exactly
                            ' 2 channels are drawn.
                            lblLoad.Text = Software_Corner_Name(1)
                            lblCCM.Text = Software_Corner_Name(2)
                            ' Example: 7 channels drawn makes bTwoChan True but the count test
                            ' False, so channels 3 and 4 keep their names here. The LOAD corners
                            ' hide 8 and 9 for the same count.
                            If bTwoChan And iChannels_To_Draw = 2 Then
                                lblHiEnv.Text = ""
                                lblLowEnv.Text = ""
                            Else
                                lblHiEnv.Text = Software_Corner_Name(3)
                                lblLowEnv.Text = Software_Corner_Name(4)
                            End If

                            ' Same quantity selection as the LOAD corners: 0 load with optional
                            ' overlay, then CCM, high and low envelope.
                            Select Case iDetail_Button

                                Case 0

                                    ' As in the LOAD corners, both arms write the degree labels,
                                    ' both headers and all four overlay cells.
                                    If bOverlay Then 'Only display overlay when checked
                                        'Signature
                                        lblDeg_Signal.Text = iDegree_Act.ToString

                                        'Overlay
                                        lblDeg_Overlay.Text = iDegree_Act.ToString
                                        lblSignal.Text = Sig_btn_Signal
                                        lblOverlay.Text = Sig_lbl_Overlay
                                        ' LMIN corner overlays read iOverlay_Curve channels 1 to
                                        ' 4, each with its own Capacity.
                                        lblOverlay_Load.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iOverlay_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblOverlay_CCM.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iOverlay_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        If bTwoChan And iChannels_To_Draw = 2 Then
                                            lblOverlay_HiEnv.Text = "---"
                                            lblOverlay_LowEnv.Text = "---"
                                        Else
                                            ' Reached for every count except exactly 2, so
                                            ' channels 3 and 4 of iOverlay_Curve are read when 7
                                            ' channels are drawn too.
                                            lblOverlay_HiEnv.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iOverlay_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                            lblOverlay_LowEnv.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iOverlay_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        End If

                                    Else

                                        'Signature
                                        lblDeg_Signal.Text = iDegree_Act.ToString

                                        'Overlay
                                        lblDeg_Overlay.Text = "---"
                                        lblSignal.Text = Sig_btn_Signal
                                        lblOverlay.Text = "---"
                                        lblOverlay_Load.Text = "---"
                                        lblOverlay_CCM.Text = "---"
                                        lblOverlay_HiEnv.Text = "---"
                                        lblOverlay_LowEnv.Text = "---"

                                    End If

                                    ' Load rows for channels 1 to 4 use third index 0.
                                    lblLoad_Signal.Text = Format(iSignature(1, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                    ' Channel 2's load sample, at quantity index 0 like channel 1.
                                    lblCCM_Signal.Text = Format(iSignature(2, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                    ' Same count test as the names, so a hidden row never shows a
                                    ' value.
                                    If bTwoChan And iChannels_To_Draw = 2 Then
                                        lblHiEnv_Signal.Text = "---"
                                        lblLowEnv_Signal.Text = "---"
                                    Else
                                        lblHiEnv_Signal.Text = Format(iSignature(3, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(iSignature(4, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                    End If

                                ' CCM for channels 1 to 4, with no overlay column.
                                Case 1

                                    ' The signal degree is printed and the overlay degree blanked,
                                    ' as for every button other than 0.
                                    lblDeg_Signal.Text = iDegree_Act.ToString
                                    lblDeg_Overlay.Text = "---"

                                    lblSignal.Text = "CCM"
                                    lblOverlay.Text = "---"

                                    ' Third index 1 on channels 1 to 4.
                                    lblLoad_Signal.Text = Format(iSignature(1, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                    ' Example: Updated_DP 2 with iSignature(2, i, 1) = 987 gives
                                    ' 9.87.
                                    lblCCM_Signal.Text = Format(iSignature(2, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                    If bTwoChan And iChannels_To_Draw = 2 Then
                                        lblHiEnv_Signal.Text = "---"
                                        lblLowEnv_Signal.Text = "---"
                                    Else
                                        lblHiEnv_Signal.Text = Format(iSignature(3, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(iSignature(4, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                    End If

                                    lblOverlay_Load.Text = "---"
                                    lblOverlay_CCM.Text = "---"
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"

                                ' High envelope for channels 1 to 4 uses third index 2.
                                Case 2

                                    ' Button 2 follows button 1, with quantity index 2 and the
                                    ' high-envelope caption.
                                    lblDeg_Signal.Text = iDegree_Act.ToString
                                    lblDeg_Overlay.Text = "---"

                                    lblSignal.Text = Sig_lbl_HighEnv
                                    lblOverlay.Text = "---"

                                    ' Quantity index 2 for channels 1 and 2. Channels 3 and 4
                                    ' follow only when the count is not exactly 2.
                                    lblLoad_Signal.Text = Format(iSignature(1, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblCCM_Signal.Text = Format(iSignature(2, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                    If bTwoChan And iChannels_To_Draw = 2 Then
                                        lblHiEnv_Signal.Text = "---"
                                        lblLowEnv_Signal.Text = "---"
                                    Else
                                        lblHiEnv_Signal.Text = Format(iSignature(3, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(iSignature(4, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                    End If

                                    lblOverlay_Load.Text = "---"
                                    lblOverlay_CCM.Text = "---"
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"

                                ' Low envelope for channels 1 to 4 uses third index 3.
                                Case 3

                                    lblDeg_Signal.Text = iDegree_Act.ToString
                                    lblDeg_Overlay.Text = "---"

                                    lblSignal.Text = Sig_lbl_LowEnv
                                    lblOverlay.Text = "---"

                                    ' Quantity index 3 for channels 1 and 2. Channels 3 and 4 are
                                    ' again gated on a count of exactly 2.
                                    lblLoad_Signal.Text = Format(iSignature(1, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblCCM_Signal.Text = Format(iSignature(2, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                    If bTwoChan And iChannels_To_Draw = 2 Then
                                        lblHiEnv_Signal.Text = "---"
                                        lblLowEnv_Signal.Text = "---"
                                    Else
                                        lblHiEnv_Signal.Text = Format(iSignature(3, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(iSignature(4, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                    End If

                                    lblOverlay_Load.Text = "---"
                                    lblOverlay_CCM.Text = "---"
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"

                            End Select

                        Else

                            ' Mixed corners: each row pairs an LMIN channel with the LOAD channel
                            ' five higher, and the If below sets the final high and low envelope
                            ' names.
                            lblLoad.Text = "CH1 / CH6"
                            lblCCM.Text = "CH2 / CH7"
                            lblHiEnv.Text = "CH3 / CH8"
                            lblLowEnv.Text = "CH4 / CH9"
                            ' Example: 7 channels drawn gives "CH3 / ---", because this test uses
                            ' bTwoChan alone. The LMIN-only corners keep the names of channels 3
                            ' and 4 for 7.
                            If bTwoChan Then
                                lblHiEnv.Text = "CH3 / ---"
                                lblLowEnv.Text = "CH4 / ---"
                            Else
                                lblHiEnv.Text = "CH3 / CH8"
                                lblLowEnv.Text = "CH4 / CH9"
                            End If

                            ' In mixed corners both columns are signature data for every quantity,
                            ' so no case tests bOverlay.
                            Select Case iDetail_Button

                                ' Every button case here writes both degree labels and both
                                ' headers, so the whole panel is refreshed whichever quantity is
                                ' chosen.
                                Case 0

                                    'Signature
                                    lblDeg_Signal.Text = iDegree_Act.ToString

                                    'Overlay
                                    lblDeg_Overlay.Text = iDegree_Act.ToString
                                    lblSignal.Text = Software_Slide_Name(0)
                                    lblOverlay.Text = Software_Slide_Name(1)

                                    ' The first column reads LMIN channels 1 to 4 with the third
                                    ' index equal to the button value.
                                    lblLoad_Signal.Text = Format(iSignature(1, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblCCM_Signal.Text = Format(iSignature(2, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                    ' Channels 3 and 4 are read at any channel count, so the left
                                    ' column never shows "---".
                                    lblHiEnv_Signal.Text = Format(iSignature(3, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblLowEnv_Signal.Text = Format(iSignature(4, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                    ' The second column reads LOAD channels 6 to 9 from
                                    ' iSignature. Channels 8 and 9 are skipped for two-channel
                                    ' layouts.
                                    lblOverlay_Load.Text = Format(iSignature(6, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                    ' Channel 7 is read at every count. Only channels 8 and 9 in
                                    ' the same column depend on bTwoChan.
                                    lblOverlay_CCM.Text = Format(iSignature(7, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                    If bTwoChan Then
                                        lblOverlay_HiEnv.Text = "---"
                                        lblOverlay_LowEnv.Text = "---"
                                    Else
                                        lblOverlay_HiEnv.Text = Format(iSignature(8, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                        lblOverlay_LowEnv.Text = Format(iSignature(9, Degree - iDegree, 0) / 10 ^ Updated_DP, Sig_DP_String)
                                    End If

                                Case 1

                                    'Signature
                                    lblDeg_Signal.Text = iDegree_Act.ToString

                                    'Overlay
                                    lblDeg_Overlay.Text = iDegree_Act.ToString
                                    lblSignal.Text = Software_Slide_Name(0)
                                    lblOverlay.Text = Software_Slide_Name(1)

                                    ' CCM pair: third index 1 on both channel groups.
                                    lblLoad_Signal.Text = Format(iSignature(1, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                    ' Example: Updated_DP 1 and iSignature(2, i, 1) = 42 give 4.2
                                    ' on the left of the "CH2 / CH7" row.
                                    lblCCM_Signal.Text = Format(iSignature(2, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblHiEnv_Signal.Text = Format(iSignature(3, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblLowEnv_Signal.Text = Format(iSignature(4, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                    ' The right column uses the same quantity index, 1, for
                                    ' channels 6 and 7, so each row shows the same measure for
                                    ' both channels.
                                    lblOverlay_Load.Text = Format(iSignature(6, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblOverlay_CCM.Text = Format(iSignature(7, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                    If bTwoChan Then
                                        lblOverlay_HiEnv.Text = "---"
                                        lblOverlay_LowEnv.Text = "---"
                                    Else
                                        lblOverlay_HiEnv.Text = Format(iSignature(8, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                        lblOverlay_LowEnv.Text = Format(iSignature(9, Degree - iDegree, 1) / 10 ^ Updated_DP, Sig_DP_String)
                                    End If

                                Case 2

                                    'Signature
                                    lblDeg_Signal.Text = iDegree_Act.ToString

                                    'Overlay
                                    lblDeg_Overlay.Text = iDegree_Act.ToString
                                    lblSignal.Text = Software_Slide_Name(0)
                                    lblOverlay.Text = Software_Slide_Name(1)

                                    ' High envelope pair: third index 2 on both channel groups.
                                    lblLoad_Signal.Text = Format(iSignature(1, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblCCM_Signal.Text = Format(iSignature(2, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblHiEnv_Signal.Text = Format(iSignature(3, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblLowEnv_Signal.Text = Format(iSignature(4, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                    ' Channels 6 and 7 at index 2 fill the right column's first
                                    ' two rows at every count.
                                    lblOverlay_Load.Text = Format(iSignature(6, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblOverlay_CCM.Text = Format(iSignature(7, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                    If bTwoChan Then
                                        lblOverlay_HiEnv.Text = "---"
                                        lblOverlay_LowEnv.Text = "---"
                                    Else
                                        lblOverlay_HiEnv.Text = Format(iSignature(8, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                        lblOverlay_LowEnv.Text = Format(iSignature(9, Degree - iDegree, 2) / 10 ^ Updated_DP, Sig_DP_String)
                                    End If

                                Case 3

                                    'Signature
                                    lblDeg_Signal.Text = iDegree_Act.ToString

                                    'Overlay
                                    lblDeg_Overlay.Text = iDegree_Act.ToString
                                    lblSignal.Text = Software_Slide_Name(0)
                                    lblOverlay.Text = Software_Slide_Name(1)

                                    ' Low envelope pair: third index 3 on both channel groups.
                                    lblLoad_Signal.Text = Format(iSignature(1, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblCCM_Signal.Text = Format(iSignature(2, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblHiEnv_Signal.Text = Format(iSignature(3, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblLowEnv_Signal.Text = Format(iSignature(4, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                    ' Channels 6 and 7 at index 3. Only channels 8 and 9 below
                                    ' depend on bTwoChan.
                                    lblOverlay_Load.Text = Format(iSignature(6, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                    lblOverlay_CCM.Text = Format(iSignature(7, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                    If bTwoChan Then
                                        lblOverlay_HiEnv.Text = "---"
                                        lblOverlay_LowEnv.Text = "---"
                                    Else
                                        lblOverlay_HiEnv.Text = Format(iSignature(8, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                        lblOverlay_LowEnv.Text = Format(iSignature(9, Degree - iDegree, 3) / 10 ^ Updated_DP, Sig_DP_String)
                                    End If

                            End Select

                        End If

                End Select

            Else 'Talsaro_Signature

                ' This replaces the degree or millisecond value set at the top with the channel-0
                ' position curve at the same index. It applies even in time mode, where lblDeg
                ' still reads "Time (ms)". It must come after the time conversion, because it
                ' overrides that result.
                If iCaptureMode = 5 Or bDrawSignature(8) Then
                    ' Example: iCaptureMode 5 with iPos_Curve(0, 40) = 1875 makes both degree
                    ' labels show 1875 instead of the degree or time computed above. The index
                    ' Degree - iDegree is the same one the curve reads below use, so the position
                    ' and the values come from the same sample.
                    iDegree_Act = iPos_Curve(0, Degree - iDegree)
                End If

                ' In this branch every value, signature or overlay, comes from raw 1024-centred
                ' curve arrays scaled by Capacity. Load, CCM and the envelopes are held in
                ' separate arrays (iSignature_Curve, iCCM_Curve, iHighEnv_Curve, iLowEnv_Curve),
                ' not in a third index.
                Select Case pbxSignature.Tag

                    ' Talsaro view 1 keeps the same group tests and row layout as the other
                    ' branch. Only the signature source and its scaling differ.
                    Case 1

                        If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then 'LOAD

                            ' Talsaro_Signature LOAD group, four channels: the overlay reads
                            ' iOverlay_Curve and the signature reads iSignature_Curve, both scaled
                            ' around 1024.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                ' Same signal caption in both arms, so only the overlay side
                                ' follows bOverlay.
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' The overlay column is computed exactly as in the non-Talsaro
                                ' view 1, so switching Talsaro_Signature changes only the
                                ' signature column.
                                lblOverlay_Load.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iOverlay_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                lblOverlay_CCM.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iOverlay_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                ' With 7 channels drawn, channels 8 and 9 are blanked here as
                                ' well.
                                If bTwoChan Then
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"
                                Else
                                    lblOverlay_HiEnv.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iOverlay_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblOverlay_LowEnv.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iOverlay_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                End If

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"
                                lblOverlay_CCM.Text = "---"
                                lblOverlay_HiEnv.Text = "---"
                                lblOverlay_LowEnv.Text = "---"

                            End If

                            ' Row names follow channels 6 to 9, as in the non-Talsaro view.
                            lblLoad.Text = Software_Corner_Name(6)
                            ' Row names use the same Software_Corner_Name entries as the
                            ' non-Talsaro view, so both branches label the channels alike.
                            lblCCM.Text = Software_Corner_Name(7)
                            ' With 7 channels drawn this hides channels 8 and 9 too, the same rule
                            ' the overlay cells above use.
                            If bTwoChan Then
                                lblHiEnv.Text = ""
                                lblLowEnv.Text = ""
                            Else
                                lblHiEnv.Text = Software_Corner_Name(8)
                                lblLowEnv.Text = Software_Corner_Name(9)
                            End If

                            ' Raw curve samples are centred on 1024. The value shown is (raw -
                            ' 1024) / 1024 times Capacity(ch) / 10 ^ Updated_DP, so raw 1024 reads
                            ' zero, raw 2048 reads the whole Capacity, and raw 0 reads minus
                            ' Capacity. For example, Capacity 5000 with Updated_DP 1 gives 500.0,
                            ' and raw 1536 then shows 250.0. VB's "/" always returns a Double, so
                            ' the fraction is kept; "\" would truncate it to -1, 0 or 1.
                            lblLoad_Signal.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iSignature_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Example: Capacity(7) 3000, Updated_DP 0 and a raw sample of 0 give
                            ' 3000 * (0 - 1024) / 1024 = -3000.
                            lblCCM_Signal.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iSignature_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' With two channels the envelope values are left empty here rather
                            ' than "---".
                            If bTwoChan Then
                                lblHiEnv_Signal.Text = ""
                                lblLowEnv_Signal.Text = ""
                            Else
                                ' Reached for counts other than 2 and 7, reading channels 8 and 9
                                ' from iSignature_Curve, each with its own Capacity entry.
                                lblHiEnv_Signal.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iSignature_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                lblLowEnv_Signal.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iSignature_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            End If

                        ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then 'Same as above for LMIN

                            ' LMIN counterpart: channels 1 to 4, with 3 and 4 hidden only for
                            ' exactly 2 channels.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' The overlay for channels 1 and 2 uses the same centred scaling
                                ' as the signature column, each channel with its own Capacity.
                                lblOverlay_Load.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iOverlay_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                lblOverlay_CCM.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iOverlay_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                ' Hidden only when exactly 2 channels are drawn. With 7, channels
                                ' 3 and 4 are read.
                                If bTwoChan And iChannels_To_Draw = 2 Then
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"
                                Else
                                    lblOverlay_HiEnv.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iOverlay_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblOverlay_LowEnv.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iOverlay_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                End If

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"
                                lblOverlay_CCM.Text = "---"
                                lblOverlay_HiEnv.Text = "---"
                                lblOverlay_LowEnv.Text = "---"

                            End If

                            lblLoad.Text = Software_Corner_Name(1)
                            lblCCM.Text = Software_Corner_Name(2)
                            ' The names of channels 3 and 4 follow the same exact-2 test, so names
                            ' and values stay in step.
                            If bTwoChan And iChannels_To_Draw = 2 Then
                                lblHiEnv.Text = ""
                                lblLowEnv.Text = ""
                            Else
                                lblHiEnv.Text = Software_Corner_Name(3)
                                lblLowEnv.Text = Software_Corner_Name(4)
                            End If

                            ' The signature load of channels 1 and 2 comes from iSignature_Curve
                            ' with Capacity(1) and Capacity(2).
                            lblLoad_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iSignature_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblCCM_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iSignature_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Here the two hidden rows show "---", while the Talsaro LOAD block
                            ' above leaves them empty.
                            If bTwoChan And iChannels_To_Draw = 2 Then
                                lblHiEnv_Signal.Text = "---"
                                lblLowEnv_Signal.Text = "---"
                            Else
                                ' Example: Capacity(3) 500, Updated_DP 1 and a raw sample of 2048
                                ' give 50 * 1 = 50, the whole scaled Capacity.
                                lblHiEnv_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iSignature_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                lblLowEnv_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iSignature_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            End If

                        Else

                            ' Both arms set the same headers and row names, so bOverlay does not
                            ' change this mixed view.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                ' Both headers are the two Software_Slide_Name entries, as in the
                                ' non-Talsaro mixed view.
                                lblSignal.Text = Software_Slide_Name(0)
                                lblOverlay.Text = Software_Slide_Name(1)
                                lblLoad.Text = "CH1 / CH6"
                                lblCCM.Text = "CH2 / CH7"
                                If bTwoChan Then
                                    lblHiEnv.Text = "CH3 / ---"
                                    lblLowEnv.Text = "CH4 / ---"
                                Else
                                    lblHiEnv.Text = "CH3 / CH8"
                                    lblLowEnv.Text = "CH4 / CH9"
                                End If
                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Software_Slide_Name(0)
                                lblOverlay.Text = Software_Slide_Name(1)
                                lblLoad.Text = "CH1 / CH6"
                                lblCCM.Text = "CH2 / CH7"
                                If bTwoChan Then
                                    lblHiEnv.Text = "CH3 / ---"
                                    lblLowEnv.Text = "CH4 / ---"
                                Else
                                    lblHiEnv.Text = "CH3 / CH8"
                                    lblLowEnv.Text = "CH4 / CH9"
                                End If
                            End If

                            ' The first column is LMIN channels 1 to 4 from iSignature_Curve.
                            ' Channels 3 and 4 are read whatever the channel count.
                            lblLoad_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iSignature_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Example: Capacity(2) 1000, Updated_DP 0 and a raw sample of 768 give
                            ' 1000 * -0.25 = -250.
                            lblCCM_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iSignature_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iSignature_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iSignature_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            ' The second column is LOAD channels 6 to 9 from iSignature_Curve, not
                            ' iOverlay_Curve, so it shows the paired channel's signature.
                            lblOverlay_Load.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iSignature_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Channel 7 fills the second column at every count, scaled by its own
                            ' Capacity(7).
                            lblOverlay_CCM.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iSignature_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            If bTwoChan Then
                                lblOverlay_HiEnv.Text = "---"
                                lblOverlay_LowEnv.Text = "---"
                            Else
                                ' Reached for counts other than 2 and 7.
                                lblOverlay_HiEnv.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iSignature_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                lblOverlay_LowEnv.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iSignature_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            End If

                        End If

                    ' Talsaro view 2: one channel (5 or 0), with each quantity taken from its own
                    ' curve array and scaled by the same Capacity.
                    Case 2

                        If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then 'LOAD

                            ' Only the load overlay cell depends on bOverlay. The other three
                            ' overlay cells are cleared after the If.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' Overlay load for channel 5, from iOverlay_Curve.
                                lblOverlay_Load.Text = Format(Val((Capacity(5) / 10 ^ Updated_DP) * ((iOverlay_Curve(5, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            ' Quantity captions replace any channel names left in these labels by
                            ' views 1 and 0.
                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' All four rows use Capacity(5); only the source array differs from
                            ' row to row.
                            lblLoad_Signal.Text = Format(Val((Capacity(5) / 10 ^ Updated_DP) * ((iSignature_Curve(5, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' iCCM_Curve is scaled by Capacity(5), the same factor as the load
                            ' row. A raw CCM sample of 1536 therefore shows half of Capacity(5) /
                            ' 10 ^ Updated_DP.
                            lblCCM_Signal.Text = Format(Val((Capacity(5) / 10 ^ Updated_DP) * ((iCCM_Curve(5, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Example: Capacity(5) 2000, Updated_DP 0 and a high-envelope sample
                            ' of 1100 give 2000 * 76 / 1024, about 148.4 before formatting.
                            lblHiEnv_Signal.Text = Format(Val((Capacity(5) / 10 ^ Updated_DP) * ((iHighEnv_Curve(5, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(Val((Capacity(5) / 10 ^ Updated_DP) * ((iLowEnv_Curve(5, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then 'Same as above for LMIN

                            ' The LMIN block mirrors the LOAD block, with channel 0 and
                            ' Capacity(0).
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' LMIN overlay for view 2 reads channel 0 with Capacity(0).
                                lblOverlay_Load.Text = Format(Val(Capacity(0) / 10 ^ Updated_DP * ((iOverlay_Curve(0, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' Channel 0 across the four curve arrays, all scaled by Capacity(0).
                            lblLoad_Signal.Text = Format(Val(Capacity(0) / 10 ^ Updated_DP * ((iSignature_Curve(0, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' This line has no parentheses around the Capacity term, but ^ binds
                            ' before / and *, and / and * run left to right. The result is
                            ' Capacity(0) / 10 ^ Updated_DP times the centred fraction, the same
                            ' value as the parenthesised form.
                            lblCCM_Signal.Text = Format(Val(Capacity(0) / 10 ^ Updated_DP * ((iCCM_Curve(0, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(Val(Capacity(0) / 10 ^ Updated_DP * ((iHighEnv_Curve(0, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(Val(Capacity(0) / 10 ^ Updated_DP * ((iLowEnv_Curve(0, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        Else

                            'Signature
                            lblDeg_Signal.Text = iDegree_Act.ToString

                            'Overlay
                            lblDeg_Overlay.Text = iDegree_Act.ToString
                            ' Mixed view 2: first column channel 0, second column channel 5, both
                            ' from the signature-side arrays. bOverlay is not consulted.
                            lblSignal.Text = Software_Slide_Name(0)
                            ' Both headers come from Software_Slide_Name, and bOverlay is not read
                            ' in this arm.
                            lblOverlay.Text = Software_Slide_Name(1)
                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv
                            ' Channel 0 fills the first column from all four curve arrays at every
                            ' count.
                            lblLoad_Signal.Text = Format(Val(Capacity(0) / 10 ^ Updated_DP * ((iSignature_Curve(0, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblCCM_Signal.Text = Format(Val(Capacity(0) / 10 ^ Updated_DP * ((iCCM_Curve(0, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(Val(Capacity(0) / 10 ^ Updated_DP * ((iHighEnv_Curve(0, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(Val(Capacity(0) / 10 ^ Updated_DP * ((iLowEnv_Curve(0, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            ' The second column is channel 5's signature, CCM and envelope curves,
                            ' not the overlay.
                            lblOverlay_Load.Text = Format(Val((Capacity(5) / 10 ^ Updated_DP) * ((iSignature_Curve(5, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Example: Capacity(5) 1024, Updated_DP 0 and a raw CCM sample of 1000
                            ' give 1024 * (-24 / 1024) = -24.
                            lblOverlay_CCM.Text = Format(Val((Capacity(5) / 10 ^ Updated_DP) * ((iCCM_Curve(5, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblOverlay_HiEnv.Text = Format(Val((Capacity(5) / 10 ^ Updated_DP) * ((iHighEnv_Curve(5, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblOverlay_LowEnv.Text = Format(Val((Capacity(5) / 10 ^ Updated_DP) * ((iLowEnv_Curve(5, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                        End If

                    ' Talsaro view 3: channel 6 (LOAD) or 1 (LMIN).
                    Case 3

                        If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then 'LOAD

                            ' As in view 2, bOverlay decides only the load overlay cell, the
                            ' overlay header and the overlay degree.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' The overlay for channel 6 is the same expression as in the
                                ' non-Talsaro view 3.
                                lblOverlay_Load.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iOverlay_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' The four curve arrays at channel 6, each scaled by Capacity(6).
                            lblLoad_Signal.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iSignature_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Example: Capacity(6) 4000, Updated_DP 2 (divisor 100) and a raw CCM
                            ' sample of 1280 give 40 * 0.25 = 10.
                            lblCCM_Signal.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iCCM_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iHighEnv_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iLowEnv_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then 'Same as above for LMIN

                            ' LMIN view 3 mirrors the LOAD block, with channel 1 and Capacity(1).
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' Channel 1's overlay uses Capacity(1), the same factor as its
                                ' signature rows below.
                                lblOverlay_Load.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iOverlay_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' The LMIN rows read channel 1 in every curve array.
                            lblLoad_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iSignature_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Example: Capacity(1) 800, Updated_DP 0 and a raw CCM sample of 1024
                            ' give 0.
                            lblCCM_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iCCM_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iHighEnv_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iLowEnv_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        Else

                            'Signature
                            lblDeg_Signal.Text = iDegree_Act.ToString

                            'Overlay
                            lblDeg_Overlay.Text = iDegree_Act.ToString
                            ' Both headers come from Software_Slide_Name, and bOverlay is not
                            ' read.
                            lblSignal.Text = Software_Slide_Name(0)
                            lblOverlay.Text = Software_Slide_Name(1)
                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv
                            ' Mixed view 3: channel 1 in the first column and channel 6 in the
                            ' second.
                            lblLoad_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iSignature_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Channel 1's curves fill the first column at every count.
                            lblCCM_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iCCM_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iHighEnv_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iLowEnv_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            ' Channel 6's signature-side curves fill the second column, not
                            ' iOverlay_Curve, each scaled by Capacity(6).
                            lblOverlay_Load.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iSignature_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblOverlay_CCM.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iCCM_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblOverlay_HiEnv.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iHighEnv_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblOverlay_LowEnv.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iLowEnv_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                        End If

                    ' Talsaro view 4: channel 7 (LOAD) or 2 (LMIN).
                    Case 4

                        If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then 'LOAD

                            ' The overlay cell for channel 7 is filled only when bOverlay is set.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' Example: Capacity(7) 1000, Updated_DP 0 and a raw overlay sample
                                ' of 1536 give 500.
                                lblOverlay_Load.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iOverlay_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' Channel 7 is read without a channel-count test.
                            lblLoad_Signal.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iSignature_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Channel 7's CCM uses Capacity(7), the same factor as its load row.
                            lblCCM_Signal.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iCCM_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iHighEnv_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iLowEnv_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then 'Same as above for LMIN

                            ' LMIN view 4 mirrors the LOAD block, with channel 2 and Capacity(2).
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' The overlay for channel 2, scaled by Capacity(2).
                                lblOverlay_Load.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iOverlay_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' Channel 2 across the four curve arrays.
                            lblLoad_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iSignature_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Example: Capacity(2) 1000, Updated_DP 1 and a raw CCM sample of 512
                            ' give 100 * -0.5 = -50.
                            lblCCM_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iCCM_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iHighEnv_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iLowEnv_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        Else

                            'Signature
                            lblDeg_Signal.Text = iDegree_Act.ToString

                            'Overlay
                            lblDeg_Overlay.Text = iDegree_Act.ToString
                            ' Both headers come from Software_Slide_Name, written whatever
                            ' bOverlay holds.
                            lblSignal.Text = Software_Slide_Name(0)
                            lblOverlay.Text = Software_Slide_Name(1)
                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv
                            ' Channel 2's four curves fill the first column.
                            lblLoad_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iSignature_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblCCM_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iCCM_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iHighEnv_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iLowEnv_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            ' The second column of mixed view 4 is channel 7 from the
                            ' signature-side arrays.
                            lblOverlay_Load.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iSignature_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Channel 7 fills the second column at every drawn count.
                            lblOverlay_CCM.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iCCM_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblOverlay_HiEnv.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iHighEnv_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblOverlay_LowEnv.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iLowEnv_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                        End If

                    ' Talsaro view 5: channel 8 (LOAD) or 3 (LMIN).
                    Case 5

                        If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then 'LOAD

                            ' With bOverlay set, channel 8's overlay is read at any count, while
                            ' the signature rows below are gated on more than 7 channels.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' Scaled by Capacity(8), the same factor as channel 8's signature
                                ' rows.
                                lblOverlay_Load.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iOverlay_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' Channel 8 is read from the curve arrays only when more than 7
                            ' channels are drawn.
                            If iChannels_To_Draw > 7 Then
                                ' Example: with 10 channels drawn, channel 8 is read from all four
                                ' curve arrays. With 7 or fewer, every row shows "---".
                                lblLoad_Signal.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iSignature_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                lblCCM_Signal.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iCCM_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                lblHiEnv_Signal.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iHighEnv_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                lblLowEnv_Signal.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iLowEnv_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            Else
                                ' The quantity captions stay in place, so the view keeps its
                                ' layout with no values.
                                lblLoad_Signal.Text = "---"
                                lblCCM_Signal.Text = "---"
                                lblHiEnv_Signal.Text = "---"
                                lblLowEnv_Signal.Text = "---"
                            End If

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then 'Same as above for LMIN

                            ' LMIN view 5 mirrors the LOAD block, with channel 3 and Capacity(3).
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' The overlay for channel 3, scaled by Capacity(3).
                                lblOverlay_Load.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iOverlay_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' Channel 3 across the four curve arrays, scaled by Capacity(3).
                            lblLoad_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iSignature_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Channel 3 is read from all four curve arrays at every drawn count.
                            lblCCM_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iCCM_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iHighEnv_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iLowEnv_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        Else

                            'Signature
                            lblDeg_Signal.Text = iDegree_Act.ToString

                            'Overlay
                            lblDeg_Overlay.Text = iDegree_Act.ToString
                            ' Both headers come from Software_Slide_Name.
                            lblSignal.Text = Software_Slide_Name(0)
                            lblOverlay.Text = Software_Slide_Name(1)
                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv
                            ' Channel 3 fills the first column at every drawn count.
                            lblLoad_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iSignature_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblCCM_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iCCM_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iHighEnv_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iLowEnv_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            ' The second column reads channel 8 here with no channel-count test,
                            ' unlike the LOAD-only block above.
                            lblOverlay_Load.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iSignature_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Channel 8's CCM uses Capacity(8), the same factor as its load value.
                            lblOverlay_CCM.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iCCM_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblOverlay_HiEnv.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iHighEnv_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblOverlay_LowEnv.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iLowEnv_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                        End If

                    ' Talsaro view 6: channel 9 (LOAD) or 4 (LMIN).
                    Case 6

                        If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then 'LOAD

                            ' With bOverlay set, channel 9's overlay is read at any count. Only
                            ' the signature rows below are gated.
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' Example: Capacity(9) 2000, Updated_DP 0 and a raw overlay sample
                                ' of 0 give -2000.
                                lblOverlay_Load.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iOverlay_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' Channel 9 is read only when more than 7 channels are drawn;
                            ' otherwise all rows show "---".
                            If iChannels_To_Draw > 7 Then
                                ' Example: with 8 or more channels drawn, channel 9 is read from
                                ' all four curve arrays. With 7 or fewer, every row shows "---".
                                lblLoad_Signal.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iSignature_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                lblCCM_Signal.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iCCM_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                lblHiEnv_Signal.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iHighEnv_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                lblLowEnv_Signal.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iLowEnv_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            Else
                                lblLoad_Signal.Text = "---"
                                lblCCM_Signal.Text = "---"
                                lblHiEnv_Signal.Text = "---"
                                lblLowEnv_Signal.Text = "---"
                            End If

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then 'Same as above for LMIN

                            ' LMIN view 6 mirrors the LOAD block, with channel 4 and Capacity(4).
                            If bOverlay Then 'Only display overlay when checked
                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = iDegree_Act.ToString
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = Sig_lbl_Overlay
                                ' The overlay for channel 4, scaled by Capacity(4).
                                lblOverlay_Load.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iOverlay_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            Else

                                'Signature
                                lblDeg_Signal.Text = iDegree_Act.ToString

                                'Overlay
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_btn_Signal
                                lblOverlay.Text = "---"
                                lblOverlay_Load.Text = "---"

                            End If

                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv

                            ' Channel 4 across the four curve arrays, scaled by Capacity(4).
                            lblLoad_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iSignature_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Channel 4 is read from all four curve arrays at every drawn count.
                            lblCCM_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iCCM_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iHighEnv_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iLowEnv_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        Else

                            'Signature
                            lblDeg_Signal.Text = iDegree_Act.ToString

                            'Overlay
                            lblDeg_Overlay.Text = iDegree_Act.ToString
                            ' Both headers come from Software_Slide_Name.
                            lblSignal.Text = Software_Slide_Name(0)
                            lblOverlay.Text = Software_Slide_Name(1)
                            lblLoad.Text = Sig_lbl_Load
                            lblCCM.Text = "CCM"
                            lblHiEnv.Text = Sig_lbl_HighEnv
                            lblLowEnv.Text = Sig_lbl_LowEnv
                            ' Channel 4 fills the first column at every drawn count.
                            lblLoad_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iSignature_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblCCM_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iCCM_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblHiEnv_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iHighEnv_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblLowEnv_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iLowEnv_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                            ' The second column of mixed view 6 is channel 9's signature-side
                            ' curves.
                            lblOverlay_Load.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iSignature_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            ' Channel 9's curves fill the second column here with no count test,
                            ' unlike the LOAD block of this view.
                            lblOverlay_CCM.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iCCM_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblOverlay_HiEnv.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iHighEnv_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                            lblOverlay_LowEnv.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iLowEnv_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                        End If

                    ' Talsaro corners: rows are channels, and iDetail_Button chooses which curve
                    ' array every row reads.
                    Case 0 'Corners

                        If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then 'LOAD

                            ' Row names are written before iDetail_Button is examined, so they
                            ' change even when the button value matches no case.
                            lblLoad.Text = Software_Corner_Name(6)
                            lblCCM.Text = Software_Corner_Name(7)
                            ' With 7 channels drawn, channels 8 and 9 are hidden here too.
                            If bTwoChan Then
                                lblHiEnv.Text = ""
                                lblLowEnv.Text = ""
                            Else
                                lblHiEnv.Text = Software_Corner_Name(8)
                                lblLowEnv.Text = Software_Corner_Name(9)
                            End If

                            ' In this branch iDetail_Button picks a whole curve array:
                            ' iSignature_Curve for load, then iCCM_Curve, iHighEnv_Curve and
                            ' iLowEnv_Curve. The other branch picks the third index of iSignature
                            ' instead. All four arrays are scaled the same way, with Capacity of
                            ' the row's channel.
                            Select Case iDetail_Button

                                Case 0

                                    ' Only button 0 tests bOverlay. Its two arms write the degree
                                    ' labels, both headers and all four overlay cells.
                                    If bOverlay Then 'Only display overlay when checked
                                        'Signature
                                        lblDeg_Signal.Text = iDegree_Act.ToString

                                        'Overlay
                                        lblDeg_Overlay.Text = iDegree_Act.ToString
                                        lblSignal.Text = Sig_btn_Signal
                                        lblOverlay.Text = Sig_lbl_Overlay
                                        ' The overlay cells use the same expressions as in Talsaro
                                        ' view 1 and the non-Talsaro corners.
                                        lblOverlay_Load.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iOverlay_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblOverlay_CCM.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iOverlay_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        If bTwoChan Then
                                            lblOverlay_HiEnv.Text = "---"
                                            lblOverlay_LowEnv.Text = "---"
                                        Else
                                            lblOverlay_HiEnv.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iOverlay_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                            lblOverlay_LowEnv.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iOverlay_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        End If

                                    Else

                                        'Signature
                                        lblDeg_Signal.Text = iDegree_Act.ToString

                                        'Overlay
                                        lblDeg_Overlay.Text = "---"
                                        lblSignal.Text = Sig_btn_Signal
                                        lblOverlay.Text = "---"
                                        lblOverlay_Load.Text = "---"
                                        lblOverlay_CCM.Text = "---"
                                        lblOverlay_HiEnv.Text = "---"
                                        lblOverlay_LowEnv.Text = "---"

                                    End If

                                    ' Load rows read iSignature_Curve for channels 6 to 9, each
                                    ' with its own Capacity.
                                    lblLoad_Signal.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iSignature_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    ' Channel 7's load comes from iSignature_Curve, scaled by
                                    ' Capacity(7).
                                    lblCCM_Signal.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iSignature_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    ' Same bTwoChan rule as the overlay cells and row names.
                                    If bTwoChan Then
                                        lblHiEnv_Signal.Text = "---"
                                        lblLowEnv_Signal.Text = "---"
                                    Else
                                        lblHiEnv_Signal.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iSignature_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iSignature_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    End If

                                ' CCM rows read iCCM_Curve. No overlay exists for this quantity,
                                ' so the overlay column is forced to "---".
                                Case 1

                                    ' Buttons 1 to 3 print the signal degree and blank the overlay
                                    ' degree.
                                    lblDeg_Signal.Text = iDegree_Act.ToString
                                    lblDeg_Overlay.Text = "---"

                                    ' The header names the quantity, because every row shows CCM
                                    ' for a different channel.
                                    lblSignal.Text = "CCM"
                                    lblOverlay.Text = "---"

                                    ' Example: Capacity(6) 5000, Updated_DP 1 and a raw CCM sample
                                    ' of 1536 give 500 * 0.5 = 250.
                                    lblLoad_Signal.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iCCM_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblCCM_Signal.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iCCM_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    If bTwoChan Then
                                        lblHiEnv_Signal.Text = "---"
                                        lblLowEnv_Signal.Text = "---"
                                    Else
                                        ' Reached for counts other than 2 and 7.
                                        lblHiEnv_Signal.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iCCM_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iCCM_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    End If

                                    lblOverlay_Load.Text = "---"
                                    lblOverlay_CCM.Text = "---"
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"

                                ' High envelope rows read iHighEnv_Curve for each channel.
                                Case 2

                                    ' Button 2 follows button 1, with iHighEnv_Curve and the
                                    ' high-envelope caption.
                                    lblDeg_Signal.Text = iDegree_Act.ToString
                                    lblDeg_Overlay.Text = "---"

                                    lblSignal.Text = Sig_lbl_HighEnv
                                    lblOverlay.Text = "---"

                                    ' Each channel uses its own Capacity entry, so channels with
                                    ' different capacities show different values for the same raw
                                    ' sample.
                                    lblLoad_Signal.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iHighEnv_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblCCM_Signal.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iHighEnv_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    If bTwoChan Then
                                        lblHiEnv_Signal.Text = "---"
                                        lblLowEnv_Signal.Text = "---"
                                    Else
                                        lblHiEnv_Signal.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iHighEnv_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iHighEnv_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    End If

                                    lblOverlay_Load.Text = "---"
                                    lblOverlay_CCM.Text = "---"
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"
                                ' Low envelope rows read iLowEnv_Curve for each channel.
                                Case 3

                                    ' Button 3 follows button 2, with iLowEnv_Curve and the
                                    ' low-envelope caption.
                                    lblDeg_Signal.Text = iDegree_Act.ToString
                                    lblDeg_Overlay.Text = "---"

                                    lblSignal.Text = Sig_lbl_LowEnv
                                    lblOverlay.Text = "---"

                                    ' Example: Capacity(6) 1000, Updated_DP 0 and a raw
                                    ' low-envelope sample of 896 give 1000 * -0.125 = -125.
                                    lblLoad_Signal.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iLowEnv_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblCCM_Signal.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iLowEnv_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    If bTwoChan Then
                                        lblHiEnv_Signal.Text = "---"
                                        lblLowEnv_Signal.Text = "---"
                                    Else
                                        ' Reached for counts other than 2 and 7.
                                        lblHiEnv_Signal.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iLowEnv_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iLowEnv_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    End If

                                    lblOverlay_Load.Text = "---"
                                    lblOverlay_CCM.Text = "---"
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"

                            End Select

                        ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then 'Same as above for LMIN

                            ' LMIN corners read channels 1 to 4 from the curve arrays, with 3 and
                            ' 4 hidden only for exactly 2 channels.
                            lblLoad.Text = Software_Corner_Name(1)
                            lblCCM.Text = Software_Corner_Name(2)
                            ' Example: with 7 channels drawn, channels 3 and 4 stay named here,
                            ' while the Talsaro LOAD corners hide 8 and 9 for the same count.
                            If bTwoChan And iChannels_To_Draw = 2 Then
                                lblHiEnv.Text = ""
                                lblLowEnv.Text = ""
                            Else
                                lblHiEnv.Text = Software_Corner_Name(3)
                                lblLowEnv.Text = Software_Corner_Name(4)
                            End If

                            ' Button values outside 0 to 3 match no case. The degree labels,
                            ' headers and value cells then keep their previous text, while the
                            ' names above are already updated.
                            Select Case iDetail_Button

                                Case 0

                                    ' As in the LOAD corners, both arms write the degree labels,
                                    ' both headers and all four overlay cells.
                                    If bOverlay Then 'Only display overlay when checked
                                        'Signature
                                        lblDeg_Signal.Text = iDegree_Act.ToString

                                        'Overlay
                                        lblDeg_Overlay.Text = iDegree_Act.ToString
                                        lblSignal.Text = Sig_btn_Signal
                                        lblOverlay.Text = Sig_lbl_Overlay
                                        ' The overlay for channels 1 and 2, each with its own
                                        ' Capacity.
                                        lblOverlay_Load.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iOverlay_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblOverlay_CCM.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iOverlay_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        If bTwoChan And iChannels_To_Draw = 2 Then
                                            lblOverlay_HiEnv.Text = "---"
                                            lblOverlay_LowEnv.Text = "---"
                                        Else
                                            lblOverlay_HiEnv.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iOverlay_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                            lblOverlay_LowEnv.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iOverlay_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        End If

                                    Else

                                        'Signature
                                        lblDeg_Signal.Text = iDegree_Act.ToString

                                        'Overlay
                                        lblDeg_Overlay.Text = "---"
                                        lblSignal.Text = Sig_btn_Signal
                                        lblOverlay.Text = "---"
                                        lblOverlay_Load.Text = "---"
                                        lblOverlay_CCM.Text = "---"
                                        lblOverlay_HiEnv.Text = "---"
                                        lblOverlay_LowEnv.Text = "---"

                                    End If

                                    ' Load for channels 1 to 4 comes from iSignature_Curve.
                                    lblLoad_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iSignature_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    ' Channel 2's load comes from iSignature_Curve, scaled by
                                    ' Capacity(2).
                                    lblCCM_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iSignature_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)

                                    ' For buttons 0 and 1, the hidden rows show "---".
                                    If bTwoChan And iChannels_To_Draw = 2 Then
                                        lblHiEnv_Signal.Text = "---"
                                        lblLowEnv_Signal.Text = "---"
                                    Else
                                        lblHiEnv_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iSignature_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iSignature_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    End If

                                Case 1

                                    ' The signal degree is printed and the overlay degree blanked,
                                    ' as for every button other than 0.
                                    lblDeg_Signal.Text = iDegree_Act.ToString
                                    lblDeg_Overlay.Text = "---"

                                    lblSignal.Text = "CCM"
                                    lblOverlay.Text = "---"

                                    ' CCM for channels 1 to 4 comes from iCCM_Curve.
                                    lblLoad_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iCCM_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    ' Example: Capacity(2) 1000, Updated_DP 0 and a raw CCM sample
                                    ' of 1152 give 1000 * 0.125 = 125.
                                    lblCCM_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iCCM_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    If bTwoChan And iChannels_To_Draw = 2 Then
                                        lblHiEnv_Signal.Text = "---"
                                        lblLowEnv_Signal.Text = "---"
                                    Else
                                        lblHiEnv_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iCCM_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iCCM_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    End If

                                    lblOverlay_Load.Text = "---"
                                    lblOverlay_CCM.Text = "---"
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"

                                Case 2

                                    lblDeg_Signal.Text = iDegree_Act.ToString
                                    lblDeg_Overlay.Text = "---"

                                    lblSignal.Text = Sig_lbl_HighEnv
                                    lblOverlay.Text = "---"

                                    ' High envelope for channels 1 to 4 comes from iHighEnv_Curve.
                                    lblLoad_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iHighEnv_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblCCM_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iHighEnv_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    ' Buttons 2 and 3 leave the two hidden rows empty, while
                                    ' buttons 0 and 1 show "---" for them.
                                    If bTwoChan And iChannels_To_Draw = 2 Then
                                        lblHiEnv_Signal.Text = ""
                                        lblLowEnv_Signal.Text = ""
                                    Else
                                        lblHiEnv_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iHighEnv_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iHighEnv_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    End If

                                    lblOverlay_Load.Text = "---"
                                    lblOverlay_CCM.Text = "---"
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"

                                Case 3

                                    lblDeg_Signal.Text = iDegree_Act.ToString
                                    lblDeg_Overlay.Text = "---"

                                    lblSignal.Text = Sig_lbl_LowEnv
                                    lblOverlay.Text = "---"

                                    ' Low envelope for channels 1 to 4 comes from iLowEnv_Curve.
                                    lblLoad_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iLowEnv_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblCCM_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iLowEnv_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    ' Same empty-string blanking as button 2 when exactly 2
                                    ' channels are drawn.
                                    If bTwoChan And iChannels_To_Draw = 2 Then
                                        lblHiEnv_Signal.Text = ""
                                        lblLowEnv_Signal.Text = ""
                                    Else
                                        lblHiEnv_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iLowEnv_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblLowEnv_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iLowEnv_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    End If

                                    lblOverlay_Load.Text = "---"
                                    lblOverlay_CCM.Text = "---"
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"

                            End Select

                        Else

                            ' Mixed Talsaro corners: each row pairs channel n with channel n + 5,
                            ' and channels 8 and 9 are dropped for two-channel layouts.
                            lblLoad.Text = "CH1 / CH6"
                            ' Row names are set before iDetail_Button is examined, so they update
                            ' even for a button value that matches no case.
                            lblCCM.Text = "CH2 / CH7"
                            ' With 7 channels drawn, this shows "---" in place of channels 8 and
                            ' 9, because it tests bTwoChan alone.
                            If bTwoChan Then
                                lblHiEnv.Text = "CH3 / ---"
                                lblLowEnv.Text = "CH4 / ---"
                            Else
                                lblHiEnv.Text = "CH3 / CH8"
                                lblLowEnv.Text = "CH4 / CH9"
                            End If

                            ' The button picks the curve array for both columns, so both columns
                            ' always show the same quantity.
                            Select Case iDetail_Button

                                ' Each case writes both degree labels, both headers and all eight
                                ' cells, so the panel is fully refreshed for buttons 0 to 3.
                                Case 0

                                    'Signature
                                    lblDeg_Signal.Text = iDegree_Act.ToString

                                    'Overlay
                                    lblDeg_Overlay.Text = iDegree_Act.ToString
                                    lblSignal.Text = Software_Slide_Name(0)
                                    lblOverlay.Text = Software_Slide_Name(1)

                                    ' The first column reads LMIN channels 1 to 4 from
                                    ' iSignature_Curve.
                                    lblLoad_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iSignature_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    ' Channel 2's load comes from iSignature_Curve, scaled by
                                    ' Capacity(2), at every drawn count.
                                    lblCCM_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iSignature_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblHiEnv_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iSignature_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblLowEnv_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iSignature_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    ' The second column reads LOAD channels 6 to 9 from
                                    ' iSignature_Curve, not the overlay.
                                    lblOverlay_Load.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iSignature_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    ' Channel 7 is read at every count. Only channels 8 and 9
                                    ' depend on bTwoChan.
                                    lblOverlay_CCM.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iSignature_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    If bTwoChan Then
                                        lblOverlay_HiEnv.Text = "---"
                                        lblOverlay_LowEnv.Text = "---"
                                    Else
                                        lblOverlay_HiEnv.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iSignature_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblOverlay_LowEnv.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iSignature_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    End If

                                ' Same headers as button 0. The button changes only the curve
                                ' array that is read.
                                Case 1

                                    'Signature
                                    lblDeg_Signal.Text = iDegree_Act.ToString

                                    'Overlay
                                    lblDeg_Overlay.Text = iDegree_Act.ToString
                                    lblSignal.Text = Software_Slide_Name(0)
                                    lblOverlay.Text = Software_Slide_Name(1)

                                    ' CCM pair: iCCM_Curve on channels 1 to 4 and 6 to 9.
                                    lblLoad_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iCCM_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    ' Example: Capacity(2) 2000, Updated_DP 1 and a raw CCM sample
                                    ' of 1024 give 0.
                                    lblCCM_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iCCM_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblHiEnv_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iCCM_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblLowEnv_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iCCM_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblOverlay_Load.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iCCM_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblOverlay_CCM.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iCCM_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    If bTwoChan Then
                                        lblOverlay_HiEnv.Text = "---"
                                        lblOverlay_LowEnv.Text = "---"
                                    Else
                                        lblOverlay_HiEnv.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iCCM_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblOverlay_LowEnv.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iCCM_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    End If

                                ' Same structure as button 1, reading iHighEnv_Curve.
                                Case 2

                                    'Signature
                                    lblDeg_Signal.Text = iDegree_Act.ToString

                                    'Overlay
                                    lblDeg_Overlay.Text = iDegree_Act.ToString
                                    lblSignal.Text = Software_Slide_Name(0)
                                    lblOverlay.Text = Software_Slide_Name(1)

                                    ' High envelope pair: iHighEnv_Curve on both channel groups.
                                    lblLoad_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iHighEnv_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    ' Channels 1 to 4 are read at any count, so the left column
                                    ' never shows "---".
                                    lblCCM_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iHighEnv_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblHiEnv_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iHighEnv_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblLowEnv_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iHighEnv_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblOverlay_Load.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iHighEnv_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblOverlay_CCM.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iHighEnv_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    If bTwoChan Then
                                        lblOverlay_HiEnv.Text = "---"
                                        lblOverlay_LowEnv.Text = "---"
                                    Else
                                        lblOverlay_HiEnv.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iHighEnv_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblOverlay_LowEnv.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iHighEnv_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    End If

                                ' Same structure as button 2, reading iLowEnv_Curve.
                                Case 3

                                    'Signature
                                    lblDeg_Signal.Text = iDegree_Act.ToString

                                    'Overlay
                                    lblDeg_Overlay.Text = iDegree_Act.ToString
                                    lblSignal.Text = Software_Slide_Name(0)
                                    lblOverlay.Text = Software_Slide_Name(1)

                                    ' Low envelope pair: iLowEnv_Curve on both channel groups.
                                    lblLoad_Signal.Text = Format(Val((Capacity(1) / 10 ^ Updated_DP) * ((iLowEnv_Curve(1, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    ' Example: Capacity(2) 1000, Updated_DP 0 and a raw
                                    ' low-envelope sample of 1280 give 1000 * 0.25 = 250.
                                    lblCCM_Signal.Text = Format(Val((Capacity(2) / 10 ^ Updated_DP) * ((iLowEnv_Curve(2, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblHiEnv_Signal.Text = Format(Val((Capacity(3) / 10 ^ Updated_DP) * ((iLowEnv_Curve(3, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblLowEnv_Signal.Text = Format(Val((Capacity(4) / 10 ^ Updated_DP) * ((iLowEnv_Curve(4, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblOverlay_Load.Text = Format(Val((Capacity(6) / 10 ^ Updated_DP) * ((iLowEnv_Curve(6, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    lblOverlay_CCM.Text = Format(Val((Capacity(7) / 10 ^ Updated_DP) * ((iLowEnv_Curve(7, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    If bTwoChan Then
                                        lblOverlay_HiEnv.Text = "---"
                                        lblOverlay_LowEnv.Text = "---"
                                    Else
                                        ' Reached for counts other than 2 and 7.
                                        lblOverlay_HiEnv.Text = Format(Val((Capacity(8) / 10 ^ Updated_DP) * ((iLowEnv_Curve(8, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                        lblOverlay_LowEnv.Text = Format(Val((Capacity(9) / 10 ^ Updated_DP) * ((iLowEnv_Curve(9, (Degree - iDegree)) - 1024) / 1024)), Sig_DP_String)
                                    End If

                            End Select

                        End If

                End Select

            End If

        End If

    End Sub


#End Region

End Class
