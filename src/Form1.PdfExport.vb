Imports System.Math
Imports System.IO
Imports System.Drawing.Printing
Imports System.Threading.Thread

Imports PdfSharp.Drawing
Imports PdfSharp.Pdf

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a one-page PDF report of the open test and opens it after saving. Nothing is drawn
    ''' unless a data file is open and the user confirms the save dialog.
    ''' </summary>
    Private Sub ExportToPDFToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportToPDFToolStripMenuItem.Click
        ' The test only checks that current_file holds some text. VB string comparison treats
        ' Nothing the same as "", so an unset current_file also falls to the Else branch and shows
        ' the message instead of the dialog.
        If current_file <> "" Then
            ' The text before the bar is what the dialog shows in its type list, and "*.pdf" after
            ' it limits which files are listed. Setting it on every export replaces whatever
            ' filter SaveFileDialog1 held before this call.
            SaveFileDialog1.Filter = "Prineria (*.pdf)|*.pdf"

            ' SuggestedFileName only seeds the box. The user may change the name or folder, and
            ' everything later in this handler reads SaveFileDialog1.FileName, so the path
            ' actually used is the one the dialog returns.
            SaveFileDialog1.FileName = SuggestedFileName()

            ' Cancelling leaves the method without creating a document or touching any file.
            If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then


                ' The font resolver is a single process-wide PDFsharp setting. This check installs
                ' ReportFontResolver only when none is set yet, so later exports and any resolver
                ' set earlier are left as they are. It runs before the first XFont is built below,
                ' so those fonts are resolved through it.
                If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then
                    PdfSharp.Fonts.GlobalFontSettings.FontResolver = New ReportFontResolver()
                End If
                'Create a new PDF document
                Dim document As PdfDocument = New PdfDocument()
                ' The title is the full path chosen in the dialog, not just the file name.
                document.Info.Title = SaveFileDialog1.FileName

                'Create an empty page
                Dim xpage As PdfPage = document.AddPage()

                'Get an XGraphics object for drawing
                Dim XG As XGraphics = XGraphics.FromPdfPage(xpage)

                'Create the PDF office sized objects
                Dim time_font As New XFont("Verdana", 20, XFontStyle.Bold)

                ' Any exception from parsing, drawing, saving or opening the file ends the export
                ' with its message in a box. Errors before Save leave no file written; an error
                ' from Process.Start comes after the file already exists.
                Try
                    ' This gray 1 point pen draws the two horizontal dividers: y 103 under the
                    ' heading and y 320 above the plot.
                    Dim myPen As XPen = New XPen(XColors.Gray, 1)
                    Dim myFont As XFont = New XFont("TimesRoman", 8, XFontStyle.Bold)

                    ' Style flags combine with Or, so this font is both bold and underlined. It is
                    ' used only for the 14 point report title.
                    Dim ArialBoldFont14 As XFont = New XFont("Arial", 14, XFontStyle.Underline Or XFontStyle.Bold)
                    ' Regular 10 point Arial carries the subtitle, the info rows above the soil
                    ' type, the pressure rows, the sketch captions and both axis titles.
                    Dim ArialFont10 As XFont = New XFont("Arial", 10, XFontStyle.Regular)
                    Dim ArialBoldFont10_ul As XFont = New XFont("Arial", 10, XFontStyle.Underline)
                    ' This 8 point regular font is used for the equipment line and for the company
                    ' address and city in the footer.
                    Dim ArialFont8 As XFont = New XFont("Arial", 8, XFontStyle.Regular)
                    Dim ArialBoldFont10 As XFont = New XFont("Arial", 10, XFontStyle.Underline)
                    Dim ArialBoldFont8_ul As XFont = New XFont("Arial", 8, XFontStyle.Underline)
                    ' This 10 point bold font sets the soil type row and all six label and value
                    ' texts of the footer's project cell.
                    Dim ArialBoldFont10_Title As XFont = New XFont("Arial", 10, XFontStyle.Bold)
                    ' Every tick label on both axes uses this 7 point font.
                    Dim time_fontSmall As XFont = New XFont("Arial", 7, XFontStyle.Regular)
                    Dim pen_blackTHICK As XPen = New XPen(XColors.Black, 2)
                    ' Used only for the company name line in the footer.
                    Dim myFont12Bold As XFont = New XFont("Arial", 12, XFontStyle.Bold)

                    Dim strucf As XFont = New XFont("Arial", 9, XFontStyle.Bold Or XFontStyle.Underline)
                    Dim pen_red As XPen = New XPen(XColors.Red, 1)
                    Dim pen_blue As XPen = New XPen(XColors.Blue, 1)
                    Dim pen_black As XPen = New XPen(XColors.Gray, 1)
                    ' Every grid line, both horizontal and vertical, is drawn with this pen.
                    Dim pen_GRAY As XPen = New XPen(XColors.Gray, 1)
                    Dim pen_GRAY_DASH As XPen = New XPen(XColors.LightGray, 1)
                    pen_GRAY_DASH.DashStyle = XDashStyle.Dash

                    ' Worked numbers: 0 to 12 table rows give 1, 13 to 56 give 2, and 57 to 100
                    ' give 3. This method itself adds a single page.
                    numPages = Math.Floor((ListView1.Items.Count - 13) / 44) + 2

                    '--------------------------------------------Page 1 Info----------------------------------------------------------
                    If BoxTest.SelectedItem = "Unconfined Compression" Then
                        ' Positions are in PDF points from the page's top-left corner, 72 to the
                        ' inch.
                        XG.DrawString("Unconfined Compressive Strength of Cohesive Soil", ArialBoldFont14, XBrushes.Black, 140, 63)
                        ' The subtitle starts at x 64, the left edge of the info columns and of
                        ' the divider below, while the title starts further right at x 140. Both
                        ' baselines, 63 and 93, sit above the divider at 103.
                        XG.DrawString("ASTM D2166 Unconfined Compression", ArialFont10, XBrushes.Black, 64, 93)
                    ElseIf BoxTest.SelectedItem = "UU Unconsolidated Undrained" Then
                        ' The three triaxial branches share this title. Only the subtitle naming
                        ' the standard and the extra pressure rows differ between them.
                        XG.DrawString("Triaxial Compressive Strength of Cohesive Soil", ArialBoldFont14, XBrushes.Black, 140, 63)
                        XG.DrawString("ASTM D2850 UU Unconsolidated Undrained", ArialFont10, XBrushes.Black, 64, 93)
                    ElseIf BoxTest.SelectedItem = "CU Consolidated Undrained" Then
                        XG.DrawString("Triaxial Compressive Strength of Cohesive Soil", ArialBoldFont14, XBrushes.Black, 140, 63)
                        XG.DrawString("ASTM D4767 CU Consolidated Undrained", ArialFont10, XBrushes.Black, 64, 93)
                        ' CU and CD tests add pore and back pressure in the right column at y 256
                        ' and 274, directly under the chamber pressure row at 238.
                        XG.DrawString("Init. Pore Pressure:", ArialFont10, XBrushes.Black, (64 + 266), (238 + 18))
                        ' TextBox2 and TextBox4 are drawn as typed, with no unit or number
                        ' formatting, so an empty box leaves its value cell blank.
                        XG.DrawString(TextBox2.Text, ArialFont10, XBrushes.Black, (64 + 406), (238 + 18))
                        XG.DrawString("Back Pressure:", ArialFont10, XBrushes.Black, (64 + 266), (238 + 36))
                        XG.DrawString(TextBox4.Text, ArialFont10, XBrushes.Black, (64 + 406), (238 + 36))
                    Else
                        ' Any selection other than the three named above, including no selection,
                        ' is reported as a CD test.
                        XG.DrawString("Triaxial Compressive Strength of Cohesive Soil", ArialBoldFont14, XBrushes.Black, 140, 63)
                        XG.DrawString("ASTM D7181 CD Consolidated Drained ", ArialFont10, XBrushes.Black, 64, 93)
                        ' These four lines repeat the CU branch exactly, so any change to the pore
                        ' or back pressure rows has to be made in both branches.
                        XG.DrawString("Init. Pore Pressure:", ArialFont10, XBrushes.Black, (64 + 266), (238 + 18))
                        XG.DrawString(TextBox2.Text, ArialFont10, XBrushes.Black, (64 + 406), (238 + 18))
                        XG.DrawString("Back Pressure:", ArialFont10, XBrushes.Black, (64 + 266), (238 + 36))
                        XG.DrawString(TextBox4.Text, ArialFont10, XBrushes.Black, (64 + 406), (238 + 36))
                    End If

                    ' This divider spans x 64 to 545, the same span as the divider at y 320, and
                    ' the two frame the info block.
                    XG.DrawLine(myPen, 64, 103, 545, 103)

                    ' Left column labels sit at x 64 and values at x 186, in rows 18 points apart
                    ' starting at y 130. The right column uses x 330 and 470 on the same rows, so
                    ' the columns stay aligned only while both keep the 18 point step.
                    XG.DrawString("Boring No:", ArialFont10, XBrushes.Black, 64, 130)
                    ' Every value in both columns is copied from the control's text as it appears
                    ' on screen, so the report keeps whatever rounding and formatting the form
                    ' already shows. Empty text draws nothing, leaving the label alone.
                    XG.DrawString(tBoringPoint.Text, ArialFont10, XBrushes.Black, (64 + 122), 130)

                    XG.DrawString("Boring Depth, ft:", ArialFont10, XBrushes.Black, 64, 148)
                    ' Unlike the sample sizes below, this label names feet in fixed text rather
                    ' than through unitLength.
                    XG.DrawString(tDepth.Text, ArialFont10, XBrushes.Black, (64 + 122), 148)

                    XG.DrawString("Date Tested:", ArialFont10, XBrushes.Black, 64, 166)
                    ' ToShortDateString follows the current culture's short date pattern, so the
                    ' same test prints differently on machines with different regional settings.
                    ' Only the date part of tDate.Value appears.
                    XG.DrawString(tDate.Value.ToShortDateString, ArialFont10, XBrushes.Black, (64 + 122), 166)

                    ' The unit text on the report is whatever unitLength and unitKforce hold at
                    ' export time.
                    XG.DrawString("Sample Diameter, " & unitLength & ":", ArialFont10, XBrushes.Black, 64, 184)
                    ' The diameter is read from tWidth. It and the height below share the
                    ' unitLength text, so both change together if that unit changes.
                    XG.DrawString(tWidth.Text, ArialFont10, XBrushes.Black, (64 + 122), 184)

                    XG.DrawString("Sample Height, " & unitLength & ":", ArialFont10, XBrushes.Black, 64, 202)
                    XG.DrawString(tHeight.Text, ArialFont10, XBrushes.Black, (64 + 122), 202)

                    ' unitKforce labels the stress here and also the vertical axis title, so the
                    ' printed value and the plot always name the same unit.
                    XG.DrawString("Stress @ Failure, " & unitKforce & ":", ArialFont10, XBrushes.Black, 64, 220)
                    XG.DrawString(tpStress.Text, ArialFont10, XBrushes.Black, (64 + 122), 220)

                    ' These failure values are printed from tpStress and tpStrain as text. The
                    ' plot's scales are chosen from peakStress and finalStrain instead.
                    XG.DrawString("Strain @ Failure, %:", ArialFont10, XBrushes.Black, 64, 238)
                    XG.DrawString(tpStrain.Text, ArialFont10, XBrushes.Black, (64 + 122), 238)

                    ' Soil type is set apart at y 312, just above the divider at y 320.
                    XG.DrawString("Soil Type:", ArialBoldFont10_Title, XBrushes.Black, 64, 312)
                    XG.DrawString(tSoil.Text, ArialBoldFont10_Title, XBrushes.Black, (64 + 122), 312)

                    ' 130 + 190 = 320. This divider closes the info block, and the CU and CD rows
                    ' at 256 and 274 and the soil type at 312 all sit above it.
                    XG.DrawLine(myPen, 64, (130 + 190), 545, (130 + 190))

                    XG.DrawString("Sample Moisture, %:", ArialFont10, XBrushes.Black, (64 + 266), 130)
                    XG.DrawString(tMoisture.Text, ArialFont10, XBrushes.Black, (64 + 406), 130)

                    XG.DrawString("Sample Dry Density, pcf:", ArialFont10, XBrushes.Black, (64 + 266), 148)
                    ' As with boring depth, the dry density unit is fixed label text ("pcf") and
                    ' does not follow the unit variables.
                    XG.DrawString(tDd.Text, ArialFont10, XBrushes.Black, (64 + 406), 148)

                    XG.DrawString("Height/Diameter Ratio:", ArialFont10, XBrushes.Black, (64 + 266), 166)
                    XG.DrawString(tHDratio.Text, ArialFont10, XBrushes.Black, (64 + 406), 166)

                    XG.DrawString("Strain Rate, %/min:", ArialFont10, XBrushes.Black, (64 + 266), 184)
                    XG.DrawString(tRate.Text, ArialFont10, XBrushes.Black, (64 + 406), 184)

                    ' The load unit comes from unitLoad, which is separate from unitKforce used
                    ' for stress. The value comes from tStability and the displacement below from
                    ' tFlow, both printed unchanged.
                    XG.DrawString("Max. Load " & unitLoad & ":", ArialFont10, XBrushes.Black, (64 + 266), 202)
                    XG.DrawString(tStability.Text, ArialFont10, XBrushes.Black, (64 + 406), 202)

                    XG.DrawString("at Displacement, " & unitLength & ":", ArialFont10, XBrushes.Black, (64 + 266), 220)
                    XG.DrawString(tFlow.Text, ArialFont10, XBrushes.Black, (64 + 406), 220)

                    ' This row is keyed on the saved TEST setting, not on BoxTest, so it follows
                    ' the setting even if the selection on the form differs.
                    If My.Settings1.Default.TEST <> "Unconfined Compression" Then
                        ' For a UU test this is the only pressure row. If the saved TEST is
                        ' "Unconfined Compression" while BoxTest shows CU or CD, the pore and back
                        ' pressure rows still print, but without this row above them.
                        XG.DrawString("Chamber Pressure:", ArialFont10, XBrushes.Black, (64 + 266), 238)
                        XG.DrawString(TextBox1.Text, ArialFont10, XBrushes.Black, (64 + 406), 238)
                    End If

                    '----- Draw PLOT
                    Dim dist_LeftSide As Integer = 32 + 38
                    ' With this offset the grid's top line lands at y 343, below the divider at
                    ' 320, and its bottom line at 623.
                    Dim dist_topSIDE As Integer = 0 + 315

                    'DRAW VERTICAL AXIS
                    Dim savstate As XGraphicsState = XG.Save()
                    ' The rotation and translation change the coordinate system, not the page.
                    ' Save before and Restore after keep them from affecting anything drawn later.
                    XG.RotateTransform(-90)
                    XG.TranslateTransform(-510, -425)
                    ' With the quarter turn and the shift, the start point (20, 500) lands near x
                    ' 75, y 490 on the page, and the text runs up the page beside the stress tick
                    ' labels.
                    XG.DrawString("Stress, " & unitKforce & "", ArialFont10, XBrushes.Black, 20, 500)
                    ' Without this Restore, the sketch, grid, labels and curve below would all be
                    ' drawn in the rotated system.
                    XG.Restore(savstate)

                    ' The sketch keeps 58 percent of the on-screen picture box size, not of the
                    ' image's own size. A 200 by 300 box becomes 116 by 174 points at (425, 367).
                    ' Convert.ToInt32 rounds halves to even.
                    If fileHasSketchImage = True Then
                        ' The captions at y 350 and 362 sit just above the image's top edge at
                        ' 367, and to the right of the grid, whose right edge is at x 392.
                        XG.DrawString("Sketch of Specimen", ArialFont10, XBrushes.Black, 437, 350)
                        XG.DrawString("After Failure", ArialFont10, XBrushes.Black, 457, 362)
                        Dim width As Int32 = Convert.ToInt32(pbSketch.Width * 0.58)
                        ' Height uses the same 0.58 factor as width, so the sketch keeps the
                        ' picture box's proportions apart from rounding.
                        Dim height As Int32 = Convert.ToInt32(pbSketch.Height * 0.58)

                        ' ImageConverter serializes the picture box image to a byte array, which
                        ' is wrapped in a MemoryStream and loaded by XImage. The check above tests
                        ' fileHasSketchImage, not pbSketch.Image. An empty picture box makes this
                        ' conversion throw, and the Catch ends the export before saving.
                        XG.DrawImage(XImage.FromStream(New MemoryStream(CType(New ImageConverter().ConvertTo(pbSketch.Image, GetType(Byte())), Byte()))), 425, 367, width, height)
                    End If

                    ' The axis title follows CheckStrain, the same flag that picks the strain or
                    ' displacement column in the plotting loop.
                    If CheckStrain.Checked = True Then
                        ' At y 650 this title sits below the x tick labels, whose baselines fall
                        ' near y 637. It starts at x 230, inside the 112 to 392 span of the grid.
                        XG.DrawString("Strain, %", ArialFont10, XBrushes.Black, 230, 650)
                    Else
                        XG.DrawString("Displacement, " & unitLength & "", ArialFont10, XBrushes.Black, 230, 650)
                    End If

                    '-------  new formula---
                    '----------- draw plot

                    Dim bigH As Integer = 309 + 23
                    ' With 332, boxIncW = 28 (27.67 rounded), boxIncW_half = 14 (13.83 rounded)
                    ' and boxIncH_Y = 28. Columns step 2 * boxIncW_half and rows step boxIncH_Y,
                    ' so both are 28 points and the plot is a 280 by 280 square. The curve scaling
                    ' below uses the same increments, so a changed bigW or bigH moves ticks and
                    ' curve together.
                    Dim bigW As Integer = 309 + 23

                    ' boxIncW is rounded on its own, so twice boxIncW_half need not equal it. With
                    ' a width of 300, 300 / 12 = 25, but 300 / 24 = 12.5 rounds to even, giving
                    ' 12. The grid columns would then be 24 points while boxIncW is 25.
                    Dim boxIncW As Integer = Convert.ToInt32((bigW) / 12)

                    Dim boxIncW_half As Integer = Convert.ToInt32((bigW) / 24)
                    Dim boxIncH_Y As Integer = Convert.ToInt32((bigH) / 12)

                    ' Ten steps of 28 give 280 each way. That is the same span the drawn grid
                    ' covers, x 112 to 392 and y 343 to 623.
                    Dim boxTotalW As Integer = (boxIncW * 10)
                    Dim boxTotalH As Integer = (boxIncH_Y * 10)

                    ' Eleven horizontal lines at rows 1 to 11 give ten bands. With the offsets
                    ' above they run from x 112 to x 392.
                    XG.DrawLine(pen_GRAY, boxIncW_half * 3 + dist_LeftSide, boxIncH_Y * 1 + dist_topSIDE, boxIncW_half * 23 + dist_LeftSide, boxIncH_Y * 1 + dist_topSIDE)
                    ' Row k lies at y = 28 k + 315, so this second line is at y 371 and the
                    ' eleventh at 623.
                    XG.DrawLine(pen_GRAY, boxIncW_half * 3 + dist_LeftSide, boxIncH_Y * 2 + dist_topSIDE, boxIncW_half * 23 + dist_LeftSide, boxIncH_Y * 2 + dist_topSIDE)
                    XG.DrawLine(pen_GRAY, boxIncW_half * 3 + dist_LeftSide, boxIncH_Y * 3 + dist_topSIDE, boxIncW_half * 23 + dist_LeftSide, boxIncH_Y * 3 + dist_topSIDE)
                    XG.DrawLine(pen_GRAY, boxIncW_half * 3 + dist_LeftSide, boxIncH_Y * 4 + dist_topSIDE, boxIncW_half * 23 + dist_LeftSide, boxIncH_Y * 4 + dist_topSIDE)
                    XG.DrawLine(pen_GRAY, boxIncW_half * 3 + dist_LeftSide, boxIncH_Y * 5 + dist_topSIDE, boxIncW_half * 23 + dist_LeftSide, boxIncH_Y * 5 + dist_topSIDE)
                    XG.DrawLine(pen_GRAY, boxIncW_half * 3 + dist_LeftSide, boxIncH_Y * 6 + dist_topSIDE, boxIncW_half * 23 + dist_LeftSide, boxIncH_Y * 6 + dist_topSIDE)
                    XG.DrawLine(pen_GRAY, boxIncW_half * 3 + dist_LeftSide, boxIncH_Y * 7 + dist_topSIDE, boxIncW_half * 23 + dist_LeftSide, boxIncH_Y * 7 + dist_topSIDE)
                    XG.DrawLine(pen_GRAY, boxIncW_half * 3 + dist_LeftSide, boxIncH_Y * 8 + dist_topSIDE, boxIncW_half * 23 + dist_LeftSide, boxIncH_Y * 8 + dist_topSIDE)
                    XG.DrawLine(pen_GRAY, boxIncW_half * 3 + dist_LeftSide, boxIncH_Y * 9 + dist_topSIDE, boxIncW_half * 23 + dist_LeftSide, boxIncH_Y * 9 + dist_topSIDE)
                    XG.DrawLine(pen_GRAY, boxIncW_half * 3 + dist_LeftSide, boxIncH_Y * 10 + dist_topSIDE, boxIncW_half * 23 + dist_LeftSide, boxIncH_Y * 10 + dist_topSIDE)
                    ' This bottom line at row 11 is the zero line. The curve formula measures
                    ' stress upward from 11 * boxIncH_Y, the same row where the 0 tick label is
                    ' drawn.
                    XG.DrawLine(pen_GRAY, boxIncW_half * 3 + dist_LeftSide, boxIncH_Y * 11 + dist_topSIDE, boxIncW_half * 23 + dist_LeftSide, boxIncH_Y * 11 + dist_topSIDE)

                    ' The first band whose limit exceeds peakStress wins, and limits are
                    ' exclusive, so a peak of exactly 10 gets the 0 to 25 axis. Stress labels go
                    ' on every second row, so each labelled step is one fifth of the top value.
                    ' These limits must match the yDivFactor ladder below; if one list changes
                    ' without the other, the curve no longer agrees with its labels.
                    If peakStress < 0.1 Then
                        ' A label baseline sits at its grid line minus a fifth of a row plus 8,
                        ' about 2.4 points below the line for a 28 point row. The leading spaces
                        ' push shorter numbers right toward the axis.
                        XG.DrawString("     0.10", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        ' Labels land only on the odd rows 1 to 11, so each even row in between is
                        ' an unlabelled grid line half a label step from its neighbours.
                        XG.DrawString("     0.08", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("     0.06", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("     0.04", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("     0.02", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        ' The zero label is raised 2 points more than the others.
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)
                    ElseIf peakStress < 1 Then
                        ' Each band repeats the same six positions and changes only the strings.
                        ' Here the step is 0.2 for peaks from 0.1 up to but not including 1.
                        XG.DrawString("      1.0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("      0.8", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("      0.6", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("      0.4", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("      0.2", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)
                    ElseIf peakStress < 10 Then
                        ' This band covers peaks from 1 up to but not including 10, with labels
                        ' stepping by 2.
                        XG.DrawString("       10", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("        8", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("        6", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("        4", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("        2", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        ' The zero label has extra leading spaces, so its single digit ends near
                        ' the right end of the longer labels above it.
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)
                    ElseIf peakStress < 25 Then
                        ' Peaks from 10 up to but not including 25 get labels stepping by 5.
                        XG.DrawString("       25", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("       20", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("       15", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("       10", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("        5", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)
                    ElseIf peakStress < 50 Then
                        XG.DrawString("       50", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("       40", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("       30", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("       20", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("       10", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)
                    ElseIf peakStress < 100 Then
                        ' Peaks from 50 up to but not including 100 get labels stepping by 20.
                        XG.DrawString("      100", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("       80", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("       60", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("       40", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("       20", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)
                    ElseIf peakStress < 500 Then
                        ' Between 100 and 500 the axis jumps to a top of 500 with steps of 100. A
                        ' peak of 120 therefore fills only 120 / 500 = 24 percent of the height.
                        XG.DrawString("      500", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("      400", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("      300", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("      200", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("      100", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)

                    ElseIf peakStress < 1000 Then
                        ' From 1,000 up the thousands separators are part of the literal text, so
                        ' these labels print the same under any culture.
                        XG.DrawString("   1,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("      800", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("      600", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("      400", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("      200", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)
                    ElseIf peakStress < 2500 Then
                        ' Peaks from 1,000 up to but not including 2,500 get steps of 500, the
                        ' only band here whose step is not a power of ten times 1 or 2.
                        XG.DrawString("   2,500", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("   2,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("   1,500", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("   1,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("      500", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)
                    ElseIf peakStress < 5000 Then
                        XG.DrawString("   5,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("   4,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("   3,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("   2,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("   1,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)
                    ElseIf peakStress < 10000 Then
                        XG.DrawString("  10,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("   8,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("   6,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("   4,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("   2,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)
                    ElseIf peakStress < 50000 Then
                        ' Peaks from 10,000 up to but not including 50,000 get steps of 10,000.
                        XG.DrawString("  50,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("  40,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("  30,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("  20,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("  10,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)
                    ElseIf peakStress < 100000 Then
                        ' "100,000" carries no leading spaces, so it starts flush at x 71 while
                        ' the shorter labels below start further right.
                        XG.DrawString("100,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("  80,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("  60,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("  40,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("  20,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)
                    ElseIf peakStress < 250000 Then
                        ' Peaks from 100,000 up to but not including 250,000 get steps of 50,000.
                        XG.DrawString("250,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("200,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("150,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("100,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("  50,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)
                    ElseIf peakStress < 500000 Then
                        XG.DrawString("500,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("400,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("300,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("200,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("100,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)
                    Else
                        ' Above 500,000 the axis jumps to 2,000,000. Peaks from 500,000 up to that
                        ' value share this scale, and anything larger plots above the top line.
                        XG.DrawString("2000000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 1 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        ' The labels on this last scale step by 400,000, so each labelled row is
                        ' one fifth of the 2,000,000 top, as in every other band.
                        XG.DrawString("1600000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 3 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("1200000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 5 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("800,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 7 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("400,000", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 9 - (boxIncH_Y / 5) + dist_topSIDE) + 8)
                        XG.DrawString("         0", time_fontSmall, XBrushes.Black, 1 + dist_LeftSide, (boxIncH_Y * 11 - (boxIncH_Y / 5) - 2 + dist_topSIDE) + 8)
                    End If

                    '-- draw x axis
                    XG.DrawLine(pen_GRAY, boxIncW_half * 3 + dist_LeftSide, boxIncH_Y * 1 + dist_topSIDE, boxIncW_half * 3 + dist_LeftSide, boxIncH_Y * 11 + dist_topSIDE)
                    ' Together with the vertical line just above, eleven verticals at odd
                    ' half-steps 3 to 23 split the 280 point width into ten 28 point columns.
                    XG.DrawLine(pen_GRAY, boxIncW_half * 5 + dist_LeftSide, boxIncH_Y * 1 + dist_topSIDE, boxIncW_half * 5 + dist_LeftSide, boxIncH_Y * 11 + dist_topSIDE)
                    ' A vertical line's x is 14 times its odd half-step plus 70, so this one is at
                    ' 14 * 5 + 70 = 140.
                    XG.DrawLine(pen_GRAY, boxIncW_half * 7 + dist_LeftSide, boxIncH_Y * 1 + dist_topSIDE, boxIncW_half * 7 + dist_LeftSide, boxIncH_Y * 11 + dist_topSIDE)
                    XG.DrawLine(pen_GRAY, boxIncW_half * 9 + dist_LeftSide, boxIncH_Y * 1 + dist_topSIDE, boxIncW_half * 9 + dist_LeftSide, boxIncH_Y * 11 + dist_topSIDE)
                    XG.DrawLine(pen_GRAY, boxIncW_half * 11 + dist_LeftSide, boxIncH_Y * 1 + dist_topSIDE, boxIncW_half * 11 + dist_LeftSide, boxIncH_Y * 11 + dist_topSIDE)
                    XG.DrawLine(pen_GRAY, boxIncW_half * 13 + dist_LeftSide, boxIncH_Y * 1 + dist_topSIDE, boxIncW_half * 13 + dist_LeftSide, boxIncH_Y * 11 + dist_topSIDE)
                    XG.DrawLine(pen_GRAY, boxIncW_half * 15 + dist_LeftSide, boxIncH_Y * 1 + dist_topSIDE, boxIncW_half * 15 + dist_LeftSide, boxIncH_Y * 11 + dist_topSIDE)
                    XG.DrawLine(pen_GRAY, boxIncW_half * 17 + dist_LeftSide, boxIncH_Y * 1 + dist_topSIDE, boxIncW_half * 17 + dist_LeftSide, boxIncH_Y * 11 + dist_topSIDE)
                    XG.DrawLine(pen_GRAY, boxIncW_half * 19 + dist_LeftSide, boxIncH_Y * 1 + dist_topSIDE, boxIncW_half * 19 + dist_LeftSide, boxIncH_Y * 11 + dist_topSIDE)
                    XG.DrawLine(pen_GRAY, boxIncW_half * 21 + dist_LeftSide, boxIncH_Y * 1 + dist_topSIDE, boxIncW_half * 21 + dist_LeftSide, boxIncH_Y * 11 + dist_topSIDE)
                    ' The last line, at half-step 23, is x 392: the right edge where the top x
                    ' label and the full-scale curve value both land.
                    XG.DrawLine(pen_GRAY, boxIncW_half * 23 + dist_LeftSide, boxIncH_Y * 1 + dist_topSIDE, boxIncW_half * 23 + dist_LeftSide, boxIncH_Y * 11 + dist_topSIDE)

                    ' The x ticks and xDivFactor follow CheckPenetration, while the plotted column
                    ' and the axis title follow CheckStrain. The labels fit the curve only when
                    ' exactly one of the two boxes is checked.
                    If CheckPenetration.Checked = True Then
                        ' The same penetration limits appear again in the xDivFactor ladder, with
                        ' the same strict < tests. A maxPenetration of exactly 0.1 therefore uses
                        ' the 0 to 0.25 axis in both places.
                        If maxPenetration < 0.1 Then
                            ' Each x label starts a quarter half-step (3.5 points) past an even
                            ' half-step. This one begins at x 101.5, about 10 points left of its
                            ' line at 112, and the labels fall on every second vertical line.
                            XG.DrawString("0.00", time_fontSmall, XBrushes.Black, boxIncW_half * 2 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.02", time_fontSmall, XBrushes.Black, boxIncW_half * 6 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.04", time_fontSmall, XBrushes.Black, boxIncW_half * 10 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.06", time_fontSmall, XBrushes.Black, boxIncW_half * 14 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.08", time_fontSmall, XBrushes.Black, boxIncW_half * 18 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            ' The 0.10 label sits under the right edge at x 392, where factor 500
                            ' maps a value of 0.1.
                            XG.DrawString("0.10", time_fontSmall, XBrushes.Black, boxIncW_half * 22 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                        ElseIf maxPenetration < 0.25 Then
                            XG.DrawString("0.00", time_fontSmall, XBrushes.Black, boxIncW_half * 2 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.05", time_fontSmall, XBrushes.Black, boxIncW_half * 6 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.10", time_fontSmall, XBrushes.Black, boxIncW_half * 10 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.15", time_fontSmall, XBrushes.Black, boxIncW_half * 14 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.20", time_fontSmall, XBrushes.Black, boxIncW_half * 18 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.25", time_fontSmall, XBrushes.Black, boxIncW_half * 22 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                        ElseIf maxPenetration < 0.5 Then
                            XG.DrawString("0.00", time_fontSmall, XBrushes.Black, boxIncW_half * 2 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.10", time_fontSmall, XBrushes.Black, boxIncW_half * 6 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.20", time_fontSmall, XBrushes.Black, boxIncW_half * 10 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.30", time_fontSmall, XBrushes.Black, boxIncW_half * 14 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.40", time_fontSmall, XBrushes.Black, boxIncW_half * 18 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.50", time_fontSmall, XBrushes.Black, boxIncW_half * 22 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                        ElseIf maxPenetration < 1 Then
                            XG.DrawString("0.00", time_fontSmall, XBrushes.Black, boxIncW_half * 2 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.20", time_fontSmall, XBrushes.Black, boxIncW_half * 6 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.40", time_fontSmall, XBrushes.Black, boxIncW_half * 10 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.60", time_fontSmall, XBrushes.Black, boxIncW_half * 14 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.80", time_fontSmall, XBrushes.Black, boxIncW_half * 18 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("1.00", time_fontSmall, XBrushes.Black, boxIncW_half * 22 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                        Else
                            ' Every penetration of 1 or more shares this 0 to 2.00 axis. A value
                            ' of 3 maps to x 532 with factor 25, well right of the grid's edge at
                            ' 392.
                            XG.DrawString("0.00", time_fontSmall, XBrushes.Black, boxIncW_half * 2 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.40", time_fontSmall, XBrushes.Black, boxIncW_half * 6 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("0.80", time_fontSmall, XBrushes.Black, boxIncW_half * 10 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("1.20", time_fontSmall, XBrushes.Black, boxIncW_half * 14 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("1.60", time_fontSmall, XBrushes.Black, boxIncW_half * 18 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("2.00", time_fontSmall, XBrushes.Black, boxIncW_half * 22 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                        End If
                    Else
                        ' Strain bands top out at 5, 25, 50 and 100 percent. As with stress, these
                        ' limits must match the xDivFactor ladder. A final strain of exactly 5
                        ' uses the 0 to 25 axis.
                        If finalStrain < 5 Then
                            ' Labels in this band step by 1 percent. A final strain of 4.9 stays
                            ' here and fills 98 percent of the width.
                            XG.DrawString(" 0.0", time_fontSmall, XBrushes.Black, boxIncW_half * 2 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString(" 1.0", time_fontSmall, XBrushes.Black, boxIncW_half * 6 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString(" 2.0", time_fontSmall, XBrushes.Black, boxIncW_half * 10 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString(" 3.0", time_fontSmall, XBrushes.Black, boxIncW_half * 14 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString(" 4.0", time_fontSmall, XBrushes.Black, boxIncW_half * 18 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString(" 5.0", time_fontSmall, XBrushes.Black, boxIncW_half * 22 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                        ElseIf finalStrain < 25 Then
                            ' Final strains from 5 up to but not including 25 get 5 percent steps.
                            XG.DrawString(" 0.0", time_fontSmall, XBrushes.Black, boxIncW_half * 2 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString(" 5.0", time_fontSmall, XBrushes.Black, boxIncW_half * 6 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("10.0", time_fontSmall, XBrushes.Black, boxIncW_half * 10 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("15.0", time_fontSmall, XBrushes.Black, boxIncW_half * 14 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("20.0", time_fontSmall, XBrushes.Black, boxIncW_half * 18 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("25.0", time_fontSmall, XBrushes.Black, boxIncW_half * 22 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                        ElseIf finalStrain < 50 Then
                            XG.DrawString(" 0.0", time_fontSmall, XBrushes.Black, boxIncW_half * 2 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("10.0", time_fontSmall, XBrushes.Black, boxIncW_half * 6 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("20.0", time_fontSmall, XBrushes.Black, boxIncW_half * 10 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("30.0", time_fontSmall, XBrushes.Black, boxIncW_half * 14 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("40.0", time_fontSmall, XBrushes.Black, boxIncW_half * 18 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("50.0", time_fontSmall, XBrushes.Black, boxIncW_half * 22 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                        Else
                            ' Strains of 50 or more share the 0 to 100 axis. A strain of 150 with
                            ' factor 0.5 maps to x 532, well past the right edge.
                            XG.DrawString(" 0.0", time_fontSmall, XBrushes.Black, boxIncW_half * 2 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("20.0", time_fontSmall, XBrushes.Black, boxIncW_half * 6 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("40.0", time_fontSmall, XBrushes.Black, boxIncW_half * 10 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("60.0", time_fontSmall, XBrushes.Black, boxIncW_half * 14 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            XG.DrawString("80.0", time_fontSmall, XBrushes.Black, boxIncW_half * 18 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                            ' "100.0" is one character longer than the other labels but starts at
                            ' the same offset, so it reaches further right than its neighbours.
                            XG.DrawString("100.0", time_fontSmall, XBrushes.Black, boxIncW_half * 22 + (boxIncW_half / 4) + dist_LeftSide, boxIncH_Y * 11 + (boxIncH_Y / 5) + dist_topSIDE + 8)
                        End If
                    End If

                    ' Each factor stretches the data so the top label lands on the top or right
                    ' grid edge. The top stress label times yDivFactor is always 5000, and the top
                    ' x label times xDivFactor is always 50, matching the divisors in the plotting
                    ' formulas. For example, a peak of 42 falls in the under-50 band with factor
                    ' 100, and 50 * 100 = 5000.
                    Dim yDivFactor As Decimal = 1.0
                    ' Both ladders below end in an Else, so every path overwrites these starting
                    ' values of 1.0 before the plotting loop reads them.
                    Dim xDivFactor As Decimal = 1.0

                    ' These thresholds and strict < tests match the label ladder above in the same
                    ' order, so any peak picks a factor and a set of labels from the same band.
                    If peakStress < 0.1 Then
                        ' 0.1 * 50000 = 5000, the full-scale stress product the plotting formula
                        ' divides by.
                        yDivFactor = 50000
                    ElseIf peakStress < 1 Then
                        yDivFactor = 5000
                    ElseIf peakStress < 10 Then
                        ' 10 * 500 = 5000.
                        yDivFactor = 500
                    ElseIf peakStress < 25 Then
                        ' 25 * 200 = 5000.
                        yDivFactor = 200
                    ElseIf peakStress < 50 Then
                        yDivFactor = 100
                    ElseIf peakStress < 100 Then
                        ' 100 * 50 = 5000.
                        yDivFactor = 50
                    ElseIf peakStress < 500 Then
                        ' 500 * 10 = 5000.
                        yDivFactor = 10
                    ElseIf peakStress < 1000 Then
                        ' 1000 * 5 = 5000.
                        yDivFactor = 5
                    ElseIf peakStress < 2500 Then
                        ' 2500 * 2 = 5000.
                        yDivFactor = 2
                    ElseIf peakStress < 5000 Then
                        ' 5000 * 1 = 5000, so in this band stress values reach the plot unscaled.
                        yDivFactor = 1
                    ElseIf peakStress < 10000 Then
                        ' 10000 * 0.5 = 5000.
                        yDivFactor = 0.5
                    ElseIf peakStress < 50000 Then
                        ' 50000 * 0.1 = 5000.
                        yDivFactor = 0.1
                    ElseIf peakStress < 100000 Then
                        ' 100000 * 0.05 = 5000.
                        yDivFactor = 0.05
                    ElseIf peakStress < 250000 Then
                        ' 250000 * 0.02 = 5000.
                        yDivFactor = 0.02
                    ElseIf peakStress < 500000 Then
                        ' 500000 * 0.01 = 5000.
                        yDivFactor = 0.01
                    Else
                        ' 0.0025 * 2,000,000 = 5000, matching the 2000000 top label drawn for this
                        ' band.
                        yDivFactor = 0.0025
                    End If

                    ' This reads the same flag as the x label ladder, so the x labels and
                    ' xDivFactor always agree with each other, even when CheckStrain plots a
                    ' different column.
                    If CheckPenetration.Checked = True Then
                        If maxPenetration < 0.1 Then
                            ' 0.1 * 500 = 50, the same full-scale product as every other x band.
                            xDivFactor = 500
                        ElseIf maxPenetration < 0.25 Then
                            ' 0.25 * 200 = 50.
                            xDivFactor = 200
                        ElseIf maxPenetration < 0.5 Then
                            ' 0.5 * 100 = 50.
                            xDivFactor = 100
                        ElseIf maxPenetration < 1 Then
                            ' 1 * 50 = 50.
                            xDivFactor = 50
                        Else
                            ' 2 * 25 = 50, matching the 2.00 top label of the last penetration
                            ' band.
                            xDivFactor = 25
                        End If
                    Else
                        ' For example, a final strain of 12 falls in the under-25 band with factor
                        ' 2, and 25 * 2 = 50.
                        If finalStrain < 5 Then
                            xDivFactor = 10
                        ElseIf finalStrain < 25 Then
                            xDivFactor = 2
                        ElseIf finalStrain < 50 Then
                            xDivFactor = 1
                        Else
                            ' 100 * 0.5 = 50, matching the 100.0 top label.
                            xDivFactor = 0.5
                        End If
                    End If

                    ' Each pass draws one segment from row i - 1 to row i, so fewer than two rows
                    ' draw no curve. Cells are read by position: column 3 displacement, column 4
                    ' plotted on the stress axis, column 5 strain. CDec parses with the current
                    ' culture and throws on blank or non-numeric text, which lands in the Catch
                    ' before the file is saved.
                    For i As Integer = 1 To ListView1.Items.Count - 1 ' this draws the displacement chart.
                        ' Row i's stress is parsed here as the current value and again on the next
                        ' pass as the previous one, so every row except the first and last is
                        ' converted twice.
                        Dim currentStress As Decimal = CDec(ListView1.Items(i).SubItems(4).Text)
                        Dim previousStress As Decimal = CDec(ListView1.Items(i - 1).SubItems(4).Text)

                        If CheckStrain.Checked = True Then
                            Dim currentStrain As Decimal = CDec(ListView1.Items(i).SubItems(5).Text)
                            Dim previousStrain As Decimal = CDec(ListView1.Items(i - 1).SubItems(5).Text)
                            ' Worked point on the 28 point grid: strain 3 with xDivFactor 10 gives
                            ' (3 / 50) * 20 * 14 * 10 = 168, so x = 42 + 168 + 70 = 280, the line
                            ' labelled 3.0. Stress 30 with yDivFactor 100 gives (30 / 5000) * 10 *
                            ' 28 * 100 = 168, so y = 308 - 168 + 315 = 455, the row labelled 30.
                            ' CInt rounds to whole points, halves to even. Values are not clipped,
                            ' so negatives or values past the top label draw outside the grid.
                            XG.DrawLine(pen_blue, (3 * boxIncW_half) + CInt(((previousStrain / 50) * 20 * boxIncW_half) * xDivFactor) + dist_LeftSide, (11 * boxIncH_Y) - CInt(((previousStress / 5000) * 10 * boxIncH_Y) * yDivFactor) + dist_topSIDE, (3 * boxIncW_half) + CInt(((currentStrain / 50) * 20 * boxIncW_half) * xDivFactor) + dist_LeftSide, (11 * boxIncH_Y) - CInt(((currentStress / 5000) * 10 * boxIncH_Y) * yDivFactor) + dist_topSIDE)
                        Else
                            ' Worked point: displacement 0.3 with factor 100 (penetration band
                            ' 0.25 to 0.5) gives (0.3 / 50) * 20 * 14 * 100 = 168, so x = 42 + 168
                            ' + 70 = 280. That is the line labelled 0.30.
                            Dim currentDispl As Decimal = CDec(ListView1.Items(i).SubItems(3).Text)
                            Dim previousDispl As Decimal = CDec(ListView1.Items(i - 1).SubItems(3).Text)
                            ' Same mapping as the strain branch, fed from the displacement column.
                            ' Its full scale is the top label from the penetration ladder.
                            XG.DrawLine(pen_blue, (3 * boxIncW_half) + CInt(((previousDispl / 50) * 20 * boxIncW_half) * xDivFactor) + dist_LeftSide, (11 * boxIncH_Y) - CInt(((previousStress / 5000) * 10 * boxIncH_Y) * yDivFactor) + dist_topSIDE, (3 * boxIncW_half) + CInt(((currentDispl / 50) * 20 * boxIncW_half) * xDivFactor) + dist_LeftSide, (11 * boxIncH_Y) - CInt(((currentStress / 5000) * 10 * boxIncH_Y) * yDivFactor) + dist_topSIDE)
                        End If
                    Next

                    ' The border and the footer lines use this 3 point black pen, heavier than the
                    ' 1 point gray grid and dividers.
                    Dim myPeng As XPen = New XPen(XColors.Black, 3)
                    ' The page border is 548 by 728 from (32, 32), ending at x 580 and y 760. The
                    ' footer band runs from y 698 to 760 and is split at x 274 into a company cell
                    ' and a project cell.
                    XG.DrawRectangle(myPeng, 32, 32, 580 - 32, 760 - 32)
                    ' This vertical at x 274 runs from the footer divider down to the border's
                    ' bottom edge, forming the two footer cells.
                    XG.DrawLine(myPeng, 274, 698, 274, 760)
                    XG.DrawLine(myPeng, 32, 698, 580, 698)

                    ' Equipment sits at y 690, just above the footer divider at 698, not inside
                    ' the footer.
                    XG.DrawString("Equipment:", ArialFont8, XBrushes.Black, 32 + 8, 690)
                    ' The equipment text comes from the saved DEVICE_TYPE setting rather than a
                    ' form field, so it is the same on every report until that setting changes.
                    ' Its value starts at x 90, 50 points after the label.
                    XG.DrawString(My.Settings1.Default.DEVICE_TYPE, ArialFont8, XBrushes.Black, 32 + 8 + 50, 690)

                    ' Only setting strings longer than 10 characters are treated as a logo;
                    ' shorter ones, including an empty one, skip it. The logo is forced into a 47
                    ' by 47 square, so a non-square image is stretched.
                    If My.Settings1.Default.COMPANY_LOGO.Length > 10 Then
                        ' The logo setting is decoded from Base64. Text that is not valid Base64,
                        ' or bytes that are not a readable image, throw here, and the Catch ends
                        ' the export before Save. The image covers x 39 to 86 and y 703 to 750,
                        ' inside the left footer cell.
                        XG.DrawImage(XImage.FromStream(New MemoryStream(Convert.FromBase64String(My.Settings1.Default.COMPANY_LOGO))), 39, 700 + 3, 47, 47)
                    End If

                    Dim ArialBold As XFont = New XFont("Arial", 16, XFontStyle.Bold)
                    ' Company lines start at x 90 and 98 to clear the logo, which ends at x 86.
                    XG.DrawString(My.Settings1.Default.CompanyName, myFont12Bold, XBrushes.Black, 32 + 8 + 50, 690 + 27 + 2)
                    ' The address and city rows sit at y 734 and 749, 15 points apart, indented 8
                    ' points past the company name line at x 90, y 719.
                    XG.DrawString(My.Settings1.Default.CompanyAddress, ArialFont8, XBrushes.Black, 32 + 8 + 58, 690 + 42 + 2)
                    XG.DrawString(My.Settings1.Default.CompanyCity, ArialFont8, XBrushes.Black, 32 + 8 + 58, 690 + 57 + 2)

                    ' Labels sit at x 286 and values at x 350 on rows 717, 732 and 747. Long text
                    ' is not wrapped to fit the cell.
                    XG.DrawString("Project:", ArialBoldFont10_Title, XBrushes.Black, (32 + 254), (690 + 27))
                    XG.DrawString("Project ID:", ArialBoldFont10_Title, XBrushes.Black, (32 + 254), (690 + 42))
                    XG.DrawString("Client:", ArialBoldFont10_Title, XBrushes.Black, (32 + 254), (690 + 57))

                    ' Values use the same bold font as their labels. tProjectname fills the
                    ' Project row, tProject the Project ID row and tClient the Client row.
                    XG.DrawString(tProjectname.Text, ArialBoldFont10_Title, XBrushes.Black, (32 + 36 + 282), (690 + 27))
                    XG.DrawString(tProject.Text, ArialBoldFont10_Title, XBrushes.Black, (32 + 36 + 282), (690 + 42))
                    XG.DrawString(tClient.Text, ArialBoldFont10_Title, XBrushes.Black, (32 + 36 + 282), (690 + 57))

                    ' This one captured path serves both Save and Process.Start, so the file
                    ' opened is the one just written. It also equals the document title set
                    ' earlier.
                    Dim FileName As String = SaveFileDialog1.FileName
                    ' An existing file at the chosen path is replaced.
                    document.Save(FileName)

                    ' This opens the saved PDF with the program the system associates with .pdf.
                    ' If it throws, the error message appears even though the PDF was written.
                    Process.Start(FileName)
                Catch ex As Exception
                    ' Only the message text is shown, with no exception type. The handler then
                    ' ends, and a later export builds a new document from scratch.
                    MessageBox.Show(ex.Message)
                End Try
            End If
        Else
            ' Reached when current_file is empty; nothing is exported.
            MessageBox.Show("No data file is open to export.")
        End If

    End Sub

End Class
