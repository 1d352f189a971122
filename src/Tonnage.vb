' A Windows Form partial class with two text boxes and a few form fields; disposing the form also
' disposes its component container.
Imports System.Runtime.InteropServices

Imports System.Data.SqlClient

Imports SoftwareToolbox
Imports SoftwareToolbox.OPC


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Tonnage
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtWclient As System.Windows.Forms.TextBox
    Friend WithEvents txtHclient As System.Windows.Forms.TextBox

    Dim number_string As String
    Dim Result As System.Windows.Forms.DialogResult
    ''' <summary>
    ''' The field initializer sets this to black before the constructor body calls
    ''' InitializeComponent.
    ''' </summary>
    Dim TonCornerNormalBackgndColor As Color = Color.Black

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True; with False, only the base class
        ' dispose runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
