' Holds the instance state of a Windows Forms window. That state covers reading counters, current
' and peak values, motor and timer flags, print page counters, unit strings and product status
' values. It sits alongside the menu, input, display, serial-port, timer and print components
' declared with it. All fields are instance members, so each open copy of the form keeps its own
' run state. Value fields start at their defaults: False, 0, or Nothing for strings. Every control
' and component is declared WithEvents, so methods marked with Handles attach to whatever object
' is assigned to the field.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts False. Dim at class level makes this and every other Dim field private to the class.
    ''' </summary>
    Dim portsOpen As Boolean
    Dim ReadingNo As Integer
    ''' <summary>
    ''' Decimal keeps values in base-10 with fixed precision, so differences such as start against
    ''' current dial pick up no binary rounding. Each of these starts at 0 until assigned.
    ''' </summary>
    Dim startDial As Decimal
    ''' <summary>
    ''' Declared Double, unlike the Decimal fields around it. Decimal to Double is a widening
    ''' conversion, but Double to Decimal is narrowing and needs CDec under Option Strict On.
    ''' </summary>
    Dim et As Double
    Dim curload As Decimal
    Dim curdial As Decimal
    Dim travel As Decimal
    ''' <summary>
    ''' The peak fields start at 0 with the form. Their declarations never reset them, so they keep
    ''' any earlier value until code assigns them again.
    ''' </summary>
    Dim peakLoad As Decimal
    Dim peakStress As Decimal
    Dim peakStrain As Decimal
    Dim peakPenetration As Decimal
    Dim maxPenetration As Decimal
    ''' <summary>
    ''' As a Decimal, dividing by this while it is still 0 throws DivideByZeroException, whereas
    ''' Double division would give infinity.
    ''' </summary>
    Dim Area As Decimal
    Dim sheight As Decimal
    Dim testRunning As Boolean
    ''' <summary>
    ''' Starts as Nothing, not as an empty string, so any check on it has to allow for Nothing, for
    ''' example with String.IsNullOrEmpty.
    ''' </summary>
    Dim current_file As String
    ''' <summary>
    ''' Integer with a default of 0.
    ''' </summary>
    Dim numPages As Integer
    ' The page that PrintDocument1 is printing
    Dim pageNo As Integer
    ' Page setter for Print Setup
    Dim PrintPageSettings As New System.Drawing.Printing.PageSettings()
    ''' <summary>
    ''' These three Decimal values start at 0.
    ''' </summary>
    Dim PracticeLoad As Decimal
    Dim PracticeDispl As Decimal
    Dim PracticePore As Decimal
    Dim finalET As Decimal
    Dim finalStrain As Decimal
    ''' <summary>
    ''' Starts False when the form is created.
    ''' </summary>
    Dim is_Dirty As Boolean
    ''' <summary>
    ''' Public, unlike the Dim fields, so other classes holding a reference to the form can read or
    ''' replace these unit strings. Each is Nothing until assigned, and VB string concatenation
    ''' treats Nothing as an empty string.
    ''' </summary>
    Public unitForce As String
    Public unitLength As String
    Public unitKforce As String
    Public unitArea As String
    Public unitDensity As String
    Public unitLoad As String
    Public units As String
    ''' <summary>
    ''' Integer counter with a default of 0.
    ''' </summary>
    Dim traveldrops As Integer
    ''' <summary>
    ''' Decimal values starting at 0.
    ''' </summary>
    Dim previous_load As Decimal
    Dim actualPeakLoad As Decimal
    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Dim peakreached As Boolean
    Dim actualET As Decimal
    Dim LoadRate As Decimal
    Dim actualPeaket As Decimal
    Dim peakET As Decimal
    ''' <summary>
    ''' Two separate Booleans, both starting False. Nothing in their types stops both from being
    ''' True at the same time.
    ''' </summary>
    Dim MotorLowering As Boolean
    Dim MotorRaising As Boolean
    ''' <summary>
    ''' Declared Decimal, not Boolean like the flags next to it, so it holds a number with a default
    ''' of 0.
    ''' </summary>
    Dim MotorHome As Decimal
    ''' <summary>
    ''' Decimal values starting at 0, one beside each of the three motor timers declared below.
    ''' </summary>
    Dim TimerLoweringET As Decimal
    Dim TimerRaisingET As Decimal
    Dim TimerDownET As Decimal
    Dim MotorDownM As Boolean
    ''' <summary>
    ''' Starts False.
    ''' </summary>
    Dim fileHasSketchImage As Boolean

    ' Parameters for validating the Activation of the Software
    Dim RegistryProduct As String
    ''' <summary>
    ''' Nothing until assigned.
    ''' </summary>
    Dim LICENCE_NO As String
    ''' <summary>
    ''' Integer values starting at 0.
    ''' </summary>
    Dim CONCURRENT_APPS As Integer
    Dim mintTrialPeriod As Integer
    ''' <summary>
    ''' String, Nothing until assigned.
    ''' </summary>
    Dim ProductStatus As String

    ' countdown seconds while machine in dwell or delay
    Dim timer_countdown As Integer

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Menu items declared WithEvents, so each Click handler binds through its Handles clause.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToGeosystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Button12 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button10 As Button
    ''' <summary>
    ''' Combo box, separate from BoxCOM below, so each of the two serial-port selections has its own
    ''' list.
    ''' </summary>
    Friend WithEvents BoxMotorPort As ComboBox
    Friend WithEvents RtSLoadReadHolder As RichTextBox
    Friend WithEvents LtNdial As Label
    ''' <summary>
    ''' Check boxes expose Checked, which starts at whatever value the designer sets.
    ''' </summary>
    Friend WithEvents CheckDev As CheckBox
    Friend WithEvents LtNload As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents btnTare As Button
    Friend WithEvents btnOpenPorts As Button
    Friend WithEvents LabelPort As Label
    Friend WithEvents BoxCOM As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents btnClosePorts As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Label17 As Label
    ''' <summary>
    ''' A ListView holds rows as ListViewItem objects with subitems for each column.
    ''' </summary>
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ButtonStop As Button
    Friend WithEvents Label28 As Label
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents CheckStop As CheckBox
    Friend WithEvents ButtonStart As Button
    Friend WithEvents TextStopPeak As TextBox
    Friend WithEvents tpMaxStrain As TextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label25 As Label
    Friend WithEvents Label24 As Label
    Friend WithEvents tHDratio As TextBox
    Friend WithEvents tRate As TextBox
    Friend WithEvents tpStress As TextBox
    Friend WithEvents tpStrain As TextBox
    Friend WithEvents tpDisplacement As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents tFlow As TextBox
    Friend WithEvents tStability As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    ''' <summary>
    ''' Radio buttons in the same container are mutually exclusive: checking one clears the others.
    ''' </summary>
    Friend WithEvents CheckStrain As RadioButton
    Friend WithEvents CheckPenetration As RadioButton
    ''' <summary>
    ''' Picture boxes display an Image; replacing it without disposing the old image leaves that
    ''' image's resources in use.
    ''' </summary>
    Friend WithEvents pbStressFiller As PictureBox
    Friend WithEvents pbStrain As PictureBox
    Friend WithEvents pbDisplacement As PictureBox
    Friend WithEvents pbStress As PictureBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents pbStrainFiller As PictureBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents tBoringPoint As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents tWidth As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents tDepth As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents tHeight As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents tDd As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents lFile As Label
    Friend WithEvents tMoisture As TextBox
    Friend WithEvents tProject As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents tSoil As TextBox
    Friend WithEvents bFile As Button
    Friend WithEvents txtGSholder As TextBox
    Friend WithEvents RichSaveHolder As RichTextBox
    ''' <summary>
    ''' One of two separate SerialPort components, each with its own port name, settings and
    ''' buffers. SerialPort raises DataReceived on a thread-pool thread, so a handler that updates
    ''' controls must marshal back with Invoke or BeginInvoke.
    ''' </summary>
    Friend WithEvents PortSerial As IO.Ports.SerialPort
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents SaveFileDialog1 As SaveFileDialog
    ''' <summary>
    ''' Timer fields raise Tick at their Interval only while Enabled.
    ''' </summary>
    Friend WithEvents TimerTest As Timer
    ''' <summary>
    ''' PrintDocument raises PrintPage once per page. It prints a further page only while the
    ''' handler sets HasMorePages to True.
    ''' </summary>
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    ''' <summary>
    ''' The preview and print dialogs work on the PrintDocument assigned to their Document property.
    ''' </summary>
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents TimerPractice As Timer
    ''' <summary>
    ''' Second SerialPort, independent of PortSerial. The threading rule for DataReceived applies
    ''' here too.
    ''' </summary>
    Friend WithEvents PortMotor As IO.Ports.SerialPort
    Friend WithEvents Label31 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents BoxTest As ComboBox
    Friend WithEvents Label32 As Label
    Friend WithEvents Label33 As Label
    Friend WithEvents LabelHome As Label
    Friend WithEvents LabelDown As Label
    Friend WithEvents LabelUp As Label
    Friend WithEvents LabelLowering As Label
    Friend WithEvents LabelMessageBox As Label
    Friend WithEvents TimerLowering As Timer
    Friend WithEvents TimerDown As Timer
    Friend WithEvents TimerRaising As Timer
    Friend WithEvents Label34 As Label
    Friend WithEvents ExportToPDFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PDFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CompanyInfoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents tSLoadReadHolder As TextBox
    Friend WithEvents Label35 As Label
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents CheckPore As CheckBox
    Friend WithEvents tNloadPressure As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents TimerET As Timer
    Friend WithEvents Label29 As Label
    Friend WithEvents LabelET As Label
    ''' <summary>
    ''' DateTimePicker.Value is a DateTime.
    ''' </summary>
    Friend WithEvents tDate As DateTimePicker
    Friend WithEvents SettingsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents pbSketch As PictureBox
    Friend WithEvents btnFailure As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Button2 As Button
    Friend WithEvents TextStopStrain As TextBox
    ''' <summary>
    ''' These two radio buttons are mutually exclusive if they share a container.
    ''' </summary>
    Friend WithEvents rbStopStrain As RadioButton
    Friend WithEvents rbStopPeak As RadioButton
    Friend WithEvents ActivationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Label26 As Label
    Friend WithEvents Label20 As Label
    Friend WithEvents tClient As TextBox
    Friend WithEvents tProjectname As TextBox
    ''' <summary>
    ''' A GroupBox shows or hides all its child controls together through its Visible property.
    ''' </summary>
    Friend WithEvents GroupBoxUSBkeyDisconnected As GroupBox
    Friend WithEvents Label13 As Label
    Friend WithEvents CheckDevUSB As CheckBox
    Friend WithEvents pMotorRetrofit As Panel
    Friend WithEvents UpdateAvailableToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lDelay As Label
    Friend WithEvents tDelay As TextBox
    Friend WithEvents cDelay As CheckBox
    ''' <summary>
    ''' Fully qualified as the Windows Forms timer. Its Tick runs on the UI thread, so its handler
    ''' may touch controls directly.
    ''' </summary>
    Friend WithEvents TimerDelay As System.Windows.Forms.Timer
    Friend WithEvents CheckForUpdatesToolStripMenuItem As ToolStripMenuItem
End Class
