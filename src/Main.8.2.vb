' Scales the main form and its controls by resolution factors, and raises or starts an external
' application. Refresh_Screen picks full-screen or normal factors into the shared fields xResize
' and yResize, then calls Refresh_Panel and Refresh_Controls, which read those fields.
' Refresh_Screen must run first so the helpers see the current factors. Each pass multiplies the
' current bounds and font sizes rather than stored originals, so the result depends on the sizes
' at the moment of the call.
Imports SoftwareToolbox
Imports System.Data.SqlServerCe
Imports System.Runtime.InteropServices
Imports System.Drawing.Text
Imports System.IO.Ports
Imports SoftwareToolbox.Channels.Serial


Partial Public Class Main

    Inherits System.Windows.Forms.Form

#Region " Variable Declarations "

#End Region

#Region " Form Resizing Subroutines "

    Public Sub Refresh_Screen()
        'This routine is designed to resize the form according to the selected screen resolution

        If bFullScreen = True Then
            xResize = xResizeFS
            yResize = yResizeFS
        Else
            xResize = xResizeNorm
            yResize = yResizeNorm
        End If

        ' A zero factor would shrink every width, height and font size to zero, and a zero font
        ' size makes the Font constructor throw, so 1 (no scaling) is used instead.
        If xResize = 0 Then xResize = 1
        If yResize = 0 Then yResize = 1

        Dim Control As Control
        Dim ControlChild As Control
        Dim ControlChildChild As Control
        Dim ControlChildChildChild As Control
        Dim ControlChildChildChildChild As Control

        ' For example, a width of 800 with xResize 1.25 becomes 1000.
        Me.Width *= xResize
        Me.Height *= yResize

        ' The scaled form is pinned to the top-left corner of the screen.
        Me.Left = 0
        Me.Top = 0

        For Each Control In Me.Controls
            For Each ControlChild In Control.Controls
                ' Children named after the seven panels are skipped here, and the Child_ panel
                ' fields are scaled separately below; every other child of every top-level control
                ' is scaled.
                If Not (ControlChild.Name = "Tonnage") And Not (ControlChild.Name = "Signature") And Not (ControlChild.Name = "Statistics") And Not (ControlChild.Name = "Setpoints") And _
               Not (ControlChild.Name = "Job") And Not (ControlChild.Name = "Configure") And Not (ControlChild.Name = "Checkout") Then
                    Refresh_Controls(ControlChild)
                End If
            Next
            'This is necessary if you have items in the parent container.
            If Control.Name = "lblStatus" Then
                ' A top-level control is scaled itself only when its name matches an entry in this
                ' chain. Any other top-level control keeps its own bounds and font, even though
                ' its children were scaled above.
                Refresh_Controls(Control)
            End If
            If Control.Name = "imgReceive" Then
                Refresh_Controls(Control)
            End If
            If Control.Name = "btnMaximizer" Then
                Refresh_Controls(Control)
            End If
            If Control.Name = "btnConfigure" Then
                Refresh_Controls(Control)
            End If
            If Control.Name = "btnSetpoints" Then
                Refresh_Controls(Control)
            End If
            If Control.Name = "btnTonnage" Then
                Refresh_Controls(Control)
            End If
            If Control.Name = "btnSignature" Then
                Refresh_Controls(Control)
            End If
            If Control.Name = "btnStatistics" Then
                Refresh_Controls(Control)
            End If
            If Control.Name = "SLIM_Monitoring_Window" Then
                Refresh_Controls(Control)
            End If
            If Control.Name = "btnLogin" Then
                Refresh_Controls(Control)
            End If
            If Control.Name = "Panel1" Then
                Refresh_Controls(Control)
            End If
            If Control.Name = "Panel2" Then
                Refresh_Controls(Control)
            End If
            If Control.Name = "imgTransmit" Then
                Refresh_Controls(Control)
            End If
            If Control.Name = "btnMinimize" Then
                Refresh_Controls(Control)
            End If
            If Control.Name = "btnExit" Then
                Refresh_Controls(Control)
            End If
            If Control.Name = "Main_Panel" Then
                Refresh_Controls(Control)
            End If
        Next

        ' Refresh_Panel scales only position and size, not the font, and ignores errors, so a
        ' panel field that is Nothing is skipped without a message.
        Refresh_Panel(Child_Tonnage) 'Refresh Tonnage Panel
        Refresh_Panel(Child_Signature) 'Refresh Signature Panel
        Refresh_Panel(Child_Setpoints) 'Refresh Setpoint Panel
        Refresh_Panel(Child_Job) 'Refresh Job Panel
        Refresh_Panel(Child_Statistics) 'Refresh Statistics Panel
        Refresh_Panel(Child_Configure) 'Refresh Configure Panel
        Refresh_Panel(Child_Checkout) 'Refresh Checkout Panel


        'Resizes the tabs on the tonnage, signature, setpoints, and statistics pages.
        For Each Control In Child_Tonnage.Controls
            ' Each panel is walked to a fixed depth, scaling the deepest controls before their
            ' parents. Tonnage, Setpoints, Configure and Checkout go four levels deep, and nothing
            ' below that level is scaled.
            For Each ControlChild In Control.Controls
                For Each ControlChildChild In ControlChild.Controls
                    For Each ControlChildChildChild In ControlChildChild.Controls
                        Refresh_Controls(ControlChildChildChild)
                    Next
                    Refresh_Controls(ControlChildChild)
                Next
                Refresh_Controls(ControlChild)
            Next
            Refresh_Controls(Control)
        Next

        ' Signature is walked only two levels deep.
        For Each Control In Child_Signature.Controls
            For Each ControlChild In Control.Controls
                Refresh_Controls(ControlChild)
            Next
            Refresh_Controls(Control)
        Next

        For Each Control In Child_Setpoints.Controls
            For Each ControlChild In Control.Controls
                For Each ControlChildChild In ControlChild.Controls
                    For Each ControlChildChildChild In ControlChildChild.Controls
                        Refresh_Controls(ControlChildChildChild)
                    Next
                    Refresh_Controls(ControlChildChild)
                Next
                Refresh_Controls(ControlChild)
            Next
            Refresh_Controls(Control)
        Next

        ' Statistics is walked three levels deep.
        For Each Control In Child_Statistics.Controls
            For Each ControlChild In Control.Controls
                For Each ControlChildChild In ControlChild.Controls
                    Refresh_Controls(ControlChildChild)
                Next
                Refresh_Controls(ControlChild)
            Next
            Refresh_Controls(Control)
        Next

        ' Job is walked five levels deep, the deepest of the panels.
        For Each Control In Child_Job.Controls
            For Each ControlChild In Control.Controls
                For Each ControlChildChild In ControlChild.Controls
                    For Each ControlChildChildChild In ControlChildChild.Controls
                        For Each ControlChildChildChildChild In ControlChildChildChild.Controls
                            Refresh_Controls(ControlChildChildChildChild)
                        Next
                        Refresh_Controls(ControlChildChildChild)
                    Next
                    Refresh_Controls(ControlChildChild)
                Next
                Refresh_Controls(ControlChild)
            Next
            Refresh_Controls(Control)
        Next

        For Each Control In Child_Configure.Controls
            For Each ControlChild In Control.Controls
                For Each ControlChildChild In ControlChild.Controls
                    For Each ControlChildChildChild In ControlChildChild.Controls
                        Refresh_Controls(ControlChildChildChild)
                    Next
                    Refresh_Controls(ControlChildChild)
                Next
                Refresh_Controls(ControlChild)
            Next
            Refresh_Controls(Control)
        Next

        For Each Control In Child_Checkout.Controls
            For Each ControlChild In Control.Controls
                For Each ControlChildChild In ControlChild.Controls
                    For Each ControlChildChildChild In ControlChildChild.Controls
                        Refresh_Controls(ControlChildChildChild)
                    Next
                    Refresh_Controls(ControlChildChild)
                Next
                Refresh_Controls(ControlChild)
            Next
            Refresh_Controls(Control)
        Next


    End Sub

    ''' <summary>
    ''' Scales a panel's bounds by the shared factors. For example, Left 100 and Width 400 with
    ''' xResize 1.5 become 150 and 600. On Error Resume Next lets each remaining assignment still
    ''' run when one fails.
    ''' </summary>
    Public Sub Refresh_Panel(ByVal Control_Name As Control)
        ' Designed to resize the panels according to the resolution.
        On Error Resume Next
        Control_Name.Left *= xResize
        Control_Name.Top *= yResize
        Control_Name.Width *= xResize
        Control_Name.Height *= yResize
    End Sub

    ''' <summary>
    ''' Scales a control's bounds and replaces its font with one of the same family and style. The
    ''' new size uses the vertical factor, so 8.25pt with yResize 1.2 becomes 9.9pt. There is no
    ''' error handling here, so a Nothing argument raises NullReferenceException in the caller.
    ''' </summary>
    Public Sub Refresh_Controls(ByVal Control_Name As Control)
        With Control_Name

            'Resize Form Controls
            .Left *= xResize
            .Width *= xResize
            .Top *= yResize
            .Height *= yResize
            .Font = New System.Drawing.Font(Control_Name.Font.FontFamily, .Font.Size * yResize, Control_Name.Font.Style)

        End With

    End Sub

    ''' <summary>
    ''' Brings the external application to the front, or starts it when no process with the
    ''' configured name is running. Any exception, including one thrown by AppActivate when no
    ''' window has the given title, is shown in a message box, and the remaining steps are skipped.
    ''' </summary>
    Public Sub BringAppToFront()

        Try
            Process_Name = Software_App_Service
            ' The value "Minimized" only minimizes this form and leaves the other process
            ' untouched.
            If Software_App_Service_Name = "Minimized" Then
                WindowState = FormWindowState.Minimized
            Else
                ' GetProcessesByName matches the process name without a path or extension, and
                ' only the first match is used.
                Dim p As Process() = Process.GetProcessesByName(Process_Name)

                If p.Length > 0 Then
                    WindowState = FormWindowState.Minimized
                    AppActivate(Software_App_Service_Name)
                    ' 3 is the Win32 show command for a maximized window. The form is minimized
                    ' first so the other window can take the foreground.
                    ShowWindow(p(0).MainWindowHandle, 3)
                    SetForegroundWindow(p(0).MainWindowHandle)
                Else
                    ' The started process is kept in the proc field.
                    proc = Process.Start(Software_App_Name)
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

#End Region
End Class
