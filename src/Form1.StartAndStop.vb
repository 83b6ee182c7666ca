Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the saved settings into the controls and lists the machine's serial ports.
    ''' </summary>
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        units = My.Settings1.Default.UNITS
        ToggleUnitsMenu(units)
        BoxTest.SelectedItem = My.Settings1.Default.TEST
        If My.Settings1.Default.GraphDisplacement Then
            CheckPenetration.Checked = True
        Else
            CheckStrain.Checked = True
        End If
        TextStopPeak.Text = My.Settings1.Default.DROPS
        TextStopStrain.Text = My.Settings1.Default.DROPS_STRAIN
        CheckStop.Checked = My.Settings1.Default.AUTO_STOP
        toggleAutoStop(My.Settings1.Default.AUTO_STOP, My.Settings1.Default.AUTO_STOP_INDEX)
        TextBox3.Text = My.Settings1.Default.Freq
        cDelay.Checked = My.Settings1.Default.DELAY
        tDelay.Text = My.Settings1.Default.DELAY_TIME
        tWidth.Text = My.Settings1.Default.Width
        tHeight.Text = My.Settings1.Default.Height
        pMotorRetrofit.Visible = My.Settings1.Default.MOTOR_CONTROL
        BoxCOM.Items.AddRange(IO.Ports.SerialPort.GetPortNames())
        BoxMotorPort.Items.AddRange(IO.Ports.SerialPort.GetPortNames())
        BoxCOM.SelectedItem = My.Settings1.Default.PortCOM
        BoxMotorPort.SelectedItem = My.Settings1.Default.PortMOTOR
        AddDirtyEvent(Me)
        If Not KeyFound() Then
            GroupBox1.Visible = False
            GroupBoxUSBkeyDisconnected.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Asks the key library for the USB keys that are connected. No key, or an error, is False.
    ''' </summary>
    Private Function KeyFound() As Boolean
        Dim numFound As Integer
        Try
            Dim ret As Integer = DCGetInfo(TYPE_MASK_ALL, MODEL_MASK_ALL, "", MAX_USB_DEVICES, numFound,
                New Integer(MAX_USB_DEVICES - 1) {}, New Integer(MAX_USB_DEVICES - 1) {},
                New Byte(MAX_USB_DEVICES * MAX_PRODCODE_LEN - 1) {}, New UInt32(MAX_USB_DEVICES - 1) {},
                New Integer(MAX_USB_DEVICES - 1) {})
            Return ret = 0 AndAlso numFound > 0
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The Practice box of the USB group checks and unchecks Practice, which does the rest.
    ''' </summary>
    Private Sub CheckDevUSB_CheckedChanged(sender As Object, e As EventArgs) Handles CheckDevUSB.CheckedChanged
        CheckDev.Checked = CheckDevUSB.Checked
    End Sub

    ''' <summary>
    ''' Applies the update code that the maker sends to the USB key and says what came back.
    ''' </summary>
    Private Sub ActivationToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ActivationToolStripMenuItem.Click
        Dim code As String = InputBox("Enter the update code:", "Activation")
        If code = "" Then Exit Sub
        Dim confirmation As Integer
        Dim extendedError As Integer
        Dim ret As Integer = DCDoUpdateCodeString(code, confirmation, extendedError)
        If ret = 0 Then
            MessageBox.Show("The update code was applied. Confirmation code: " & confirmation)
        Else
            MessageBox.Show("The update code was refused. Return " & ret & ", extended error " & extendedError & ".")
        End If
    End Sub

    Private Sub CheckForUpdatesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click, UpdateAvailableToolStripMenuItem.Click
        Dim update As String = CurrentVersion.AvailableUpdate()
        If update = "False" Then
            MessageBox.Show("No update is available.")
        Else
            UpdateAvailableToolStripMenuItem.Visible = True
            MessageBox.Show("An update is available: " & update)
        End If
    End Sub

    ''' <summary>
    ''' Enables the auto-stop choices when on and disables them when off. Index 1 chooses the drop
    ''' below peak, 2 the strain.
    ''' </summary>
    Private Sub toggleAutoStop(ByVal onOff As Boolean, ByVal index As Integer)
        rbStopPeak.Enabled = onOff
        rbStopStrain.Enabled = onOff
        TextStopPeak.Enabled = onOff
        TextStopStrain.Enabled = onOff
        If index = 1 Then
            rbStopPeak.Checked = True
        ElseIf index = 2 Then
            rbStopStrain.Checked = True
        End If
    End Sub

    Private Sub rbStop_CheckedChanged(sender As Object, e As EventArgs) Handles rbStopPeak.CheckedChanged, rbStopStrain.CheckedChanged
        If rbStopPeak.Checked Then
            My.Settings1.Default.AUTO_STOP_INDEX = 1
        ElseIf rbStopStrain.Checked Then
            My.Settings1.Default.AUTO_STOP_INDEX = 2
        End If
        My.Settings1.Default.Save()
    End Sub

    ''' <summary>
    ''' Shows the popup keyboard when Keyboards is on and returns what was typed when it closes with
    ''' OK or Tab. Cancel, or Keyboards off, gives back the old text.
    ''' </summary>
    Private Function open_tsKeyboard(ByVal title As String, ByVal oldText As String, ByVal caps As Boolean) As String
        If Not My.Settings1.Default.Keyboards Then Return oldText
        Dim frmKeyboard As New tsKeyboard()
        frmKeyboard.Text = title
        frmKeyboard.Title = title
        frmKeyboard.exValue = oldText
        frmKeyboard.CAPS = caps
        Dim answer As DialogResult = frmKeyboard.ShowDialog()
        If answer = DialogResult.OK OrElse answer = DialogResult.Yes Then Return frmKeyboard.Data
        Return oldText
    End Function

    ''' <summary>
    ''' The same keyboard, whose digit, sign and decimal keys serve numbers; an entry that is not a
    ''' number keeps the old text.
    ''' </summary>
    Private Function open_tsNumericKeypad(ByVal title As String, ByVal oldText As String, ByVal caps As Boolean, ByVal allowDecimal As Boolean) As String
        Dim entry As String = open_tsKeyboard(title, oldText, caps)
        If IsNumeric(entry) Then Return entry
        Return oldText
    End Function

    Private Sub HelpToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem1.Click
        AboutToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    Private Sub ExitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub SettingsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SettingsToolStripMenuItem.Click
        Dim dia As New diaSettings()
        dia.ShowDialog()
        units = My.Settings1.Default.UNITS
        ToggleUnitsMenu(units)
        pMotorRetrofit.Visible = My.Settings1.Default.MOTOR_CONTROL
    End Sub

    ''' <summary>
    ''' Set File: writes the head of a new test file, makes it the current file and puts up the
    ''' table. The head holds the tagged lines x1x to x18x, filled from the form as a save fills
    ''' them, and the column line.
    ''' </summary>
    Private Sub bFile_Click(sender As Object, e As EventArgs) Handles bFile.Click
        SaveFileDialog1.Filter = "Prineria (*.trx)|*.trx"
        SaveFileDialog1.FileName = SuggestedFileName()
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        tHDratio.Text = ""
        If IsNumeric(tHeight.Text) AndAlso IsNumeric(tWidth.Text) AndAlso Val(tWidth.Text) <> 0 Then
            tHDratio.Text = Format(CDec(tHeight.Text) / CDec(tWidth.Text), "0.00")
        End If
        Dim head As String = ""
        For tag As Integer = 1 To 18
            head &= "x" & tag & "x," & If(tag = 9, "Ht/Dia Ratio," & tHDratio.Text, "") & vbCrLf
        Next
        File.WriteAllText(SaveFileDialog1.FileName, head & "Reading No, ET-sec, Force, Travel, Stress, Strain, Pore" & vbCrLf)
        current_file = SaveFileDialog1.FileName
        lFile.Text = current_file
        HardSavePopulateHolder()
        File.WriteAllText(current_file, RichSaveHolder.Text)

        ListView1.Clear()
        AddTableColumns()
        ClearGraph()
        ButtonStart.Enabled = True
    End Sub

    ''' <summary>
    ''' Start Test: the sample's diameter and height give Area (in2, or cm2 from mm) and sheight.
    ''' With Start Delay checked, TimerDelay counts tDelay seconds down before the test starts.
    ''' </summary>
    Private Sub ButtonStart_Click(sender As Object, e As EventArgs) Handles ButtonStart.Click
        If Not IsNumeric(tWidth.Text) OrElse Not IsNumeric(tHeight.Text) Then
            MessageBox.Show("Enter the sample's diameter and height.")
            Exit Sub
        End If
        Area = CDec(Math.PI) * CDec(tWidth.Text) * CDec(tWidth.Text) / 4
        If My.Settings1.Default.UNITS = "Metric" Then
            Area = Area / 100
        End If
        sheight = CDec(tHeight.Text)
        If IsNumeric(LtNdial.Text) Then startDial = CDec(LtNdial.Text)
        ReadingNo = 0
        traveldrops = 0

        ButtonStart.Enabled = False
        ButtonStop.Enabled = True
        bFile.Enabled = False
        ChangeBackColors(4)
        If cDelay.Checked AndAlso Val(tDelay.Text) > 0 Then
            timer_countdown = CInt(Val(tDelay.Text))
            LabelMessageBox.Text = "Test starts in " & timer_countdown & " s"
            TimerDelay.Enabled = True
        Else
            StartTest()
        End If
    End Sub

    Private Sub TimerDelay_Tick(sender As Object, e As EventArgs) Handles TimerDelay.Tick
        timer_countdown -= 1
        LabelMessageBox.Text = "Test starts in " & timer_countdown & " s"
        If timer_countdown <= 0 Then
            TimerDelay.Enabled = False
            LabelMessageBox.Text = ""
            StartTest()
        End If
    End Sub

    ''' <summary>
    ''' Starts the elapsed-time timer and the record timer, which records every TextBox3 seconds.
    ''' </summary>
    Private Sub StartTest()
        et = 0
        actualET = 0
        testRunning = True
        TimerET.Enabled = True
        TimerTest.Interval = Math.Max(1, CInt(Val(TextBox3.Text))) * 1000
        TimerTest.Enabled = True
    End Sub

    Private Sub TimerET_Tick(sender As Object, e As EventArgs) Handles TimerET.Tick
        et += TimerET.Interval / 1000
        actualET = et
        LabelET.Text = Format(et, "0.0")
    End Sub

    Private Sub TimerTest_Tick(sender As Object, e As EventArgs) Handles TimerTest.Tick
        If testRunning Then RecordReading()
    End Sub

    ''' <summary>
    ''' Stop Test, which the auto stop calls too: stops the timers, then appends the separator and
    ''' the results x31x to x37x to the file and to RichSaveHolder.
    ''' </summary>
    Private Sub ButtonStop_Click(sender As Object, e As EventArgs) Handles ButtonStop.Click
        TimerDelay.Enabled = False
        TimerTest.Enabled = False
        TimerET.Enabled = False
        ButtonStop.Enabled = False
        bFile.Enabled = True
        CheckBox1.Visible = True
        If Not testRunning Then Exit Sub
        testRunning = False

        Dim results As String = "-----------,-----------,------------" & vbCrLf &
            "x31x,Peak Load," & tStability.Text & vbCrLf &
            "x32x,Displacement at Peak," & tFlow.Text & vbCrLf &
            "x33x,Peak Stress," & tpStress.Text & vbCrLf &
            "x34x,Strain at Peak," & tpStrain.Text & vbCrLf &
            "x35x,Max Displacement," & tpDisplacement.Text & vbCrLf &
            "x36x,Strain Rate," & tRate.Text & vbCrLf &
            "x37x,Max Strain," & tpMaxStrain.Text & vbCrLf
        File.AppendAllText(lFile.Text, results)
        RichSaveHolder.AppendText(results)
    End Sub

    ''' <summary>
    ''' Failure Image shows or hides the sketch and its buttons, and Save and the PDF carry the
    ''' sketch only while it is checked.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        fileHasSketchImage = CheckBox1.Checked
        pbSketch.Visible = CheckBox1.Checked
        btnFailure.Visible = CheckBox1.Checked
        Button1.Visible = CheckBox1.Checked
        Button2.Visible = CheckBox1.Checked
    End Sub

    Private Sub btnFailure_Click(sender As Object, e As EventArgs) Handles btnFailure.Click
        OpenFileDialog1.Filter = "Image File (*.jpg, *.jpeg, *.gif, *.bmp, *.png) | *.jpg; *.jpeg; *.gif; *.bmp; *.png"
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            pbSketch.Image = Image.FromFile(OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' Turns the sketch 90 degrees to the right.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        pbSketch.Image.RotateFlip(RotateFlipType.Rotate90FlipNone)
        pbSketch.Refresh()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        pbSketch.Image = pbSketch.InitialImage
        CheckBox1.Checked = False
    End Sub

    Private Sub PrintDocument1_BeginPrint(sender As Object, e As Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        pageNo = 0
    End Sub

    ''' <summary>
    ''' Prints the report: page 1 holds the heading, the sample and result fields, the graph and the
    ''' first 13 rows; each later page the next 44 rows, up to numPages.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        pageNo += 1
        Dim font As New Font("Arial", 9)
        Dim x As Integer = e.MarginBounds.Left
        Dim y As Integer = e.MarginBounds.Top
        Dim firstRow As Integer = 0
        Dim rows As Integer = 13
        ' Mono places a printer's text in points where the page unit is 1/100 inch, so the
        ' printer's page is laid out in points: k turns each 1/100 inch into points. The preview
        ' keeps its unit.
        Dim k As Single = 1
        If Not PrintDocument1.PrintController.IsPreview Then
            e.Graphics.PageUnit = GraphicsUnit.Point
            k = 0.72F
        End If
        If pageNo = 1 Then
            Dim title As String = "Triaxial Compressive Strength of Cohesive Soil"
            If BoxTest.SelectedItem = "Unconfined Compression" Then title = "Unconfined Compressive Strength of Cohesive Soil"
            e.Graphics.DrawString(title, New Font("Arial", 14, FontStyle.Bold), Brushes.Black, x * k, y * k)
            e.Graphics.DrawString(BoxTest.SelectedItem, font, Brushes.Black, x * k, (y + 30) * k)
            Dim fields(,) As String = {
                {"Boring No:", tBoringPoint.Text, "Sample Moisture, %:", tMoisture.Text},
                {"Boring Depth, ft:", tDepth.Text, "Sample Dry Density, pcf:", tDd.Text},
                {"Date Tested:", tDate.Value.ToShortDateString, "Height/Diameter Ratio:", tHDratio.Text},
                {"Sample Diameter, " & unitLength & ":", tWidth.Text, "Strain Rate, %/min:", tRate.Text},
                {"Sample Height, " & unitLength & ":", tHeight.Text, "Max. Load " & unitLoad & ":", tStability.Text},
                {"Stress @ Failure, " & unitKforce & ":", tpStress.Text, "at Displacement, " & unitLength & ":", tFlow.Text},
                {"Strain @ Failure, %:", tpStrain.Text, "Chamber Pressure:", TextBox1.Text},
                {"Soil Type:", tSoil.Text, "Project:", tProjectname.Text}}
            y += 60
            For r As Integer = 0 To fields.GetUpperBound(0)
                For c As Integer = 0 To 3
                    e.Graphics.DrawString(fields(r, c), font, Brushes.Black, (x + c * 170) * k, y * k)
                Next
                y += 18
            Next
            e.Graphics.DrawImage(PictureBox1.Image, x * k, (y + 10) * k, PictureBox1.Image.Width * k, PictureBox1.Image.Height * k)
            y += PictureBox1.Image.Height + 20
        Else
            firstRow = 13 + (pageNo - 2) * 44
            rows = 44
        End If
        For r As Integer = firstRow To Math.Min(firstRow + rows, ListView1.Items.Count) - 1
            For c As Integer = 0 To ListView1.Items(r).SubItems.Count - 1
                e.Graphics.DrawString(ListView1.Items(r).SubItems(c).Text, font, Brushes.Black, (x + c * 90) * k, y * k)
            Next
            y += 18
        Next
        e.HasMorePages = pageNo < numPages
    End Sub

    ''' <summary>
    ''' Connect: opens the readout box's port (Read Port) at 9600 baud, 8N1. A port that does not
    ''' open leaves all closed and says why in LabelPort.
    ''' </summary>
    Private Sub btnOpenPorts_Click(sender As Object, e As EventArgs) Handles btnOpenPorts.Click
        Try
            SetPortSettings(PortSerial, BoxCOM.Text)
            PortSerial.Open()
        Catch ex As Exception
            LabelPort.Text = ex.Message
            Exit Sub
        End Try
        portsOpen = True
        ' Mono's SerialPort raises no DataReceived, so there a thread reads the port for it.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then
            Dim reader As New Threading.Thread(AddressOf ReadPortOnMono) With {.IsBackground = True}
            reader.Start()
        End If
        ShowPortOpen(True)
        ChangeBackColors(2)
        LabelPort.Text = "Port Open"
    End Sub

    Private Sub btnClosePorts_Click(sender As Object, e As EventArgs) Handles btnClosePorts.Click
        PortSerial.Close()
        portsOpen = False
        ShowPortOpen(False)
        ChangeBackColors(1)
        LabelPort.Text = "Port Closed"
    End Sub

    ''' <summary>
    ''' Shows Connect or Disconnect, and enables Tare, Set File and, with MOTOR_CONTROL, the motor's
    ''' UP and DOWN while the port is open.
    ''' </summary>
    Private Sub ShowPortOpen(open As Boolean)
        btnOpenPorts.Visible = Not open
        btnClosePorts.Visible = open
        btnTare.Enabled = open
        bFile.Enabled = open
        Button11.Enabled = open AndAlso My.Settings1.Default.MOTOR_CONTROL
        Button10.Enabled = open AndAlso My.Settings1.Default.MOTOR_CONTROL
    End Sub

    ''' <summary>
    ''' Tare: the readout box zeroes its load.
    ''' </summary>
    Private Sub btnTare_Click(sender As Object, e As EventArgs) Handles btnTare.Click
        PortSerial.Write("T" & vbCr)
    End Sub

    Private Sub PortSerial_DataReceived(sender As Object, e As IO.Ports.SerialDataReceivedEventArgs) Handles PortSerial.DataReceived
        BeginInvoke(New Action(Of String)(AddressOf ShowReadings), PortSerial.ReadExisting())
    End Sub

    Private Sub ReadPortOnMono()
        Dim buffer(255) As Byte
        PortSerial.ReadTimeout = 500
        Try
            While PortSerial.IsOpen
                Try
                    Dim count As Integer = PortSerial.BaseStream.Read(buffer, 0, buffer.Length)
                    BeginInvoke(New Action(Of String)(AddressOf ShowReadings), PortSerial.Encoding.GetString(buffer, 0, count))
                Catch ex As TimeoutException
                End Try
            End While
        Catch ex As Exception
            ' The port or the form was closed.
        End Try
    End Sub

    ''' <summary>
    ''' The readout box sends a line a reading, its four channels separated by commas. The channel
    ''' that READCH1 to READCH4 name Load feeds LtNload, the one named Travel LtNdial. A partial line
    ''' waits in RtSLoadReadHolder until its end arrives.
    ''' </summary>
    Private Sub ShowReadings(data As String)
        Dim held As String = RtSLoadReadHolder.Text & data.Replace(vbCr, vbLf)
        Dim lineEnd As Integer = held.LastIndexOf(vbLf)
        RtSLoadReadHolder.Text = held.Substring(lineEnd + 1)
        If lineEnd < 0 Then Exit Sub
        Dim channels() As String = {My.Settings1.Default.READCH1, My.Settings1.Default.READCH2, My.Settings1.Default.READCH3, My.Settings1.Default.READCH4}
        For Each reading As String In held.Substring(0, lineEnd).Split(New String() {vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim values() As String = reading.Split(","c)
            For channel As Integer = 0 To Math.Min(values.Length, channels.Length) - 1
                If channels(channel) = "Load" Then
                    LtNload.Text = values(channel).Trim()
                ElseIf channels(channel) = "Travel" Then
                    LtNdial.Text = values(channel).Trim()
                End If
            Next
        Next
    End Sub
End Class
