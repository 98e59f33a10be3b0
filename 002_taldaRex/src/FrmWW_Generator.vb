''' <summary>
''' Edits generator settings spread over two tables: the options list at BigConfig_2000 entry 2, the
''' pole count and abnormal delay at BigConfig_1000 entries 21 and 22, and the voltage transformer
''' enable, primary and secondary at BigConfig_2000 entries 42 to 44. Load fills the options list,
''' sets the captions and reads the values. Closing the form writes everything back.
''' </summary>
Public Class FrmWW_Generator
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
        AddComboItem(ComboBox1, GensOption_C, GensOption_TW, GensOption_E)
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' The options list is filled in Frm_Load first; an out-of-range stored index throws
            ' here and skips all five fields after it.
            ComboBox1.SelectedIndex = BigConfig_2000.ConfigList(2).IndataValue
            EditConfig_1.CValue = BigConfig_1000.ConfigList(21).IndataValue
            EditConfig_2.CValue = BigConfig_1000.ConfigList(22).IndataValue
            ' Only a stored 1 ticks the box; a stored 2, for example, shows unticked, and
            ' WriteValue then saves 0.
            CheckBox1.Checked = BigConfig_2000.ConfigList(42).IndataValue = 1
            EditConfig_3.CValue = BigConfig_2000.ConfigList(43).IndataValue
            EditConfig_4.CValue = BigConfig_2000.ConfigList(44).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            BigConfig_2000.ConfigList(2).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_1000.ConfigList(21).IndataValue = CUShort(EditConfig_1.CValue)
            BigConfig_1000.ConfigList(22).IndataValue = CUShort(EditConfig_2.CValue)
            ' IIf stores 1 for ticked and 0 for unticked, the two values ReadValue tells apart.
            BigConfig_2000.ConfigList(42).IndataValue = IIf(CheckBox1.Checked, 1, 0)
            ' The primary and secondary ratings go through CUShort, so each must lie in 0 to 65535
            ' or the write stops here.
            BigConfig_2000.ConfigList(43).IndataValue = CUShort(EditConfig_3.CValue)
            BigConfig_2000.ConfigList(44).IndataValue = CUShort(EditConfig_4.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Public Sub Linguister()
        GroupBox1.Text = GetLanString("发电", "發電", "Generator")
        Label1.Text = GetLanString("发电不检测选项", "發電不檢測選項", "Generator options")
        EditConfig_1.CName = GetLanString("发电机极数", "發電機極數", "Generator poles")
        EditConfig_2.CName = GetLanString("发电异常延时", "發電异常延時", "Abnormal delay")
        GroupBox2.Text = GetLanString("电压互感器", "電壓互感器", "Potential transformer")
        CheckBox1.Text = GetLanString("发电电压互感器使能", "發電電壓互感器使能", "Gen. PT")
        EditConfig_3.CName = GetLanString("发电电压互感器初级", "發電電壓互感器初級", "Gen. PT primary rated volt.")
        EditConfig_4.CName = GetLanString("发电电压互感器次级", "發電電壓互感器次級", "Gen. PT secondary rated volt.")
    End Sub
End Class
