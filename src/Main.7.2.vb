' Scales the main form and its child forms to a new size by multiplying each control's position,
' size and font by the shared factors xResize and yResize. Resize_Screen_Now picks those factors
' from the size-and-position file, the last client size or the starting size. It then scales
' chosen top-level controls and walks each child form's control tree to a fixed depth through
' Resize_Controls. ReadSizeANDPositionINI and WriteSizeANDPositionINI keep a four-key text file in
' Data_Dir; a missing file, or one whose lines do not match exactly four keys, is rewritten from
' the current window and read back. The factors are shared fields, so they must be set before any
' scaling routine runs.
Imports SoftwareToolbox
Imports SoftwareToolbox.OPC

Imports System.IO
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Data.SqlServerCe
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each call multiplies the current bounds again, so the result builds on earlier passes.
    ''' Example: with Resize_Start_Width 800 and a client width of 1200 in the plain branch, xResize
    ''' is 1.5, and a control at Left 100 moves to 150.
    ''' </summary>
    Public Sub Resize_Screen_Now(ByVal bMaximize As Boolean)
        'Form the width and height of the screen for proper resizing
        If bFullScreen Then Exit Sub

        Dim nc As Control
        Dim nc2 As Control
        Dim nc3 As Control
        Dim nc4 As Control
        Dim nc5 As Control
        Dim nc6 As Control

        If CBool(bUseSizeIni) Then
            'Read the Size and Position INI file
            ReadSizeANDPositionINI()

            ' Screen_Size holds the text read from the file, so CDbl converts it. Example:
            ' Width_Size=1024 over a start width of 800 gives 1.28.
            xResize = CDbl(Screen_Size(0)) / Resize_Start_Width
            yResize = CDbl(Screen_Size(1)) / Resize_Start_Height
        ElseIf bMaximize Then
            'Resize to Fit whole Screen
            xResize = ClientSize.Width / Last_Main_Width
            yResize = ClientSize.Height / Last_Main_Height
        Else
            xResize = ClientSize.Width / Resize_Start_Width
            yResize = ClientSize.Height / Resize_Start_Height
        End If

        ' A zero factor would shrink every control to zero size, so it is replaced by 1, which
        ' leaves bounds unchanged.
        If xResize = 0 Then xResize = 1
        If yResize = 0 Then yResize = 1

        'Resize to Fit whole Screen
        If CBool(bUseSizeIni) Then
            ' Start size times the factor gives back the saved size from the file, and Left and
            ' Top come from the saved position.
            Me.Width = (Resize_Start_Width * xResize)
            Me.Height = (Resize_Start_Height * yResize)
            Me.Left = Screen_Position(0)
            Me.Top = Screen_Position(1)
        End If

        ' Recorded after any resize above so the next maximize computes its ratio against this
        ' size.
        Last_Main_Width = ClientSize.Width
        Last_Main_Height = ClientSize.Height

        For Each nc In Me.Controls
            For Each nc2 In nc.Controls
                ' Second-level controls of every top-level control are scaled, except those with
                ' the seven listed names. Top-level controls are scaled only when their name
                ' matches one of the checks below.
                If nc2.Name <> "Tonnage" And nc2.Name <> "Signature" And nc2.Name <> "Statistics" And nc2.Name <> "Setpoints" And nc2.Name <> "Job" And nc2.Name <> "Configure" And nc2.Name <> "Checkout" Then
                    Resize_Controls(nc2)
                End If
            Next nc2

            If nc.Name = "lblStatus" Then
                Resize_Controls(nc)
            End If

            If nc.Name = "imgReceive" Then
                Resize_Controls(nc)
            End If

            If nc.Name = "btnMaximizer" Then
                Resize_Controls(nc)
            End If

            If nc.Name = "btnConfigure" Then
                Resize_Controls(nc)
            End If

            If nc.Name = "btnSetpoints" Then
                Resize_Controls(nc)
            End If

            If nc.Name = "btnTonnage" Then
                Resize_Controls(nc)
            End If

            If nc.Name = "btnSignature" Then
                Resize_Controls(nc)
            End If

            If nc.Name = "btnStatistics" Then
                Resize_Controls(nc)
            End If

            If nc.Name = "SLIM_Monitoring_Window" Then
                Resize_Controls(nc)
            End If

            If nc.Name = "btnLogin" Then
                Resize_Controls(nc)
            End If

            If nc.Name = "Panel1" Then
                Resize_Controls(nc)
            End If

            If nc.Name = "Panel2" Then
                Resize_Controls(nc)
            End If

            If nc.Name = "imgTransmit" Then
                Resize_Controls(nc)
            End If

            If nc.Name = "btnMinimize" Then
                Resize_Controls(nc)
            End If

            If nc.Name = "btnExit" Then
                Resize_Controls(nc)
            End If

            If nc.Name = "Main_Panel" Then
                Resize_Controls(nc)
            End If
        Next nc

        'Resize the Child Forms 1st Panel1
        Resize_Panel(Child_Tonnage)
        ' Each child form's own bounds, like Child_Tonnage's above, are scaled by Resize_Panel,
        ' which leaves fonts alone; their contents are handled in the loops below.
        Resize_Panel(Child_Signature)
        Resize_Panel(Child_Setpoints)
        Resize_Panel(Child_Job)
        Resize_Panel(Child_Statistics)
        Resize_Panel(Child_Configure)
        Resize_Panel(Child_Checkout)

        ' Each tree is walked to a fixed depth: six levels for Child_Tonnage, two for Signature,
        ' four for Setpoints, Configure and Checkout, three for Statistics and five for Job.
        ' Controls nested deeper are not scaled. Inner controls are scaled before their container.
        For Each nc In Child_Tonnage.Controls
            For Each nc2 In nc.Controls
                For Each nc3 In nc2.Controls
                    For Each nc4 In nc3.Controls
                        For Each nc5 In nc4.Controls
                            For Each nc6 In nc5.Controls
                                Resize_Controls(nc6)
                            Next nc6
                            Resize_Controls(nc5)
                        Next nc5
                        Resize_Controls(nc4)
                    Next nc4
                    Resize_Controls(nc3)
                Next nc3
                Resize_Controls(nc2)
            Next nc2
            Resize_Controls(nc)
        Next nc

        For Each nc In Child_Signature.Controls
            For Each nc2 In nc.Controls
                Resize_Controls(nc2)
            Next nc2
            Resize_Controls(nc)
        Next nc

        For Each nc In Child_Setpoints.Controls
            For Each nc2 In nc.Controls
                For Each nc3 In nc2.Controls
                    For Each nc4 In nc3.Controls
                        Resize_Controls(nc4)
                    Next nc4
                    Resize_Controls(nc3)
                Next nc3
                Resize_Controls(nc2)
            Next nc2
            Resize_Controls(nc)
        Next nc

        For Each nc In Child_Statistics.Controls
            For Each nc2 In nc.Controls
                For Each nc3 In nc2.Controls
                    Resize_Controls(nc3)
                Next nc3
                Resize_Controls(nc2)
            Next nc2
            Resize_Controls(nc)
        Next nc

        For Each nc In Child_Job.Controls
            For Each nc2 In nc.Controls
                For Each nc3 In nc2.Controls
                    For Each nc4 In nc3.Controls
                        For Each nc5 In nc4.Controls
                            Resize_Controls(nc5)
                        Next nc5
                        Resize_Controls(nc4)
                    Next nc4
                    Resize_Controls(nc3)
                Next nc3
                Resize_Controls(nc2)
            Next nc2
            Resize_Controls(nc)
        Next nc

        For Each nc In Child_Configure.Controls
            For Each nc2 In nc.Controls
                For Each nc3 In nc2.Controls
                    For Each nc4 In nc3.Controls
                        Resize_Controls(nc4)
                    Next nc4
                    Resize_Controls(nc3)
                Next nc3
                Resize_Controls(nc2)
            Next nc2
            Resize_Controls(nc)
        Next nc

        For Each nc In Child_Checkout.Controls
            For Each nc2 In nc.Controls
                For Each nc3 In nc2.Controls
                    For Each nc4 In nc3.Controls
                        Resize_Controls(nc4)
                    Next nc4
                    Resize_Controls(nc3)
                Next nc3
                Resize_Controls(nc2)
            Next nc2
            Resize_Controls(nc)
        Next nc

        Update_Labels()

        If bResizeBegan Then bResizeBegan = False

    End Sub
    ''' <summary>
    ''' Parses key=value lines and counts each recognised key in j. The [SizeAndPosition] header and
    ''' lines without '=' give a one-element array that matches no case. If the file is missing, the
    ''' write routine creates it and then calls this routine again.
    ''' </summary>
    Public Sub ReadSizeANDPositionINI()
        Dim strDataDIR As String
        Dim j As Integer
        Dim strRec As String = ""

        Dim strTmp1 As Object
        strDataDIR = Data_Dir

        ' Open the text file 
        If Not File.Exists(strDataDIR & "\SizeAndPosition.ini") Then
            WriteSizeANDPositionINI()
            Exit Sub
        End If
        Dim tr As New StreamReader(strDataDIR & "\SizeAndPosition.ini")
        j = 0

        Try
            While Not tr.EndOfStream                                    ' Read as long as there are data
                strRec = tr.ReadLine()                                  ' Read one line 
                ' Split line into substrings 
                strTmp1 = strRec.Split(New [Char]() {"="c})
                ' Do some work based on the 
                Select Case strTmp1(0)
                    Case "Width_Size"
                        ' The value is stored as text. Example: Width_Size=1024 stores "1024".
                        Screen_Size(0) = strTmp1(1)
                        j = j + 1
                    Case "Height_Size"
                        Screen_Size(1) = strTmp1(1)
                        j = j + 1
                    Case "Left_Position"
                        Screen_Position(0) = strTmp1(1)
                        j = j + 1
                    Case "Top_Position"
                        Screen_Position(1) = strTmp1(1)
                        j = j + 1
                End Select
            End While
        Catch ex As Exception
            ' Display an error message 
            MsgBox(ex.Message, , "ReadSizeANDPositionINI()")
        Finally
            ' Close the file 
            tr.Close()
        End Try

        ' A missing key or a repeated key leaves j other than 4. The file is then rewritten from
        ' the current window, and the write routine reads it back.
        If j <> 4 Then WriteSizeANDPositionINI()

    End Sub

    ''' <summary>
    ''' Rebuilds the outer window size from the client size and border widths. Example: Width 816
    ''' with client 800 gives intBorder 8. Height 639 with client 600 gives intVertBorder
    ''' 639-600-16=23, so intMainY = 600+16+23 = 639.
    ''' </summary>
    Public Sub WriteSizeANDPositionINI()
        'Write the values
        Dim i, j As Integer
        Dim intMainX, intMainY, intBorder, intVertBorder As Integer

        ' Created before the Try and overwrites any existing file. A failure here is not caught by
        ' the handler below.
        Dim ftest As New System.IO.StreamWriter(Data_Dir & "\SizeAndPosition.ini")

        intBorder = (Me.Width - Me.ClientSize.Width) / 2
        intVertBorder = Me.Height - Me.ClientSize.Height - (2 * intBorder)
        intMainX = Me.ClientSize.Width + (intBorder * 2)
        intMainY = Me.ClientSize.Height + (intBorder * 2) + (intVertBorder)
        i = Me.Left
        j = Me.Top

        Try       'Write the text to a text file.
            ftest.WriteLine("[SizeAndPosition]")
            ftest.WriteLine("Width_Size=" & intMainX.ToString)
            ftest.WriteLine("Height_Size=" & intMainY.ToString)
            ftest.WriteLine("Left_Position=" & i.ToString)
            ftest.WriteLine("Top_Position=" & j.ToString)
            ' The writer must be closed before the read-back so the reader sees the new contents.
            ftest.Close()
            'Read the Size and Position INI file
            ReadSizeANDPositionINI()
        Catch ex As Exception

            MessageBox.Show("Write SizeAndPosition INI Error", "SizeAndPosition INI Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Scales bounds only. Because of On Error Resume Next, a failing assignment is skipped and the
    ''' remaining ones still run.
    ''' </summary>
    Public Sub Resize_Panel(ByVal Control_Name As Control)
        On Error Resume Next
        Dim nc2 As Control
        nc2 = Control_Name
        nc2.Left = nc2.Left * xResize
        nc2.Top = nc2.Top * yResize
        nc2.Width = nc2.Width * xResize
        nc2.Height = nc2.Height * yResize

        nc2 = Nothing
    End Sub

    ''' <summary>
    ''' Raises panels smaller than 796 by 548 to that base before scaling. Example: at factors 1.25,
    ''' width 600 becomes 796*1.25 = 995, and height 700 becomes 875.
    ''' </summary>
    Public Sub First_Resize_Panel(ByVal Control_Name As Control)
        On Error Resume Next
        Dim nc2 As Control
        nc2 = Control_Name
        nc2.Left = nc2.Left * xResize
        nc2.Top = nc2.Top * yResize

        If nc2.Width < 796 Then
            nc2.Width = 796 * xResize
        Else
            nc2.Width = nc2.Width * xResize
        End If

        If nc2.Height < 548 Then
            nc2.Height = 548 * yResize
        Else
            nc2.Height = nc2.Height * yResize
        End If

        nc2 = Nothing
    End Sub

    ''' <summary>
    ''' There is no error trap here, so a failure passes to the caller. Products are converted to
    ''' whole pixels when assigned; for example, Left 101 at 1.5 gives 151.5, which rounds to 152.
    ''' </summary>
    Public Sub Resize_Controls(ByVal Control_Name As Control)
        Dim nc2 As Control
        nc2 = Control_Name
        nc2.Left = nc2.Left * xResize
        nc2.Width = nc2.Width * xResize
        nc2.Top = nc2.Top * yResize
        nc2.Height = nc2.Height * yResize

        ' Font size follows only the vertical factor. Example: 10pt at yResize 1.5 becomes 15pt,
        ' whatever xResize is.
        nc2.Font = New Font(Control_Name.Font.FontFamily, nc2.Font.Size * yResize, Control_Name.Font.Style)

        nc2 = Nothing
    End Sub

    ''' <summary>
    ''' Same scaling as Resize_Controls, but it uses xResize_Keypad and yResize_Keypad, so keypad
    ''' controls scale apart from the main factors.
    ''' </summary>
    Public Sub Resize_Keypad_Controls(ByVal Control_Name As Control)
        Dim nc2 As Control
        nc2 = Control_Name
        nc2.Left = nc2.Left * xResize_Keypad
        nc2.Width = nc2.Width * xResize_Keypad
        nc2.Top = nc2.Top * yResize_Keypad
        nc2.Height = nc2.Height * yResize_Keypad

        nc2.Font = New Font(Control_Name.Font.FontFamily, nc2.Font.Size * yResize_Keypad, Control_Name.Font.Style)

        nc2 = Nothing
    End Sub

End Class
