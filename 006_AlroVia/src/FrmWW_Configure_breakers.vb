''' <summary>
''' Edits four entries of the shared IndataConfig array: indices 135 to 137 through three numeric
''' editors, and 141 through a check box stored as 1 or 0. ReadValue copies the array into the
''' controls and WriteValue copies them back. Loading sets captions by InitValue(1) and reads. Then,
''' for two model names held in InitValue(0), it hides the first editor and the check box, moves the
''' other editors up one slot and shortens the group box. The third editor moves first so it takes
''' the second's old position. Hidden controls are still read and written back.
''' </summary>
Public Class FrmWW_Configure_breakers

    Private Sub FrmWW_Configure_breakers_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled = True Then
            If ReadWriteFlag = True Then
                Call ReadValue()
            Else
                Call WriteValue()
            End If
        End If
    End Sub

    Private Sub FrmWW_Configure_breakers_settings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call WriteValue()
    End Sub

    Private Sub FrmWW_Configure_breakers_settings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Linguister()
        Call ReadValue()
        If InitValue(0) = "easYgen-800" Or InitValue(0) = "easYgen-700" Then
            EditConfig_1.Visible = False
            EditConfig_3.Top = EditConfig_2.Top
            EditConfig_2.Top = EditConfig_1.Top
            Me.CheckBox3.Visible = False
            Me.GroupBox1.Height = 100
        End If
    End Sub

    Private Sub ReadValue()
        Try
            Me.EditConfig_1.CValue = IndataConfig(135)
            Me.EditConfig_2.CValue = IndataConfig(136)
            Me.EditConfig_3.CValue = IndataConfig(137)
            Me.CheckBox3.Checked = IIf(IndataConfig(141) = 1, True, False)
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            IndataConfig(135) = Me.EditConfig_1.CValue
            IndataConfig(136) = Me.EditConfig_2.CValue
            IndataConfig(137) = Me.EditConfig_3.CValue
            IndataConfig(141) = IIf(Me.CheckBox3.Checked = True, 1, 0)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub Linguister()
        If InitValue(1) = 0 Then
            Me.GroupBox1.Text = "开关设置"
            Me.EditConfig_1.CName = "转换时间"
            Me.EditConfig_2.CName = "合闸时间"
            Me.EditConfig_3.CName = "分闸时间"
            CheckBox3.Text = "市电失败立即跳闸"
        ElseIf InitValue(1) = 2 Then
            Me.GroupBox1.Text = "開關設置"
            Me.EditConfig_1.CName = "轉換時間"
            Me.EditConfig_2.CName = "合閘時間"
            Me.EditConfig_3.CName = "分閘時間"
            CheckBox3.Text = "市電失敗立即跳閘"
        ElseIf InitValue(1) = 1 Then
            Me.GroupBox1.Text = "Configure breakers"
            Me.EditConfig_1.CName = "Transfer time GCB<->MCB"
            Me.EditConfig_2.CName = "Closing time"
            Me.EditConfig_3.CName = "Opening time"
            CheckBox3.Text = "Immediately open MCB"
        End If
    End Sub

End Class
