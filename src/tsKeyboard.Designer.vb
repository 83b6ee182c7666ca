<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tsKeyboard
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
        Me.ButtonComma = New System.Windows.Forms.Button()
        Me.ButtonSpace = New System.Windows.Forms.Button()
        Me.ButtonShift2 = New System.Windows.Forms.Button()
        Me.ButtonShift1 = New System.Windows.Forms.Button()
        Me.LabelID = New System.Windows.Forms.Label()
        Me.buAccept = New System.Windows.Forms.Button()
        Me.buCancel = New System.Windows.Forms.Button()
        Me.buClear = New System.Windows.Forms.Button()
        Me.buBksp = New System.Windows.Forms.Button()
        Me.ButtonV = New System.Windows.Forms.Button()
        Me.ButtonB = New System.Windows.Forms.Button()
        Me.ButtonN = New System.Windows.Forms.Button()
        Me.ButtonM = New System.Windows.Forms.Button()
        Me.ButtonSLASH = New System.Windows.Forms.Button()
        Me.ButtonC = New System.Windows.Forms.Button()
        Me.ButtonX = New System.Windows.Forms.Button()
        Me.ButtonZ = New System.Windows.Forms.Button()
        Me.ButtonF = New System.Windows.Forms.Button()
        Me.ButtonG = New System.Windows.Forms.Button()
        Me.ButtonH = New System.Windows.Forms.Button()
        Me.ButtonJ = New System.Windows.Forms.Button()
        Me.ButtonK = New System.Windows.Forms.Button()
        Me.ButtonL = New System.Windows.Forms.Button()
        Me.ButtonD = New System.Windows.Forms.Button()
        Me.ButtonS = New System.Windows.Forms.Button()
        Me.ButtonA = New System.Windows.Forms.Button()
        Me.ButtonR = New System.Windows.Forms.Button()
        Me.ButtonT = New System.Windows.Forms.Button()
        Me.ButtonY = New System.Windows.Forms.Button()
        Me.ButtonU = New System.Windows.Forms.Button()
        Me.ButtonI = New System.Windows.Forms.Button()
        Me.ButtonO = New System.Windows.Forms.Button()
        Me.ButtonP = New System.Windows.Forms.Button()
        Me.ButtonE = New System.Windows.Forms.Button()
        Me.ButtonW = New System.Windows.Forms.Button()
        Me.ButtonQ = New System.Windows.Forms.Button()
        Me.buNegative = New System.Windows.Forms.Button()
        Me.buDecimal = New System.Windows.Forms.Button()
        Me.buDisplay = New System.Windows.Forms.Button()
        Me.Button0 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.buTab = New System.Windows.Forms.Button()
        Me.buPositive = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ButtonComma
        '
        Me.ButtonComma.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonComma.Location = New System.Drawing.Point(470, 276)
        Me.ButtonComma.Name = "ButtonComma"
        Me.ButtonComma.Size = New System.Drawing.Size(50, 50)
        Me.ButtonComma.TabIndex = 174
        Me.ButtonComma.Text = ","
        Me.ButtonComma.UseVisualStyleBackColor = True
        '
        'ButtonSpace
        '
        Me.ButtonSpace.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSpace.Location = New System.Drawing.Point(96, 332)
        Me.ButtonSpace.Name = "ButtonSpace"
        Me.ButtonSpace.Size = New System.Drawing.Size(209, 43)
        Me.ButtonSpace.TabIndex = 173
        Me.ButtonSpace.UseVisualStyleBackColor = True
        '
        'ButtonShift2
        '
        Me.ButtonShift2.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ButtonShift2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShift2.Location = New System.Drawing.Point(552, 221)
        Me.ButtonShift2.Name = "ButtonShift2"
        Me.ButtonShift2.Size = New System.Drawing.Size(76, 50)
        Me.ButtonShift2.TabIndex = 172
        Me.ButtonShift2.Text = "↑ Shift"
        Me.ButtonShift2.UseVisualStyleBackColor = False
        '
        'ButtonShift1
        '
        Me.ButtonShift1.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.ButtonShift1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonShift1.Location = New System.Drawing.Point(14, 276)
        Me.ButtonShift1.Name = "ButtonShift1"
        Me.ButtonShift1.Size = New System.Drawing.Size(76, 50)
        Me.ButtonShift1.TabIndex = 171
        Me.ButtonShift1.Text = "↑ Shift"
        Me.ButtonShift1.UseVisualStyleBackColor = False
        '
        'LabelID
        '
        Me.LabelID.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LabelID.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LabelID.Location = New System.Drawing.Point(13, 12)
        Me.LabelID.Name = "LabelID"
        Me.LabelID.Size = New System.Drawing.Size(626, 23)
        Me.LabelID.TabIndex = 170
        Me.LabelID.Text = "LabelID"
        Me.LabelID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'buAccept
        '
        Me.buAccept.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.buAccept.FlatAppearance.BorderSize = 3
        Me.buAccept.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buAccept.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buAccept.Location = New System.Drawing.Point(311, 344)
        Me.buAccept.Name = "buAccept"
        Me.buAccept.Size = New System.Drawing.Size(125, 80)
        Me.buAccept.TabIndex = 169
        Me.buAccept.Text = "↵ ENTER"
        Me.buAccept.UseVisualStyleBackColor = True
        '
        'buCancel
        '
        Me.buCancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buCancel.Location = New System.Drawing.Point(108, 381)
        Me.buCancel.Name = "buCancel"
        Me.buCancel.Size = New System.Drawing.Size(96, 43)
        Me.buCancel.TabIndex = 168
        Me.buCancel.Text = "Cancel"
        Me.buCancel.UseVisualStyleBackColor = True
        '
        'buClear
        '
        Me.buClear.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buClear.Location = New System.Drawing.Point(14, 380)
        Me.buClear.Name = "buClear"
        Me.buClear.Size = New System.Drawing.Size(88, 43)
        Me.buClear.TabIndex = 167
        Me.buClear.Text = "Clear"
        Me.buClear.UseVisualStyleBackColor = True
        '
        'buBksp
        '
        Me.buBksp.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buBksp.Location = New System.Drawing.Point(478, 45)
        Me.buBksp.Name = "buBksp"
        Me.buBksp.Size = New System.Drawing.Size(161, 57)
        Me.buBksp.TabIndex = 166
        Me.buBksp.Text = "←Backspace"
        Me.buBksp.UseVisualStyleBackColor = True
        '
        'ButtonV
        '
        Me.ButtonV.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonV.Location = New System.Drawing.Point(255, 276)
        Me.ButtonV.Name = "ButtonV"
        Me.ButtonV.Size = New System.Drawing.Size(50, 50)
        Me.ButtonV.TabIndex = 165
        Me.ButtonV.Text = "V"
        Me.ButtonV.UseVisualStyleBackColor = True
        '
        'ButtonB
        '
        Me.ButtonB.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonB.Location = New System.Drawing.Point(308, 276)
        Me.ButtonB.Name = "ButtonB"
        Me.ButtonB.Size = New System.Drawing.Size(50, 50)
        Me.ButtonB.TabIndex = 164
        Me.ButtonB.Text = "B"
        Me.ButtonB.UseVisualStyleBackColor = True
        '
        'ButtonN
        '
        Me.ButtonN.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonN.Location = New System.Drawing.Point(361, 276)
        Me.ButtonN.Name = "ButtonN"
        Me.ButtonN.Size = New System.Drawing.Size(50, 50)
        Me.ButtonN.TabIndex = 163
        Me.ButtonN.Text = "N"
        Me.ButtonN.UseVisualStyleBackColor = True
        '
        'ButtonM
        '
        Me.ButtonM.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonM.Location = New System.Drawing.Point(414, 276)
        Me.ButtonM.Name = "ButtonM"
        Me.ButtonM.Size = New System.Drawing.Size(50, 50)
        Me.ButtonM.TabIndex = 162
        Me.ButtonM.Text = "M"
        Me.ButtonM.UseVisualStyleBackColor = True
        '
        'ButtonSLASH
        '
        Me.ButtonSLASH.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonSLASH.Location = New System.Drawing.Point(582, 276)
        Me.ButtonSLASH.Name = "ButtonSLASH"
        Me.ButtonSLASH.Size = New System.Drawing.Size(50, 50)
        Me.ButtonSLASH.TabIndex = 161
        Me.ButtonSLASH.Text = "/"
        Me.ButtonSLASH.UseVisualStyleBackColor = True
        '
        'ButtonC
        '
        Me.ButtonC.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonC.Location = New System.Drawing.Point(202, 276)
        Me.ButtonC.Name = "ButtonC"
        Me.ButtonC.Size = New System.Drawing.Size(50, 50)
        Me.ButtonC.TabIndex = 160
        Me.ButtonC.Text = "C"
        Me.ButtonC.UseVisualStyleBackColor = True
        '
        'ButtonX
        '
        Me.ButtonX.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonX.Location = New System.Drawing.Point(149, 276)
        Me.ButtonX.Name = "ButtonX"
        Me.ButtonX.Size = New System.Drawing.Size(50, 50)
        Me.ButtonX.TabIndex = 159
        Me.ButtonX.Text = "X"
        Me.ButtonX.UseVisualStyleBackColor = True
        '
        'ButtonZ
        '
        Me.ButtonZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonZ.Location = New System.Drawing.Point(96, 276)
        Me.ButtonZ.Name = "ButtonZ"
        Me.ButtonZ.Size = New System.Drawing.Size(50, 50)
        Me.ButtonZ.TabIndex = 158
        Me.ButtonZ.Text = "Z"
        Me.ButtonZ.UseVisualStyleBackColor = True
        '
        'ButtonF
        '
        Me.ButtonF.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonF.Location = New System.Drawing.Point(231, 220)
        Me.ButtonF.Name = "ButtonF"
        Me.ButtonF.Size = New System.Drawing.Size(50, 50)
        Me.ButtonF.TabIndex = 157
        Me.ButtonF.Text = "F"
        Me.ButtonF.UseVisualStyleBackColor = True
        '
        'ButtonG
        '
        Me.ButtonG.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonG.Location = New System.Drawing.Point(284, 220)
        Me.ButtonG.Name = "ButtonG"
        Me.ButtonG.Size = New System.Drawing.Size(50, 50)
        Me.ButtonG.TabIndex = 156
        Me.ButtonG.Text = "G"
        Me.ButtonG.UseVisualStyleBackColor = True
        '
        'ButtonH
        '
        Me.ButtonH.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonH.Location = New System.Drawing.Point(337, 220)
        Me.ButtonH.Name = "ButtonH"
        Me.ButtonH.Size = New System.Drawing.Size(50, 50)
        Me.ButtonH.TabIndex = 155
        Me.ButtonH.Text = "H"
        Me.ButtonH.UseVisualStyleBackColor = True
        '
        'ButtonJ
        '
        Me.ButtonJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonJ.Location = New System.Drawing.Point(390, 220)
        Me.ButtonJ.Name = "ButtonJ"
        Me.ButtonJ.Size = New System.Drawing.Size(50, 50)
        Me.ButtonJ.TabIndex = 154
        Me.ButtonJ.Text = "J"
        Me.ButtonJ.UseVisualStyleBackColor = True
        '
        'ButtonK
        '
        Me.ButtonK.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonK.Location = New System.Drawing.Point(443, 220)
        Me.ButtonK.Name = "ButtonK"
        Me.ButtonK.Size = New System.Drawing.Size(50, 50)
        Me.ButtonK.TabIndex = 153
        Me.ButtonK.Text = "K"
        Me.ButtonK.UseVisualStyleBackColor = True
        '
        'ButtonL
        '
        Me.ButtonL.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonL.Location = New System.Drawing.Point(496, 220)
        Me.ButtonL.Name = "ButtonL"
        Me.ButtonL.Size = New System.Drawing.Size(50, 50)
        Me.ButtonL.TabIndex = 152
        Me.ButtonL.Text = "L"
        Me.ButtonL.UseVisualStyleBackColor = True
        '
        'ButtonD
        '
        Me.ButtonD.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonD.Location = New System.Drawing.Point(178, 220)
        Me.ButtonD.Name = "ButtonD"
        Me.ButtonD.Size = New System.Drawing.Size(50, 50)
        Me.ButtonD.TabIndex = 151
        Me.ButtonD.Text = "D"
        Me.ButtonD.UseVisualStyleBackColor = True
        '
        'ButtonS
        '
        Me.ButtonS.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonS.Location = New System.Drawing.Point(125, 220)
        Me.ButtonS.Name = "ButtonS"
        Me.ButtonS.Size = New System.Drawing.Size(50, 50)
        Me.ButtonS.TabIndex = 150
        Me.ButtonS.Text = "S"
        Me.ButtonS.UseVisualStyleBackColor = True
        '
        'ButtonA
        '
        Me.ButtonA.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonA.Location = New System.Drawing.Point(72, 220)
        Me.ButtonA.Name = "ButtonA"
        Me.ButtonA.Size = New System.Drawing.Size(50, 50)
        Me.ButtonA.TabIndex = 149
        Me.ButtonA.Text = "A"
        Me.ButtonA.UseVisualStyleBackColor = True
        '
        'ButtonR
        '
        Me.ButtonR.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonR.Location = New System.Drawing.Point(211, 164)
        Me.ButtonR.Name = "ButtonR"
        Me.ButtonR.Size = New System.Drawing.Size(50, 50)
        Me.ButtonR.TabIndex = 148
        Me.ButtonR.Text = "R"
        Me.ButtonR.UseVisualStyleBackColor = True
        '
        'ButtonT
        '
        Me.ButtonT.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonT.Location = New System.Drawing.Point(264, 164)
        Me.ButtonT.Name = "ButtonT"
        Me.ButtonT.Size = New System.Drawing.Size(50, 50)
        Me.ButtonT.TabIndex = 147
        Me.ButtonT.Text = "T"
        Me.ButtonT.UseVisualStyleBackColor = True
        '
        'ButtonY
        '
        Me.ButtonY.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonY.Location = New System.Drawing.Point(317, 164)
        Me.ButtonY.Name = "ButtonY"
        Me.ButtonY.Size = New System.Drawing.Size(50, 50)
        Me.ButtonY.TabIndex = 146
        Me.ButtonY.Text = "Y"
        Me.ButtonY.UseVisualStyleBackColor = True
        '
        'ButtonU
        '
        Me.ButtonU.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonU.Location = New System.Drawing.Point(370, 164)
        Me.ButtonU.Name = "ButtonU"
        Me.ButtonU.Size = New System.Drawing.Size(50, 50)
        Me.ButtonU.TabIndex = 145
        Me.ButtonU.Text = "U"
        Me.ButtonU.UseVisualStyleBackColor = True
        '
        'ButtonI
        '
        Me.ButtonI.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonI.Location = New System.Drawing.Point(423, 164)
        Me.ButtonI.Name = "ButtonI"
        Me.ButtonI.Size = New System.Drawing.Size(50, 50)
        Me.ButtonI.TabIndex = 144
        Me.ButtonI.Text = "I"
        Me.ButtonI.UseVisualStyleBackColor = True
        '
        'ButtonO
        '
        Me.ButtonO.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonO.Location = New System.Drawing.Point(476, 164)
        Me.ButtonO.Name = "ButtonO"
        Me.ButtonO.Size = New System.Drawing.Size(50, 50)
        Me.ButtonO.TabIndex = 143
        Me.ButtonO.Text = "O"
        Me.ButtonO.UseVisualStyleBackColor = True
        '
        'ButtonP
        '
        Me.ButtonP.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonP.Location = New System.Drawing.Point(529, 164)
        Me.ButtonP.Name = "ButtonP"
        Me.ButtonP.Size = New System.Drawing.Size(50, 50)
        Me.ButtonP.TabIndex = 142
        Me.ButtonP.Text = "P"
        Me.ButtonP.UseVisualStyleBackColor = True
        '
        'ButtonE
        '
        Me.ButtonE.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonE.Location = New System.Drawing.Point(158, 164)
        Me.ButtonE.Name = "ButtonE"
        Me.ButtonE.Size = New System.Drawing.Size(50, 50)
        Me.ButtonE.TabIndex = 141
        Me.ButtonE.Text = "E"
        Me.ButtonE.UseVisualStyleBackColor = True
        '
        'ButtonW
        '
        Me.ButtonW.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonW.Location = New System.Drawing.Point(105, 164)
        Me.ButtonW.Name = "ButtonW"
        Me.ButtonW.Size = New System.Drawing.Size(50, 50)
        Me.ButtonW.TabIndex = 140
        Me.ButtonW.Text = "W"
        Me.ButtonW.UseVisualStyleBackColor = True
        '
        'ButtonQ
        '
        Me.ButtonQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonQ.Location = New System.Drawing.Point(52, 164)
        Me.ButtonQ.Name = "ButtonQ"
        Me.ButtonQ.Size = New System.Drawing.Size(50, 50)
        Me.ButtonQ.TabIndex = 139
        Me.ButtonQ.Text = "Q"
        Me.ButtonQ.UseVisualStyleBackColor = True
        '
        'buNegative
        '
        Me.buNegative.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buNegative.Location = New System.Drawing.Point(559, 108)
        Me.buNegative.Name = "buNegative"
        Me.buNegative.Size = New System.Drawing.Size(50, 50)
        Me.buNegative.TabIndex = 138
        Me.buNegative.Text = "-"
        Me.buNegative.UseVisualStyleBackColor = True
        '
        'buDecimal
        '
        Me.buDecimal.Font = New System.Drawing.Font("Microsoft Sans Serif", 30.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buDecimal.Location = New System.Drawing.Point(526, 276)
        Me.buDecimal.Name = "buDecimal"
        Me.buDecimal.Size = New System.Drawing.Size(50, 50)
        Me.buDecimal.TabIndex = 137
        Me.buDecimal.Text = "."
        Me.buDecimal.UseVisualStyleBackColor = True
        '
        'buDisplay
        '
        Me.buDisplay.BackColor = System.Drawing.Color.White
        Me.buDisplay.Enabled = False
        Me.buDisplay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buDisplay.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buDisplay.Location = New System.Drawing.Point(16, 44)
        Me.buDisplay.Name = "buDisplay"
        Me.buDisplay.Size = New System.Drawing.Size(456, 58)
        Me.buDisplay.TabIndex = 136
        Me.buDisplay.TabStop = False
        Me.buDisplay.UseVisualStyleBackColor = False
        '
        'Button0
        '
        Me.Button0.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button0.Location = New System.Drawing.Point(506, 108)
        Me.Button0.Name = "Button0"
        Me.Button0.Size = New System.Drawing.Size(50, 50)
        Me.Button0.TabIndex = 135
        Me.Button0.Text = "0"
        Me.Button0.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(453, 108)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(50, 50)
        Me.Button9.TabIndex = 134
        Me.Button9.Text = "9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(400, 108)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(50, 50)
        Me.Button8.TabIndex = 133
        Me.Button8.Text = "8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(347, 108)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(50, 50)
        Me.Button7.TabIndex = 132
        Me.Button7.Text = "7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(294, 108)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(50, 50)
        Me.Button6.TabIndex = 131
        Me.Button6.Text = "6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(241, 108)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(50, 50)
        Me.Button5.TabIndex = 130
        Me.Button5.Text = "5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(188, 108)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(50, 50)
        Me.Button4.TabIndex = 129
        Me.Button4.Text = "4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(135, 108)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(50, 50)
        Me.Button3.TabIndex = 128
        Me.Button3.Text = "3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(82, 108)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(50, 50)
        Me.Button2.TabIndex = 127
        Me.Button2.Text = "2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(29, 108)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(50, 50)
        Me.Button1.TabIndex = 126
        Me.Button1.Text = "1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'buTab
        '
        Me.buTab.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.buTab.FlatAppearance.BorderSize = 3
        Me.buTab.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.buTab.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buTab.Location = New System.Drawing.Point(443, 344)
        Me.buTab.Name = "buTab"
        Me.buTab.Size = New System.Drawing.Size(185, 80)
        Me.buTab.TabIndex = 175
        Me.buTab.Text = "↹ ENTER-TAB"
        Me.buTab.UseVisualStyleBackColor = True
        '
        'buPositive
        '
        Me.buPositive.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buPositive.Location = New System.Drawing.Point(582, 164)
        Me.buPositive.Name = "buPositive"
        Me.buPositive.Size = New System.Drawing.Size(50, 50)
        Me.buPositive.TabIndex = 176
        Me.buPositive.Text = "+"
        Me.buPositive.UseVisualStyleBackColor = True
        '
        'tsKeyboard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 436)
        Me.Controls.Add(Me.buPositive)
        Me.Controls.Add(Me.buTab)
        Me.Controls.Add(Me.ButtonComma)
        Me.Controls.Add(Me.ButtonSpace)
        Me.Controls.Add(Me.ButtonShift2)
        Me.Controls.Add(Me.ButtonShift1)
        Me.Controls.Add(Me.LabelID)
        Me.Controls.Add(Me.buAccept)
        Me.Controls.Add(Me.buCancel)
        Me.Controls.Add(Me.buClear)
        Me.Controls.Add(Me.buBksp)
        Me.Controls.Add(Me.ButtonV)
        Me.Controls.Add(Me.ButtonB)
        Me.Controls.Add(Me.ButtonN)
        Me.Controls.Add(Me.ButtonM)
        Me.Controls.Add(Me.ButtonSLASH)
        Me.Controls.Add(Me.ButtonC)
        Me.Controls.Add(Me.ButtonX)
        Me.Controls.Add(Me.ButtonZ)
        Me.Controls.Add(Me.ButtonF)
        Me.Controls.Add(Me.ButtonG)
        Me.Controls.Add(Me.ButtonH)
        Me.Controls.Add(Me.ButtonJ)
        Me.Controls.Add(Me.ButtonK)
        Me.Controls.Add(Me.ButtonL)
        Me.Controls.Add(Me.ButtonD)
        Me.Controls.Add(Me.ButtonS)
        Me.Controls.Add(Me.ButtonA)
        Me.Controls.Add(Me.ButtonR)
        Me.Controls.Add(Me.ButtonT)
        Me.Controls.Add(Me.ButtonY)
        Me.Controls.Add(Me.ButtonU)
        Me.Controls.Add(Me.ButtonI)
        Me.Controls.Add(Me.ButtonO)
        Me.Controls.Add(Me.ButtonP)
        Me.Controls.Add(Me.ButtonE)
        Me.Controls.Add(Me.ButtonW)
        Me.Controls.Add(Me.ButtonQ)
        Me.Controls.Add(Me.buNegative)
        Me.Controls.Add(Me.buDecimal)
        Me.Controls.Add(Me.buDisplay)
        Me.Controls.Add(Me.Button0)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button5)
        Me.Controls.Add(Me.Button4)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "tsKeyboard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "tsKeyboard"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ButtonComma As Button
    Friend WithEvents ButtonSpace As Button
    Friend WithEvents ButtonShift2 As Button
    Friend WithEvents ButtonShift1 As Button
    Friend WithEvents LabelID As Label
    Friend WithEvents buAccept As Button
    Friend WithEvents buCancel As Button
    Friend WithEvents buClear As Button
    Friend WithEvents buBksp As Button
    Friend WithEvents ButtonV As Button
    Friend WithEvents ButtonB As Button
    Friend WithEvents ButtonN As Button
    Friend WithEvents ButtonM As Button
    Friend WithEvents ButtonSLASH As Button
    Friend WithEvents ButtonC As Button
    Friend WithEvents ButtonX As Button
    Friend WithEvents ButtonZ As Button
    Friend WithEvents ButtonF As Button
    Friend WithEvents ButtonG As Button
    Friend WithEvents ButtonH As Button
    Friend WithEvents ButtonJ As Button
    Friend WithEvents ButtonK As Button
    Friend WithEvents ButtonL As Button
    Friend WithEvents ButtonD As Button
    Friend WithEvents ButtonS As Button
    Friend WithEvents ButtonA As Button
    Friend WithEvents ButtonR As Button
    Friend WithEvents ButtonT As Button
    Friend WithEvents ButtonY As Button
    Friend WithEvents ButtonU As Button
    Friend WithEvents ButtonI As Button
    Friend WithEvents ButtonO As Button
    Friend WithEvents ButtonP As Button
    Friend WithEvents ButtonE As Button
    Friend WithEvents ButtonW As Button
    Friend WithEvents ButtonQ As Button
    Friend WithEvents buNegative As Button
    Friend WithEvents buDecimal As Button
    Friend WithEvents buDisplay As Button
    Friend WithEvents Button0 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button8 As Button
    Friend WithEvents Button7 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents Button5 As Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button3 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents buTab As Button
    Friend WithEvents buPositive As Button
End Class
