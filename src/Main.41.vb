Imports System.IO.Directory
Imports System.Windows
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing.Color
Imports System.Threading
Imports SoftwareToolbox
Imports System.Net.Sockets
Imports System.Net
Imports System.Data.SqlServerCe
Imports System.Drawing.Printing
Imports System.Diagnostics
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is only created when the designer adds non-control components. Disposing is
        ' False when called from the finalizer, and then managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This must run in both cases so the base form still releases its window handle and
        ' controls.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

#Region "GLOBAL VARIABLES"

    'Watch dog variables

    'Track window changes

    'Used to access window borders to disable mouse resizing

    'Alarm description variables

    'DB Access

#End Region

#Region "Public Subs and Functions"
    'Used for loops

    'Public Declarations

    ''' <summary>
    ''' This is the IPv4 loopback address. A socket bound to it accepts connections only from this
    ''' machine.
    ''' </summary>
    Public localAddr As System.Net.IPAddress = System.Net.IPAddress.Parse("127.0.0.1")

    'Byte Array for Modbus RTU

    'Variables used in CRC Calculation

    'Variables used in Modbus write data to SLIM

    'Varibles used in NIC Detector

    'Used for storing parsed Modbus variables

    'Variables used in Modbus data parsing

    'Peak Tonnage variables

    'Byte Parsing Globals

    'Auto Signature Globals

    ''' <summary>
    ''' This is created by a field initializer, so it exists before InitializeComponent runs.
    ''' </summary>
    Public DataControl As New GUI.Extender.SWToolboxOPCDataControl

    'DB Access Items


#End Region


    ''' <summary>
    ''' A nonzero bInvert toggles the caption and taskbar button to the flashed state. Zero returns
    ''' them to normal.
    ''' </summary>
    Public Declare Function FlashWindow Lib "user32" (ByVal hwnd As IntPtr, ByVal bInvert As Integer) As Integer
    Private Declare Function ShowWindow Lib "user32" (ByVal handle As IntPtr, ByVal nCmdShow As Integer) As Integer
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal handle As IntPtr) As Integer


    ''' <summary>
    ''' This is the Unicode (W) entry point. The caller must pass a string already filled to at
    ''' least nSize characters. The function writes the value into it and returns the number of
    ''' characters copied, not counting the terminating null.
    ''' </summary>
    Declare Unicode Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringW" (ByVal lpApplicationName As String, _
                                                                                                       ByVal lpKeyName As String, _
                                                                                                       ByVal lpDefault As String, _
                                                                                                       ByVal lpReturnedString As String, _
                                                                                                       ByVal nSize As Integer, _
                                                                                                       ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' InitializeComponent assigns every WithEvents control and timer. Until it returns they are
    ''' Nothing and their Handles clauses are not yet wired, so code touching them must come after
    ''' this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
