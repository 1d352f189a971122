Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Variables used for resizing

    'Declare Child windows (Forms)


#Region "Resize"

    ''' <summary>
    ''' Scales the window, then its controls, by one factor per axis (xResize, yResize). The factor
    ''' comes from the saved size if bUseSizeIni is set, else from the whole screen for full screen,
    ''' else from the working area.
    ''' </summary>
    Sub Resize_Screen()

        If Global_Variables.bUseSizeIni Then
            ReadSizeANDPositionINI()
            ' The saved width is divided by the 1032 design width less both borders. Example:
            ' Screen_Size(0) = 1536 with BorderWidth = 4 gives 1536 / 1024 = 1.5.
            Global_Variables.xResize = Global_Variables.Screen_Size(0) / (1032 - BorderWidth * 2)
            Global_Variables.yResize = Global_Variables.Screen_Size(1) / (740 - BorderWidth * 2 - TitlebarHeight)
        ElseIf Global_Variables.bFullScreen Then
            Global_Variables.xResize = Screen.PrimaryScreen.Bounds.Width / 1024
            ' Full screen uses the full bounds, so the taskbar is covered. Example: a height of
            ' 1080 gives 1080 / 698.25, about 1.547.
            Global_Variables.yResize = Screen.PrimaryScreen.Bounds.Height / 698.25
        Else
            Global_Variables.xResize = Screen.PrimaryScreen.WorkingArea.Width / 1024
            Global_Variables.yResize = Screen.PrimaryScreen.WorkingArea.Height / 735
        End If

        ' A zero factor, such as from a saved size of 0, falls back to 1. Without it the window
        ' and every control below would be scaled to zero.
        If Global_Variables.xResize = 0 Then
            Global_Variables.xResize = 1
        End If
        If Global_Variables.yResize = 0 Then
            Global_Variables.yResize = 1
        End If

        If Global_Variables.bUseSizeIni Then
            ' Multiplies the same design size back by its factor, so the window lands on the saved
            ' width. CInt rounds to the nearest whole pixel.
            Me.Width = CInt((1032 - BorderWidth * 2) * Global_Variables.xResize)
            Me.Height = CInt((740 - BorderWidth * 2 - TitlebarHeight) * Global_Variables.yResize)
        Else
            Me.Width = CInt(1024 * Global_Variables.xResize)
            Me.Height = CInt(735 * Global_Variables.yResize)
        End If

        ' Must follow the Width and Height assignments, so these record the client area of the new
        ' size rather than the old one.
        Global_Variables.Last_Main_Width = ClientSize.Width
        Global_Variables.Last_Main_Height = ClientSize.Height
        Global_Variables.Resize_Start_Width = ClientSize.Width
        Global_Variables.Resize_Start_Height = ClientSize.Height

        If Global_Variables.bUseSizeIni Then
            ReadSizeANDPositionINI()
            ' Only the saved mode restores a position; the other modes pin the window to the
            ' top-left corner.
            Me.Left = Global_Variables.Screen_Position(0)
            Me.Top = Global_Variables.Screen_Position(1)
        Else
            Me.Left = 0
            Me.Top = 0
        End If

        ' This pass scales only grandchildren of Main, skipping any named like a child form, plus
        ' the top-level controls named below. A new top-level control needs its own name check
        ' here, or it keeps its design size and place.
        For Each c1 As Control In Me.Controls   'Controls in Main
            For Each c2 As Control In c1.Controls   'First set of Children of Main
                If c2.Name <> "Tonnage" And c2.Name <> "Signature" And c2.Name <> "Statistics" And c2.Name <> "Setpoints" And c2.Name <> "Job" And c2.Name <> "Configure" And c2.Name <> "Checkout" Then
                    Resize_Controls(c2)
                End If
            Next
            If c1.Name = "lblStatus" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "imgReceive" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "btnMaximizer" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "btnConfigure" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "btnSetpoints" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "btnTonnage" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "btnSignature" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "btnStatistics" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "SLIM_Monitoring_Window" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "btnLogin" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "Panel1" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "Panel2" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "Panel3" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "imgTransmit" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "btnMinimize" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "btnExit" Then
                Resize_Controls(c1)
            End If
            If c1.Name = "Main_Panel" Then
                Resize_Controls(c1)
            End If
        Next


        ' Each child form field must already hold an instance. The loops below read its Controls,
        ' which fails on Nothing.
        First_Resize_Panel(Child_Tonnage)   'Set flag to disable resizing by the individual frames
        First_Resize_Panel(Child_Signature)   'Set flag to disable resizing by the individual frames
        First_Resize_Panel(Child_Setpoints)   'Set flag to disable resizing by the individual frames
        First_Resize_Panel(Child_Job)   'Set flag to disable resizing by the individual frames
        First_Resize_Panel(Child_Statistics)   'Set flag to disable resizing by the individual frames
        First_Resize_Panel(Child_Configure)   'Set flag to disable resizing by the individual frames
        First_Resize_Panel(Child_Checkout)   'Set flag to disable resizing by the individual frames

        ' Each nest scales children before their parent, down to a fixed depth. Depths are Tonnage
        ' 6, Signature 2, Setpoints 4, Statistics 3, Job 5, Configure 4 and Checkout 4. Controls
        ' nested deeper are not scaled unless another loop level is added.
        For Each c1 As Control In Child_Tonnage.Controls    'First set of Child_Tonnage children
            For Each c2 As Control In c1.Controls   'Second set of Child_Tonnage children
                For Each c3 As Control In c2.Controls   'Third set of Child_Tonnage children
                    For Each c4 As Control In c3.Controls   'Fourth set of Child_Tonnage children
                        For Each c5 As Control In c4.Controls   'Fifth set of Child_Tonnage children
                            For Each c6 As Control In c5.Controls   'Sixth set of Child_Tonnage children
                                Resize_Controls(c6)
                            Next
                            Resize_Controls(c5)
                        Next
                        Resize_Controls(c4)
                    Next
                    Resize_Controls(c3)
                Next
                Resize_Controls(c2)
            Next
            Resize_Controls(c1)

        Next

        For Each c1 As Control In Child_Signature.Controls  'First set of Child_Signature children
            For Each c2 As Control In c1.Controls   'Second set of Child_Signature children
                Resize_Controls(c2)
            Next
            Resize_Controls(c1)
        Next

        For Each c1 As Control In Child_Setpoints.Controls  'First set of Child_Setpoints children
            For Each c2 As Control In c1.Controls   'Second set of Child_Setpoints children
                For Each c3 As Control In c2.Controls   'Third set of Child_Setpoints children
                    For Each c4 As Control In c3.Controls   'Fourth set of Child_Setpoints children
                        Resize_Controls(c4)
                    Next
                    Resize_Controls(c3)
                Next
                Resize_Controls(c2)
            Next
            Resize_Controls(c1)
        Next

        For Each c1 As Control In Child_Statistics.Controls  'First set of Child_Statistics children
            For Each c2 As Control In c1.Controls   'Second set of Child_Statistics children
                For Each c3 As Control In c2.Controls   'Third set of Child_Statistics children
                    Resize_Controls(c3)
                Next
                Resize_Controls(c2)
            Next
            Resize_Controls(c1)
        Next

        For Each c1 As Control In Child_Job.Controls    'First set of Child_Job children
            For Each c2 As Control In c1.Controls   'Second set of Child_Job children
                For Each c3 As Control In c2.Controls   'Third set of Child_Job children
                    For Each c4 As Control In c3.Controls   'Fourth set of Child_Job children
                        For Each c5 As Control In c4.Controls   'Fifth set of Child_Job children
                            Resize_Controls(c5)
                        Next
                        Resize_Controls(c4)
                    Next
                    Resize_Controls(c3)
                Next
                Resize_Controls(c2)
            Next
            Resize_Controls(c1)
        Next

        For Each c1 As Control In Child_Configure.Controls  'First set of Child_Configure children
            For Each c2 As Control In c1.Controls   'Second set of Child_Configure children
                For Each c3 As Control In c2.Controls   'Third set of Child_Configure children
                    For Each c4 As Control In c3.Controls   'Fourth set of Child_Configure children
                        Resize_Controls(c4)
                    Next
                    Resize_Controls(c3)
                Next
                Resize_Controls(c2)
            Next
            Resize_Controls(c1)
        Next

        For Each c1 As Control In Child_Checkout.Controls    'First set of Child_Checkout children
            For Each c2 As Control In c1.Controls   'Second set of Child_Checkout children
                For Each c3 As Control In c2.Controls   'Third set of Child_Checkout children
                    For Each c4 As Control In c3.Controls   'Fourth set of Child_Checkout children
                        Resize_Controls(c4)
                    Next
                    Resize_Controls(c3)
                Next
                Resize_Controls(c2)
            Next
            Resize_Controls(c1)
        Next

        ' Set only after every control above has been scaled. If an exception ends the method
        ' earlier, it keeps its previous value.
        bCheckForResize = True  'Now re-enable resize ability

    End Sub

#End Region

End Class
