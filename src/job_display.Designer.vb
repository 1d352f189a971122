Partial Class job_display
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtJobDescription = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtJobName = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtJobNumber = New System.Windows.Forms.TextBox()
        Me.lstJob = New System.Windows.Forms.ListBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage6 = New System.Windows.Forms.TabPage()
        Me.cbe_TonMode = New System.Windows.Forms.ComboBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txte_rs_0 = New System.Windows.Forms.TextBox()
        Me.txte_rs_1 = New System.Windows.Forms.TextBox()
        Me.txte_rs_2 = New System.Windows.Forms.TextBox()
        Me.txte_rs_3 = New System.Windows.Forms.TextBox()
        Me.txte_rs_4 = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txte_bench_0 = New System.Windows.Forms.TextBox()
        Me.txte_bench_1 = New System.Windows.Forms.TextBox()
        Me.txte_bench_2 = New System.Windows.Forms.TextBox()
        Me.txte_bench_3 = New System.Windows.Forms.TextBox()
        Me.txte_bench_4 = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txte_lper_0 = New System.Windows.Forms.TextBox()
        Me.txte_lper_1 = New System.Windows.Forms.TextBox()
        Me.txte_lper_2 = New System.Windows.Forms.TextBox()
        Me.txte_lper_3 = New System.Windows.Forms.TextBox()
        Me.txte_lper_4 = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txte_hper_0 = New System.Windows.Forms.TextBox()
        Me.txte_hper_1 = New System.Windows.Forms.TextBox()
        Me.txte_hper_2 = New System.Windows.Forms.TextBox()
        Me.txte_hper_3 = New System.Windows.Forms.TextBox()
        Me.txte_hper_4 = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txte_ls_0 = New System.Windows.Forms.TextBox()
        Me.txte_ls_1 = New System.Windows.Forms.TextBox()
        Me.txte_ls_2 = New System.Windows.Forms.TextBox()
        Me.txte_ls_3 = New System.Windows.Forms.TextBox()
        Me.txte_ls_4 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txte_hs_0 = New System.Windows.Forms.TextBox()
        Me.txte_hs_1 = New System.Windows.Forms.TextBox()
        Me.txte_hs_2 = New System.Windows.Forms.TextBox()
        Me.txte_hs_3 = New System.Windows.Forms.TextBox()
        Me.txte_hs_4 = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txte_description = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txte_name = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txte_jobnumber = New System.Windows.Forms.TextBox()
        Me.TabPage7 = New System.Windows.Forms.TabPage()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.txte_z1_l_4 = New System.Windows.Forms.TextBox()
        Me.txte_z2_l_4 = New System.Windows.Forms.TextBox()
        Me.txte_z3_l_4 = New System.Windows.Forms.TextBox()
        Me.txte_z4_l_4 = New System.Windows.Forms.TextBox()
        Me.txte_z5_l_4 = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.txte_z1_l_3 = New System.Windows.Forms.TextBox()
        Me.txte_z2_l_3 = New System.Windows.Forms.TextBox()
        Me.txte_z3_l_3 = New System.Windows.Forms.TextBox()
        Me.txte_z4_l_3 = New System.Windows.Forms.TextBox()
        Me.txte_z5_l_3 = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txte_z1_l_2 = New System.Windows.Forms.TextBox()
        Me.txte_z2_l_2 = New System.Windows.Forms.TextBox()
        Me.txte_z3_l_2 = New System.Windows.Forms.TextBox()
        Me.txte_z4_l_2 = New System.Windows.Forms.TextBox()
        Me.txte_z5_l_2 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txte_z1_l_1 = New System.Windows.Forms.TextBox()
        Me.txte_z2_l_1 = New System.Windows.Forms.TextBox()
        Me.txte_z3_l_1 = New System.Windows.Forms.TextBox()
        Me.txte_z4_l_1 = New System.Windows.Forms.TextBox()
        Me.txte_z5_l_1 = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txte_z1_l_0 = New System.Windows.Forms.TextBox()
        Me.txte_z2_l_0 = New System.Windows.Forms.TextBox()
        Me.txte_z3_l_0 = New System.Windows.Forms.TextBox()
        Me.txte_z4_l_0 = New System.Windows.Forms.TextBox()
        Me.txte_z5_l_0 = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel33 = New System.Windows.Forms.Panel()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Panel29 = New System.Windows.Forms.Panel()
        Me.Panel34 = New System.Windows.Forms.Panel()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Panel35 = New System.Windows.Forms.Panel()
        Me.Panel25 = New System.Windows.Forms.Panel()
        Me.Panel36 = New System.Windows.Forms.Panel()
        Me.Panel30 = New System.Windows.Forms.Panel()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Panel31 = New System.Windows.Forms.Panel()
        Me.Panel21 = New System.Windows.Forms.Panel()
        Me.Panel32 = New System.Windows.Forms.Panel()
        Me.Panel26 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Panel27 = New System.Windows.Forms.Panel()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Panel28 = New System.Windows.Forms.Panel()
        Me.Panel22 = New System.Windows.Forms.Panel()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Panel23 = New System.Windows.Forms.Panel()
        Me.txte_pos1 = New System.Windows.Forms.TextBox()
        Me.Panel24 = New System.Windows.Forms.Panel()
        Me.txte_pos2 = New System.Windows.Forms.TextBox()
        Me.txte_pos3 = New System.Windows.Forms.TextBox()
        Me.txte_pos4 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txte_z1_h_4 = New System.Windows.Forms.TextBox()
        Me.txte_z2_h_4 = New System.Windows.Forms.TextBox()
        Me.txte_z3_h_4 = New System.Windows.Forms.TextBox()
        Me.txte_z4_h_4 = New System.Windows.Forms.TextBox()
        Me.txte_z5_h_4 = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txte_z1_h_3 = New System.Windows.Forms.TextBox()
        Me.txte_z2_h_3 = New System.Windows.Forms.TextBox()
        Me.txte_z3_h_3 = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txte_z4_h_3 = New System.Windows.Forms.TextBox()
        Me.txte_z5_h_3 = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txte_z1_h_2 = New System.Windows.Forms.TextBox()
        Me.txte_z2_h_2 = New System.Windows.Forms.TextBox()
        Me.txte_z3_h_2 = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txte_z4_h_2 = New System.Windows.Forms.TextBox()
        Me.txte_z5_h_2 = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txte_z1_h_1 = New System.Windows.Forms.TextBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txte_z2_h_1 = New System.Windows.Forms.TextBox()
        Me.txte_z3_h_1 = New System.Windows.Forms.TextBox()
        Me.txte_z4_h_1 = New System.Windows.Forms.TextBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txte_z5_h_1 = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txte_z1_h_0 = New System.Windows.Forms.TextBox()
        Me.txte_z2_h_0 = New System.Windows.Forms.TextBox()
        Me.txte_z3_h_0 = New System.Windows.Forms.TextBox()
        Me.txte_z4_h_0 = New System.Windows.Forms.TextBox()
        Me.txte_z5_h_0 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txte_rs_5 = New System.Windows.Forms.TextBox()
        Me.txte_rs_6 = New System.Windows.Forms.TextBox()
        Me.txte_rs_7 = New System.Windows.Forms.TextBox()
        Me.txte_rs_8 = New System.Windows.Forms.TextBox()
        Me.txte_rs_9 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txte_bench_5 = New System.Windows.Forms.TextBox()
        Me.txte_bench_6 = New System.Windows.Forms.TextBox()
        Me.txte_bench_7 = New System.Windows.Forms.TextBox()
        Me.txte_bench_8 = New System.Windows.Forms.TextBox()
        Me.txte_bench_9 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txte_lper_5 = New System.Windows.Forms.TextBox()
        Me.txte_lper_6 = New System.Windows.Forms.TextBox()
        Me.txte_lper_7 = New System.Windows.Forms.TextBox()
        Me.txte_lper_8 = New System.Windows.Forms.TextBox()
        Me.txte_lper_9 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.txte_hper_5 = New System.Windows.Forms.TextBox()
        Me.txte_hper_6 = New System.Windows.Forms.TextBox()
        Me.txte_hper_7 = New System.Windows.Forms.TextBox()
        Me.txte_hper_8 = New System.Windows.Forms.TextBox()
        Me.txte_hper_9 = New System.Windows.Forms.TextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.txte_ls_5 = New System.Windows.Forms.TextBox()
        Me.txte_ls_6 = New System.Windows.Forms.TextBox()
        Me.txte_ls_7 = New System.Windows.Forms.TextBox()
        Me.txte_ls_8 = New System.Windows.Forms.TextBox()
        Me.txte_ls_9 = New System.Windows.Forms.TextBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.txte_hs_5 = New System.Windows.Forms.TextBox()
        Me.txte_hs_6 = New System.Windows.Forms.TextBox()
        Me.txte_hs_7 = New System.Windows.Forms.TextBox()
        Me.txte_hs_8 = New System.Windows.Forms.TextBox()
        Me.txte_hs_9 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.TabPage8 = New System.Windows.Forms.TabPage()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.txte_z1_l_9 = New System.Windows.Forms.TextBox()
        Me.txte_z2_l_9 = New System.Windows.Forms.TextBox()
        Me.txte_z3_l_9 = New System.Windows.Forms.TextBox()
        Me.txte_z4_l_9 = New System.Windows.Forms.TextBox()
        Me.txte_z5_l_9 = New System.Windows.Forms.TextBox()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txte_z1_l_8 = New System.Windows.Forms.TextBox()
        Me.txte_z2_l_8 = New System.Windows.Forms.TextBox()
        Me.txte_z3_l_8 = New System.Windows.Forms.TextBox()
        Me.txte_z4_l_8 = New System.Windows.Forms.TextBox()
        Me.txte_z5_l_8 = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.txte_z1_l_7 = New System.Windows.Forms.TextBox()
        Me.txte_z2_l_7 = New System.Windows.Forms.TextBox()
        Me.txte_z3_l_7 = New System.Windows.Forms.TextBox()
        Me.txte_z4_l_7 = New System.Windows.Forms.TextBox()
        Me.txte_z5_l_7 = New System.Windows.Forms.TextBox()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txte_z1_l_6 = New System.Windows.Forms.TextBox()
        Me.txte_z2_l_6 = New System.Windows.Forms.TextBox()
        Me.txte_z3_l_6 = New System.Windows.Forms.TextBox()
        Me.txte_z4_l_6 = New System.Windows.Forms.TextBox()
        Me.txte_z5_l_6 = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.txte_z1_l_5 = New System.Windows.Forms.TextBox()
        Me.txte_z2_l_5 = New System.Windows.Forms.TextBox()
        Me.txte_z3_l_5 = New System.Windows.Forms.TextBox()
        Me.txte_z4_l_5 = New System.Windows.Forms.TextBox()
        Me.txte_z5_l_5 = New System.Windows.Forms.TextBox()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Panel19 = New System.Windows.Forms.Panel()
        Me.txte_pos1_Inner = New System.Windows.Forms.TextBox()
        Me.Panel20 = New System.Windows.Forms.Panel()
        Me.txte_pos2_Inner = New System.Windows.Forms.TextBox()
        Me.txte_pos3_Inner = New System.Windows.Forms.TextBox()
        Me.txte_pos4_Inner = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Panel37 = New System.Windows.Forms.Panel()
        Me.txte_z1_h_9 = New System.Windows.Forms.TextBox()
        Me.txte_z2_h_9 = New System.Windows.Forms.TextBox()
        Me.txte_z3_h_9 = New System.Windows.Forms.TextBox()
        Me.txte_z4_h_9 = New System.Windows.Forms.TextBox()
        Me.txte_z5_h_9 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txte_z1_h_8 = New System.Windows.Forms.TextBox()
        Me.txte_z2_h_8 = New System.Windows.Forms.TextBox()
        Me.txte_z3_h_8 = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.txte_z4_h_8 = New System.Windows.Forms.TextBox()
        Me.txte_z5_h_8 = New System.Windows.Forms.TextBox()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.txte_z1_h_7 = New System.Windows.Forms.TextBox()
        Me.txte_z2_h_7 = New System.Windows.Forms.TextBox()
        Me.txte_z3_h_7 = New System.Windows.Forms.TextBox()
        Me.Panel38 = New System.Windows.Forms.Panel()
        Me.txte_z4_h_7 = New System.Windows.Forms.TextBox()
        Me.txte_z5_h_7 = New System.Windows.Forms.TextBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txte_z1_h_6 = New System.Windows.Forms.TextBox()
        Me.Panel39 = New System.Windows.Forms.Panel()
        Me.txte_z2_h_6 = New System.Windows.Forms.TextBox()
        Me.txte_z3_h_6 = New System.Windows.Forms.TextBox()
        Me.txte_z4_h_6 = New System.Windows.Forms.TextBox()
        Me.Panel40 = New System.Windows.Forms.Panel()
        Me.txte_z5_h_6 = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.txte_z1_h_5 = New System.Windows.Forms.TextBox()
        Me.txte_z2_h_5 = New System.Windows.Forms.TextBox()
        Me.txte_z3_h_5 = New System.Windows.Forms.TextBox()
        Me.txte_z4_h_5 = New System.Windows.Forms.TextBox()
        Me.txte_z5_h_5 = New System.Windows.Forms.TextBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.lstJobEdit = New System.Windows.Forms.ListBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabPage5 = New System.Windows.Forms.TabPage()
        Me.lstJob_Delete = New System.Windows.Forms.ListBox()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage6.SuspendLayout()
        Me.TabPage7.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage8.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(301, 9)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(162, 22)
        Me.Label30.TabIndex = 1
        Me.Label30.Text = "Load / Create Jobs"
        '
        'btnApply
        '
        Me.btnApply.BackColor = System.Drawing.Color.WhiteSmoke
        Me.btnApply.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnApply.Location = New System.Drawing.Point(284, 485)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(190, 45)
        Me.btnApply.TabIndex = 46
        Me.btnApply.Text = "Load Existing Job"
        Me.btnApply.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(8, 115)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 18)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Description:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJobDescription
        '
        Me.txtJobDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobDescription.Location = New System.Drawing.Point(134, 113)
        Me.txtJobDescription.Name = "txtJobDescription"
        Me.txtJobDescription.Size = New System.Drawing.Size(250, 22)
        Me.txtJobDescription.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 71)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(125, 18)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Job Name:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJobName
        '
        Me.txtJobName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobName.Location = New System.Drawing.Point(134, 69)
        Me.txtJobName.Name = "txtJobName"
        Me.txtJobName.Size = New System.Drawing.Size(250, 22)
        Me.txtJobName.TabIndex = 11
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(125, 18)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Job Number:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtJobNumber
        '
        Me.txtJobNumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtJobNumber.Location = New System.Drawing.Point(134, 24)
        Me.txtJobNumber.MaxLength = 3
        Me.txtJobNumber.Name = "txtJobNumber"
        Me.txtJobNumber.Size = New System.Drawing.Size(35, 22)
        Me.txtJobNumber.TabIndex = 9
        Me.txtJobNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lstJob
        '
        Me.lstJob.FormattingEnabled = True
        Me.lstJob.ItemHeight = 20
        Me.lstJob.Location = New System.Drawing.Point(21, 20)
        Me.lstJob.Name = "lstJob"
        Me.lstJob.ScrollAlwaysVisible = True
        Me.lstJob.Size = New System.Drawing.Size(712, 364)
        Me.lstJob.TabIndex = 1
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage5)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(12, 34)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(766, 445)
        Me.TabControl1.TabIndex = 49
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage1.Controls.Add(Me.lstJob)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(758, 416)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Load Existing Job"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage3.Controls.Add(Me.TabControl2)
        Me.TabPage3.Controls.Add(Me.lstJobEdit)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(758, 416)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Edit Existing Job"
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage6)
        Me.TabControl2.Controls.Add(Me.TabPage7)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Controls.Add(Me.TabPage8)
        Me.TabControl2.Location = New System.Drawing.Point(289, 20)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(454, 377)
        Me.TabControl2.TabIndex = 3
        '
        'TabPage6
        '
        Me.TabPage6.BackColor = System.Drawing.Color.Khaki
        Me.TabPage6.Controls.Add(Me.cbe_TonMode)
        Me.TabPage6.Controls.Add(Me.Label76)
        Me.TabPage6.Controls.Add(Me.Label18)
        Me.TabPage6.Controls.Add(Me.txte_rs_0)
        Me.TabPage6.Controls.Add(Me.txte_rs_1)
        Me.TabPage6.Controls.Add(Me.txte_rs_2)
        Me.TabPage6.Controls.Add(Me.txte_rs_3)
        Me.TabPage6.Controls.Add(Me.txte_rs_4)
        Me.TabPage6.Controls.Add(Me.Label19)
        Me.TabPage6.Controls.Add(Me.txte_bench_0)
        Me.TabPage6.Controls.Add(Me.txte_bench_1)
        Me.TabPage6.Controls.Add(Me.txte_bench_2)
        Me.TabPage6.Controls.Add(Me.txte_bench_3)
        Me.TabPage6.Controls.Add(Me.txte_bench_4)
        Me.TabPage6.Controls.Add(Me.Label20)
        Me.TabPage6.Controls.Add(Me.txte_lper_0)
        Me.TabPage6.Controls.Add(Me.txte_lper_1)
        Me.TabPage6.Controls.Add(Me.txte_lper_2)
        Me.TabPage6.Controls.Add(Me.txte_lper_3)
        Me.TabPage6.Controls.Add(Me.txte_lper_4)
        Me.TabPage6.Controls.Add(Me.Label17)
        Me.TabPage6.Controls.Add(Me.txte_hper_0)
        Me.TabPage6.Controls.Add(Me.txte_hper_1)
        Me.TabPage6.Controls.Add(Me.txte_hper_2)
        Me.TabPage6.Controls.Add(Me.txte_hper_3)
        Me.TabPage6.Controls.Add(Me.txte_hper_4)
        Me.TabPage6.Controls.Add(Me.Label16)
        Me.TabPage6.Controls.Add(Me.txte_ls_0)
        Me.TabPage6.Controls.Add(Me.txte_ls_1)
        Me.TabPage6.Controls.Add(Me.txte_ls_2)
        Me.TabPage6.Controls.Add(Me.txte_ls_3)
        Me.TabPage6.Controls.Add(Me.txte_ls_4)
        Me.TabPage6.Controls.Add(Me.Label15)
        Me.TabPage6.Controls.Add(Me.txte_hs_0)
        Me.TabPage6.Controls.Add(Me.txte_hs_1)
        Me.TabPage6.Controls.Add(Me.txte_hs_2)
        Me.TabPage6.Controls.Add(Me.txte_hs_3)
        Me.TabPage6.Controls.Add(Me.txte_hs_4)
        Me.TabPage6.Controls.Add(Me.Label14)
        Me.TabPage6.Controls.Add(Me.Label12)
        Me.TabPage6.Controls.Add(Me.Label13)
        Me.TabPage6.Controls.Add(Me.Label11)
        Me.TabPage6.Controls.Add(Me.Label10)
        Me.TabPage6.Controls.Add(Me.Label9)
        Me.TabPage6.Controls.Add(Me.txte_description)
        Me.TabPage6.Controls.Add(Me.Label8)
        Me.TabPage6.Controls.Add(Me.txte_name)
        Me.TabPage6.Controls.Add(Me.Label7)
        Me.TabPage6.Controls.Add(Me.txte_jobnumber)
        Me.TabPage6.Location = New System.Drawing.Point(4, 25)
        Me.TabPage6.Name = "TabPage6"
        Me.TabPage6.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage6.Size = New System.Drawing.Size(446, 348)
        Me.TabPage6.TabIndex = 0
        Me.TabPage6.Text = "Setpoints (Outer)"
        '
        'cbe_TonMode
        '
        Me.cbe_TonMode.FormattingEnabled = True
        Me.cbe_TonMode.Items.AddRange(New Object() {"STANDARD", "FIRST", "STI", "TFP", "PENDULUM", "MULTI-STRIKE"})
        Me.cbe_TonMode.Location = New System.Drawing.Point(125, 75)
        Me.cbe_TonMode.Name = "cbe_TonMode"
        Me.cbe_TonMode.Size = New System.Drawing.Size(121, 24)
        Me.cbe_TonMode.TabIndex = 67
        '
        'Label76
        '
        Me.Label76.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label76.Location = New System.Drawing.Point(1, 77)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(122, 18)
        Me.Label76.TabIndex = 66
        Me.Label76.Text = "Tonnage Mode:"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(6, 310)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(50, 18)
        Me.Label18.TabIndex = 63
        Me.Label18.Text = "RS"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_rs_0
        '
        Me.txte_rs_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_rs_0.Location = New System.Drawing.Point(62, 308)
        Me.txte_rs_0.Name = "txte_rs_0"
        Me.txte_rs_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_rs_0.TabIndex = 62
        '
        'txte_rs_1
        '
        Me.txte_rs_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_rs_1.Location = New System.Drawing.Point(141, 308)
        Me.txte_rs_1.Name = "txte_rs_1"
        Me.txte_rs_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_rs_1.TabIndex = 61
        '
        'txte_rs_2
        '
        Me.txte_rs_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_rs_2.Location = New System.Drawing.Point(221, 308)
        Me.txte_rs_2.Name = "txte_rs_2"
        Me.txte_rs_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_rs_2.TabIndex = 60
        '
        'txte_rs_3
        '
        Me.txte_rs_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_rs_3.Location = New System.Drawing.Point(299, 308)
        Me.txte_rs_3.Name = "txte_rs_3"
        Me.txte_rs_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_rs_3.TabIndex = 59
        '
        'txte_rs_4
        '
        Me.txte_rs_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_rs_4.Location = New System.Drawing.Point(373, 308)
        Me.txte_rs_4.Name = "txte_rs_4"
        Me.txte_rs_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_rs_4.TabIndex = 58
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(6, 275)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(50, 18)
        Me.Label19.TabIndex = 57
        Me.Label19.Text = "BH"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_bench_0
        '
        Me.txte_bench_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_bench_0.Location = New System.Drawing.Point(62, 273)
        Me.txte_bench_0.Name = "txte_bench_0"
        Me.txte_bench_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_bench_0.TabIndex = 56
        '
        'txte_bench_1
        '
        Me.txte_bench_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_bench_1.Location = New System.Drawing.Point(141, 273)
        Me.txte_bench_1.Name = "txte_bench_1"
        Me.txte_bench_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_bench_1.TabIndex = 55
        '
        'txte_bench_2
        '
        Me.txte_bench_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_bench_2.Location = New System.Drawing.Point(221, 273)
        Me.txte_bench_2.Name = "txte_bench_2"
        Me.txte_bench_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_bench_2.TabIndex = 54
        '
        'txte_bench_3
        '
        Me.txte_bench_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_bench_3.Location = New System.Drawing.Point(299, 273)
        Me.txte_bench_3.Name = "txte_bench_3"
        Me.txte_bench_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_bench_3.TabIndex = 53
        '
        'txte_bench_4
        '
        Me.txte_bench_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_bench_4.Location = New System.Drawing.Point(373, 273)
        Me.txte_bench_4.Name = "txte_bench_4"
        Me.txte_bench_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_bench_4.TabIndex = 52
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 241)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(50, 18)
        Me.Label20.TabIndex = 51
        Me.Label20.Text = "L%"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_lper_0
        '
        Me.txte_lper_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_lper_0.Location = New System.Drawing.Point(62, 239)
        Me.txte_lper_0.Name = "txte_lper_0"
        Me.txte_lper_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_lper_0.TabIndex = 50
        '
        'txte_lper_1
        '
        Me.txte_lper_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_lper_1.Location = New System.Drawing.Point(141, 239)
        Me.txte_lper_1.Name = "txte_lper_1"
        Me.txte_lper_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_lper_1.TabIndex = 49
        '
        'txte_lper_2
        '
        Me.txte_lper_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_lper_2.Location = New System.Drawing.Point(221, 239)
        Me.txte_lper_2.Name = "txte_lper_2"
        Me.txte_lper_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_lper_2.TabIndex = 48
        '
        'txte_lper_3
        '
        Me.txte_lper_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_lper_3.Location = New System.Drawing.Point(299, 239)
        Me.txte_lper_3.Name = "txte_lper_3"
        Me.txte_lper_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_lper_3.TabIndex = 47
        '
        'txte_lper_4
        '
        Me.txte_lper_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_lper_4.Location = New System.Drawing.Point(373, 239)
        Me.txte_lper_4.Name = "txte_lper_4"
        Me.txte_lper_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_lper_4.TabIndex = 46
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(6, 208)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(50, 18)
        Me.Label17.TabIndex = 45
        Me.Label17.Text = "H%"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_hper_0
        '
        Me.txte_hper_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hper_0.Location = New System.Drawing.Point(62, 206)
        Me.txte_hper_0.Name = "txte_hper_0"
        Me.txte_hper_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_hper_0.TabIndex = 44
        '
        'txte_hper_1
        '
        Me.txte_hper_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hper_1.Location = New System.Drawing.Point(141, 206)
        Me.txte_hper_1.Name = "txte_hper_1"
        Me.txte_hper_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_hper_1.TabIndex = 43
        '
        'txte_hper_2
        '
        Me.txte_hper_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hper_2.Location = New System.Drawing.Point(221, 206)
        Me.txte_hper_2.Name = "txte_hper_2"
        Me.txte_hper_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_hper_2.TabIndex = 42
        '
        'txte_hper_3
        '
        Me.txte_hper_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hper_3.Location = New System.Drawing.Point(299, 206)
        Me.txte_hper_3.Name = "txte_hper_3"
        Me.txte_hper_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_hper_3.TabIndex = 41
        '
        'txte_hper_4
        '
        Me.txte_hper_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hper_4.Location = New System.Drawing.Point(373, 206)
        Me.txte_hper_4.Name = "txte_hper_4"
        Me.txte_hper_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_hper_4.TabIndex = 40
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(6, 173)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 18)
        Me.Label16.TabIndex = 39
        Me.Label16.Text = "LS"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_ls_0
        '
        Me.txte_ls_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_ls_0.Location = New System.Drawing.Point(62, 171)
        Me.txte_ls_0.Name = "txte_ls_0"
        Me.txte_ls_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_ls_0.TabIndex = 38
        '
        'txte_ls_1
        '
        Me.txte_ls_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_ls_1.Location = New System.Drawing.Point(141, 171)
        Me.txte_ls_1.Name = "txte_ls_1"
        Me.txte_ls_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_ls_1.TabIndex = 37
        '
        'txte_ls_2
        '
        Me.txte_ls_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_ls_2.Location = New System.Drawing.Point(221, 171)
        Me.txte_ls_2.Name = "txte_ls_2"
        Me.txte_ls_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_ls_2.TabIndex = 36
        '
        'txte_ls_3
        '
        Me.txte_ls_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_ls_3.Location = New System.Drawing.Point(299, 171)
        Me.txte_ls_3.Name = "txte_ls_3"
        Me.txte_ls_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_ls_3.TabIndex = 35
        '
        'txte_ls_4
        '
        Me.txte_ls_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_ls_4.Location = New System.Drawing.Point(373, 171)
        Me.txte_ls_4.Name = "txte_ls_4"
        Me.txte_ls_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_ls_4.TabIndex = 34
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(6, 139)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(50, 18)
        Me.Label15.TabIndex = 33
        Me.Label15.Text = "HS"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_hs_0
        '
        Me.txte_hs_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hs_0.Location = New System.Drawing.Point(62, 137)
        Me.txte_hs_0.Name = "txte_hs_0"
        Me.txte_hs_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_hs_0.TabIndex = 32
        '
        'txte_hs_1
        '
        Me.txte_hs_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hs_1.Location = New System.Drawing.Point(141, 137)
        Me.txte_hs_1.Name = "txte_hs_1"
        Me.txte_hs_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_hs_1.TabIndex = 31
        '
        'txte_hs_2
        '
        Me.txte_hs_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hs_2.Location = New System.Drawing.Point(221, 137)
        Me.txte_hs_2.Name = "txte_hs_2"
        Me.txte_hs_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_hs_2.TabIndex = 30
        '
        'txte_hs_3
        '
        Me.txte_hs_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hs_3.Location = New System.Drawing.Point(299, 137)
        Me.txte_hs_3.Name = "txte_hs_3"
        Me.txte_hs_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_hs_3.TabIndex = 29
        '
        'txte_hs_4
        '
        Me.txte_hs_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hs_4.Location = New System.Drawing.Point(373, 137)
        Me.txte_hs_4.Name = "txte_hs_4"
        Me.txte_hs_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_hs_4.TabIndex = 28
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(370, 110)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 18)
        Me.Label14.TabIndex = 21
        Me.Label14.Text = "Channel 4"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(295, 110)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 18)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Channel 3"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(215, 110)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(75, 18)
        Me.Label13.TabIndex = 19
        Me.Label13.Text = "Channel 2"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(137, 110)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(75, 18)
        Me.Label11.TabIndex = 18
        Me.Label11.Text = "Channel 1"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(58, 110)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(75, 18)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "Channel 0"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(1, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 18)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Description:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txte_description
        '
        Me.txte_description.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_description.Location = New System.Drawing.Point(125, 43)
        Me.txte_description.Name = "txte_description"
        Me.txte_description.Size = New System.Drawing.Size(315, 22)
        Me.txte_description.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(161, 13)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 18)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Job Name:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txte_name
        '
        Me.txte_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_name.Location = New System.Drawing.Point(287, 11)
        Me.txte_name.Name = "txte_name"
        Me.txte_name.Size = New System.Drawing.Size(153, 22)
        Me.txte_name.TabIndex = 13
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(2, 13)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(122, 18)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Job Number:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txte_jobnumber
        '
        Me.txte_jobnumber.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_jobnumber.Location = New System.Drawing.Point(125, 11)
        Me.txte_jobnumber.Name = "txte_jobnumber"
        Me.txte_jobnumber.Size = New System.Drawing.Size(35, 22)
        Me.txte_jobnumber.TabIndex = 11
        Me.txte_jobnumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TabPage7
        '
        Me.TabPage7.BackColor = System.Drawing.Color.Khaki
        Me.TabPage7.Controls.Add(Me.Label44)
        Me.TabPage7.Controls.Add(Me.txte_z1_l_4)
        Me.TabPage7.Controls.Add(Me.txte_z2_l_4)
        Me.TabPage7.Controls.Add(Me.txte_z3_l_4)
        Me.TabPage7.Controls.Add(Me.txte_z4_l_4)
        Me.TabPage7.Controls.Add(Me.txte_z5_l_4)
        Me.TabPage7.Controls.Add(Me.Label37)
        Me.TabPage7.Controls.Add(Me.txte_z1_l_3)
        Me.TabPage7.Controls.Add(Me.txte_z2_l_3)
        Me.TabPage7.Controls.Add(Me.txte_z3_l_3)
        Me.TabPage7.Controls.Add(Me.txte_z4_l_3)
        Me.TabPage7.Controls.Add(Me.txte_z5_l_3)
        Me.TabPage7.Controls.Add(Me.Label35)
        Me.TabPage7.Controls.Add(Me.txte_z1_l_2)
        Me.TabPage7.Controls.Add(Me.txte_z2_l_2)
        Me.TabPage7.Controls.Add(Me.txte_z3_l_2)
        Me.TabPage7.Controls.Add(Me.txte_z4_l_2)
        Me.TabPage7.Controls.Add(Me.txte_z5_l_2)
        Me.TabPage7.Controls.Add(Me.Label34)
        Me.TabPage7.Controls.Add(Me.txte_z1_l_1)
        Me.TabPage7.Controls.Add(Me.txte_z2_l_1)
        Me.TabPage7.Controls.Add(Me.txte_z3_l_1)
        Me.TabPage7.Controls.Add(Me.txte_z4_l_1)
        Me.TabPage7.Controls.Add(Me.txte_z5_l_1)
        Me.TabPage7.Controls.Add(Me.Label33)
        Me.TabPage7.Controls.Add(Me.txte_z1_l_0)
        Me.TabPage7.Controls.Add(Me.txte_z2_l_0)
        Me.TabPage7.Controls.Add(Me.txte_z3_l_0)
        Me.TabPage7.Controls.Add(Me.txte_z4_l_0)
        Me.TabPage7.Controls.Add(Me.txte_z5_l_0)
        Me.TabPage7.Controls.Add(Me.Label21)
        Me.TabPage7.Controls.Add(Me.Panel33)
        Me.TabPage7.Controls.Add(Me.Label43)
        Me.TabPage7.Controls.Add(Me.Panel29)
        Me.TabPage7.Controls.Add(Me.Panel34)
        Me.TabPage7.Controls.Add(Me.Label42)
        Me.TabPage7.Controls.Add(Me.Panel35)
        Me.TabPage7.Controls.Add(Me.Panel25)
        Me.TabPage7.Controls.Add(Me.Panel36)
        Me.TabPage7.Controls.Add(Me.Panel30)
        Me.TabPage7.Controls.Add(Me.Label41)
        Me.TabPage7.Controls.Add(Me.Panel31)
        Me.TabPage7.Controls.Add(Me.Panel21)
        Me.TabPage7.Controls.Add(Me.Panel32)
        Me.TabPage7.Controls.Add(Me.Panel26)
        Me.TabPage7.Controls.Add(Me.Label40)
        Me.TabPage7.Controls.Add(Me.Panel27)
        Me.TabPage7.Controls.Add(Me.Label39)
        Me.TabPage7.Controls.Add(Me.Panel28)
        Me.TabPage7.Controls.Add(Me.Panel22)
        Me.TabPage7.Controls.Add(Me.Label38)
        Me.TabPage7.Controls.Add(Me.Panel23)
        Me.TabPage7.Controls.Add(Me.txte_pos1)
        Me.TabPage7.Controls.Add(Me.Panel24)
        Me.TabPage7.Controls.Add(Me.txte_pos2)
        Me.TabPage7.Controls.Add(Me.txte_pos3)
        Me.TabPage7.Controls.Add(Me.txte_pos4)
        Me.TabPage7.Controls.Add(Me.Label22)
        Me.TabPage7.Controls.Add(Me.Panel3)
        Me.TabPage7.Controls.Add(Me.txte_z1_h_4)
        Me.TabPage7.Controls.Add(Me.txte_z2_h_4)
        Me.TabPage7.Controls.Add(Me.txte_z3_h_4)
        Me.TabPage7.Controls.Add(Me.txte_z4_h_4)
        Me.TabPage7.Controls.Add(Me.txte_z5_h_4)
        Me.TabPage7.Controls.Add(Me.Label23)
        Me.TabPage7.Controls.Add(Me.txte_z1_h_3)
        Me.TabPage7.Controls.Add(Me.txte_z2_h_3)
        Me.TabPage7.Controls.Add(Me.txte_z3_h_3)
        Me.TabPage7.Controls.Add(Me.Label36)
        Me.TabPage7.Controls.Add(Me.txte_z4_h_3)
        Me.TabPage7.Controls.Add(Me.txte_z5_h_3)
        Me.TabPage7.Controls.Add(Me.Label24)
        Me.TabPage7.Controls.Add(Me.txte_z1_h_2)
        Me.TabPage7.Controls.Add(Me.txte_z2_h_2)
        Me.TabPage7.Controls.Add(Me.txte_z3_h_2)
        Me.TabPage7.Controls.Add(Me.Panel1)
        Me.TabPage7.Controls.Add(Me.txte_z4_h_2)
        Me.TabPage7.Controls.Add(Me.txte_z5_h_2)
        Me.TabPage7.Controls.Add(Me.Label25)
        Me.TabPage7.Controls.Add(Me.txte_z1_h_1)
        Me.TabPage7.Controls.Add(Me.Panel2)
        Me.TabPage7.Controls.Add(Me.txte_z2_h_1)
        Me.TabPage7.Controls.Add(Me.txte_z3_h_1)
        Me.TabPage7.Controls.Add(Me.txte_z4_h_1)
        Me.TabPage7.Controls.Add(Me.Panel4)
        Me.TabPage7.Controls.Add(Me.txte_z5_h_1)
        Me.TabPage7.Controls.Add(Me.Label26)
        Me.TabPage7.Controls.Add(Me.txte_z1_h_0)
        Me.TabPage7.Controls.Add(Me.txte_z2_h_0)
        Me.TabPage7.Controls.Add(Me.txte_z3_h_0)
        Me.TabPage7.Controls.Add(Me.txte_z4_h_0)
        Me.TabPage7.Controls.Add(Me.txte_z5_h_0)
        Me.TabPage7.Controls.Add(Me.Label27)
        Me.TabPage7.Controls.Add(Me.Label28)
        Me.TabPage7.Controls.Add(Me.Label29)
        Me.TabPage7.Controls.Add(Me.Label31)
        Me.TabPage7.Controls.Add(Me.Label32)
        Me.TabPage7.Location = New System.Drawing.Point(4, 25)
        Me.TabPage7.Name = "TabPage7"
        Me.TabPage7.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage7.Size = New System.Drawing.Size(446, 348)
        Me.TabPage7.TabIndex = 1
        Me.TabPage7.Text = "Env. (Outer)"
        '
        'Label44
        '
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(6, 268)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(55, 18)
        Me.Label44.TabIndex = 146
        Me.Label44.Text = "CH4 L%"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_l_4
        '
        Me.txte_z1_l_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_l_4.Location = New System.Drawing.Point(62, 266)
        Me.txte_z1_l_4.Name = "txte_z1_l_4"
        Me.txte_z1_l_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_l_4.TabIndex = 145
        '
        'txte_z2_l_4
        '
        Me.txte_z2_l_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_l_4.Location = New System.Drawing.Point(141, 266)
        Me.txte_z2_l_4.Name = "txte_z2_l_4"
        Me.txte_z2_l_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_l_4.TabIndex = 144
        '
        'txte_z3_l_4
        '
        Me.txte_z3_l_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_l_4.Location = New System.Drawing.Point(221, 266)
        Me.txte_z3_l_4.Name = "txte_z3_l_4"
        Me.txte_z3_l_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_l_4.TabIndex = 143
        '
        'txte_z4_l_4
        '
        Me.txte_z4_l_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_l_4.Location = New System.Drawing.Point(299, 266)
        Me.txte_z4_l_4.Name = "txte_z4_l_4"
        Me.txte_z4_l_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_l_4.TabIndex = 142
        '
        'txte_z5_l_4
        '
        Me.txte_z5_l_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_l_4.Location = New System.Drawing.Point(373, 266)
        Me.txte_z5_l_4.Name = "txte_z5_l_4"
        Me.txte_z5_l_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_l_4.TabIndex = 141
        '
        'Label37
        '
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(6, 214)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(55, 18)
        Me.Label37.TabIndex = 140
        Me.Label37.Text = "CH3 L%"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_l_3
        '
        Me.txte_z1_l_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_l_3.Location = New System.Drawing.Point(62, 212)
        Me.txte_z1_l_3.Name = "txte_z1_l_3"
        Me.txte_z1_l_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_l_3.TabIndex = 139
        '
        'txte_z2_l_3
        '
        Me.txte_z2_l_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_l_3.Location = New System.Drawing.Point(141, 212)
        Me.txte_z2_l_3.Name = "txte_z2_l_3"
        Me.txte_z2_l_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_l_3.TabIndex = 138
        '
        'txte_z3_l_3
        '
        Me.txte_z3_l_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_l_3.Location = New System.Drawing.Point(221, 212)
        Me.txte_z3_l_3.Name = "txte_z3_l_3"
        Me.txte_z3_l_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_l_3.TabIndex = 137
        '
        'txte_z4_l_3
        '
        Me.txte_z4_l_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_l_3.Location = New System.Drawing.Point(299, 212)
        Me.txte_z4_l_3.Name = "txte_z4_l_3"
        Me.txte_z4_l_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_l_3.TabIndex = 136
        '
        'txte_z5_l_3
        '
        Me.txte_z5_l_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_l_3.Location = New System.Drawing.Point(373, 212)
        Me.txte_z5_l_3.Name = "txte_z5_l_3"
        Me.txte_z5_l_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_l_3.TabIndex = 135
        '
        'Label35
        '
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(6, 160)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(55, 18)
        Me.Label35.TabIndex = 134
        Me.Label35.Text = "CH2 L%"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_l_2
        '
        Me.txte_z1_l_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_l_2.Location = New System.Drawing.Point(62, 158)
        Me.txte_z1_l_2.Name = "txte_z1_l_2"
        Me.txte_z1_l_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_l_2.TabIndex = 133
        '
        'txte_z2_l_2
        '
        Me.txte_z2_l_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_l_2.Location = New System.Drawing.Point(141, 158)
        Me.txte_z2_l_2.Name = "txte_z2_l_2"
        Me.txte_z2_l_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_l_2.TabIndex = 132
        '
        'txte_z3_l_2
        '
        Me.txte_z3_l_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_l_2.Location = New System.Drawing.Point(221, 158)
        Me.txte_z3_l_2.Name = "txte_z3_l_2"
        Me.txte_z3_l_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_l_2.TabIndex = 131
        '
        'txte_z4_l_2
        '
        Me.txte_z4_l_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_l_2.Location = New System.Drawing.Point(299, 158)
        Me.txte_z4_l_2.Name = "txte_z4_l_2"
        Me.txte_z4_l_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_l_2.TabIndex = 130
        '
        'txte_z5_l_2
        '
        Me.txte_z5_l_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_l_2.Location = New System.Drawing.Point(373, 158)
        Me.txte_z5_l_2.Name = "txte_z5_l_2"
        Me.txte_z5_l_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_l_2.TabIndex = 129
        '
        'Label34
        '
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(6, 105)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(55, 18)
        Me.Label34.TabIndex = 128
        Me.Label34.Text = "CH1 L%"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_l_1
        '
        Me.txte_z1_l_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_l_1.Location = New System.Drawing.Point(62, 103)
        Me.txte_z1_l_1.Name = "txte_z1_l_1"
        Me.txte_z1_l_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_l_1.TabIndex = 127
        '
        'txte_z2_l_1
        '
        Me.txte_z2_l_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_l_1.Location = New System.Drawing.Point(141, 103)
        Me.txte_z2_l_1.Name = "txte_z2_l_1"
        Me.txte_z2_l_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_l_1.TabIndex = 126
        '
        'txte_z3_l_1
        '
        Me.txte_z3_l_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_l_1.Location = New System.Drawing.Point(221, 103)
        Me.txte_z3_l_1.Name = "txte_z3_l_1"
        Me.txte_z3_l_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_l_1.TabIndex = 125
        '
        'txte_z4_l_1
        '
        Me.txte_z4_l_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_l_1.Location = New System.Drawing.Point(299, 103)
        Me.txte_z4_l_1.Name = "txte_z4_l_1"
        Me.txte_z4_l_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_l_1.TabIndex = 124
        '
        'txte_z5_l_1
        '
        Me.txte_z5_l_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_l_1.Location = New System.Drawing.Point(373, 103)
        Me.txte_z5_l_1.Name = "txte_z5_l_1"
        Me.txte_z5_l_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_l_1.TabIndex = 123
        '
        'Label33
        '
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(6, 51)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(55, 18)
        Me.Label33.TabIndex = 122
        Me.Label33.Text = "CH0 L%"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_l_0
        '
        Me.txte_z1_l_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_l_0.Location = New System.Drawing.Point(62, 49)
        Me.txte_z1_l_0.Name = "txte_z1_l_0"
        Me.txte_z1_l_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_l_0.TabIndex = 121
        '
        'txte_z2_l_0
        '
        Me.txte_z2_l_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_l_0.Location = New System.Drawing.Point(141, 49)
        Me.txte_z2_l_0.Name = "txte_z2_l_0"
        Me.txte_z2_l_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_l_0.TabIndex = 120
        '
        'txte_z3_l_0
        '
        Me.txte_z3_l_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_l_0.Location = New System.Drawing.Point(221, 49)
        Me.txte_z3_l_0.Name = "txte_z3_l_0"
        Me.txte_z3_l_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_l_0.TabIndex = 119
        '
        'txte_z4_l_0
        '
        Me.txte_z4_l_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_l_0.Location = New System.Drawing.Point(299, 49)
        Me.txte_z4_l_0.Name = "txte_z4_l_0"
        Me.txte_z4_l_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_l_0.TabIndex = 118
        '
        'txte_z5_l_0
        '
        Me.txte_z5_l_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_l_0.Location = New System.Drawing.Point(373, 49)
        Me.txte_z5_l_0.Name = "txte_z5_l_0"
        Me.txte_z5_l_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_l_0.TabIndex = 117
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(5, 301)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(65, 18)
        Me.Label21.TabIndex = 116
        Me.Label21.Text = "Position"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel33
        '
        Me.Panel33.BackColor = System.Drawing.Color.Black
        Me.Panel33.Location = New System.Drawing.Point(375, 321)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(3, 18)
        Me.Panel33.TabIndex = 114
        '
        'Label43
        '
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(388, 325)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(23, 19)
        Me.Label43.TabIndex = 111
        Me.Label43.Text = "5"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel29
        '
        Me.Panel29.BackColor = System.Drawing.Color.Black
        Me.Panel29.Location = New System.Drawing.Point(301, 321)
        Me.Panel29.Name = "Panel29"
        Me.Panel29.Size = New System.Drawing.Size(3, 18)
        Me.Panel29.TabIndex = 114
        '
        'Panel34
        '
        Me.Panel34.BackColor = System.Drawing.Color.Black
        Me.Panel34.Location = New System.Drawing.Point(375, 336)
        Me.Panel34.Name = "Panel34"
        Me.Panel34.Size = New System.Drawing.Size(13, 3)
        Me.Panel34.TabIndex = 112
        '
        'Label42
        '
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(314, 325)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(23, 19)
        Me.Label42.TabIndex = 111
        Me.Label42.Text = "4"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel35
        '
        Me.Panel35.BackColor = System.Drawing.Color.Black
        Me.Panel35.Location = New System.Drawing.Point(408, 336)
        Me.Panel35.Name = "Panel35"
        Me.Panel35.Size = New System.Drawing.Size(13, 3)
        Me.Panel35.TabIndex = 113
        '
        'Panel25
        '
        Me.Panel25.BackColor = System.Drawing.Color.Black
        Me.Panel25.Location = New System.Drawing.Point(225, 321)
        Me.Panel25.Name = "Panel25"
        Me.Panel25.Size = New System.Drawing.Size(3, 18)
        Me.Panel25.TabIndex = 114
        '
        'Panel36
        '
        Me.Panel36.BackColor = System.Drawing.Color.Black
        Me.Panel36.Location = New System.Drawing.Point(421, 321)
        Me.Panel36.Name = "Panel36"
        Me.Panel36.Size = New System.Drawing.Size(3, 18)
        Me.Panel36.TabIndex = 115
        '
        'Panel30
        '
        Me.Panel30.BackColor = System.Drawing.Color.Black
        Me.Panel30.Location = New System.Drawing.Point(301, 336)
        Me.Panel30.Name = "Panel30"
        Me.Panel30.Size = New System.Drawing.Size(13, 3)
        Me.Panel30.TabIndex = 112
        '
        'Label41
        '
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(238, 325)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(23, 19)
        Me.Label41.TabIndex = 111
        Me.Label41.Text = "3"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel31
        '
        Me.Panel31.BackColor = System.Drawing.Color.Black
        Me.Panel31.Location = New System.Drawing.Point(334, 336)
        Me.Panel31.Name = "Panel31"
        Me.Panel31.Size = New System.Drawing.Size(13, 3)
        Me.Panel31.TabIndex = 113
        '
        'Panel21
        '
        Me.Panel21.BackColor = System.Drawing.Color.Black
        Me.Panel21.Location = New System.Drawing.Point(151, 321)
        Me.Panel21.Name = "Panel21"
        Me.Panel21.Size = New System.Drawing.Size(3, 18)
        Me.Panel21.TabIndex = 114
        '
        'Panel32
        '
        Me.Panel32.BackColor = System.Drawing.Color.Black
        Me.Panel32.Location = New System.Drawing.Point(347, 321)
        Me.Panel32.Name = "Panel32"
        Me.Panel32.Size = New System.Drawing.Size(3, 18)
        Me.Panel32.TabIndex = 115
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.Black
        Me.Panel26.Location = New System.Drawing.Point(225, 336)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(13, 3)
        Me.Panel26.TabIndex = 112
        '
        'Label40
        '
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.Location = New System.Drawing.Point(164, 325)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(23, 19)
        Me.Label40.TabIndex = 111
        Me.Label40.Text = "2"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel27
        '
        Me.Panel27.BackColor = System.Drawing.Color.Black
        Me.Panel27.Location = New System.Drawing.Point(258, 336)
        Me.Panel27.Name = "Panel27"
        Me.Panel27.Size = New System.Drawing.Size(13, 3)
        Me.Panel27.TabIndex = 113
        '
        'Label39
        '
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.Location = New System.Drawing.Point(407, 301)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(35, 18)
        Me.Label39.TabIndex = 105
        Me.Label39.Text = "284"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel28
        '
        Me.Panel28.BackColor = System.Drawing.Color.Black
        Me.Panel28.Location = New System.Drawing.Point(271, 321)
        Me.Panel28.Name = "Panel28"
        Me.Panel28.Size = New System.Drawing.Size(3, 18)
        Me.Panel28.TabIndex = 115
        '
        'Panel22
        '
        Me.Panel22.BackColor = System.Drawing.Color.Black
        Me.Panel22.Location = New System.Drawing.Point(151, 336)
        Me.Panel22.Name = "Panel22"
        Me.Panel22.Size = New System.Drawing.Size(13, 3)
        Me.Panel22.TabIndex = 112
        '
        'Label38
        '
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(69, 301)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(25, 18)
        Me.Label38.TabIndex = 104
        Me.Label38.Text = "35"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel23
        '
        Me.Panel23.BackColor = System.Drawing.Color.Black
        Me.Panel23.Location = New System.Drawing.Point(184, 336)
        Me.Panel23.Name = "Panel23"
        Me.Panel23.Size = New System.Drawing.Size(13, 3)
        Me.Panel23.TabIndex = 113
        '
        'txte_pos1
        '
        Me.txte_pos1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_pos1.Location = New System.Drawing.Point(98, 299)
        Me.txte_pos1.Name = "txte_pos1"
        Me.txte_pos1.Size = New System.Drawing.Size(67, 22)
        Me.txte_pos1.TabIndex = 103
        '
        'Panel24
        '
        Me.Panel24.BackColor = System.Drawing.Color.Black
        Me.Panel24.Location = New System.Drawing.Point(197, 321)
        Me.Panel24.Name = "Panel24"
        Me.Panel24.Size = New System.Drawing.Size(3, 18)
        Me.Panel24.TabIndex = 115
        '
        'txte_pos2
        '
        Me.txte_pos2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_pos2.Location = New System.Drawing.Point(177, 299)
        Me.txte_pos2.Name = "txte_pos2"
        Me.txte_pos2.Size = New System.Drawing.Size(67, 22)
        Me.txte_pos2.TabIndex = 102
        '
        'txte_pos3
        '
        Me.txte_pos3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_pos3.Location = New System.Drawing.Point(257, 299)
        Me.txte_pos3.Name = "txte_pos3"
        Me.txte_pos3.Size = New System.Drawing.Size(67, 22)
        Me.txte_pos3.TabIndex = 101
        '
        'txte_pos4
        '
        Me.txte_pos4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_pos4.Location = New System.Drawing.Point(335, 299)
        Me.txte_pos4.Name = "txte_pos4"
        Me.txte_pos4.Size = New System.Drawing.Size(67, 22)
        Me.txte_pos4.TabIndex = 100
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(6, 241)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(55, 18)
        Me.Label22.TabIndex = 98
        Me.Label22.Text = "CH4 H%"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Location = New System.Drawing.Point(79, 321)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(3, 18)
        Me.Panel3.TabIndex = 109
        '
        'txte_z1_h_4
        '
        Me.txte_z1_h_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_h_4.Location = New System.Drawing.Point(62, 239)
        Me.txte_z1_h_4.Name = "txte_z1_h_4"
        Me.txte_z1_h_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_h_4.TabIndex = 97
        '
        'txte_z2_h_4
        '
        Me.txte_z2_h_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_h_4.Location = New System.Drawing.Point(141, 239)
        Me.txte_z2_h_4.Name = "txte_z2_h_4"
        Me.txte_z2_h_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_h_4.TabIndex = 96
        '
        'txte_z3_h_4
        '
        Me.txte_z3_h_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_h_4.Location = New System.Drawing.Point(221, 239)
        Me.txte_z3_h_4.Name = "txte_z3_h_4"
        Me.txte_z3_h_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_h_4.TabIndex = 95
        '
        'txte_z4_h_4
        '
        Me.txte_z4_h_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_h_4.Location = New System.Drawing.Point(299, 239)
        Me.txte_z4_h_4.Name = "txte_z4_h_4"
        Me.txte_z4_h_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_h_4.TabIndex = 94
        '
        'txte_z5_h_4
        '
        Me.txte_z5_h_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_h_4.Location = New System.Drawing.Point(373, 239)
        Me.txte_z5_h_4.Name = "txte_z5_h_4"
        Me.txte_z5_h_4.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_h_4.TabIndex = 93
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(6, 187)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(55, 18)
        Me.Label23.TabIndex = 92
        Me.Label23.Text = "CH3 H%"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_h_3
        '
        Me.txte_z1_h_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_h_3.Location = New System.Drawing.Point(62, 185)
        Me.txte_z1_h_3.Name = "txte_z1_h_3"
        Me.txte_z1_h_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_h_3.TabIndex = 91
        '
        'txte_z2_h_3
        '
        Me.txte_z2_h_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_h_3.Location = New System.Drawing.Point(141, 185)
        Me.txte_z2_h_3.Name = "txte_z2_h_3"
        Me.txte_z2_h_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_h_3.TabIndex = 90
        '
        'txte_z3_h_3
        '
        Me.txte_z3_h_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_h_3.Location = New System.Drawing.Point(221, 185)
        Me.txte_z3_h_3.Name = "txte_z3_h_3"
        Me.txte_z3_h_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_h_3.TabIndex = 89
        '
        'Label36
        '
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(92, 325)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(23, 19)
        Me.Label36.TabIndex = 104
        Me.Label36.Text = "1"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txte_z4_h_3
        '
        Me.txte_z4_h_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_h_3.Location = New System.Drawing.Point(299, 185)
        Me.txte_z4_h_3.Name = "txte_z4_h_3"
        Me.txte_z4_h_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_h_3.TabIndex = 88
        '
        'txte_z5_h_3
        '
        Me.txte_z5_h_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_h_3.Location = New System.Drawing.Point(373, 185)
        Me.txte_z5_h_3.Name = "txte_z5_h_3"
        Me.txte_z5_h_3.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_h_3.TabIndex = 87
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(6, 132)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(55, 18)
        Me.Label24.TabIndex = 86
        Me.Label24.Text = "CH2 H%"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_h_2
        '
        Me.txte_z1_h_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_h_2.Location = New System.Drawing.Point(62, 130)
        Me.txte_z1_h_2.Name = "txte_z1_h_2"
        Me.txte_z1_h_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_h_2.TabIndex = 85
        '
        'txte_z2_h_2
        '
        Me.txte_z2_h_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_h_2.Location = New System.Drawing.Point(141, 130)
        Me.txte_z2_h_2.Name = "txte_z2_h_2"
        Me.txte_z2_h_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_h_2.TabIndex = 84
        '
        'txte_z3_h_2
        '
        Me.txte_z3_h_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_h_2.Location = New System.Drawing.Point(221, 130)
        Me.txte_z3_h_2.Name = "txte_z3_h_2"
        Me.txte_z3_h_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_h_2.TabIndex = 83
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Location = New System.Drawing.Point(79, 336)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(13, 3)
        Me.Panel1.TabIndex = 107
        '
        'txte_z4_h_2
        '
        Me.txte_z4_h_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_h_2.Location = New System.Drawing.Point(299, 130)
        Me.txte_z4_h_2.Name = "txte_z4_h_2"
        Me.txte_z4_h_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_h_2.TabIndex = 82
        '
        'txte_z5_h_2
        '
        Me.txte_z5_h_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_h_2.Location = New System.Drawing.Point(373, 130)
        Me.txte_z5_h_2.Name = "txte_z5_h_2"
        Me.txte_z5_h_2.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_h_2.TabIndex = 81
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(6, 78)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(55, 18)
        Me.Label25.TabIndex = 80
        Me.Label25.Text = "CH1 H%"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_h_1
        '
        Me.txte_z1_h_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_h_1.Location = New System.Drawing.Point(62, 76)
        Me.txte_z1_h_1.Name = "txte_z1_h_1"
        Me.txte_z1_h_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_h_1.TabIndex = 79
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(112, 336)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(13, 3)
        Me.Panel2.TabIndex = 108
        '
        'txte_z2_h_1
        '
        Me.txte_z2_h_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_h_1.Location = New System.Drawing.Point(141, 76)
        Me.txte_z2_h_1.Name = "txte_z2_h_1"
        Me.txte_z2_h_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_h_1.TabIndex = 78
        '
        'txte_z3_h_1
        '
        Me.txte_z3_h_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_h_1.Location = New System.Drawing.Point(221, 76)
        Me.txte_z3_h_1.Name = "txte_z3_h_1"
        Me.txte_z3_h_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_h_1.TabIndex = 77
        '
        'txte_z4_h_1
        '
        Me.txte_z4_h_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_h_1.Location = New System.Drawing.Point(299, 76)
        Me.txte_z4_h_1.Name = "txte_z4_h_1"
        Me.txte_z4_h_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_h_1.TabIndex = 76
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Location = New System.Drawing.Point(125, 321)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(3, 18)
        Me.Panel4.TabIndex = 110
        '
        'txte_z5_h_1
        '
        Me.txte_z5_h_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_h_1.Location = New System.Drawing.Point(373, 76)
        Me.txte_z5_h_1.Name = "txte_z5_h_1"
        Me.txte_z5_h_1.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_h_1.TabIndex = 75
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(6, 25)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(55, 18)
        Me.Label26.TabIndex = 74
        Me.Label26.Text = "CH0 H%"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_h_0
        '
        Me.txte_z1_h_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_h_0.Location = New System.Drawing.Point(62, 23)
        Me.txte_z1_h_0.Name = "txte_z1_h_0"
        Me.txte_z1_h_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_h_0.TabIndex = 73
        '
        'txte_z2_h_0
        '
        Me.txte_z2_h_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_h_0.Location = New System.Drawing.Point(141, 23)
        Me.txte_z2_h_0.Name = "txte_z2_h_0"
        Me.txte_z2_h_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_h_0.TabIndex = 72
        '
        'txte_z3_h_0
        '
        Me.txte_z3_h_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_h_0.Location = New System.Drawing.Point(221, 23)
        Me.txte_z3_h_0.Name = "txte_z3_h_0"
        Me.txte_z3_h_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_h_0.TabIndex = 71
        '
        'txte_z4_h_0
        '
        Me.txte_z4_h_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_h_0.Location = New System.Drawing.Point(299, 23)
        Me.txte_z4_h_0.Name = "txte_z4_h_0"
        Me.txte_z4_h_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_h_0.TabIndex = 70
        '
        'txte_z5_h_0
        '
        Me.txte_z5_h_0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_h_0.Location = New System.Drawing.Point(373, 23)
        Me.txte_z5_h_0.Name = "txte_z5_h_0"
        Me.txte_z5_h_0.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_h_0.TabIndex = 69
        '
        'Label27
        '
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(370, 6)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(70, 18)
        Me.Label27.TabIndex = 68
        Me.Label27.Text = "Zone 5"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(298, 6)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(70, 18)
        Me.Label28.TabIndex = 67
        Me.Label28.Text = "Zone 4"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Me.Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(216, 6)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(75, 18)
        Me.Label29.TabIndex = 66
        Me.Label29.Text = "Zone 3"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(140, 6)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(70, 18)
        Me.Label31.TabIndex = 65
        Me.Label31.Text = "Zone 2"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(58, 6)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(75, 18)
        Me.Label32.TabIndex = 64
        Me.Label32.Text = "Zone 1"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.Khaki
        Me.TabPage4.Controls.Add(Me.Label4)
        Me.TabPage4.Controls.Add(Me.txte_rs_5)
        Me.TabPage4.Controls.Add(Me.txte_rs_6)
        Me.TabPage4.Controls.Add(Me.txte_rs_7)
        Me.TabPage4.Controls.Add(Me.txte_rs_8)
        Me.TabPage4.Controls.Add(Me.txte_rs_9)
        Me.TabPage4.Controls.Add(Me.Label5)
        Me.TabPage4.Controls.Add(Me.txte_bench_5)
        Me.TabPage4.Controls.Add(Me.txte_bench_6)
        Me.TabPage4.Controls.Add(Me.txte_bench_7)
        Me.TabPage4.Controls.Add(Me.txte_bench_8)
        Me.TabPage4.Controls.Add(Me.txte_bench_9)
        Me.TabPage4.Controls.Add(Me.Label6)
        Me.TabPage4.Controls.Add(Me.txte_lper_5)
        Me.TabPage4.Controls.Add(Me.txte_lper_6)
        Me.TabPage4.Controls.Add(Me.txte_lper_7)
        Me.TabPage4.Controls.Add(Me.txte_lper_8)
        Me.TabPage4.Controls.Add(Me.txte_lper_9)
        Me.TabPage4.Controls.Add(Me.Label45)
        Me.TabPage4.Controls.Add(Me.txte_hper_5)
        Me.TabPage4.Controls.Add(Me.txte_hper_6)
        Me.TabPage4.Controls.Add(Me.txte_hper_7)
        Me.TabPage4.Controls.Add(Me.txte_hper_8)
        Me.TabPage4.Controls.Add(Me.txte_hper_9)
        Me.TabPage4.Controls.Add(Me.Label46)
        Me.TabPage4.Controls.Add(Me.txte_ls_5)
        Me.TabPage4.Controls.Add(Me.txte_ls_6)
        Me.TabPage4.Controls.Add(Me.txte_ls_7)
        Me.TabPage4.Controls.Add(Me.txte_ls_8)
        Me.TabPage4.Controls.Add(Me.txte_ls_9)
        Me.TabPage4.Controls.Add(Me.Label47)
        Me.TabPage4.Controls.Add(Me.txte_hs_5)
        Me.TabPage4.Controls.Add(Me.txte_hs_6)
        Me.TabPage4.Controls.Add(Me.txte_hs_7)
        Me.TabPage4.Controls.Add(Me.txte_hs_8)
        Me.TabPage4.Controls.Add(Me.txte_hs_9)
        Me.TabPage4.Controls.Add(Me.Label48)
        Me.TabPage4.Controls.Add(Me.Label49)
        Me.TabPage4.Controls.Add(Me.Label50)
        Me.TabPage4.Controls.Add(Me.Label51)
        Me.TabPage4.Controls.Add(Me.Label52)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(446, 348)
        Me.TabPage4.TabIndex = 2
        Me.TabPage4.Text = "Standard (Inner)"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 211)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 18)
        Me.Label4.TabIndex = 104
        Me.Label4.Text = "RS"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_rs_5
        '
        Me.txte_rs_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_rs_5.Location = New System.Drawing.Point(61, 209)
        Me.txte_rs_5.Name = "txte_rs_5"
        Me.txte_rs_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_rs_5.TabIndex = 103
        '
        'txte_rs_6
        '
        Me.txte_rs_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_rs_6.Location = New System.Drawing.Point(140, 209)
        Me.txte_rs_6.Name = "txte_rs_6"
        Me.txte_rs_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_rs_6.TabIndex = 102
        '
        'txte_rs_7
        '
        Me.txte_rs_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_rs_7.Location = New System.Drawing.Point(220, 209)
        Me.txte_rs_7.Name = "txte_rs_7"
        Me.txte_rs_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_rs_7.TabIndex = 101
        '
        'txte_rs_8
        '
        Me.txte_rs_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_rs_8.Location = New System.Drawing.Point(298, 209)
        Me.txte_rs_8.Name = "txte_rs_8"
        Me.txte_rs_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_rs_8.TabIndex = 100
        '
        'txte_rs_9
        '
        Me.txte_rs_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_rs_9.Location = New System.Drawing.Point(372, 209)
        Me.txte_rs_9.Name = "txte_rs_9"
        Me.txte_rs_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_rs_9.TabIndex = 99
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 18)
        Me.Label5.TabIndex = 98
        Me.Label5.Text = "BH"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_bench_5
        '
        Me.txte_bench_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_bench_5.Location = New System.Drawing.Point(61, 174)
        Me.txte_bench_5.Name = "txte_bench_5"
        Me.txte_bench_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_bench_5.TabIndex = 97
        '
        'txte_bench_6
        '
        Me.txte_bench_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_bench_6.Location = New System.Drawing.Point(140, 174)
        Me.txte_bench_6.Name = "txte_bench_6"
        Me.txte_bench_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_bench_6.TabIndex = 96
        '
        'txte_bench_7
        '
        Me.txte_bench_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_bench_7.Location = New System.Drawing.Point(220, 174)
        Me.txte_bench_7.Name = "txte_bench_7"
        Me.txte_bench_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_bench_7.TabIndex = 95
        '
        'txte_bench_8
        '
        Me.txte_bench_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_bench_8.Location = New System.Drawing.Point(298, 174)
        Me.txte_bench_8.Name = "txte_bench_8"
        Me.txte_bench_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_bench_8.TabIndex = 94
        '
        'txte_bench_9
        '
        Me.txte_bench_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_bench_9.Location = New System.Drawing.Point(372, 174)
        Me.txte_bench_9.Name = "txte_bench_9"
        Me.txte_bench_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_bench_9.TabIndex = 93
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 142)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 18)
        Me.Label6.TabIndex = 92
        Me.Label6.Text = "L%"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_lper_5
        '
        Me.txte_lper_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_lper_5.Location = New System.Drawing.Point(61, 140)
        Me.txte_lper_5.Name = "txte_lper_5"
        Me.txte_lper_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_lper_5.TabIndex = 91
        '
        'txte_lper_6
        '
        Me.txte_lper_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_lper_6.Location = New System.Drawing.Point(140, 140)
        Me.txte_lper_6.Name = "txte_lper_6"
        Me.txte_lper_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_lper_6.TabIndex = 90
        '
        'txte_lper_7
        '
        Me.txte_lper_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_lper_7.Location = New System.Drawing.Point(220, 140)
        Me.txte_lper_7.Name = "txte_lper_7"
        Me.txte_lper_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_lper_7.TabIndex = 89
        '
        'txte_lper_8
        '
        Me.txte_lper_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_lper_8.Location = New System.Drawing.Point(298, 140)
        Me.txte_lper_8.Name = "txte_lper_8"
        Me.txte_lper_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_lper_8.TabIndex = 88
        '
        'txte_lper_9
        '
        Me.txte_lper_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_lper_9.Location = New System.Drawing.Point(372, 140)
        Me.txte_lper_9.Name = "txte_lper_9"
        Me.txte_lper_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_lper_9.TabIndex = 87
        '
        'Label45
        '
        Me.Label45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.Location = New System.Drawing.Point(5, 109)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(50, 18)
        Me.Label45.TabIndex = 86
        Me.Label45.Text = "H%"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_hper_5
        '
        Me.txte_hper_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hper_5.Location = New System.Drawing.Point(61, 107)
        Me.txte_hper_5.Name = "txte_hper_5"
        Me.txte_hper_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_hper_5.TabIndex = 85
        '
        'txte_hper_6
        '
        Me.txte_hper_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hper_6.Location = New System.Drawing.Point(140, 107)
        Me.txte_hper_6.Name = "txte_hper_6"
        Me.txte_hper_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_hper_6.TabIndex = 84
        '
        'txte_hper_7
        '
        Me.txte_hper_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hper_7.Location = New System.Drawing.Point(220, 107)
        Me.txte_hper_7.Name = "txte_hper_7"
        Me.txte_hper_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_hper_7.TabIndex = 83
        '
        'txte_hper_8
        '
        Me.txte_hper_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hper_8.Location = New System.Drawing.Point(298, 107)
        Me.txte_hper_8.Name = "txte_hper_8"
        Me.txte_hper_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_hper_8.TabIndex = 82
        '
        'txte_hper_9
        '
        Me.txte_hper_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hper_9.Location = New System.Drawing.Point(372, 107)
        Me.txte_hper_9.Name = "txte_hper_9"
        Me.txte_hper_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_hper_9.TabIndex = 81
        '
        'Label46
        '
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(5, 74)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(50, 18)
        Me.Label46.TabIndex = 80
        Me.Label46.Text = "LS"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_ls_5
        '
        Me.txte_ls_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_ls_5.Location = New System.Drawing.Point(61, 72)
        Me.txte_ls_5.Name = "txte_ls_5"
        Me.txte_ls_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_ls_5.TabIndex = 79
        '
        'txte_ls_6
        '
        Me.txte_ls_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_ls_6.Location = New System.Drawing.Point(140, 72)
        Me.txte_ls_6.Name = "txte_ls_6"
        Me.txte_ls_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_ls_6.TabIndex = 78
        '
        'txte_ls_7
        '
        Me.txte_ls_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_ls_7.Location = New System.Drawing.Point(220, 72)
        Me.txte_ls_7.Name = "txte_ls_7"
        Me.txte_ls_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_ls_7.TabIndex = 77
        '
        'txte_ls_8
        '
        Me.txte_ls_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_ls_8.Location = New System.Drawing.Point(298, 72)
        Me.txte_ls_8.Name = "txte_ls_8"
        Me.txte_ls_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_ls_8.TabIndex = 76
        '
        'txte_ls_9
        '
        Me.txte_ls_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_ls_9.Location = New System.Drawing.Point(372, 72)
        Me.txte_ls_9.Name = "txte_ls_9"
        Me.txte_ls_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_ls_9.TabIndex = 75
        '
        'Label47
        '
        Me.Label47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label47.Location = New System.Drawing.Point(5, 40)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(50, 18)
        Me.Label47.TabIndex = 74
        Me.Label47.Text = "HS"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_hs_5
        '
        Me.txte_hs_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hs_5.Location = New System.Drawing.Point(61, 38)
        Me.txte_hs_5.Name = "txte_hs_5"
        Me.txte_hs_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_hs_5.TabIndex = 73
        '
        'txte_hs_6
        '
        Me.txte_hs_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hs_6.Location = New System.Drawing.Point(140, 38)
        Me.txte_hs_6.Name = "txte_hs_6"
        Me.txte_hs_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_hs_6.TabIndex = 72
        '
        'txte_hs_7
        '
        Me.txte_hs_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hs_7.Location = New System.Drawing.Point(220, 38)
        Me.txte_hs_7.Name = "txte_hs_7"
        Me.txte_hs_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_hs_7.TabIndex = 71
        '
        'txte_hs_8
        '
        Me.txte_hs_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hs_8.Location = New System.Drawing.Point(298, 38)
        Me.txte_hs_8.Name = "txte_hs_8"
        Me.txte_hs_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_hs_8.TabIndex = 70
        '
        'txte_hs_9
        '
        Me.txte_hs_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_hs_9.Location = New System.Drawing.Point(372, 38)
        Me.txte_hs_9.Name = "txte_hs_9"
        Me.txte_hs_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_hs_9.TabIndex = 69
        '
        'Label48
        '
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.Location = New System.Drawing.Point(369, 11)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(75, 18)
        Me.Label48.TabIndex = 68
        Me.Label48.Text = "Channel 9"
        Me.Label48.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label49
        '
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(294, 11)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(75, 18)
        Me.Label49.TabIndex = 67
        Me.Label49.Text = "Channel 8"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label50
        '
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(215, 11)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(75, 18)
        Me.Label50.TabIndex = 66
        Me.Label50.Text = "Channel 7"
        Me.Label50.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(136, 11)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(75, 18)
        Me.Label51.TabIndex = 65
        Me.Label51.Text = "Channel 6"
        Me.Label51.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(57, 11)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(75, 18)
        Me.Label52.TabIndex = 64
        Me.Label52.Text = "Channel 5"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage8
        '
        Me.TabPage8.BackColor = System.Drawing.Color.Khaki
        Me.TabPage8.Controls.Add(Me.Label53)
        Me.TabPage8.Controls.Add(Me.txte_z1_l_9)
        Me.TabPage8.Controls.Add(Me.txte_z2_l_9)
        Me.TabPage8.Controls.Add(Me.txte_z3_l_9)
        Me.TabPage8.Controls.Add(Me.txte_z4_l_9)
        Me.TabPage8.Controls.Add(Me.txte_z5_l_9)
        Me.TabPage8.Controls.Add(Me.Label54)
        Me.TabPage8.Controls.Add(Me.txte_z1_l_8)
        Me.TabPage8.Controls.Add(Me.txte_z2_l_8)
        Me.TabPage8.Controls.Add(Me.txte_z3_l_8)
        Me.TabPage8.Controls.Add(Me.txte_z4_l_8)
        Me.TabPage8.Controls.Add(Me.txte_z5_l_8)
        Me.TabPage8.Controls.Add(Me.Label55)
        Me.TabPage8.Controls.Add(Me.txte_z1_l_7)
        Me.TabPage8.Controls.Add(Me.txte_z2_l_7)
        Me.TabPage8.Controls.Add(Me.txte_z3_l_7)
        Me.TabPage8.Controls.Add(Me.txte_z4_l_7)
        Me.TabPage8.Controls.Add(Me.txte_z5_l_7)
        Me.TabPage8.Controls.Add(Me.Label56)
        Me.TabPage8.Controls.Add(Me.txte_z1_l_6)
        Me.TabPage8.Controls.Add(Me.txte_z2_l_6)
        Me.TabPage8.Controls.Add(Me.txte_z3_l_6)
        Me.TabPage8.Controls.Add(Me.txte_z4_l_6)
        Me.TabPage8.Controls.Add(Me.txte_z5_l_6)
        Me.TabPage8.Controls.Add(Me.Label57)
        Me.TabPage8.Controls.Add(Me.txte_z1_l_5)
        Me.TabPage8.Controls.Add(Me.txte_z2_l_5)
        Me.TabPage8.Controls.Add(Me.txte_z3_l_5)
        Me.TabPage8.Controls.Add(Me.txte_z4_l_5)
        Me.TabPage8.Controls.Add(Me.txte_z5_l_5)
        Me.TabPage8.Controls.Add(Me.Label58)
        Me.TabPage8.Controls.Add(Me.Panel5)
        Me.TabPage8.Controls.Add(Me.Label59)
        Me.TabPage8.Controls.Add(Me.Panel6)
        Me.TabPage8.Controls.Add(Me.Panel7)
        Me.TabPage8.Controls.Add(Me.Label60)
        Me.TabPage8.Controls.Add(Me.Panel8)
        Me.TabPage8.Controls.Add(Me.Panel9)
        Me.TabPage8.Controls.Add(Me.Panel10)
        Me.TabPage8.Controls.Add(Me.Panel11)
        Me.TabPage8.Controls.Add(Me.Label61)
        Me.TabPage8.Controls.Add(Me.Panel12)
        Me.TabPage8.Controls.Add(Me.Panel13)
        Me.TabPage8.Controls.Add(Me.Panel14)
        Me.TabPage8.Controls.Add(Me.Panel15)
        Me.TabPage8.Controls.Add(Me.Label62)
        Me.TabPage8.Controls.Add(Me.Panel16)
        Me.TabPage8.Controls.Add(Me.Label63)
        Me.TabPage8.Controls.Add(Me.Panel17)
        Me.TabPage8.Controls.Add(Me.Panel18)
        Me.TabPage8.Controls.Add(Me.Label64)
        Me.TabPage8.Controls.Add(Me.Panel19)
        Me.TabPage8.Controls.Add(Me.txte_pos1_Inner)
        Me.TabPage8.Controls.Add(Me.Panel20)
        Me.TabPage8.Controls.Add(Me.txte_pos2_Inner)
        Me.TabPage8.Controls.Add(Me.txte_pos3_Inner)
        Me.TabPage8.Controls.Add(Me.txte_pos4_Inner)
        Me.TabPage8.Controls.Add(Me.Label65)
        Me.TabPage8.Controls.Add(Me.Panel37)
        Me.TabPage8.Controls.Add(Me.txte_z1_h_9)
        Me.TabPage8.Controls.Add(Me.txte_z2_h_9)
        Me.TabPage8.Controls.Add(Me.txte_z3_h_9)
        Me.TabPage8.Controls.Add(Me.txte_z4_h_9)
        Me.TabPage8.Controls.Add(Me.txte_z5_h_9)
        Me.TabPage8.Controls.Add(Me.Label66)
        Me.TabPage8.Controls.Add(Me.txte_z1_h_8)
        Me.TabPage8.Controls.Add(Me.txte_z2_h_8)
        Me.TabPage8.Controls.Add(Me.txte_z3_h_8)
        Me.TabPage8.Controls.Add(Me.Label67)
        Me.TabPage8.Controls.Add(Me.txte_z4_h_8)
        Me.TabPage8.Controls.Add(Me.txte_z5_h_8)
        Me.TabPage8.Controls.Add(Me.Label68)
        Me.TabPage8.Controls.Add(Me.txte_z1_h_7)
        Me.TabPage8.Controls.Add(Me.txte_z2_h_7)
        Me.TabPage8.Controls.Add(Me.txte_z3_h_7)
        Me.TabPage8.Controls.Add(Me.Panel38)
        Me.TabPage8.Controls.Add(Me.txte_z4_h_7)
        Me.TabPage8.Controls.Add(Me.txte_z5_h_7)
        Me.TabPage8.Controls.Add(Me.Label69)
        Me.TabPage8.Controls.Add(Me.txte_z1_h_6)
        Me.TabPage8.Controls.Add(Me.Panel39)
        Me.TabPage8.Controls.Add(Me.txte_z2_h_6)
        Me.TabPage8.Controls.Add(Me.txte_z3_h_6)
        Me.TabPage8.Controls.Add(Me.txte_z4_h_6)
        Me.TabPage8.Controls.Add(Me.Panel40)
        Me.TabPage8.Controls.Add(Me.txte_z5_h_6)
        Me.TabPage8.Controls.Add(Me.Label70)
        Me.TabPage8.Controls.Add(Me.txte_z1_h_5)
        Me.TabPage8.Controls.Add(Me.txte_z2_h_5)
        Me.TabPage8.Controls.Add(Me.txte_z3_h_5)
        Me.TabPage8.Controls.Add(Me.txte_z4_h_5)
        Me.TabPage8.Controls.Add(Me.txte_z5_h_5)
        Me.TabPage8.Controls.Add(Me.Label71)
        Me.TabPage8.Controls.Add(Me.Label72)
        Me.TabPage8.Controls.Add(Me.Label73)
        Me.TabPage8.Controls.Add(Me.Label74)
        Me.TabPage8.Controls.Add(Me.Label75)
        Me.TabPage8.Location = New System.Drawing.Point(4, 25)
        Me.TabPage8.Name = "TabPage8"
        Me.TabPage8.Size = New System.Drawing.Size(446, 348)
        Me.TabPage8.TabIndex = 3
        Me.TabPage8.Text = "Env (Inner)"
        '
        'Label53
        '
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(6, 268)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(55, 18)
        Me.Label53.TabIndex = 243
        Me.Label53.Text = "CH9 L%"
        Me.Label53.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_l_9
        '
        Me.txte_z1_l_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_l_9.Location = New System.Drawing.Point(62, 266)
        Me.txte_z1_l_9.Name = "txte_z1_l_9"
        Me.txte_z1_l_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_l_9.TabIndex = 242
        '
        'txte_z2_l_9
        '
        Me.txte_z2_l_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_l_9.Location = New System.Drawing.Point(141, 266)
        Me.txte_z2_l_9.Name = "txte_z2_l_9"
        Me.txte_z2_l_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_l_9.TabIndex = 241
        '
        'txte_z3_l_9
        '
        Me.txte_z3_l_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_l_9.Location = New System.Drawing.Point(221, 266)
        Me.txte_z3_l_9.Name = "txte_z3_l_9"
        Me.txte_z3_l_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_l_9.TabIndex = 240
        '
        'txte_z4_l_9
        '
        Me.txte_z4_l_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_l_9.Location = New System.Drawing.Point(299, 266)
        Me.txte_z4_l_9.Name = "txte_z4_l_9"
        Me.txte_z4_l_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_l_9.TabIndex = 239
        '
        'txte_z5_l_9
        '
        Me.txte_z5_l_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_l_9.Location = New System.Drawing.Point(373, 266)
        Me.txte_z5_l_9.Name = "txte_z5_l_9"
        Me.txte_z5_l_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_l_9.TabIndex = 238
        '
        'Label54
        '
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(6, 214)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(55, 18)
        Me.Label54.TabIndex = 237
        Me.Label54.Text = "CH8 L%"
        Me.Label54.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_l_8
        '
        Me.txte_z1_l_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_l_8.Location = New System.Drawing.Point(62, 212)
        Me.txte_z1_l_8.Name = "txte_z1_l_8"
        Me.txte_z1_l_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_l_8.TabIndex = 236
        '
        'txte_z2_l_8
        '
        Me.txte_z2_l_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_l_8.Location = New System.Drawing.Point(141, 212)
        Me.txte_z2_l_8.Name = "txte_z2_l_8"
        Me.txte_z2_l_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_l_8.TabIndex = 235
        '
        'txte_z3_l_8
        '
        Me.txte_z3_l_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_l_8.Location = New System.Drawing.Point(221, 212)
        Me.txte_z3_l_8.Name = "txte_z3_l_8"
        Me.txte_z3_l_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_l_8.TabIndex = 234
        '
        'txte_z4_l_8
        '
        Me.txte_z4_l_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_l_8.Location = New System.Drawing.Point(299, 212)
        Me.txte_z4_l_8.Name = "txte_z4_l_8"
        Me.txte_z4_l_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_l_8.TabIndex = 233
        '
        'txte_z5_l_8
        '
        Me.txte_z5_l_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_l_8.Location = New System.Drawing.Point(373, 212)
        Me.txte_z5_l_8.Name = "txte_z5_l_8"
        Me.txte_z5_l_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_l_8.TabIndex = 232
        '
        'Label55
        '
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.Location = New System.Drawing.Point(6, 160)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(55, 18)
        Me.Label55.TabIndex = 231
        Me.Label55.Text = "CH7 L%"
        Me.Label55.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_l_7
        '
        Me.txte_z1_l_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_l_7.Location = New System.Drawing.Point(62, 158)
        Me.txte_z1_l_7.Name = "txte_z1_l_7"
        Me.txte_z1_l_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_l_7.TabIndex = 230
        '
        'txte_z2_l_7
        '
        Me.txte_z2_l_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_l_7.Location = New System.Drawing.Point(141, 158)
        Me.txte_z2_l_7.Name = "txte_z2_l_7"
        Me.txte_z2_l_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_l_7.TabIndex = 229
        '
        'txte_z3_l_7
        '
        Me.txte_z3_l_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_l_7.Location = New System.Drawing.Point(221, 158)
        Me.txte_z3_l_7.Name = "txte_z3_l_7"
        Me.txte_z3_l_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_l_7.TabIndex = 228
        '
        'txte_z4_l_7
        '
        Me.txte_z4_l_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_l_7.Location = New System.Drawing.Point(299, 158)
        Me.txte_z4_l_7.Name = "txte_z4_l_7"
        Me.txte_z4_l_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_l_7.TabIndex = 227
        '
        'txte_z5_l_7
        '
        Me.txte_z5_l_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_l_7.Location = New System.Drawing.Point(373, 158)
        Me.txte_z5_l_7.Name = "txte_z5_l_7"
        Me.txte_z5_l_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_l_7.TabIndex = 226
        '
        'Label56
        '
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(6, 105)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(55, 18)
        Me.Label56.TabIndex = 225
        Me.Label56.Text = "CH6 L%"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_l_6
        '
        Me.txte_z1_l_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_l_6.Location = New System.Drawing.Point(62, 103)
        Me.txte_z1_l_6.Name = "txte_z1_l_6"
        Me.txte_z1_l_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_l_6.TabIndex = 224
        '
        'txte_z2_l_6
        '
        Me.txte_z2_l_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_l_6.Location = New System.Drawing.Point(141, 103)
        Me.txte_z2_l_6.Name = "txte_z2_l_6"
        Me.txte_z2_l_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_l_6.TabIndex = 223
        '
        'txte_z3_l_6
        '
        Me.txte_z3_l_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_l_6.Location = New System.Drawing.Point(221, 103)
        Me.txte_z3_l_6.Name = "txte_z3_l_6"
        Me.txte_z3_l_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_l_6.TabIndex = 222
        '
        'txte_z4_l_6
        '
        Me.txte_z4_l_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_l_6.Location = New System.Drawing.Point(299, 103)
        Me.txte_z4_l_6.Name = "txte_z4_l_6"
        Me.txte_z4_l_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_l_6.TabIndex = 221
        '
        'txte_z5_l_6
        '
        Me.txte_z5_l_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_l_6.Location = New System.Drawing.Point(373, 103)
        Me.txte_z5_l_6.Name = "txte_z5_l_6"
        Me.txte_z5_l_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_l_6.TabIndex = 220
        '
        'Label57
        '
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(6, 51)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(55, 18)
        Me.Label57.TabIndex = 219
        Me.Label57.Text = "CH5 L%"
        Me.Label57.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_l_5
        '
        Me.txte_z1_l_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_l_5.Location = New System.Drawing.Point(62, 49)
        Me.txte_z1_l_5.Name = "txte_z1_l_5"
        Me.txte_z1_l_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_l_5.TabIndex = 218
        '
        'txte_z2_l_5
        '
        Me.txte_z2_l_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_l_5.Location = New System.Drawing.Point(141, 49)
        Me.txte_z2_l_5.Name = "txte_z2_l_5"
        Me.txte_z2_l_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_l_5.TabIndex = 217
        '
        'txte_z3_l_5
        '
        Me.txte_z3_l_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_l_5.Location = New System.Drawing.Point(221, 49)
        Me.txte_z3_l_5.Name = "txte_z3_l_5"
        Me.txte_z3_l_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_l_5.TabIndex = 216
        '
        'txte_z4_l_5
        '
        Me.txte_z4_l_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_l_5.Location = New System.Drawing.Point(299, 49)
        Me.txte_z4_l_5.Name = "txte_z4_l_5"
        Me.txte_z4_l_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_l_5.TabIndex = 215
        '
        'txte_z5_l_5
        '
        Me.txte_z5_l_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_l_5.Location = New System.Drawing.Point(373, 49)
        Me.txte_z5_l_5.Name = "txte_z5_l_5"
        Me.txte_z5_l_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_l_5.TabIndex = 214
        '
        'Label58
        '
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(5, 301)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(65, 18)
        Me.Label58.TabIndex = 213
        Me.Label58.Text = "Position"
        Me.Label58.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Location = New System.Drawing.Point(375, 321)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(3, 18)
        Me.Panel5.TabIndex = 207
        '
        'Label59
        '
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(388, 325)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(23, 19)
        Me.Label59.TabIndex = 193
        Me.Label59.Text = "5"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.Black
        Me.Panel6.Location = New System.Drawing.Point(301, 321)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(3, 18)
        Me.Panel6.TabIndex = 206
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.Black
        Me.Panel7.Location = New System.Drawing.Point(375, 336)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(13, 3)
        Me.Panel7.TabIndex = 198
        '
        'Label60
        '
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(314, 325)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(23, 19)
        Me.Label60.TabIndex = 196
        Me.Label60.Text = "4"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.Black
        Me.Panel8.Location = New System.Drawing.Point(408, 336)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(13, 3)
        Me.Panel8.TabIndex = 204
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.Black
        Me.Panel9.Location = New System.Drawing.Point(225, 321)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(3, 18)
        Me.Panel9.TabIndex = 208
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.Black
        Me.Panel10.Location = New System.Drawing.Point(421, 321)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(3, 18)
        Me.Panel10.TabIndex = 210
        '
        'Panel11
        '
        Me.Panel11.BackColor = System.Drawing.Color.Black
        Me.Panel11.Location = New System.Drawing.Point(301, 336)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(13, 3)
        Me.Panel11.TabIndex = 199
        '
        'Label61
        '
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.Location = New System.Drawing.Point(238, 325)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(23, 19)
        Me.Label61.TabIndex = 194
        Me.Label61.Text = "3"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel12
        '
        Me.Panel12.BackColor = System.Drawing.Color.Black
        Me.Panel12.Location = New System.Drawing.Point(334, 336)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(13, 3)
        Me.Panel12.TabIndex = 201
        '
        'Panel13
        '
        Me.Panel13.BackColor = System.Drawing.Color.Black
        Me.Panel13.Location = New System.Drawing.Point(151, 321)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(3, 18)
        Me.Panel13.TabIndex = 205
        '
        'Panel14
        '
        Me.Panel14.BackColor = System.Drawing.Color.Black
        Me.Panel14.Location = New System.Drawing.Point(347, 321)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(3, 18)
        Me.Panel14.TabIndex = 209
        '
        'Panel15
        '
        Me.Panel15.BackColor = System.Drawing.Color.Black
        Me.Panel15.Location = New System.Drawing.Point(225, 336)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(13, 3)
        Me.Panel15.TabIndex = 197
        '
        'Label62
        '
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(164, 325)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(23, 19)
        Me.Label62.TabIndex = 195
        Me.Label62.Text = "2"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.Black
        Me.Panel16.Location = New System.Drawing.Point(258, 336)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(13, 3)
        Me.Panel16.TabIndex = 202
        '
        'Label63
        '
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(407, 301)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(35, 18)
        Me.Label63.TabIndex = 188
        Me.Label63.Text = "284"
        Me.Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Black
        Me.Panel17.Location = New System.Drawing.Point(271, 321)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(3, 18)
        Me.Panel17.TabIndex = 212
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Black
        Me.Panel18.Location = New System.Drawing.Point(151, 336)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(13, 3)
        Me.Panel18.TabIndex = 200
        '
        'Label64
        '
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(69, 301)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(25, 18)
        Me.Label64.TabIndex = 186
        Me.Label64.Text = "35"
        Me.Label64.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.Black
        Me.Panel19.Location = New System.Drawing.Point(184, 336)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(13, 3)
        Me.Panel19.TabIndex = 203
        '
        'txte_pos1_Inner
        '
        Me.txte_pos1_Inner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_pos1_Inner.Location = New System.Drawing.Point(98, 299)
        Me.txte_pos1_Inner.Name = "txte_pos1_Inner"
        Me.txte_pos1_Inner.ReadOnly = True
        Me.txte_pos1_Inner.Size = New System.Drawing.Size(67, 22)
        Me.txte_pos1_Inner.TabIndex = 185
        '
        'Panel20
        '
        Me.Panel20.BackColor = System.Drawing.Color.Black
        Me.Panel20.Location = New System.Drawing.Point(197, 321)
        Me.Panel20.Name = "Panel20"
        Me.Panel20.Size = New System.Drawing.Size(3, 18)
        Me.Panel20.TabIndex = 211
        '
        'txte_pos2_Inner
        '
        Me.txte_pos2_Inner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_pos2_Inner.Location = New System.Drawing.Point(177, 299)
        Me.txte_pos2_Inner.Name = "txte_pos2_Inner"
        Me.txte_pos2_Inner.ReadOnly = True
        Me.txte_pos2_Inner.Size = New System.Drawing.Size(67, 22)
        Me.txte_pos2_Inner.TabIndex = 184
        '
        'txte_pos3_Inner
        '
        Me.txte_pos3_Inner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_pos3_Inner.Location = New System.Drawing.Point(257, 299)
        Me.txte_pos3_Inner.Name = "txte_pos3_Inner"
        Me.txte_pos3_Inner.ReadOnly = True
        Me.txte_pos3_Inner.Size = New System.Drawing.Size(67, 22)
        Me.txte_pos3_Inner.TabIndex = 183
        '
        'txte_pos4_Inner
        '
        Me.txte_pos4_Inner.AcceptsReturn = True
        Me.txte_pos4_Inner.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_pos4_Inner.Location = New System.Drawing.Point(335, 299)
        Me.txte_pos4_Inner.Name = "txte_pos4_Inner"
        Me.txte_pos4_Inner.ReadOnly = True
        Me.txte_pos4_Inner.Size = New System.Drawing.Size(67, 22)
        Me.txte_pos4_Inner.TabIndex = 182
        '
        'Label65
        '
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(6, 241)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(55, 18)
        Me.Label65.TabIndex = 181
        Me.Label65.Text = "CH9 H%"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel37
        '
        Me.Panel37.BackColor = System.Drawing.Color.Black
        Me.Panel37.Location = New System.Drawing.Point(79, 321)
        Me.Panel37.Name = "Panel37"
        Me.Panel37.Size = New System.Drawing.Size(3, 18)
        Me.Panel37.TabIndex = 191
        '
        'txte_z1_h_9
        '
        Me.txte_z1_h_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_h_9.Location = New System.Drawing.Point(62, 239)
        Me.txte_z1_h_9.Name = "txte_z1_h_9"
        Me.txte_z1_h_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_h_9.TabIndex = 180
        '
        'txte_z2_h_9
        '
        Me.txte_z2_h_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_h_9.Location = New System.Drawing.Point(141, 239)
        Me.txte_z2_h_9.Name = "txte_z2_h_9"
        Me.txte_z2_h_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_h_9.TabIndex = 179
        '
        'txte_z3_h_9
        '
        Me.txte_z3_h_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_h_9.Location = New System.Drawing.Point(221, 239)
        Me.txte_z3_h_9.Name = "txte_z3_h_9"
        Me.txte_z3_h_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_h_9.TabIndex = 178
        '
        'txte_z4_h_9
        '
        Me.txte_z4_h_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_h_9.Location = New System.Drawing.Point(299, 239)
        Me.txte_z4_h_9.Name = "txte_z4_h_9"
        Me.txte_z4_h_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_h_9.TabIndex = 177
        '
        'txte_z5_h_9
        '
        Me.txte_z5_h_9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_h_9.Location = New System.Drawing.Point(373, 239)
        Me.txte_z5_h_9.Name = "txte_z5_h_9"
        Me.txte_z5_h_9.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_h_9.TabIndex = 176
        '
        'Label66
        '
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.Location = New System.Drawing.Point(6, 187)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(55, 18)
        Me.Label66.TabIndex = 175
        Me.Label66.Text = "CH8 H%"
        Me.Label66.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_h_8
        '
        Me.txte_z1_h_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_h_8.Location = New System.Drawing.Point(62, 185)
        Me.txte_z1_h_8.Name = "txte_z1_h_8"
        Me.txte_z1_h_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_h_8.TabIndex = 174
        '
        'txte_z2_h_8
        '
        Me.txte_z2_h_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_h_8.Location = New System.Drawing.Point(141, 185)
        Me.txte_z2_h_8.Name = "txte_z2_h_8"
        Me.txte_z2_h_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_h_8.TabIndex = 173
        '
        'txte_z3_h_8
        '
        Me.txte_z3_h_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_h_8.Location = New System.Drawing.Point(221, 185)
        Me.txte_z3_h_8.Name = "txte_z3_h_8"
        Me.txte_z3_h_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_h_8.TabIndex = 172
        '
        'Label67
        '
        Me.Label67.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(92, 325)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(23, 19)
        Me.Label67.TabIndex = 187
        Me.Label67.Text = "1"
        Me.Label67.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txte_z4_h_8
        '
        Me.txte_z4_h_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_h_8.Location = New System.Drawing.Point(299, 185)
        Me.txte_z4_h_8.Name = "txte_z4_h_8"
        Me.txte_z4_h_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_h_8.TabIndex = 171
        '
        'txte_z5_h_8
        '
        Me.txte_z5_h_8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_h_8.Location = New System.Drawing.Point(373, 185)
        Me.txte_z5_h_8.Name = "txte_z5_h_8"
        Me.txte_z5_h_8.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_h_8.TabIndex = 170
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(6, 132)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(55, 18)
        Me.Label68.TabIndex = 169
        Me.Label68.Text = "CH7 H%"
        Me.Label68.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_h_7
        '
        Me.txte_z1_h_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_h_7.Location = New System.Drawing.Point(62, 130)
        Me.txte_z1_h_7.Name = "txte_z1_h_7"
        Me.txte_z1_h_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_h_7.TabIndex = 168
        '
        'txte_z2_h_7
        '
        Me.txte_z2_h_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_h_7.Location = New System.Drawing.Point(141, 130)
        Me.txte_z2_h_7.Name = "txte_z2_h_7"
        Me.txte_z2_h_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_h_7.TabIndex = 167
        '
        'txte_z3_h_7
        '
        Me.txte_z3_h_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_h_7.Location = New System.Drawing.Point(221, 130)
        Me.txte_z3_h_7.Name = "txte_z3_h_7"
        Me.txte_z3_h_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_h_7.TabIndex = 166
        '
        'Panel38
        '
        Me.Panel38.BackColor = System.Drawing.Color.Black
        Me.Panel38.Location = New System.Drawing.Point(79, 336)
        Me.Panel38.Name = "Panel38"
        Me.Panel38.Size = New System.Drawing.Size(13, 3)
        Me.Panel38.TabIndex = 189
        '
        'txte_z4_h_7
        '
        Me.txte_z4_h_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_h_7.Location = New System.Drawing.Point(299, 130)
        Me.txte_z4_h_7.Name = "txte_z4_h_7"
        Me.txte_z4_h_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_h_7.TabIndex = 165
        '
        'txte_z5_h_7
        '
        Me.txte_z5_h_7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_h_7.Location = New System.Drawing.Point(373, 130)
        Me.txte_z5_h_7.Name = "txte_z5_h_7"
        Me.txte_z5_h_7.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_h_7.TabIndex = 164
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(6, 78)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(55, 18)
        Me.Label69.TabIndex = 163
        Me.Label69.Text = "CH6 H%"
        Me.Label69.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_h_6
        '
        Me.txte_z1_h_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_h_6.Location = New System.Drawing.Point(62, 76)
        Me.txte_z1_h_6.Name = "txte_z1_h_6"
        Me.txte_z1_h_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_h_6.TabIndex = 162
        '
        'Panel39
        '
        Me.Panel39.BackColor = System.Drawing.Color.Black
        Me.Panel39.Location = New System.Drawing.Point(112, 336)
        Me.Panel39.Name = "Panel39"
        Me.Panel39.Size = New System.Drawing.Size(13, 3)
        Me.Panel39.TabIndex = 190
        '
        'txte_z2_h_6
        '
        Me.txte_z2_h_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_h_6.Location = New System.Drawing.Point(141, 76)
        Me.txte_z2_h_6.Name = "txte_z2_h_6"
        Me.txte_z2_h_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_h_6.TabIndex = 161
        '
        'txte_z3_h_6
        '
        Me.txte_z3_h_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_h_6.Location = New System.Drawing.Point(221, 76)
        Me.txte_z3_h_6.Name = "txte_z3_h_6"
        Me.txte_z3_h_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_h_6.TabIndex = 160
        '
        'txte_z4_h_6
        '
        Me.txte_z4_h_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_h_6.Location = New System.Drawing.Point(299, 76)
        Me.txte_z4_h_6.Name = "txte_z4_h_6"
        Me.txte_z4_h_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_h_6.TabIndex = 159
        '
        'Panel40
        '
        Me.Panel40.BackColor = System.Drawing.Color.Black
        Me.Panel40.Location = New System.Drawing.Point(125, 321)
        Me.Panel40.Name = "Panel40"
        Me.Panel40.Size = New System.Drawing.Size(3, 18)
        Me.Panel40.TabIndex = 192
        '
        'txte_z5_h_6
        '
        Me.txte_z5_h_6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_h_6.Location = New System.Drawing.Point(373, 76)
        Me.txte_z5_h_6.Name = "txte_z5_h_6"
        Me.txte_z5_h_6.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_h_6.TabIndex = 158
        '
        'Label70
        '
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.Location = New System.Drawing.Point(6, 25)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(55, 18)
        Me.Label70.TabIndex = 157
        Me.Label70.Text = "CH5 H%"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txte_z1_h_5
        '
        Me.txte_z1_h_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z1_h_5.Location = New System.Drawing.Point(62, 23)
        Me.txte_z1_h_5.Name = "txte_z1_h_5"
        Me.txte_z1_h_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_z1_h_5.TabIndex = 156
        '
        'txte_z2_h_5
        '
        Me.txte_z2_h_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z2_h_5.Location = New System.Drawing.Point(141, 23)
        Me.txte_z2_h_5.Name = "txte_z2_h_5"
        Me.txte_z2_h_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_z2_h_5.TabIndex = 155
        '
        'txte_z3_h_5
        '
        Me.txte_z3_h_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z3_h_5.Location = New System.Drawing.Point(221, 23)
        Me.txte_z3_h_5.Name = "txte_z3_h_5"
        Me.txte_z3_h_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_z3_h_5.TabIndex = 154
        '
        'txte_z4_h_5
        '
        Me.txte_z4_h_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z4_h_5.Location = New System.Drawing.Point(299, 23)
        Me.txte_z4_h_5.Name = "txte_z4_h_5"
        Me.txte_z4_h_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_z4_h_5.TabIndex = 153
        '
        'txte_z5_h_5
        '
        Me.txte_z5_h_5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txte_z5_h_5.Location = New System.Drawing.Point(373, 23)
        Me.txte_z5_h_5.Name = "txte_z5_h_5"
        Me.txte_z5_h_5.Size = New System.Drawing.Size(67, 22)
        Me.txte_z5_h_5.TabIndex = 152
        '
        'Label71
        '
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.Location = New System.Drawing.Point(370, 6)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(70, 18)
        Me.Label71.TabIndex = 151
        Me.Label71.Text = "Zone 5"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label72.Location = New System.Drawing.Point(298, 6)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(70, 18)
        Me.Label72.TabIndex = 150
        Me.Label72.Text = "Zone 4"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label73
        '
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label73.Location = New System.Drawing.Point(216, 6)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(75, 18)
        Me.Label73.TabIndex = 149
        Me.Label73.Text = "Zone 3"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label74.Location = New System.Drawing.Point(140, 6)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(70, 18)
        Me.Label74.TabIndex = 148
        Me.Label74.Text = "Zone 2"
        Me.Label74.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label75.Location = New System.Drawing.Point(58, 6)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(75, 18)
        Me.Label75.TabIndex = 147
        Me.Label75.Text = "Zone 1"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lstJobEdit
        '
        Me.lstJobEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstJobEdit.FormattingEnabled = True
        Me.lstJobEdit.ItemHeight = 20
        Me.lstJobEdit.Location = New System.Drawing.Point(23, 30)
        Me.lstJobEdit.Name = "lstJobEdit"
        Me.lstJobEdit.ScrollAlwaysVisible = True
        Me.lstJobEdit.Size = New System.Drawing.Size(247, 364)
        Me.lstJobEdit.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.txtJobDescription)
        Me.TabPage2.Controls.Add(Me.Label1)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.txtJobNumber)
        Me.TabPage2.Controls.Add(Me.txtJobName)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(758, 416)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Create New Job"
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.LightSlateGray
        Me.TabPage5.Controls.Add(Me.lstJob_Delete)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(758, 416)
        Me.TabPage5.TabIndex = 4
        Me.TabPage5.Text = "Delete Existing Job"
        '
        'lstJob_Delete
        '
        Me.lstJob_Delete.BackColor = System.Drawing.Color.DarkRed
        Me.lstJob_Delete.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstJob_Delete.ForeColor = System.Drawing.Color.White
        Me.lstJob_Delete.FormattingEnabled = True
        Me.lstJob_Delete.ItemHeight = 20
        Me.lstJob_Delete.Location = New System.Drawing.Point(23, 30)
        Me.lstJob_Delete.Name = "lstJob_Delete"
        Me.lstJob_Delete.ScrollAlwaysVisible = True
        Me.lstJob_Delete.Size = New System.Drawing.Size(712, 364)
        Me.lstJob_Delete.TabIndex = 2
        '
        'job_display
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.LightSlateGray
        Me.ClientSize = New System.Drawing.Size(790, 542)
        Me.ControlBox = False
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Label30)
        Me.Controls.Add(Me.btnApply)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "job_display"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage6.ResumeLayout(False)
        Me.TabPage6.PerformLayout()
        Me.TabPage7.ResumeLayout(False)
        Me.TabPage7.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage4.PerformLayout()
        Me.TabPage8.ResumeLayout(False)
        Me.TabPage8.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.TabPage5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
