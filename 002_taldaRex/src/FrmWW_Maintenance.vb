''' <summary>
''' Edits the maintenance settings: an action chosen from the Maintenance_Action list, kept in
''' BigConfig_1000 entry 51, and four numeric fields, kept in BigConfig_1000 entry 50 and
''' BigConfig_2000 entries 22 to 24. Load fills the action list, sets the captions and then reads
''' the tables. Closing the form writes the values back, and a re-enable reads or writes them as
''' ReadValueFlag says.
''' </summary>
Public Class FrmWW_Maintenance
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
        ' The list must hold its four items before ReadValue sets SelectedIndex, or the stored
        ' action cannot be selected.
        AddComboItem(ComboBox1, Maintenance_Action_C, Maintenance_Action_TW, Maintenance_Action_E)
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' A stored 2 selects Shutdown. A value above 3 throws, the Catch shows the message,
            ' and the four fields below keep their old contents.
            ComboBox1.SelectedIndex = BigConfig_1000.ConfigList(51).IndataValue
            EditConfig_1.CValue = BigConfig_1000.ConfigList(50).IndataValue
            EditConfig_2.CValue = BigConfig_2000.ConfigList(22).IndataValue
            EditConfig_3.CValue = BigConfig_2000.ConfigList(23).IndataValue
            EditConfig_4.CValue = BigConfig_2000.ConfigList(24).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' With no action selected, SelectedIndex is -1 and CUShort throws, so none of the
            ' entries after this one are written.
            BigConfig_1000.ConfigList(51).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_1000.ConfigList(50).IndataValue = CUShort(EditConfig_1.CValue)
            BigConfig_2000.ConfigList(22).IndataValue = CUShort(EditConfig_2.CValue)
            BigConfig_2000.ConfigList(23).IndataValue = CUShort(EditConfig_3.CValue)
            BigConfig_2000.ConfigList(24).IndataValue = CUShort(EditConfig_4.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Public Sub Linguister()
        GroupBox1.Text = GetLanString("维护", "維護", "Maintenance")
        Label1.Text = GetLanString("维护时间到动作", "維護時間到動作", "Action")
        EditConfig_1.CName = GetLanString("维护时间设置", "維護時間設置", "Interval")
        EditConfig_2.CName = GetLanString("维护到期", "維護到期", "Time")
        EditConfig_3.CName = GetLanString("维护到期月", "維護到期月", "Month")
        EditConfig_4.CName = GetLanString("维护到期日", "維護到期日", "Day")
    End Sub
End Class
