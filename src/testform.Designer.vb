<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class testform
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnTons = New System.Windows.Forms.Button()
        Me.btnSigs = New System.Windows.Forms.Button()
        Me.btnStats = New System.Windows.Forms.Button()
        Me.btnSetpts = New System.Windows.Forms.Button()
        Me.btnConfig = New System.Windows.Forms.Button()
        Me.btnExtApp = New System.Windows.Forms.Button()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.tbStatus = New System.Windows.Forms.RichTextBox()
        Me.splCntJob = New System.Windows.Forms.SplitContainer()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.splCntRsvrSPM = New System.Windows.Forms.SplitContainer()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.splCntJob.Panel1.SuspendLayout()
        Me.splCntJob.Panel2.SuspendLayout()
        Me.splCntJob.SuspendLayout()
        Me.splCntRsvrSPM.Panel1.SuspendLayout()
        Me.splCntRsvrSPM.Panel2.SuspendLayout()
        Me.splCntRsvrSPM.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnTons, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSigs, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnStats, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSetpts, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.btnConfig, 2, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnExtApp, 2, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.btnLogin, 2, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.tbStatus, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.splCntJob, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.splCntRsvrSPM, 2, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 9
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(681, 530)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnTons
        '
        Me.btnTons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTons.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTons.Location = New System.Drawing.Point(547, 56)
        Me.btnTons.Name = "btnTons"
        Me.btnTons.Size = New System.Drawing.Size(131, 47)
        Me.btnTons.TabIndex = 0
        Me.btnTons.Text = "Tonnage"
        Me.btnTons.UseVisualStyleBackColor = True
        '
        'btnSigs
        '
        Me.btnSigs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSigs.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSigs.Location = New System.Drawing.Point(547, 109)
        Me.btnSigs.Name = "btnSigs"
        Me.btnSigs.Size = New System.Drawing.Size(131, 47)
        Me.btnSigs.TabIndex = 1
        Me.btnSigs.Text = "Signatures"
        Me.btnSigs.UseVisualStyleBackColor = True
        '
        'btnStats
        '
        Me.btnStats.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnStats.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStats.Location = New System.Drawing.Point(547, 162)
        Me.btnStats.Name = "btnStats"
        Me.btnStats.Size = New System.Drawing.Size(131, 47)
        Me.btnStats.TabIndex = 2
        Me.btnStats.Text = "Statistics"
        Me.btnStats.UseVisualStyleBackColor = True
        '
        'btnSetpts
        '
        Me.btnSetpts.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSetpts.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSetpts.Location = New System.Drawing.Point(547, 215)
        Me.btnSetpts.Name = "btnSetpts"
        Me.btnSetpts.Size = New System.Drawing.Size(131, 47)
        Me.btnSetpts.TabIndex = 3
        Me.btnSetpts.Text = "Setpoints"
        Me.btnSetpts.UseVisualStyleBackColor = True
        '
        'btnConfig
        '
        Me.btnConfig.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfig.Location = New System.Drawing.Point(547, 268)
        Me.btnConfig.Name = "btnConfig"
        Me.btnConfig.Size = New System.Drawing.Size(131, 47)
        Me.btnConfig.TabIndex = 4
        Me.btnConfig.Text = "Configure"
        Me.btnConfig.UseVisualStyleBackColor = True
        '
        'btnExtApp
        '
        Me.btnExtApp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnExtApp.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExtApp.Location = New System.Drawing.Point(547, 321)
        Me.btnExtApp.Name = "btnExtApp"
        Me.btnExtApp.Size = New System.Drawing.Size(131, 47)
        Me.btnExtApp.TabIndex = 5
        Me.btnExtApp.Text = "Notepad"
        Me.btnExtApp.UseVisualStyleBackColor = True
        '
        'btnLogin
        '
        Me.btnLogin.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnLogin.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogin.Location = New System.Drawing.Point(547, 374)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(131, 47)
        Me.btnLogin.TabIndex = 6
        Me.btnLogin.Text = "Login"
        Me.btnLogin.UseVisualStyleBackColor = True
        '
        'tbStatus
        '
        Me.tbStatus.BackColor = System.Drawing.Color.Black
        Me.tbStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbStatus.ForeColor = System.Drawing.Color.Green
        Me.tbStatus.Location = New System.Drawing.Point(3, 427)
        Me.tbStatus.Name = "tbStatus"
        Me.tbStatus.Size = New System.Drawing.Size(334, 100)
        Me.tbStatus.TabIndex = 7
        Me.tbStatus.Text = "Textbox"
        '
        'splCntJob
        '
        Me.splCntJob.BackColor = System.Drawing.Color.Gray
        Me.splCntJob.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splCntJob.IsSplitterFixed = True
        Me.splCntJob.Location = New System.Drawing.Point(343, 427)
        Me.splCntJob.Name = "splCntJob"
        '
        'splCntJob.Panel1
        '
        Me.splCntJob.Panel1.BackColor = System.Drawing.Color.Gray
        Me.splCntJob.Panel1.Controls.Add(Me.Label3)
        Me.splCntJob.Panel1.Controls.Add(Me.Label2)
        Me.splCntJob.Panel1.Controls.Add(Me.Label1)
        '
        'splCntJob.Panel2
        '
        Me.splCntJob.Panel2.BackColor = System.Drawing.Color.Gray
        Me.splCntJob.Panel2.Controls.Add(Me.TextBox3)
        Me.splCntJob.Panel2.Controls.Add(Me.TextBox2)
        Me.splCntJob.Panel2.Controls.Add(Me.TextBox1)
        Me.splCntJob.Size = New System.Drawing.Size(198, 100)
        Me.splCntJob.SplitterDistance = 66
        Me.splCntJob.TabIndex = 8
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(25, 71)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(35, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Desc:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(25, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(36, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Job:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(3, 68)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(122, 20)
        Me.TextBox3.TabIndex = 2
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(3, 42)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(122, 20)
        Me.TextBox2.TabIndex = 1
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(3, 16)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(51, 20)
        Me.TextBox1.TabIndex = 0
        '
        'splCntRsvrSPM
        '
        Me.splCntRsvrSPM.BackColor = System.Drawing.Color.Chocolate
        Me.splCntRsvrSPM.Dock = System.Windows.Forms.DockStyle.Fill
        Me.splCntRsvrSPM.IsSplitterFixed = True
        Me.splCntRsvrSPM.Location = New System.Drawing.Point(547, 427)
        Me.splCntRsvrSPM.Name = "splCntRsvrSPM"
        '
        'splCntRsvrSPM.Panel1
        '
        Me.splCntRsvrSPM.Panel1.Controls.Add(Me.Label5)
        Me.splCntRsvrSPM.Panel1.Controls.Add(Me.Label4)
        '
        'splCntRsvrSPM.Panel2
        '
        Me.splCntRsvrSPM.Panel2.Controls.Add(Me.TextBox5)
        Me.splCntRsvrSPM.Panel2.Controls.Add(Me.TextBox4)
        Me.splCntRsvrSPM.Size = New System.Drawing.Size(131, 100)
        Me.splCntRsvrSPM.SplitterDistance = 78
        Me.splCntRsvrSPM.TabIndex = 9
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(42, 58)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 13)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "SPM:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(23, 33)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(52, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Resolver:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(1, 55)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(45, 20)
        Me.TextBox5.TabIndex = 2
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(1, 30)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(45, 20)
        Me.TextBox4.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Green
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel1, 2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(538, 47)
        Me.Panel1.TabIndex = 10
        '
        'Panel2
        '
        Me.TableLayoutPanel1.SetColumnSpan(Me.Panel2, 2)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 56)
        Me.Panel2.Name = "Panel2"
        Me.TableLayoutPanel1.SetRowSpan(Me.Panel2, 7)
        Me.Panel2.Size = New System.Drawing.Size(538, 365)
        Me.Panel2.TabIndex = 11
        '
        'testform
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(681, 530)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "testform"
        Me.Text = "testform"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.splCntJob.Panel1.ResumeLayout(False)
        Me.splCntJob.Panel1.PerformLayout()
        Me.splCntJob.Panel2.ResumeLayout(False)
        Me.splCntJob.Panel2.PerformLayout()
        Me.splCntJob.ResumeLayout(False)
        Me.splCntRsvrSPM.Panel1.ResumeLayout(False)
        Me.splCntRsvrSPM.Panel1.PerformLayout()
        Me.splCntRsvrSPM.Panel2.ResumeLayout(False)
        Me.splCntRsvrSPM.Panel2.PerformLayout()
        Me.splCntRsvrSPM.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnTons As System.Windows.Forms.Button
    Friend WithEvents btnSigs As System.Windows.Forms.Button
    Friend WithEvents btnStats As System.Windows.Forms.Button
    Friend WithEvents btnSetpts As System.Windows.Forms.Button
    Friend WithEvents btnConfig As System.Windows.Forms.Button
    Friend WithEvents btnExtApp As System.Windows.Forms.Button
    Friend WithEvents btnLogin As System.Windows.Forms.Button
    Friend WithEvents tbStatus As System.Windows.Forms.RichTextBox
    Friend WithEvents splCntJob As System.Windows.Forms.SplitContainer
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents splCntRsvrSPM As System.Windows.Forms.SplitContainer
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
End Class
