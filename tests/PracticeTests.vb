Imports System.IO

''' <summary>
''' The practice test, from the main window to the saved .trx file, and the menus around it.
''' </summary>
Public Class PracticeTests

    ''' <summary>Practice, sample fields, Set File and Start Test, with the record timer at 1 s and
    ''' the optional start delay.</summary>
    Private Function StartPractice(path As String, Optional delay As String = "") As PRINERIA.Form1
        ' Each field is filled before Set File and Start Test are clicked, because the start click
        ' reads them. TextBox3 holds the 1 s record interval. A non-empty delay both ticks cDelay
        ' and gives tDelay its seconds.
        Dim f As PRINERIA.Form1 = NewForm1()
        f.cDelay.Checked = delay <> ""
        f.tDelay.Text = delay
        f.CheckDev.Checked = True
        f.tProject.Text = "P1"
        f.tBoringPoint.Text = "B1"
        f.tWidth.Text = "2"
        f.tHeight.Text = "4"
        f.TextBox3.Text = "1"
        ' The file answer is queued before bFile is clicked, so the dialog that click opens gets
        ' this path; the next assert confirms the form took it.
        AnswerFile(path)
        f.bFile.PerformClick()
        Assert.Equal(path, f.lFile.Text)
        f.ButtonStart.PerformClick()
        Return f
    End Function

    <Fact>
    Public Sub PracticeTestRecordsRowsIntoTheFileAndOpenShowsThemAgain()
        OnUiThread(
            Sub()
                Dim path As String = TempFile("practice.trx")
                Dim f As PRINERIA.Form1 = StartPractice(path)
                ' Auto-stop is turned off so that only ButtonStop ends the run, and the row count
                ' depends on the 4.6 s wait alone.
                f.CheckStop.Checked = False
                Pump(4.6)
                f.ButtonStop.PerformClick()

                Dim rows As Integer = f.ListView1.Items.Count
                ' At one reading a second, 4.6 s gives about four rows. The range of 3 to 5 allows
                ' for timer jitter in either direction.
                Assert.InRange(rows, 3, 5)
                Dim text As String = File.ReadAllText(path)
                Assert.Contains("x5x,Sample Height,4", text)
                Assert.Contains("x9x,Ht/Dia Ratio,2.00", text)
                Assert.Contains("Reading No, ET-sec, Force", text)
                Assert.Contains(",-----------,------------", text)
                Assert.Contains("x31x,Peak Load," & f.tStability.Text, text)
                ' Stress is the load over the area of a 2 in diameter: pi square inches.
                Dim last As ListViewItem = f.ListView1.Items(rows - 1)
                ' Each row's stress is its load divided by the area of a 2 in diameter, rounded to
                ' one decimal place. For example, a load of 31.4 gives 31.4 / 3.14159 = 9.99,
                ' which rounds to 10.0.
                Assert.Equal(Math.Round(CDec(last.SubItems(2).Text) / CDec(Math.PI), 1), CDec(last.SubItems(4).Text))
                Assert.NotNull(f.PictureBox1.Image)

                ' A second form opens the same file, proving the saved .trx holds enough to
                ' rebuild the rows, the peak load and the max strain.
                Dim g As PRINERIA.Form1 = NewForm1()
                AnswerFile(path)
                g.OpenToolStripMenuItem.PerformClick()
                Assert.Equal(rows, g.ListView1.Items.Count)
                ' Only the reopened cell is trimmed, so the file may pad the load, but the value
                ' must match what was recorded.
                Assert.Equal(last.SubItems(2).Text, g.ListView1.Items(rows - 1).SubItems(2).Text.Trim())
                Assert.Equal(f.tStability.Text, g.tStability.Text)
                Assert.Equal(f.tpMaxStrain.Text, g.tpMaxStrain.Text)
                f.Close()
                g.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub AutoStopEndsTheTestOnceTheStrainPassesItsLimit()
        OnUiThread(
            Sub()
                Dim path As String = TempFile("autostop.trx")
                ' Stored settings are reset so that stop options or other values left by other
                ' tests cannot change when this run stops.
                Global.PRINERIA.My.Settings1.Default.Reset()
                Dim f As PRINERIA.Form1 = StartPractice(path)
                f.CheckStop.Checked = True
                f.rbStopStrain.Checked = True
                f.TextStopStrain.Text = "1"
                ' Waits up to 8 s, but returns as soon as the form disables ButtonStop on its own,
                ' which is the sign that auto-stop fired.
                Pump(8, Function() Not f.ButtonStop.Enabled)
                Assert.False(f.ButtonStop.Enabled)
                Dim rows As Integer = f.ListView1.Items.Count
                Pump(2)
                ' Two more seconds with no new row show that recording really stopped, not just
                ' the button.
                Assert.Equal(rows, f.ListView1.Items.Count)
                ' Strain is checked after each reading, so the stop comes on the first reading
                ' past the limit, and the kept maximum is above 1.
                Assert.True(CDec(f.tpMaxStrain.Text) > 1)
                Assert.Contains("x37x,Max Strain," & f.tpMaxStrain.Text, File.ReadAllText(path))
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub StartDelayCountsDownBeforeTheTestStarts()
        OnUiThread(
            Sub()
                Dim f As PRINERIA.Form1 = StartPractice(TempFile("delay.trx"), "2")
                ' The countdown message appears at once, before any reading is taken.
                Assert.Equal("Test starts in 2 s", f.LabelMessageBox.Text)
                Pump(1.5)
                ' Halfway through the 2 s delay, no reading has been recorded yet.
                Assert.Equal(0, f.ListView1.Items.Count)
                Pump(3, Function() f.ListView1.Items.Count > 0)
                ' The wait ends as soon as the first row appears, so exactly one row is expected
                ' before the stop.
                Assert.Equal(1, f.ListView1.Items.Count)
                f.ButtonStop.PerformClick()
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub StartTestWithTheHeightEmptyShowsTheMessage()
        OnUiThread(
            Sub()
                Dim f As PRINERIA.Form1 = NewForm1()
                f.CheckDev.Checked = True
                ' No file was set, so Start is enabled by hand. The click then reaches the size
                ' check, which rejects the empty height.
                f.ButtonStart.Enabled = True
                f.tHeight.Text = ""
                Dim messages As New List(Of String)
                AnswerMessage(messages)
                f.ButtonStart.PerformClick()
                Assert.Equal({"Enter the sample's diameter and height."}, messages)
                ' The test never started, because Stop stays disabled.
                Assert.False(f.ButtonStop.Enabled)
                f.Close()
            End Sub)
    End Sub
End Class
