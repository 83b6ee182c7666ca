' Renders the form's stress chart into an off-screen bitmap and swaps it into PictureBox1.
' DrawGraph first lays out a fixed grid sized from the picture box. It then picks a full-scale
' value for each axis from the form fields peakStress, maxPenetration and finalStrain and from the
' check boxes, and writes matching axis labels. Finally it joins consecutive ListView1 rows with
' line segments. The label tiers and the scaler tiers are two separate If chains that must use the
' same thresholds, or the printed numbers stop matching where the points land.
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Image
Imports System.IO.Ports ' imports the serial ports library into the program
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.FileIO.FileSystem

Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Builds a new bitmap on each call rather than drawing over the existing image, so every
    ''' redraw starts from a blank canvas sized to the box at that moment. The picture box keeps the
    ''' bitmap until the next call replaces it.
    ''' </summary>
    Private Sub DrawGraph()
        ' draw graph -------------------------------------------------------

        Dim newbmp As New Bitmap(PictureBox1.Width, PictureBox1.Height)
        ' All drawing goes to the bitmap through G, and nothing appears on screen until the image
        ' is assigned near the end.
        Dim G As Graphics = Graphics.FromImage(newbmp)

        Dim w As Integer = PictureBox1.Width
        Dim h As Integer = PictureBox1.Height

        ' The grid unit is h8, a 24th of the width, and v8, a 12th of the height, each rounded by
        ' CInt. The plot area runs from 3*h8 to 23*h8 across (ten columns of 2*h8) and from v8 to
        ' 11*v8 down (ten rows of v8). The left three h8 hold the stress labels and the row below
        ' the plot holds the strain labels. For a 480 by 360 box, h8 = 20 and v8 = 30, so the plot
        ' area spans x 60 to 460 and y 30 to 330.
        Dim h4 As Integer = CInt(w / 12)
        Dim h8 As Integer = CInt(w / 24)
        Dim v8 As Integer = CInt(h / 12)

        Dim h4x10 As Integer = h4 * 10
        Dim v8x10 As Integer = v8 * 10

        Dim pen0 As New Pen(Color.Red, 1)
        ' pen1 draws the data line, and pen2 draws every grid line.
        Dim pen1 As New Pen(Color.Blue, 1)
        Dim pen2 As New Pen(Color.Gray, 1)
        Dim pen3 As New Pen(Color.Gray, 1)
        Dim pen4 As New Pen(Color.DarkSlateGray, 1)
        pen4.DashStyle = DashStyle.Dash

        ' bText, at 7 points, writes every axis label.
        Dim bText As New Font("Arial", 7, FontStyle.Regular)
        Dim smText As New Font("Arial", 8, FontStyle.Regular)

        ' draw horizontal lines
        G.DrawLine(pen2, h8 * 3, v8 * 1, h8 * 23, v8 * 1)
        G.DrawLine(pen2, h8 * 3, v8 * 2, h8 * 23, v8 * 2)
        G.DrawLine(pen2, h8 * 3, v8 * 3, h8 * 23, v8 * 3)
        G.DrawLine(pen2, h8 * 3, v8 * 4, h8 * 23, v8 * 4)
        G.DrawLine(pen2, h8 * 3, v8 * 5, h8 * 23, v8 * 5)
        G.DrawLine(pen2, h8 * 3, v8 * 6, h8 * 23, v8 * 6)
        G.DrawLine(pen2, h8 * 3, v8 * 7, h8 * 23, v8 * 7)
        G.DrawLine(pen2, h8 * 3, v8 * 8, h8 * 23, v8 * 8)
        G.DrawLine(pen2, h8 * 3, v8 * 9, h8 * 23, v8 * 9)
        G.DrawLine(pen2, h8 * 3, v8 * 10, h8 * 23, v8 * 10)
        G.DrawLine(pen2, h8 * 3, v8 * 11, h8 * 23, v8 * 11)

        ' Picks the stress-axis labels from peakStress. The top grid line carries the full-scale
        ' value, and every second line down carries a fifth less, ending at 0 on the bottom line.
        ' Each test is a strict less-than, so a peakStress of exactly 10 falls to the 25 tier, not
        ' the 10 tier. Any value of 500,000 or more lands in the last tier, topped at 2,000,000.
        If peakStress < 0.1 Then
            ' Each label is drawn at x = 1 and raised by a fifth of v8 so it sits roughly centred
            ' on its grid line. The leading spaces pad shorter numbers so they end near the plot's
            ' left edge in this proportional font.
            G.DrawString("     0.10", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("     0.08", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("     0.06", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("     0.04", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("     0.02", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            ' The zero label is raised 2 pixels more than the other labels.
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        ElseIf peakStress < 1 Then
            G.DrawString("      1.0", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("      0.8", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("      0.6", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("      0.4", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("      0.2", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        ElseIf peakStress < 10 Then
            G.DrawString("       10", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("        8", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("        6", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("        4", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("        2", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        ElseIf peakStress < 25 Then
            G.DrawString("       25", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("       20", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("       15", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("       10", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("        5", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        ElseIf peakStress < 50 Then
            G.DrawString("       50", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("       40", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("       30", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("       20", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("       10", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        ElseIf peakStress < 100 Then
            G.DrawString("      100", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("       80", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("       60", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("       40", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("       20", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        ElseIf peakStress < 500 Then
            G.DrawString("      500", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("      400", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("      300", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("      200", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("      100", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        ElseIf peakStress < 1000 Then
            G.DrawString("   1,000", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("      800", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("      600", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("      400", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("      200", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        ElseIf peakStress < 2500 Then
            G.DrawString("   2,500", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("   2,000", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("   1,500", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("   1,000", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("      500", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        ElseIf peakStress < 5000 Then
            G.DrawString("   5,000", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("   4,000", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("   3,000", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("   2,000", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("   1,000", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        ElseIf peakStress < 10000 Then
            G.DrawString("  10,000", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("   8,000", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("   6,000", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("   4,000", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("   2,000", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        ElseIf peakStress < 50000 Then
            G.DrawString("  50,000", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("  40,000", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("  30,000", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("  20,000", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("  10,000", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        ElseIf peakStress < 100000 Then
            G.DrawString("100,000", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("  80,000", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("  60,000", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("  40,000", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("  20,000", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        ElseIf peakStress < 250000 Then
            G.DrawString("250,000", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("200,000", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("150,000", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("100,000", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("  50,000", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        ElseIf peakStress < 500000 Then
            G.DrawString("500,000", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("400,000", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("300,000", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("200,000", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("100,000", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        Else
            ' The 1600000 step is a fifth of 2,000,000 less than the top, as in every other tier.
            G.DrawString("2000000", bText, Brushes.Black, 1, v8 * 1 - v8 / 5)
            G.DrawString("1600000", bText, Brushes.Black, 1, v8 * 3 - v8 / 5)
            G.DrawString("1200000", bText, Brushes.Black, 1, v8 * 5 - v8 / 5)
            G.DrawString("800,000", bText, Brushes.Black, 1, v8 * 7 - v8 / 5)
            G.DrawString("400,000", bText, Brushes.Black, 1, v8 * 9 - v8 / 5)
            G.DrawString("         0", bText, Brushes.Black, 1, v8 * 11 - v8 / 5 - 2)
        End If


        ' draw vertical lines
        G.DrawLine(pen2, h8 * 3, v8 * 1, h8 * 3, v8 * 11)
        ' Vertical lines at every second h8 from 3*h8 to 23*h8 divide the plot into ten equal
        ' columns.
        G.DrawLine(pen2, h8 * 5, v8 * 1, h8 * 5, v8 * 11)
        G.DrawLine(pen2, h8 * 7, v8 * 1, h8 * 7, v8 * 11)
        G.DrawLine(pen2, h8 * 9, v8 * 1, h8 * 9, v8 * 11)
        G.DrawLine(pen2, h8 * 11, v8 * 1, h8 * 11, v8 * 11)
        G.DrawLine(pen2, h8 * 13, v8 * 1, h8 * 13, v8 * 11)
        G.DrawLine(pen2, h8 * 15, v8 * 1, h8 * 15, v8 * 11)
        G.DrawLine(pen2, h8 * 17, v8 * 1, h8 * 17, v8 * 11)
        G.DrawLine(pen2, h8 * 19, v8 * 1, h8 * 19, v8 * 11)
        G.DrawLine(pen2, h8 * 21, v8 * 1, h8 * 21, v8 * 11)
        G.DrawLine(pen2, h8 * 23, v8 * 1, h8 * 23, v8 * 11)

        ' The strain-axis labels come from maxPenetration when CheckPenetration is ticked and from
        ' finalStrain otherwise. Six labels run from 0 to full scale at every second vertical
        ' line. As with stress, the tests are strict, so a maxPenetration of exactly 0.5 gets the
        ' 1.00 scale and anything from 1 up gets 2.00.
        If CheckPenetration.Checked Then
            If maxPenetration < 0.1 Then
                ' Each label starts h8/4 past an even multiple of h8, three quarters of a unit
                ' left of its odd-numbered grid line, so the text sits about under that line. The
                ' y offset puts it a fifth of v8 below the bottom of the plot.
                G.DrawString("0.00", bText, Brushes.Black, CSng(h8 * 2 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.02", bText, Brushes.Black, CSng(h8 * 6 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.04", bText, Brushes.Black, CSng(h8 * 10 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.06", bText, Brushes.Black, CSng(h8 * 14 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.08", bText, Brushes.Black, CSng(h8 * 18 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.10", bText, Brushes.Black, CSng(h8 * 22 + h8 / 4), CSng(v8 * 11 + v8 / 5))
            ElseIf maxPenetration < 0.25 Then
                G.DrawString("0.00", bText, Brushes.Black, CSng(h8 * 2 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.05", bText, Brushes.Black, CSng(h8 * 6 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.10", bText, Brushes.Black, CSng(h8 * 10 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.15", bText, Brushes.Black, CSng(h8 * 14 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.20", bText, Brushes.Black, CSng(h8 * 18 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.25", bText, Brushes.Black, CSng(h8 * 22 + h8 / 4), CSng(v8 * 11 + v8 / 5))
            ElseIf maxPenetration < 0.5 Then
                G.DrawString("0.00", bText, Brushes.Black, CSng(h8 * 2 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.10", bText, Brushes.Black, CSng(h8 * 6 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.20", bText, Brushes.Black, CSng(h8 * 10 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.30", bText, Brushes.Black, CSng(h8 * 14 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.40", bText, Brushes.Black, CSng(h8 * 18 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.50", bText, Brushes.Black, CSng(h8 * 22 + h8 / 4), CSng(v8 * 11 + v8 / 5))
            ElseIf maxPenetration < 1 Then
                G.DrawString("0.00", bText, Brushes.Black, CSng(h8 * 2 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.20", bText, Brushes.Black, CSng(h8 * 6 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.40", bText, Brushes.Black, CSng(h8 * 10 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.60", bText, Brushes.Black, CSng(h8 * 14 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.80", bText, Brushes.Black, CSng(h8 * 18 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("1.00", bText, Brushes.Black, CSng(h8 * 22 + h8 / 4), CSng(v8 * 11 + v8 / 5))
            Else
                G.DrawString("0.00", bText, Brushes.Black, CSng(h8 * 2 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.40", bText, Brushes.Black, CSng(h8 * 6 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("0.80", bText, Brushes.Black, CSng(h8 * 10 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("1.20", bText, Brushes.Black, CSng(h8 * 14 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("1.60", bText, Brushes.Black, CSng(h8 * 18 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("2.00", bText, Brushes.Black, CSng(h8 * 22 + h8 / 4), CSng(v8 * 11 + v8 / 5))
            End If
        Else
            ' Without penetration, a finalStrain of 50 or more gets a full scale of 100, the
            ' widest tier here.
            If finalStrain < 5 Then
                G.DrawString(" 0.0", bText, Brushes.Black, CSng(h8 * 2 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString(" 1.0", bText, Brushes.Black, CSng(h8 * 6 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString(" 2.0", bText, Brushes.Black, CSng(h8 * 10 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString(" 3.0", bText, Brushes.Black, CSng(h8 * 14 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString(" 4.0", bText, Brushes.Black, CSng(h8 * 18 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString(" 5.0", bText, Brushes.Black, CSng(h8 * 22 + h8 / 4), CSng(v8 * 11 + v8 / 5))
            ElseIf finalStrain < 25 Then
                G.DrawString(" 0.0", bText, Brushes.Black, CSng(h8 * 2 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString(" 5.0", bText, Brushes.Black, CSng(h8 * 6 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("10.0", bText, Brushes.Black, CSng(h8 * 10 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("15.0", bText, Brushes.Black, CSng(h8 * 14 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("20.0", bText, Brushes.Black, CSng(h8 * 18 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("25.0", bText, Brushes.Black, CSng(h8 * 22 + h8 / 4), CSng(v8 * 11 + v8 / 5))
            ElseIf finalStrain < 50 Then
                G.DrawString(" 0.0", bText, Brushes.Black, CSng(h8 * 2 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("10.0", bText, Brushes.Black, CSng(h8 * 6 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("20.0", bText, Brushes.Black, CSng(h8 * 10 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("30.0", bText, Brushes.Black, CSng(h8 * 14 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("40.0", bText, Brushes.Black, CSng(h8 * 18 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("50.0", bText, Brushes.Black, CSng(h8 * 22 + h8 / 4), CSng(v8 * 11 + v8 / 5))
            Else
                G.DrawString(" 0.0", bText, Brushes.Black, CSng(h8 * 2 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("20.0", bText, Brushes.Black, CSng(h8 * 6 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("40.0", bText, Brushes.Black, CSng(h8 * 10 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("60.0", bText, Brushes.Black, CSng(h8 * 14 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("80.0", bText, Brushes.Black, CSng(h8 * 18 + h8 / 4), CSng(v8 * 11 + v8 / 5))
                G.DrawString("100.0", bText, Brushes.Black, CSng(h8 * 22 + h8 / 4), CSng(v8 * 11 + v8 / 5))
            End If
        End If

        '------------------------------------
        ' plot results on chart
        Dim stressScaler, strainScaler As Decimal
        ' The plot maps a stress of 5000/stressScaler to the top line and a strain of
        ' 50/strainScaler to the right edge. Both scalers start at 1, but every branch below
        ' overwrites them.
        stressScaler = 1
        strainScaler = 1

        ' These thresholds repeat the stress label chain one for one. Each scaler is 5000 divided
        ' by that tier's top label, for example 5000 / 25 = 200 for the 25 tier and 5000 /
        ' 2,000,000 = 0.0025 for the last.
        If peakStress < 0.1 Then
            stressScaler = 50000
        ElseIf peakStress < 1 Then
            stressScaler = 5000
        ElseIf peakStress < 10 Then
            stressScaler = 500
        ElseIf peakStress < 25 Then
            stressScaler = 200
        ElseIf peakStress < 50 Then
            stressScaler = 100
        ElseIf peakStress < 100 Then
            stressScaler = 50
        ElseIf peakStress < 500 Then
            stressScaler = 10
        ElseIf peakStress < 1000 Then
            stressScaler = 5
        ElseIf peakStress < 2500 Then
            stressScaler = 2
        ElseIf peakStress < 5000 Then
            stressScaler = 1
        ElseIf peakStress < 10000 Then
            stressScaler = 0.5
        ElseIf peakStress < 50000 Then
            stressScaler = 0.1
        ElseIf peakStress < 100000 Then
            stressScaler = 0.05
        ElseIf peakStress < 250000 Then
            stressScaler = 0.02
        ElseIf peakStress < 500000 Then
            stressScaler = 0.01
        Else
            stressScaler = 0.0025
        End If

        ' The strain axis uses the same pairing: strainScaler is 50 divided by the right-hand
        ' label, for example 50 / 0.25 = 200 for the 0.25 tier.
        If CheckPenetration.Checked Then
            If maxPenetration < 0.1 Then
                strainScaler = 500
            ElseIf maxPenetration < 0.25 Then
                strainScaler = 200
            ElseIf maxPenetration < 0.5 Then
                strainScaler = 100
            ElseIf maxPenetration < 1 Then
                strainScaler = 50
            Else
                strainScaler = 25
            End If
        Else
            ' The finalStrain tiers give 50 / 5 = 10, 50 / 25 = 2, 50 / 50 = 1 and 50 / 100 = 0.5.
            If finalStrain < 5 Then
                strainScaler = 10
            ElseIf finalStrain < 25 Then
                strainScaler = 2
            ElseIf finalStrain < 50 Then
                strainScaler = 1
            Else
                strainScaler = 0.5
            End If
        End If

        Dim x As Integer
        ' The loop starts at 1 because each pass joins row x-1 to row x. With zero or one row in
        ' the list no segment is drawn, leaving only the grid and labels. Rows are joined in list
        ' order, so the line follows the list rather than increasing strain.
        For x = 1 To (ListView1.Items.Count - 1)
            ' Stress is read as text from column index 4 of each row. CDec throws if a cell is
            ' empty or not a number in the current culture's format, which ends the call before
            ' the new image is shown.
            Dim currentStress As Decimal = CDec(ListView1.Items(x).SubItems(4).Text)
            Dim previousStress As Decimal = CDec(ListView1.Items(x - 1).SubItems(4).Text)

            ' The x value comes from column index 5 when CheckStrain is ticked and from column
            ' index 3 otherwise. The x-axis labels and strainScaler above are chosen from
            ' CheckPenetration instead, so the two boxes are read independently.
            If CheckStrain.Checked = True Then
                Dim currentStrain As Decimal = CDec(ListView1.Items(x).SubItems(5).Text)
                Dim previousStrain As Decimal = CDec(ListView1.Items(x - 1).SubItems(5).Text)
                ' The formulas are x = 3*h8 + strain/50*20*h8*strainScaler and y = 11*v8 -
                ' stress/5000*10*v8*stressScaler, so zero sits at the lower-left corner and full
                ' scale at the upper-right. Take h8 = 20, v8 = 30, peakStress 2000 (scaler 2) and
                ' finalStrain 20 (scaler 2). A row with stress 1200 and strain 12 then maps to y =
                ' 330 - 144 = 186 and x = 60 + 192 = 252. Values past full scale or below zero are
                ' not clamped, so the line can leave the grid and is cut off only at the bitmap's
                ' edge.
                G.DrawLine(pen1, 3 * h8 + CInt(previousStrain / 50 * 20 * h8 * strainScaler), 11 * v8 - CInt(previousStress / 5000 * 10 * v8 * stressScaler), 3 * h8 + CInt(currentStrain / 50 * 20 * h8 * strainScaler), 11 * v8 - CInt(currentStress / 5000 * 10 * v8 * stressScaler))
            Else
                ' This branch uses the same mapping as the one above, with strain taken from
                ' column index 3.
                Dim currentStrain As Decimal = CDec(ListView1.Items(x).SubItems(3).Text)
                Dim previousStrain As Decimal = CDec(ListView1.Items(x - 1).SubItems(3).Text)
                G.DrawLine(pen1, 3 * h8 + CInt(previousStrain / 50 * 20 * h8 * strainScaler), 11 * v8 - CInt(previousStress / 5000 * 10 * v8 * stressScaler), 3 * h8 + CInt(currentStrain / 50 * 20 * h8 * strainScaler), 11 * v8 - CInt(currentStress / 5000 * 10 * v8 * stressScaler))
            End If
        Next

        ' display drawing on pictureBox, and release the chart it replaces and the drawing tools
        Dim oldbmp As Image = PictureBox1.Image
        ' The old image is captured before the new one is assigned and is disposed only
        ' afterwards, so the picture box never holds a disposed bitmap. newbmp itself is not
        ' disposed here because the box is now showing it.
        PictureBox1.Image = newbmp
        If oldbmp IsNot Nothing Then oldbmp.Dispose()
        ' G, the pens and the fonts are released once drawing is done. A call that throws earlier
        ' skips this and leaves them to the garbage collector.
        For Each tool As IDisposable In {G, pen0, pen1, pen2, pen3, pen4, bText, smText}
            tool.Dispose()
        Next
    End Sub

End Class
