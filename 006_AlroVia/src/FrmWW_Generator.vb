' Mirrors six entries of the shared IndataConfig array onto a combo box, a check box and four
' EditConfig controls. ReadValue copies array values into the controls, and WriteValue copies them
' back. Load fills the combo, sets the captions, then reads. Closing always writes back. When the
' form is re-enabled, ReadWriteFlag decides which direction runs.
Imports CommonPrj
Public Class FrmWW_Generator

    Private Sub FrmWW_Generator_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Only the change to enabled acts; disabling the form neither reads nor writes.
        If Enabled Then
            If ReadWriteFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    Private Sub FrmWW_Generator_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        WriteValue()
    End Sub

    Private Sub FrmWW_Generator_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Combo items must exist before ReadValue sets SelectedIndex, or a stored index out of
        ' range throws and ends in the error message.
        SharedFun.AddComboItem(ComboBox1, MainsType_C, MainsType_TW, MainsType_E)
        ' EditConfig_1's spinner steps by 2 per click.
        EditConfig_1.NumericUpDown1.Increment = 2
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' All six copies share one Try, so one failing assignment skips every copy after it.
            ComboBox1.SelectedIndex = IndataConfig(77)
            EditConfig_2.CValue = IndataConfig(79)
            EditConfig_1.CValue = IndataConfig(78)
            ' Only a stored 1 checks the box; any other number clears it.
            CheckBox1.Checked = IIf(IndataConfig(83) = 1, True, False)
            EditConfig_3.CValue = IndataConfig(84)
            EditConfig_4.CValue = IndataConfig(85)

        Catch ex As Exception
            MsgBox(Text + " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' SelectedIndex -1 (nothing chosen) keeps the previously stored entry unchanged.
            If ComboBox1.SelectedIndex >= 0 Then IndataConfig(77) = ComboBox1.SelectedIndex
            IndataConfig(79) = EditConfig_2.CValue
            IndataConfig(78) = EditConfig_1.CValue
            ' Stored as 1 or 0, so the comparison in ReadValue restores the same state.
            IndataConfig(83) = IIf(CheckBox1.Checked, 1, 0)
            IndataConfig(84) = EditConfig_3.CValue
            IndataConfig(85) = EditConfig_4.CValue


        Catch ex As Exception
            MsgBox(Text + " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub Linguister()
        ' Values other than 0, 1 and 2 leave the designer's captions in place.
        If InitValue(1) = 0 Then
            GroupBox1.Text = "发电"
            Label1.Text = "交流供电模式"
            EditConfig_2.CName = "额定电压"
            EditConfig_1.CName = "发电机极数"
            CheckBox1.Text = "电压互感器"
            EditConfig_3.CName = "电压互感器初级"
            EditConfig_4.CName = "电压互感器次级"

        ElseIf InitValue(1) = 2 Then
            GroupBox1.Text = "發電"
            Label1.Text = "交流供電模式"
            EditConfig_2.CName = "額定電壓"
            EditConfig_1.CName = "發電機極數"
            CheckBox1.Text = "電壓互感器"
            EditConfig_3.CName = "電壓互感器初級"
            EditConfig_4.CName = "電壓互感器次級"
        ElseIf InitValue(1) = 1 Then
            GroupBox1.Text = "Generator"
            Label1.Text = "Generator voltage measuring"
            EditConfig_2.CName = "Generator rated voltage"
            EditConfig_1.CName = "Generator poles"
            CheckBox1.Text = "Gen. PT"
            EditConfig_3.CName = "Gen. PT primary rated volt."
            EditConfig_4.CName = "Gen. PT secondary rated volt."

        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' ReadValue also triggers this when it changes Checked, so the panel follows the loaded
        ' setting.
        Panel2.Enabled = CheckBox1.Checked
    End Sub

    Private Sub EditConfig_1_CValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditConfig_1.CValueChange

    End Sub

End Class
