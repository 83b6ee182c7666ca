Imports System.IO

''' <summary>
''' The test's report: Print Preview, Print and Export to PDF.
''' </summary>
Public Class ReportTests

    ''' <summary>Mono leaves its hidden printing status dialog open after a print; it goes.</summary>
    Private Sub CloseStatusDialogs()
        For Each status As Form In Application.OpenForms.Cast(Of Form).Where(Function(d) d.GetType().Name = "PrintingDialog").ToArray()
            status.Dispose()
        Next
    End Sub

    Private Function OpenSixtyRows() As PRINERIA.Form1
        Dim f As PRINERIA.Form1 = NewForm1()
        AnswerFile(MenuTests.WriteTestFile("report.trx", 60))
        f.OpenToolStripMenuItem.PerformClick()
        f.tSoil.Text = "Silty Clay"
        Return f
    End Function

    <Fact>
    Public Sub PrintPreviewShowsThreePagesForSixtyRows()
        OnUiThread(
            Sub()
                Dim f As PRINERIA.Form1 = OpenSixtyRows()
                Dim pages As New List(Of Integer)
                AddHandler f.PrintDocument1.PrintPage, Sub(sender, e) pages.Add(pages.Count + 1)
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
                Dim report As String = TempFile("report.pdf")
                ' Mono asks where the file goes; the test names it after the data file.
                Answer(Sub(dialog)
                           AnswerFile(report)
                           dialog.AcceptButton.PerformClick()
                       End Sub)
                f.PrintToolStripMenuItem.PerformClick()
                Pump(10, Function() File.Exists(report))
                Assert.True(New FileInfo(report).Length > 1000)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ExportToPdfWritesTheFieldsAndTheCurve()
        OnUiThread(
            Sub()
                Dim f As PRINERIA.Form1 = OpenSixtyRows()
                Dim pdf As String = TempFile("export.pdf")
                ' Where the machine has no PDF viewer, opening the saved file ends in a message.
                Dim viewer As Timer = Nothing
                AnswerFile(pdf, Sub() viewer = AnswerMessage(New List(Of String)))
                f.ExportToPDFToolStripMenuItem.PerformClick()
                Pump(1)
                viewer.Stop()
                Dim text As String = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.UseShellExecute = False, .RedirectStandardOutput = True}).StandardOutput.ReadToEnd()
                Assert.Contains("Triaxial Compressive Strength of Cohesive Soil", text)
                Assert.Contains("Silty Clay", text)
                Assert.Contains("Stress, psi", text)
                f.Close()
            End Sub)
    End Sub

    <Fact>
    Public Sub ReportsWithNoFileOpenSayNoFileIsOpen()
        OnUiThread(
            Sub()
                Dim f As PRINERIA.Form1 = NewForm1()
                Dim messages As New List(Of String)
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
