''' <summary>
''' An on-screen keyboard dialog that builds a text value from button clicks and hands it back
''' through Data and the dialog result. Callers set Title, exValue and optionally CAPS before
''' showing it. Load then labels the form, applies the letter case and seeds Data. Every key handler
''' appends to or trims Data, whose setter keeps vData and buDisplay in step. Accept, Cancel and Tab
''' each close the form with a different DialogResult, and the typed text stays readable in Data
''' afterwards.
''' </summary>
Public Class tsKeyboard
    ''' <summary>
    ''' Backing store for Data. Handlers write through Data rather than here, so the display never
    ''' falls out of step.
    ''' </summary>
    Private vData As String = ""
    Public Title As String = ""
    ''' <summary>
    ''' Starting text, read only in the Load handler, so it must be set before the form is first
    ''' shown.
    ''' </summary>
    Public exValue As String = ""
    Public Property Data() As String
        Get
            Return vData
        End Get
        Set(ByVal value As String)
            ' Every assignment, including the += appends in the key handlers, mirrors the new
            ' value into buDisplay.
            vData = value
            If value = "" Then
                buDisplay.Text = ""
            Else
                buDisplay.Text = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Starting letter case, applied at load. After that, either shift button flips it.
    ''' </summary>
    Public CAPS As Boolean = False
    'upon loading of the form
    Private Sub tsKeyboard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.LabelID.Text = Title
        ' Case is applied before Data is seeded, so the letter captions are already correct when
        ' the form first appears.
        Shift(CAPS)
        Data = exValue
    End Sub
    Public Sub NumericClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            Button0.Click, Button1.Click, Button2.Click, Button3.Click, _
            Button4.Click, Button5.Click, Button6.Click, Button7.Click, _
            Button8.Click, Button9.Click
        ' Blocks only a repeated lone zero. If the whole value is exactly "0", pressing 0 leaves
        ' it as "0". But "10" plus 0 gives "100", and "0" plus 5 gives "05".
        If sender Is Button0 And vData = "0" Then
        Else
            ' sender.text is a late-bound call, which needs Option Strict to be off. It appends
            ' the pressed button's caption.
            Data += sender.text
        End If
    End Sub
    Private Sub buAccept_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buAccept.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub buCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub buClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buClear.Click
        Data = ""
    End Sub

    Private Sub buBksp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buBksp.Click
        ' An empty value is left empty here, because Substring(0, -1) would throw
        ' ArgumentOutOfRangeException.
        If Data.Length = 0 Then
            Data = ""
        Else
            Data = Data.Substring(0, Data.Length - 1)
        End If
    End Sub

    Public Sub LetterClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            ButtonA.Click, ButtonB.Click, ButtonC.Click, ButtonD.Click, _
            ButtonE.Click, ButtonF.Click, ButtonG.Click, ButtonH.Click, _
            ButtonI.Click, ButtonJ.Click, ButtonK.Click, ButtonL.Click, _
            ButtonM.Click, ButtonN.Click, ButtonO.Click, ButtonP.Click, _
            ButtonQ.Click, ButtonR.Click, ButtonS.Click, ButtonT.Click, _
            ButtonU.Click, ButtonV.Click, ButtonW.Click, ButtonX.Click, _
            ButtonY.Click, ButtonZ.Click, _
            ButtonSLASH.Click
        ' Appends the caption as currently shown, so the case follows the last Shift call. For
        ' example, with CAPS True, ButtonA adds "A". ButtonSLASH adds its caption unchanged.
        Data += sender.text
    End Sub

    Private Sub buDecimal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buDecimal.Click
        Data += "."
    End Sub

    Private Sub buNegative_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buNegative.Click
        Data += "-"
    End Sub

    Private Sub ButtonSpace_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSpace.Click
        Data += " "
    End Sub

    Private Sub ButtonComma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonComma.Click
        Data += ","
    End Sub

    ''' <summary>
    ''' Relabels the 26 letter buttons and highlights both shift keys when upper case is on. The
    ''' parameter shadows the field and the field is not updated here, so callers must set CAPS
    ''' themselves.
    ''' </summary>
    Private Sub Shift(ByVal CAPS As Boolean)
        If CAPS Then
            ButtonA.Text = "A"
            ButtonB.Text = "B"
            ButtonC.Text = "C"
            ButtonD.Text = "D"
            ButtonE.Text = "E"
            ButtonF.Text = "F"
            ButtonG.Text = "G"
            ButtonH.Text = "H"
            ButtonI.Text = "I"
            ButtonJ.Text = "J"
            ButtonK.Text = "K"
            ButtonL.Text = "L"
            ButtonM.Text = "M"
            ButtonN.Text = "N"
            ButtonO.Text = "O"
            ButtonP.Text = "P"
            ButtonQ.Text = "Q"
            ButtonR.Text = "R"
            ButtonS.Text = "S"
            ButtonT.Text = "T"
            ButtonU.Text = "U"
            ButtonV.Text = "V"
            ButtonW.Text = "W"
            ButtonX.Text = "X"
            ButtonY.Text = "Y"
            ButtonZ.Text = "Z"
            ButtonShift1.BackColor = SystemColors.ControlLightLight
            ButtonShift2.BackColor = SystemColors.ControlLightLight
        Else
            ButtonA.Text = "a"
            ButtonB.Text = "b"
            ButtonC.Text = "c"
            ButtonD.Text = "d"
            ButtonE.Text = "e"
            ButtonF.Text = "f"
            ButtonG.Text = "g"
            ButtonH.Text = "h"
            ButtonI.Text = "i"
            ButtonJ.Text = "j"
            ButtonK.Text = "k"
            ButtonL.Text = "l"
            ButtonM.Text = "m"
            ButtonN.Text = "n"
            ButtonO.Text = "o"
            ButtonP.Text = "p"
            ButtonQ.Text = "q"
            ButtonR.Text = "r"
            ButtonS.Text = "s"
            ButtonT.Text = "t"
            ButtonU.Text = "u"
            ButtonV.Text = "v"
            ButtonW.Text = "w"
            ButtonX.Text = "x"
            ButtonY.Text = "y"
            ButtonZ.Text = "z"
            ButtonShift1.BackColor = SystemColors.Control
            ButtonShift2.BackColor = SystemColors.Control
        End If
    End Sub

    ''' <summary>
    ''' Both shift buttons flip the same CAPS flag, so they act as one key. The case persists across
    ''' letters until a shift button is pressed again.
    ''' </summary>
    Private Sub ButtonShift1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShift1.Click
        If Not CAPS Then
            CAPS = True
            Shift(True)
        Else
            CAPS = False
            Shift(False)
        End If
    End Sub

    Private Sub ButtonShift2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonShift2.Click
        If Not CAPS Then
            CAPS = True
            Shift(True)
        Else
            CAPS = False
            Shift(False)
        End If
    End Sub

    Private Sub buTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buTab.Click
        ' Returns Yes rather than OK, so the caller can tell a Tab finish from an Accept finish.
        ' Data is kept in both cases.
        DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

    Private Sub buPositive_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buPositive.Click
        Data += "+"
    End Sub
End Class
