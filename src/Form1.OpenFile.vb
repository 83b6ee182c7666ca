' Loads a saved .trx test file into the form. Lines that contain a comma are tagged records kept
' in RichSaveHolder, and comma-free lines are joined into the sketch image text. The tags then
' fill the input boxes, test-type controls and peak values. The lines between a readings header
' and a dashed separator become rows of ListView1, and the graph is redrawn. The order is fixed:
' the holder is filled and scanned first, then columns and rows are added, then DrawGraph runs,
' and the sketch text is put back on the holder last. Two checkbox handlers switch between the
' displacement and strain graphs and save that choice in settings.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Text
Imports PdfSharp.Drawing
Imports PdfSharp.Pdf
Imports System.Drawing.Printing.PrinterSettings

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub OpenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem.Click



        ' Only .trx files are offered, and clearing FileName means the dialog opens without a name
        ' already filled in.
        OpenFileDialog1.Filter = "Prineria (*.trx)|*.trx"
        OpenFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog = DialogResult.OK Then

            Try

                ' This runs before the file is read, so if reading or parsing throws later, the
                ' form has already been flushed and keeps only the fields that were filled before
                ' the failure.
                NewFileFlush()
                ' The holder takes this file's lines only, not those of a file opened before.
                RichSaveHolder.Clear()
                ' The path is shown before the read, so a file that fails to load still has its
                ' path in lFile and current_file.
                current_file = OpenFileDialog1.FileName
                lFile.Text = current_file
                Dim firstReadingLine As Integer = 0
                Dim lastReadingLine As Integer = 0

                Dim filelines As String()
                filelines = File.ReadAllLines(lFile.Text)
                Dim lineList As New List(Of String)

                For Each strLine As String In filelines

                    ' The file is routed by one rule: a line with any comma is a record, and a
                    ' line with no comma is sketch text. For example, "x2x,Boring Point,B-4" goes
                    ' to the holder, while a long base64 line goes to lineList.
                    If strLine.Contains(",") Then
                        RichSaveHolder.Text += strLine & vbNewLine
                    Else
                        lineList.Add(strLine & vbNewLine)
                    End If

                Next
                ' Each sketch line was stored with its own vbNewLine, so the joined text ends with
                ' a line break.
                Dim sb As New System.Text.StringBuilder()
                For Each itm As String In lineList
                    sb.Append(itm)
                Next

                Dim base64Data As String
                base64Data = sb.ToString()

                ' Each comma-free line adds its length plus 2 for vbNewLine. Lines "ABCD" and
                ' "EFGH" give 12 characters, which sets the flag. A file with no such lines gives
                ' 0.
                If base64Data.Length > 10 Then
                    ' The method only ever sets the flag to True here, so the Else branch below
                    ' runs only if the flag was already False on entry.
                    fileHasSketchImage = True

                End If

                If fileHasSketchImage Then
                    pbSketch.Image = GetImageFromString(base64Data)
                    pbSketch.Visible = True
                    CheckBox1.Checked = True
                    btnFailure.Visible = True
                    Button1.Visible = True
                    Button2.Visible = True
                Else
                    ' Without a sketch, the picture goes back to its InitialImage and the
                    ' sketch-related checkbox and buttons are hidden.
                    pbSketch.Image = pbSketch.InitialImage
                    pbSketch.Visible = False
                    CheckBox1.Checked = False
                    btnFailure.Visible = False
                    Button1.Visible = False
                    Button2.Visible = False
                End If

                ' The value is the third comma field, so it cannot itself contain a comma. A
                ' tagged line with fewer than three fields throws, and the outer Catch then skips
                ' every later step of the load and says why.
                For s As Integer = 0 To RichSaveHolder.Lines.Length - 1

                    ' Tags are found anywhere in the line with IndexOf, and the first matching
                    ' branch wins. If a tag repeats, the later line overwrites the earlier value.
                    ' Records have the form tag, label, value, so "x1x,Project,P-12" sets "P-12".
                    If (RichSaveHolder.Lines(s).IndexOf("x1x,") > -1) Then
                        tProject.Text = Split(RichSaveHolder.Lines(s), ",")(2)

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x2x,") > -1) Then
                        tBoringPoint.Text = Split(RichSaveHolder.Lines(s), ",")(2)

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x3x,") > -1) Then
                        tDepth.Text = Split(RichSaveHolder.Lines(s), ",")(2)

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x4x,") > -1) Then
                        tWidth.Text = Split(RichSaveHolder.Lines(s), ",")(2)

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x5x,") > -1) Then
                        tHeight.Text = Split(RichSaveHolder.Lines(s), ",")(2)

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x6x,") > -1) Then
                        tMoisture.Text = Split(RichSaveHolder.Lines(s), ",")(2)

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x7x,") > -1) Then
                        tDd.Text = Split(RichSaveHolder.Lines(s), ",")(2)

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x8x,") > -1) Then
                        tSoil.Text = Split(RichSaveHolder.Lines(s), ",")(2)

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x9x,") > -1) Then
                        tHDratio.Text = Split(RichSaveHolder.Lines(s), ",")(2)

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x10x,") > -1) Then
                        units = Split(RichSaveHolder.Lines(s), ",")(2)
                        ' ToggleUnitsMenu gets the raw third field, with no check here.
                        ToggleUnitsMenu(units)

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x11x,") > -1) Then
                        ' The compare is exact and case-sensitive, so any other value, empty
                        ' included, selects penetration. Changing either checkbox fires its
                        ' CheckedChanged handler below, which saves the graph setting.
                        If Split(RichSaveHolder.Lines(s), ",")(2) = "Strain" Then
                            CheckStrain.Checked = True
                            CheckPenetration.Checked = False
                        Else
                            CheckStrain.Checked = False
                            CheckPenetration.Checked = True
                        End If

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x12x,") > -1) Then

                        Dim type As String = Split(RichSaveHolder.Lines(s), ",")(2)

                        ' Four test types are handled. Any text other than the first three falls
                        ' into the last branch and is shown as "CD Consolidated Drained".
                        If type = "Unconfined Compression" Then
                            BoxTest.SelectedItem = "Unconfined Compression"
                            TextBox1.Visible = False
                            Label27.Visible = False
                            Label35.Visible = False
                            Label30.Visible = False
                            TextBox2.Visible = False
                            TextBox4.Visible = False

                            CheckPore.Text = "PORE PRESS Signal"
                            CheckPore.Checked = False
                            CheckPore.Enabled = False

                        ElseIf type = "UU Unconsolidated Undrained" Then
                            BoxTest.SelectedItem = "UU Unconsolidated Undrained"
                            Label35.Visible = False
                            Label30.Visible = False
                            TextBox2.Visible = False
                            TextBox4.Visible = False

                            CheckPore.Text = "PORE PRESS Signal"
                            CheckPore.Checked = False
                            CheckPore.Enabled = False
                            TextBox1.Visible = True
                            Label27.Visible = True

                        ElseIf type = "CU Consolidated Undrained" Then

                            BoxTest.SelectedItem = "CU Consolidated Undrained"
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
                            BoxTest.SelectedItem = "CD Consolidated Drained"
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
                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x13x,") > -1) Then
                        TextBox1.Text = Split(RichSaveHolder.Lines(s), ",")(2)


                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x14x,") > -1) Then
                        TextBox2.Text = Split(RichSaveHolder.Lines(s), ",")(2)

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x15x,") > -1) Then
                        TextBox4.Text = Split(RichSaveHolder.Lines(s), ",")(2)

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x16x,") > -1) Then
                        ' The text is converted to a Date implicitly, using the current culture. A
                        ' value that does not parse throws and ends the load.
                        tDate.Value = Split(RichSaveHolder.Lines(s), ",")(2)

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x17x,") > -1) Then
                        ' Here only the exact prefix is removed, so the name may contain commas:
                        ' "x17x,Project Name,Bridge, North" gives "Bridge, North". If the label
                        ' differs, nothing is stripped and the whole line is shown.
                        tProjectname.Text = RichSaveHolder.Lines(s).Replace("x17x,Project Name,", "")

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x18x,") > -1) Then
                        tClient.Text = RichSaveHolder.Lines(s).Replace("x18x,Client,", "")

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("Reading No, ET-sec, Force") > -1) Then
                        firstReadingLine = s + 1

                    ElseIf (RichSaveHolder.Lines(s).IndexOf(",-----------,------------") > -1) Then
                        lastReadingLine = s - 1


                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x31x,") > -1) Then
                        ' A non-numeric value leaves both the text box and peakLoad unchanged.
                        ' CDec parses using the current culture.
                        If IsNumeric(Split(RichSaveHolder.Lines(s), ",")(2)) Then
                            tStability.Text = Split(RichSaveHolder.Lines(s), ",")(2)
                            peakLoad = CDec(Split(RichSaveHolder.Lines(s), ",")(2))
                        End If

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x32x,") > -1) Then
                        If IsNumeric(Split(RichSaveHolder.Lines(s), ",")(2)) Then
                            tFlow.Text = Split(RichSaveHolder.Lines(s), ",")(2)
                            peakPenetration = CDec(Split(RichSaveHolder.Lines(s), ",")(2))
                        End If

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x33x,") > -1) Then
                        If IsNumeric(Split(RichSaveHolder.Lines(s), ",")(2)) Then
                            tpStress.Text = Split(RichSaveHolder.Lines(s), ",")(2)
                            peakStress = CDec(Split(RichSaveHolder.Lines(s), ",")(2))
                        End If

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x34x,") > -1) Then
                        If IsNumeric(Split(RichSaveHolder.Lines(s), ",")(2)) Then
                            tpStrain.Text = Split(RichSaveHolder.Lines(s), ",")(2)
                            peakStrain = CDec(Split(RichSaveHolder.Lines(s), ",")(2))
                        End If

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x35x,") > -1) Then
                        If IsNumeric(Split(RichSaveHolder.Lines(s), ",")(2)) Then
                            tpDisplacement.Text = Split(RichSaveHolder.Lines(s), ",")(2)
                            maxPenetration = CDec(Split(RichSaveHolder.Lines(s), ",")(2))
                        End If

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x36x,") > -1) Then
                        ' The rate has no numeric check, so its text is copied as it is.
                        tRate.Text = Split(RichSaveHolder.Lines(s), ",")(2)

                    ElseIf (RichSaveHolder.Lines(s).IndexOf("x37x,") > -1) Then

                        If IsNumeric(Split(RichSaveHolder.Lines(s), ",")(2)) Then
                            tpMaxStrain.Text = Split(RichSaveHolder.Lines(s), ",")(2)
                            finalStrain = CDec(Split(RichSaveHolder.Lines(s), ",")(2))
                        End If
                    End If

                Next

                ' Columns are added before rows, so each row's six subitems line up with the seven
                ' headers.
                AddTableColumns()
                ' Each reading line needs at least seven comma fields. Fewer throws out of the
                ' whole load, and any extra fields are ignored.
                For s As Integer = firstReadingLine To lastReadingLine
                    Dim item As ListViewItem =
                        ListView1.Items.Add(Split(RichSaveHolder.Lines(s), ",")(0))
                    item.SubItems.Add(Split(RichSaveHolder.Lines(s), ",")(1))
                    item.SubItems.Add(Split(RichSaveHolder.Lines(s), ",")(2))
                    item.SubItems.Add(Split(RichSaveHolder.Lines(s), ",")(3))
                    item.SubItems.Add(Split(RichSaveHolder.Lines(s), ",")(4))
                    item.SubItems.Add(Split(RichSaveHolder.Lines(s), ",")(5))
                    item.SubItems.Add(Split(RichSaveHolder.Lines(s), ",")(6))
                Next

                ' The graph is drawn only after every reading row has been added.
                DrawGraph()

                CheckBox1.Visible = True

                If fileHasSketchImage Then
                    ' The sketch text is added back after the scan, so the tag loop never parses
                    ' it. The holder ends up with all comma lines first and the sketch text last,
                    ' wherever the sketch stood in the file.
                    RichSaveHolder.AppendText(base64Data & vbNewLine)
                End If
                ' Only a load that finished clears the flag.
                is_Dirty = False

            Catch ex As Exception
                MessageBox.Show("The file could not be read: " & ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Puts up the seven columns of the readings table, labelled in the current units.
    ''' </summary>
    Private Sub AddTableColumns()
        ' Column headers and subitems appear only in Details view.
        ListView1.View = View.Details

        ListView1.Columns.Add("Reading", 52, HorizontalAlignment.Center)
        ListView1.Columns.Add("ET, s", 71, HorizontalAlignment.Center)
        ListView1.Columns.Add("Load, " & unitLoad, 59, HorizontalAlignment.Center)
        ListView1.Columns.Add("Travel, " & unitLength, 68, HorizontalAlignment.Center)
        ListView1.Columns.Add("Stress, " & unitKforce, 74, HorizontalAlignment.Center)
        ListView1.Columns.Add("Strain, %", 55, HorizontalAlignment.Center)
        Dim POREPRESS As String = "Pore P"
        ' The pore column header follows the saved TEST setting, not the x12x test type
        ' of an opened file.
        If My.Settings1.Default.TEST = "UU Unconsolidated Undrained" Then
            POREPRESS = "Conf Pr"
        End If
        ListView1.Columns.Add(POREPRESS, 55, HorizontalAlignment.Center)
    End Sub

    Private Sub CheckPenetration_CheckedChanged(sender As Object, e As EventArgs) Handles CheckPenetration.CheckedChanged
        ' Saves GraphDisplacement and shows one of the two graph pictures, without redrawing. When
        ' the two checkboxes are set to opposite states, this handler and the strain one write the
        ' same value. Because the setting is saved on each change, opening a file also changes the
        ' stored default.
        If CheckPenetration.Checked Then
            My.Settings1.Default.GraphDisplacement = True
            pbDisplacement.Visible = True
            pbStrain.Visible = False
        Else
            My.Settings1.Default.GraphDisplacement = False
            pbDisplacement.Visible = False
            pbStrain.Visible = True
        End If
        My.Settings1.Default.Save()
    End Sub

    ''' <summary>
    ''' Unlike the penetration handler, this one redraws. When the x11x tag changes it during a file
    ''' load, this DrawGraph runs before that file's reading rows are added.
    ''' </summary>
    Private Sub CheckStrain_CheckedChanged(sender As Object, e As EventArgs) Handles CheckStrain.CheckedChanged
        If CheckStrain.Checked Then
            My.Settings1.Default.GraphDisplacement = False
            pbDisplacement.Visible = False
            pbStrain.Visible = True
        Else
            My.Settings1.Default.GraphDisplacement = True
            pbDisplacement.Visible = True
            pbStrain.Visible = False
        End If
        My.Settings1.Default.Save()
        DrawGraph()
    End Sub
End Class
