<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChooseMonitor
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblPrompt = New System.Windows.Forms.Label()
        Me.cbMonitorModel = New System.Windows.Forms.ComboBox()
        Me.chkViewerMode = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblPrompt
        '
        Me.lblPrompt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPrompt.Location = New System.Drawing.Point(12, 12)
        Me.lblPrompt.Name = "lblPrompt"
        Me.lblPrompt.Size = New System.Drawing.Size(300, 48)
        Me.lblPrompt.TabIndex = 0
        Me.lblPrompt.Text = "Select the tonnage monitor model connected to this computer:"
        '
        'cbMonitorModel
        '
        Me.cbMonitorModel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbMonitorModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbMonitorModel.FormattingEnabled = True
        Me.cbMonitorModel.Items.AddRange(New Object() {"ZT-SLIM", "LS-ZT", "PWi", "Quik-Learn", "LS Series (RV2)", "SLIM (RV2)", "TQM", "N600"})
        Me.cbMonitorModel.Location = New System.Drawing.Point(16, 66)
        Me.cbMonitorModel.Name = "cbMonitorModel"
        Me.cbMonitorModel.Size = New System.Drawing.Size(292, 28)
        Me.cbMonitorModel.TabIndex = 1
        '
        'chkViewerMode
        '
        Me.chkViewerMode.AutoSize = True
        Me.chkViewerMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkViewerMode.Location = New System.Drawing.Point(16, 108)
        Me.chkViewerMode.Name = "chkViewerMode"
        Me.chkViewerMode.Size = New System.Drawing.Size(250, 20)
        Me.chkViewerMode.TabIndex = 2
        Me.chkViewerMode.Text = "Viewer mode (no monitor connected)"
        Me.chkViewerMode.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(108, 142)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(108, 40)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ChooseMonitor
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(324, 196)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkViewerMode)
        Me.Controls.Add(Me.cbMonitorModel)
        Me.Controls.Add(Me.lblPrompt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ChooseMonitor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Monitor Model"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblPrompt As System.Windows.Forms.Label
    Friend WithEvents cbMonitorModel As System.Windows.Forms.ComboBox
    Friend WithEvents chkViewerMode As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
