<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Alnolor_Checkout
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
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnTrackMode = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.Track0 = New System.Windows.Forms.Label()
        Me.Track1 = New System.Windows.Forms.Label()
        Me.Track3 = New System.Windows.Forms.Label()
        Me.Track2 = New System.Windows.Forms.Label()
        Me.Track4 = New System.Windows.Forms.Label()
        Me.Track9 = New System.Windows.Forms.Label()
        Me.Track8 = New System.Windows.Forms.Label()
        Me.Track7 = New System.Windows.Forms.Label()
        Me.Track6 = New System.Windows.Forms.Label()
        Me.Track5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.FunctionDisp = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Capacity9 = New System.Windows.Forms.Label()
        Me.Capacity8 = New System.Windows.Forms.Label()
        Me.Capacity7 = New System.Windows.Forms.Label()
        Me.Capacity6 = New System.Windows.Forms.Label()
        Me.Capacity5 = New System.Windows.Forms.Label()
        Me.Capacity4 = New System.Windows.Forms.Label()
        Me.Capacity3 = New System.Windows.Forms.Label()
        Me.Capacity2 = New System.Windows.Forms.Label()
        Me.Capacity1 = New System.Windows.Forms.Label()
        Me.Capacity0 = New System.Windows.Forms.Label()
        Me.btn_Stop = New System.Windows.Forms.Button()
        Me.btn_RS485 = New System.Windows.Forms.Button()
        Me.btn_UARTc = New System.Windows.Forms.Button()
        Me.btn_UARTd = New System.Windows.Forms.Button()
        Me.btnClearMem = New System.Windows.Forms.Button()
        Me.btnOutputsTest = New System.Windows.Forms.Button()
        Me.btnInputsTest = New System.Windows.Forms.Button()
        Me.gbInputs = New System.Windows.Forms.GroupBox()
        Me.btnIN1 = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnIN2 = New System.Windows.Forms.Button()
        Me.btnIN3 = New System.Windows.Forms.Button()
        Me.btnIN4 = New System.Windows.Forms.Button()
        Me.btnIN5 = New System.Windows.Forms.Button()
        Me.btnIN6 = New System.Windows.Forms.Button()
        Me.btnIN7 = New System.Windows.Forms.Button()
        Me.btnIN8 = New System.Windows.Forms.Button()
        Me.btnIN9 = New System.Windows.Forms.Button()
        Me.btnIN10 = New System.Windows.Forms.Button()
        Me.gbOutputs = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnOUT3 = New System.Windows.Forms.Button()
        Me.btnOUT2 = New System.Windows.Forms.Button()
        Me.btnOUT1 = New System.Windows.Forms.Button()
        Me.gbInputs.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbOutputs.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(231, 9)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(305, 22)
        Me.Label30.TabIndex = 2
        Me.Label30.Text = "Alnolor Integrated Systems Checkout"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(134, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "CH0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(190, 39)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(34, 16)
        Me.Label12.TabIndex = 19
        Me.Label12.Text = "CH1"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(301, 39)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 16)
        Me.Label13.TabIndex = 21
        Me.Label13.Text = "CH3"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(245, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(34, 16)
        Me.Label14.TabIndex = 20
        Me.Label14.Text = "CH2"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(524, 39)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(34, 16)
        Me.Label15.TabIndex = 25
        Me.Label15.Text = "CH7"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(468, 39)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(34, 16)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "CH6"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(413, 39)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(34, 16)
        Me.Label17.TabIndex = 23
        Me.Label17.Text = "CH5"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(357, 39)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(34, 16)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "CH4"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(636, 39)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 16)
        Me.Label19.TabIndex = 27
        Me.Label19.Text = "CH9"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(580, 39)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(34, 16)
        Me.Label20.TabIndex = 26
        Me.Label20.Text = "CH8"
        '
        'btnTrackMode
        '
        Me.btnTrackMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTrackMode.Location = New System.Drawing.Point(602, 306)
        Me.btnTrackMode.Name = "btnTrackMode"
        Me.btnTrackMode.Size = New System.Drawing.Size(127, 42)
        Me.btnTrackMode.TabIndex = 82
        Me.btnTrackMode.Text = "Enter Track Mode"
        Me.btnTrackMode.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExit.Location = New System.Drawing.Point(602, 462)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(160, 42)
        Me.btnExit.TabIndex = 83
        Me.btnExit.Text = "Exit Checkout"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'Track0
        '
        Me.Track0.BackColor = System.Drawing.Color.White
        Me.Track0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Track0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Track0.Location = New System.Drawing.Point(118, 102)
        Me.Track0.Name = "Track0"
        Me.Track0.Size = New System.Drawing.Size(50, 24)
        Me.Track0.TabIndex = 86
        Me.Track0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Track1
        '
        Me.Track1.BackColor = System.Drawing.Color.White
        Me.Track1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Track1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Track1.Location = New System.Drawing.Point(174, 102)
        Me.Track1.Name = "Track1"
        Me.Track1.Size = New System.Drawing.Size(50, 24)
        Me.Track1.TabIndex = 87
        Me.Track1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Track3
        '
        Me.Track3.BackColor = System.Drawing.Color.White
        Me.Track3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Track3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Track3.Location = New System.Drawing.Point(286, 102)
        Me.Track3.Name = "Track3"
        Me.Track3.Size = New System.Drawing.Size(50, 24)
        Me.Track3.TabIndex = 89
        Me.Track3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Track2
        '
        Me.Track2.BackColor = System.Drawing.Color.White
        Me.Track2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Track2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Track2.Location = New System.Drawing.Point(230, 102)
        Me.Track2.Name = "Track2"
        Me.Track2.Size = New System.Drawing.Size(50, 24)
        Me.Track2.TabIndex = 88
        Me.Track2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Track4
        '
        Me.Track4.BackColor = System.Drawing.Color.White
        Me.Track4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Track4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Track4.Location = New System.Drawing.Point(342, 102)
        Me.Track4.Name = "Track4"
        Me.Track4.Size = New System.Drawing.Size(50, 24)
        Me.Track4.TabIndex = 90
        Me.Track4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Track9
        '
        Me.Track9.BackColor = System.Drawing.Color.White
        Me.Track9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Track9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Track9.Location = New System.Drawing.Point(622, 102)
        Me.Track9.Name = "Track9"
        Me.Track9.Size = New System.Drawing.Size(50, 24)
        Me.Track9.TabIndex = 95
        Me.Track9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Track8
        '
        Me.Track8.BackColor = System.Drawing.Color.White
        Me.Track8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Track8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Track8.Location = New System.Drawing.Point(566, 102)
        Me.Track8.Name = "Track8"
        Me.Track8.Size = New System.Drawing.Size(50, 24)
        Me.Track8.TabIndex = 94
        Me.Track8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Track7
        '
        Me.Track7.BackColor = System.Drawing.Color.White
        Me.Track7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Track7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Track7.Location = New System.Drawing.Point(510, 102)
        Me.Track7.Name = "Track7"
        Me.Track7.Size = New System.Drawing.Size(50, 24)
        Me.Track7.TabIndex = 93
        Me.Track7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Track6
        '
        Me.Track6.BackColor = System.Drawing.Color.White
        Me.Track6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Track6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Track6.Location = New System.Drawing.Point(454, 102)
        Me.Track6.Name = "Track6"
        Me.Track6.Size = New System.Drawing.Size(50, 24)
        Me.Track6.TabIndex = 92
        Me.Track6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Track5
        '
        Me.Track5.BackColor = System.Drawing.Color.White
        Me.Track5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Track5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Track5.Location = New System.Drawing.Point(398, 102)
        Me.Track5.Name = "Track5"
        Me.Track5.Size = New System.Drawing.Size(50, 24)
        Me.Track5.TabIndex = 91
        Me.Track5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(9, 107)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 16)
        Me.Label4.TabIndex = 96
        Me.Label4.Text = "Track Values:"
        '
        'FunctionDisp
        '
        Me.FunctionDisp.BackColor = System.Drawing.Color.White
        Me.FunctionDisp.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.FunctionDisp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FunctionDisp.Location = New System.Drawing.Point(389, 314)
        Me.FunctionDisp.Name = "FunctionDisp"
        Me.FunctionDisp.Size = New System.Drawing.Size(50, 24)
        Me.FunctionDisp.TabIndex = 97
        Me.FunctionDisp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(273, 319)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(106, 16)
        Me.Label2.TabIndex = 99
        Me.Label2.Text = "Current Function:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(9, 72)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(64, 16)
        Me.Label9.TabIndex = 149
        Me.Label9.Text = "Capacity:"
        '
        'Capacity9
        '
        Me.Capacity9.BackColor = System.Drawing.Color.White
        Me.Capacity9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Capacity9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Capacity9.Location = New System.Drawing.Point(622, 67)
        Me.Capacity9.Name = "Capacity9"
        Me.Capacity9.Size = New System.Drawing.Size(50, 24)
        Me.Capacity9.TabIndex = 148
        Me.Capacity9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Capacity8
        '
        Me.Capacity8.BackColor = System.Drawing.Color.White
        Me.Capacity8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Capacity8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Capacity8.Location = New System.Drawing.Point(566, 67)
        Me.Capacity8.Name = "Capacity8"
        Me.Capacity8.Size = New System.Drawing.Size(50, 24)
        Me.Capacity8.TabIndex = 147
        Me.Capacity8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Capacity7
        '
        Me.Capacity7.BackColor = System.Drawing.Color.White
        Me.Capacity7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Capacity7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Capacity7.Location = New System.Drawing.Point(510, 67)
        Me.Capacity7.Name = "Capacity7"
        Me.Capacity7.Size = New System.Drawing.Size(50, 24)
        Me.Capacity7.TabIndex = 146
        Me.Capacity7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Capacity6
        '
        Me.Capacity6.BackColor = System.Drawing.Color.White
        Me.Capacity6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Capacity6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Capacity6.Location = New System.Drawing.Point(454, 67)
        Me.Capacity6.Name = "Capacity6"
        Me.Capacity6.Size = New System.Drawing.Size(50, 24)
        Me.Capacity6.TabIndex = 145
        Me.Capacity6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Capacity5
        '
        Me.Capacity5.BackColor = System.Drawing.Color.White
        Me.Capacity5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Capacity5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Capacity5.Location = New System.Drawing.Point(398, 67)
        Me.Capacity5.Name = "Capacity5"
        Me.Capacity5.Size = New System.Drawing.Size(50, 24)
        Me.Capacity5.TabIndex = 144
        Me.Capacity5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Capacity4
        '
        Me.Capacity4.BackColor = System.Drawing.Color.White
        Me.Capacity4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Capacity4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Capacity4.Location = New System.Drawing.Point(342, 67)
        Me.Capacity4.Name = "Capacity4"
        Me.Capacity4.Size = New System.Drawing.Size(50, 24)
        Me.Capacity4.TabIndex = 143
        Me.Capacity4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Capacity3
        '
        Me.Capacity3.BackColor = System.Drawing.Color.White
        Me.Capacity3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Capacity3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Capacity3.Location = New System.Drawing.Point(286, 67)
        Me.Capacity3.Name = "Capacity3"
        Me.Capacity3.Size = New System.Drawing.Size(50, 24)
        Me.Capacity3.TabIndex = 142
        Me.Capacity3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Capacity2
        '
        Me.Capacity2.BackColor = System.Drawing.Color.White
        Me.Capacity2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Capacity2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Capacity2.Location = New System.Drawing.Point(230, 67)
        Me.Capacity2.Name = "Capacity2"
        Me.Capacity2.Size = New System.Drawing.Size(50, 24)
        Me.Capacity2.TabIndex = 141
        Me.Capacity2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Capacity1
        '
        Me.Capacity1.BackColor = System.Drawing.Color.White
        Me.Capacity1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Capacity1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Capacity1.Location = New System.Drawing.Point(174, 67)
        Me.Capacity1.Name = "Capacity1"
        Me.Capacity1.Size = New System.Drawing.Size(50, 24)
        Me.Capacity1.TabIndex = 140
        Me.Capacity1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Capacity0
        '
        Me.Capacity0.BackColor = System.Drawing.Color.White
        Me.Capacity0.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Capacity0.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Capacity0.Location = New System.Drawing.Point(118, 67)
        Me.Capacity0.Name = "Capacity0"
        Me.Capacity0.Size = New System.Drawing.Size(50, 24)
        Me.Capacity0.TabIndex = 139
        Me.Capacity0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btn_Stop
        '
        Me.btn_Stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Stop.Location = New System.Drawing.Point(4, 359)
        Me.btn_Stop.Name = "btn_Stop"
        Me.btn_Stop.Size = New System.Drawing.Size(127, 42)
        Me.btn_Stop.TabIndex = 150
        Me.btn_Stop.Text = "Stop Test (0)"
        Me.btn_Stop.UseVisualStyleBackColor = True
        '
        'btn_RS485
        '
        Me.btn_RS485.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_RS485.Location = New System.Drawing.Point(143, 461)
        Me.btn_RS485.Name = "btn_RS485"
        Me.btn_RS485.Size = New System.Drawing.Size(127, 42)
        Me.btn_RS485.TabIndex = 153
        Me.btn_RS485.Text = "RS485-2 Port Test (9)"
        Me.btn_RS485.UseVisualStyleBackColor = True
        '
        'btn_UARTc
        '
        Me.btn_UARTc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_UARTc.Location = New System.Drawing.Point(143, 411)
        Me.btn_UARTc.Name = "btn_UARTc"
        Me.btn_UARTc.Size = New System.Drawing.Size(127, 42)
        Me.btn_UARTc.TabIndex = 152
        Me.btn_UARTc.Text = "UARTc Port Test (8)"
        Me.btn_UARTc.UseVisualStyleBackColor = True
        '
        'btn_UARTd
        '
        Me.btn_UARTd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_UARTd.Location = New System.Drawing.Point(143, 359)
        Me.btn_UARTd.Name = "btn_UARTd"
        Me.btn_UARTd.Size = New System.Drawing.Size(127, 42)
        Me.btn_UARTd.TabIndex = 151
        Me.btn_UARTd.Text = "UARTd Port Test (7)"
        Me.btn_UARTd.UseVisualStyleBackColor = True
        '
        'btnClearMem
        '
        Me.btnClearMem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearMem.Location = New System.Drawing.Point(4, 461)
        Me.btnClearMem.Name = "btnClearMem"
        Me.btnClearMem.Size = New System.Drawing.Size(127, 42)
        Me.btnClearMem.TabIndex = 154
        Me.btnClearMem.Text = "Clear Memory"
        Me.btnClearMem.UseVisualStyleBackColor = True
        '
        'btnOutputsTest
        '
        Me.btnOutputsTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOutputsTest.Location = New System.Drawing.Point(276, 411)
        Me.btnOutputsTest.Name = "btnOutputsTest"
        Me.btnOutputsTest.Size = New System.Drawing.Size(127, 42)
        Me.btnOutputsTest.TabIndex = 156
        Me.btnOutputsTest.Text = "Outputs Test (11)"
        Me.btnOutputsTest.UseVisualStyleBackColor = True
        '
        'btnInputsTest
        '
        Me.btnInputsTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInputsTest.Location = New System.Drawing.Point(276, 359)
        Me.btnInputsTest.Name = "btnInputsTest"
        Me.btnInputsTest.Size = New System.Drawing.Size(127, 42)
        Me.btnInputsTest.TabIndex = 155
        Me.btnInputsTest.Text = "Inputs Test (10)"
        Me.btnInputsTest.UseVisualStyleBackColor = True
        '
        'gbInputs
        '
        Me.gbInputs.Controls.Add(Me.TableLayoutPanel1)
        Me.gbInputs.Location = New System.Drawing.Point(13, 159)
        Me.gbInputs.Name = "gbInputs"
        Me.gbInputs.Size = New System.Drawing.Size(659, 58)
        Me.gbInputs.TabIndex = 157
        Me.gbInputs.TabStop = False
        Me.gbInputs.Text = "Inputs"
        '
        'btnIN1
        '
        Me.btnIN1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnIN1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnIN1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIN1.Location = New System.Drawing.Point(3, 3)
        Me.btnIN1.Name = "btnIN1"
        Me.btnIN1.Size = New System.Drawing.Size(59, 33)
        Me.btnIN1.TabIndex = 0
        Me.btnIN1.Text = "IN1"
        Me.btnIN1.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 10
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnIN10, 9, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnIN9, 8, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnIN8, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnIN7, 6, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnIN6, 5, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnIN5, 4, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnIN4, 3, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnIN3, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnIN2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnIN1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(653, 39)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'btnIN2
        '
        Me.btnIN2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnIN2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnIN2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIN2.Location = New System.Drawing.Point(68, 3)
        Me.btnIN2.Name = "btnIN2"
        Me.btnIN2.Size = New System.Drawing.Size(59, 33)
        Me.btnIN2.TabIndex = 1
        Me.btnIN2.Text = "IN2"
        Me.btnIN2.UseVisualStyleBackColor = False
        '
        'btnIN3
        '
        Me.btnIN3.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnIN3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnIN3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIN3.Location = New System.Drawing.Point(133, 3)
        Me.btnIN3.Name = "btnIN3"
        Me.btnIN3.Size = New System.Drawing.Size(59, 33)
        Me.btnIN3.TabIndex = 2
        Me.btnIN3.Text = "IN3"
        Me.btnIN3.UseVisualStyleBackColor = False
        '
        'btnIN4
        '
        Me.btnIN4.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnIN4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnIN4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIN4.Location = New System.Drawing.Point(198, 3)
        Me.btnIN4.Name = "btnIN4"
        Me.btnIN4.Size = New System.Drawing.Size(59, 33)
        Me.btnIN4.TabIndex = 3
        Me.btnIN4.Text = "IN4"
        Me.btnIN4.UseVisualStyleBackColor = False
        '
        'btnIN5
        '
        Me.btnIN5.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnIN5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnIN5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIN5.Location = New System.Drawing.Point(263, 3)
        Me.btnIN5.Name = "btnIN5"
        Me.btnIN5.Size = New System.Drawing.Size(59, 33)
        Me.btnIN5.TabIndex = 4
        Me.btnIN5.Text = "IN5"
        Me.btnIN5.UseVisualStyleBackColor = False
        '
        'btnIN6
        '
        Me.btnIN6.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnIN6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnIN6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIN6.Location = New System.Drawing.Point(328, 3)
        Me.btnIN6.Name = "btnIN6"
        Me.btnIN6.Size = New System.Drawing.Size(59, 33)
        Me.btnIN6.TabIndex = 5
        Me.btnIN6.Text = "IN6"
        Me.btnIN6.UseVisualStyleBackColor = False
        '
        'btnIN7
        '
        Me.btnIN7.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnIN7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnIN7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIN7.Location = New System.Drawing.Point(393, 3)
        Me.btnIN7.Name = "btnIN7"
        Me.btnIN7.Size = New System.Drawing.Size(59, 33)
        Me.btnIN7.TabIndex = 6
        Me.btnIN7.Text = "IN7"
        Me.btnIN7.UseVisualStyleBackColor = False
        '
        'btnIN8
        '
        Me.btnIN8.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnIN8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnIN8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIN8.Location = New System.Drawing.Point(458, 3)
        Me.btnIN8.Name = "btnIN8"
        Me.btnIN8.Size = New System.Drawing.Size(59, 33)
        Me.btnIN8.TabIndex = 7
        Me.btnIN8.Text = "IN8"
        Me.btnIN8.UseVisualStyleBackColor = False
        '
        'btnIN9
        '
        Me.btnIN9.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnIN9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnIN9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIN9.Location = New System.Drawing.Point(523, 3)
        Me.btnIN9.Name = "btnIN9"
        Me.btnIN9.Size = New System.Drawing.Size(59, 33)
        Me.btnIN9.TabIndex = 8
        Me.btnIN9.Text = "IN9"
        Me.btnIN9.UseVisualStyleBackColor = False
        '
        'btnIN10
        '
        Me.btnIN10.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnIN10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnIN10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnIN10.Location = New System.Drawing.Point(588, 3)
        Me.btnIN10.Name = "btnIN10"
        Me.btnIN10.Size = New System.Drawing.Size(62, 33)
        Me.btnIN10.TabIndex = 9
        Me.btnIN10.Text = "IN10"
        Me.btnIN10.UseVisualStyleBackColor = False
        '
        'gbOutputs
        '
        Me.gbOutputs.Controls.Add(Me.TableLayoutPanel2)
        Me.gbOutputs.Location = New System.Drawing.Point(13, 223)
        Me.gbOutputs.Name = "gbOutputs"
        Me.gbOutputs.Size = New System.Drawing.Size(202, 58)
        Me.gbOutputs.TabIndex = 158
        Me.gbOutputs.TabStop = False
        Me.gbOutputs.Text = "Outputs"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 3
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.33333!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.btnOUT3, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnOUT2, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnOUT1, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 16)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(196, 39)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'btnOUT3
        '
        Me.btnOUT3.BackColor = System.Drawing.SystemColors.Control
        Me.btnOUT3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOUT3.Location = New System.Drawing.Point(133, 3)
        Me.btnOUT3.Name = "btnOUT3"
        Me.btnOUT3.Size = New System.Drawing.Size(60, 33)
        Me.btnOUT3.TabIndex = 2
        Me.btnOUT3.Text = "RL3"
        Me.btnOUT3.UseVisualStyleBackColor = False
        '
        'btnOUT2
        '
        Me.btnOUT2.BackColor = System.Drawing.SystemColors.Control
        Me.btnOUT2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOUT2.Location = New System.Drawing.Point(68, 3)
        Me.btnOUT2.Name = "btnOUT2"
        Me.btnOUT2.Size = New System.Drawing.Size(59, 33)
        Me.btnOUT2.TabIndex = 1
        Me.btnOUT2.Text = "RL2"
        Me.btnOUT2.UseVisualStyleBackColor = False
        '
        'btnOUT1
        '
        Me.btnOUT1.BackColor = System.Drawing.SystemColors.Control
        Me.btnOUT1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnOUT1.Location = New System.Drawing.Point(3, 3)
        Me.btnOUT1.Name = "btnOUT1"
        Me.btnOUT1.Size = New System.Drawing.Size(59, 33)
        Me.btnOUT1.TabIndex = 0
        Me.btnOUT1.Text = "RL1"
        Me.btnOUT1.UseVisualStyleBackColor = False
        '
        'Alnolor_Checkout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(780, 532)
        Me.ControlBox = False
        Me.Controls.Add(Me.gbOutputs)
        Me.Controls.Add(Me.gbInputs)
        Me.Controls.Add(Me.btnOutputsTest)
        Me.Controls.Add(Me.btnInputsTest)
        Me.Controls.Add(Me.btnClearMem)
        Me.Controls.Add(Me.btn_RS485)
        Me.Controls.Add(Me.btn_UARTc)
        Me.Controls.Add(Me.btn_UARTd)
        Me.Controls.Add(Me.btn_Stop)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Capacity9)
        Me.Controls.Add(Me.Capacity8)
        Me.Controls.Add(Me.Capacity7)
        Me.Controls.Add(Me.Capacity6)
        Me.Controls.Add(Me.Capacity5)
        Me.Controls.Add(Me.Capacity4)
        Me.Controls.Add(Me.Capacity3)
        Me.Controls.Add(Me.Capacity2)
        Me.Controls.Add(Me.Capacity1)
        Me.Controls.Add(Me.Capacity0)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.FunctionDisp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Track9)
        Me.Controls.Add(Me.Track8)
        Me.Controls.Add(Me.Track7)
        Me.Controls.Add(Me.Track6)
        Me.Controls.Add(Me.Track5)
        Me.Controls.Add(Me.Track4)
        Me.Controls.Add(Me.Track3)
        Me.Controls.Add(Me.Track2)
        Me.Controls.Add(Me.Track1)
        Me.Controls.Add(Me.Track0)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.btnTrackMode)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label30)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Alnolor_Checkout"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.gbInputs.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.gbOutputs.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnTrackMode As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents Track0 As System.Windows.Forms.Label
    Friend WithEvents Track1 As System.Windows.Forms.Label
    Friend WithEvents Track3 As System.Windows.Forms.Label
    Friend WithEvents Track2 As System.Windows.Forms.Label
    Friend WithEvents Track4 As System.Windows.Forms.Label
    Friend WithEvents Track9 As System.Windows.Forms.Label
    Friend WithEvents Track8 As System.Windows.Forms.Label
    Friend WithEvents Track7 As System.Windows.Forms.Label
    Friend WithEvents Track6 As System.Windows.Forms.Label
    Friend WithEvents Track5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents FunctionDisp As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Capacity9 As System.Windows.Forms.Label
    Friend WithEvents Capacity8 As System.Windows.Forms.Label
    Friend WithEvents Capacity7 As System.Windows.Forms.Label
    Friend WithEvents Capacity6 As System.Windows.Forms.Label
    Friend WithEvents Capacity5 As System.Windows.Forms.Label
    Friend WithEvents Capacity4 As System.Windows.Forms.Label
    Friend WithEvents Capacity3 As System.Windows.Forms.Label
    Friend WithEvents Capacity2 As System.Windows.Forms.Label
    Friend WithEvents Capacity1 As System.Windows.Forms.Label
    Friend WithEvents Capacity0 As System.Windows.Forms.Label
    Friend WithEvents btn_Stop As System.Windows.Forms.Button
    Friend WithEvents btn_RS485 As System.Windows.Forms.Button
    Friend WithEvents btn_UARTc As System.Windows.Forms.Button
    Friend WithEvents btn_UARTd As System.Windows.Forms.Button
    Friend WithEvents btnClearMem As System.Windows.Forms.Button
    Friend WithEvents btnOutputsTest As System.Windows.Forms.Button
    Friend WithEvents btnInputsTest As System.Windows.Forms.Button
    Friend WithEvents gbInputs As System.Windows.Forms.GroupBox
    Friend WithEvents btnIN1 As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnIN10 As System.Windows.Forms.Button
    Friend WithEvents btnIN9 As System.Windows.Forms.Button
    Friend WithEvents btnIN8 As System.Windows.Forms.Button
    Friend WithEvents btnIN7 As System.Windows.Forms.Button
    Friend WithEvents btnIN6 As System.Windows.Forms.Button
    Friend WithEvents btnIN5 As System.Windows.Forms.Button
    Friend WithEvents btnIN4 As System.Windows.Forms.Button
    Friend WithEvents btnIN3 As System.Windows.Forms.Button
    Friend WithEvents btnIN2 As System.Windows.Forms.Button
    Friend WithEvents gbOutputs As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnOUT3 As System.Windows.Forms.Button
    Friend WithEvents btnOUT2 As System.Windows.Forms.Button
    Friend WithEvents btnOUT1 As System.Windows.Forms.Button
End Class
