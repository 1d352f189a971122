<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataDir_MoreInfo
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
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.rtbDataLogBefore = New System.Windows.Forms.RichTextBox()
        Me.rtbDataLogAfter = New System.Windows.Forms.RichTextBox()
        Me.rtbSWConfigBefore = New System.Windows.Forms.RichTextBox()
        Me.rtbSWConfigAfter = New System.Windows.Forms.RichTextBox()
        Me.rtbExtDataBefore = New System.Windows.Forms.RichTextBox()
        Me.rtbExtDataAfter = New System.Windows.Forms.RichTextBox()
        Me.rtbHardhitBefore = New System.Windows.Forms.RichTextBox()
        Me.rtbHardhitAfter = New System.Windows.Forms.RichTextBox()
        Me.rtbJobBefore = New System.Windows.Forms.RichTextBox()
        Me.rtbJobAfter = New System.Windows.Forms.RichTextBox()
        Me.rtbSignatureBefore = New System.Windows.Forms.RichTextBox()
        Me.rtbSignatureAfter = New System.Windows.Forms.RichTextBox()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(12, 15)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(429, 30)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "Moving the data directory will result in the following changes:"
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.Controls.Add(Me.GroupBox6)
        Me.Panel1.Controls.Add(Me.GroupBox5)
        Me.Panel1.Controls.Add(Me.GroupBox4)
        Me.Panel1.Controls.Add(Me.GroupBox3)
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(464, 381)
        Me.Panel1.TabIndex = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 157)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(431, 100)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "DataLog Location"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 85.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.rtbDataLogAfter, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox7, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.TextBox6, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.rtbDataLogBefore, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(425, 81)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox7.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(3, 43)
        Me.TextBox7.Multiline = True
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.ReadOnly = True
        Me.TextBox7.Size = New System.Drawing.Size(57, 35)
        Me.TextBox7.TabIndex = 7
        Me.TextBox7.TabStop = False
        Me.TextBox7.Text = "After:"
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(3, 3)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(57, 34)
        Me.TextBox6.TabIndex = 6
        Me.TextBox6.TabStop = False
        Me.TextBox6.Text = "Before:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 263)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(431, 100)
        Me.GroupBox2.TabIndex = 10
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "ExtData Location"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 85.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.rtbExtDataAfter, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.rtbExtDataBefore, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox3, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TextBox4, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(425, 81)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(3, 43)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(57, 35)
        Me.TextBox3.TabIndex = 7
        Me.TextBox3.TabStop = False
        Me.TextBox3.Text = "After:"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(3, 3)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(57, 34)
        Me.TextBox4.TabIndex = 6
        Me.TextBox4.TabStop = False
        Me.TextBox4.Text = "Before:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 369)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(431, 100)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Hardhit Location"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 2
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 85.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.rtbHardhitAfter, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.rtbHardhitBefore, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox5, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.TextBox8, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(425, 81)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(3, 43)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(57, 35)
        Me.TextBox5.TabIndex = 7
        Me.TextBox5.TabStop = False
        Me.TextBox5.Text = "After:"
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox8.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(3, 3)
        Me.TextBox8.Multiline = True
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = True
        Me.TextBox8.Size = New System.Drawing.Size(57, 34)
        Me.TextBox8.TabIndex = 6
        Me.TextBox8.TabStop = False
        Me.TextBox8.Text = "Before:"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.TableLayoutPanel4)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 475)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(431, 100)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Job Location"
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 85.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.rtbJobAfter, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.rtbJobBefore, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox9, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.TextBox10, 0, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 2
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(425, 81)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox9.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(3, 43)
        Me.TextBox9.Multiline = True
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(57, 35)
        Me.TextBox9.TabIndex = 7
        Me.TextBox9.TabStop = False
        Me.TextBox9.Text = "After:"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox10.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(3, 3)
        Me.TextBox10.Multiline = True
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(57, 34)
        Me.TextBox10.TabIndex = 6
        Me.TextBox10.TabStop = False
        Me.TextBox10.Text = "Before:"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.TableLayoutPanel5)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 581)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(431, 100)
        Me.GroupBox5.TabIndex = 13
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Signature Location"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 85.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.rtbSignatureAfter, 1, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.rtbSignatureBefore, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox11, 0, 1)
        Me.TableLayoutPanel5.Controls.Add(Me.TextBox12, 0, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 2
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(425, 81)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox11.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(3, 43)
        Me.TextBox11.Multiline = True
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(57, 35)
        Me.TextBox11.TabIndex = 7
        Me.TextBox11.TabStop = False
        Me.TextBox11.Text = "After:"
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox12.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(3, 3)
        Me.TextBox12.Multiline = True
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(57, 34)
        Me.TextBox12.TabIndex = 6
        Me.TextBox12.TabStop = False
        Me.TextBox12.Text = "Before:"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.TableLayoutPanel6)
        Me.GroupBox6.Location = New System.Drawing.Point(12, 51)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(431, 100)
        Me.GroupBox6.TabIndex = 14
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "TalsaRo Config Files Location"
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 2
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 15.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 85.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.rtbSWConfigAfter, 1, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.rtbSWConfigBefore, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.TextBox13, 0, 1)
        Me.TableLayoutPanel6.Controls.Add(Me.TextBox14, 0, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 2
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(425, 81)
        Me.TableLayoutPanel6.TabIndex = 0
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox13.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(3, 43)
        Me.TextBox13.Multiline = True
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(57, 35)
        Me.TextBox13.TabIndex = 7
        Me.TextBox13.TabStop = False
        Me.TextBox13.Text = "After:"
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox14.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.Location = New System.Drawing.Point(3, 3)
        Me.TextBox14.Multiline = True
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.Size = New System.Drawing.Size(57, 34)
        Me.TextBox14.TabIndex = 6
        Me.TextBox14.TabStop = False
        Me.TextBox14.Text = "Before:"
        '
        'rtbDataLogBefore
        '
        Me.rtbDataLogBefore.BackColor = System.Drawing.SystemColors.Control
        Me.rtbDataLogBefore.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbDataLogBefore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDataLogBefore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbDataLogBefore.Location = New System.Drawing.Point(66, 3)
        Me.rtbDataLogBefore.Name = "rtbDataLogBefore"
        Me.rtbDataLogBefore.ReadOnly = True
        Me.rtbDataLogBefore.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbDataLogBefore.Size = New System.Drawing.Size(356, 34)
        Me.rtbDataLogBefore.TabIndex = 10
        Me.rtbDataLogBefore.TabStop = False
        Me.rtbDataLogBefore.Text = "DataLog Before"
        '
        'rtbDataLogAfter
        '
        Me.rtbDataLogAfter.BackColor = System.Drawing.SystemColors.Control
        Me.rtbDataLogAfter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbDataLogAfter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbDataLogAfter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbDataLogAfter.Location = New System.Drawing.Point(66, 43)
        Me.rtbDataLogAfter.Name = "rtbDataLogAfter"
        Me.rtbDataLogAfter.ReadOnly = True
        Me.rtbDataLogAfter.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbDataLogAfter.Size = New System.Drawing.Size(356, 35)
        Me.rtbDataLogAfter.TabIndex = 11
        Me.rtbDataLogAfter.TabStop = False
        Me.rtbDataLogAfter.Text = "DataLog After"
        '
        'rtbSWConfigBefore
        '
        Me.rtbSWConfigBefore.BackColor = System.Drawing.SystemColors.Control
        Me.rtbSWConfigBefore.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbSWConfigBefore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbSWConfigBefore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbSWConfigBefore.Location = New System.Drawing.Point(66, 3)
        Me.rtbSWConfigBefore.Name = "rtbSWConfigBefore"
        Me.rtbSWConfigBefore.ReadOnly = True
        Me.rtbSWConfigBefore.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbSWConfigBefore.Size = New System.Drawing.Size(356, 34)
        Me.rtbSWConfigBefore.TabIndex = 11
        Me.rtbSWConfigBefore.TabStop = False
        Me.rtbSWConfigBefore.Text = "SW Config Before"
        '
        'rtbSWConfigAfter
        '
        Me.rtbSWConfigAfter.BackColor = System.Drawing.SystemColors.Control
        Me.rtbSWConfigAfter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbSWConfigAfter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbSWConfigAfter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbSWConfigAfter.Location = New System.Drawing.Point(66, 43)
        Me.rtbSWConfigAfter.Name = "rtbSWConfigAfter"
        Me.rtbSWConfigAfter.ReadOnly = True
        Me.rtbSWConfigAfter.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbSWConfigAfter.Size = New System.Drawing.Size(356, 35)
        Me.rtbSWConfigAfter.TabIndex = 12
        Me.rtbSWConfigAfter.TabStop = False
        Me.rtbSWConfigAfter.Text = "SW Config After"
        '
        'rtbExtDataBefore
        '
        Me.rtbExtDataBefore.BackColor = System.Drawing.SystemColors.Control
        Me.rtbExtDataBefore.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbExtDataBefore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbExtDataBefore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbExtDataBefore.Location = New System.Drawing.Point(66, 3)
        Me.rtbExtDataBefore.Name = "rtbExtDataBefore"
        Me.rtbExtDataBefore.ReadOnly = True
        Me.rtbExtDataBefore.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbExtDataBefore.Size = New System.Drawing.Size(356, 34)
        Me.rtbExtDataBefore.TabIndex = 11
        Me.rtbExtDataBefore.TabStop = False
        Me.rtbExtDataBefore.Text = "ExtData Before"
        '
        'rtbExtDataAfter
        '
        Me.rtbExtDataAfter.BackColor = System.Drawing.SystemColors.Control
        Me.rtbExtDataAfter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbExtDataAfter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbExtDataAfter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbExtDataAfter.Location = New System.Drawing.Point(66, 43)
        Me.rtbExtDataAfter.Name = "rtbExtDataAfter"
        Me.rtbExtDataAfter.ReadOnly = True
        Me.rtbExtDataAfter.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbExtDataAfter.Size = New System.Drawing.Size(356, 35)
        Me.rtbExtDataAfter.TabIndex = 12
        Me.rtbExtDataAfter.TabStop = False
        Me.rtbExtDataAfter.Text = "ExtData After"
        '
        'rtbHardhitBefore
        '
        Me.rtbHardhitBefore.BackColor = System.Drawing.SystemColors.Control
        Me.rtbHardhitBefore.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbHardhitBefore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbHardhitBefore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbHardhitBefore.Location = New System.Drawing.Point(66, 3)
        Me.rtbHardhitBefore.Name = "rtbHardhitBefore"
        Me.rtbHardhitBefore.ReadOnly = True
        Me.rtbHardhitBefore.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbHardhitBefore.Size = New System.Drawing.Size(356, 34)
        Me.rtbHardhitBefore.TabIndex = 12
        Me.rtbHardhitBefore.TabStop = False
        Me.rtbHardhitBefore.Text = "Hardhit Before"
        '
        'rtbHardhitAfter
        '
        Me.rtbHardhitAfter.BackColor = System.Drawing.SystemColors.Control
        Me.rtbHardhitAfter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbHardhitAfter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbHardhitAfter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbHardhitAfter.Location = New System.Drawing.Point(66, 43)
        Me.rtbHardhitAfter.Name = "rtbHardhitAfter"
        Me.rtbHardhitAfter.ReadOnly = True
        Me.rtbHardhitAfter.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbHardhitAfter.Size = New System.Drawing.Size(356, 35)
        Me.rtbHardhitAfter.TabIndex = 13
        Me.rtbHardhitAfter.TabStop = False
        Me.rtbHardhitAfter.Text = "Hardhit After"
        '
        'rtbJobBefore
        '
        Me.rtbJobBefore.BackColor = System.Drawing.SystemColors.Control
        Me.rtbJobBefore.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbJobBefore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbJobBefore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbJobBefore.Location = New System.Drawing.Point(66, 3)
        Me.rtbJobBefore.Name = "rtbJobBefore"
        Me.rtbJobBefore.ReadOnly = True
        Me.rtbJobBefore.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbJobBefore.Size = New System.Drawing.Size(356, 34)
        Me.rtbJobBefore.TabIndex = 13
        Me.rtbJobBefore.TabStop = False
        Me.rtbJobBefore.Text = "Job Before"
        '
        'rtbJobAfter
        '
        Me.rtbJobAfter.BackColor = System.Drawing.SystemColors.Control
        Me.rtbJobAfter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbJobAfter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbJobAfter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbJobAfter.Location = New System.Drawing.Point(66, 43)
        Me.rtbJobAfter.Name = "rtbJobAfter"
        Me.rtbJobAfter.ReadOnly = True
        Me.rtbJobAfter.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbJobAfter.Size = New System.Drawing.Size(356, 35)
        Me.rtbJobAfter.TabIndex = 14
        Me.rtbJobAfter.TabStop = False
        Me.rtbJobAfter.Text = "Job After"
        '
        'rtbSignatureBefore
        '
        Me.rtbSignatureBefore.BackColor = System.Drawing.SystemColors.Control
        Me.rtbSignatureBefore.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbSignatureBefore.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbSignatureBefore.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbSignatureBefore.Location = New System.Drawing.Point(66, 3)
        Me.rtbSignatureBefore.Name = "rtbSignatureBefore"
        Me.rtbSignatureBefore.ReadOnly = True
        Me.rtbSignatureBefore.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbSignatureBefore.Size = New System.Drawing.Size(356, 34)
        Me.rtbSignatureBefore.TabIndex = 14
        Me.rtbSignatureBefore.TabStop = False
        Me.rtbSignatureBefore.Text = "Signature Before"
        '
        'rtbSignatureAfter
        '
        Me.rtbSignatureAfter.BackColor = System.Drawing.SystemColors.Control
        Me.rtbSignatureAfter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbSignatureAfter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtbSignatureAfter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbSignatureAfter.Location = New System.Drawing.Point(66, 43)
        Me.rtbSignatureAfter.Name = "rtbSignatureAfter"
        Me.rtbSignatureAfter.ReadOnly = True
        Me.rtbSignatureAfter.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbSignatureAfter.Size = New System.Drawing.Size(356, 35)
        Me.rtbSignatureAfter.TabIndex = 15
        Me.rtbSignatureAfter.TabStop = False
        Me.rtbSignatureAfter.Text = "Signature After"
        '
        'DataDir_MoreInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 381)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DataDir_MoreInfo"
        Me.ShowIcon = False
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel6 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel5 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel4 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel3 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents rtbDataLogBefore As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbSWConfigAfter As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbSWConfigBefore As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbSignatureAfter As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbSignatureBefore As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbJobAfter As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbJobBefore As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbHardhitAfter As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbHardhitBefore As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbExtDataAfter As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbExtDataBefore As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbDataLogAfter As System.Windows.Forms.RichTextBox
End Class
