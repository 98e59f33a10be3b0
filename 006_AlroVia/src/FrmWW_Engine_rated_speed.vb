''' <summary>
''' Shows the value in slot 41 of the shared IndataConfig array in one editor control. It loads the
''' value at startup and saves it when the form closes. Enabled changes read or write it as
''' ReadWriteFlag directs, and captions are localized from InitValue(1).
''' </summary>
Public Class FrmWW_Engine_rated_speed

    Private Sub Frm_Engine_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' True means refresh the control from IndataConfig; False means the current edit is stored
        ' before the form is disabled.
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
            ' If reading slot 41 fails, the editor keeps its previous value and only a message
            ' headed by the form title appears.
            EditConfig_1.CValue = IndataConfig(41)
        Catch ex As Exception
            MsgBox(Me.Text & "   " & Info(info_Text.读取配置数据错误))
        End Try

    End Sub

    Public Sub WriteValue()
        IndataConfig(41) = EditConfig_1.CValue
    End Sub

    Private Sub Linguister()

        ' Each branch sets the group caption and the editor's CName to the same text, so both
        ' labels always match.
        If InitValue(1) = 0 Then
            GroupBox1.Text = "发动机额定转速"
            EditConfig_1.CName = "发动机额定转速"
        ElseIf InitValue(1) = 2 Then
            GroupBox1.Text = "發動機額定轉速"
            EditConfig_1.CName = "發動機額定轉速"
        ElseIf InitValue(1) = 1 Then
            GroupBox1.Text = "Engine rated speed"
            EditConfig_1.CName = "Engine rated speed"
        End If
    End Sub

End Class
