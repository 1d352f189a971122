' Declares part of a Windows Forms dialog that is marked as designer-generated. It holds the
' controls placed on the form: zone text boxes, labels, panels and a group box. It also holds a
' few private byte, integer and DialogResult fields that live with the form instance and start at
' their default values.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Setpoints
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' The five zone text boxes are declared WithEvents, so methods in this class can handle their
    ''' events through Handles clauses instead of AddHandler calls.
    ''' </summary>
    Friend WithEvents txtChannel9_High_Zone5 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel9_High_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel9_High_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel9_High_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtChannel9_High_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    ''' <summary>
    ''' Renaming or removing any of these controls requires matching edits wherever the form's
    ''' layout code refers to them.
    ''' </summary>
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel21 As System.Windows.Forms.Panel
    Friend WithEvents Panel22 As System.Windows.Forms.Panel
    Friend WithEvents Panel23 As System.Windows.Forms.Panel
    Friend WithEvents Panel24 As System.Windows.Forms.Panel
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents Panel25 As System.Windows.Forms.Panel
    Friend WithEvents Panel26 As System.Windows.Forms.Panel
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents Panel29 As System.Windows.Forms.Panel
    Friend WithEvents Panel30 As System.Windows.Forms.Panel
    Friend WithEvents Panel31 As System.Windows.Forms.Panel
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Panel32 As System.Windows.Forms.Panel
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Panel33 As System.Windows.Forms.Panel
    Friend WithEvents Panel34 As System.Windows.Forms.Panel
    Friend WithEvents Panel35 As System.Windows.Forms.Panel
    Friend WithEvents Panel36 As System.Windows.Forms.Panel
    Friend WithEvents Panel37 As System.Windows.Forms.Panel
    Friend WithEvents Panel38 As System.Windows.Forms.Panel
    Friend WithEvents Panel39 As System.Windows.Forms.Panel
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Panel40 As System.Windows.Forms.Panel
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    ''' <summary>
    ''' Being Friend, these four text boxes can be read and set by any code in the same assembly,
    ''' not only by this form.
    ''' </summary>
    Friend WithEvents txtStopDeg_Inner_Zone4 As System.Windows.Forms.TextBox
    Friend WithEvents txtStopDeg_Inner_Zone3 As System.Windows.Forms.TextBox
    Friend WithEvents txtStopDeg_Inner_Zone2 As System.Windows.Forms.TextBox
    Friend WithEvents txtStopDeg_Inner_Zone1 As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents lblAutoSetMessage2 As System.Windows.Forms.Label
    Friend WithEvents lblAutoSetMessage1 As System.Windows.Forms.Label

    ''' <summary>
    ''' Byte fields hold 0 to 255 and start at 0, so a value outside that range assigned here throws
    ''' an OverflowException.
    ''' </summary>
    Private PercentHiByte As Byte
    Private PercentLowbyte As Byte
    Private PercentWord As Integer
    ''' <summary>
    ''' Result starts as DialogResult.None, whose value is 0, until code assigns it.
    ''' </summary>
    Private Result As DialogResult

End Class
