<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AlphaPad_ChangePass
    Inherits AlphaPad

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.rdMaster = New System.Windows.Forms.RadioButton()
        Me.rdSetup = New System.Windows.Forms.RadioButton()
        Me.rdOperator = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'txtEntry
        '
        Me.txtEntry.Size = New System.Drawing.Size(600, 35)
        '
        'rdMaster
        '
        Me.rdMaster.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdMaster.Location = New System.Drawing.Point(630, 12)
        Me.rdMaster.Name = "rdMaster"
        Me.rdMaster.Size = New System.Drawing.Size(120, 30)
        Me.rdMaster.TabIndex = 1
        Me.rdMaster.Text = "Master"
        Me.rdMaster.UseVisualStyleBackColor = True
        '
        'rdSetup
        '
        Me.rdSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdSetup.Location = New System.Drawing.Point(755, 12)
        Me.rdSetup.Name = "rdSetup"
        Me.rdSetup.Size = New System.Drawing.Size(110, 30)
        Me.rdSetup.TabIndex = 2
        Me.rdSetup.Text = "Setup"
        Me.rdSetup.UseVisualStyleBackColor = True
        '
        'rdOperator
        '
        Me.rdOperator.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rdOperator.Location = New System.Drawing.Point(870, 12)
        Me.rdOperator.Name = "rdOperator"
        Me.rdOperator.Size = New System.Drawing.Size(142, 30)
        Me.rdOperator.TabIndex = 3
        Me.rdOperator.Text = "Operator"
        Me.rdOperator.UseVisualStyleBackColor = True
        '
        'AlphaPad_ChangePass
        '
        Me.Controls.Add(Me.rdMaster)
        Me.Controls.Add(Me.rdSetup)
        Me.Controls.Add(Me.rdOperator)
        Me.Name = "AlphaPad_ChangePass"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rdMaster As System.Windows.Forms.RadioButton
    Friend WithEvents rdSetup As System.Windows.Forms.RadioButton
    Friend WithEvents rdOperator As System.Windows.Forms.RadioButton
End Class
