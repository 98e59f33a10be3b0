''' <summary>
''' Keeps two entries of the shared IndataConfig array, indices 2 and 927, in sync with two edit
''' controls. Values are loaded into the controls on load and whenever the form is re-enabled with
''' ReadWriteFlag set. They are written back on close and on re-enabling with ReadWriteFlag cleared.
''' </summary>
Public Class FrmWW_General_measurement_settings

    Private Sub FrmWW_General_measurement_settings_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Only becoming enabled triggers a sync; disabling does nothing.
        If Me.Enabled = True Then
            If ReadWriteFlag = True Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    Private Sub FrmWW_General_measurement_settings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing always commits the controls' values, so edits made since the last read are kept.
        WriteValue()
    End Sub

    Private Sub FrmWW_General_measurement_settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Linguister language change
        Linguister()
        ' Labels are set before values are loaded.
        ReadValue()
    End Sub

#Region "General measurement settings(table:21)"
    Private Sub ReadValue()
        Try
            EditConfig_1.CValue = IndataConfig(2)
            EditConfig_2.CValue = IndataConfig(927)
        Catch ex As Exception
            MsgBox(Me.Text + " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' CUShort throws for non-numeric text or values outside 0 to 65535; if this line
            ' succeeds and the next fails, entry 2 stays updated while 927 keeps its old value.
            IndataConfig(2) = CUShort(EditConfig_1.CValue)
            IndataConfig(927) = CUShort(EditConfig_2.CValue)
        Catch ex As Exception
            MsgBox(Me.Text + " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
#End Region

#Region "初始化语言"
    '语言选择
    '暂时支持：SimpleChinese(简体中文)，TraditionalChinese(繁体中文)，English
    Private Sub Linguister()
        ' Any value other than 0, 1 or 2 leaves the designer's label texts unchanged.
        If InitValue(1) = 0 Then
            '简体
            GroupBox1.Text = "选项"

            Me.EditConfig_1.CName = "系统额定频率"
            Me.EditConfig_2.CName = "接地电流互感器变比"

        ElseIf InitValue(1) = 2 Then
            '繁体
            GroupBox1.Text = "選項"

            Me.EditConfig_1.CName = "系統額定頻率"
            Me.EditConfig_2.CName = "接地電流互感器變比"
        ElseIf InitValue(1) = 1 Then
            '英语
            Me.GroupBox1.Text = "General measurement settings"

            Me.EditConfig_1.CName = "System rated frequency"
            Me.EditConfig_2.CName = "Gnd. CT primary rated current"
        End If
    End Sub

#End Region

End Class
