''' <summary>
''' Edits the engine type (a list index at BigConfig_2000 entry 0), the flywheel teeth
''' (BigConfig_1000 entry 20) and the ECU step count (BigConfig_2000 entry 49), so one form spans
''' two tables. The type list is filled at load before ReadValue sets its index, and closing the
''' form writes all three back.
''' </summary>
Public Class FrmWW_Engine_options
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
        ' The list must be filled first; a stored index outside it makes ReadValue throw and skip
        ' the two edit fields after it.
        AddComboItem(ComboBox1, EngineType_C, EngineType_TW, EngineType_E)
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ComboBox1.SelectedIndex = BigConfig_2000.ConfigList(0).IndataValue
            EditConfig_1.CValue = BigConfig_1000.ConfigList(20).IndataValue
            EditConfig_2.CValue = BigConfig_2000.ConfigList(49).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' Writing follows the reading order, so a failing combo conversion also leaves both
            ' numeric entries untouched.
            BigConfig_2000.ConfigList(0).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_1000.ConfigList(20).IndataValue = CUShort(EditConfig_1.CValue)
            BigConfig_2000.ConfigList(49).IndataValue = CUShort(EditConfig_2.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Public Sub Linguister()
        GroupBox1.Text = GetLanString("发动机选项", "發動機選項", "Engine options")
        Label1.Text = GetLanString("发动机类型", "發動機類型", "Engine type")
        EditConfig_1.CName = GetLanString("发动机齿数", "發動機齒數", "Flywheel teeth")
        EditConfig_2.CName = GetLanString("ECU调速步长", "ECU調速步長", "ECU Inc. / Dec. steps")
    End Sub
End Class
