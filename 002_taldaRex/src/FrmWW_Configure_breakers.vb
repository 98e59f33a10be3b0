' Edits circuit-breaker settings held in the shared Define_X600 config lists. On load it adjusts
' the layout for one controller model, fills the combo box, sets captions for the current
' language, and copies config values into the controls. Each time the form becomes enabled, the
' shared ReadValueFlag decides whether to reload the controls or store them back. Closing always
' stores them back. ReadValue and WriteValue map the same five config entries in opposite
' directions.
Imports CommonPrj.Common
Public Class FrmWW_Configure_breakers

    ''' <summary>
    ''' A True flag refreshes the controls from the config lists; any other value saves the current
    ''' control values into them.
    ''' </summary>
    Private Sub Frm_Mains_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Enabled Then
            If Define_X600.ReadValueFlag = True Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub
    Private Sub Frm_Mains_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_Mains_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For this model the first editor and the checkbox are hidden and the other two editors
        ' move up one slot. EditConfig_3 takes EditConfig_2's position before EditConfig_2 moves,
        ' so these two assignments must stay in this order.
        If ContrConfigName = "easYgen-600" Then
            Me.EditConfig_1.Visible = False
            Me.CheckBox3.Visible = False
            Me.GroupBox6.Height = 130
            Me.EditConfig_3.Top = Me.EditConfig_2.Top
            Me.EditConfig_2.Top = Me.EditConfig_1.Top
        End If
        ' Items must exist before ReadValue runs, because the stored value is applied directly as
        ' SelectedIndex.
        AddComboItem(ComboBox1, ParaSet_X600.ATS_Action_C, ParaSet_X600.ATS_Action_TW, ParaSet_X600.ATS_Action_E)

        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' If any assignment fails, such as an index outside the combo items, the rest are
            ' skipped and only a message is shown.
            ComboBox1.SelectedIndex = Define_X600.BigConfig_1000.ConfigList(79).IndataValue
            EditConfig_1.CValue = Define_X600.BigConfig_1000.ConfigList(4).IndataValue
            EditConfig_2.CValue = Define_X600.BigConfig_1000.ConfigList(19).IndataValue
            EditConfig_3.CValue = Define_X600.BigConfig_2000.ConfigList(41).IndataValue
            ' Only a stored 1 checks the box; any other value leaves it unchecked.
            CheckBox3.Checked = IIf(Define_X600.BigConfig_2000.ConfigList(53).IndataValue = 1, True, False)
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Private Sub WriteValue()
        Try
            Define_X600.BigConfig_1000.ConfigList(79).IndataValue = ComboBox1.SelectedIndex   '手动模式ATS动作
            Define_X600.BigConfig_1000.ConfigList(4).IndataValue = EditConfig_1.CValue        '开关转换延时
            Define_X600.BigConfig_1000.ConfigList(19).IndataValue = EditConfig_2.CValue       '合闸时间
            Define_X600.BigConfig_2000.ConfigList(41).IndataValue = EditConfig_3.CValue       '分闸时间
            ' Stored as 1 or 0, which is how ReadValue reads it back.
            Define_X600.BigConfig_2000.ConfigList(53).IndataValue = IIf(CheckBox3.Checked = True, 1, 0) '立即跳闸
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Public Sub Linguister()
        ' Any language other than the two Chinese options gets English captions.
        If Language = _Language.CH Then  '中文
            GroupBox6.Text = "开关设置"
            Label1.Text = "手动模式ATS动作"
            EditConfig_1.CName = "开关转换延时"
            EditConfig_2.CName = "合闸时间"
            EditConfig_3.CName = "分闸时间"
            CheckBox3.Text = "市电失败立即跳闸"

        ElseIf Language = _Language.CHT Then
            GroupBox6.Text = "開關設置"
            Label1.Text = "手動模式ATS動作"
            EditConfig_1.CName = "開關轉換延時"
            EditConfig_2.CName = "合閘時間"
            EditConfig_3.CName = "分閘時間"
            CheckBox3.Text = "市電失敗立即跳閘"

        Else
            GroupBox6.Text = "Configure breakers"
            Label1.Text = "Manual mode ATS"
            EditConfig_1.CName = "Transfer time GCB<->MCB"  '开关转换延时
            EditConfig_2.CName = "Closing time"            '合闸时间
            EditConfig_3.CName = "Opening time"            '分闸时间
            CheckBox3.Text = "Immediately open MCB"     '立即跳闸

        End If
    End Sub

End Class
