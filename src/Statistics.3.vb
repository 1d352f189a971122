<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Statistics
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    ''' <summary>
    ''' Every control field in this class is Nothing until InitializeComponent has run, so any code
    ''' that touches the text boxes, buttons or tabs must come after this call.
    ''' </summary>
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components stays Nothing when the designer has added no non-visual components, so this
        ' check avoids a NullReferenceException when the form is disposed.
        If disposing AndAlso components IsNot Nothing Then
            ' Disposing the container also disposes each component it holds.
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the check above never skips the
        ' Form's own cleanup.
        MyBase.Dispose(disposing)
    End Sub

End Class
