''' <summary>
''' Mirrors slot 1187 of the shared IndataConfig array in one editor control. The value is read on
''' load, or on an Enabled change while ReadWriteFlag is True, and written back otherwise or on
''' close. Captions follow the language code in InitValue(1).
''' </summary>
Public Class FrmWW_ECU_Inc_Dec_steps

    Private Sub Frm_Engine_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Any toggle of Enabled lands here, so the shared ReadWriteFlag alone decides whether the
        ' editor is refreshed or saved.
        If ReadWriteFlag = True Then
            ReadValue()  '读入窗体中的控件
        Else
            WriteValue()  ' 窗体关闭前或者删除后写入数据
        End If
    End Sub

    Private Sub Frm_Engine_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()  ' 窗体关闭前或者删除后写入数据
    End Sub

    Private Sub Frm_Engine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReadValue()  '读入窗体中的控件
        Call Linguister()
    End Sub


    Private Sub ReadValue()
        Try
            EditConfig_1.CValue = IndataConfig(1187)
        Catch ex As Exception
            MsgBox(Me.Text & "   " & Info(info_Text.读取配置数据错误))
        End Try
    End Sub

    Public Sub WriteValue()
        IndataConfig(1187) = EditConfig_1.CValue
    End Sub

    Private Sub Linguister()

        ' Codes 0, 2 and 1 give simplified Chinese, traditional Chinese and English; any other
        ' code keeps the designer captions.
        If InitValue(1) = 0 Then
            GroupBox1.Text = "ECU单次调速值"
            EditConfig_1.CName = "ECU单次调速值"
        ElseIf InitValue(1) = 2 Then
            GroupBox1.Text = "ECU單次調速值"
            EditConfig_1.CName = "ECU單次調速值"
        ElseIf InitValue(1) = 1 Then
            GroupBox1.Text = "ECU Inc. / Dec. steps"
            EditConfig_1.CName = "ECU Inc. / Dec. steps"
        End If
    End Sub

End Class
