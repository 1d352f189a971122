<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Signature
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    Private ThickerWhiteSig As New Pen(Color.White, 2.0F)
    Private ThickerYellowSig As New Pen(Color.Yellow, 2.0F)
    Private ThickerBlackSig As New Pen(Color.Black, 2.0F)
    Private shadeEnvPen As New Pen(Color.FromArgb(10, 125, 125, 255), 10.0F)
    Private shadeCCMPen As New Pen(Color.FromArgb(10, 255, 110, 110), 10.0F)
    Private shadeSetpointPen As New Pen(Color.FromArgb(10, 255, 255, 125), 10.0F)
    Private FaintGridPen As New Pen(Color.FromArgb(35, 150, 150, 150), 1.0F)

    Public Sub New()
        InitializeComponent()
    End Sub
End Class
