' Edits one block of the shared BigConfig_GSM1.ConfigList: an alarm-language index, five enable
' flags each paired with a digit-only text field, and a free-text station description. ReadValue
' copies config entries into the controls, and WriteValue copies the controls back. Loading reads,
' closing writes, and re-enabling the form reads or writes depending on ReadValueFlag. When the
' description box is empty it shows a gray prompt, and WriteValue stores an empty description with
' length 0 whenever the box still holds that prompt in any of the three languages.
Imports CommonPrj.Common

Public Class FrmWW_SMS
    ''' <summary>
    ''' These are the only characters Textbox_KeyPress lets into the five phone boxes, apart from
    ''' backspace.
    ''' </summary>
    Const charSet As String = "0123456789"

    ''' <summary>
    ''' Nothing happens when the form is disabled. When it is enabled again, ReadValueFlag picks the
    ''' direction: True reloads the controls from config, False pushes the control values into
    ''' config.
    ''' </summary>
    Private Sub FrmWW_SMS_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            If ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    Private Sub FrmWW_SMS_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub FrmWW_SMS_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Linguister()
        ' The items must exist before ReadValue sets SelectedIndex. Otherwise the index is out of
        ' range, and the Catch abandons every later field.
        AddComboItem(ComboBox1, Notice_Language_C, Notice_Language_C, Notice_Language_E)
        TextBox11.ImeMode = Windows.Forms.ImeMode.Disable
        TextBox12.ImeMode = Windows.Forms.ImeMode.Disable
        TextBox13.ImeMode = Windows.Forms.ImeMode.Disable
        TextBox14.ImeMode = Windows.Forms.ImeMode.Disable
        TextBox15.ImeMode = Windows.Forms.ImeMode.Disable
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' An out-of-range stored value throws here, so the Catch skips all the remaining
            ' assignments in ReadValue.
            ComboBox1.SelectedIndex = BigConfig_GSM1.ConfigList(127).IndataValue
            ' Only a stored value of exactly 1 counts as checked. The flags sit 11 entries apart
            ' (1, 12, 23, 34, 45), and each phone field starts at the entry just after its flag.
            CheckBox11.Checked = IIf(BigConfig_GSM1.ConfigList(1).IndataValue = 1, True, False)
            CheckBox12.Checked = IIf(BigConfig_GSM1.ConfigList(12).IndataValue = 1, True, False)
            CheckBox13.Checked = IIf(BigConfig_GSM1.ConfigList(23).IndataValue = 1, True, False)
            CheckBox14.Checked = IIf(BigConfig_GSM1.ConfigList(34).IndataValue = 1, True, False)
            CheckBox15.Checked = IIf(BigConfig_GSM1.ConfigList(45).IndataValue = 1, True, False)

            ' The arguments 20 and the start entry must match the ones WriteValue passes to
            ' CharToAscii, or the text is read from a different place than it was written.
            TextBox11.Text = AsciiToChar(BigConfig_GSM1.ConfigList, 20, 2)
            TextBox12.Text = AsciiToChar(BigConfig_GSM1.ConfigList, 20, 13)
            TextBox13.Text = AsciiToChar(BigConfig_GSM1.ConfigList, 20, 24)
            TextBox14.Text = AsciiToChar(BigConfig_GSM1.ConfigList, 20, 35)
            TextBox15.Text = AsciiToChar(BigConfig_GSM1.ConfigList, 20, 46)

            ' The description starts at entry 57. Entry 56 holds its length, which only WriteValue
            ' sets.
            TextBox3.Text = UnicodeToChar(BigConfig_GSM1.ConfigList, 39, 57)

            ' Text made only of spaces counts as empty and is replaced by the gray prompt.
            If Trim(TextBox3.Text) = "" Then
                TextBox3.Text = Info(info_Text.输入站点信息)
                TextBox3.ForeColor = Color.FromArgb(124, 124, 124)
            Else
                TextBox3.ForeColor = Color.Black
            End If
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' If nothing is selected, SelectedIndex is -1 and that value is stored.
            BigConfig_GSM1.ConfigList(127).IndataValue = ComboBox1.SelectedIndex
            ' Checked stores 1 and unchecked stores 0, which is the form ReadValue expects back.
            BigConfig_GSM1.ConfigList(1).IndataValue = IIf(CheckBox11.Checked = True, 1, 0)
            BigConfig_GSM1.ConfigList(12).IndataValue = IIf(CheckBox12.Checked = True, 1, 0)
            BigConfig_GSM1.ConfigList(23).IndataValue = IIf(CheckBox13.Checked = True, 1, 0)
            BigConfig_GSM1.ConfigList(34).IndataValue = IIf(CheckBox14.Checked = True, 1, 0)
            BigConfig_GSM1.ConfigList(45).IndataValue = IIf(CheckBox15.Checked = True, 1, 0)

            CharToAscii(BigConfig_GSM1.ConfigList, 20, 2, TextBox11.Text, 32)
            CharToAscii(BigConfig_GSM1.ConfigList, 20, 13, TextBox12.Text, 32)
            CharToAscii(BigConfig_GSM1.ConfigList, 20, 24, TextBox13.Text, 32)
            CharToAscii(BigConfig_GSM1.ConfigList, 20, 35, TextBox14.Text, 32)
            CharToAscii(BigConfig_GSM1.ConfigList, 20, 46, TextBox15.Text, 32)

            ' The text is compared with all three language versions of the prompt, so a prompt
            ' shown under any language is never saved as a description.
            If TextBox3.Text <> info_Text_C(info_Text.输入站点信息) And TextBox3.Text <> info_Text_E(info_Text.输入站点信息) And TextBox3.Text <> info_Text_TW(info_Text.输入站点信息) Then
                ' Entry 56 receives the character count; for example, "Site A" stores 6.
                BigConfig_GSM1.ConfigList(56).IndataValue = Len(TextBox3.Text)
                CharToUnicode(BigConfig_GSM1.ConfigList, 39, 57, TextBox3.Text)
            Else
                ' When the prompt is still showing, a length of 0 and an empty string are written,
                ' which clears any earlier description.
                BigConfig_GSM1.ConfigList(56).IndataValue = 0
                CharToUnicode(BigConfig_GSM1.ConfigList, 39, 57, "")
            End If

        Catch ex As Exception
            MsgBox(ex.Message & vbCr & "Error:" & Me.Name & ".WriteValue", MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub TextBox3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        ' A box left blank or holding only spaces gets the gray prompt back when focus leaves it.
        If Len(Trim(TextBox3.Text)) = 0 Then
            TextBox3.Text = Info(info_Text.输入站点信息)
            TextBox3.ForeColor = Color.FromArgb(124, 124, 124)
        End If
    End Sub

    Private Sub TextBox3_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextBox3.MouseClick
        ' The box is cleared only when it holds exactly one of the prompt texts. Text the user
        ' typed is kept.
        If TextBox3.Text <> info_Text_C(info_Text.输入站点信息) And TextBox3.Text <> info_Text_E(info_Text.输入站点信息) And TextBox3.Text <> info_Text_TW(info_Text.输入站点信息) Then _
        Exit Sub

        TextBox3.Text = ""
        TextBox3.ForeColor = Color.Black
    End Sub

    Private Sub Textbox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress, TextBox12.KeyPress, TextBox13.KeyPress, TextBox14.KeyPress, TextBox15.KeyPress
        Dim myTextBox As System.Windows.Forms.TextBox = CType(sender, System.Windows.Forms.TextBox)
        ' A key is swallowed when it is neither a digit nor backspace, so typing reaches these
        ' boxes only as 0–9 or deletion.
        If charSet.IndexOf(e.KeyChar) = -1 And e.KeyChar <> vbBack _
        Or e.KeyChar = "%"c Or e.KeyChar = "'"c Then
            e.Handled = True
        End If
    End Sub

    Private Sub CheckBox11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox11.CheckedChanged
        ' CheckedChanged fires only when the value actually changes. ReadValue therefore updates a
        ' box's Enabled state only when the stored flag differs from the current check.
        TextBox11.Enabled = CheckBox11.Checked
    End Sub

    Private Sub CheckBox12_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox12.CheckedChanged
        TextBox12.Enabled = CheckBox12.Checked
    End Sub

    Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        TextBox13.Enabled = CheckBox13.Checked
    End Sub

    Private Sub CheckBox14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
        TextBox14.Enabled = CheckBox14.Checked
    End Sub

    Private Sub CheckBox15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
        TextBox15.Enabled = CheckBox15.Checked
    End Sub

    Private Sub Linguister()
        ' Any Language value other than the two Chinese cases falls through to the English
        ' captions.
        Select Case Language
            Case _Language.简体中文
                Label16.Text = "短信报警语言"
                GroupBox8.Text = "电话号码激活"
                CheckBox11.Text = "电话号码1"
                CheckBox12.Text = "电话号码2"
                CheckBox13.Text = "电话号码3"
                CheckBox14.Text = "电话号码4"
                CheckBox15.Text = "电话号码5"
                GroupBox7.Text = "站点信息"
                Button1.Text = "短信通知内容设置"
                Button2.Text = "短信回传内容设置"
            Case _Language.繁體中文
                Label16.Text = "短信報警語言"
                GroupBox8.Text = "電話號碼激活"
                CheckBox11.Text = "電話號碼1"
                CheckBox12.Text = "電話號碼2"
                CheckBox13.Text = "電話號碼3"
                CheckBox14.Text = "電話號碼4"
                CheckBox15.Text = "電話號碼5"
                GroupBox7.Text = "站點信息"
                Button1.Text = "短信通知內容設置"
                Button2.Text = "短信回傳內容設置"
            Case Else
                Label16.Text = "SMS alarm language"
                GroupBox8.Text = "Telephone number"
                CheckBox11.Text = "Phone 1"
                CheckBox12.Text = "Phone 2"
                CheckBox13.Text = "Phone 3"
                CheckBox14.Text = "Phone 4"
                CheckBox15.Text = "Phone 5"
                GroupBox7.Text = "Description"
                Button1.Text = "Notice content settings"
                Button2.Text = "Back content settings"
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim tempform As New Frm_GSMDetail

        ' The button caption travels to the detail form through Tag. The form is disposed after
        ' the dialog closes because forms shown with ShowDialog are not disposed automatically.
        tempform.Tag = Button1.Text
        tempform.ShowDialog()
        tempform.Dispose()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Same pattern as Button1, but this button opens Frm_GSMDetail1 and passes its own
        ' caption.
        Dim tempform As New Frm_GSMDetail1

        tempform.Tag = Button2.Text
        tempform.ShowDialog()
        tempform.Dispose()
    End Sub
End Class
