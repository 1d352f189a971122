<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SigStorageEmpty_Msg
    Inherits SigStorageLow_Msg

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'SigStorageEmpty_Msg
        '
        Me.Name = "SigStorageEmpty_Msg"
        Me.Text = "Signature Storage Full"
        Me.ResumeLayout(False)

    End Sub
End Class
