Imports System.IO

''' <summary>
''' The USB licence key check, Help > Activation and Help > Check for Updates.
''' </summary>
Public Class KeyTests

    ''' <summary>
    ''' Climbs four folders up from the test assembly's base directory to the stubs folder, which
    ''' holds the updateserver.py that the update test runs.
    ''' </summary>
    Friend Shared ReadOnly Stubs As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs"))

    <Fact>
    Public Sub WithoutAKeyTheUsbGroupShowsAndItsPracticeRunsATest()
        OnUiThread(
            Sub()
                ' NewForm1 resets the settings, so the form starts with no key: the USB group
                ' shows and GroupBox1 is hidden.
                Dim f As PRINERIA.Form1 = NewForm1()
                Assert.True(f.GroupBoxUSBkeyDisconnected.Visible)
                Assert.False(f.GroupBox1.Visible)
                f.CheckDevUSB.Checked = True
                Assert.True(f.CheckDev.Checked)
                f.TextBox3.Text = "1"
                ' The file dialog's answer has to start before the click, because PerformClick
                ' blocks inside the modal dialog until the timer answers it. TempFile has already
                ' deleted any earlier usb.trx.
                AnswerFile(TempFile("usb.trx"))
                f.bFile.PerformClick()
                f.ButtonStart.PerformClick()
                ' Rows come from the program's own timers, so the message loop runs for up to five
                ' seconds until the first row lands.
                Pump(5, Function() f.ListView1.Items.Count > 0)
                Assert.NotEqual(0, f.ListView1.Items.Count)
                f.ButtonStop.PerformClick()
                f.Close()
            End Sub)
    End Sub

    ''' <summary>Types the entry into the activation's input box and presses OK; the message that
    ''' may follow goes to the list, and its timer to the one returned.</summary>
    Private Function AnswerInput(entry As String, messages As List(Of String)) As List(Of Timer)
        ' This is a list so that the caller can reach the message timer, which exists only after
        ' the input box has opened and this answer has run.
        Dim messageTimer As New List(Of Timer)
        Answer(Sub(dialog)
                   dialog.Controls.OfType(Of TextBox).Single().Text = entry
                   ' The message timer starts inside the answer, once the input box is the newest
                   ' modal form, so it cannot close the input box. It is already running before OK
                   ' brings up a message.
                   messageTimer.Add(AnswerMessage(messages))
                   dialog.AcceptButton.PerformClick()
               End Sub)
        Return messageTimer
    End Function

    <Fact>
    Public Sub ActivationSaysTheCodeWasRefusedAndAnEmptyEntryDoesNothing()
        OnUiThread(
            Sub()
                Dim f As PRINERIA.Form1 = NewForm1()
                Dim messages As New List(Of String)
                AnswerInput("ABCD-1234", messages)
                f.ActivationToolStripMenuItem.PerformClick()
                ' The refusal message appears after OK, so the loop runs for up to a second until
                ' the message timer has read the message and closed it.
                Pump(1, Function() messages.Count > 0)
                Assert.Equal({"The update code was refused. Return 1, extended error 0."}, messages)

                messages.Clear()
                Dim messageTimer As List(Of Timer) = AnswerInput("", messages)
                f.ActivationToolStripMenuItem.PerformClick()
                Pump(1)
                ' An empty entry brings no message. After a second of pumping, Single proves the
                ' input box did open, and the idle message timer is stopped so it cannot close a
                ' later dialog.
                messageTimer.Single().Stop()
                Assert.Empty(messages)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub CheckForUpdatesNamesTheHigherVersion()
        OnUiThread(
            Sub()
                Dim folder As String = Path.Combine(Path.GetTempPath(), "prineria-updates")
                If Directory.Exists(folder) Then Directory.Delete(folder, True)
                Directory.CreateDirectory(Path.Combine(folder, "GKW"))
                File.WriteAllText(Path.Combine(folder, "GKW", "GC-PRINERIA-1.0.0.msi"), "")
                File.WriteAllText(Path.Combine(folder, "GKW", "GC-PRINERIA-1.2.0.msi"), "")
                ' The stub serves the fresh folder on port 2121. The sleep gives it time to start
                ' before the form connects.
                Dim server As Process = Process.Start("/usr/bin/python3", """" & Path.Combine(Stubs, "updateserver.py") & """ """ & folder & """ 2121")
                Try
                    Threading.Thread.Sleep(1500)
                    Dim f As PRINERIA.Form1 = NewForm1()
                    ' This is set after NewForm1, because NewForm1's Reset would put the server
                    ' setting back.
                    Global.PRINERIA.My.Settings1.Default.UpdateServer = "ftp://127.0.0.1:2121/GKW/"
                    Dim messages As New List(Of String)
                    AnswerMessage(messages)
                    f.CheckForUpdatesToolStripMenuItem.PerformClick()
                    ' Each check shows one message, which the AnswerMessage timer started just
                    ' before it closes. With 1.0.0 and 1.2.0 listed, the first check names 1.2.0
                    ' and shows this menu item.
                    Assert.True(f.UpdateAvailableToolStripMenuItem.Visible)

                    File.Delete(Path.Combine(folder, "GKW", "GC-PRINERIA-1.2.0.msi"))
                    AnswerMessage(messages)
                    ' With 1.2.0 deleted, only 1.0.0 is left, so this click checks again and
                    ' reports that no update is available.
                    f.UpdateAvailableToolStripMenuItem.PerformClick()

                    ' Listed after the higher 1.0.1, 1.00.0 is the running version again.
                    File.WriteAllText(Path.Combine(folder, "GKW", "GC-PRINERIA-1.0.1.msi"), "")
                    File.WriteAllText(Path.Combine(folder, "GKW", "GC-PRINERIA-1.00.0.msi"), "")
                    AnswerMessage(messages)
                    f.CheckForUpdatesToolStripMenuItem.PerformClick()

                    ' Listed first, 1.10.0 is higher than the 1.9.0 after it.
                    File.WriteAllText(Path.Combine(folder, "GKW", "GC-PRINERIA-1.10.0.msi"), "")
                    File.WriteAllText(Path.Combine(folder, "GKW", "GC-PRINERIA-1.9.0.msi"), "")
                    AnswerMessage(messages)
                    f.CheckForUpdatesToolStripMenuItem.PerformClick()
                    Assert.Equal({"An update is available: GC-PRINERIA-1.2.0.msi", "No update is available.", "An update is available: GC-PRINERIA-1.0.1.msi", "An update is available: GC-PRINERIA-1.10.0.msi"}, messages)
                    f.Close()
                Finally
                    ' The server is killed in Finally so that its process never outlives a failed
                    ' assert.
                    server.Kill()
                End Try
            End Sub)
    End Sub
End Class
