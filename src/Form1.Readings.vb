' Runs the file, reset, units, motor and reading-logging side of the test form. Save As writes the
' RichSaveHolder text to a chosen .trx file and makes that path the current file. During a test,
' each load change passes through LtNload_TextChanged, and RecordReading turns a load and dial
' pair into a table row, a line appended to the file named in lFile, peak and result boxes, a
' graph and an optional auto stop. Motor buttons send paired command strings over PortMotor and
' switch the blink timers. Shared fields such as is_Dirty, current_file, curload, peakLoad and
' travel carry state between handlers, and RecordReading divides by Area and sheight, which
' NewFileFlush sets to zero, so both must be set again before readings are recorded.
Imports PdfSharp
Imports System.Math


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a message when no file is open. Otherwise it refreshes the holder, asks for a .trx
    ''' path and writes the holder text to it through file number 1. Any exception is shown with the
    ''' ws0 prefix.
    ''' </summary>
    Private Sub SaveAsFile()
        If current_file = "" Then
            MessageBox.Show("No file open.")
        Else
            Try
                'populate for the hardsave so it will lock in the current # of loops already performed
                HardSavePopulateHolder()

                SaveFileDialog1.Filter = "Prineria (*.trx)|*.trx"
                ' The dialog starts from the name built by SuggestedFileName, the same name Set
                ' File offers.
                SaveFileDialog1.FileName = SuggestedFileName()

                If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                    ' OpenMode.Output creates or truncates the chosen file. RecordReading later
                    ' appends to the path in lFile, so readings taken after this go to the new
                    ' file.
                    FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)

                    ' current_file and lFile are set before PrintLine, so an error during the
                    ' write still leaves them pointing at the chosen path.
                    current_file = SaveFileDialog1.FileName

                    lFile.Text = current_file
                    PrintLine(1, RichSaveHolder.Text)

                    FileClose(1)
                    ' Only a written file clears the flag, not a cancelled dialog or an error.
                    is_Dirty = False
                End If

            Catch ex As Exception
                MessageBox.Show("Error ws0:  " + ex.ToString)
            End Try
        End If

    End Sub

    ''' <summary>
    ''' The name that Save As and Set File suggest for the test file.
    ''' </summary>
    Private Function SuggestedFileName() As String
        ' With no file open, the name joins the project text, the PRINERIA word and the boring
        ' point. For example, project "P12" and boring "B3" give "P12PRINERIA B3".
        If current_file = "" Then
            Return tProject.Text + "PRINERIA " + tBoringPoint.Text
        Else
            ' With a file open, the name is the last path segment without ".trx". For
            ' C:\data\run1.trx, i is 7 and Substring(8, 8) gives "run1.trx", then "run1". With no
            ' backslash, i is -1 and the whole path is kept. Replace removes every ".trx" in the
            ' name, not only the one at the end.
            Dim i As Integer = current_file.LastIndexOf("\")
            Return current_file.Substring(i + 1, current_file.Length - i - 1).Replace(".trx", "")
        End If
    End Function

    ''' <summary>
    ''' Both Save As menu items route to the same SaveAsFile.
    ''' </summary>
    Private Sub SaveAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem.Click

        SaveAsFile()

    End Sub

    Private Sub SaveAsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles SaveAsToolStripMenuItem1.Click

        SaveAsFile()

    End Sub

    ''' <summary>
    ''' Resets counters, peaks, sample fields and result boxes, clears the table and graph, and puts
    ''' the buttons back to the ports-closed state. If PortSerial is still open, the buttons and
    ''' colours are switched back to the ports-open state. is_Dirty is cleared at the end, after the
    ''' text clears, so TextChanged handlers hooked by AddDirtyEvent do not leave a fresh form
    ''' marked dirty.
    ''' </summary>
    Private Sub NewFileFlush()

        'reset parameters
        ChangeBackColors(1)
        traveldrops = 0

        previous_load = 0
        PracticeLoad = 0
        PracticeDispl = 0
        PracticePore = 0

        finalET = 0
        finalStrain = 0
        ReadingNo = 0
        startDial = 0
        et = 0
        curload = 0
        curdial = 0
        travel = 0
        peakLoad = 0
        peakStress = 0
        peakStrain = 0
        Area = 0
        sheight = 0
        testRunning = False
        current_file = ""
        tProject.Text = ""
        tProjectname.Text = ""
        tClient.Text = ""
        tBoringPoint.Text = ""
        tDepth.Text = ""
        tMoisture.Text = ""
        tDd.Text = ""
        tSoil.Text = ""
        tHDratio.Text = ""
        tRate.Text = ""
        tpDisplacement.Text = ""
        tpStrain.Text = ""
        tpStress.Text = ""
        tStability.Text = ""
        tFlow.Text = ""
        actualET = 0
        actualPeakLoad = 0
        actualPeaket = 0
        peakreached = False
        CheckBox1.Checked = False

        btnOpenPorts.Visible = True
        btnClosePorts.Visible = False
        btnTare.Enabled = False
        bFile.Enabled = False
        ButtonStart.Enabled = False
        ' ListView1.Clear removes the rows and the column headers together.
        ListView1.Clear()
        peakLoad = 0
        peakPenetration = 0
        maxPenetration = 0
        peakStrain = 0
        peakStress = 0
        finalStrain = 0
        ClearGraph()

        ' The open-port branch has to come after the resets above, or those resets would hide
        ' Close Ports and disable Tare and File again.
        If PortSerial.IsOpen Then
            btnOpenPorts.Visible = False
            btnClosePorts.Visible = True
            btnTare.Enabled = True
            bFile.Enabled = True
            ChangeBackColors(2)
        End If
        is_Dirty = False

        btnFailure.Visible = False
        CheckBox1.Visible = False

    End Sub

    Private Sub NewToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NewToolStripMenuItem.Click

        NewFileFlush()

    End Sub

    Private Sub NewToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NewToolStripMenuItem1.Click

        NewFileFlush()

    End Sub

    ''' <summary>
    ''' Puts a new blank bitmap of the box's current size in place of whatever DrawGraph drew.
    ''' </summary>
    Private Sub ClearGraph()
        Dim bm As New System.Drawing.Bitmap(PictureBox1.Width, PictureBox1.Height)
        PictureBox1.Image = bm
    End Sub

    ''' <summary>
    ''' Value 1 sets groups 2 and 4 to light blue and leaves group 1 as it was. Value 2 highlights
    ''' group 2 in beige, and value 4 highlights group 4. Any other value changes nothing.
    ''' </summary>
    Private Sub ChangeBackColors(whichBox As Integer)
        If whichBox = 1 Then
            GroupBox2.BackColor = Color.FromArgb(189, 213, 242)
            GroupBox4.BackColor = Color.FromArgb(189, 213, 242)
        ElseIf whichBox = 2 Then
            GroupBox1.BackColor = Color.FromArgb(189, 213, 242)
            GroupBox2.BackColor = Color.Beige
            GroupBox4.BackColor = Color.FromArgb(189, 213, 242)
        ElseIf whichBox = 4 Then
            GroupBox1.BackColor = Color.FromArgb(189, 213, 242)
            GroupBox2.BackColor = Color.FromArgb(189, 213, 242)
            GroupBox4.BackColor = Color.Beige
        End If
    End Sub

    ''' <summary>
    ''' Forwards to the other Help handler with no sender or event arguments.
    ''' </summary>
    Private Sub HelpToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles HelpToolStripMenuItem2.Click

        HelpToolStripMenuItem1_Click(Nothing, Nothing)

    End Sub

    Private Sub tHeight_KeyPress(sender As Object, e As KeyPressEventArgs) Handles tHeight.KeyPress
        ' Digits, the dot and control keys such as backspace get through, and every other key is
        ' swallowed. The filter applies per key, so it does not limit how many dots are typed.
        e.Handled = Not (Char.IsNumber(e.KeyChar) _
        OrElse e.KeyChar = "." _
        OrElse Char.IsControl(e.KeyChar))
    End Sub

    Private Sub TextBox3_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBox3.KeyPress

        'numbers and the backspace only
        e.Handled = Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar))

    End Sub

    Private Sub TextStopPeak_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextStopPeak.KeyPress
        'numbers and the backspace only
        e.Handled = Not (Char.IsNumber(e.KeyChar) OrElse Char.IsControl(e.KeyChar))
    End Sub


    ''' <summary>
    ''' A non-numeric value is rejected and the stored setting is restored to the box. The peak box
    ''' keeps DROPS and the strain box DROPS_STRAIN.
    ''' </summary>
    Private Sub TextStop_Leave(sender As Object, e As EventArgs) Handles TextStopPeak.Leave, TextStopStrain.Leave
        ' The cast relies on this handler being wired only to the two stop text boxes.
        Dim box As TextBox = sender
        Dim setting As String = If(box Is TextStopStrain, "DROPS_STRAIN", "DROPS")
        If IsNumeric(box.Text) Then
            'save value
            My.Settings1.Default(setting) = box.Text
            My.Settings1.Default.Save()
        Else
            'reset value
            MessageBox.Show("Drops must be numeric.")
            ' The stored setting is converted implicitly to text when it is restored.
            box.Text = My.Settings1.Default(setting)
        End If
    End Sub

    ''' <summary>
    ''' Stores AUTO_STOP and passes the new state, with the stored AUTO_STOP_INDEX, to
    ''' toggleAutoStop. RecordReading reads CheckStop.Checked directly when it decides on auto stop.
    ''' </summary>
    Private Sub CheckStop_CheckedChanged(sender As Object, e As EventArgs) Handles CheckStop.CheckedChanged

        If CheckStop.Checked Then
            My.Settings1.Default.AUTO_STOP = True
            toggleAutoStop(True, My.Settings1.Default.AUTO_STOP_INDEX)
        Else
            My.Settings1.Default.AUTO_STOP = False
            toggleAutoStop(False, My.Settings1.Default.AUTO_STOP_INDEX)
        End If

        My.Settings1.Default.Save()

    End Sub

    ''' <summary>
    ''' Checking the box starts the simulation only while ports are closed. It zeroes the practice
    ''' values, enables File and turns on TimerPractice. Unchecking stops the timers and buttons,
    ''' resets the peak tracking and calls NewFileFlush.
    ''' </summary>
    Private Sub CheckDev_CheckedChanged(sender As Object, e As EventArgs) Handles CheckDev.CheckedChanged
        If CheckDev.Checked Then

            If Not portsOpen Then
                bFile.Enabled = True
                CheckDev.BackColor = Color.FromArgb(255, 255, 128)
                PracticeLoad = 0
                PracticeDispl = 0
                PracticePore = 0

                TimerPractice.Enabled = True
                ChangeBackColors(2)
                LtNload.Text = "0"
                LtNdial.Text = "0"
                If CheckPore.Checked Then
                    tNloadPressure.Text = "0"
                End If
            Else
                MessageBox.Show("Select the [Close Ports] button, re-check this box, then select [Open Ports] button to continue the simulation.")
                ' Setting Checked to False raises CheckedChanged again, so the unchecked branch
                ' below runs in full, including NewFileFlush.
                CheckDev.Checked = False
            End If
        Else
            ChangeBackColors(1)
            ButtonStart.Enabled = False

            ButtonStop.Enabled = False

            TimerPractice.Enabled = False


            actualET = 0
            actualPeakLoad = 0
            actualPeaket = 0
            peakreached = False


            LtNdial.Text = 0
            et = 0
            LtNload.Text = ""
            LtNdial.Text = ""
            btnOpenPorts.Visible = True
            btnClosePorts.Visible = False
            ' When the box was unchecked because the port is open, the port stays open, and
            ' NewFileFlush shows it so.
            portsOpen = PortSerial.IsOpen
            NewFileFlush()

            CheckDev.BackColor = Color.Beige

        End If
    End Sub

    ''' <summary>
    ''' Sets the unit strings and pictures, saves UNITS and relabels the form. Any value other than
    ''' "English" is treated as Metric. Column headers are relabelled only when the table has rows,
    ''' and UnitConverter is called only when a file is open.
    ''' </summary>
    Private Sub ToggleUnitsMenu(units As String)

        If units = "English" Then

            unitForce = "lbf"
            unitLength = "in"
            unitKforce = "psi"
            unitArea = "in2"
            unitLoad = "lbf"
            unitDensity = "pcf"
            ' This assignment changes only the local parameter, which is passed on to
            ' UnitConverter.
            units = "English"

            pbStress.Image = My.Resources.stress3
            pbDisplacement.Image = My.Resources.Displacement3

            My.Settings1.Default.UNITS = "English"

            Label6.Visible = False

        Else

            unitForce = "kN"

            unitLength = "mm"

            Label6.Text = "Output: kN, mm"
            Label6.Visible = True

            unitKforce = "MPa"
            unitArea = "cm2"
            unitLoad = "kN"
            unitDensity = "g/cm3"
            units = "Metric"


            My.Settings1.Default.UNITS = "Metric"


            pbStress.Image = My.Resources.stress3mPa
            pbDisplacement.Image = My.Resources.Displacement3m

        End If

        My.Settings1.Default.Save()


        'toggle unit labels on form
        Label11.Text = "SAMPLE Diameter, " + unitLength + ":"

        Label12.Text = "Height, " + unitLength + ":"

        Label23.Text = "Dry Density, " + unitDensity + ":"

        If ListView1.Items.Count > 0 Then
            ' Columns 2 to 4 are load, travel and stress, the same order in which RecordReading
            ' adds sub-items.
            ListView1.Columns(2).Text = "Load, " + unitLoad + ""
            ListView1.Columns(3).Text = "Travel, " + unitLength + ""
            ListView1.Columns(4).Text = "Stress, " + unitKforce + ""
        End If

        If current_file <> "" Then

            UnitConverter(units)

        End If

    End Sub

    Private Sub UnitConverter(units As String)


    End Sub

    ''' <summary>
    ''' Walks all nested child controls recursively, so text boxes inside group boxes are hooked
    ''' too. Calling it twice on the same controls adds the handler twice, which still only sets the
    ''' same flag.
    ''' </summary>
    Private Sub AddDirtyEvent(ctrl As Control)
        For Each c As Control In ctrl.Controls
            If TypeOf c Is TextBox Then
                'add event
                AddHandler DirectCast(c, TextBox).TextChanged, AddressOf SetIsDirty
            End If
            If TypeOf c Is ComboBox Then
                'add event
                AddHandler DirectCast(c, ComboBox).SelectedIndexChanged, AddressOf SetIsDirty
            End If
            If c.Controls.Count > 0 Then
                AddDirtyEvent(c)
            End If
        Next
    End Sub

    Private Sub SetIsDirty(sender As Object, e As EventArgs)
        is_Dirty = True
    End Sub

    ''' <summary>
    ''' Sets a port to 9600 baud, 8N1, on the named device.
    ''' </summary>
    Private Sub SetPortSettings(port As IO.Ports.SerialPort, portName As String)
        With port
            .PortName = portName
            .BaudRate = 9600
            .Parity = IO.Ports.Parity.None
            .DataBits = 8
            .StopBits = IO.Ports.StopBits.One
        End With
    End Sub

    ''' <summary>
    ''' Reopens PortMotor on the selected port each time, sends N1, waits half a second, sends F1
    ''' and closes the port. MotorSTOP uses the digit 3 and MotorDOWN the digit 2 in the same
    ''' pattern. Errors go to LabelPort rather than a dialog, and the 500 ms Sleep blocks the UI
    ''' thread.
    ''' </summary>
    Private Sub MotorUP()
        Try
            ' The port is closed first because SerialPort does not allow PortName to be changed
            ' while the port is open.
            If PortMotor.IsOpen Then PortMotor.Close()
            ' With no port selected, SelectedItem is Nothing, and setting PortName throws. The
            ' Catch below reports that on LabelPort.
            SetPortSettings(PortMotor, BoxMotorPort.SelectedItem)
            PortMotor.Open()
            PortMotor.Write("N1" & vbCr)
            System.Threading.Thread.Sleep(500)
            PortMotor.Write("F1" & vbCr)

            PortMotor.Close()

            is_Dirty = False
        Catch ex As Exception
            LabelPort.Text = ex.Message
        End Try
    End Sub

    Private Sub MotorSTOP()

        Try
            If PortMotor.IsOpen Then PortMotor.Close()
            SetPortSettings(PortMotor, BoxMotorPort.SelectedItem)
            PortMotor.Open()
            PortMotor.Write("N3" & vbCr)
            System.Threading.Thread.Sleep(500)
            PortMotor.Write("F3" & vbCr)
            PortMotor.Close()

            LabelDown.Visible = False


            is_Dirty = False
        Catch ex As Exception
            LabelPort.Text = ex.Message
        End Try

    End Sub

    Private Sub MotorDOWN()

        Try
            If PortMotor.IsOpen Then PortMotor.Close()
            SetPortSettings(PortMotor, BoxMotorPort.SelectedItem)
            PortMotor.Open()
            PortMotor.Write("N2" & vbCr)
            System.Threading.Thread.Sleep(500)
            PortMotor.Write("F2" & vbCr)
            PortMotor.Close()
            is_Dirty = False
        Catch ex As Exception
            LabelPort.Text = ex.Message
        End Try

    End Sub

    ''' <summary>
    ''' Sends the up command, leaves only Stop (Button12) enabled, and turns off every motion timer,
    ''' flag and label.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        MotorUP()
        Button11.Enabled = False
        Button12.Enabled = True
        Button10.Enabled = False

        TimerLowering.Enabled = False
        MotorLowering = False
        LabelLowering.Visible = False
        TimerRaising.Enabled = False
        MotorRaising = False
        LabelUp.Visible = False
        TimerDown.Enabled = False
        MotorDownM = False
        LabelDown.Visible = False

    End Sub

    ''' <summary>
    ''' Sends the stop command, re-enables Up and Down, and clears all motion timers and labels.
    ''' TimerLowering_Tick also calls this to end lowering.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        MotorSTOP()
        Button11.Enabled = True
        Button12.Enabled = False
        Button10.Enabled = True

        TimerLowering.Enabled = False
        MotorLowering = False
        LabelLowering.Visible = False
        TimerRaising.Enabled = False
        MotorRaising = False
        LabelUp.Visible = False
        TimerDown.Enabled = False
        MotorDownM = False
        LabelDown.Visible = False

    End Sub

    ''' <summary>
    ''' Sends the down command and restarts the TimerDown blink from zero. Unlike Up and Stop, it
    ''' does not turn off the lowering or raising timers.
    ''' </summary>
    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        MotorDOWN()
        Button11.Enabled = False
        Button12.Enabled = True
        Button10.Enabled = False
        TimerDown.Enabled = True
        TimerDownET = 0
        MotorDownM = True
        LabelDown.Visible = True

    End Sub


    Private Sub BoxMotorPort_SelectedIndexChanged(sender As Object, e As EventArgs) Handles BoxMotorPort.SelectedIndexChanged

        ' Stores the box text. The motor routines read SelectedItem directly, not this setting.
        My.Settings1.Default.PortMOTOR = BoxMotorPort.Text
        My.Settings1.Default.Save()

    End Sub

    ''' <summary>
    ''' Saves the test type and shows the matching inputs. Unconfined hides the chamber pressure box
    ''' and the initial pore and back pressure boxes. UU shows only chamber pressure. CU and CD show
    ''' all three and force PORE PRESS checked and enabled. Any item that matches none of the first
    ''' three names is saved as CD.
    ''' </summary>
    Private Sub BoxTest_SelectedIndexChanged(sender As Object, e As EventArgs) Handles BoxTest.SelectedIndexChanged
        If BoxTest.SelectedItem = "Unconfined Compression" Then
            My.Settings1.Default.TEST = "Unconfined Compression"
            TextBox1.Visible = False
            Label27.Visible = False
            Label35.Visible = False
            Label30.Visible = False
            TextBox4.Visible = False
            TextBox2.Visible = False

            CheckPore.Text = "PORE PRESS Signal"
            CheckPore.Checked = False
            CheckPore.Enabled = False

        ElseIf BoxTest.SelectedItem = "UU Unconsolidated Undrained" Then
            My.Settings1.Default.TEST = "UU Unconsolidated Undrained"
            Label35.Visible = False
            Label30.Visible = False
            TextBox4.Visible = False
            TextBox2.Visible = False
            TextBox1.Visible = True
            Label27.Visible = True

            CheckPore.Text = "PORE PRESS Signal"
            CheckPore.Checked = False
            CheckPore.Enabled = False

        ElseIf BoxTest.SelectedItem = "CU Consolidated Undrained" Then
            My.Settings1.Default.TEST = "CU Consolidated Undrained"
            Label35.Visible = True
            Label30.Visible = True
            TextBox4.Visible = True
            TextBox2.Visible = True

            CheckPore.Text = "PORE PRESS Signal"
            CheckPore.Checked = True
            CheckPore.Enabled = True

            TextBox1.Visible = True
            Label27.Visible = True

        Else
            My.Settings1.Default.TEST = "CD Consolidated Drained"
            Label35.Visible = True
            Label30.Visible = True
            TextBox4.Visible = True
            TextBox2.Visible = True

            CheckPore.Text = "PORE PRESS Signal"
            CheckPore.Checked = True
            CheckPore.Enabled = True

            TextBox1.Visible = True
            Label27.Visible = True

        End If

        My.Settings1.Default.Save()
        is_Dirty = False

    End Sub


    ''' <summary>
    ''' Acts only while a test runs. It tracks the highest load and records one reading when the
    ''' load starts to fall. A sharp drop with travel over 1 stops the test.
    ''' </summary>
    Private Sub LtNload_TextChanged(sender As Object, e As EventArgs) Handles LtNload.TextChanged

        If testRunning = False Then
            Exit Sub
        End If

        Dim cload As Decimal

        ' This implicit conversion throws InvalidCastException if the load holds non-numeric
        ' text.
        cload = LtNload.Text

        ' A load is accepted unless it is 15 or more below the last recorded load, and in
        ' simulation every load is accepted. With curload 100, a load of 86 passes because 86 >
        ' 85, and 84 is skipped with the message below.
        If cload > curload - 15 Or CheckDev.Checked = True Then
            LabelMessageBox.Text = ""

            If et <= 3 Then
                ' Something may not be working
                Exit Sub
            End If


            'added for flow
            'see if we have reached peak failure
            'While peak is not reached load goes up, then down.
            'UNCONFINED FEATURE
            If cload >= actualPeakLoad Then
                ' A new high clears the descent flag, so a later drop records another descent
                ' point.
                peakreached = False
                actualPeakLoad = cload
                actualPeaket = peakET

            ElseIf cload < curload - 0.15 Then

                'we are just certain the load started going down
                If peakreached = False Then
                    peakreached = True
                    'capture only one point on the descent
                    'see if the last reading was the peak
                    'has descent started?

                    RecordReading()

                End If

                ' travel is the value left by the last RecordReading, in the current length unit.
                If travel > 1 Then
                    Call ButtonStop_Click(Nothing, Nothing)
                End If

            End If
        Else
            LabelMessageBox.Text = "Reading skipped...will resume next reading"
        End If

    End Sub

    ''' <summary>
    ''' Records one reading: a table row, the same row appended to the file and to RichSaveHolder,
    ''' the peaks and result boxes, the graph and the auto stop. The record timer calls it on each
    ''' tick, and LtNload_TextChanged for the first point on the descent.
    ''' </summary>
    Private Sub RecordReading()
        Dim peakDropStop As Decimal
        Dim strainstop As Decimal

        ' These implicit conversions throw InvalidCastException if either box holds non-numeric
        ' text.
        peakDropStop = TextStopPeak.Text
        strainstop = TextStopStrain.Text

        ' ReadingNo is incremented before the row is added, so the first row is numbered 1.
        ReadingNo += 1
        ' Non-numeric load or dial text keeps the previous curload or curdial.
        If IsNumeric(LtNload.Text) Then curload = CDec(LtNload.Text)
        If IsNumeric(LtNdial.Text) Then curdial = LtNdial.Text
        ' Abs makes travel the same whichever way the dial moves from startDial.
        travel = Abs(curdial - startDial)

        Dim etime As Decimal
        Dim tempStress As Decimal
        Dim tempStrain As Decimal

        etime = actualET
        ' English stress is load over area to 2 places, e.g. 150 / 2.0 = 75.00. Metric stress
        ' multiplies by 10 and keeps 4 places, e.g. 2.5 / 20 * 10 = 1.2500. If Area is 0, the
        ' Decimal division throws DivideByZeroException.
        tempStress = Round(curload / Area, 2)
        If My.Settings1.Default.UNITS = "Metric" Then
            tempStress = Round(curload / Area * 10, 4)
        End If
        ' Strain is a percent of sample height, e.g. travel 0.12 over height 6 gives 2.00. A zero
        ' sheight throws as well.
        tempStrain = Round((100 * travel) / sheight, 2)


        'UNCONFINED
        If curload >= peakLoad Then
            peakLoad = curload
            tStability.Text = peakLoad.ToString
            tFlow.Text = travel.ToString
            peakStress = tempStress
            tpStress.Text = tempStress.ToString
            peakStrain = tempStrain
            tpStrain.Text = tempStrain.ToString


            'does this make sense when displacement is reversed?
            peakPenetration = travel

        Else

            ' traveldrops counts logged loads that are neither a new peak nor at least
            ' the previous logged load.
            If curload < previous_load Then
                traveldrops += 1
            End If

        End If
        ' previous_load follows every recorded reading, so traveldrops compares each reading with
        ' the one just before it.
        previous_load = curload

        Dim LoadDisplayedinListbox As Decimal
        Dim TravelDisplayedinListbox As Decimal
        Dim StressDisplayedinListbox As Decimal

        LoadDisplayedinListbox = curload
        TravelDisplayedinListbox = travel
        StressDisplayedinListbox = tempStress


        If My.Settings1.Default.UNITS <> "English" Then
            StressDisplayedinListbox = Round(StressDisplayedinListbox, 4)
            TravelDisplayedinListbox = Round(TravelDisplayedinListbox, 4)
            LoadDisplayedinListbox = Round(LoadDisplayedinListbox, 4)
        End If

        ' maxPenetration takes the latest travel on each reading, not the largest one seen.
        maxPenetration = travel
        tpDisplacement.Text = TravelDisplayedinListbox.ToString()

        Dim StringET As String
        Dim StringPore As String
        Dim StringStress As String

        StringET = Format(etime, "0.0")

        StringPore = "n/a"

        ' Pore pressure stays "n/a" unless the pressure box holds a number.
        If IsNumeric(tNloadPressure.Text) Then StringPore = Format(CDec(tNloadPressure.Text), "0.0")

        StringStress = Format(StressDisplayedinListbox, "0.0")

        If My.Settings1.Default.UNITS <> "English" Then
            StringStress = Format(StressDisplayedinListbox, "0.0000")
        End If

        Dim item As ListViewItem
        item = ListView1.Items.Add(ReadingNo.ToString)
        item.SubItems.Add(StringET)
        item.SubItems.Add(LoadDisplayedinListbox.ToString)
        item.SubItems.Add(TravelDisplayedinListbox.ToString)
        item.SubItems.Add(StringStress)
        item.SubItems.Add(tempStrain.ToString)
        'not done when change to cd curve
        item.SubItems.Add(StringPore)

        ' Focuses and selects the new last row and scrolls it into view, so the table follows the
        ' test.
        Dim lastitem As Integer
        ListView1.Focus()
        ListView1.SelectedItems.Clear()
        lastitem = ListView1.Items.Count - 1
        ListView1.Items(lastitem).Focused = True

        ListView1.Items(lastitem).EnsureVisible()
        ListView1.Items(lastitem).Selected = True

        Dim rateNow As Decimal

        finalET = etime
        finalStrain = tempStrain
        ' The rate is strain over finalET divided by 60. For example, strain 2.00 at etime 120
        ' gives 2.00 / 2 = 1.0. If finalET is 0, the division throws.
        rateNow = (finalStrain / (finalET / 60))
        tRate.Text = Format(rateNow, "0.0")
        tpMaxStrain.Text = Format(finalStrain, "0.00")

        ' The writer opens in append mode and creates the file if it is missing. An empty lFile
        ' path throws before anything is written.
        Dim writer As New System.IO.StreamWriter(lFile.Text, True)
        writer.WriteLine(ReadingNo.ToString() + ", " + StringET + ", " + LoadDisplayedinListbox.ToString + ", " + TravelDisplayedinListbox.ToString + ", " + StringStress + ", " + tempStrain.ToString + ", " + StringPore)

        ' The same line goes into RichSaveHolder to keep the in-memory copy in step with the file.
        RichSaveHolder.AppendText(ReadingNo.ToString() + ", " + StringET + ", " + LoadDisplayedinListbox.ToString _
                                  + ", " + TravelDisplayedinListbox.ToString + ", " + StringStress + ", " + tempStrain.ToString + ", " + StringPore + vbCrLf)

        writer.Close()


        'draw graphs

        DrawGraph()

        'AUTOSTOP
        If CheckStop.Checked Then

            ' In peak mode, the test stops once the load falls by at least the drop setting, e.g.
            ' peak 500 with drop 50 stops at 450 or lower. In strain mode, strain must be strictly
            ' above the limit.
            If rbStopPeak.Checked Then
                If curload <= (peakLoad - peakDropStop) Then
                    Call ButtonStop_Click(Nothing, Nothing)
                End If
            Else
                If tempStrain > strainstop Then
                    Call ButtonStop_Click(Nothing, Nothing)

                End If
            End If

        End If
    End Sub

    Private Sub TimerLowering_Tick(sender As Object, e As EventArgs) Handles TimerLowering.Tick

        ' Each tick adds 0.5, so whole values show red and half values purple, and the label
        ' alternates colour on each tick.
        TimerLoweringET += 0.5

        If Math.Floor(TimerLoweringET) = Math.Ceiling(TimerLoweringET) Then
            LabelLowering.ForeColor = Color.Red
        Else
            LabelLowering.ForeColor = Color.Purple
        End If
        'end lowering automatically?
        Dim ldial As Decimal = 0
        ' Non-numeric dial text counts as 0, which ends lowering whenever MotorHome is 0 or more.
        If IsNumeric(LtNdial.Text) Then
            ldial = LtNdial.Text
        End If

        ' Reaching the home position runs the Stop handler, which sends the stop command and
        ' clears the timers.
        If ldial <= MotorHome Then
            Call Button12_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub TimerRaising_Tick(sender As Object, e As EventArgs) Handles TimerRaising.Tick

        TimerRaisingET += 0.5

        'beep every second
        If Math.Floor(TimerRaisingET) = Math.Ceiling(TimerRaisingET) Then
            LabelUp.ForeColor = Color.Red
        Else
            LabelUp.ForeColor = Color.Purple
            ' The beep plays only on the half-value ticks, once for every two ticks.
            System.Media.SystemSounds.Beep.Play()

        End If
    End Sub

    Private Sub TimerDown_Tick(sender As Object, e As EventArgs) Handles TimerDown.Tick

        TimerDownET += 0.5

        ' Same red and purple blink as lowering, with no automatic end. Stop or Up turns it off.
        If Math.Floor(TimerDownET) = Math.Ceiling(TimerDownET) Then
            LabelDown.ForeColor = Color.Red
        Else
            LabelDown.ForeColor = Color.Purple
        End If
    End Sub

    ''' <summary>
    ''' Each of these Enter handlers replaces the box text with the value returned by
    ''' open_tsKeyboard, given a title and the current text. The assignment raises TextChanged,
    ''' which can mark the form dirty.
    ''' </summary>
    Private Sub tProject_Enter(sender As Object, e As System.EventArgs) Handles tProject.Enter

        tProject.SelectAll()
        tProject.Text = open_tsKeyboard("PROJECT ID", tProject.Text, True)

    End Sub

    Private Sub tBoringPoint_Enter(sender As System.Object, e As System.EventArgs) Handles tBoringPoint.Enter

        tBoringPoint.SelectAll()

        tBoringPoint.Text = open_tsKeyboard("BORING ID", tBoringPoint.Text, True)

    End Sub

    Private Sub tDepth_Enter(sender As System.Object, e As System.EventArgs) Handles tDepth.Enter

        tDepth.SelectAll()
        tDepth.Text = open_tsKeyboard("SAMPLE DEPTH", tDepth.Text, True)

    End Sub

    Private Sub tSoil_Enter(sender As System.Object, e As System.EventArgs) Handles tSoil.Enter

        tSoil.SelectAll()
        tSoil.Text = open_tsKeyboard("SOIL TYPE", tSoil.Text, True)

    End Sub

    ''' <summary>
    ''' Numeric fields use open_tsNumericKeypad in the same way: title, current text, then two
    ''' flags.
    ''' </summary>
    Private Sub TextBox1_Enter(sender As System.Object, e As System.EventArgs) Handles TextBox1.Enter

        TextBox1.SelectAll()
        TextBox1.Text = open_tsNumericKeypad("CHAMBER PRESSURE", TextBox1.Text, False, True)

    End Sub

    Private Sub tWidth_Enter(sender As System.Object, e As System.EventArgs) Handles tWidth.Enter

        tWidth.SelectAll()
        tWidth.Text = open_tsNumericKeypad("SAMPLE DIAMETER", tWidth.Text, False, True)

    End Sub

    Private Sub tHeight_Enter(sender As System.Object, e As System.EventArgs) Handles tHeight.Enter

        tHeight.SelectAll()
        tHeight.Text = open_tsNumericKeypad("SAMPLE HEIGHT", tHeight.Text, False, True)

    End Sub

    Private Sub tMoisture_Enter(sender As System.Object, e As System.EventArgs) Handles tMoisture.Enter

        tMoisture.SelectAll()
        tMoisture.Text = open_tsNumericKeypad("SAMPLE MOISTURE CONTENT", tMoisture.Text, False, True)

    End Sub

    Private Sub tDd_Enter(sender As System.Object, e As System.EventArgs) Handles tDd.Enter

        tDd.SelectAll()
        tDd.Text = open_tsNumericKeypad("SAMPLE DRY DENSITY", tDd.Text, False, True)

    End Sub

    Private Sub TextBox2_Enter(sender As System.Object, e As System.EventArgs) Handles TextBox2.Enter

        TextBox2.SelectAll()
        TextBox2.Text = open_tsNumericKeypad("INITIAL PORE PRESSURE", TextBox2.Text, False, True)

    End Sub

    Private Sub TextBox4_Enter(sender As System.Object, e As System.EventArgs) Handles TextBox4.Enter

        TextBox4.SelectAll()
        TextBox4.Text = open_tsNumericKeypad("BACK PRESSURE", TextBox4.Text, False, True)

    End Sub

    ''' <summary>
    ''' The PDF menu item forwards to the export handler with no sender or event arguments.
    ''' </summary>
    Private Sub PDFToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles PDFToolStripMenuItem.Click
        ExportToPDFToolStripMenuItem_Click(Nothing, Nothing)

    End Sub


End Class
