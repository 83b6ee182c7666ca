<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class diaSettings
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
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.CheckBoxMotor = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbMetric = New System.Windows.Forms.RadioButton()
        Me.rbEnglish = New System.Windows.Forms.RadioButton()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.CheckKeyboard = New System.Windows.Forms.CheckBox()
        Me.DEVICE_TYPETextBox = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.pMotorRetrofit = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rbMetricCM = New System.Windows.Forms.RadioButton()
        Me.rbMetricMM = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbCh4 = New System.Windows.Forms.ComboBox()
        Me.cbCh3 = New System.Windows.Forms.ComboBox()
        Me.cbCh2 = New System.Windows.Forms.ComboBox()
        Me.cbCh1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pMotorRetrofit.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OK_Button.Location = New System.Drawing.Point(33, 175)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(375, 51)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "Save && Close"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(467, 177)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(86, 51)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'CheckBoxMotor
        '
        Me.CheckBoxMotor.AutoSize = True
        Me.CheckBoxMotor.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBoxMotor.Location = New System.Drawing.Point(3, 3)
        Me.CheckBoxMotor.Name = "CheckBoxMotor"
        Me.CheckBoxMotor.Size = New System.Drawing.Size(147, 28)
        Me.CheckBoxMotor.TabIndex = 225
        Me.CheckBoxMotor.Text = "Motor Control "
        Me.CheckBoxMotor.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbMetric)
        Me.GroupBox1.Controls.Add(Me.rbEnglish)
        Me.GroupBox1.Location = New System.Drawing.Point(348, 225)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(241, 52)
        Me.GroupBox1.TabIndex = 227
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "UNITS"
        '
        'rbMetric
        '
        Me.rbMetric.AutoSize = True
        Me.rbMetric.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbMetric.Location = New System.Drawing.Point(115, 18)
        Me.rbMetric.Name = "rbMetric"
        Me.rbMetric.Size = New System.Drawing.Size(79, 28)
        Me.rbMetric.TabIndex = 1
        Me.rbMetric.TabStop = True
        Me.rbMetric.Text = "Metric"
        Me.rbMetric.UseVisualStyleBackColor = True
        '
        'rbEnglish
        '
        Me.rbEnglish.AutoSize = True
        Me.rbEnglish.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbEnglish.Location = New System.Drawing.Point(18, 18)
        Me.rbEnglish.Name = "rbEnglish"
        Me.rbEnglish.Size = New System.Drawing.Size(91, 28)
        Me.rbEnglish.TabIndex = 0
        Me.rbEnglish.TabStop = True
        Me.rbEnglish.Text = "English"
        Me.rbEnglish.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(118, 119)
        Me.TextBox3.MaxLength = 100
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(290, 29)
        Me.TextBox3.TabIndex = 235
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(118, 77)
        Me.TextBox2.MaxLength = 50
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(253, 29)
        Me.TextBox2.TabIndex = 234
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(118, 32)
        Me.TextBox1.MaxLength = 50
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(253, 29)
        Me.TextBox1.TabIndex = 233
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(106, 13)
        Me.Label5.TabIndex = 232
        Me.Label5.Text = "City, State, Zip code:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 231
        Me.Label4.Text = "Company Address:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(27, 43)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 230
        Me.Label3.Text = "Company Name:"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.PictureBox1)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.TextBox3)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Cancel_Button)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.OK_Button)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(20, 308)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(569, 240)
        Me.GroupBox2.TabIndex = 236
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Testing Agency Information included on Reports"
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PictureBox1.Location = New System.Drawing.Point(488, 51)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(65, 65)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 237
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(432, 122)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(121, 23)
        Me.Button1.TabIndex = 236
        Me.Button1.Text = "Select Company Logo"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'CheckKeyboard
        '
        Me.CheckKeyboard.AutoSize = True
        Me.CheckKeyboard.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckKeyboard.Location = New System.Drawing.Point(12, 230)
        Me.CheckKeyboard.Name = "CheckKeyboard"
        Me.CheckKeyboard.Size = New System.Drawing.Size(323, 28)
        Me.CheckKeyboard.TabIndex = 237
        Me.CheckKeyboard.Text = "Enable Popup Keyboards/Keypads"
        Me.CheckKeyboard.UseVisualStyleBackColor = True
        '
        'DEVICE_TYPETextBox
        '
        Me.DEVICE_TYPETextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DEVICE_TYPETextBox.Location = New System.Drawing.Point(138, 191)
        Me.DEVICE_TYPETextBox.MaxLength = 50
        Me.DEVICE_TYPETextBox.Name = "DEVICE_TYPETextBox"
        Me.DEVICE_TYPETextBox.Size = New System.Drawing.Size(451, 29)
        Me.DEVICE_TYPETextBox.TabIndex = 238
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 202)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(107, 13)
        Me.Label1.TabIndex = 239
        Me.Label1.Text = "EQUIPMENT USED:"
        '
        'pMotorRetrofit
        '
        Me.pMotorRetrofit.Controls.Add(Me.CheckBoxMotor)
        Me.pMotorRetrofit.Location = New System.Drawing.Point(389, 12)
        Me.pMotorRetrofit.Name = "pMotorRetrofit"
        Me.pMotorRetrofit.Size = New System.Drawing.Size(200, 37)
        Me.pMotorRetrofit.TabIndex = 259
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rbMetricCM)
        Me.GroupBox4.Controls.Add(Me.rbMetricMM)
        Me.GroupBox4.Location = New System.Drawing.Point(427, 278)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(162, 32)
        Me.GroupBox4.TabIndex = 261
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Travel Units"
        Me.GroupBox4.Visible = False
        '
        'rbMetricCM
        '
        Me.rbMetricCM.AutoSize = True
        Me.rbMetricCM.Location = New System.Drawing.Point(118, 9)
        Me.rbMetricCM.Name = "rbMetricCM"
        Me.rbMetricCM.Size = New System.Drawing.Size(39, 17)
        Me.rbMetricCM.TabIndex = 0
        Me.rbMetricCM.Text = "cm"
        Me.rbMetricCM.UseVisualStyleBackColor = True
        '
        'rbMetricMM
        '
        Me.rbMetricMM.AutoSize = True
        Me.rbMetricMM.Location = New System.Drawing.Point(75, 9)
        Me.rbMetricMM.Name = "rbMetricMM"
        Me.rbMetricMM.Size = New System.Drawing.Size(41, 17)
        Me.rbMetricMM.TabIndex = 0
        Me.rbMetricMM.Text = "mm"
        Me.rbMetricMM.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.cbCh4)
        Me.GroupBox5.Controls.Add(Me.cbCh3)
        Me.GroupBox5.Controls.Add(Me.cbCh2)
        Me.GroupBox5.Controls.Add(Me.cbCh1)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Location = New System.Drawing.Point(18, 7)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(334, 178)
        Me.GroupBox5.TabIndex = 268
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Readout Box Channel Assignment"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(11, 151)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(74, 13)
        Me.Label12.TabIndex = 279
        Me.Label12.Text = "(Open default)"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(11, 111)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(74, 13)
        Me.Label11.TabIndex = 278
        Me.Label11.Text = "(Open default)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 71)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 13)
        Me.Label10.TabIndex = 277
        Me.Label10.Text = "(Travel default)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(13, 31)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(72, 13)
        Me.Label9.TabIndex = 276
        Me.Label9.Text = "(Load default)"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(91, 146)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(95, 20)
        Me.Label8.TabIndex = 275
        Me.Label8.Text = "Channel 4:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(91, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 20)
        Me.Label7.TabIndex = 274
        Me.Label7.Text = "Channel 3:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(91, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(95, 20)
        Me.Label6.TabIndex = 273
        Me.Label6.Text = "Channel 2:"
        '
        'cbCh4
        '
        Me.cbCh4.DisplayMember = "Load"
        Me.cbCh4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCh4.FormattingEnabled = True
        Me.cbCh4.Items.AddRange(New Object() {"Load", "Travel", "Open"})
        Me.cbCh4.Location = New System.Drawing.Point(202, 140)
        Me.cbCh4.Name = "cbCh4"
        Me.cbCh4.Size = New System.Drawing.Size(121, 32)
        Me.cbCh4.TabIndex = 272
        '
        'cbCh3
        '
        Me.cbCh3.DisplayMember = "Load"
        Me.cbCh3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCh3.FormattingEnabled = True
        Me.cbCh3.Items.AddRange(New Object() {"Load", "Travel", "Open"})
        Me.cbCh3.Location = New System.Drawing.Point(202, 100)
        Me.cbCh3.Name = "cbCh3"
        Me.cbCh3.Size = New System.Drawing.Size(121, 32)
        Me.cbCh3.TabIndex = 271
        '
        'cbCh2
        '
        Me.cbCh2.DisplayMember = "Load"
        Me.cbCh2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCh2.FormattingEnabled = True
        Me.cbCh2.Items.AddRange(New Object() {"Load", "Travel", "Open"})
        Me.cbCh2.Location = New System.Drawing.Point(202, 60)
        Me.cbCh2.Name = "cbCh2"
        Me.cbCh2.Size = New System.Drawing.Size(121, 32)
        Me.cbCh2.TabIndex = 270
        '
        'cbCh1
        '
        Me.cbCh1.DisplayMember = "Load"
        Me.cbCh1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbCh1.FormattingEnabled = True
        Me.cbCh1.Items.AddRange(New Object() {"Load", "Travel", "Open"})
        Me.cbCh1.Location = New System.Drawing.Point(202, 20)
        Me.cbCh1.Name = "cbCh1"
        Me.cbCh1.Size = New System.Drawing.Size(121, 32)
        Me.cbCh1.TabIndex = 266
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(91, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 20)
        Me.Label2.TabIndex = 265
        Me.Label2.Text = "Channel 1:"
        '
        'diaSettings
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(620, 550)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.pMotorRetrofit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DEVICE_TYPETextBox)
        Me.Controls.Add(Me.CheckKeyboard)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "diaSettings"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pMotorRetrofit.ResumeLayout(False)
        Me.pMotorRetrofit.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents CheckBoxMotor As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbMetric As System.Windows.Forms.RadioButton
    Friend WithEvents rbEnglish As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents CheckKeyboard As System.Windows.Forms.CheckBox
    Friend WithEvents DEVICE_TYPETextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents pMotorRetrofit As System.Windows.Forms.Panel
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents rbMetricCM As System.Windows.Forms.RadioButton
    Friend WithEvents rbMetricMM As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbCh4 As System.Windows.Forms.ComboBox
    Friend WithEvents cbCh3 As System.Windows.Forms.ComboBox
    Friend WithEvents cbCh2 As System.Windows.Forms.ComboBox
    Friend WithEvents cbCh1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
