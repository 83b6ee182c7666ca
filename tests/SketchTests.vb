Imports System.IO

''' <summary>
''' The failure sketch: taken, turned, saved with the test and dropped again.
''' </summary>
Public Class SketchTests

    <Fact>
    Public Sub SketchIsTakenTurnedSavedAndDeleted()
        OnUiThread(
            Sub()
                Dim picture As String = TempFile("failure.png")
                ' The picture is 20 wide by 10 high, so one turn shows up as a swapped size.
                Using b As New Bitmap(20, 10)
                    b.Save(picture, Imaging.ImageFormat.Png)
                End Using
                Dim path As String = MenuTests.WriteTestFile("sketch.trx")
                Dim plain As String = MenuTests.WriteTestFile("plain.trx")
                Dim messages As New List(Of String)

                Dim f As PRINERIA.Form1 = NewForm1()
                AnswerFile(path)
                f.OpenToolStripMenuItem.PerformClick()
                Assert.True(f.CheckBox1.Visible)
                f.CheckBox1.Checked = True
                ' Ticking CheckBox1 reveals the sketch box, the take button, and the turn and
                ' delete buttons.
                Assert.True(f.pbSketch.Visible AndAlso f.btnFailure.Visible AndAlso f.Button1.Visible AndAlso f.Button2.Visible)
                AnswerFile(picture)
                f.btnFailure.PerformClick()
                ' Button1 turns the sketch a quarter turn before the save.
                f.Button1.PerformClick()
                AnswerMessage(messages)
                f.SaveToolStripMenuItem.PerformClick()
                f.NewToolStripMenuItem.PerformClick()
                ' New must clear the sketch state that the next test file would otherwise inherit.
                Assert.False(f.CheckBox1.Checked OrElse f.pbSketch.Visible OrElse f.Button1.Visible OrElse f.Button2.Visible)

                Dim g As PRINERIA.Form1 = NewForm1()
                AnswerFile(path)
                g.OpenToolStripMenuItem.PerformClick()
                Assert.True(g.CheckBox1.Checked)
                ' The reopened sketch is 10 by 20, proving the turned image, not the original, was
                ' saved.
                Assert.Equal(New Size(10, 20), g.pbSketch.Image.Size)

                ' Opening a file without a sketch after one with it carries none into the save.
                AnswerFile(plain)
                g.OpenToolStripMenuItem.PerformClick()
                Assert.False(g.pbSketch.Visible)
                AnswerMessage(messages)
                g.SaveToolStripMenuItem.PerformClick()
                ' Every line the plain file should hold contains a comma. A long comma-free line
                ' would mean image data was carried over from the earlier file.
                Assert.DoesNotContain(File.ReadAllLines(plain), Function(line) line.Length > 10 AndAlso Not line.Contains(","))

                ' A deleted sketch leaves the test without one.
                AnswerFile(path)
                g.OpenToolStripMenuItem.PerformClick()
                g.Button2.PerformClick()
                ' Button2 puts the box back to its initial image and unticks the sketch.
                Assert.Same(g.pbSketch.InitialImage, g.pbSketch.Image)
                Assert.False(g.CheckBox1.Checked OrElse g.pbSketch.Visible)
                AnswerMessage(messages)
                g.SaveToolStripMenuItem.PerformClick()
                Assert.DoesNotContain(File.ReadAllLines(path), Function(line) line.Length > 10 AndAlso Not line.Contains(","))
                f.Close()
                g.Close()
            End Sub)
    End Sub
End Class
