''' <summary>
''' Edits the generator overcurrent alarm settings stored in the shared IndataConfig array at
''' indices 119 to 124. On load, the form sets its captions from InitValue(1), fills both combo
''' boxes from ParaSet lists, and reads the stored values into the controls. Closing the form writes
''' the values back, and re-enabling it either reads or writes depending on ReadWriteFlag. The
''' checkbox gates Panel2, and the delay type decides which delay editor is visible.
''' </summary>
Public Class FrmWW_Generator_current_alarm

    Private Sub FrmWW_Generator_current_alarm_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            ' When ReadWriteFlag is set, the form refreshes its controls from the array instead of
            ' saving them, so outside changes to the array appear on screen.
            If ReadWriteFlag Then
                Call ReadValue()
                Exit Sub
            End If
            Call WriteValue()
        End If
    End Sub

    Private Sub FrmWW_Generator_current_alarm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Call WriteValue()
    End Sub

    Private Sub FrmWW_Generator_current_alarm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Linguister()

        ' The combo items must exist before ReadValue sets SelectedIndex; otherwise the assignment
        ' throws and ReadValue shows its error box.
        CommonPrj.SharedFun.AddComboItem(ComboBox1, ParaSet.Action1_C, ParaSet.Action1_TW, ParaSet.Action1_E)
        CommonPrj.SharedFun.AddComboItem(ComboBox2, ParaSet.DelayType_C, ParaSet.DelayType_TW, ParaSet.DelayType_E)

        Call ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' Setting Checked or SelectedIndex raises the change handlers below when the value
            ' actually changes, so Panel2 and the delay editor visibility follow the loaded
            ' settings.
            CheckBox1.Checked = IIf(IndataConfig(119) = 1, True, False) ' 启动过电流报警
            ComboBox1.SelectedIndex = IndataConfig(121) ' 动作类型
            ComboBox2.SelectedIndex = IndataConfig(122) ' 过电流延时类型
            EditConfig_1.CValue = IndataConfig(120)
            EditConfig_2.CValue = IndataConfig(124)
            EditConfig_3.CValue = IndataConfig(123)
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            IndataConfig(119) = IIf(CheckBox1.Checked, 1, 0) ' 启动过电流报警
            IndataConfig(121) = ComboBox1.SelectedIndex ' 动作类型
            IndataConfig(122) = ComboBox2.SelectedIndex ' 过电流延时类型
            IndataConfig(120) = EditConfig_1.CValue
            IndataConfig(124) = EditConfig_2.CValue
            IndataConfig(123) = EditConfig_3.CValue
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub Linguister()
        ' InitValue(1) picks the caption language: 0 and 2 give the two Chinese scripts, 1 gives
        ' English, and any other value leaves the designer text.
        If InitValue(1) = 0 Then
            CheckBox1.Text = "负载电流设置"
            EditConfig_1.CName = "阈值"
            Label1.Text = "动作类型"
            Label2.Text = "过流延时类型"
            EditConfig_2.CName = "延时倍率"
            EditConfig_3.CName = "延时值"
        ElseIf InitValue(1) = 2 Then
            CheckBox1.Text = "負載電流設置"
            EditConfig_1.CName = "閾值"
            Label1.Text = "動作類型"
            Label2.Text = "過流延時類型"
            EditConfig_2.CName = "延時倍率"
            EditConfig_3.CName = "延時值"
        ElseIf InitValue(1) = 1 Then
            CheckBox1.Text = "Generator current alarm"
            EditConfig_1.CName = "Limit"
            Label1.Text = "Action"
            Label2.Text = "Type"
            EditConfig_2.CName = "Delay multiply"
            EditConfig_3.CName = "Delay"
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        Panel2.Enabled = CheckBox1.Checked
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' Index 0 shows the fixed delay value and any other type shows the multiplier; both values
        ' are still read and written whichever one is hidden.
        If ComboBox2.SelectedIndex = 0 Then
            EditConfig_3.Visible = True
            EditConfig_2.Visible = False
        Else
            EditConfig_3.Visible = False
            EditConfig_2.Visible = True
        End If
    End Sub

    Private Sub EditConfig_1_CValueChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditConfig_1.CValueChange
        ' Shows the limit as a percentage of IndataConfig(117) plus its value in amperes, using
        ' integer division; for example, 120 % of 50 gives 120*50\100 = 60 A.
        EditConfig_1.CView = EditConfig_1.CValue & " % (" & EditConfig_1.CValue * IndataConfig(117) \ 100 & " A)"
    End Sub
End Class
