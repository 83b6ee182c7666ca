Partial Class Form1
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExportToGeosystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompanyInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ActivationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.PDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PrintToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.UpdateAvailableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.pMotorRetrofit = New System.Windows.Forms.Panel()
        Me.BoxMotorPort = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.tNloadPressure = New System.Windows.Forms.Label()
        Me.CheckPore = New System.Windows.Forms.CheckBox()
        Me.tSLoadReadHolder = New System.Windows.Forms.TextBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.LabelHome = New System.Windows.Forms.Label()
        Me.LabelDown = New System.Windows.Forms.Label()
        Me.LabelUp = New System.Windows.Forms.Label()
        Me.LabelLowering = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.RtSLoadReadHolder = New System.Windows.Forms.RichTextBox()
        Me.LtNdial = New System.Windows.Forms.Label()
        Me.CheckDev = New System.Windows.Forms.CheckBox()
        Me.LtNload = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnTare = New System.Windows.Forms.Button()
        Me.btnOpenPorts = New System.Windows.Forms.Button()
        Me.LabelPort = New System.Windows.Forms.Label()
        Me.BoxCOM = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnClosePorts = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lDelay = New System.Windows.Forms.Label()
        Me.tDelay = New System.Windows.Forms.TextBox()
        Me.cDelay = New System.Windows.Forms.CheckBox()
        Me.TextStopStrain = New System.Windows.Forms.TextBox()
        Me.rbStopStrain = New System.Windows.Forms.RadioButton()
        Me.rbStopPeak = New System.Windows.Forms.RadioButton()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.LabelMessageBox = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ButtonStop = New System.Windows.Forms.Button()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.CheckStop = New System.Windows.Forms.CheckBox()
        Me.ButtonStart = New System.Windows.Forms.Button()
        Me.TextStopPeak = New System.Windows.Forms.TextBox()
        Me.tpMaxStrain = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.tHDratio = New System.Windows.Forms.TextBox()
        Me.tRate = New System.Windows.Forms.TextBox()
        Me.tpStress = New System.Windows.Forms.TextBox()
        Me.tpStrain = New System.Windows.Forms.TextBox()
        Me.tpDisplacement = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.tFlow = New System.Windows.Forms.TextBox()
        Me.tStability = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CheckStrain = New System.Windows.Forms.RadioButton()
        Me.CheckPenetration = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.tClient = New System.Windows.Forms.TextBox()
        Me.tProjectname = New System.Windows.Forms.TextBox()
        Me.tDate = New System.Windows.Forms.DateTimePicker()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.BoxTest = New System.Windows.Forms.ComboBox()
        Me.tBoringPoint = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.tWidth = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.tDepth = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.tHeight = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.tDd = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lFile = New System.Windows.Forms.Label()
        Me.tMoisture = New System.Windows.Forms.TextBox()
        Me.tProject = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.tSoil = New System.Windows.Forms.TextBox()
        Me.bFile = New System.Windows.Forms.Button()
        Me.txtGSholder = New System.Windows.Forms.TextBox()
        Me.RichSaveHolder = New System.Windows.Forms.RichTextBox()
        Me.PortSerial = New System.IO.Ports.SerialPort(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.TimerTest = New System.Windows.Forms.Timer(Me.components)
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.TimerPractice = New System.Windows.Forms.Timer(Me.components)
        Me.PortMotor = New System.IO.Ports.SerialPort(Me.components)
        Me.TimerLowering = New System.Windows.Forms.Timer(Me.components)
        Me.TimerDown = New System.Windows.Forms.Timer(Me.components)
        Me.TimerRaising = New System.Windows.Forms.Timer(Me.components)
        Me.TimerET = New System.Windows.Forms.Timer(Me.components)
        Me.Label29 = New System.Windows.Forms.Label()
        Me.LabelET = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btnFailure = New System.Windows.Forms.Button()
        Me.pbSketch = New System.Windows.Forms.PictureBox()
        Me.pbStressFiller = New System.Windows.Forms.PictureBox()
        Me.pbStrain = New System.Windows.Forms.PictureBox()
        Me.pbDisplacement = New System.Windows.Forms.PictureBox()
        Me.pbStress = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.pbStrainFiller = New System.Windows.Forms.PictureBox()
        Me.GroupBoxUSBkeyDisconnected = New System.Windows.Forms.GroupBox()
        Me.CheckDevUSB = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TimerDelay = New System.Windows.Forms.Timer(Me.components)
        Me.CheckForUpdatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.pMotorRetrofit.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.pbSketch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbStressFiller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbStrain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbDisplacement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbStress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbStrainFiller, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxUSBkeyDisconnected.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Transparent
        Me.MenuStrip1.Font = New System.Drawing.Font("Segoe UI", 14.0!)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.CompanyInfoToolStripMenuItem, Me.HelpToolStripMenuItem, Me.NewToolStripMenuItem1, Me.OpenToolStripMenuItem1, Me.SaveToolStripMenuItem1, Me.SaveAsToolStripMenuItem1, Me.PDFToolStripMenuItem, Me.PreviewToolStripMenuItem, Me.PrintToolStripMenuItem1, Me.HelpToolStripMenuItem2, Me.UpdateAvailableToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(933, 39)
        Me.MenuStrip1.TabIndex = 138
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.ExportToPDFToolStripMenuItem, Me.PrintPreviewToolStripMenuItem, Me.PrintToolStripMenuItem, Me.ExitToolStripMenuItem, Me.ExportToGeosystemToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(53, 35)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewToolStripMenuItem
        '
        Me.NewToolStripMenuItem.Name = "NewToolStripMenuItem"
        Me.NewToolStripMenuItem.Size = New System.Drawing.Size(256, 30)
        Me.NewToolStripMenuItem.Text = "New"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(256, 30)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(256, 30)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(256, 30)
        Me.SaveAsToolStripMenuItem.Text = "Save As"
        '
        'ExportToPDFToolStripMenuItem
        '
        Me.ExportToPDFToolStripMenuItem.Name = "ExportToPDFToolStripMenuItem"
        Me.ExportToPDFToolStripMenuItem.Size = New System.Drawing.Size(256, 30)
        Me.ExportToPDFToolStripMenuItem.Text = "Export to PDF"
        '
        'PrintPreviewToolStripMenuItem
        '
        Me.PrintPreviewToolStripMenuItem.Name = "PrintPreviewToolStripMenuItem"
        Me.PrintPreviewToolStripMenuItem.Size = New System.Drawing.Size(256, 30)
        Me.PrintPreviewToolStripMenuItem.Text = "Print Preview"
        '
        'PrintToolStripMenuItem
        '
        Me.PrintToolStripMenuItem.Name = "PrintToolStripMenuItem"
        Me.PrintToolStripMenuItem.Size = New System.Drawing.Size(256, 30)
        Me.PrintToolStripMenuItem.Text = "Print"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(256, 30)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ExportToGeosystemToolStripMenuItem
        '
        Me.ExportToGeosystemToolStripMenuItem.Name = "ExportToGeosystemToolStripMenuItem"
        Me.ExportToGeosystemToolStripMenuItem.Size = New System.Drawing.Size(256, 30)
        Me.ExportToGeosystemToolStripMenuItem.Text = "Export to Geosystem"
        Me.ExportToGeosystemToolStripMenuItem.Visible = False
        '
        'CompanyInfoToolStripMenuItem
        '
        Me.CompanyInfoToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SettingsToolStripMenuItem})
        Me.CompanyInfoToolStripMenuItem.Name = "CompanyInfoToolStripMenuItem"
        Me.CompanyInfoToolStripMenuItem.Size = New System.Drawing.Size(87, 35)
        Me.CompanyInfoToolStripMenuItem.Text = "Utilities"
        '
        'SettingsToolStripMenuItem
        '
        Me.SettingsToolStripMenuItem.Name = "SettingsToolStripMenuItem"
        Me.SettingsToolStripMenuItem.Size = New System.Drawing.Size(151, 30)
        Me.SettingsToolStripMenuItem.Text = "Settings"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ActivationToolStripMenuItem, Me.HelpToolStripMenuItem1, Me.CheckForUpdatesToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(63, 35)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'ActivationToolStripMenuItem
        '
        Me.ActivationToolStripMenuItem.Name = "ActivationToolStripMenuItem"
        Me.ActivationToolStripMenuItem.Size = New System.Drawing.Size(238, 30)
        Me.ActivationToolStripMenuItem.Text = "Activation"
        '
        'HelpToolStripMenuItem1
        '
        Me.HelpToolStripMenuItem1.Name = "HelpToolStripMenuItem1"
        Me.HelpToolStripMenuItem1.Size = New System.Drawing.Size(238, 30)
        Me.HelpToolStripMenuItem1.Text = "Help"
        '
        'NewToolStripMenuItem1
        '
        Me.NewToolStripMenuItem1.Image = My.Resources.Resources.new_file
        Me.NewToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.NewToolStripMenuItem1.Name = "NewToolStripMenuItem1"
        Me.NewToolStripMenuItem1.Size = New System.Drawing.Size(40, 35)
        Me.NewToolStripMenuItem1.ToolTipText = "New File"
        '
        'OpenToolStripMenuItem1
        '
        Me.OpenToolStripMenuItem1.Image = My.Resources.Resources.open4
        Me.OpenToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.OpenToolStripMenuItem1.Name = "OpenToolStripMenuItem1"
        Me.OpenToolStripMenuItem1.Size = New System.Drawing.Size(42, 35)
        Me.OpenToolStripMenuItem1.ToolTipText = "Open File"
        '
        'SaveToolStripMenuItem1
        '
        Me.SaveToolStripMenuItem1.Image = My.Resources.Resources.save6
        Me.SaveToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SaveToolStripMenuItem1.Name = "SaveToolStripMenuItem1"
        Me.SaveToolStripMenuItem1.Size = New System.Drawing.Size(41, 35)
        Me.SaveToolStripMenuItem1.ToolTipText = "Save File"
        '
        'SaveAsToolStripMenuItem1
        '
        Me.SaveAsToolStripMenuItem1.Image = My.Resources.Resources.save_as4
        Me.SaveAsToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.SaveAsToolStripMenuItem1.Name = "SaveAsToolStripMenuItem1"
        Me.SaveAsToolStripMenuItem1.Size = New System.Drawing.Size(34, 35)
        Me.SaveAsToolStripMenuItem1.ToolTipText = "Save As"
        '
        'PDFToolStripMenuItem
        '
        Me.PDFToolStripMenuItem.Image = My.Resources.Resources.pdf
        Me.PDFToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PDFToolStripMenuItem.Name = "PDFToolStripMenuItem"
        Me.PDFToolStripMenuItem.Size = New System.Drawing.Size(44, 35)
        Me.PDFToolStripMenuItem.ToolTipText = "Export PDF Report"
        '
        'PreviewToolStripMenuItem
        '
        Me.PreviewToolStripMenuItem.Image = My.Resources.Resources.document_print_preview4
        Me.PreviewToolStripMenuItem.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PreviewToolStripMenuItem.Name = "PreviewToolStripMenuItem"
        Me.PreviewToolStripMenuItem.Size = New System.Drawing.Size(36, 35)
        Me.PreviewToolStripMenuItem.ToolTipText = "Print Preview"
        '
        'PrintToolStripMenuItem1
        '
        Me.PrintToolStripMenuItem1.Image = My.Resources.Resources.printer_24
        Me.PrintToolStripMenuItem1.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.PrintToolStripMenuItem1.Name = "PrintToolStripMenuItem1"
        Me.PrintToolStripMenuItem1.Size = New System.Drawing.Size(41, 35)
        Me.PrintToolStripMenuItem1.ToolTipText = "Print"
        '
        'HelpToolStripMenuItem2
        '
        Me.HelpToolStripMenuItem2.Image = My.Resources.Resources.dialog_question
        Me.HelpToolStripMenuItem2.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.HelpToolStripMenuItem2.Name = "HelpToolStripMenuItem2"
        Me.HelpToolStripMenuItem2.Size = New System.Drawing.Size(40, 35)
        Me.HelpToolStripMenuItem2.ToolTipText = "Help"
        '
        'UpdateAvailableToolStripMenuItem
        '
        Me.UpdateAvailableToolStripMenuItem.BackColor = System.Drawing.Color.Azure
        Me.UpdateAvailableToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.UpdateAvailableToolStripMenuItem.Name = "UpdateAvailableToolStripMenuItem"
        Me.UpdateAvailableToolStripMenuItem.Size = New System.Drawing.Size(124, 35)
        Me.UpdateAvailableToolStripMenuItem.Text = "Update Available"
        Me.UpdateAvailableToolStripMenuItem.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Beige
        Me.GroupBox1.Controls.Add(Me.pMotorRetrofit)
        Me.GroupBox1.Controls.Add(Me.tNloadPressure)
        Me.GroupBox1.Controls.Add(Me.CheckPore)
        Me.GroupBox1.Controls.Add(Me.tSLoadReadHolder)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.LabelHome)
        Me.GroupBox1.Controls.Add(Me.LabelDown)
        Me.GroupBox1.Controls.Add(Me.LabelUp)
        Me.GroupBox1.Controls.Add(Me.LabelLowering)
        Me.GroupBox1.Controls.Add(Me.Button12)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.Button10)
        Me.GroupBox1.Controls.Add(Me.RtSLoadReadHolder)
        Me.GroupBox1.Controls.Add(Me.LtNdial)
        Me.GroupBox1.Controls.Add(Me.CheckDev)
        Me.GroupBox1.Controls.Add(Me.LtNload)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.btnTare)
        Me.GroupBox1.Controls.Add(Me.btnOpenPorts)
        Me.GroupBox1.Controls.Add(Me.LabelPort)
        Me.GroupBox1.Controls.Add(Me.BoxCOM)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.btnClosePorts)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(12, 41)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(462, 186)
        Me.GroupBox1.TabIndex = 218
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Connect"
        '
        'pMotorRetrofit
        '
        Me.pMotorRetrofit.Controls.Add(Me.BoxMotorPort)
        Me.pMotorRetrofit.Controls.Add(Me.Label14)
        Me.pMotorRetrofit.Location = New System.Drawing.Point(0, 12)
        Me.pMotorRetrofit.Name = "pMotorRetrofit"
        Me.pMotorRetrofit.Size = New System.Drawing.Size(244, 41)
        Me.pMotorRetrofit.TabIndex = 259
        '
        'BoxMotorPort
        '
        Me.BoxMotorPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxMotorPort.FormattingEnabled = True
        Me.BoxMotorPort.Location = New System.Drawing.Point(67, 4)
        Me.BoxMotorPort.Name = "BoxMotorPort"
        Me.BoxMotorPort.Size = New System.Drawing.Size(158, 32)
        Me.BoxMotorPort.TabIndex = 223
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(5, 16)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(59, 13)
        Me.Label14.TabIndex = 228
        Me.Label14.Text = "Motor Port:"
        '
        'tNloadPressure
        '
        Me.tNloadPressure.BackColor = System.Drawing.Color.DimGray
        Me.tNloadPressure.ForeColor = System.Drawing.Color.White
        Me.tNloadPressure.Location = New System.Drawing.Point(373, 158)
        Me.tNloadPressure.Name = "tNloadPressure"
        Me.tNloadPressure.Size = New System.Drawing.Size(73, 19)
        Me.tNloadPressure.TabIndex = 258
        Me.tNloadPressure.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckPore
        '
        Me.CheckPore.AutoSize = True
        Me.CheckPore.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckPore.Location = New System.Drawing.Point(237, 160)
        Me.CheckPore.Name = "CheckPore"
        Me.CheckPore.Size = New System.Drawing.Size(127, 17)
        Me.CheckPore.TabIndex = 257
        Me.CheckPore.Text = "PORE PRESS Signal"
        Me.CheckPore.UseVisualStyleBackColor = True
        '
        'tSLoadReadHolder
        '
        Me.tSLoadReadHolder.BackColor = System.Drawing.SystemColors.Control
        Me.tSLoadReadHolder.Location = New System.Drawing.Point(311, 64)
        Me.tSLoadReadHolder.Multiline = True
        Me.tSLoadReadHolder.Name = "tSLoadReadHolder"
        Me.tSLoadReadHolder.Size = New System.Drawing.Size(54, 27)
        Me.tSLoadReadHolder.TabIndex = 248
        Me.tSLoadReadHolder.Visible = False
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(76, 161)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(71, 13)
        Me.Label33.TabIndex = 247
        Me.Label33.Text = "Travel Home:"
        '
        'LabelHome
        '
        Me.LabelHome.AutoSize = True
        Me.LabelHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHome.Location = New System.Drawing.Point(156, 161)
        Me.LabelHome.Name = "LabelHome"
        Me.LabelHome.Size = New System.Drawing.Size(16, 13)
        Me.LabelHome.TabIndex = 246
        Me.LabelHome.Text = "..."
        '
        'LabelDown
        '
        Me.LabelDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDown.ForeColor = System.Drawing.Color.Purple
        Me.LabelDown.Location = New System.Drawing.Point(241, 94)
        Me.LabelDown.Name = "LabelDown"
        Me.LabelDown.Size = New System.Drawing.Size(219, 19)
        Me.LabelDown.TabIndex = 245
        Me.LabelDown.Text = "Lowering, may use High Speed Jog"
        Me.LabelDown.Visible = False
        '
        'LabelUp
        '
        Me.LabelUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelUp.ForeColor = System.Drawing.Color.Purple
        Me.LabelUp.Location = New System.Drawing.Point(247, 94)
        Me.LabelUp.Name = "LabelUp"
        Me.LabelUp.Size = New System.Drawing.Size(209, 19)
        Me.LabelUp.TabIndex = 244
        Me.LabelUp.Text = "Raising, may use High Speed Jog"
        Me.LabelUp.Visible = False
        '
        'LabelLowering
        '
        Me.LabelLowering.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLowering.ForeColor = System.Drawing.Color.Purple
        Me.LabelLowering.Location = New System.Drawing.Point(132, 95)
        Me.LabelLowering.Name = "LabelLowering"
        Me.LabelLowering.Size = New System.Drawing.Size(317, 19)
        Me.LabelLowering.TabIndex = 239
        Me.LabelLowering.Text = "Lowering to starting position, may use High Speed Jog"
        Me.LabelLowering.Visible = False
        '
        'Button12
        '
        Me.Button12.Enabled = False
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(374, 38)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(75, 26)
        Me.Button12.TabIndex = 227
        Me.Button12.Text = "STOP"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Enabled = False
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(374, 10)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(75, 26)
        Me.Button11.TabIndex = 226
        Me.Button11.Text = "UP"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Enabled = False
        Me.Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.Location = New System.Drawing.Point(374, 66)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(73, 26)
        Me.Button10.TabIndex = 225
        Me.Button10.Text = "DOWN"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'RtSLoadReadHolder
        '
        Me.RtSLoadReadHolder.BackColor = System.Drawing.Color.Aqua
        Me.RtSLoadReadHolder.Location = New System.Drawing.Point(328, 67)
        Me.RtSLoadReadHolder.Name = "RtSLoadReadHolder"
        Me.RtSLoadReadHolder.Size = New System.Drawing.Size(37, 31)
        Me.RtSLoadReadHolder.TabIndex = 222
        Me.RtSLoadReadHolder.Text = ""
        Me.RtSLoadReadHolder.Visible = False
        '
        'LtNdial
        '
        Me.LtNdial.BackColor = System.Drawing.Color.DimGray
        Me.LtNdial.ForeColor = System.Drawing.Color.White
        Me.LtNdial.Location = New System.Drawing.Point(373, 136)
        Me.LtNdial.Name = "LtNdial"
        Me.LtNdial.Size = New System.Drawing.Size(73, 19)
        Me.LtNdial.TabIndex = 220
        Me.LtNdial.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckDev
        '
        Me.CheckDev.AutoSize = True
        Me.CheckDev.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckDev.Location = New System.Drawing.Point(67, 93)
        Me.CheckDev.Name = "CheckDev"
        Me.CheckDev.Size = New System.Drawing.Size(65, 17)
        Me.CheckDev.TabIndex = 216
        Me.CheckDev.Text = "Practice"
        Me.CheckDev.UseVisualStyleBackColor = True
        '
        'LtNload
        '
        Me.LtNload.BackColor = System.Drawing.Color.DimGray
        Me.LtNload.ForeColor = System.Drawing.Color.White
        Me.LtNload.Location = New System.Drawing.Point(373, 114)
        Me.LtNload.Name = "LtNload"
        Me.LtNload.Size = New System.Drawing.Size(73, 19)
        Me.LtNload.TabIndex = 219
        Me.LtNload.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(229, 53)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(106, 29)
        Me.Label6.TabIndex = 215
        Me.Label6.Text = "Output set to N, mm (converts to cm)"
        Me.Label6.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(299, 120)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 135
        Me.Label1.Text = "LOAD signal"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(285, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 136
        Me.Label2.Text = "TRAVEL signal"
        '
        'btnTare
        '
        Me.btnTare.Enabled = False
        Me.btnTare.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTare.ForeColor = System.Drawing.Color.Black
        Me.btnTare.Location = New System.Drawing.Point(311, 12)
        Me.btnTare.Name = "btnTare"
        Me.btnTare.Size = New System.Drawing.Size(50, 23)
        Me.btnTare.TabIndex = 143
        Me.btnTare.Text = "Tare "
        Me.btnTare.UseVisualStyleBackColor = True
        '
        'btnOpenPorts
        '
        Me.btnOpenPorts.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOpenPorts.ForeColor = System.Drawing.Color.Black
        Me.btnOpenPorts.Location = New System.Drawing.Point(67, 113)
        Me.btnOpenPorts.Name = "btnOpenPorts"
        Me.btnOpenPorts.Size = New System.Drawing.Size(158, 41)
        Me.btnOpenPorts.TabIndex = 127
        Me.btnOpenPorts.Text = "Connect"
        Me.btnOpenPorts.UseVisualStyleBackColor = True
        '
        'LabelPort
        '
        Me.LabelPort.AutoSize = True
        Me.LabelPort.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPort.ForeColor = System.Drawing.Color.Black
        Me.LabelPort.Location = New System.Drawing.Point(4, 129)
        Me.LabelPort.Name = "LabelPort"
        Me.LabelPort.Size = New System.Drawing.Size(61, 13)
        Me.LabelPort.TabIndex = 128
        Me.LabelPort.Text = "Port Closed"
        '
        'BoxCOM
        '
        Me.BoxCOM.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxCOM.FormattingEnabled = True
        Me.BoxCOM.Location = New System.Drawing.Point(67, 49)
        Me.BoxCOM.Name = "BoxCOM"
        Me.BoxCOM.Size = New System.Drawing.Size(158, 32)
        Me.BoxCOM.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(7, 60)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 138
        Me.Label3.Text = "Read Port:"
        '
        'btnClosePorts
        '
        Me.btnClosePorts.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClosePorts.ForeColor = System.Drawing.Color.Black
        Me.btnClosePorts.Location = New System.Drawing.Point(67, 114)
        Me.btnClosePorts.Name = "btnClosePorts"
        Me.btnClosePorts.Size = New System.Drawing.Size(158, 41)
        Me.btnClosePorts.TabIndex = 129
        Me.btnClosePorts.Text = "Disconnect"
        Me.btnClosePorts.UseVisualStyleBackColor = True
        Me.btnClosePorts.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lDelay)
        Me.GroupBox4.Controls.Add(Me.tDelay)
        Me.GroupBox4.Controls.Add(Me.cDelay)
        Me.GroupBox4.Controls.Add(Me.TextStopStrain)
        Me.GroupBox4.Controls.Add(Me.rbStopStrain)
        Me.GroupBox4.Controls.Add(Me.rbStopPeak)
        Me.GroupBox4.Controls.Add(Me.Label18)
        Me.GroupBox4.Controls.Add(Me.LabelMessageBox)
        Me.GroupBox4.Controls.Add(Me.Label32)
        Me.GroupBox4.Controls.Add(Me.Label17)
        Me.GroupBox4.Controls.Add(Me.ListView1)
        Me.GroupBox4.Controls.Add(Me.ButtonStop)
        Me.GroupBox4.Controls.Add(Me.Label28)
        Me.GroupBox4.Controls.Add(Me.TextBox3)
        Me.GroupBox4.Controls.Add(Me.CheckStop)
        Me.GroupBox4.Controls.Add(Me.ButtonStart)
        Me.GroupBox4.Controls.Add(Me.TextStopPeak)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(12, 233)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(462, 326)
        Me.GroupBox4.TabIndex = 220
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Run Test"
        '
        'lDelay
        '
        Me.lDelay.AutoSize = True
        Me.lDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lDelay.Location = New System.Drawing.Point(112, 141)
        Me.lDelay.Name = "lDelay"
        Me.lDelay.Size = New System.Drawing.Size(24, 13)
        Me.lDelay.TabIndex = 237
        Me.lDelay.Text = "sec"
        '
        'tDelay
        '
        Me.tDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDelay.Location = New System.Drawing.Point(83, 134)
        Me.tDelay.Name = "tDelay"
        Me.tDelay.Size = New System.Drawing.Size(28, 26)
        Me.tDelay.TabIndex = 235
        '
        'cDelay
        '
        Me.cDelay.AutoSize = True
        Me.cDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cDelay.Location = New System.Drawing.Point(6, 141)
        Me.cDelay.Name = "cDelay"
        Me.cDelay.Size = New System.Drawing.Size(78, 17)
        Me.cDelay.TabIndex = 236
        Me.cDelay.Text = "Start Delay"
        Me.cDelay.UseVisualStyleBackColor = True
        '
        'TextStopStrain
        '
        Me.TextStopStrain.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextStopStrain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextStopStrain.Location = New System.Drawing.Point(387, 75)
        Me.TextStopStrain.Name = "TextStopStrain"
        Me.TextStopStrain.Size = New System.Drawing.Size(62, 26)
        Me.TextStopStrain.TabIndex = 33
        '
        'rbStopStrain
        '
        Me.rbStopStrain.AutoSize = True
        Me.rbStopStrain.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbStopStrain.Location = New System.Drawing.Point(193, 73)
        Me.rbStopStrain.Name = "rbStopStrain"
        Me.rbStopStrain.Size = New System.Drawing.Size(150, 24)
        Me.rbStopStrain.TabIndex = 231
        Me.rbStopStrain.TabStop = True
        Me.rbStopStrain.Text = "% Percent Strain:"
        Me.rbStopStrain.UseVisualStyleBackColor = True
        '
        'rbStopPeak
        '
        Me.rbStopPeak.AutoSize = True
        Me.rbStopPeak.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbStopPeak.Location = New System.Drawing.Point(193, 43)
        Me.rbStopPeak.Name = "rbStopPeak"
        Me.rbStopPeak.Size = New System.Drawing.Size(191, 24)
        Me.rbStopPeak.TabIndex = 230
        Me.rbStopPeak.TabStop = True
        Me.rbStopPeak.Text = "Load Falls Below Peak:"
        Me.rbStopPeak.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label18.Location = New System.Drawing.Point(8, 82)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(142, 22)
        Me.Label18.TabIndex = 229
        Me.Label18.Text = "Note: Test Travel Limit 1"""
        Me.Label18.Visible = False
        '
        'LabelMessageBox
        '
        Me.LabelMessageBox.AutoSize = True
        Me.LabelMessageBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMessageBox.ForeColor = System.Drawing.Color.Red
        Me.LabelMessageBox.Location = New System.Drawing.Point(6, 171)
        Me.LabelMessageBox.Name = "LabelMessageBox"
        Me.LabelMessageBox.Size = New System.Drawing.Size(16, 13)
        Me.LabelMessageBox.TabIndex = 228
        Me.LabelMessageBox.Text = "..."
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label32.Location = New System.Drawing.Point(8, 104)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(431, 19)
        Me.Label32.TabIndex = 224
        Me.Label32.Text = "Speeds: Unconf. 0.0285-0.114 in/min UU 0.0171-0.057 in/min CU/CD 0.0001-0.0009"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label17.Location = New System.Drawing.Point(3, 19)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(100, 13)
        Me.Label17.TabIndex = 142
        Me.Label17.Text = "Record every (sec):"
        '
        'ListView1
        '
        Me.ListView1.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ListView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ListView1.HideSelection = False
        Me.ListView1.Location = New System.Drawing.Point(11, 190)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(438, 130)
        Me.ListView1.TabIndex = 140
        Me.ListView1.UseCompatibleStateImageBehavior = False
        '
        'ButtonStop
        '
        Me.ButtonStop.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonStop.Enabled = False
        Me.ButtonStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStop.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonStop.Location = New System.Drawing.Point(306, 126)
        Me.ButtonStop.Name = "ButtonStop"
        Me.ButtonStop.Size = New System.Drawing.Size(144, 41)
        Me.ButtonStop.TabIndex = 138
        Me.ButtonStop.Text = "Stop Test"
        Me.ButtonStop.UseVisualStyleBackColor = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(101, 50)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(64, 13)
        Me.Label28.TabIndex = 214
        Me.Label28.Text = "Below Peak"
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextBox3.Location = New System.Drawing.Point(104, 12)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(43, 26)
        Me.TextBox3.TabIndex = 31
        '
        'CheckStop
        '
        Me.CheckStop.AutoSize = True
        Me.CheckStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckStop.Location = New System.Drawing.Point(171, 15)
        Me.CheckStop.Name = "CheckStop"
        Me.CheckStop.Size = New System.Drawing.Size(177, 24)
        Me.CheckStop.TabIndex = 213
        Me.CheckStop.Text = "Auto Stop test when:"
        Me.CheckStop.UseVisualStyleBackColor = True
        '
        'ButtonStart
        '
        Me.ButtonStart.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonStart.Enabled = False
        Me.ButtonStart.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ButtonStart.Location = New System.Drawing.Point(141, 126)
        Me.ButtonStart.Name = "ButtonStart"
        Me.ButtonStart.Size = New System.Drawing.Size(158, 41)
        Me.ButtonStart.TabIndex = 34
        Me.ButtonStart.Text = "Start Test"
        Me.ButtonStart.UseVisualStyleBackColor = False
        '
        'TextStopPeak
        '
        Me.TextStopPeak.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextStopPeak.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TextStopPeak.Location = New System.Drawing.Point(387, 43)
        Me.TextStopPeak.Name = "TextStopPeak"
        Me.TextStopPeak.Size = New System.Drawing.Size(62, 26)
        Me.TextStopPeak.TabIndex = 32
        '
        'tpMaxStrain
        '
        Me.tpMaxStrain.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tpMaxStrain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tpMaxStrain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpMaxStrain.ForeColor = System.Drawing.Color.SaddleBrown
        Me.tpMaxStrain.Location = New System.Drawing.Point(387, 578)
        Me.tpMaxStrain.Name = "tpMaxStrain"
        Me.tpMaxStrain.Size = New System.Drawing.Size(50, 13)
        Me.tpMaxStrain.TabIndex = 238
        Me.tpMaxStrain.Text = "..........."
        Me.tpMaxStrain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label7.Location = New System.Drawing.Point(327, 578)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 237
        Me.Label7.Text = "Max Strain:"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label25.Location = New System.Drawing.Point(139, 565)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(98, 13)
        Me.Label25.TabIndex = 235
        Me.Label25.Text = "Strain Rate, %/min:"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label24.Location = New System.Drawing.Point(28, 565)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 13)
        Me.Label24.TabIndex = 234
        Me.Label24.Text = "Ht/Dia Ratio:"
        '
        'tHDratio
        '
        Me.tHDratio.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tHDratio.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tHDratio.ForeColor = System.Drawing.Color.SaddleBrown
        Me.tHDratio.Location = New System.Drawing.Point(93, 565)
        Me.tHDratio.Name = "tHDratio"
        Me.tHDratio.Size = New System.Drawing.Size(49, 13)
        Me.tHDratio.TabIndex = 233
        Me.tHDratio.Text = "..........."
        Me.tHDratio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tRate
        '
        Me.tRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tRate.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tRate.ForeColor = System.Drawing.Color.SaddleBrown
        Me.tRate.Location = New System.Drawing.Point(232, 565)
        Me.tRate.Name = "tRate"
        Me.tRate.Size = New System.Drawing.Size(50, 13)
        Me.tRate.TabIndex = 232
        Me.tRate.Text = "..........."
        Me.tRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tpStress
        '
        Me.tpStress.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tpStress.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tpStress.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpStress.ForeColor = System.Drawing.Color.SaddleBrown
        Me.tpStress.Location = New System.Drawing.Point(96, 578)
        Me.tpStress.Name = "tpStress"
        Me.tpStress.Size = New System.Drawing.Size(50, 13)
        Me.tpStress.TabIndex = 227
        Me.tpStress.Text = "..........."
        Me.tpStress.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tpStrain
        '
        Me.tpStrain.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tpStrain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tpStrain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpStrain.ForeColor = System.Drawing.Color.SaddleBrown
        Me.tpStrain.Location = New System.Drawing.Point(232, 592)
        Me.tpStrain.Name = "tpStrain"
        Me.tpStrain.Size = New System.Drawing.Size(50, 13)
        Me.tpStrain.TabIndex = 228
        Me.tpStrain.Text = "..........."
        Me.tpStrain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tpDisplacement
        '
        Me.tpDisplacement.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tpDisplacement.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tpDisplacement.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpDisplacement.ForeColor = System.Drawing.Color.SaddleBrown
        Me.tpDisplacement.Location = New System.Drawing.Point(387, 565)
        Me.tpDisplacement.Name = "tpDisplacement"
        Me.tpDisplacement.Size = New System.Drawing.Size(50, 13)
        Me.tpDisplacement.TabIndex = 226
        Me.tpDisplacement.Text = "..........."
        Me.tpDisplacement.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label19.Location = New System.Drawing.Point(290, 565)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(97, 13)
        Me.Label19.TabIndex = 229
        Me.Label19.Text = "Max Displacement:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label16.Location = New System.Drawing.Point(182, 592)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 13)
        Me.Label16.TabIndex = 230
        Me.Label16.Text = "At Strain:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label15.Location = New System.Drawing.Point(31, 578)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(67, 13)
        Me.Label15.TabIndex = 231
        Me.Label15.Text = "Peak Stress:"
        '
        'tFlow
        '
        Me.tFlow.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tFlow.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tFlow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tFlow.ForeColor = System.Drawing.Color.SaddleBrown
        Me.tFlow.Location = New System.Drawing.Point(387, 592)
        Me.tFlow.Name = "tFlow"
        Me.tFlow.Size = New System.Drawing.Size(50, 13)
        Me.tFlow.TabIndex = 225
        Me.tFlow.Text = "..........."
        Me.tFlow.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tStability
        '
        Me.tStability.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.tStability.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tStability.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tStability.ForeColor = System.Drawing.Color.SaddleBrown
        Me.tStability.Location = New System.Drawing.Point(232, 578)
        Me.tStability.Name = "tStability"
        Me.tStability.Size = New System.Drawing.Size(50, 13)
        Me.tStability.TabIndex = 224
        Me.tStability.Text = "..........."
        Me.tStability.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label5.Location = New System.Drawing.Point(300, 592)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 13)
        Me.Label5.TabIndex = 223
        Me.Label5.Text = "At Displacement:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SaddleBrown
        Me.Label4.Location = New System.Drawing.Point(175, 578)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(62, 13)
        Me.Label4.TabIndex = 222
        Me.Label4.Text = "Peak Load:"
        '
        'CheckStrain
        '
        Me.CheckStrain.AutoSize = True
        Me.CheckStrain.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckStrain.Location = New System.Drawing.Point(485, 315)
        Me.CheckStrain.Name = "CheckStrain"
        Me.CheckStrain.Size = New System.Drawing.Size(118, 24)
        Me.CheckStrain.TabIndex = 246
        Me.CheckStrain.Text = "Graph Strain"
        Me.CheckStrain.UseVisualStyleBackColor = True
        '
        'CheckPenetration
        '
        Me.CheckPenetration.AutoSize = True
        Me.CheckPenetration.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckPenetration.Location = New System.Drawing.Point(485, 337)
        Me.CheckPenetration.Name = "CheckPenetration"
        Me.CheckPenetration.Size = New System.Drawing.Size(124, 24)
        Me.CheckPenetration.TabIndex = 245
        Me.CheckPenetration.Text = "Displacement"
        Me.CheckPenetration.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.tClient)
        Me.GroupBox2.Controls.Add(Me.tProjectname)
        Me.GroupBox2.Controls.Add(Me.tDate)
        Me.GroupBox2.Controls.Add(Me.Label35)
        Me.GroupBox2.Controls.Add(Me.TextBox2)
        Me.GroupBox2.Controls.Add(Me.Label34)
        Me.GroupBox2.Controls.Add(Me.Label31)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.TextBox4)
        Me.GroupBox2.Controls.Add(Me.Label27)
        Me.GroupBox2.Controls.Add(Me.TextBox1)
        Me.GroupBox2.Controls.Add(Me.BoxTest)
        Me.GroupBox2.Controls.Add(Me.tBoringPoint)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.tWidth)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.tDepth)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.tHeight)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.tDd)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.lFile)
        Me.GroupBox2.Controls.Add(Me.tMoisture)
        Me.GroupBox2.Controls.Add(Me.tProject)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.tSoil)
        Me.GroupBox2.Controls.Add(Me.bFile)
        Me.GroupBox2.Controls.Add(Me.txtGSholder)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(485, 46)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(436, 268)
        Me.GroupBox2.TabIndex = 247
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Sample Info, File Location"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(250, 63)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(36, 13)
        Me.Label26.TabIndex = 220
        Me.Label26.Text = "Client:"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(26, 61)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(74, 13)
        Me.Label20.TabIndex = 219
        Me.Label20.Text = "Project Name:"
        '
        'tClient
        '
        Me.tClient.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tClient.Location = New System.Drawing.Point(289, 53)
        Me.tClient.Name = "tClient"
        Me.tClient.Size = New System.Drawing.Size(134, 26)
        Me.tClient.TabIndex = 17
        '
        'tProjectname
        '
        Me.tProjectname.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tProjectname.Location = New System.Drawing.Point(104, 53)
        Me.tProjectname.Name = "tProjectname"
        Me.tProjectname.Size = New System.Drawing.Size(134, 26)
        Me.tProjectname.TabIndex = 16
        '
        'tDate
        '
        Me.tDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.tDate.Location = New System.Drawing.Point(104, 135)
        Me.tDate.Name = "tDate"
        Me.tDate.Size = New System.Drawing.Size(115, 26)
        Me.tDate.TabIndex = 22
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(194, 201)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(59, 13)
        Me.Label35.TabIndex = 216
        Me.Label35.Text = "Initial Pore:"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(257, 193)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(42, 26)
        Me.TextBox2.TabIndex = 28
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.Location = New System.Drawing.Point(31, 145)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(69, 13)
        Me.Label34.TabIndex = 214
        Me.Label34.Text = "Date Tested:"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(69, 32)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(31, 13)
        Me.Label31.TabIndex = 212
        Me.Label31.Text = "Test:"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.Location = New System.Drawing.Point(309, 201)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(63, 13)
        Me.Label30.TabIndex = 211
        Me.Label30.Text = "Back press:"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(378, 193)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(45, 26)
        Me.TextBox4.TabIndex = 29
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.Location = New System.Drawing.Point(11, 201)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(124, 13)
        Me.Label27.TabIndex = 207
        Me.Label27.Text = "PRESSURES: Chamber:"
        Me.Label27.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(141, 193)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(45, 26)
        Me.TextBox1.TabIndex = 27
        Me.TextBox1.Visible = False
        '
        'BoxTest
        '
        Me.BoxTest.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxTest.FormattingEnabled = True
        Me.BoxTest.Items.AddRange(New Object() {"Unconfined Compression", "UU Unconsolidated Undrained", "CU Consolidated Undrained", "CD Consolidated Drained"})
        Me.BoxTest.Location = New System.Drawing.Point(104, 19)
        Me.BoxTest.Name = "BoxTest"
        Me.BoxTest.Size = New System.Drawing.Size(319, 32)
        Me.BoxTest.TabIndex = 15
        '
        'tBoringPoint
        '
        Me.tBoringPoint.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tBoringPoint.Location = New System.Drawing.Point(104, 109)
        Me.tBoringPoint.Name = "tBoringPoint"
        Me.tBoringPoint.Size = New System.Drawing.Size(82, 26)
        Me.tBoringPoint.TabIndex = 20
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label12.Location = New System.Drawing.Point(194, 177)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(55, 13)
        Me.Label12.TabIndex = 144
        Me.Label12.Text = "Height, in:"
        '
        'tWidth
        '
        Me.tWidth.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tWidth.Location = New System.Drawing.Point(141, 165)
        Me.tWidth.Name = "tWidth"
        Me.tWidth.Size = New System.Drawing.Size(45, 26)
        Me.tWidth.TabIndex = 24
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(258, 117)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 13)
        Me.Label9.TabIndex = 145
        Me.Label9.Text = "Sample Depth:"
        '
        'tDepth
        '
        Me.tDepth.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDepth.Location = New System.Drawing.Point(341, 109)
        Me.tDepth.Name = "tDepth"
        Me.tDepth.Size = New System.Drawing.Size(82, 26)
        Me.tDepth.TabIndex = 21
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(16, 173)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(112, 13)
        Me.Label11.TabIndex = 146
        Me.Label11.Text = "SAMPLE Diameter, in:"
        '
        'tHeight
        '
        Me.tHeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tHeight.Location = New System.Drawing.Point(257, 165)
        Me.tHeight.Name = "tHeight"
        Me.tHeight.Size = New System.Drawing.Size(42, 26)
        Me.tHeight.TabIndex = 25
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label8.Location = New System.Drawing.Point(46, 117)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 147
        Me.Label8.Text = "Boring ID:"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(252, 145)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(85, 13)
        Me.Label23.TabIndex = 204
        Me.Label23.Text = "Dry Density, pcf:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(43, 89)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(57, 13)
        Me.Label10.TabIndex = 143
        Me.Label10.Text = "Project ID:"
        '
        'tDd
        '
        Me.tDd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tDd.Location = New System.Drawing.Point(359, 137)
        Me.tDd.Name = "tDd"
        Me.tDd.Size = New System.Drawing.Size(64, 26)
        Me.tDd.TabIndex = 23
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.Location = New System.Drawing.Point(308, 177)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(64, 13)
        Me.Label22.TabIndex = 202
        Me.Label22.Text = "Moisture, %:"
        '
        'lFile
        '
        Me.lFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lFile.Location = New System.Drawing.Point(170, 224)
        Me.lFile.Name = "lFile"
        Me.lFile.Size = New System.Drawing.Size(253, 36)
        Me.lFile.TabIndex = 125
        Me.lFile.Text = "..."
        '
        'tMoisture
        '
        Me.tMoisture.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tMoisture.Location = New System.Drawing.Point(378, 165)
        Me.tMoisture.Name = "tMoisture"
        Me.tMoisture.Size = New System.Drawing.Size(45, 26)
        Me.tMoisture.TabIndex = 26
        '
        'tProject
        '
        Me.tProject.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tProject.Location = New System.Drawing.Point(104, 81)
        Me.tProject.Name = "tProject"
        Me.tProject.Size = New System.Drawing.Size(82, 26)
        Me.tProject.TabIndex = 18
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(230, 89)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(54, 13)
        Me.Label21.TabIndex = 200
        Me.Label21.Text = "Soil Type:"
        '
        'tSoil
        '
        Me.tSoil.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tSoil.Location = New System.Drawing.Point(289, 81)
        Me.tSoil.Name = "tSoil"
        Me.tSoil.Size = New System.Drawing.Size(134, 26)
        Me.tSoil.TabIndex = 19
        '
        'bFile
        '
        Me.bFile.BackColor = System.Drawing.SystemColors.Control
        Me.bFile.Enabled = False
        Me.bFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bFile.ForeColor = System.Drawing.SystemColors.ControlText
        Me.bFile.Location = New System.Drawing.Point(6, 221)
        Me.bFile.Name = "bFile"
        Me.bFile.Size = New System.Drawing.Size(158, 42)
        Me.bFile.TabIndex = 30
        Me.bFile.Text = "Set File"
        Me.bFile.UseVisualStyleBackColor = False
        '
        'txtGSholder
        '
        Me.txtGSholder.Location = New System.Drawing.Point(15, 24)
        Me.txtGSholder.Multiline = True
        Me.txtGSholder.Name = "txtGSholder"
        Me.txtGSholder.Size = New System.Drawing.Size(26, 27)
        Me.txtGSholder.TabIndex = 197
        Me.txtGSholder.Visible = False
        '
        'RichSaveHolder
        '
        Me.RichSaveHolder.Location = New System.Drawing.Point(608, 322)
        Me.RichSaveHolder.Name = "RichSaveHolder"
        Me.RichSaveHolder.Size = New System.Drawing.Size(73, 28)
        Me.RichSaveHolder.TabIndex = 248
        Me.RichSaveHolder.Text = ""
        Me.RichSaveHolder.Visible = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'TimerLowering
        '
        Me.TimerLowering.Interval = 500
        '
        'TimerDown
        '
        Me.TimerDown.Interval = 500
        '
        'TimerRaising
        '
        Me.TimerRaising.Interval = 500
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(73, 592)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(24, 13)
        Me.Label29.TabIndex = 249
        Me.Label29.Text = "ET:"
        '
        'LabelET
        '
        Me.LabelET.AutoSize = True
        Me.LabelET.Location = New System.Drawing.Point(103, 592)
        Me.LabelET.Name = "LabelET"
        Me.LabelET.Size = New System.Drawing.Size(13, 13)
        Me.LabelET.TabIndex = 250
        Me.LabelET.Text = ".."
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(718, 316)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(125, 24)
        Me.CheckBox1.TabIndex = 251
        Me.CheckBox1.Text = "Failure Image"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.Resources.delete_icon
        Me.Button2.Location = New System.Drawing.Point(892, 341)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(29, 25)
        Me.Button2.TabIndex = 255
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.Rotate_right90
        Me.Button1.Location = New System.Drawing.Point(892, 315)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(28, 28)
        Me.Button1.TabIndex = 254
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'btnFailure
        '
        Me.btnFailure.Image = My.Resources.Resources.camera2
        Me.btnFailure.Location = New System.Drawing.Point(847, 313)
        Me.btnFailure.Name = "btnFailure"
        Me.btnFailure.Size = New System.Drawing.Size(39, 30)
        Me.btnFailure.TabIndex = 253
        Me.btnFailure.UseVisualStyleBackColor = True
        Me.btnFailure.Visible = False
        '
        'pbSketch
        '
        Me.pbSketch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pbSketch.Image = My.Resources.Resources.InitialSketch
        Me.pbSketch.InitialImage = My.Resources.Resources.InitialSketch
        Me.pbSketch.Location = New System.Drawing.Point(626, 366)
        Me.pbSketch.Name = "pbSketch"
        Me.pbSketch.Size = New System.Drawing.Size(157, 243)
        Me.pbSketch.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbSketch.TabIndex = 252
        Me.pbSketch.TabStop = False
        Me.pbSketch.Visible = False
        '
        'pbStressFiller
        '
        Me.pbStressFiller.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbStressFiller.Location = New System.Drawing.Point(485, 366)
        Me.pbStressFiller.Name = "pbStressFiller"
        Me.pbStressFiller.Size = New System.Drawing.Size(18, 100)
        Me.pbStressFiller.TabIndex = 243
        Me.pbStressFiller.TabStop = False
        '
        'pbStrain
        '
        Me.pbStrain.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbStrain.Image = My.Resources.Resources.strain3
        Me.pbStrain.Location = New System.Drawing.Point(671, 591)
        Me.pbStrain.Name = "pbStrain"
        Me.pbStrain.Size = New System.Drawing.Size(250, 18)
        Me.pbStrain.TabIndex = 242
        Me.pbStrain.TabStop = False
        '
        'pbDisplacement
        '
        Me.pbDisplacement.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbDisplacement.Image = My.Resources.Resources.Displacement3
        Me.pbDisplacement.Location = New System.Drawing.Point(671, 591)
        Me.pbDisplacement.Name = "pbDisplacement"
        Me.pbDisplacement.Size = New System.Drawing.Size(250, 18)
        Me.pbDisplacement.TabIndex = 241
        Me.pbDisplacement.TabStop = False
        '
        'pbStress
        '
        Me.pbStress.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbStress.Image = My.Resources.Resources.stress3mPa
        Me.pbStress.ImageLocation = ""
        Me.pbStress.Location = New System.Drawing.Point(485, 464)
        Me.pbStress.Name = "pbStress"
        Me.pbStress.Size = New System.Drawing.Size(18, 145)
        Me.pbStress.TabIndex = 240
        Me.pbStress.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox1.Location = New System.Drawing.Point(500, 366)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(421, 225)
        Me.PictureBox1.TabIndex = 239
        Me.PictureBox1.TabStop = False
        '
        'pbStrainFiller
        '
        Me.pbStrainFiller.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pbStrainFiller.Location = New System.Drawing.Point(500, 591)
        Me.pbStrainFiller.Name = "pbStrainFiller"
        Me.pbStrainFiller.Size = New System.Drawing.Size(181, 18)
        Me.pbStrainFiller.TabIndex = 244
        Me.pbStrainFiller.TabStop = False
        '
        'GroupBoxUSBkeyDisconnected
        '
        Me.GroupBoxUSBkeyDisconnected.Controls.Add(Me.CheckDevUSB)
        Me.GroupBoxUSBkeyDisconnected.Controls.Add(Me.Label13)
        Me.GroupBoxUSBkeyDisconnected.Location = New System.Drawing.Point(12, 41)
        Me.GroupBoxUSBkeyDisconnected.Name = "GroupBoxUSBkeyDisconnected"
        Me.GroupBoxUSBkeyDisconnected.Size = New System.Drawing.Size(462, 186)
        Me.GroupBoxUSBkeyDisconnected.TabIndex = 256
        Me.GroupBoxUSBkeyDisconnected.TabStop = False
        Me.GroupBoxUSBkeyDisconnected.Text = "USB Key Disconnected"
        Me.GroupBoxUSBkeyDisconnected.Visible = False
        '
        'CheckDevUSB
        '
        Me.CheckDevUSB.AutoSize = True
        Me.CheckDevUSB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckDevUSB.Location = New System.Drawing.Point(67, 93)
        Me.CheckDevUSB.Name = "CheckDevUSB"
        Me.CheckDevUSB.Size = New System.Drawing.Size(65, 17)
        Me.CheckDevUSB.TabIndex = 217
        Me.CheckDevUSB.Text = "Practice"
        Me.CheckDevUSB.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(6, 32)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(220, 54)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "The USB License Key is not connected. Connection to test equipment unavailable."
        '
        'TimerDelay
        '
        Me.TimerDelay.Interval = 1000
        '
        'CheckForUpdatesToolStripMenuItem
        '
        Me.CheckForUpdatesToolStripMenuItem.Name = "CheckForUpdatesToolStripMenuItem"
        Me.CheckForUpdatesToolStripMenuItem.Size = New System.Drawing.Size(238, 30)
        Me.CheckForUpdatesToolStripMenuItem.Text = "Check for Updates"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(189, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(933, 619)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btnFailure)
        Me.Controls.Add(Me.pbSketch)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.LabelET)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.RichSaveHolder)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.CheckStrain)
        Me.Controls.Add(Me.CheckPenetration)
        Me.Controls.Add(Me.pbStressFiller)
        Me.Controls.Add(Me.pbStrain)
        Me.Controls.Add(Me.pbDisplacement)
        Me.Controls.Add(Me.pbStress)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.pbStrainFiller)
        Me.Controls.Add(Me.tpMaxStrain)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.tHDratio)
        Me.Controls.Add(Me.tRate)
        Me.Controls.Add(Me.tpStress)
        Me.Controls.Add(Me.tpStrain)
        Me.Controls.Add(Me.tpDisplacement)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.tFlow)
        Me.Controls.Add(Me.tStability)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.GroupBoxUSBkeyDisconnected)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Form1"
        Me.Text = "TRIAXIAL Compression Test [UU CU CD or Unconfined] "
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.pMotorRetrofit.ResumeLayout(False)
        Me.pMotorRetrofit.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.pbSketch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbStressFiller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbStrain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbDisplacement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbStress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbStrainFiller, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxUSBkeyDisconnected.ResumeLayout(False)
        Me.GroupBoxUSBkeyDisconnected.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
