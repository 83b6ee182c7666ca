Imports System.IO

''' <summary>
''' The load frame behind the USB key: the readout box and the motor on their stand-ins' serial
''' ports. Each test brings up the Connect group of the Form1 that it made.
''' </summary>
Public Class SerialTests

    Private Function StartStandIn(script As String, link As String, output As List(Of String)) As Process
        Dim standIn As Process = Process.Start(New ProcessStartInfo("/usr/bin/python3", """" & Path.Combine(KeyTests.Stubs, script) & """ " & link) With {.UseShellExecute = False, .RedirectStandardOutput = True})
        ' Output arrives on a background thread while the UI thread reads the list, so each add
        ' takes the list's lock.
        AddHandler standIn.OutputDataReceived, Sub(sender, e)
                                                   SyncLock output
                                                       output.Add(e.Data)
                                                   End SyncLock
                                               End Sub
        standIn.BeginOutputReadLine()
        Pump(3, Function() output.Count > 0)
        Return standIn
    End Function

    Private Function ConnectGroup() As PRINERIA.Form1
        Dim f As PRINERIA.Form1 = NewForm1()
        ' Hiding the key-missing group and showing GroupBox1 brings up the Connect controls
        ' without a USB key present.
        f.GroupBoxUSBkeyDisconnected.Visible = False
        f.GroupBox1.Visible = True
        Return f
    End Function

    <Fact>
    Public Sub ConnectFollowsTheReadoutBoxTaresDrivesTheMotorAndRecordsATest()
        OnUiThread(
            Sub()
                Dim motorSaid As New List(Of String)
                ' The readout box's output is not checked, so its lines go to a list that is
                ' thrown away.
                Dim readout As Process = StartStandIn("readoutbox.py", "/dev/ttyUSB90", New List(Of String))
                Dim motor As Process = StartStandIn("motor.py", "/dev/ttyUSB91", motorSaid)
                Try
                    Dim f As PRINERIA.Form1 = ConnectGroup()
                    f.BoxCOM.Text = "/dev/ttyUSB90"
                    f.BoxMotorPort.SelectedItem = "/dev/ttyUSB91"
                    f.btnOpenPorts.PerformClick()
                    Assert.Equal("Port Open", f.LabelPort.Text)
                    ' Waits until the readout box has streamed enough readings for the load to
                    ' pass 20. The dial travel is noted at that point.
                    Pump(3, Function() Val(f.LtNload.Text) > 20)
                    Dim travel As Double = Val(f.LtNdial.Text)
                    Assert.True(Val(f.LtNload.Text) > 20)
                    ' Tared, the load starts again from zero and rises 1.33 a reading, five readings a second.
                    f.btnTare.PerformClick()
                    Pump(0.6)
                    ' After 0.6 s, about three readings at 1.33 each give roughly 4. The range
                    ' allows for a reading more or less.
                    Assert.InRange(Val(f.LtNload.Text), -0.1, 6)
                    ' Tare zeroes only the load, so the dial travel keeps rising past the value
                    ' noted before the tare.
                    Assert.True(Val(f.LtNdial.Text) > travel)

                    f.Button11.PerformClick()
                    f.Button12.PerformClick()
                    f.Button10.PerformClick()
                    Pump(2, Function() motorSaid.Count >= 7)
                    Assert.Equal({"N1", "F1", "N3", "F3", "N2", "F2"}, motorSaid.Skip(1).Take(6))

                    f.tWidth.Text = "2"
                    f.tHeight.Text = "4"
                    f.TextBox3.Text = "1"
                    AnswerFile(TempFile("frame.trx"))
                    f.bFile.PerformClick()
                    f.ButtonStart.PerformClick()
                    ' At the 1 s interval, 2.6 s of recording gives two or three rows.
                    Pump(2.6)
                    f.ButtonStop.PerformClick()
                    Assert.InRange(f.ListView1.Items.Count, 2, 3)
                    ' Practice is refused while the port is open, each time it is checked.
                    Dim messages As New List(Of String)
                    ' Ticking practice twice must bring the refusal message twice, and the
                    ' practice timer must never start.
                    For Each attempt As Integer In {1, 2}
                        AnswerMessage(messages)
                        f.CheckDev.Checked = True
                    Next
                    Assert.Equal(2, messages.Count)
                    Assert.False(f.TimerPractice.Enabled)
                    f.btnClosePorts.PerformClick()
                    Assert.False(f.PortSerial.IsOpen)
                    Assert.Equal("Port Closed", f.LabelPort.Text)
                    f.Close()
                Finally
                    readout.Kill()
                    motor.Kill()
                End Try
            End Sub)
    End Sub

    <Fact>
    Public Sub ConnectOnAMissingPortSaysWhy()
        OnUiThread(
            Sub()
                Dim f As PRINERIA.Form1 = ConnectGroup()
                f.BoxCOM.Text = "/dev/ttyUSB-none"
                f.btnOpenPorts.PerformClick()
                ' On a missing port, the label shows an error, which is neither of the two normal
                ' states.
                Assert.NotEqual("Port Open", f.LabelPort.Text)
                Assert.NotEqual("Port Closed", f.LabelPort.Text)
                Assert.True(f.btnOpenPorts.Visible)
                ' File selection stays disabled until a port opens.
                Assert.False(f.bFile.Enabled)
                f.Close()
            End Sub)
    End Sub
End Class
