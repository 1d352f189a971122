<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AlphaPad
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
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtEntry = New System.Windows.Forms.TextBox()
        Me.btn1 = New System.Windows.Forms.Button()
        Me.btn2 = New System.Windows.Forms.Button()
        Me.btn3 = New System.Windows.Forms.Button()
        Me.btn4 = New System.Windows.Forms.Button()
        Me.btn5 = New System.Windows.Forms.Button()
        Me.btn6 = New System.Windows.Forms.Button()
        Me.btn7 = New System.Windows.Forms.Button()
        Me.btn8 = New System.Windows.Forms.Button()
        Me.btn9 = New System.Windows.Forms.Button()
        Me.btn0 = New System.Windows.Forms.Button()
        Me.btnDash = New System.Windows.Forms.Button()
        Me.btnQ = New System.Windows.Forms.Button()
        Me.btnW = New System.Windows.Forms.Button()
        Me.btnE = New System.Windows.Forms.Button()
        Me.btnR = New System.Windows.Forms.Button()
        Me.btnT = New System.Windows.Forms.Button()
        Me.btnY = New System.Windows.Forms.Button()
        Me.btnU = New System.Windows.Forms.Button()
        Me.btnI = New System.Windows.Forms.Button()
        Me.btnO = New System.Windows.Forms.Button()
        Me.btnP = New System.Windows.Forms.Button()
        Me.btnBackslash = New System.Windows.Forms.Button()
        Me.btnA = New System.Windows.Forms.Button()
        Me.btnS = New System.Windows.Forms.Button()
        Me.btnD = New System.Windows.Forms.Button()
        Me.btnF = New System.Windows.Forms.Button()
        Me.btnG = New System.Windows.Forms.Button()
        Me.btnH = New System.Windows.Forms.Button()
        Me.btnJ = New System.Windows.Forms.Button()
        Me.btnK = New System.Windows.Forms.Button()
        Me.btnL = New System.Windows.Forms.Button()
        Me.btnColon = New System.Windows.Forms.Button()
        Me.btnUnderscore = New System.Windows.Forms.Button()
        Me.btnZ = New System.Windows.Forms.Button()
        Me.btnX = New System.Windows.Forms.Button()
        Me.btnC = New System.Windows.Forms.Button()
        Me.btnV = New System.Windows.Forms.Button()
        Me.btnB = New System.Windows.Forms.Button()
        Me.btnN = New System.Windows.Forms.Button()
        Me.btnM = New System.Windows.Forms.Button()
        Me.btnComma = New System.Windows.Forms.Button()
        Me.btnDot = New System.Windows.Forms.Button()
        Me.btnSlash = New System.Windows.Forms.Button()
        Me.btnBackspace = New System.Windows.Forms.Button()
        Me.btnClr = New System.Windows.Forms.Button()
        Me.btnEnter = New System.Windows.Forms.Button()
        Me.btnCaps = New System.Windows.Forms.Button()
        Me.btnSpace = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'txtEntry
        '
        Me.txtEntry.BackColor = System.Drawing.Color.White
        Me.txtEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEntry.Location = New System.Drawing.Point(12, 9)
        Me.txtEntry.Name = "txtEntry"
        Me.txtEntry.Size = New System.Drawing.Size(1000, 35)
        Me.txtEntry.TabIndex = 0
        '
        'btn1
        '
        Me.btn1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn1.Location = New System.Drawing.Point(12, 56)
        Me.btn1.Name = "btn1"
        Me.btn1.Size = New System.Drawing.Size(70, 70)
        Me.btn1.TabIndex = 1
        Me.btn1.Text = "1"
        Me.btn1.UseVisualStyleBackColor = True
        '
        'btn2
        '
        Me.btn2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn2.Location = New System.Drawing.Point(88, 56)
        Me.btn2.Name = "btn2"
        Me.btn2.Size = New System.Drawing.Size(70, 70)
        Me.btn2.TabIndex = 2
        Me.btn2.Text = "2"
        Me.btn2.UseVisualStyleBackColor = True
        '
        'btn3
        '
        Me.btn3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn3.Location = New System.Drawing.Point(164, 56)
        Me.btn3.Name = "btn3"
        Me.btn3.Size = New System.Drawing.Size(70, 70)
        Me.btn3.TabIndex = 3
        Me.btn3.Text = "3"
        Me.btn3.UseVisualStyleBackColor = True
        '
        'btn4
        '
        Me.btn4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn4.Location = New System.Drawing.Point(240, 56)
        Me.btn4.Name = "btn4"
        Me.btn4.Size = New System.Drawing.Size(70, 70)
        Me.btn4.TabIndex = 4
        Me.btn4.Text = "4"
        Me.btn4.UseVisualStyleBackColor = True
        '
        'btn5
        '
        Me.btn5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn5.Location = New System.Drawing.Point(316, 56)
        Me.btn5.Name = "btn5"
        Me.btn5.Size = New System.Drawing.Size(70, 70)
        Me.btn5.TabIndex = 5
        Me.btn5.Text = "5"
        Me.btn5.UseVisualStyleBackColor = True
        '
        'btn6
        '
        Me.btn6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn6.Location = New System.Drawing.Point(392, 56)
        Me.btn6.Name = "btn6"
        Me.btn6.Size = New System.Drawing.Size(70, 70)
        Me.btn6.TabIndex = 6
        Me.btn6.Text = "6"
        Me.btn6.UseVisualStyleBackColor = True
        '
        'btn7
        '
        Me.btn7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn7.Location = New System.Drawing.Point(468, 56)
        Me.btn7.Name = "btn7"
        Me.btn7.Size = New System.Drawing.Size(70, 70)
        Me.btn7.TabIndex = 7
        Me.btn7.Text = "7"
        Me.btn7.UseVisualStyleBackColor = True
        '
        'btn8
        '
        Me.btn8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn8.Location = New System.Drawing.Point(544, 56)
        Me.btn8.Name = "btn8"
        Me.btn8.Size = New System.Drawing.Size(70, 70)
        Me.btn8.TabIndex = 8
        Me.btn8.Text = "8"
        Me.btn8.UseVisualStyleBackColor = True
        '
        'btn9
        '
        Me.btn9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn9.Location = New System.Drawing.Point(620, 56)
        Me.btn9.Name = "btn9"
        Me.btn9.Size = New System.Drawing.Size(70, 70)
        Me.btn9.TabIndex = 9
        Me.btn9.Text = "9"
        Me.btn9.UseVisualStyleBackColor = True
        '
        'btn0
        '
        Me.btn0.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn0.Location = New System.Drawing.Point(696, 56)
        Me.btn0.Name = "btn0"
        Me.btn0.Size = New System.Drawing.Size(70, 70)
        Me.btn0.TabIndex = 10
        Me.btn0.Text = "0"
        Me.btn0.UseVisualStyleBackColor = True
        '
        'btnDash
        '
        Me.btnDash.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDash.Location = New System.Drawing.Point(772, 56)
        Me.btnDash.Name = "btnDash"
        Me.btnDash.Size = New System.Drawing.Size(70, 70)
        Me.btnDash.TabIndex = 11
        Me.btnDash.Text = "-"
        Me.btnDash.UseVisualStyleBackColor = True
        '
        'btnQ
        '
        Me.btnQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnQ.Location = New System.Drawing.Point(12, 132)
        Me.btnQ.Name = "btnQ"
        Me.btnQ.Size = New System.Drawing.Size(70, 70)
        Me.btnQ.TabIndex = 12
        Me.btnQ.Text = "q"
        Me.btnQ.UseVisualStyleBackColor = True
        '
        'btnW
        '
        Me.btnW.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnW.Location = New System.Drawing.Point(88, 132)
        Me.btnW.Name = "btnW"
        Me.btnW.Size = New System.Drawing.Size(70, 70)
        Me.btnW.TabIndex = 13
        Me.btnW.Text = "w"
        Me.btnW.UseVisualStyleBackColor = True
        '
        'btnE
        '
        Me.btnE.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnE.Location = New System.Drawing.Point(164, 132)
        Me.btnE.Name = "btnE"
        Me.btnE.Size = New System.Drawing.Size(70, 70)
        Me.btnE.TabIndex = 14
        Me.btnE.Text = "e"
        Me.btnE.UseVisualStyleBackColor = True
        '
        'btnR
        '
        Me.btnR.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnR.Location = New System.Drawing.Point(240, 132)
        Me.btnR.Name = "btnR"
        Me.btnR.Size = New System.Drawing.Size(70, 70)
        Me.btnR.TabIndex = 15
        Me.btnR.Text = "r"
        Me.btnR.UseVisualStyleBackColor = True
        '
        'btnT
        '
        Me.btnT.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnT.Location = New System.Drawing.Point(316, 132)
        Me.btnT.Name = "btnT"
        Me.btnT.Size = New System.Drawing.Size(70, 70)
        Me.btnT.TabIndex = 16
        Me.btnT.Text = "t"
        Me.btnT.UseVisualStyleBackColor = True
        '
        'btnY
        '
        Me.btnY.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnY.Location = New System.Drawing.Point(392, 132)
        Me.btnY.Name = "btnY"
        Me.btnY.Size = New System.Drawing.Size(70, 70)
        Me.btnY.TabIndex = 17
        Me.btnY.Text = "y"
        Me.btnY.UseVisualStyleBackColor = True
        '
        'btnU
        '
        Me.btnU.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnU.Location = New System.Drawing.Point(468, 132)
        Me.btnU.Name = "btnU"
        Me.btnU.Size = New System.Drawing.Size(70, 70)
        Me.btnU.TabIndex = 18
        Me.btnU.Text = "u"
        Me.btnU.UseVisualStyleBackColor = True
        '
        'btnI
        '
        Me.btnI.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnI.Location = New System.Drawing.Point(544, 132)
        Me.btnI.Name = "btnI"
        Me.btnI.Size = New System.Drawing.Size(70, 70)
        Me.btnI.TabIndex = 19
        Me.btnI.Text = "i"
        Me.btnI.UseVisualStyleBackColor = True
        '
        'btnO
        '
        Me.btnO.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnO.Location = New System.Drawing.Point(620, 132)
        Me.btnO.Name = "btnO"
        Me.btnO.Size = New System.Drawing.Size(70, 70)
        Me.btnO.TabIndex = 20
        Me.btnO.Text = "o"
        Me.btnO.UseVisualStyleBackColor = True
        '
        'btnP
        '
        Me.btnP.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnP.Location = New System.Drawing.Point(696, 132)
        Me.btnP.Name = "btnP"
        Me.btnP.Size = New System.Drawing.Size(70, 70)
        Me.btnP.TabIndex = 21
        Me.btnP.Text = "p"
        Me.btnP.UseVisualStyleBackColor = True
        '
        'btnBackslash
        '
        Me.btnBackslash.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackslash.Location = New System.Drawing.Point(772, 132)
        Me.btnBackslash.Name = "btnBackslash"
        Me.btnBackslash.Size = New System.Drawing.Size(70, 70)
        Me.btnBackslash.TabIndex = 22
        Me.btnBackslash.Text = "\"
        Me.btnBackslash.UseVisualStyleBackColor = True
        '
        'btnA
        '
        Me.btnA.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnA.Location = New System.Drawing.Point(12, 208)
        Me.btnA.Name = "btnA"
        Me.btnA.Size = New System.Drawing.Size(70, 70)
        Me.btnA.TabIndex = 23
        Me.btnA.Text = "a"
        Me.btnA.UseVisualStyleBackColor = True
        '
        'btnS
        '
        Me.btnS.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnS.Location = New System.Drawing.Point(88, 208)
        Me.btnS.Name = "btnS"
        Me.btnS.Size = New System.Drawing.Size(70, 70)
        Me.btnS.TabIndex = 24
        Me.btnS.Text = "s"
        Me.btnS.UseVisualStyleBackColor = True
        '
        'btnD
        '
        Me.btnD.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnD.Location = New System.Drawing.Point(164, 208)
        Me.btnD.Name = "btnD"
        Me.btnD.Size = New System.Drawing.Size(70, 70)
        Me.btnD.TabIndex = 25
        Me.btnD.Text = "d"
        Me.btnD.UseVisualStyleBackColor = True
        '
        'btnF
        '
        Me.btnF.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnF.Location = New System.Drawing.Point(240, 208)
        Me.btnF.Name = "btnF"
        Me.btnF.Size = New System.Drawing.Size(70, 70)
        Me.btnF.TabIndex = 26
        Me.btnF.Text = "f"
        Me.btnF.UseVisualStyleBackColor = True
        '
        'btnG
        '
        Me.btnG.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnG.Location = New System.Drawing.Point(316, 208)
        Me.btnG.Name = "btnG"
        Me.btnG.Size = New System.Drawing.Size(70, 70)
        Me.btnG.TabIndex = 27
        Me.btnG.Text = "g"
        Me.btnG.UseVisualStyleBackColor = True
        '
        'btnH
        '
        Me.btnH.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnH.Location = New System.Drawing.Point(392, 208)
        Me.btnH.Name = "btnH"
        Me.btnH.Size = New System.Drawing.Size(70, 70)
        Me.btnH.TabIndex = 28
        Me.btnH.Text = "h"
        Me.btnH.UseVisualStyleBackColor = True
        '
        'btnJ
        '
        Me.btnJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnJ.Location = New System.Drawing.Point(468, 208)
        Me.btnJ.Name = "btnJ"
        Me.btnJ.Size = New System.Drawing.Size(70, 70)
        Me.btnJ.TabIndex = 29
        Me.btnJ.Text = "j"
        Me.btnJ.UseVisualStyleBackColor = True
        '
        'btnK
        '
        Me.btnK.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnK.Location = New System.Drawing.Point(544, 208)
        Me.btnK.Name = "btnK"
        Me.btnK.Size = New System.Drawing.Size(70, 70)
        Me.btnK.TabIndex = 30
        Me.btnK.Text = "k"
        Me.btnK.UseVisualStyleBackColor = True
        '
        'btnL
        '
        Me.btnL.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnL.Location = New System.Drawing.Point(620, 208)
        Me.btnL.Name = "btnL"
        Me.btnL.Size = New System.Drawing.Size(70, 70)
        Me.btnL.TabIndex = 31
        Me.btnL.Text = "l"
        Me.btnL.UseVisualStyleBackColor = True
        '
        'btnColon
        '
        Me.btnColon.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnColon.Location = New System.Drawing.Point(696, 208)
        Me.btnColon.Name = "btnColon"
        Me.btnColon.Size = New System.Drawing.Size(70, 70)
        Me.btnColon.TabIndex = 32
        Me.btnColon.Text = ":"
        Me.btnColon.UseVisualStyleBackColor = True
        '
        'btnUnderscore
        '
        Me.btnUnderscore.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnUnderscore.Location = New System.Drawing.Point(772, 208)
        Me.btnUnderscore.Name = "btnUnderscore"
        Me.btnUnderscore.Size = New System.Drawing.Size(70, 70)
        Me.btnUnderscore.TabIndex = 33
        Me.btnUnderscore.Text = "_"
        Me.btnUnderscore.UseVisualStyleBackColor = True
        '
        'btnZ
        '
        Me.btnZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnZ.Location = New System.Drawing.Point(50, 284)
        Me.btnZ.Name = "btnZ"
        Me.btnZ.Size = New System.Drawing.Size(70, 70)
        Me.btnZ.TabIndex = 34
        Me.btnZ.Text = "z"
        Me.btnZ.UseVisualStyleBackColor = True
        '
        'btnX
        '
        Me.btnX.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnX.Location = New System.Drawing.Point(126, 284)
        Me.btnX.Name = "btnX"
        Me.btnX.Size = New System.Drawing.Size(70, 70)
        Me.btnX.TabIndex = 35
        Me.btnX.Text = "x"
        Me.btnX.UseVisualStyleBackColor = True
        '
        'btnC
        '
        Me.btnC.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnC.Location = New System.Drawing.Point(202, 284)
        Me.btnC.Name = "btnC"
        Me.btnC.Size = New System.Drawing.Size(70, 70)
        Me.btnC.TabIndex = 36
        Me.btnC.Text = "c"
        Me.btnC.UseVisualStyleBackColor = True
        '
        'btnV
        '
        Me.btnV.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnV.Location = New System.Drawing.Point(278, 284)
        Me.btnV.Name = "btnV"
        Me.btnV.Size = New System.Drawing.Size(70, 70)
        Me.btnV.TabIndex = 37
        Me.btnV.Text = "v"
        Me.btnV.UseVisualStyleBackColor = True
        '
        'btnB
        '
        Me.btnB.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnB.Location = New System.Drawing.Point(354, 284)
        Me.btnB.Name = "btnB"
        Me.btnB.Size = New System.Drawing.Size(70, 70)
        Me.btnB.TabIndex = 38
        Me.btnB.Text = "b"
        Me.btnB.UseVisualStyleBackColor = True
        '
        'btnN
        '
        Me.btnN.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnN.Location = New System.Drawing.Point(430, 284)
        Me.btnN.Name = "btnN"
        Me.btnN.Size = New System.Drawing.Size(70, 70)
        Me.btnN.TabIndex = 39
        Me.btnN.Text = "n"
        Me.btnN.UseVisualStyleBackColor = True
        '
        'btnM
        '
        Me.btnM.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnM.Location = New System.Drawing.Point(506, 284)
        Me.btnM.Name = "btnM"
        Me.btnM.Size = New System.Drawing.Size(70, 70)
        Me.btnM.TabIndex = 40
        Me.btnM.Text = "m"
        Me.btnM.UseVisualStyleBackColor = True
        '
        'btnComma
        '
        Me.btnComma.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnComma.Location = New System.Drawing.Point(582, 284)
        Me.btnComma.Name = "btnComma"
        Me.btnComma.Size = New System.Drawing.Size(70, 70)
        Me.btnComma.TabIndex = 41
        Me.btnComma.Text = ","
        Me.btnComma.UseVisualStyleBackColor = True
        '
        'btnDot
        '
        Me.btnDot.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDot.Location = New System.Drawing.Point(658, 284)
        Me.btnDot.Name = "btnDot"
        Me.btnDot.Size = New System.Drawing.Size(70, 70)
        Me.btnDot.TabIndex = 42
        Me.btnDot.Text = "."
        Me.btnDot.UseVisualStyleBackColor = True
        '
        'btnSlash
        '
        Me.btnSlash.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSlash.Location = New System.Drawing.Point(734, 284)
        Me.btnSlash.Name = "btnSlash"
        Me.btnSlash.Size = New System.Drawing.Size(70, 70)
        Me.btnSlash.TabIndex = 43
        Me.btnSlash.Text = "/"
        Me.btnSlash.UseVisualStyleBackColor = True
        '
        'btnBackspace
        '
        Me.btnBackspace.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBackspace.Location = New System.Drawing.Point(848, 56)
        Me.btnBackspace.Name = "btnBackspace"
        Me.btnBackspace.Size = New System.Drawing.Size(164, 70)
        Me.btnBackspace.TabIndex = 44
        Me.btnBackspace.Text = "Backspace"
        Me.btnBackspace.UseVisualStyleBackColor = True
        '
        'btnClr
        '
        Me.btnClr.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClr.Location = New System.Drawing.Point(848, 132)
        Me.btnClr.Name = "btnClr"
        Me.btnClr.Size = New System.Drawing.Size(164, 70)
        Me.btnClr.TabIndex = 45
        Me.btnClr.Text = "Clear"
        Me.btnClr.UseVisualStyleBackColor = True
        '
        'btnEnter
        '
        Me.btnEnter.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEnter.Location = New System.Drawing.Point(848, 208)
        Me.btnEnter.Name = "btnEnter"
        Me.btnEnter.Size = New System.Drawing.Size(164, 222)
        Me.btnEnter.TabIndex = 46
        Me.btnEnter.Text = "Enter"
        Me.btnEnter.UseVisualStyleBackColor = True
        '
        'btnCaps
        '
        Me.btnCaps.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCaps.Location = New System.Drawing.Point(12, 360)
        Me.btnCaps.Name = "btnCaps"
        Me.btnCaps.Size = New System.Drawing.Size(146, 70)
        Me.btnCaps.TabIndex = 47
        Me.btnCaps.Text = "Caps"
        Me.btnCaps.UseVisualStyleBackColor = True
        '
        'btnSpace
        '
        Me.btnSpace.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSpace.Location = New System.Drawing.Point(164, 360)
        Me.btnSpace.Name = "btnSpace"
        Me.btnSpace.Size = New System.Drawing.Size(678, 70)
        Me.btnSpace.TabIndex = 48
        Me.btnSpace.Text = "Space"
        Me.btnSpace.UseVisualStyleBackColor = True
        '
        'AlphaPad
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1024, 445)
        Me.Controls.Add(Me.txtEntry)
        Me.Controls.Add(Me.btn1)
        Me.Controls.Add(Me.btn2)
        Me.Controls.Add(Me.btn3)
        Me.Controls.Add(Me.btn4)
        Me.Controls.Add(Me.btn5)
        Me.Controls.Add(Me.btn6)
        Me.Controls.Add(Me.btn7)
        Me.Controls.Add(Me.btn8)
        Me.Controls.Add(Me.btn9)
        Me.Controls.Add(Me.btn0)
        Me.Controls.Add(Me.btnDash)
        Me.Controls.Add(Me.btnQ)
        Me.Controls.Add(Me.btnW)
        Me.Controls.Add(Me.btnE)
        Me.Controls.Add(Me.btnR)
        Me.Controls.Add(Me.btnT)
        Me.Controls.Add(Me.btnY)
        Me.Controls.Add(Me.btnU)
        Me.Controls.Add(Me.btnI)
        Me.Controls.Add(Me.btnO)
        Me.Controls.Add(Me.btnP)
        Me.Controls.Add(Me.btnBackslash)
        Me.Controls.Add(Me.btnA)
        Me.Controls.Add(Me.btnS)
        Me.Controls.Add(Me.btnD)
        Me.Controls.Add(Me.btnF)
        Me.Controls.Add(Me.btnG)
        Me.Controls.Add(Me.btnH)
        Me.Controls.Add(Me.btnJ)
        Me.Controls.Add(Me.btnK)
        Me.Controls.Add(Me.btnL)
        Me.Controls.Add(Me.btnColon)
        Me.Controls.Add(Me.btnUnderscore)
        Me.Controls.Add(Me.btnZ)
        Me.Controls.Add(Me.btnX)
        Me.Controls.Add(Me.btnC)
        Me.Controls.Add(Me.btnV)
        Me.Controls.Add(Me.btnB)
        Me.Controls.Add(Me.btnN)
        Me.Controls.Add(Me.btnM)
        Me.Controls.Add(Me.btnComma)
        Me.Controls.Add(Me.btnDot)
        Me.Controls.Add(Me.btnSlash)
        Me.Controls.Add(Me.btnBackspace)
        Me.Controls.Add(Me.btnClr)
        Me.Controls.Add(Me.btnEnter)
        Me.Controls.Add(Me.btnCaps)
        Me.Controls.Add(Me.btnSpace)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AlphaPad"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtEntry As System.Windows.Forms.TextBox
    Friend WithEvents btn1 As System.Windows.Forms.Button
    Friend WithEvents btn2 As System.Windows.Forms.Button
    Friend WithEvents btn3 As System.Windows.Forms.Button
    Friend WithEvents btn4 As System.Windows.Forms.Button
    Friend WithEvents btn5 As System.Windows.Forms.Button
    Friend WithEvents btn6 As System.Windows.Forms.Button
    Friend WithEvents btn7 As System.Windows.Forms.Button
    Friend WithEvents btn8 As System.Windows.Forms.Button
    Friend WithEvents btn9 As System.Windows.Forms.Button
    Friend WithEvents btn0 As System.Windows.Forms.Button
    Friend WithEvents btnDash As System.Windows.Forms.Button
    Friend WithEvents btnQ As System.Windows.Forms.Button
    Friend WithEvents btnW As System.Windows.Forms.Button
    Friend WithEvents btnE As System.Windows.Forms.Button
    Friend WithEvents btnR As System.Windows.Forms.Button
    Friend WithEvents btnT As System.Windows.Forms.Button
    Friend WithEvents btnY As System.Windows.Forms.Button
    Friend WithEvents btnU As System.Windows.Forms.Button
    Friend WithEvents btnI As System.Windows.Forms.Button
    Friend WithEvents btnO As System.Windows.Forms.Button
    Friend WithEvents btnP As System.Windows.Forms.Button
    Friend WithEvents btnBackslash As System.Windows.Forms.Button
    Friend WithEvents btnA As System.Windows.Forms.Button
    Friend WithEvents btnS As System.Windows.Forms.Button
    Friend WithEvents btnD As System.Windows.Forms.Button
    Friend WithEvents btnF As System.Windows.Forms.Button
    Friend WithEvents btnG As System.Windows.Forms.Button
    Friend WithEvents btnH As System.Windows.Forms.Button
    Friend WithEvents btnJ As System.Windows.Forms.Button
    Friend WithEvents btnK As System.Windows.Forms.Button
    Friend WithEvents btnL As System.Windows.Forms.Button
    Friend WithEvents btnColon As System.Windows.Forms.Button
    Friend WithEvents btnUnderscore As System.Windows.Forms.Button
    Friend WithEvents btnZ As System.Windows.Forms.Button
    Friend WithEvents btnX As System.Windows.Forms.Button
    Friend WithEvents btnC As System.Windows.Forms.Button
    Friend WithEvents btnV As System.Windows.Forms.Button
    Friend WithEvents btnB As System.Windows.Forms.Button
    Friend WithEvents btnN As System.Windows.Forms.Button
    Friend WithEvents btnM As System.Windows.Forms.Button
    Friend WithEvents btnComma As System.Windows.Forms.Button
    Friend WithEvents btnDot As System.Windows.Forms.Button
    Friend WithEvents btnSlash As System.Windows.Forms.Button
    Friend WithEvents btnBackspace As System.Windows.Forms.Button
    Friend WithEvents btnClr As System.Windows.Forms.Button
    Friend WithEvents btnEnter As System.Windows.Forms.Button
    Friend WithEvents btnCaps As System.Windows.Forms.Button
    Friend WithEvents btnSpace As System.Windows.Forms.Button
End Class
