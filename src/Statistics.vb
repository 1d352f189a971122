' Declares the designer-generated half of a Windows Forms window that shows load and alarm
' statistics per channel, with text boxes for high and low load, last alarms and alarm counts, and
' buttons for clearing statistics. The constructor builds every control through
' InitializeComponent, which fills the control fields declared here. Dispose releases the
' designer's component container before handing off to the base form. The channel field is the
' form's only non-control state in this part.
Imports MySql.Data.MySqlClient
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Statistics
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each field is declared WithEvents so that handlers declared with Handles clauses can attach
    ''' to it. The names follow a pattern of a statistic plus a _CHn suffix, which groups the boxes
    ''' by channel. InitializeComponent assigns these fields, so a rename must be made in both
    ''' places or the field stays Nothing.
    ''' </summary>
    Friend WithEvents txtLastLAlarm_CH5 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastHAlarm_CH5 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastAlarm_CH5 As System.Windows.Forms.TextBox
    Friend WithEvents txtLowLoad_CH5 As System.Windows.Forms.TextBox
    Friend WithEvents txtHighLoad_CH5 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumRevAlarm_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumLowAlarm_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumHighAlarm_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumCCMAlarm_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumCapAlarm_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastLAlarm_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastHAlarm_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastAlarm_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents txtLowLoad_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents txtHighLoad_CH6 As System.Windows.Forms.TextBox
    Friend WithEvents txtHighLoad_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents lblCH5 As System.Windows.Forms.Label
    Friend WithEvents txtLowLoad_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastAlarm_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastHAlarm_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastLAlarm_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumCapAlarm_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumCCMAlarm_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumHighAlarm_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumLowAlarm_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumRevAlarm_CH7 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumRevAlarm_CH8 As System.Windows.Forms.TextBox
    Friend WithEvents lblCH7 As System.Windows.Forms.Label
    Friend WithEvents lblCH6 As System.Windows.Forms.Label
    Friend WithEvents txtNumLowAlarm_CH8 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumHighAlarm_CH8 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumCCMAlarm_CH8 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumCapAlarm_CH8 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastLAlarm_CH8 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastHAlarm_CH8 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastAlarm_CH8 As System.Windows.Forms.TextBox
    Friend WithEvents txtLowLoad_CH8 As System.Windows.Forms.TextBox
    Friend WithEvents txtHighLoad_CH8 As System.Windows.Forms.TextBox
    Friend WithEvents txtHighLoad_CH9 As System.Windows.Forms.TextBox
    Friend WithEvents txtLowLoad_CH9 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastAlarm_CH9 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastHAlarm_CH9 As System.Windows.Forms.TextBox
    Friend WithEvents txtLastLAlarm_CH9 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumCapAlarm_CH9 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumCCMAlarm_CH9 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumHighAlarm_CH9 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumLowAlarm_CH9 As System.Windows.Forms.TextBox
    Friend WithEvents txtNumRevAlarm_CH9 As System.Windows.Forms.TextBox
    Friend WithEvents lblCH9 As System.Windows.Forms.Label
    Friend WithEvents lblCH8 As System.Windows.Forms.Label
    ''' <summary>
    ''' These clear buttons have no channel suffix, so each one stands for a statistic rather than a
    ''' channel. Which text boxes a button resets is decided by its click handler, not by this
    ''' declaration.
    ''' </summary>
    Friend WithEvents btnClear_Inner_NumCapAlarms As System.Windows.Forms.Button
    Friend WithEvents btnClear_Inner_NumCCMAlarms As System.Windows.Forms.Button
    Friend WithEvents btnClear_Inner_NumHighAlarms As System.Windows.Forms.Button
    Friend WithEvents btnClear_Inner_NumLowAlarms As System.Windows.Forms.Button
    Friend WithEvents btnClear_Inner_NumRevAlarms As System.Windows.Forms.Button
    Friend WithEvents btnClear_Inner_LowestLoad As System.Windows.Forms.Button
    Friend WithEvents btnClear_Inner_HighLoad As System.Windows.Forms.Button

    'private variables
    Dim channel As Integer


    ''' <summary>
    ''' A form that declares its own Sub New must call InitializeComponent itself. Until that call
    ''' runs, every control field above is Nothing, so any setup that touches controls has to come
    ''' after it.
    ''' </summary>
    Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The components container is only created when the designer adds non-visual components,
        ' so it can be Nothing. Cleanup runs only when disposing is True, which means Dispose was
        ' called explicitly rather than from the finalizer.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the form's own resources are released even when
        ' there is no components container.
        MyBase.Dispose(disposing)
    End Sub

End Class
