' Handles the form's print, preview, save and export menu commands, plus a timer that feeds
' simulated readings during a practice run. Print and preview both set numPages from the ListView
' row count before handing PrintDocument1 to a dialog. Saving runs HardSavePopulateHolder, which
' rebuilds RichSaveHolder from the file named in lFile, puts the form's current values in place of
' the keyed header lines x1x to x18x and appends an image string, then writes that holder over
' current_file. The export builds a fixed-width text report in txtGSholder from data rows of
' RichSaveHolder and writes it to a file the user picks. An empty current_file blocks print,
' preview and save.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens a preview of PrintDocument1 after setting numPages from the ListView row count. An
    ''' empty current_file, or Nothing, which VB compares equal to "", shows a message instead. Any
    ''' exception from the dialog is shown as its message rather than raised.
    ''' </summary>
    Private Sub PrintPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintPreviewToolStripMenuItem.Click
        If Not current_file = "" Then
            ' Up to 13 rows fit on the single first page.
            If Me.ListView1.Items.Count <= 13 Then
                numPages = 1
            Else
                ' The first page holds 13 rows and each later page 44, so 30 rows give Int(16 /
                ' 44) + 2 = 2 pages, 57 rows Int(43 / 44) + 2 = 2 and 60 rows Int(46 / 44) + 2 = 3.
                numPages = CInt(Int((Me.ListView1.Items.Count - 14) / 44) + 2)
            End If
            Try
                ' Assigning the form's page settings first makes the preview lay out pages with
                ' the same settings the print command uses.
                PrintDocument1.DefaultPageSettings = PrintPageSettings
                PrintDialog1.AllowSomePages = True
                PrintDialog1.AllowSelection = True
                PrintPreviewDialog1.Document = PrintDocument1
                PrintPreviewDialog1.ShowDialog()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            MessageBox.Show("No data file is open to preview.")
        End If
    End Sub

    ''' <summary>
    ''' Prints the same document the preview shows, after a printer dialog, and sends the output to
    ''' a file named after current_file rather than straight to the printer.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem.Click
        If Not current_file = "" Then
            If Me.ListView1.Items.Count <= 13 Then
                numPages = 1
            Else
                ' Same page count as the preview: 13 rows on the first page, then 44 per page, so
                ' 60 rows give Int(46 / 44) + 2 = 3 pages.
                numPages = CInt(Int((Me.ListView1.Items.Count - 14) / 44) + 2)
            End If
            Try
                PrintDocument1.DefaultPageSettings = PrintPageSettings
                PrintDialog1.AllowSomePages = True
                PrintDialog1.AllowSelection = True
                ' With Document set, the dialog edits PrintDocument1's printer settings, so the
                ' printer and page range picked there are what Print uses.
                PrintDialog1.Document = PrintDocument1
                ' The document is printed only when the dialog is confirmed.
                ' The dialog sets PrintToFile from its own box, so the file output is set after it.
                If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    PrintDocument1.PrinterSettings.PrintToFile = True
                    If Not current_file = "" Then
                        Dim dotSlashIndex As Integer
                        ' For C:\data\run.trx the last backslash is at index 7, so the name taken
                        ' is run.trx and DocumentName becomes run.pdf. With no backslash,
                        ' LastIndexOf gives -1 and the whole string is used.
                        dotSlashIndex = current_file.LastIndexOf("\")
                        ' Every ".trx" in the file name is replaced by ".pdf", not only the extension.
                        PrintDocument1.DocumentName = (current_file.Substring(dotSlashIndex + 1, current_file.Length - dotSlashIndex - 1)).Replace(".trx", ".pdf")
                        ' The printer's output is PostScript, so the file is named .ps for it.
                        PrintDocument1.PrinterSettings.PrintFileName = Path.ChangeExtension(current_file, ".ps")
                    End If
                    ' The file is named here, so no status dialog asks for its name again.
                    PrintDocument1.PrintController = New Printing.StandardPrintController()
                    ' Print runs synchronously with the standard controller, using numPages as set
                    ' above for the current rows.
                    PrintDocument1.Print()
                    ' The file output is for this print only, or a later preview asks for a file.
                    PrintDocument1.PrinterSettings.PrintToFile = False
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        Else
            MessageBox.Show("No data file is open to print.")
        End If
    End Sub

    ''' <summary>
    ''' Feeds simulated load, displacement and, when CheckPore is ticked, pore pressure into the
    ''' display labels, but only while testRunning is true. In English units the load climbs 0.6
    ''' each tick while displacement is under 0.7, then falls 0.4 each tick. Displacement grows
    ''' 0.005 each tick, so from 0 the rise lasts about 140 ticks and peaks near 84.
    ''' </summary>
    Private Sub TimerPractice_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerPractice.Tick
        If testRunning = True Then
            If My.Settings1.Default.UNITS = "English" Then
                If PracticeDispl < 0.7 Then 'Inch
                    PracticeLoad += 0.6      'lbs
                Else
                    PracticeLoad -= 0.4
                End If
            Else
                'Metric
                If PracticeDispl < 20 Then
                    PracticeLoad += 0.0006
                Else
                    PracticeLoad -= 0.0004
                End If
            End If

            ' Displacement advances after the load step, so the load branch is chosen on the
            ' displacement left by the previous tick.
            If My.Settings1.Default.UNITS = "English" Then
                PracticeDispl += 0.005 'Inch
            Else
                PracticeDispl += 0.0125
            End If
            LtNload.Text = PracticeLoad.ToString
            LtNdial.Text = PracticeDispl.ToString
            ' Pore pressure advances only while CheckPore is ticked, and unticking it freezes the
            ' last value shown.
            If (CheckPore.Checked = True) Then
                PracticePore += 0.01
                Me.tNloadPressure.Text = PracticePore.ToString
            End If
        End If
        ' This runs on every tick, whether or not a test is running, so is_Dirty is reset each
        ' time the timer fires.
        is_Dirty = False
    End Sub

    ''' <summary>
    ''' Opens the about form modeless, so the main form stays usable while it is shown.
    ''' </summary>
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frm = New frmAbout()
        frm.StartPosition = FormStartPosition.CenterParent
        frm.Show()
    End Sub

    ''' <summary>
    ''' Builds a fixed-width text report in txtGSholder and writes it to a file chosen in a save
    ''' dialog. The report holds fixed header tables, the specimen height and diameter from the
    ''' form, and one row per data line of RichSaveHolder. Most header values are fixed text such as
    ''' 0.00, not read from the form.
    ''' </summary>
    Private Sub ExportToGeosystemToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToGeosystemToolStripMenuItem.Click
        ' Assigning rather than appending discards any earlier report, so repeated exports do not
        ' pile up.
        Me.txtGSholder.Text = vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "   TABLE NO. 1 " & vbCrLf
        Me.txtGSholder.Text &= "   *********************************************************" & vbCrLf
        Me.txtGSholder.Text &= "   * COMPUTER PROGRAM DESIGNATION - TRIAXIAL               *" & vbCrLf
        Me.txtGSholder.Text &= "   * Originally Coded By Mr. Jonathan Weller               *" & vbCrLf
        Me.txtGSholder.Text &= "   * Version No. 1.0                                       *" & vbCrLf
        Me.txtGSholder.Text &= "   * Last Revision Date  06/10/96                          *" & vbCrLf
        Me.txtGSholder.Text &= "   * Serial No. 1004TR                                     *" & vbCrLf
        Me.txtGSholder.Text &= "   *                                                       *" & vbCrLf
        Me.txtGSholder.Text &= "   *                                                       *" & vbCrLf
        Me.txtGSholder.Text &= "   * Mr. Jonathan Weller makes nor assumes any liabilities *" & vbCrLf
        Me.txtGSholder.Text &= "   * for any warranties, expressed or implied, concerning  *" & vbCrLf
        Me.txtGSholder.Text &= "   * the accuracy, reliability, usefulness or adaptability *" & vbCrLf
        Me.txtGSholder.Text &= "   * of this computer program.                             *" & vbCrLf
        Me.txtGSholder.Text &= "   *********************************************************" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "   TABLE NO. 2" & vbCrLf
        Me.txtGSholder.Text &= "   ***********************" & vbCrLf
        Me.txtGSholder.Text &= "   * Project Information *" & vbCrLf
        Me.txtGSholder.Text &= "   ***********************" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "           Client: " & vbCrLf
        Me.txtGSholder.Text &= "          Project: " & vbCrLf
        Me.txtGSholder.Text &= "           Job No: " & vbCrLf
        Me.txtGSholder.Text &= "         Location: " & vbCrLf
        Me.txtGSholder.Text &= "        Boring No: " & vbCrLf
        Me.txtGSholder.Text &= "        Sample No: " & vbCrLf
        Me.txtGSholder.Text &= "     Sample Depth: " & vbCrLf
        Me.txtGSholder.Text &= "     Sample Descr: " & vbCrLf
        Me.txtGSholder.Text &= "        Tested By: " & vbCrLf
        Me.txtGSholder.Text &= "     Date of Test: " & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "   TABLE NO. 3 " & vbCrLf
        Me.txtGSholder.Text &= "   *************************" & vbCrLf
        Me.txtGSholder.Text &= "   * Equipment Information *" & vbCrLf
        Me.txtGSholder.Text &= "   *************************" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "      Type of Device:    Generic Triaxial Cell" & vbCrLf
        Me.txtGSholder.Text &= "        Type of Test:    Triaxial Consolidated Undrained (CU) test" & vbCrLf
        Me.txtGSholder.Text &= " " & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "   TABLE NO. 4 " & vbCrLf
        Me.txtGSholder.Text &= "   ************************" & vbCrLf
        Me.txtGSholder.Text &= "   * Specimen Information *" & vbCrLf
        Me.txtGSholder.Text &= "   ************************" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "    Specimen Index Data:" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "      Specific Gravity of solids .........    0.00   " & vbCrLf
        Me.txtGSholder.Text &= "      Determination method ...............   assumed" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "      USCS classification ................   " & vbCrLf
        Me.txtGSholder.Text &= "      AASHTO classification ..............   " & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "      Plastic limit ......................   0.0     " & vbCrLf
        Me.txtGSholder.Text &= "      Liquid limit .......................   0.0     " & vbCrLf
        Me.txtGSholder.Text &= "      Plasticity Index ...................   0.0     " & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "      Type of specimen ...................   Undisturbed" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "    Specimen Dimensional Data:" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        ' These two lines are the only header values taken from the form, and the text of tHeight
        ' and tWidth goes in exactly as typed.
        Me.txtGSholder.Text &= "      Default specimen height used .......    " & Me.tHeight.Text & " in " & vbCrLf
        Me.txtGSholder.Text &= "      Default specimen diameter used .....    " & Me.tWidth.Text & " in" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "    Sample Water Content Data: " & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "                                        Before Test                    After Test" & vbCrLf
        Me.txtGSholder.Text &= "                               Specimen             Trimmings           Specimen" & vbCrLf
        Me.txtGSholder.Text &= "                              -----------          ------------        ----------" & vbCrLf
        Me.txtGSholder.Text &= "      Container no.                     0                     0                 0" & vbCrLf
        Me.txtGSholder.Text &= "      Mass wet soil + can, g         0.00                  0.00              0.00" & vbCrLf
        Me.txtGSholder.Text &= "      Mass dry soil + can, g      -------                  0.00              0.00" & vbCrLf
        Me.txtGSholder.Text &= "      Mass of can, g                 0.00                  0.00              0.00" & vbCrLf
        Me.txtGSholder.Text &= "      Mass of dry soil, g            0.00                  0.00              0.00" & vbCrLf
        Me.txtGSholder.Text &= "      Mass of water, g            -------                  0.00              0.00" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "      Water Content, w %             0.00                  0.00              0.00" & vbCrLf
        Me.txtGSholder.Text &= " " & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "    Initial Conditions of Specimen:" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "      Area ...............................      0.00 in^2 " & vbCrLf
        Me.txtGSholder.Text &= "      Height .............................      0.00 in " & vbCrLf
        Me.txtGSholder.Text &= "      Volume .............................    000.00 cc " & vbCrLf
        Me.txtGSholder.Text &= "      Volume of solids ...................      0.00 cc " & vbCrLf
        Me.txtGSholder.Text &= "      Void ratio .........................      0.00" & vbCrLf
        Me.txtGSholder.Text &= "      Saturation  ........................      0.00 %" & vbCrLf
        Me.txtGSholder.Text &= "      Dry Density ........................      0.00 pcf " & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "   TABLE NO. 5 " & vbCrLf
        Me.txtGSholder.Text &= "   ********************************" & vbCrLf
        Me.txtGSholder.Text &= "   * Sample Saturation Results    *" & vbCrLf
        Me.txtGSholder.Text &= "   ********************************" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= " " & vbCrLf
        Me.txtGSholder.Text &= "     Number of saturation stages ................       0 " & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "   TABLE NO. 6 " & vbCrLf
        Me.txtGSholder.Text &= "   *****************************************" & vbCrLf
        Me.txtGSholder.Text &= "   * Triaxial Sample Consolidation Results *" & vbCrLf
        Me.txtGSholder.Text &= "   *****************************************" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= " " & vbCrLf
        Me.txtGSholder.Text &= "     Sample height at start of consolidation ..  0.0000 in" & vbCrLf
        Me.txtGSholder.Text &= "     Sample height at end of consolidation ....  0.0000 in" & vbCrLf
        Me.txtGSholder.Text &= " " & vbCrLf
        Me.txtGSholder.Text &= "        Number of points .....      00 " & vbCrLf
        Me.txtGSholder.Text &= "        Cell Pressure ........   00.00 psi" & vbCrLf
        Me.txtGSholder.Text &= "        Back Pressure ........   00.00 psi" & vbCrLf
        Me.txtGSholder.Text &= " " & vbCrLf
        Me.txtGSholder.Text &= "                            Vert.     Pore     Excess   Pore Pressure " & vbCrLf
        Me.txtGSholder.Text &= "       Data       Time      Displ   Pressure    PWP      Dissipation" & vbCrLf
        Me.txtGSholder.Text &= "       Point      (min)      (in)     (psi)    (psi)         (%)   " & vbCrLf
        Me.txtGSholder.Text &= "      -------  ---------  --------  --------  --------  ------------" & vbCrLf
        Me.txtGSholder.Text &= "            1      00.00    0.0000     00.00     00.00         0.00" & vbCrLf
        Me.txtGSholder.Text &= "            2      00.00    0.0000     00.00      0.00         0.00" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "   TABLE NO. 7 " & vbCrLf
        Me.txtGSholder.Text &= "   *************************************" & vbCrLf
        Me.txtGSholder.Text &= "   * Triaxial Sample Shearing Results  *" & vbCrLf
        Me.txtGSholder.Text &= "   *************************************" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "        The axial stress calcualation takes into acount barrelling" & vbCrLf
        Me.txtGSholder.Text &= "        of the sample. The adjusted axial stress is calculated from" & vbCrLf
        Me.txtGSholder.Text &= "        the following equuation:" & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= "                              Axial Force        100 - Strain (%) " & vbCrLf
        Me.txtGSholder.Text &= "           Axial Stress = ------------------- x  ----------------- " & vbCrLf
        Me.txtGSholder.Text &= "                          Initial Sample Area         100          " & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        Me.txtGSholder.Text &= " " & vbCrLf
        Me.txtGSholder.Text &= "        Number of points .....      00 " & vbCrLf
        Me.txtGSholder.Text &= "        Cell Pressure ........   00.00 psi" & vbCrLf
        Me.txtGSholder.Text &= "        Back Pressure ........   00.00 psi" & vbCrLf
        Me.txtGSholder.Text &= " " & vbCrLf
        Me.txtGSholder.Text &= vbCrLf
        ' The row loop below writes its columns in this order, with widths of 13, 9, 9, 8, 9, 9
        ' and 8 characters, so each value lines up under its heading.
        Me.txtGSholder.Text &= "                         Vert.   Axial    Pore     Vert.    Axial " & vbCrLf
        Me.txtGSholder.Text &= "       Data     Time     Displ   Force  Pressure  Strain   Stress " & vbCrLf
        Me.txtGSholder.Text &= "       Point    (min)    (in)    (lbs)    (psi)     (%)     (ksf)   " & vbCrLf
        Me.txtGSholder.Text &= "      ------- -------- -------- ------- --------  ------- ------- " & vbCrLf

        Dim cnt As Integer
        Dim DataPt As String

        Dim Time As String
        Dim Force As String
        Dim Displ As String
        Dim PW As String
        Dim Stress As String
        Dim dp_pt As Integer

        Dim sTime As String
        Dim sForce As String
        Dim sDispl As String
        Dim sPW As String
        Dim sStrain As String

        Dim sStress As String

        ' tstart stays 0 until the first line containing the dashed separator. It then holds that
        ' line's index, and the check below skips every later line, so only rows before the first
        ' separator are exported.
        Dim tstart As Integer = 0
        ' Scanning starts at index 11 of RichSaveHolder's lines and stops one short of the last
        ' line.
        For cnt = 11 To Me.RichSaveHolder.Lines.Length - 2
            If tstart < 1 Then
                If Me.RichSaveHolder.Lines(cnt).IndexOf("-----------------------") < 0 Then
                    Dim tmpline = RichSaveHolder.Lines(cnt)
                    ' Each data line is read as comma-separated point, time, force, displacement,
                    ' stress and strain. The point is converted to Integer here, so a first field
                    ' that is not a whole number throws.
                    dp_pt = Split(tmpline, ",")(0)
                    ' This right-aligns the value by prefixing 35 spaces and keeping only the last
                    ' 13 characters, so point 7 becomes twelve spaces then 7. A value longer than
                    ' the kept width loses characters from its left.
                    DataPt = "                                   " & dp_pt.ToString
                    DataPt = DataPt.Remove(0, DataPt.Length - 13)

                    Time = Split(tmpline, ",")(1)
                    sTime = "                                   " & Time
                    sTime = sTime.Remove(0, sTime.Length - 9)

                    Displ = Split(tmpline, ",")(3)
                    sDispl = "                                   " & Displ
                    sDispl = sDispl.Remove(0, sDispl.Length - 9)

                    Force = Split(tmpline, ",")(2)
                    sForce = "                                   " & Force
                    sForce = sForce.Remove(0, sForce.Length - 8)

                    ' Pore pressure is written as 0.000 on every row and is not read from the data
                    ' line.
                    PW = "0.000"
                    sPW = "                                   " & PW
                    sPW = sPW.Remove(0, sPW.Length - 9)

                    ' Multiplying by 144 and dividing by 1000 turns the psi field into ksf,
                    ' matching the column heading. The result is rounded to 3 places, so 10 gives
                    ' 1.44 and 25.5 gives 3.672.
                    Stress = CStr(Math.Round(CDec(Split(tmpline, ",")(4)) * 144 / 1000, 3))
                    sStress = "                                   " & Stress
                    sStress = sStress.Remove(0, sStress.Length - 8)

                    ' Strain is copied as text, not rounded, and right-aligned to 9 characters.
                    Dim Strain As String = Split(tmpline, ",")(5)
                    sStrain = "                                   " & Strain
                    sStrain = sStrain.Remove(0, sStrain.Length - 9)

                    Me.txtGSholder.Text &= DataPt & sTime & sDispl & sForce & sPW & sStrain & sStress & vbCrLf
                Else
                    tstart = cnt
                End If
            End If
        Next
        'Write to file here
        Me.SaveFileDialog1.Filter = "VelvaVex, Geosystem Compatible (*.lst)|*.lst"
        ' The file is written only when the dialog closes with Save and a non-empty file name, so a
        ' cancel leaves the file that an earlier save named alone.
        If SaveFileDialog1.ShowDialog() = DialogResult.OK AndAlso Not Me.SaveFileDialog1.FileName = "" Then
            ' File number 1 is opened in Output mode, which creates or overwrites the file.
            ' PrintLine writes the whole report followed by a line break, and FileClose frees the
            ' number for later use.
            FileOpen(1, Me.SaveFileDialog1.FileName, OpenMode.Output)
            PrintLine(1, txtGSholder.Text)
            FileClose(1)
        End If
    End Sub

    ''' <summary>
    ''' Each change of the COM box is stored in the settings and saved at once, so the choice
    ''' survives a restart.
    ''' </summary>
    Private Sub BoxCOM_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BoxCOM.SelectedIndexChanged
        My.Settings1.Default.PortCOM = Me.BoxCOM.Text
        My.Settings1.Default.Save()
    End Sub

    Private Sub OpenToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenToolStripMenuItem1.Click
        Me.OpenToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    Private Sub PreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviewToolStripMenuItem.Click
        ' The shared handler reads neither sender nor e, so passing Nothing is enough.
        Me.PrintPreviewToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    Private Sub PrintToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripMenuItem1.Click
        Me.PrintToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Turns a Base64 string back into an Image. A null, empty or whitespace-only string gives
    ''' Nothing, and text that is not valid Base64 makes FromBase64String throw. A converted object
    ''' that is not an Image becomes Nothing through TryCast.
    ''' </summary>
    Public Shared Function GetImageFromString(ByVal base64String As String) As Image
        If String.IsNullOrWhiteSpace(base64String) Then Return Nothing
        Dim bytes As Byte() = Convert.FromBase64String(base64String)
        If bytes Is Nothing Then
            Return Nothing
        Else
            Dim imageConverter As New ImageConverter()
            Return TryCast(imageConverter.ConvertFrom(bytes), Image)
        End If
    End Function

    ''' <summary>
    ''' Rebuilds RichSaveHolder from the file named in lFile. Lines with a comma are kept, but a
    ''' line holding a key from x1x to x18x, other than x9x, is replaced by the key, a label and the
    ''' current value of the matching control. Lines without a comma, blank ones included, are
    ''' dropped, and the image string is appended as the last line.
    ''' </summary>
    Private Sub HardSavePopulateHolder()
        'convert existing image to string before clearing richsaveholder:
        Dim sImg As String = ""
        ' When there is no sketch, sImg stays empty and only a bare line break is appended at the
        ' end.
        If fileHasSketchImage Then
            sImg = diaSettings.GetStringFromImage(pbSketch.Image)
        End If

        RichSaveHolder.Clear()
        ' The lines come from disk, not from RichSaveHolder, so they are whatever was last written
        ' to that path. A missing file throws, and SaveFile catches it because the call sits
        ' inside its Try.
        Dim allFileLines() As String = File.ReadAllLines(lFile.Text)
        For Each eachLine As String In allFileLines
            If (eachLine.Contains(",") And eachLine.Length > 0) Then
                ' Keys are matched anywhere in the line and tested in this order, so a line is
                ' rewritten by the first key it contains. The comma after each key keeps x1x from
                ' matching inside x11x or x10x.
                If eachLine.Contains("x1x,") Then
                    RichSaveHolder.Text &= "x1x,Project," & tProject.Text & vbCrLf
                ElseIf eachLine.Contains("x2x,") Then
                    RichSaveHolder.Text &= "x2x,Boring ID," & tBoringPoint.Text & vbCrLf
                ElseIf eachLine.Contains("x3x,") Then
                    RichSaveHolder.Text &= "x3x,Boring Depth," & tDepth.Text & vbCrLf
                ElseIf eachLine.Contains("x4x,") Then
                    RichSaveHolder.Text &= "x4x,Sample Diameter," & tWidth.Text & vbCrLf
                ElseIf eachLine.Contains("x5x,") Then
                    RichSaveHolder.Text &= "x5x,Sample Height," & tHeight.Text & vbCrLf
                ElseIf eachLine.Contains("x6x,") Then
                    RichSaveHolder.Text &= "x6x,Sample Moisture," & tMoisture.Text & vbCrLf
                ElseIf eachLine.Contains("x7x,") Then
                    RichSaveHolder.Text &= "x7x,Sample DD," & tDd.Text & vbCrLf
                ElseIf eachLine.Contains("x8x,") Then
                    RichSaveHolder.Text &= "x8x,Soil Type," & tSoil.Text & vbCrLf
                ElseIf eachLine.Contains("x9x,") Then
                    RichSaveHolder.Text &= eachLine & vbCrLf
                ElseIf eachLine.Contains("x10x,") Then
                    RichSaveHolder.Text &= "x10x,Units," & Me.units & vbCrLf
                ElseIf eachLine.Contains("x11x,") Then
                    ' The graph axis is saved as Displacement when CheckPenetration is ticked and
                    ' as Strain otherwise.
                    Dim graphAxis As String = "Strain"
                    If CheckPenetration.Checked Then
                        graphAxis = "Displacement"
                    End If
                    RichSaveHolder.Text &= "x11x,Graph," & graphAxis & vbCrLf
                ElseIf eachLine.Contains("x12x,") Then
                    RichSaveHolder.Text += "x12x,Test Method," + BoxTest.SelectedItem + vbCrLf
                ElseIf eachLine.Contains("x13x,") Then
                    RichSaveHolder.Text &= "x13x,Chamber Pressure," & TextBox1.Text & vbCrLf
                ElseIf eachLine.Contains("x14x,") Then
                    RichSaveHolder.Text &= "x14x,Init. Pore Pressure," & TextBox2.Text & vbCrLf
                ElseIf eachLine.Contains("x15x,") Then
                    RichSaveHolder.Text &= "x15x,Back Pressure," & TextBox4.Text & vbCrLf
                ElseIf eachLine.Contains("x16x,") Then
                    ' ToShortDateString follows the current culture, so the saved date format
                    ' depends on the machine's regional settings.
                    RichSaveHolder.Text &= "x16x,Date Tested," & tDate.Value.ToShortDateString & vbCrLf
                ElseIf eachLine.Contains("x17x,") Then
                    RichSaveHolder.Text &= "x17x,Project Name," & tProjectname.Text & vbCrLf
                ElseIf eachLine.Contains("x18x,") Then
                    RichSaveHolder.Text &= "x18x,Client," & tClient.Text & vbCrLf
                Else
                    RichSaveHolder.Text &= eachLine & vbCrLf
                End If
            End If
        Next
        ' AppendText adds the image string after all the copied lines.
        RichSaveHolder.AppendText(sImg & vbCrLf)
    End Sub

    Private Sub SaveToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem1.Click
        SaveFile()
    End Sub

    Private Sub SaveToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripMenuItem.Click
        SaveFile()
    End Sub

    ''' <summary>
    ''' Rebuilds the holder and writes it over current_file, then ends a running practice test. An
    ''' empty current_file shows a message and writes nothing.
    ''' </summary>
    Private Sub SaveFile()
        If current_file = "" Then
            MessageBox.Show("No file open.")
        Else
            Try
                HardSavePopulateHolder() 'Add GUI contents to richtextbox before dumping to file
                ' Output mode overwrites current_file. The holder was already filled from lFile's
                ' path, so when both name the same file its old content is read before it is
                ' replaced.
                FileOpen(1, Me.current_file, OpenMode.Output)
                PrintLine(1, RichSaveHolder.Text)
                FileClose(1)
                ' With testRunning false, the practice timer's tick stops changing the readings.
                testRunning = False
                ' Only a written file clears the dirty flag.
                is_Dirty = False
                MessageBox.Show("Data saved to file: " & current_file)
            Catch ex As Exception
                ' Any failure while rebuilding or writing, including a missing file at lFile's
                ' path, is shown with the full exception text and the path.
                MessageBox.Show("Error ws6 " & ex.ToString & " // File: " & current_file)
            End Try
        End If
    End Sub
End Class 'Form1
