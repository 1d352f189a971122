Imports System.IO.File


Partial Public Class Signature
    Inherits System.Windows.Forms.Form

#Region " Interface Details "


    ''' <summary>
    ''' Shows the readings at the chosen crank-angle degree. pbxSignature.Tag picks the view, the
    ''' cmdOuter/cmdInner tags pick outer, inner or both sides, and iDetail_Button picks the curve
    ''' type. In every branch each value is Capacity / 10^Updated_DP * (raw - 1024) / 1024, rounded
    ''' to Updated_DP places.
    ''' </summary>
    Public Sub SignatureDetails()

        ' Degree is not declared here, so this assignment also changes Degree for any other member
        ' that reads it after this call.
        Degree = iDetail_Degree

        'if second half of curve, add 100 
        If bDrawSignature(8) = True Then
            ' In the second half the window starts at 135 instead of 35. iDegree_Min is not
            ' declared in this method, so the new value stays in the shared field after the call
            ' returns, and My_Degree is derived from it just below.
            iDegree_Min = 135
        Else
            ' First half: iDegree_Min becomes 35, so My_Degree works out to 0 and a requested
            ' degree such as 40 reads index 40 of every curve array with no shift.
            iDegree_Min = 35
        End If

        ' My_Degree is 100 in the second half and 0 otherwise, so the curve arrays start at their
        ' own index 0. Example: in the second half, degree 150 reads index 50. Degree - My_Degree
        ' must lie within every curve array's bounds, or the lookups below throw
        ' IndexOutOfRangeException.
        Dim My_Degree As Integer = iDegree_Min - 35
        ' Raw_Degree only supplies the number written to the two degree labels. It never feeds an
        ' array index; every lookup below uses Degree - My_Degree instead.
        Dim Raw_Degree As Integer
        ' By default the degree labels show the requested degree unchanged.
        Raw_Degree = Degree

        If Talsaro_Old_Format = True Then

            If bOverlay = True Then
            End If

        Else

            ' Or evaluates both operands. In capture mode 5 or in the second half, the shown
            ' degree comes from channel 0 of iPos_Curve at the same index used for the readings.
            If iCaptureMode = 5 Or bDrawSignature(8) Then
                ' Example: Degree 150 in the second half reads iPos_Curve(0, 50), so both degree
                ' labels show the position value stored at that index rather than 150. With
                ' capture mode 5 in the first half, Degree 60 reads iPos_Curve(0, 60), since
                ' My_Degree is 0 there.
                Raw_Degree = iPos_Curve(0, Degree - My_Degree)
            End If


            ' pbxSignature.Tag is an Object and is compared late-bound. Values 1 to 6 select a
            ' fixed view. Any other value, including an unset Tag, falls through to Case Else.
            Select Case pbxSignature.Tag

                ' View 1 shows four channels of the load curve: 6 to 9 in inner mode, 1 to 4 in
                ' outer mode, and both sides side by side otherwise. Each row uses the capacity of
                ' its own channel.
                Case 1
                    '#######################################################

                    If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then

                        ' bOverlay changes only the overlay column. The signal degree, the row
                        ' titles and the four recorded readings further down are written the same
                        ' way in both states.
                        If bOverlay = True Then
                            ' With an overlay loaded, the overlay column uses the same index and
                            ' the same scaling as the recorded curve.
                            lblDeg_Signal.Text = Raw_Degree.ToString
                            ' Both degree labels get the same Raw_Degree, because the overlay
                            ' reading is taken at the same array index as the recorded reading.
                            lblDeg_Overlay.Text = Raw_Degree.ToString
                            ' Sig_btn_Signal and Sig_lbl_Overlay are class fields that this method
                            ' reads but never changes, so the column titles depend on whatever
                            ' they hold when the call is made.
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = Sig_lbl_Overlay
                            ' Raw 1024 gives zero load, raw 0 gives minus full scale and raw 2048
                            ' gives plus full scale. Example: Capacity 2000, Updated_DP 1 and raw
                            ' 768 give 200 * (-256 / 1024) = -50.
                            lblOverlay_Load.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iOverlay_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                            ' The second row is channel 7 and is scaled by Capacity(7), not by the
                            ' capacity of the first row. In view 1 each row keeps its own
                            ' channel's capacity, so two rows with the same raw value can show
                            ' different numbers.
                            lblOverlay_CCM.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iOverlay_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                            ' Example: Capacity(8) 500 with Updated_DP 0 and an overlay raw value
                            ' of 1536 gives 500 * 512 / 1024 = 250.
                            lblOverlay_HiEnv.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iOverlay_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                            ' Raw values are not clamped. A raw value of 2560 gives 1.5 times full
                            ' scale and a negative raw value gives less than minus full scale, so
                            ' the labels can show numbers outside the nominal range.
                            lblOverlay_LowEnv.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iOverlay_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        Else

                            ' The signal degree is written in both overlay states, so after any
                            ' call into this branch it reflects the current Degree.
                            lblDeg_Signal.Text = Raw_Degree.ToString
                            ' Without an overlay, every overlay field is set to "---" so that no
                            ' value is left over from an earlier call.
                            lblDeg_Overlay.Text = "---"
                            ' The signal column title is Sig_btn_Signal whether or not an overlay
                            ' is loaded.
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = "---"
                            ' The cleared fields hold plain text. Any code that reads these labels
                            ' back must expect "---" as well as numbers.
                            lblOverlay_Load.Text = "---"
                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        End If

                        ' In a one-side view the four rows are channels, so their titles are the
                        ' channel names and not curve types.
                        lblLoad.Text = Software_Corner_Name(6)
                        ' Each title uses the same channel index as the reading in its row, so
                        ' channel 7's name sits beside channel 7's value. Changing one index
                        ' without the other misaligns title and value.
                        lblCCM.Text = Software_Corner_Name(7)
                        lblHiEnv.Text = Software_Corner_Name(8)
                        lblLowEnv.Text = Software_Corner_Name(9)

                        ' Math.Round uses banker's rounding, so a value exactly halfway rounds to
                        ' the even digit. When the rounded Double becomes label text, trailing
                        ' zeros are dropped, so 250.0 shows as "250".
                        lblLoad_Signal.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iSignature_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' In VB, "/" is floating-point division, so (raw - 1024) / 1024 is not
                        ' truncated. A raw value of 1025 gives about 0.00098 of full scale rather
                        ' than 0.
                        lblCCM_Signal.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iSignature_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' Capacity is divided by 10 ^ Updated_DP before the multiply. Example:
                        ' with Updated_DP 2, a capacity of 5000 gives a scale of 50, and raw 1536
                        ' then shows 50 * 0.5 = 25.
                        lblHiEnv_Signal.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iSignature_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' Math.Round with a digit count accepts only 0 to 15 places, so Updated_DP
                        ' must stay in that range or every reading line throws. The Double is
                        ' turned into text with the current culture, so the decimal separator
                        ' follows the machine's regional settings.
                        lblLowEnv_Signal.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iSignature_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                    ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then

                        ' The outer-only branch mirrors the inner one above, with every channel
                        ' index five lower: channels 6 to 9 become 1 to 4 in the capacities, the
                        ' curve arrays and the row titles.
                        If bOverlay = True Then
                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = Raw_Degree.ToString
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = Sig_lbl_Overlay
                            ' The overlay load row reads iOverlay_Curve channel 1 with
                            ' Capacity(1). The overlay and recorded values of one row always share
                            ' a capacity, so they can be compared directly.
                            lblOverlay_Load.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iOverlay_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                            lblOverlay_CCM.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iOverlay_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                            lblOverlay_HiEnv.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iOverlay_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                            ' Example: Capacity(4) 1000, Updated_DP 1 and an overlay raw value of
                            ' 512 give 100 * (-512 / 1024) = -50.
                            lblOverlay_LowEnv.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iOverlay_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        Else

                            ' Without an overlay every overlay field is reset, so switching from
                            ' the inner side to the outer side leaves none of the inner side's
                            ' overlay values on screen.
                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = "---"
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = "---"
                            lblOverlay_Load.Text = "---"
                            lblOverlay_CCM.Text = "---"
                            lblOverlay_HiEnv.Text = "---"
                            lblOverlay_LowEnv.Text = "---"

                        End If

                        ' The row titles become the names of outer channels 1 to 4 and replace any
                        ' inner names left from an earlier call.
                        lblLoad.Text = Software_Corner_Name(1)
                        lblCCM.Text = Software_Corner_Name(2)
                        lblHiEnv.Text = Software_Corner_Name(3)
                        lblLowEnv.Text = Software_Corner_Name(4)

                        ' These four outer readings also appear in the both-sides branch and in
                        ' the detail views. A change to the outer scaling has to be repeated in
                        ' each copy, or the views will disagree.
                        lblLoad_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iSignature_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblCCM_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iSignature_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iSignature_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' A raw value of exactly 1024 shows 0 whatever Capacity(4) holds. A
                        ' Capacity of 0 makes every reading in its row 0.
                        lblLowEnv_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iSignature_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                    Else

                        ' When neither inner nor outer alone is selected, the two columns show the
                        ' outer and inner sides. The column titles then come from
                        ' Software_Slide_Name, and not from the overlay labels.
                        lblDeg_Signal.Text = Raw_Degree.ToString
                        ' Both degree labels get Raw_Degree, because the second column here is
                        ' recorded inner data and is always present, so it is never blanked.
                        lblDeg_Overlay.Text = Raw_Degree.ToString
                        ' Software_Slide_Name index 0 titles the outer column and index 1 the
                        ' inner column. The same order holds in every both-sides branch below.
                        lblSignal.Text = Software_Slide_Name(0)
                        lblOverlay.Text = Software_Slide_Name(1)
                        ' Each row pairs an outer channel with the inner channel five places
                        ' higher.
                        lblLoad.Text = "CH1 / CH6"
                        ' The titles are fixed text and are not read from Software_Corner_Name, so
                        ' renamed channels do not appear in this layout.
                        lblCCM.Text = "CH2 / CH7"
                        lblHiEnv.Text = "CH3 / CH8"
                        lblLowEnv.Text = "CH4 / CH9"

                        ' The first column always holds the outer channels 1 to 4 of the recorded
                        ' curve.
                        lblLoad_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iSignature_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' The outer column uses the same lines as the outer-only branch above, so
                        ' in the two layouts an outer channel shows the same value.
                        lblCCM_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iSignature_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iSignature_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblLowEnv_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iSignature_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        ' The second column reads iSignature_Curve for inner channels 6 to 9 and
                        ' never reads iOverlay_Curve, so bOverlay has no effect in this branch and
                        ' a loaded overlay is not shown.
                        lblOverlay_Load.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iSignature_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblOverlay_CCM.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iSignature_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblOverlay_HiEnv.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iSignature_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' Example: Capacity(9) 3000 with Updated_DP 1 gives a scale of 300, and
                        ' raw 1792 shows 300 * 768 / 1024 = 225.
                        lblOverlay_LowEnv.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iSignature_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                    End If

                ' Views 2 to 6 each show one channel per side. The four rows are the load, CCM,
                ' high-envelope and low-envelope curves of that channel, all scaled by that
                ' channel's capacity. View 2 uses channel 5 inside and channel 0 outside.
                Case 2
                    '#######################################################
                    If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then

                        ' In views 2 to 6 bOverlay controls only the degree, the column title and
                        ' lblOverlay_Load. The three other overlay readings are handled after the
                        ' If.
                        If bOverlay = True Then
                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = Raw_Degree.ToString
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = Sig_lbl_Overlay
                            ' Only the load row has an overlay value, because only iOverlay_Curve
                            ' provides overlay data. The other three overlay fields are set to
                            ' "---" below.
                            lblOverlay_Load.Text = Math.Round(Capacity(5) / (10 ^ Updated_DP) * ((iOverlay_Curve(5, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        Else

                            ' The degree and the signal title are written in both overlay states,
                            ' as in view 1.
                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = "---"
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = "---"
                            ' lblOverlay_Load is the only overlay reading cleared inside this
                            ' Else. The other three are reset after the If, so all four end up as
                            ' "---" when no overlay is loaded.
                            lblOverlay_Load.Text = "---"

                        End If

                        ' The row titles are curve-type names here, because all four rows belong
                        ' to the same channel.
                        lblLoad.Text = Sig_lbl_Load
                        ' The CCM row title is fixed text, while the load and envelope titles come
                        ' from the Sig_lbl_ fields.
                        lblCCM.Text = "CCM"
                        lblHiEnv.Text = Sig_lbl_HighEnv
                        lblLowEnv.Text = Sig_lbl_LowEnv

                        ' The load row of inner view 2 is channel 5. A raw value of 0 here shows
                        ' minus Capacity(5) / 10 ^ Updated_DP.
                        lblLoad_Signal.Text = Math.Round(Capacity(5) / (10 ^ Updated_DP) * ((iSignature_Curve(5, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' The CCM, HighEnv and LowEnv arrays are indexed by channel in the same
                        ' way as the recorded curve, so one capacity scales all four rows.
                        lblCCM_Signal.Text = Math.Round(Capacity(5) / (10 ^ Updated_DP) * ((iCCM_Curve(5, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' Example: Capacity(5) 2000, Updated_DP 0 and a high-envelope raw value of
                        ' 1280 give 2000 * 256 / 1024 = 500.
                        lblHiEnv_Signal.Text = Math.Round(Capacity(5) / (10 ^ Updated_DP) * ((iHighEnv_Curve(5, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' The low envelope is read at the same index as the other three rows, so
                        ' all four rows describe one crank angle. The four curve arrays must
                        ' therefore all cover that index.
                        lblLowEnv_Signal.Text = Math.Round(Capacity(5) / (10 ^ Updated_DP) * ((iLowEnv_Curve(5, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        ' These fields are cleared in both overlay states, since this view has no
                        ' overlay for these curve types.
                        lblOverlay_CCM.Text = "---"
                        lblOverlay_HiEnv.Text = "---"
                        lblOverlay_LowEnv.Text = "---"

                    ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then

                        ' The outer form of view 2 reads channel 0. No row title in this method
                        ' comes from Software_Corner_Name(0); the titles here are curve-type
                        ' names.
                        If bOverlay = True Then
                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = Raw_Degree.ToString
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = Sig_lbl_Overlay
                            ' The overlay load for channel 0 uses Capacity(0), the same scale as
                            ' the recorded load row below, so the two columns can be compared
                            ' value for value.
                            lblOverlay_Load.Text = Math.Round(Capacity(0) / (10 ^ Updated_DP) * ((iOverlay_Curve(0, Degree - My_Degree) - 1024) / 1024), Updated_DP)


                        Else

                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = "---"
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = "---"
                            ' As in the inner form, only the load overlay is cleared here and the
                            ' remaining three are reset after the If.
                            lblOverlay_Load.Text = "---"


                        End If

                        ' The row titles are the same in the inner, outer and both-sides forms of
                        ' views 2 to 6. Only the channel indices change.
                        lblLoad.Text = Sig_lbl_Load
                        lblCCM.Text = "CCM"
                        lblHiEnv.Text = Sig_lbl_HighEnv
                        lblLowEnv.Text = Sig_lbl_LowEnv

                        ' All four outer rows use Capacity(0), the single channel this form shows.
                        lblLoad_Signal.Text = Math.Round(Capacity(0) / (10 ^ Updated_DP) * ((iSignature_Curve(0, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblCCM_Signal.Text = Math.Round(Capacity(0) / (10 ^ Updated_DP) * ((iCCM_Curve(0, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(0) / (10 ^ Updated_DP) * ((iHighEnv_Curve(0, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' Example: a low-envelope raw value of 0 with Capacity(0) 1000 and
                        ' Updated_DP 0 shows -1000, the bottom of the range.
                        lblLowEnv_Signal.Text = Math.Round(Capacity(0) / (10 ^ Updated_DP) * ((iLowEnv_Curve(0, Degree - My_Degree) - 1024) / 1024), Updated_DP)


                        ' These three are reset after the overlay If, so they are "---" even when
                        ' an overlay is loaded and the load overlay holds a number.
                        lblOverlay_CCM.Text = "---"
                        lblOverlay_HiEnv.Text = "---"
                        lblOverlay_LowEnv.Text = "---"

                    Else

                        ' In the two-side form of view 2, the overlay column shows the inner
                        ' channel 5 from the recorded arrays, and not iOverlay_Curve. The overlay
                        ' degree is therefore always filled.
                        lblDeg_Signal.Text = Raw_Degree.ToString
                        lblDeg_Overlay.Text = Raw_Degree.ToString
                        ' The column titles switch to side names, because neither column holds
                        ' overlay data in this layout.
                        lblSignal.Text = Software_Slide_Name(0)
                        lblOverlay.Text = Software_Slide_Name(1)
                        lblLoad.Text = Sig_lbl_Load
                        lblCCM.Text = "CCM"
                        lblHiEnv.Text = Sig_lbl_HighEnv
                        lblLowEnv.Text = Sig_lbl_LowEnv

                        ' The first column repeats exactly what the outer-only form shows for
                        ' channel 0, so the outer values match across the two layouts.
                        lblLoad_Signal.Text = Math.Round(Capacity(0) / (10 ^ Updated_DP) * ((iSignature_Curve(0, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblCCM_Signal.Text = Math.Round(Capacity(0) / (10 ^ Updated_DP) * ((iCCM_Curve(0, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(0) / (10 ^ Updated_DP) * ((iHighEnv_Curve(0, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblLowEnv_Signal.Text = Math.Round(Capacity(0) / (10 ^ Updated_DP) * ((iLowEnv_Curve(0, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        ' The second column takes all four curve types of channel 5, so none of
                        ' the overlay fields is "---" in this branch.
                        lblOverlay_Load.Text = Math.Round(Capacity(5) / (10 ^ Updated_DP) * ((iSignature_Curve(5, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' Inner channel 5 uses Capacity(5) and outer channel 0 uses Capacity(0),
                        ' so the two columns can have different full scales for the same raw
                        ' value.
                        lblOverlay_CCM.Text = Math.Round(Capacity(5) / (10 ^ Updated_DP) * ((iCCM_Curve(5, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblOverlay_HiEnv.Text = Math.Round(Capacity(5) / (10 ^ Updated_DP) * ((iHighEnv_Curve(5, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblOverlay_LowEnv.Text = Math.Round(Capacity(5) / (10 ^ Updated_DP) * ((iLowEnv_Curve(5, Degree - My_Degree) - 1024) / 1024), Updated_DP)


                    End If
                ' View 3 uses channel 6 inside and channel 1 outside.
                Case 3
                    '#########################################################################
                    If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then
                        ' Views 3 to 6 repeat the layout of view 2 branch for branch. Only the
                        ' channel numbers change, and in every view the inner channel is the outer
                        ' channel plus five.
                        If bOverlay = True Then
                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = Raw_Degree.ToString
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = Sig_lbl_Overlay
                            ' The overlay load for inner channel 6, scaled with Capacity(6) like
                            ' the recorded load row.
                            lblOverlay_Load.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iOverlay_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        Else

                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = "---"
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = "---"
                            ' Only the load overlay is cleared here. The CCM and envelope overlay
                            ' readings are reset after the If in both states.
                            lblOverlay_Load.Text = "---"
                        End If

                        lblLoad.Text = Sig_lbl_Load
                        lblCCM.Text = "CCM"
                        lblHiEnv.Text = Sig_lbl_HighEnv
                        lblLowEnv.Text = Sig_lbl_LowEnv

                        ' Every row uses Capacity(6), the single channel this view shows.
                        lblLoad_Signal.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iSignature_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' Example: Capacity(6) 4000 with Updated_DP 1 gives a scale of 400, and a
                        ' CCM raw value of 1152 shows 400 * 128 / 1024 = 50.
                        lblCCM_Signal.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iCCM_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iHighEnv_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblLowEnv_Signal.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iLowEnv_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        ' Reset on every call into this branch, whatever bOverlay holds, since
                        ' overlay data exists only for the load curve.
                        lblOverlay_CCM.Text = "---"
                        lblOverlay_HiEnv.Text = "---"
                        lblOverlay_LowEnv.Text = "---"

                    ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then

                        ' The outer form of view 3 reads channel 1 in every array and every
                        ' capacity lookup.
                        If bOverlay = True Then
                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = Raw_Degree.ToString
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = Sig_lbl_Overlay
                            lblOverlay_Load.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iOverlay_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        Else

                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = "---"
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = "---"
                            lblOverlay_Load.Text = "---"
                        End If

                        lblLoad.Text = Sig_lbl_Load
                        lblCCM.Text = "CCM"
                        lblHiEnv.Text = Sig_lbl_HighEnv
                        lblLowEnv.Text = Sig_lbl_LowEnv

                        ' The outer channel 1 readings. The same four lines appear again in the
                        ' both-sides form below, so they must be changed together.
                        lblLoad_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iSignature_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblCCM_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iCCM_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iHighEnv_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblLowEnv_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iLowEnv_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)


                        lblOverlay_CCM.Text = "---"
                        lblOverlay_HiEnv.Text = "---"
                        lblOverlay_LowEnv.Text = "---"

                    Else

                        ' In both-sides mode the first column is outer channel 1 and the second is
                        ' inner channel 6, both taken from the recorded arrays.
                        lblDeg_Signal.Text = Raw_Degree.ToString
                        ' The overlay degree is always filled here, because the second column is
                        ' recorded inner data and not an overlay.
                        lblDeg_Overlay.Text = Raw_Degree.ToString
                        lblSignal.Text = Software_Slide_Name(0)
                        lblOverlay.Text = Software_Slide_Name(1)
                        lblLoad.Text = Sig_lbl_Load
                        lblCCM.Text = "CCM"
                        lblHiEnv.Text = Sig_lbl_HighEnv
                        lblLowEnv.Text = Sig_lbl_LowEnv

                        lblLoad_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iSignature_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblCCM_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iCCM_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iHighEnv_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblLowEnv_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iLowEnv_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        ' Inner channel 6 fills the second column from the recorded arrays. A
                        ' loaded overlay is therefore not shown in the both-sides layout of any
                        ' view.
                        lblOverlay_Load.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iSignature_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblOverlay_CCM.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iCCM_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblOverlay_HiEnv.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iHighEnv_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblOverlay_LowEnv.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iLowEnv_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                    End If
                ' View 4 uses channel 7 inside and channel 2 outside.
                Case 4
                    '#########################################################################
                    If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then


                        ' The inner form of view 4 reads channel 7. The overlay branch writes only
                        ' the load overlay reading, as in views 2 and 3.
                        If bOverlay = True Then
                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = Raw_Degree.ToString
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = Sig_lbl_Overlay
                            ' Example: Capacity(7) 1500, Updated_DP 0 and an overlay raw value of
                            ' 1024 give 0, the zero point of the scale.
                            lblOverlay_Load.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iOverlay_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        Else

                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = "---"
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = "---"
                            lblOverlay_Load.Text = "---"
                        End If

                        lblLoad.Text = Sig_lbl_Load
                        lblCCM.Text = "CCM"
                        lblHiEnv.Text = Sig_lbl_HighEnv
                        lblLowEnv.Text = Sig_lbl_LowEnv

                        ' All four rows use Capacity(7), so the load, CCM and envelope values in
                        ' this column share one scale.
                        lblLoad_Signal.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iSignature_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblCCM_Signal.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iCCM_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iHighEnv_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblLowEnv_Signal.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iLowEnv_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        lblOverlay_CCM.Text = "---"
                        lblOverlay_HiEnv.Text = "---"
                        lblOverlay_LowEnv.Text = "---"

                    ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then

                        ' The outer form of view 4 reads channel 2.
                        If bOverlay = True Then
                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = Raw_Degree.ToString
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = Sig_lbl_Overlay
                            lblOverlay_Load.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iOverlay_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        Else

                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = "---"
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = "---"
                            lblOverlay_Load.Text = "---"
                        End If

                        lblLoad.Text = Sig_lbl_Load
                        lblCCM.Text = "CCM"
                        lblHiEnv.Text = Sig_lbl_HighEnv
                        lblLowEnv.Text = Sig_lbl_LowEnv

                        ' The recorded values of channel 2 for the outer-only form. They match the
                        ' first column of the both-sides form below.
                        lblLoad_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iSignature_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblCCM_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iCCM_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iHighEnv_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblLowEnv_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iLowEnv_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        ' Cleared on every call into this branch, whatever bOverlay holds.
                        lblOverlay_CCM.Text = "---"
                        lblOverlay_HiEnv.Text = "---"
                        lblOverlay_LowEnv.Text = "---"

                    Else

                        ' In both-sides mode the first column is outer channel 2 and the second is
                        ' inner channel 7.
                        lblDeg_Signal.Text = Raw_Degree.ToString
                        lblDeg_Overlay.Text = Raw_Degree.ToString
                        lblSignal.Text = Software_Slide_Name(0)
                        lblOverlay.Text = Software_Slide_Name(1)
                        lblLoad.Text = Sig_lbl_Load
                        lblCCM.Text = "CCM"
                        lblHiEnv.Text = Sig_lbl_HighEnv
                        lblLowEnv.Text = Sig_lbl_LowEnv

                        ' The outer column is channel 2 from the four recorded curve arrays.
                        lblLoad_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iSignature_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblCCM_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iCCM_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iHighEnv_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblLowEnv_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iLowEnv_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        ' The inner column is channel 7, scaled with Capacity(7).
                        lblOverlay_Load.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iSignature_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblOverlay_CCM.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iCCM_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblOverlay_HiEnv.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iHighEnv_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' Example: a low-envelope raw value of 896 with Capacity(7) 800 and
                        ' Updated_DP 0 gives 800 * -128 / 1024 = -100.
                        lblOverlay_LowEnv.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iLowEnv_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                    End If

                ' View 5 uses channel 8 inside and channel 3 outside.
                Case 5
                    '#########################################################################
                    If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then

                        ' The inner form of view 5 reads channel 8.
                        If bOverlay = True Then
                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = Raw_Degree.ToString
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = Sig_lbl_Overlay
                            lblOverlay_Load.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iOverlay_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        Else

                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = "---"
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = "---"
                            lblOverlay_Load.Text = "---"
                        End If

                        lblLoad.Text = Sig_lbl_Load
                        lblCCM.Text = "CCM"
                        lblHiEnv.Text = Sig_lbl_HighEnv
                        lblLowEnv.Text = Sig_lbl_LowEnv

                        ' Channel 8 readings in all four rows, each scaled by Capacity(8).
                        lblLoad_Signal.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iSignature_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblCCM_Signal.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iCCM_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iHighEnv_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' A raw value of 2048 shows exactly Capacity(8) / 10 ^ Updated_DP, the
                        ' positive full scale. Example: Capacity(8) 600 with Updated_DP 1 shows
                        ' 60.
                        lblLowEnv_Signal.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iLowEnv_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        lblOverlay_CCM.Text = "---"
                        lblOverlay_HiEnv.Text = "---"
                        lblOverlay_LowEnv.Text = "---"

                    ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then

                        ' The outer form of view 5 reads channel 3.
                        If bOverlay = True Then
                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = Raw_Degree.ToString
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = Sig_lbl_Overlay
                            lblOverlay_Load.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iOverlay_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        Else

                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = "---"
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = "---"
                            lblOverlay_Load.Text = "---"
                        End If

                        lblLoad.Text = Sig_lbl_Load
                        lblCCM.Text = "CCM"
                        lblHiEnv.Text = Sig_lbl_HighEnv
                        lblLowEnv.Text = Sig_lbl_LowEnv

                        ' The channel 3 readings. Their row titles are the curve-type names set
                        ' just above, not channel names.
                        lblLoad_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iSignature_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblCCM_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iCCM_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iHighEnv_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblLowEnv_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iLowEnv_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)


                        lblOverlay_CCM.Text = "---"
                        lblOverlay_HiEnv.Text = "---"
                        lblOverlay_LowEnv.Text = "---"

                    Else

                        ' In both-sides mode the first column is outer channel 3 and the second is
                        ' inner channel 8.
                        lblDeg_Signal.Text = Raw_Degree.ToString
                        lblDeg_Overlay.Text = Raw_Degree.ToString
                        lblSignal.Text = Software_Slide_Name(0)
                        lblOverlay.Text = Software_Slide_Name(1)
                        lblLoad.Text = Sig_lbl_Load
                        lblCCM.Text = "CCM"
                        lblHiEnv.Text = Sig_lbl_HighEnv
                        lblLowEnv.Text = Sig_lbl_LowEnv

                        ' The outer column uses channel 3 with Capacity(3).
                        lblLoad_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iSignature_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblCCM_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iCCM_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iHighEnv_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblLowEnv_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iLowEnv_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        ' The inner column uses channel 8 and does not depend on bOverlay.
                        lblOverlay_Load.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iSignature_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblOverlay_CCM.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iCCM_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblOverlay_HiEnv.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iHighEnv_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblOverlay_LowEnv.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iLowEnv_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                    End If

                ' View 6 uses channel 9 inside and channel 4 outside.
                Case 6
                    'Overlay on one Corner only
                    '#########################################################################
                    If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then

                        ' The inner form of view 6 reads channel 9, the highest channel index used
                        ' in this method. Capacity and every curve array must therefore accept
                        ' channel index 9.
                        If bOverlay = True Then
                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = Raw_Degree.ToString
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = Sig_lbl_Overlay
                            lblOverlay_Load.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iOverlay_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        Else

                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = "---"
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = "---"
                            lblOverlay_Load.Text = "---"
                        End If

                        lblLoad.Text = Sig_lbl_Load
                        lblCCM.Text = "CCM"
                        lblHiEnv.Text = Sig_lbl_HighEnv
                        lblLowEnv.Text = Sig_lbl_LowEnv

                        ' All four rows use Capacity(9).
                        lblLoad_Signal.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iSignature_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblCCM_Signal.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iCCM_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iHighEnv_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' Example: Capacity(9) 1200, Updated_DP 0 and a low-envelope raw value of
                        ' 768 give 1200 * -256 / 1024 = -300.
                        lblLowEnv_Signal.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iLowEnv_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        lblOverlay_CCM.Text = "---"
                        lblOverlay_HiEnv.Text = "---"
                        lblOverlay_LowEnv.Text = "---"

                    ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then

                        ' The outer form of view 6 reads channel 4.
                        If bOverlay = True Then
                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = Raw_Degree.ToString
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = Sig_lbl_Overlay
                            lblOverlay_Load.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iOverlay_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        Else

                            lblDeg_Signal.Text = Raw_Degree.ToString
                            lblDeg_Overlay.Text = "---"
                            lblSignal.Text = Sig_btn_Signal
                            lblOverlay.Text = "---"
                            lblOverlay_Load.Text = "---"
                        End If

                        lblLoad.Text = Sig_lbl_Load
                        lblCCM.Text = "CCM"
                        lblHiEnv.Text = Sig_lbl_HighEnv
                        lblLowEnv.Text = Sig_lbl_LowEnv

                        ' The recorded readings of channel 4 in the outer-only form.
                        lblLoad_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iSignature_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblCCM_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iCCM_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iHighEnv_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblLowEnv_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iLowEnv_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        lblOverlay_CCM.Text = "---"
                        lblOverlay_HiEnv.Text = "---"
                        lblOverlay_LowEnv.Text = "---"

                    Else

                        ' In both-sides mode the first column is outer channel 4 and the second is
                        ' inner channel 9.
                        lblDeg_Signal.Text = Raw_Degree.ToString
                        lblDeg_Overlay.Text = Raw_Degree.ToString
                        lblSignal.Text = Software_Slide_Name(0)
                        lblOverlay.Text = Software_Slide_Name(1)
                        lblLoad.Text = Sig_lbl_Load
                        lblCCM.Text = "CCM"
                        lblHiEnv.Text = Sig_lbl_HighEnv
                        lblLowEnv.Text = Sig_lbl_LowEnv

                        ' The outer column is channel 4 from the recorded arrays.
                        lblLoad_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iSignature_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblCCM_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iCCM_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblHiEnv_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iHighEnv_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblLowEnv_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iLowEnv_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        ' The inner column is channel 9, read from the recorded arrays and not
                        ' from iOverlay_Curve.
                        lblOverlay_Load.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iSignature_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblOverlay_CCM.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iCCM_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        lblOverlay_HiEnv.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iHighEnv_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                        ' Example: Capacity(9) 2000 with Updated_DP 1 gives a scale of 200, and
                        ' raw 1536 shows 200 * 0.5 = 100.
                        lblOverlay_LowEnv.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iLowEnv_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                    End If

                ' Detail view. The rows are four channels and iDetail_Button picks the curve type:
                ' 0 load, 1 CCM, 2 high envelope, 3 low envelope.
                Case Else
                    ' The detail view uses the same side test as views 1 to 6. Both Tag values are
                    ' compared late-bound, and And evaluates both comparisons.
                    If cmdOuter.Tag = 0 And cmdInner.Tag = 1 Then

                        ' The channel titles are set before the button is checked. If
                        ' iDetail_Button is outside 0 to 3, only these titles change and every
                        ' reading keeps its earlier text.
                        lblLoad.Text = Software_Corner_Name(6)
                        lblCCM.Text = Software_Corner_Name(7)
                        lblHiEnv.Text = Software_Corner_Name(8)
                        lblLowEnv.Text = Software_Corner_Name(9)

                        ' iDetail_Button picks which curve array feeds the signal column. The
                        ' row-to-channel mapping stays 6 to 9 in every case.
                        Select Case iDetail_Button

                            ' Only the load curve can show an overlay. Its overlay column follows
                            ' bOverlay, as in view 1.
                            Case 0
                                'Load
                                If bOverlay = True Then
                                    ' The degree labels are written inside each button case, so
                                    ' with an out-of-range button the degree text also keeps its
                                    ' earlier value.
                                    lblDeg_Signal.Text = Raw_Degree.ToString
                                    lblDeg_Overlay.Text = Raw_Degree.ToString
                                    lblSignal.Text = Sig_btn_Signal
                                    lblOverlay.Text = Sig_lbl_Overlay
                                    ' Each overlay row uses the channel and capacity of the
                                    ' recorded row beside it, 6 to 9. The overlay values are
                                    ' therefore on the same scale as the signal column.
                                    lblOverlay_Load.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iOverlay_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                    lblOverlay_CCM.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iOverlay_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                    lblOverlay_HiEnv.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iOverlay_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                    lblOverlay_LowEnv.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iOverlay_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                Else

                                    lblDeg_Signal.Text = Raw_Degree.ToString
                                    lblDeg_Overlay.Text = "---"
                                    lblSignal.Text = Sig_btn_Signal
                                    lblOverlay.Text = "---"
                                    ' All four overlay readings are cleared, so no overlay value
                                    ' survives from a call made while an overlay was loaded.
                                    lblOverlay_Load.Text = "---"
                                    lblOverlay_CCM.Text = "---"
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"
                                End If

                                ' The recorded load values are written after the If, so they are
                                ' filled in both overlay states.
                                lblLoad_Signal.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iSignature_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblCCM_Signal.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iSignature_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblHiEnv_Signal.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iSignature_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                ' Example: Capacity(9) 1000 with Updated_DP 0 and raw 1024 shows
                                ' 0. Raw 0 shows -1000.
                                lblLowEnv_Signal.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iSignature_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                            ' For CCM and the envelopes the overlay column is blanked whether or
                            ' not an overlay is loaded. The signal title names the curve type.
                            Case 1
                                'CCM
                                lblDeg_Signal.Text = Raw_Degree.ToString
                                ' The overlay degree is blanked because no overlay exists for the
                                ' CCM curve.
                                lblDeg_Overlay.Text = "---"
                                ' The signal title is fixed text here, while the two envelope
                                ' cases below take their titles from the Sig_lbl_ fields.
                                lblSignal.Text = "CCM"
                                lblOverlay.Text = "---"

                                ' Each row keeps the capacity of its own channel, 6 to 9, even
                                ' when the curve type changes.
                                lblLoad_Signal.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iCCM_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                ' Example: Capacity(7) 2500 with Updated_DP 1 gives a scale of
                                ' 250, and a CCM raw value of 1536 shows 125.
                                lblCCM_Signal.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iCCM_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblHiEnv_Signal.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iCCM_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblLowEnv_Signal.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iCCM_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                                'blank overlays
                                lblOverlay_Load.Text = "---"
                                lblOverlay_CCM.Text = "---"
                                lblOverlay_HiEnv.Text = "---"
                                lblOverlay_LowEnv.Text = "---"

                            ' Case 2 has the same layout as Case 1 but reads iHighEnv_Curve.
                            Case 2
                                'HighEnv
                                lblDeg_Signal.Text = Raw_Degree.ToString
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_lbl_HighEnv
                                lblOverlay.Text = "---"

                                ' High-envelope values for inner channels 6 to 9. The row titles
                                ' still show channel names, because they were set before the
                                ' Select.
                                lblLoad_Signal.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iHighEnv_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblCCM_Signal.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iHighEnv_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblHiEnv_Signal.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iHighEnv_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblLowEnv_Signal.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iHighEnv_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                                'blank overlays
                                lblOverlay_Load.Text = "---"
                                lblOverlay_CCM.Text = "---"
                                lblOverlay_HiEnv.Text = "---"
                                lblOverlay_LowEnv.Text = "---"

                            ' Case 3 reads iLowEnv_Curve with the same channel and capacity
                            ' pairing as the other cases.
                            Case 3
                                'LowEnv

                                lblDeg_Signal.Text = Raw_Degree.ToString
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_lbl_LowEnv
                                lblOverlay.Text = "---"

                                ' Example: Capacity(6) 1000, Updated_DP 0 and a low-envelope raw
                                ' value of 512 give 1000 * -512 / 1024 = -500.
                                lblLoad_Signal.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iLowEnv_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblCCM_Signal.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iLowEnv_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblHiEnv_Signal.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iLowEnv_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblLowEnv_Signal.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iLowEnv_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                                'blank overlays
                                lblOverlay_Load.Text = "---"
                                lblOverlay_CCM.Text = "---"
                                lblOverlay_HiEnv.Text = "---"
                                lblOverlay_LowEnv.Text = "---"

                        End Select
                        '#########################################################################
                    ElseIf cmdOuter.Tag = 1 And cmdInner.Tag = 0 Then
                        ' Outer detail view. It uses the same button mapping as the inner branch,
                        ' on channels 1 to 4.
                        lblLoad.Text = Software_Corner_Name(1)
                        lblCCM.Text = Software_Corner_Name(2)
                        lblHiEnv.Text = Software_Corner_Name(3)
                        lblLowEnv.Text = Software_Corner_Name(4)

                        ' The outer detail view repeats the inner button cases, with each channel
                        ' index five lower.
                        Select Case iDetail_Button

                            Case 0
                                'Load
                                If bOverlay = True Then
                                    lblDeg_Signal.Text = Raw_Degree.ToString
                                    lblDeg_Overlay.Text = Raw_Degree.ToString
                                    lblSignal.Text = Sig_btn_Signal
                                    lblOverlay.Text = Sig_lbl_Overlay
                                    ' The overlay load for outer channel 1. With an overlay loaded
                                    ' all four overlay rows get values, one per outer channel.
                                    lblOverlay_Load.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iOverlay_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                    lblOverlay_CCM.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iOverlay_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                    lblOverlay_HiEnv.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iOverlay_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                    lblOverlay_LowEnv.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iOverlay_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                Else

                                    lblDeg_Signal.Text = Raw_Degree.ToString
                                    lblDeg_Overlay.Text = "---"
                                    lblSignal.Text = Sig_btn_Signal
                                    lblOverlay.Text = "---"
                                    lblOverlay_Load.Text = "---"
                                    lblOverlay_CCM.Text = "---"
                                    lblOverlay_HiEnv.Text = "---"
                                    lblOverlay_LowEnv.Text = "---"
                                End If

                                ' The recorded load values are filled whether or not an overlay
                                ' exists.
                                lblLoad_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iSignature_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblCCM_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iSignature_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblHiEnv_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iSignature_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblLowEnv_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iSignature_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                            ' CCM for the outer side. The overlay column is blanked whatever
                            ' bOverlay holds.
                            Case 1
                                'CCM
                                lblDeg_Signal.Text = Raw_Degree.ToString
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = "CCM"
                                lblOverlay.Text = "---"

                                ' The CCM values of outer channels 1 to 4, each scaled by its own
                                ' capacity.
                                lblLoad_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iCCM_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                ' Example: Capacity(2) 3000 with Updated_DP 2 gives a scale of 30,
                                ' and a CCM raw value of 1280 shows 30 * 0.25 = 7.5.
                                lblCCM_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iCCM_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblHiEnv_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iCCM_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblLowEnv_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iCCM_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                                'blank overlays
                                lblOverlay_Load.Text = "---"
                                lblOverlay_CCM.Text = "---"
                                lblOverlay_HiEnv.Text = "---"
                                lblOverlay_LowEnv.Text = "---"

                            ' High envelope for outer channels 1 to 4, each scaled by its own
                            ' capacity.
                            Case 2
                                'HighEnv
                                lblDeg_Signal.Text = Raw_Degree.ToString
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_lbl_HighEnv
                                lblOverlay.Text = "---"

                                ' Example: Capacity(1) 800, Updated_DP 0 and a high-envelope raw
                                ' value of 1792 give 800 * 0.75 = 600.
                                lblLoad_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iHighEnv_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblCCM_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iHighEnv_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblHiEnv_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iHighEnv_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblLowEnv_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iHighEnv_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)


                                'blank overlays
                                lblOverlay_Load.Text = "---"
                                lblOverlay_CCM.Text = "---"
                                lblOverlay_HiEnv.Text = "---"
                                lblOverlay_LowEnv.Text = "---"

                            ' Low envelope for outer channels 1 to 4.
                            Case 3
                                'LowEnv

                                lblDeg_Signal.Text = Raw_Degree.ToString
                                lblDeg_Overlay.Text = "---"
                                lblSignal.Text = Sig_lbl_LowEnv
                                lblOverlay.Text = "---"

                                ' Example: Capacity(1) 800, Updated_DP 0 and a low-envelope raw
                                ' value of 256 give 800 * -0.75 = -600.
                                lblLoad_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iLowEnv_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblCCM_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iLowEnv_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblHiEnv_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iLowEnv_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblLowEnv_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iLowEnv_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                                'blank overlays
                                lblOverlay_Load.Text = "---"
                                lblOverlay_CCM.Text = "---"
                                lblOverlay_HiEnv.Text = "---"
                                lblOverlay_LowEnv.Text = "---"

                        End Select

                    Else
                        '#########################################################################
                        lblLoad.Text = "CH1 / CH6"
                        ' The paired titles are set before iDetail_Button is checked. With a
                        ' button outside 0 to 3, only these titles change and every reading keeps
                        ' its earlier text.
                        lblCCM.Text = "CH2 / CH7"
                        lblHiEnv.Text = "CH3 / CH8"
                        lblLowEnv.Text = "CH4 / CH9"

                        ' Both-sides detail view. Every button fills both columns from the chosen
                        ' curve type. The columns are outer channels 1 to 4 and inner channels 6
                        ' to 9, and bOverlay is not checked.
                        Select Case iDetail_Button
                            ' The load curve for both sides. No overlay data is read.
                            Case 0
                                'Load
                                lblDeg_Signal.Text = Raw_Degree.ToString
                                ' Both degree labels show Raw_Degree, because both columns hold
                                ' recorded data.
                                lblDeg_Overlay.Text = Raw_Degree.ToString
                                lblSignal.Text = Software_Slide_Name(0)
                                lblOverlay.Text = Software_Slide_Name(1)

                                ' The first column is the outer side for the selected curve type.
                                lblLoad_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iSignature_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblCCM_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iSignature_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblHiEnv_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iSignature_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblLowEnv_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iSignature_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                                ' The second column is the inner side, taken from the recorded
                                ' arrays and not from iOverlay_Curve.
                                lblOverlay_Load.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iSignature_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                ' Example: Capacity(7) 1600 with Updated_DP 1 gives a scale of
                                ' 160, and raw 1152 shows 160 * 0.125 = 20.
                                lblOverlay_CCM.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iSignature_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblOverlay_HiEnv.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iSignature_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblOverlay_LowEnv.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iSignature_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                            ' The column titles stay the side names for every curve type. Only the
                            ' arrays read below change.
                            Case 1
                                'CCM
                                lblDeg_Signal.Text = Raw_Degree.ToString
                                lblDeg_Overlay.Text = Raw_Degree.ToString
                                lblSignal.Text = Software_Slide_Name(0)
                                lblOverlay.Text = Software_Slide_Name(1)

                                ' Outer CCM values for channels 1 to 4, each with its own
                                ' capacity.
                                lblLoad_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iCCM_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblCCM_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iCCM_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblHiEnv_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iCCM_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblLowEnv_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iCCM_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                                ' The inner CCM values, scaled with capacities 6 to 9.
                                lblOverlay_Load.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iCCM_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                ' The inner CCM values, read at the same index as the outer
                                ' column, so each row compares the two sides at one crank angle.
                                lblOverlay_CCM.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iCCM_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblOverlay_HiEnv.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iCCM_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblOverlay_LowEnv.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iCCM_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                            ' The high envelope for both sides, with the same titles and channel
                            ' pairing as the load case.
                            Case 2
                                'HighEnv
                                lblDeg_Signal.Text = Raw_Degree.ToString
                                lblDeg_Overlay.Text = Raw_Degree.ToString
                                lblSignal.Text = Software_Slide_Name(0)
                                lblOverlay.Text = Software_Slide_Name(1)

                                lblLoad_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iHighEnv_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblCCM_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iHighEnv_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblHiEnv_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iHighEnv_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblLowEnv_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iHighEnv_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                                ' Inner high-envelope values for channels 6 to 9. Each pairs with
                                ' the outer channel five lower in the same row.
                                lblOverlay_Load.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iHighEnv_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblOverlay_CCM.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iHighEnv_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblOverlay_HiEnv.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iHighEnv_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblOverlay_LowEnv.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iHighEnv_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                            ' The low envelope for both sides. Like the other cases, it writes
                            ' both degree labels, both column titles and all eight readings.
                            Case 3
                                'LowEnv
                                lblDeg_Signal.Text = Raw_Degree.ToString
                                lblDeg_Overlay.Text = Raw_Degree.ToString
                                lblSignal.Text = Software_Slide_Name(0)
                                lblOverlay.Text = Software_Slide_Name(1)

                                ' Example: Capacity(1) 4000, Updated_DP 2 and a low-envelope raw
                                ' value of 0 give 40 * -1 = -40.
                                lblLoad_Signal.Text = Math.Round(Capacity(1) / (10 ^ Updated_DP) * ((iLowEnv_Curve(1, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblCCM_Signal.Text = Math.Round(Capacity(2) / (10 ^ Updated_DP) * ((iLowEnv_Curve(2, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblHiEnv_Signal.Text = Math.Round(Capacity(3) / (10 ^ Updated_DP) * ((iLowEnv_Curve(3, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblLowEnv_Signal.Text = Math.Round(Capacity(4) / (10 ^ Updated_DP) * ((iLowEnv_Curve(4, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                                lblOverlay_Load.Text = Math.Round(Capacity(6) / (10 ^ Updated_DP) * ((iLowEnv_Curve(6, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblOverlay_CCM.Text = Math.Round(Capacity(7) / (10 ^ Updated_DP) * ((iLowEnv_Curve(7, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                lblOverlay_HiEnv.Text = Math.Round(Capacity(8) / (10 ^ Updated_DP) * ((iLowEnv_Curve(8, Degree - My_Degree) - 1024) / 1024), Updated_DP)
                                ' The last inner reading. Apart from the labels, the only state
                                ' this method leaves changed is Degree and iDegree_Min.
                                lblOverlay_LowEnv.Text = Math.Round(Capacity(9) / (10 ^ Updated_DP) * ((iLowEnv_Curve(9, Degree - My_Degree) - 1024) / 1024), Updated_DP)

                        End Select
                    End If
            End Select
        End If
    End Sub
#End Region

End Class
