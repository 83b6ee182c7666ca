''' <summary>
''' A settings dialog that fills its controls from My.Settings1.Default on Load and writes each
''' control back to the same store. The checkboxes, radio buttons, device text box and channel combo
''' boxes call Save from their own change or Leave handlers, so those values persist at once
''' whatever button closes the form. Only the three company text boxes wait for OK_Button. The
''' company logo is kept as a Base64 string, made and read by the two shared converters. When the
''' Keyboards setting is on, clicking a text box opens a tsKeyboard popup to edit its text.
''' </summary>
Public Class diaSettings

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The company fields are only written here, so Cancel or any other close discards edits to
        ' them, while every other setting has already been saved by its own handler.
        My.Settings1.Default.CompanyName = TextBox1.Text
        My.Settings1.Default.CompanyAddress = TextBox2.Text
        My.Settings1.Default.CompanyCity = TextBox3.Text
        My.Settings1.Default.Save()


        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub CheckBoxMotor_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxMotor.CheckedChanged
        ' This saves on every toggle, including the one diaSettings_Load causes when it sets
        ' Checked to a value different from the designer state.
        If CheckBoxMotor.Checked Then
            My.Settings1.Default.MOTOR_CONTROL = True
        Else
            My.Settings1.Default.MOTOR_CONTROL = False
        End If
        My.Settings1.Default.Save()
    End Sub

    Private Sub diaSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The panel is hidden on every load, and nothing in this dialog makes it visible again.
        pMotorRetrofit.Visible = False
        ' Setting Checked here can raise CheckedChanged, whose handler writes the same value back
        ' and saves it, so loading the form may itself call Save.
        If My.Settings1.Default.MOTOR_CONTROL Then
            CheckBoxMotor.Checked = True
        Else
            CheckBoxMotor.Checked = False
        End If

        ' Any stored value other than "English", including an empty one, shows as Metric, and
        ' any length unit other than "cm" as mm.
        If My.Settings1.Default.UNITS = "English" Then
            rbEnglish.Checked = True
        Else
            rbMetric.Checked = True
        End If
        If My.Settings1.Default.UNITS_LENGTH = "cm" Then
            rbMetricCM.Checked = True
        Else
            rbMetricMM.Checked = True
        End If

        ' These are filled only on load, so the popup and typing edit the text boxes and not the
        ' settings until OK.
        TextBox1.Text = My.Settings1.Default.CompanyName
        TextBox2.Text = My.Settings1.Default.CompanyAddress
        TextBox3.Text = My.Settings1.Default.CompanyCity

        ' An empty or whitespace logo string leaves PictureBox1 with whatever image it had at
        ' design time.
        If Not String.IsNullOrWhiteSpace(My.Settings1.Default.COMPANY_LOGO) Then
            PictureBox1.Image = GetImageFromString(My.Settings1.Default.COMPANY_LOGO)
        End If

        If My.Settings1.Default.Keyboards Then
            CheckKeyboard.Checked = True
        Else
            CheckKeyboard.Checked = False
        End If

        DEVICE_TYPETextBox.Text = My.Settings1.Default.DEVICE_TYPE

        ' Setting SelectedItem can raise SelectedIndexChanged, which writes the value back and
        ' saves it.
        cbCh1.SelectedItem = My.Settings1.Default.READCH1
        cbCh2.SelectedItem = My.Settings1.Default.READCH2
        cbCh3.SelectedItem = My.Settings1.Default.READCH3
        cbCh4.SelectedItem = My.Settings1.Default.READCH4

    End Sub

    Private Sub diaSettings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Any result other than OK, such as closing from the title bar, is reported to the caller
        ' as Cancel.
        If Me.DialogResult <> DialogResult.OK Then
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub rbEnglish_CheckedChanged(sender As Object, e As EventArgs) Handles rbEnglish.CheckedChanged
        ' If rbEnglish and rbMetric share a container, checking one unchecks the other and both
        ' handlers run. Each writes the same UNITS value, so the order in which they run doesn't
        ' change the result.
        If rbEnglish.Checked Then
            My.Settings1.Default.UNITS = "English"
        Else
            My.Settings1.Default.UNITS = "Metric"
        End If
        My.Settings1.Default.Save()
    End Sub

    Private Sub rbMetric_CheckedChanged(sender As Object, e As EventArgs) Handles rbMetric.CheckedChanged
        If rbMetric.Checked Then
            My.Settings1.Default.UNITS = "Metric"
        Else
            My.Settings1.Default.UNITS = "English"
        End If
        My.Settings1.Default.Save()
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        OpenFileDialog1.Filter = "Image File (*.jpg, *.jpeg, *.gif, *.bmp, *.png) | *.jpg; *.jpeg; *.gif; *.bmp; *.png"
        ' Clearing FileName stops the dialog from prefilling the previous choice.
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' Using disposes the loaded Image once it is encoded, which releases the lock
            ' Image.FromFile keeps on the file. PictureBox1 then gets a new image decoded from the
            ' stored string, so it shows exactly what the next load will show.
            Using logo As Image = Image.FromFile(OpenFileDialog1.FileName)
                My.Settings1.Default.COMPANY_LOGO = GetStringFromImage(logo)
            End Using
            My.Settings1.Default.Save()
            PictureBox1.Image = GetImageFromString(My.Settings1.Default.COMPANY_LOGO)
        End If
    End Sub

    ''' <summary>
    ''' ImageConverter yields the image's encoded bytes, and InsertLineBreaks wraps the Base64 text
    ''' every 76 characters. Convert.FromBase64String skips that whitespace, so GetImageFromString
    ''' reads the wrapped string back. A Nothing image gives Nothing.
    ''' </summary>
    Public Shared Function GetStringFromImage(image As Image) As String
        If image IsNot Nothing Then
            Dim bc As New ImageConverter()
            Dim bArr() As Byte = bc.ConvertTo(image, GetType(Byte()))
            Return Convert.ToBase64String(bArr, Base64FormattingOptions.InsertLineBreaks)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Null or whitespace input gives Nothing. Text that is not valid Base64 makes
    ''' Convert.FromBase64String throw, and nothing here catches it, so the exception reaches the
    ''' caller, such as diaSettings_Load.
    ''' </summary>
    Public Shared Function GetImageFromString(base64String As String) As Image
        If String.IsNullOrWhiteSpace(base64String) Then
            Return Nothing
        End If
        Dim bArr As Byte() = Convert.FromBase64String(base64String)
        If bArr IsNot Nothing Then
            Dim ic As New ImageConverter()
            ' TryCast gives Nothing, not an exception, when the converted object is not an Image.
            Return TryCast(ic.ConvertFrom(bArr), Image)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Both branches save at once. The change also applies to the next text-box click, because the
    ''' click handlers read Keyboards each time.
    ''' </summary>
    Private Sub CheckKeyboard_CheckedChanged(sender As Object, e As EventArgs) Handles CheckKeyboard.CheckedChanged
        If CheckKeyboard.Checked Then
            My.Settings1.Default.Keyboards = True
            My.Settings1.Default.Save()
        Else
            My.Settings1.Default.Keyboards = False
            My.Settings1.Default.Save()
        End If
    End Sub

    Private Sub DEVICE_TYPETextBox_Leave(sender As Object, e As EventArgs) Handles DEVICE_TYPETextBox.Leave
        ' This saves when focus leaves the box, not on each keystroke. Text put in by the popup is
        ' saved on the box's next Leave.
        My.Settings1.Default.DEVICE_TYPE = DEVICE_TYPETextBox.Text
        My.Settings1.Default.Save()
    End Sub

    ''' <summary>
    ''' The popup replaces the text when it closes with OK or ENTER-TAB. The Keyboards setting is
    ''' read on each click, so toggling the checkbox takes effect at once.
    ''' </summary>
    Private Sub DEVICE_TYPETextBox_Click(sender As Object, e As EventArgs) Handles DEVICE_TYPETextBox.Click
        If My.Settings1.Default.Keyboards Then
            Dim frmKeyboard As New tsKeyboard()
            frmKeyboard.Text = "TESTING EQUIPMENT/DEVICE"
            frmKeyboard.Title = "TESTING EQUIPMENT/DEVICE"
            frmKeyboard.exValue = DEVICE_TYPETextBox.Text
            ' Unlike the three company fields, the device type popup opens without caps.
            frmKeyboard.CAPS = False
            If frmKeyboard.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
                DEVICE_TYPETextBox.Text = frmKeyboard.Data
            End If
        End If
    End Sub

    Private Sub TextBox1_Click(sender As Object, e As EventArgs) Handles TextBox1.Click
        If My.Settings1.Default.Keyboards Then
            Dim frmKeyboard As New tsKeyboard()
            frmKeyboard.Text = "COMPANY NAME"
            frmKeyboard.Title = "COMPANY NAME"
            frmKeyboard.exValue = TextBox1.Text
            ' Company fields open the popup with caps on.
            frmKeyboard.CAPS = True
            If frmKeyboard.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
                TextBox1.Text = frmKeyboard.Data
            End If
        End If
    End Sub

    Private Sub TextBox2_Click(sender As Object, e As EventArgs) Handles TextBox2.Click
        If My.Settings1.Default.Keyboards Then
            Dim frmKeyboard As New tsKeyboard()
            frmKeyboard.Text = "COMPANY ADDRESS"
            frmKeyboard.Title = "COMPANY ADDRESS"
            frmKeyboard.exValue = TextBox2.Text
            frmKeyboard.CAPS = True
            If frmKeyboard.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
                TextBox2.Text = frmKeyboard.Data
            End If
        End If
    End Sub

    Private Sub TextBox3_Click(sender As Object, e As EventArgs) Handles TextBox3.Click
        If My.Settings1.Default.Keyboards Then
            Dim frmKeyboard As New tsKeyboard()
            frmKeyboard.Text = "COMPANY CITY, STATE ZIP"
            frmKeyboard.Title = "COMPANY CITY, STATE ZIP"
            frmKeyboard.exValue = TextBox3.Text
            frmKeyboard.CAPS = True
            If frmKeyboard.ShowDialog() <> System.Windows.Forms.DialogResult.Cancel Then
                TextBox3.Text = frmKeyboard.Data
            End If
        End If
    End Sub

    Private Sub rbMetricCM_CheckedChanged(sender As Object, e As EventArgs) Handles rbMetricCM.CheckedChanged
        ' The cm and mm buttons follow the same paired pattern as English and Metric. Each handler
        ' writes the complementary value when it is unchecked, so either event alone leaves
        ' UNITS_LENGTH right.
        If rbMetricCM.Checked Then
            My.Settings1.Default.UNITS_LENGTH = "cm"
        Else
            My.Settings1.Default.UNITS_LENGTH = "mm"
        End If
        My.Settings1.Default.Save()
    End Sub

    Private Sub rbMetricMM_CheckedChanged(sender As Object, e As EventArgs) Handles rbMetricMM.CheckedChanged
        If rbMetricMM.Checked Then
            My.Settings1.Default.UNITS_LENGTH = "mm"
        Else
            My.Settings1.Default.UNITS_LENGTH = "cm"
        End If
        My.Settings1.Default.Save()
    End Sub

    Private Sub cbCh1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCh1.SelectedIndexChanged
        ' Each channel box stores its selected item as soon as the selection changes, one setting
        ' per box.
        My.Settings1.Default.READCH1 = cbCh1.SelectedItem
        My.Settings1.Default.Save()
    End Sub

    Private Sub cbCh2_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCh2.SelectedIndexChanged
        My.Settings1.Default.READCH2 = cbCh2.SelectedItem
        My.Settings1.Default.Save()
    End Sub

    Private Sub cbCh3_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCh3.SelectedIndexChanged
        My.Settings1.Default.READCH3 = cbCh3.SelectedItem
        My.Settings1.Default.Save()
    End Sub

    Private Sub cbCh4_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbCh4.SelectedIndexChanged
        My.Settings1.Default.READCH4 = cbCh4.SelectedItem
        My.Settings1.Default.Save()
    End Sub

End Class
