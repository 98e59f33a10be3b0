''' <summary>
''' A form that edits IndataConfig slot 37 through one edit control. It sets captions, then loads
''' the value. When the form is re-enabled, it reloads or writes back depending on ReadWriteFlag,
''' and it writes back while closing.
''' </summary>
Public Class FrmWW_Start_stop

    Private Sub FrmWW_Start_stop_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged
        ' Only the transition to enabled acts; disabling does nothing, unlike the engine forms.
        If Me.Enabled Then
            If ReadWriteFlag Then
                Call ReadValue()
            Else
                Call WriteValue()
            End If
        End If
    End Sub

    Private Sub FrmWW_Start_stop_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call WriteValue()
    End Sub

#Region "窗体初始化/默认值/读写配置/语言"

    Private Sub FrmWW_Start_stop_speed_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Captions are set before the value here, the reverse of the engine forms; the two steps
        ' do not depend on each other.
        Call Linguister()
        Call ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            EditConfig_1.CValue = IndataConfig(37)
        Catch ex As Exception
            MsgBox(Me.Text + " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try

    End Sub

    Private Sub WriteValue()
        Try
            ' Wrapping the write means a failed assignment shows a message instead of throwing out
            ' of FormClosing, so closing still goes ahead.
            IndataConfig(37) = EditConfig_1.CValue
        Catch ex As Exception
            MsgBox(Me.Text + " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try

    End Sub

    ' 语言
    Private Sub Linguister()
        If InitValue(1) = 0 Then
            Me.GroupBox1.Text = "等待停稳时间"
            Me.EditConfig_1.CName = "等待停稳时间"
        ElseIf InitValue(1) = 2 Then
            Me.GroupBox1.Text = "等待停穩時間"
            Me.EditConfig_1.CName = "等待停穩時間"
        ElseIf InitValue(1) = 1 Then
            ' The English caption and field name differ, while the Chinese ones are identical.
            Me.GroupBox1.Text = "Shutdown malfunction"
            Me.EditConfig_1.CName = "Shutdown malfunction delay"
        End If
    End Sub

#End Region

End Class
