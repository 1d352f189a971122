' Scales the main form and its nested controls by a horizontal and a vertical factor, and saves
' and restores the window's size and position in a key=value text file under Data_Dir.
' Resize_Screen_Now works out xResize and yResize, either from the saved file or from the current
' client size. It then multiplies the position, size and font of chosen top-level controls, the
' seven child panels, and the controls inside each panel. ReadSizeANDPositionINI and
' WriteSizeANDPositionINI call each other, so a missing or incomplete file is rebuilt from the
' current window and then read back. Resize_Keypad_Controls scales the same way with separate
' keypad factors.
Imports SoftwareToolbox.OPC
Imports System.Data.OleDb
' Name:         Talsaro
' Purpose:      User interface for data acquisition

Partial Public Class Main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Controls are scaled from their current geometry, so the factor must be a ratio against the
    ''' size they were last laid out for. For example, with a client width of 1200 and
    ''' Last_Main_Width of 800, xResize is 1.5, and a control at Left 100 moves to 150.
    ''' </summary>
    Public Sub Resize_Screen_Now(ByVal bMaximize As Boolean)

        ' While bFullScreen is set nothing is scaled, and Last_Main_Width and Last_Main_Height are
        ' left unchanged.
        If bFullScreen Then
            Exit Sub
        End If

        Dim Cntrl_Panel1 As Control
        Dim Cntrl_Panel2 As Control
        Dim Cntrl_Panel3 As Control
        Dim Cntrl_Panel4 As Control
        Dim Cntrl_Panel5 As Control
        Dim Cntrl_Panel6 As Control

        If bUseSizeIni Then
            Call ReadSizeANDPositionINI()
            ' Screen_Size holds the saved outer width and height. A saved width of 1600 against a
            ' start width of 800 gives xResize 2.
            xResize = CDbl(Screen_Size(0)) / Resize_Start_Width
            yResize = CDbl(Screen_Size(1)) / Resize_Start_Height
        Else
            If bMaximize Then
                ' This ratio is taken against the previous client size because the controls
                ' already carry the last scale.
                xResize = Me.ClientSize.Width / Last_Main_Width
                yResize = Me.ClientSize.Height / Last_Main_Height
            Else
                ' This branch measures against the start size, so it assumes the controls are
                ' still at their start-size layout.
                xResize = CDec(Me.ClientSize.Width) / Resize_Start_Width
                yResize = CDec(Me.ClientSize.Height) / Resize_Start_Height
            End If
        End If

        ' A zero factor, such as from a client area of width 0, would shrink every control to zero
        ' and lose its layout, so 1 (no scaling) is used instead.
        If xResize = 0 Then xResize = 1

        If yResize = 0 Then yResize = 1

        If bUseSizeIni Then
            ' The outer size becomes the start size times the factor, which gives back the saved
            ' size up to rounding. The position then comes straight from the file.
            Me.Width = System.Convert.ToInt32(Resize_Start_Width * xResize)
            Me.Height = System.Convert.ToInt32(Resize_Start_Height * yResize)
            Me.Left = Screen_Position(0)
            Me.Top = Screen_Position(1)
        End If

        ' These are recorded after the form itself is resized, so the next maximize call measures
        ' against the new client size.
        Last_Main_Width = Me.ClientSize.Width
        Last_Main_Height = Me.ClientSize.Height

        ' Children with any of the seven excluded names are skipped here. The Child_ panels are
        ' scaled further down without a font change.
        For Each Cntrl_Panel1 In Me.Controls
            For Each Cntrl_Panel2 In Cntrl_Panel1.Controls
                If Cntrl_Panel2.Name <> "Tonnage" And Cntrl_Panel2.Name <> "Signature" And Cntrl_Panel2.Name <> "Statistics" And Cntrl_Panel2.Name <> "Setpoints" And Cntrl_Panel2.Name <> "Job" And Cntrl_Panel2.Name <> "Configure" And Cntrl_Panel2.Name <> "Checkout" Then
                    Call Resize_Controls(Cntrl_Panel2)
                End If
            Next

            ' Resize all of the controls on the form
            If Cntrl_Panel1.Name = "lblStatus" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            If Cntrl_Panel1.Name = "imgReceive" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            If Cntrl_Panel1.Name = "btnMaximizer" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            If Cntrl_Panel1.Name = "btnConfigure" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            If Cntrl_Panel1.Name = "btnSetpoints" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            If Cntrl_Panel1.Name = "btnTonnage" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            If Cntrl_Panel1.Name = "btnSignature" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            If Cntrl_Panel1.Name = "btnStatistics" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            If Cntrl_Panel1.Name = "SLIM_Monitoring_Window" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            If Cntrl_Panel1.Name = "btnLogin" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            If Cntrl_Panel1.Name = "Panel1" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            If Cntrl_Panel1.Name = "Panel2" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            If Cntrl_Panel1.Name = "Panel3" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            If Cntrl_Panel1.Name = "imgTransmit" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            If Cntrl_Panel1.Name = "btnMinimize" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            If Cntrl_Panel1.Name = "btnExit" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If
            ' A top-level control whose name is not in this list keeps its size, position and
            ' font.
            If Cntrl_Panel1.Name = "Main_Panel" Then
                Call Resize_Controls(Cntrl_Panel1)
            End If

        Next Cntrl_Panel1



        ' Only the position and size of each panel change here. Resize_Panel ignores errors, so a
        ' failing property does not stop the others.
        Call Resize_Panel(Child_Tonnage)
        Call Resize_Panel(Child_Signature)
        Call Resize_Panel(Child_Setpoints)
        Call Resize_Panel(Child_Job)
        Call Resize_Panel(Child_Statistics)
        Call Resize_Panel(Child_Configure)
        Call Resize_Panel(Child_Checkout)

        ' Each panel's tree is walked to a fixed depth, and controls nested deeper are not scaled.
        ' Children are scaled before their parent, and each control is scaled once per call.
        For Each Cntrl_Panel1 In Child_Tonnage.Controls
            For Each Cntrl_Panel2 In Cntrl_Panel1.Controls
                For Each Cntrl_Panel3 In Cntrl_Panel2.Controls
                    For Each Cntrl_Panel4 In Cntrl_Panel3.Controls
                        For Each Cntrl_Panel5 In Cntrl_Panel4.Controls
                            For Each Cntrl_Panel6 In Cntrl_Panel5.Controls

                                Call Resize_Controls(Cntrl_Panel6)
                            Next
                            Call Resize_Controls(Cntrl_Panel5)
                        Next
                        Call Resize_Controls(Cntrl_Panel4)

                    Next
                    Call Resize_Controls(Cntrl_Panel3)
                Next
                Call Resize_Controls(Cntrl_Panel2)
            Next
            Call Resize_Controls(Cntrl_Panel1)
        Next Cntrl_Panel1

        ' Only two levels of controls are scaled under this panel.
        For Each Cntrl_Panel1 In Child_Signature.Controls
            For Each Cntrl_Panel2 In Cntrl_Panel1.Controls

                Call Resize_Controls(Cntrl_Panel2)
            Next
            Call Resize_Controls(Cntrl_Panel1)


        Next Cntrl_Panel1


        ' Four levels are scaled here. The same applies to the Configure and Checkout panels
        ' below, while Statistics gets three levels and Job gets five.
        For Each Cntrl_Panel1 In Me.Child_Setpoints.Controls
            For Each Cntrl_Panel2 In Cntrl_Panel1.Controls
                For Each Cntrl_Panel3 In Cntrl_Panel2.Controls
                    For Each Cntrl_Panel4 In Cntrl_Panel3.Controls
                        Call Resize_Controls(Cntrl_Panel4)
                    Next
                    Call Resize_Controls(Cntrl_Panel3)
                Next
                Call Resize_Controls(Cntrl_Panel2)
            Next
            Call Resize_Controls(Cntrl_Panel1)
        Next Cntrl_Panel1

        For Each Cntrl_Panel1 In Me.Child_Statistics.Controls
            For Each Cntrl_Panel2 In Cntrl_Panel1.Controls
                For Each Cntrl_Panel3 In Cntrl_Panel2.Controls

                    Call Resize_Controls(Cntrl_Panel3)

                Next
                Call Resize_Controls(Cntrl_Panel2)
            Next
            Call Resize_Controls(Cntrl_Panel1)
        Next Cntrl_Panel1

        For Each Cntrl_Panel1 In Me.Child_Job.Controls
            For Each Cntrl_Panel2 In Cntrl_Panel1.Controls
                For Each Cntrl_Panel3 In Cntrl_Panel2.Controls
                    For Each Cntrl_Panel4 In Cntrl_Panel3.Controls
                        For Each Cntrl_Panel5 In Cntrl_Panel4.Controls

                            Call Resize_Controls(Cntrl_Panel5)

                        Next
                        Call Resize_Controls(Cntrl_Panel4)
                    Next
                    Call Resize_Controls(Cntrl_Panel3)
                Next
                Call Resize_Controls(Cntrl_Panel2)
            Next
            Call Resize_Controls(Cntrl_Panel1)
        Next Cntrl_Panel1

        For Each Cntrl_Panel1 In Me.Child_Configure.Controls
            For Each Cntrl_Panel2 In Cntrl_Panel1.Controls
                For Each Cntrl_Panel3 In Cntrl_Panel2.Controls
                    For Each Cntrl_Panel4 In Cntrl_Panel3.Controls

                        Call Resize_Controls(Cntrl_Panel4)

                    Next
                    Call Resize_Controls(Cntrl_Panel3)
                Next
                Call Resize_Controls(Cntrl_Panel2)
            Next
            Call Resize_Controls(Cntrl_Panel1)
        Next Cntrl_Panel1

        For Each Cntrl_Panel1 In Me.Child_Checkout.Controls
            For Each Cntrl_Panel2 In Cntrl_Panel1.Controls
                For Each Cntrl_Panel3 In Cntrl_Panel2.Controls
                    For Each Cntrl_Panel4 In Cntrl_Panel3.Controls

                        Call Resize_Controls(Cntrl_Panel4)

                    Next
                    Call Resize_Controls(Cntrl_Panel3)
                Next
                Call Resize_Controls(Cntrl_Panel2)
            Next
            Call Resize_Controls(Cntrl_Panel1)
        Next Cntrl_Panel1

        ' This runs only after every control has its new geometry.
        Call Update_Labels()

        If bResizeBegan Then bResizeBegan = False
    End Sub


    ''' <summary>
    ''' Each line is split on "=". The "[SizeAndPosition]" header has no "=", so it matches no case
    ''' and is skipped. The values are strings that are converted when they are stored in
    ''' Screen_Size and Screen_Position.
    ''' </summary>
    Public Sub ReadSizeANDPositionINI()

        Dim strreadline As String
        Dim count As Integer
        Dim returnstring As Object 'Array

        Dim objReader As System.IO.StreamReader

        ' The reader is opened outside the Try. A missing file is first written fresh from the
        ' current window, which then reads it back.
        If Not System.IO.File.Exists(Data_Dir & "\SizeAndPosition.ini") Then
            Call WriteSizeANDPositionINI()
            Exit Sub
        End If
        objReader = New System.IO.StreamReader(Data_Dir & "\SizeAndPosition.ini")
        strreadline = ""

        count = 0
        Try
            ' A value that cannot be converted throws an exception, which ends the loop early. The
            ' count then falls short of four, which forces a rewrite below.
            Do While objReader.EndOfStream <> True
                strreadline = objReader.ReadLine
                returnstring = strreadline.Split("=")
                Select Case returnstring(0)
                    Case "Width_Size"
                        Screen_Size(0) = returnstring(1)
                        count = count + 1
                    Case "Height_Size"
                        Screen_Size(1) = returnstring(1)
                        count = count + 1
                    Case "Left_Position"
                        Screen_Position(0) = returnstring(1)
                        count = count + 1
                    Case "Top_Position"
                        Screen_Position(1) = returnstring(1)
                        count = count + 1
                End Select

            Loop
        Catch ex As Exception
            MsgBox(ex.Message, , "ReadSizeANDPositionINI()")
        Finally
            ' The reader is closed before any rewrite, so WriteSizeANDPositionINI can open the
            ' same file for writing.
            objReader.Close()
        End Try

        ' The file is rewritten from the current window unless exactly four of the recognized keys
        ' were counted. The rewrite reads the file back, and the recursion stops there because the
        ' new file holds all four keys.
        If count <> 4 Then Call WriteSizeANDPositionINI()

    End Sub

    ''' <summary>
    ''' Creating the StreamWriter creates the file or empties an existing one before any line is
    ''' written.
    ''' </summary>
    Public Sub WriteSizeANDPositionINI()
        Dim Border_Width As Integer
        Dim Caption_Height As Integer
        Dim Window_Top As Integer
        Dim Window_Left As Integer
        Dim Window_Width As Integer
        Dim Window_Height As Integer

        Dim objWriter As System.IO.StreamWriter

        objWriter = New System.IO.StreamWriter(Data_Dir & "\SizeAndPosition.ini")

        ' Half the difference between the outer and client width is taken as one border. With
        ' Width 817 and a client width of 800, 8.5 rounds to even and gives 8, so Window_Width
        ' is taken from Me.Width to keep the odd pixel.
        Border_Width = CType(((Me.Width - Me.ClientSize.Width) / 2), Integer)
        ' Whatever the border width, Window_Height works out to Me.Height. For example, with a
        ' Height of 600, a client height of 561 and a border of 8, the caption is 23, and 561 + 16
        ' + 23 = 600.
        Caption_Height = Me.Height - Me.ClientSize.Height - (2 * Border_Width)

        Window_Width = Me.Width
        Window_Height = Me.ClientSize.Height + (Border_Width * 2) + Caption_Height

        Window_Left = Me.Left
        Window_Top = Me.Top

        Try

            objWriter.WriteLine("[SizeAndPosition]")

            objWriter.WriteLine("Width_Size=" & Window_Width.ToString)
            objWriter.WriteLine("Height_Size=" & Window_Height.ToString)

            objWriter.WriteLine("Left_Position=" & Window_Left.ToString)
            objWriter.WriteLine("Top_Position=" & Window_Top.ToString)

            ' Closing here flushes the lines and releases the file before the read-back opens it.
            objWriter.Close()

            ' Reading the file back fills Screen_Size and Screen_Position from the values just
            ' written.
            Call ReadSizeANDPositionINI()
        Catch ex As Exception
            MessageBox.Show("Write SizeAndPosition INI Error", "SizeAndPosition INI Error", MessageBoxButtons.OK, MessageBoxIcon.Error)

        End Try


    End Sub
    ''' <summary>
    ''' Each Double product is rounded when it is assigned to the Integer property. Because On Error
    ''' Resume Next is set, an exception from one property moves on to the next property.
    ''' </summary>
    Public Sub Resize_Panel(ByVal Control_Name As System.Windows.Forms.Control)
        On Error Resume Next
        With Control_Name
            .Left = .Left * xResize
            .Top = .Top * yResize
            .Width = .Width * xResize
            .Height = .Height * yResize
        End With
    End Sub
    ''' <summary>
    ''' A panel smaller than 796 by 548 is first enlarged to that base size and then scaled. For
    ''' example, a width of 700 with xResize 1.5 becomes 1194.
    ''' </summary>
    Public Sub First_Resize_Panel(ByVal Control_Name As System.Windows.Forms.Control)
        On Error Resume Next
        With Control_Name
            .Left = .Left * xResize
            .Top = .Top * yResize
            If .Width < 796 Then
                .Width = 796 * xResize
            Else
                .Width = .Width * xResize
            End If

            If .Height < 548 Then
                .Height = 548 * yResize
            Else
                .Height = .Height * yResize
            End If
        End With
    End Sub


    ''' <summary>
    ''' This method has no error handler, so an exception here propagates to Resize_Screen_Now.
    ''' Position and size are rounded on every call, so repeated resizes can drift by a pixel.
    ''' </summary>
    Public Sub Resize_Controls(ByVal Control_Name As System.Windows.Forms.Control)
        With Control_Name
            .Left = .Left * xResize
            .Width = .Width * xResize
            .Top = .Top * yResize
            .Height = .Height * yResize

            ' The font size follows only the vertical factor, so 10 pt with a yResize of 1.2
            ' becomes 12 pt. A new Font object replaces the old one on each call.
            .Font = New System.Drawing.Font(Control_Name.Font.FontFamily, .Font.Size * yResize, Control_Name.Font.Style)

        End With
    End Sub

    ''' <summary>
    ''' This works like Resize_Controls but uses xResize_Keypad and yResize_Keypad. Those factors
    ''' are not set anywhere in this file, so they must be set before this method is called.
    ''' </summary>
    Public Sub Resize_Keypad_Controls(ByVal Control_Name As System.Windows.Forms.Control)
        With Control_Name
            .Left = .Left * xResize_Keypad
            .Width = .Width * xResize_Keypad
            .Top = .Top * yResize_Keypad
            .Height = .Height * yResize_Keypad

            .Font = New System.Drawing.Font(Control_Name.Font.FontFamily, .Font.Size * yResize_Keypad, Control_Name.Font.Style)
        End With

    End Sub
End Class
