Imports System.IO

''' <summary>
''' The test's report: Print Preview, Print and Export to PDF.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' Runs an external tool and returns everything it writes to standard output. ReadToEnd returns
    ''' only once the tool closes its output. Process.Start throws if the tool is not installed.
    ''' </summary>
    Private Function Run(command As String, arguments As String) As String
        Return Process.Start(New ProcessStartInfo(command, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
    End Function

    Private Function OpenSixtyRows() As PRINERIA.Form1
        Dim f As PRINERIA.Form1 = NewForm1()
        ' Sixty rows are enough to spread the report over three pages.
        AnswerFile(MenuTests.WriteTestFile("report.trx", 60))
        f.OpenToolStripMenuItem.PerformClick()
        ' The soil is typed in after opening, so the reports show a value the file did not carry.
        f.tSoil.Text = "Silty Clay"
        Return f
    End Function

    <Fact>
    Public Sub PrintPreviewShowsThreePagesForSixtyRows()
        OnUiThread(
            Sub()
                Dim f As PRINERIA.Form1 = OpenSixtyRows()
                Dim pages As New List(Of Integer)
                ' This handler runs beside the form's own PrintPage handler. Adding pages.Count +
                ' 1 records each page's number, so the assert checks both how many pages there are
                ' and their order.
                AddHandler f.PrintDocument1.PrintPage, Sub(sender, e) pages.Add(pages.Count + 1)
                ' The preview dialog blocks the click until it closes. It gets a second to draw
                ' its pages, then it is closed.
                Answer(Sub(dialog)
                           Pump(1)
                           dialog.Close()
                       End Sub)
                f.PrintPreviewToolStripMenuItem.PerformClick()
                Assert.Equal({1, 2, 3}, pages)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub PrintWritesTheReportToAFileNamedAfterTheDataFile()
        OnUiThread(
            Sub()
                Dim f As PRINERIA.Form1 = OpenSixtyRows()
                f.tMoisture.Text = "18.5"
                Dim report As String = TempFile("report.ps")
                ' The print dialog is accepted with its default button, and the output is expected
                ' to land in report.ps.
                Answer(Sub(dialog) dialog.AcceptButton.PerformClick())
                f.PrintToolStripMenuItem.PerformClick()
                ' The printer's PostScript, as text: the fourth field column and the seventh table
                ' column lie on the page.
                Dim text As String = Run("gs", "-q -dNOPAUSE -dBATCH -sDEVICE=txtwrite -sOutputFile=- """ & report & """")
                Assert.Contains("18.5", text)
                Assert.Contains("n/a", text)

                ' A preview after the print draws its pages without asking for a file.
                Dim pages As Integer = 0
                AddHandler f.PrintDocument1.PrintPage, Sub(sender, e) pages += 1
                ' No dialog answer is queued here. Instead, a timer closes every modal form once a
                ' second, innermost first, so the blocking preview returns.
                Dim closer As New Timer With {.Interval = 1000}
                AddHandler closer.Tick, Sub()
                                            For Each open As Form In Application.OpenForms.Cast(Of Form).Where(Function(form) form.Modal).Reverse().ToList()
                                                open.Close()
                                            Next
                                        End Sub
                closer.Start()
                f.PrintPreviewToolStripMenuItem.PerformClick()
                closer.Stop()
                Assert.Equal(3, pages)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportToPdfWritesTheFieldsTheCurveTheLogoAndTheSketch()
        OnUiThread(
            Sub()
                Dim f As PRINERIA.Form1 = OpenSixtyRows()
                ' The company name and logo come from the stored settings. The logo is stored as a
                ' Base64 PNG, here a blank 8 by 8 bitmap.
                Global.PRINERIA.My.Settings1.Default.CompanyName = "Lab of Soils"
                Using logo As New Bitmap(8, 8), bytes As New MemoryStream()
                    logo.Save(bytes, Imaging.ImageFormat.Png)
                    Global.PRINERIA.My.Settings1.Default.COMPANY_LOGO = Convert.ToBase64String(bytes.ToArray())
                End Using
                ' Ticking CheckBox1 adds the failure sketch to the export.
                f.CheckBox1.Checked = True
                Dim pdf As String = TempFile("export.pdf")
                ' Where the machine has no PDF viewer, opening the saved file ends in a message.
                Dim viewer As Timer = Nothing
                ' The callback starts a message answerer only once the save dialog has been
                ' answered, and it keeps the returned timer so the answerer can be stopped after
                ' the export.
                AnswerFile(pdf, Sub() viewer = AnswerMessage(New List(Of String)))
                f.ExportToPDFToolStripMenuItem.PerformClick()
                Pump(1)
                viewer.Stop()
                Dim text As String = Run("pdftotext", "-layout """ & pdf & """ -")
                Assert.Contains("Triaxial Compressive Strength of Cohesive Soil", text)
                Assert.Contains("Silty Clay", text)
                Assert.Contains("Stress, psi", text)
                Assert.Contains("Lab of Soils", text)
                ' Two images: the logo and the sketch.
                Assert.Equal(2, Run("pdfimages", "-list """ & pdf & """").Split(ControlChars.Lf).Count(Function(line) line.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries).ElementAtOrDefault(2) = "image"))
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ReportsWithNoFileOpenSayNoFileIsOpen()
        OnUiThread(
            Sub()
                Dim f As PRINERIA.Form1 = NewForm1()
                Dim messages As New List(Of String)
                ' A message answer is queued before each click. The list then holds the three
                ' messages in the order of the menus clicked.
                AnswerMessage(messages)
                f.PrintPreviewToolStripMenuItem.PerformClick()
                AnswerMessage(messages)
                f.PrintToolStripMenuItem.PerformClick()
                AnswerMessage(messages)
                f.ExportToPDFToolStripMenuItem.PerformClick()
                Assert.Equal({"No data file is open to preview.", "No data file is open to print.", "No data file is open to export."}, messages)
                f.Close()
            End Sub)
    End Sub
End Class
