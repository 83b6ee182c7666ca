Imports System.IO
Imports System.Reflection

''' <summary>
''' The popup keyboard, the File, Utilities and Help menus.
''' </summary>
Public Class MenuTests

    ''' <summary>A test file as the program writes it: head, three rows and the results.</summary>
    Friend Shared Function WriteTestFile(name As String, Optional rows As Integer = 3) As String
        ' TempFile has deleted any earlier copy, so the file holds only what is written here.
        Dim path As String = TempFile(name)
        Dim head As String = ""
        ' Writes eighteen head lines of the form xNx,Label,value. Only tags 4, 5 and 10 get a
        ' value, so tag 4 reads x4x,Label,2 and tag 10 reads x10x,Label,English.
        For tag As Integer = 1 To 18
            head &= "x" & tag & "x,Label," & If(tag = 4, "2", If(tag = 5, "4", If(tag = 10, "English", ""))) & vbLf
        Next
        ' Tag 16's empty value becomes the date that the bad-file case later breaks. Rows beyond
        ' three repeat row 3's values under their own numbers, so rows = 5 adds rows 4 and 5.
        ' Math.Max keeps the count at zero when rows is below 3, since Enumerable.Range throws on
        ' a negative count.
        File.WriteAllText(path, head.Replace("x16x,Label,", "x16x,Label,12/15/2026") &
            "Reading No, ET-sec, Force, Travel, Stress, Strain, Pore" & vbLf &
            "1, 1.0, 10, 0.05, 3.2, 1.25, n/a" & vbLf & "2, 2.0, 20, 0.10, 6.4, 2.50, n/a" & vbLf &
            "3, 3.0, 15, 0.15, 4.8, 3.75, n/a" & vbLf &
            String.Concat(Enumerable.Range(4, Math.Max(0, rows - 3)).Select(Function(n) n & ", " & n & ".0, 15, 0.15, 4.8, 3.75, n/a" & vbLf)) &
            "-----------,-----------,------------" & vbLf &
            "x31x,Peak Load,20" & vbLf & "x33x,Peak Stress,6.4" & vbLf & "x37x,Max Strain,3.75" & vbLf)
        Return path
    End Function

    <Fact>
    Public Sub PopupKeyboardTakesANumberAndKeepsTheOldTextForALetter()
        OnUiThread(
            Sub()
                Dim f As PRINERIA.Form1 = NewForm1()
                ' The keyboard is turned on after NewForm1 has turned it off, so selecting a box
                ' now opens the keyboard as a modal dialog.
                Global.PRINERIA.My.Settings1.Default.Keyboards = True
                Answer(Sub(dialog)
                           Dim k As PRINERIA.tsKeyboard = dialog
                           k.buClear.PerformClick()
                           k.Button3.PerformClick()
                           k.buDecimal.PerformClick()
                           k.Button5.PerformClick()
                           k.buAccept.PerformClick()
                       End Sub)
                ' Select blocks in the keyboard dialog until the answer clears it and keys 3,
                ' point, 5, then Accept, which gives 3.5.
                f.tWidth.Select()
                Assert.Equal("3.5", f.tWidth.Text)

                Answer(Sub(dialog)
                           Dim k As PRINERIA.tsKeyboard = dialog
                           k.ButtonA.PerformClick()
                           k.buTab.PerformClick()
                       End Sub)
                ' A letter followed by TAB leaves tHeight with the text it already had, which the
                ' assert expects to be 5.7.
                f.tHeight.Select()
                Assert.Equal("5.7", f.tHeight.Text)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub SaveAndSaveAsKeepTheRowsAndNewClearsTheForm()
        OnUiThread(
            Sub()
                Dim path As String = WriteTestFile("save.trx")
                Dim f As PRINERIA.Form1 = NewForm1()
                AnswerFile(path)
                f.OpenToolStripMenuItem.PerformClick()
                f.tSoil.Text = "Clay"
                Dim messages As New List(Of String)
                AnswerMessage(messages)
                f.SaveToolStripMenuItem.PerformClick()
                Assert.Equal({"Data saved to file: " & path}, messages)

                Dim copy As String = TempFile("saveas.trx")
                AnswerFile(copy)
                f.SaveAsToolStripMenuItem.PerformClick()
                Assert.Equal(copy, f.lFile.Text)
                ' Both files carry tag 8 as Soil Type with the typed soil, though the written
                ' input said Label. They also keep the third row and the peak load.
                For Each saved As String In {path, copy}
                    Dim text As String = File.ReadAllText(saved)
                    Assert.Contains("x8x,Soil Type,Clay", text)
                    Assert.Contains("3, 3.0, 15, 0.15, 4.8, 3.75, n/a", text)
                    Assert.Contains("x31x,Peak Load,20", text)
                Next

                f.NewToolStripMenuItem.PerformClick()
                Assert.Equal(0, f.ListView1.Items.Count)
                Assert.Equal("", f.tSoil.Text)

                ' A file whose date does not read stops the load and says so.
                Dim bad As String = WriteTestFile("bad.trx")
                File.WriteAllText(bad, File.ReadAllText(bad).Replace("12/15/2026", "someday"))
                messages.Clear()
                ' The message timer starts inside the file dialog's answer, once that dialog is
                ' open, so it closes the error message and not the file dialog.
                AnswerFile(bad, Sub() AnswerMessage(messages))
                f.OpenToolStripMenuItem.PerformClick()
                Pump(1, Function() messages.Count > 0)
                Assert.StartsWith("The file could not be read: ", messages.Single())
                ' A good file opens after it.
                Dim messageTimer As Timer = Nothing
                ' The timer is kept so it can be stopped after the click. Single then shows that a
                ' good file adds no second message.
                AnswerFile(path, Sub() messageTimer = AnswerMessage(messages))
                f.OpenToolStripMenuItem.PerformClick()
                messageTimer.Stop()
                Assert.Single(messages)
                Assert.Equal(3, f.ListView1.Items.Count)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub SettingsAppliesTheUnitsAndTheMotorPanel()
        OnUiThread(
            Sub()
                Dim f As PRINERIA.Form1 = NewForm1()
                ' The keyboard and centimetres are set after NewForm1's reset. showsCm records
                ' that the dialog opens on cm before rbMetric switches it, and Label11 then shows
                ' mm.
                Global.PRINERIA.My.Settings1.Default.Keyboards = True
                Global.PRINERIA.My.Settings1.Default.UNITS_LENGTH = "cm"
                Dim showsCm As Boolean
                Answer(Sub(dialog)
                           Dim settings As PRINERIA.diaSettings = dialog
                           showsCm = settings.rbMetricCM.Checked
                           settings.rbMetric.Checked = True
                           settings.CheckBoxMotor.Checked = False
                           ' The company name typed on the popup keyboard, closed with ENTER-TAB.
                           Answer(Sub(keyboard)
                                      Dim k As PRINERIA.tsKeyboard = keyboard
                                      k.buClear.PerformClick()
                                      k.ButtonL.PerformClick()
                                      k.ButtonA.PerformClick()
                                      k.ButtonB.PerformClick()
                                      k.buTab.PerformClick()
                                  End Sub)
                           ' OnClick is protected, so it is called through reflection to raise
                           ' TextBox1's Click. The click opens the keyboard and blocks until the
                           ' inner answer has typed LAB and pressed TAB, and only then is OK
                           ' pressed.
                           GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(settings.TextBox1, {EventArgs.Empty})
                           settings.OK_Button.PerformClick()
                       End Sub)
                f.SettingsToolStripMenuItem.PerformClick()
                Assert.Equal("SAMPLE Diameter, mm:", f.Label11.Text)
                Assert.False(f.pMotorRetrofit.Visible)
                Assert.Equal("LAB", Global.PRINERIA.My.Settings1.Default.CompanyName)
                Assert.True(showsCm)
                ' Save & Close answers OK to the one who opened the dialog.
                Answer(Sub(dialog) CType(dialog, PRINERIA.diaSettings).OK_Button.PerformClick())
                ' A diaSettings shown with no owner still returns OK from its OK button.
                Assert.Equal(DialogResult.OK, New PRINERIA.diaSettings().ShowDialog())
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub HelpShowsTheAboutBoxAndExitClosesTheProgram()
        OnUiThread(
            Sub()
                Dim f As PRINERIA.Form1 = NewForm1()
                f.HelpToolStripMenuItem1.PerformClick()
                ' The About box is not modal, so the click returns at once and the box is found
                ' among the open forms. Its first control holds the version line.
                Dim about As Form = Application.OpenForms.OfType(Of PRINERIA.frmAbout)().Single()
                Assert.Contains("Version 1.0.0.0", about.Controls(0).Text)
                about.Close()
                f.ExitToolStripMenuItem.PerformClick()
                ' Exit closes the form, and closing a form shown with Show disposes it.
                Assert.True(f.IsDisposed)
            End Sub)
    End Sub
End Class
