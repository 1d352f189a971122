<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Signature_Select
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
        Me.lblSelectSig = New System.Windows.Forms.Label()
        Me.trkSignature = New System.Windows.Forms.TrackBar()
        Me.lblRecent = New System.Windows.Forms.Label()
        Me.lblOldest = New System.Windows.Forms.Label()
        Me.lblSigSelected = New System.Windows.Forms.Label()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.trkSignature, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSelectSig
        '
        Me.lblSelectSig.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelectSig.Location = New System.Drawing.Point(12, 12)
        Me.lblSelectSig.Name = "lblSelectSig"
        Me.lblSelectSig.Size = New System.Drawing.Size(376, 24)
        Me.lblSelectSig.TabIndex = 0
        Me.lblSelectSig.Text = "Select Signature"
        Me.lblSelectSig.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'trkSignature
        '
        Me.trkSignature.LargeChange = 5
        Me.trkSignature.Location = New System.Drawing.Point(12, 44)
        Me.trkSignature.Maximum = 24
        Me.trkSignature.Name = "trkSignature"
        Me.trkSignature.Size = New System.Drawing.Size(376, 45)
        Me.trkSignature.TabIndex = 1
        '
        'lblRecent
        '
        Me.lblRecent.AutoSize = True
        Me.lblRecent.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecent.Location = New System.Drawing.Point(12, 92)
        Me.lblRecent.Name = "lblRecent"
        Me.lblRecent.TabIndex = 2
        Me.lblRecent.Text = "Recent"
        '
        'lblOldest
        '
        Me.lblOldest.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOldest.Location = New System.Drawing.Point(248, 92)
        Me.lblOldest.Name = "lblOldest"
        Me.lblOldest.Size = New System.Drawing.Size(140, 20)
        Me.lblOldest.TabIndex = 3
        Me.lblOldest.Text = "Oldest"
        Me.lblOldest.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSigSelected
        '
        Me.lblSigSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSigSelected.Location = New System.Drawing.Point(12, 122)
        Me.lblSigSelected.Name = "lblSigSelected"
        Me.lblSigSelected.Size = New System.Drawing.Size(376, 24)
        Me.lblSigSelected.TabIndex = 4
        Me.lblSigSelected.Text = "Signature Selected:"
        Me.lblSigSelected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSelect
        '
        Me.btnSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSelect.Location = New System.Drawing.Point(80, 160)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(108, 40)
        Me.btnSelect.TabIndex = 5
        Me.btnSelect.Text = "Select"
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCancel.Location = New System.Drawing.Point(212, 160)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(108, 40)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Signature_Select
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 214)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.lblSigSelected)
        Me.Controls.Add(Me.lblOldest)
        Me.Controls.Add(Me.lblRecent)
        Me.Controls.Add(Me.trkSignature)
        Me.Controls.Add(Me.lblSelectSig)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Signature_Select"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Monitor Signature"
        Me.TopMost = True
        CType(Me.trkSignature, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblSelectSig As System.Windows.Forms.Label
    Friend WithEvents trkSignature As System.Windows.Forms.TrackBar
    Friend WithEvents lblRecent As System.Windows.Forms.Label
    Friend WithEvents lblOldest As System.Windows.Forms.Label
    Friend WithEvents lblSigSelected As System.Windows.Forms.Label
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class
