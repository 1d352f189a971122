Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Makes the child screens match the monitor's channel count. The inner slide (channels 5 to 9)
    ''' pages and groups are shown only with more than four channels; otherwise they are taken out.
    ''' Pages put back go to the place the designer gave them.
    ''' </summary>
    Public Sub Update_TabControls(ByVal nChannels As Integer)

        Try
            Child_Tonnage.pnl8.Visible = nChannels > 4
            Child_Tonnage.pnl4.Visible = nChannels <= 4
            If nChannels > 4 Then
                If Not Child_Setpoints.TBCNTRL_Setpoints.TabPages.Contains(Child_Setpoints.TabPage3) Then Child_Setpoints.TBCNTRL_Setpoints.TabPages.Insert(2, Child_Setpoints.TabPage3)
                If Not Child_Setpoints.TBCNTRL_Setpoints.TabPages.Contains(Child_Setpoints.TabPage4) Then Child_Setpoints.TBCNTRL_Setpoints.TabPages.Insert(3, Child_Setpoints.TabPage4)

                If Not Child_Statistics.TBCNTRL_Statistics.TabPages.Contains(Child_Statistics.TabPage2) Then Child_Statistics.TBCNTRL_Statistics.TabPages.Insert(1, Child_Statistics.TabPage2)

                If Not Child_Configure.TBCNTRL_Bypass.TabPages.Contains(Child_Configure.TabPage2) Then Child_Configure.TBCNTRL_Bypass.TabPages.Insert(1, Child_Configure.TabPage2)
                Child_Configure.grpCal_Inner.Visible = True
                Child_Configure.grpCap_Inner.Visible = True

                If Not Child_Job.TabControl2.TabPages.Contains(Child_Job.TabPage4) Then Child_Job.TabControl2.TabPages.Insert(2, Child_Job.TabPage4)
                If Not Child_Job.TabControl2.TabPages.Contains(Child_Job.TabPage8) Then Child_Job.TabControl2.TabPages.Insert(3, Child_Job.TabPage8)
            Else
                Child_Setpoints.TBCNTRL_Setpoints.TabPages.Remove(Child_Setpoints.TabPage3)
                Child_Setpoints.TBCNTRL_Setpoints.TabPages.Remove(Child_Setpoints.TabPage4)

                Child_Statistics.TBCNTRL_Statistics.TabPages.Remove(Child_Statistics.TabPage2)

                Child_Configure.TBCNTRL_Bypass.TabPages.Remove(Child_Configure.TabPage2)
                Child_Configure.grpCal_Inner.Visible = False
                Child_Configure.grpCap_Inner.Visible = False

                Child_Job.TabControl2.TabPages.Remove(Child_Job.TabPage4)
                Child_Job.TabControl2.TabPages.Remove(Child_Job.TabPage8)
            End If

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Signature page poll for the non-rev2 (ASCII) monitors. The page polls two steps: "N" for
    ''' the peak tons and alarm counters, and "^" for the free-run count that tells the signature
    ''' screen a new stroke has happened.
    ''' </summary>
    Public Sub Signature_Page_Poll()
        bHexBytes(0) = AscW(Chr(Slim_Address + 48))
        bHexBytes(1) = &H2B
        bHexBytes(3) = &H27
        bHexBytes(4) = &H28
        bHexBytes(7) = &H29
        bHexBytes(8) = &HD

        Select Case pollNum
            Case 1
                bHexBytes(2) = &H5E
                Serial.ReceivedBytesThreshold = 41
                If iMonModel = 3 Then
                    Serial.ReceivedBytesThreshold += 4
                End If
                If iMonModel = 2 Then
                    Serial.ReceivedBytesThreshold += 4
                End If
            Case Else
                bHexBytes(2) = &H4E
                Serial.ReceivedBytesThreshold = 25 + (iNum_Channels + 1) * 4
                If iMonModel = 3 Then
                    Serial.ReceivedBytesThreshold += 4
                End If
                If iMonModel = 2 Then
                    Serial.ReceivedBytesThreshold += 4
                End If
        End Select

        TCPBytesExpected = Serial.ReceivedBytesThreshold
        SendLength = 8
    End Sub

End Class
