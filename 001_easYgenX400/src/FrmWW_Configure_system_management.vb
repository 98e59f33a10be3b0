Imports CommonPrj.Common

Public Class FrmWW_Configure_system_management
    Private Sub Frm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' On re-enable ReadValueFlag picks the direction: reload from the tables or store into them.
        If Me.Enabled Then
            If ReadValueFlag Then ReadValue() Else WriteValue()
        End If
    End Sub

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddComboItem(ComboBox1, SDModule_C, SDModule_TW, SDModule_E)
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ComboBox1.SelectedIndex = BigConfig_1000.ConfigList(70).IndataValue
            CheckBox1.Checked = BigConfig_1000.ConfigList(45).IndataValue = 1
            ' The controller password is written only when CheckBox2 is set (BigConfig.SkipWrite).
            CheckBox2.Checked = IFWriteContrPassword
            TextBox1.Text = IIf(TempContrPassword = "", "", Format(Val(TempContrPassword), "0000"))
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            BigConfig_1000.ConfigList(70).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_1000.ConfigList(45).IndataValue = IIf(CheckBox1.Checked, 1, 0)
            IFWriteContrPassword = CheckBox2.Checked
            TempContrPassword = TextBox1.Text
            BigConfig_1000.ConfigList(73).IndataValue = Val(TempContrPassword)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>The value names are those InitPrintStr gives the entries in the current language.</summary>
    Public Sub Linguister()
        InitPrintStr()
        GroupBox1.Text = GetLanString("系统管理", "系統管理", "System management")
        Label1.Text = BigConfig_1000.ConfigList(70).Name
        CheckBox1.Text = BigConfig_1000.ConfigList(45).Name
        GroupBox2.Text = BigConfig_1000.ConfigList(73).Name
        CheckBox2.Text = GetLanString("写入控制器口令", "寫入控制器口令", "Write the controller password")
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        ' Digits only, as the password is a number of up to four digits.
        If Not Char.IsDigit(e.KeyChar) AndAlso e.KeyChar <> ControlChars.Back Then e.Handled = True
    End Sub
End Class
