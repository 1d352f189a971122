' Scales the main form and its child screens by a pair of factors chosen for full-screen or normal
' mode, then separately switches to or launches another application. Refresh_Screen picks xResize
' and yResize, resizes the form, and walks nested control collections. It passes each visited
' control to Refresh_Controls, which scales bounds and font, and passes each child screen to
' Refresh_Panel, which scales bounds only. Both helpers multiply the current values by the shared
' factors, so a second call compounds the scaling and a control visited twice is scaled twice.
' BringAppToFront relies on shared fields naming the process, the window title and the program to
' start.
Option Strict Off
Option Explicit On

Imports System.Runtime.InteropServices
Imports Microsoft.VisualBasic.Strings
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.FileIO
Imports MySql.Data.MySqlClient
Imports SoftwareToolbox
Imports System.IO.Ports

Partial Public Class Main
	Inherits System.Windows.Forms.Form
	

    Public Sub Refresh_Screen()
        'Resize the screen if running full screen 10/5/2020

        If bFullScreen = True Then
            xResize = xResizeFS
            yResize = yResizeFS

        Else
            xResize = xResizeNorm
            yResize = yResizeNorm
        End If

        'If Resize numbers are not set
        If xResize = 0 Then
            ' A zero factor would collapse every width and height to zero, so falling back to 1
            ' leaves sizes unchanged instead.
            xResize = 1
        End If

        If yResize = 0 Then
            yResize = 1
        End If
        ' Width and Height on the right are the form's current size, so a 1000-pixel-wide form
        ' with xResize 1.25 becomes 1250 pixels wide.
        Me.Width = Width * xResize
        Me.Height = Height * yResize
        Me.Left = 0
        Me.Top = 0
        Dim ControlCtl As Control
        Dim container_ctl As Control
        Dim groupbox_ctl As Control
        Dim GroupCtl As Control
        Dim btngroupbox_ctl As Control
        Dim btnGroupCtl As Control
        Dim Panel_ctl As Control
        'Resize each control on the form
        For Each Panel_ctl In Me.Controls
            ' Direct children of each top-level control are scaled, except children whose names
            ' appear in this list, which are skipped here.
            For Each ControlCtl In Panel_ctl.Controls

                If ControlCtl.Name <> "Tonnage" And ControlCtl.Name <> "Signature" And ControlCtl.Name _
                <> "Statistics" And ControlCtl.Name _
                <> "Setpoints" And ControlCtl.Name _
                <> "Job" And ControlCtl.Name _
                <> "Configure" And ControlCtl.Name _
                <> "Checkout" Then


                    Refresh_Controls(ControlCtl)
                End If
            Next
            ' A top-level control's own bounds and font are scaled only if its name is in the list
            ' below; other top-level controls keep their size even though their children were
            ' scaled above.
            If Panel_ctl.Name = "lblStatus" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "imgReceive" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "btnMaximizer" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "btnConfigure" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "btnSetpoints" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "btnTonnage" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "btnSignature" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "btnStatistics" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "SLIM_Monitoring_Window" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "btnLogin" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "Panel1" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "Panel2" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "Panel3" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "imgTransmit" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "btnMinimize" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "btnExit" Then
                Refresh_Controls(Panel_ctl)
            End If
            If Panel_ctl.Name = "Main_Panel" Then
                Refresh_Controls(Panel_ctl)
            End If

        Next
        ' Only the child screens' own bounds are scaled here, without their fonts; their contents
        ' are scaled by the loops that follow.
        Refresh_Panel(Child_Tonnage)
        Refresh_Panel(Child_Signature)
        Refresh_Panel(Child_Setpoints)
        Refresh_Panel(Child_Job)
        Refresh_Panel(Child_Statistics)
        Refresh_Panel(Child_Configure)
        'WS-18 Micro-Checkout screen
        Refresh_Panel(Child_Checkout)
        ' Every nesting level scales children before their parent. The depth reached differs per
        ' screen: four levels for Tonnage, Setpoints, Configure and Checkout, two for Signature,
        ' three for Statistics and five for Job. Controls nested deeper than that are not scaled.
        For Each container_ctl In Child_Tonnage.Controls
            For Each groupbox_ctl In container_ctl.Controls
                For Each GroupCtl In groupbox_ctl.Controls
                    For Each btngroupbox_ctl In GroupCtl.Controls
                        Refresh_Controls(btngroupbox_ctl)
                    Next
                    Refresh_Controls(GroupCtl)
                Next
                Refresh_Controls(groupbox_ctl)
            Next
            Refresh_Controls(container_ctl)
        Next
        For Each container_ctl In Child_Signature.Controls
            For Each groupbox_ctl In container_ctl.Controls
                Refresh_Controls(groupbox_ctl)
            Next

            Refresh_Controls(container_ctl)
        Next
        For Each container_ctl In Child_Setpoints.Controls
            For Each groupbox_ctl In container_ctl.Controls

                For Each GroupCtl In groupbox_ctl.Controls
                    For Each btngroupbox_ctl In GroupCtl.Controls
                        Refresh_Controls(btngroupbox_ctl)
                    Next

                    Refresh_Controls(GroupCtl)
                Next
                Refresh_Controls(groupbox_ctl)
            Next
            Refresh_Controls(container_ctl)
        Next
        For Each container_ctl In Child_Statistics.Controls
            For Each groupbox_ctl In container_ctl.Controls
                For Each GroupCtl In groupbox_ctl.Controls

                    Refresh_Controls(GroupCtl)

                Next
                Refresh_Controls(groupbox_ctl)
            Next
            Refresh_Controls(container_ctl)
        Next
        For Each container_ctl In Child_Job.Controls
            For Each groupbox_ctl In container_ctl.Controls
                For Each GroupCtl In groupbox_ctl.Controls
                    For Each btngroupbox_ctl In GroupCtl.Controls
                        For Each btnGroupCtl In btngroupbox_ctl.Controls
                            Refresh_Controls(btnGroupCtl)
                        Next
                        Refresh_Controls(btngroupbox_ctl)
                    Next

                    Refresh_Controls(GroupCtl)
                Next
                Refresh_Controls(groupbox_ctl)
            Next
            Refresh_Controls(container_ctl)
        Next
        For Each container_ctl In Child_Configure.Controls
            For Each groupbox_ctl In container_ctl.Controls
                For Each GroupCtl In groupbox_ctl.Controls
                    For Each btngroupbox_ctl In GroupCtl.Controls
                        Refresh_Controls(btngroupbox_ctl)
                    Next

                    Refresh_Controls(GroupCtl)
                Next
                Refresh_Controls(groupbox_ctl)
            Next
            Refresh_Controls(container_ctl)
        Next
        For Each container_ctl In Child_Checkout.Controls
            For Each groupbox_ctl In container_ctl.Controls
                For Each GroupCtl In groupbox_ctl.Controls
                    For Each btngroupbox_ctl In GroupCtl.Controls
                        Refresh_Controls(btngroupbox_ctl)
                    Next

                    Refresh_Controls(GroupCtl)
                Next
                Refresh_Controls(groupbox_ctl)
            Next
            Refresh_Controls(container_ctl)
        Next
    End Sub
    Public Sub Refresh_Panel(ByVal Control_Name As Control)
        ' Any assignment that throws is skipped and the next one still runs; if the argument is
        ' Nothing, every statement fails and the control is left as it was.
        On Error Resume Next
        With Control_Name
           
            .Left = .Left * xResize
            .Top = .Top * yResize
            .Width = .Width * xResize
            .Height = .Height * yResize
        End With

    End Sub

    ''' <summary>
    ''' Unlike Refresh_Panel there is no error handler, so an exception here propagates to
    ''' Refresh_Screen and stops the remaining resizing.
    ''' </summary>
    Public Sub Refresh_Controls(ByVal Control_Name As Control)
        With Control_Name
            .Left = .Left * xResize
            .Width = .Width * xResize
            .Top = .Top * yResize
            .Height = .Height * yResize
            ' Font size follows the vertical factor only, so a 10-point font with yResize 1.2
            ' becomes 12 points, whatever xResize is; the family and style are kept.
            .Font = New Font(Control_Name.Font.FontFamily, .Font.Size * CSng(yResize), Control_Name.Font.Style)
        End With

    End Sub
	
    Public Sub BringAppToFront()
        Try
            Process_Name = Software_App_Service
            ' The title value "Minimized" acts as a switch: this form is minimized and no other
            ' process is looked up or started.
            If Software_App_Service_Name = "Minimized" Then
                Me.WindowState = FormWindowState.Minimized

            Else
                ' GetProcessesByName matches the process name without its extension and returns an
                ' empty array when nothing matches.
                Dim processname() As Process = Process.GetProcessesByName(Process_Name)

                If processname.Length > 0 Then
                    ' The form minimizes itself before the other window is activated by title, and
                    ' only the first matching process's main window is shown and focused.
                    Me.WindowState = FormWindowState.Minimized
                    AppActivate(Software_App_Service_Name)
                    ShowWindow(processname(0).MainWindowHandle, 3)
                    SetForegroundWindow(processname(0).MainWindowHandle)

                Else
                    ' With no running process of that name, the program is started from
                    ' Software_App_Name and the returned Process is kept in proc.
                    proc = Process.Start(Software_App_Name)
                End If
            End If
        Catch ex As Exception
            ' Any failure in the block, such as AppActivate not finding a window with the given
            ' title or Process.Start failing, is shown to the user as the full exception text
            ' rather than rethrown.
            MsgBox(ex.ToString)
        End Try

    End Sub

End Class
