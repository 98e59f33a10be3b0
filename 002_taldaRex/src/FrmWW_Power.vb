' Edits the overload protection settings, stored as entries 28 to 31 of BigConfig_2000.ConfigList:
' the action chosen in ComboBox2 plus the limit, return and delay values. On load, the combo is
' filled, the captions are localised and the stored values are shown. Closing the form writes the
' values back into the list. When the form is re-enabled, the shared ReadValueFlag decides which
' way the copy goes.
Imports CommonPrj
Public Class FrmWW_Power
    Private Sub Frm_Mains_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled = True Then
            If ReadValueFlag = True Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub
    Private Sub Frm_Mains_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_Mains_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The combo must be filled before ReadValue, because assigning a SelectedIndex beyond the
        ' item count throws and would end in ReadValue's error notice.
        AddComboItem(Me.ComboBox2, Maintenance_Action_C, Maintenance_Action_TW, Maintenance_Action_E)
        Linguister()
        ReadValue()
    End Sub
    Private Sub ReadValue()
        Try
            ' Entry 28 holds the zero-based position of the action item, so a stored 2 selects the
            ' third item added by AddComboItem.
            Me.ComboBox2.SelectedIndex = BigConfig_2000.ConfigList(28).IndataValue
            Me.EditConfig_2.CValue = BigConfig_2000.ConfigList(29).IndataValue
            Me.EditConfig_1.CValue = BigConfig_2000.ConfigList(30).IndataValue
            Me.EditConfig_9.CValue = BigConfig_2000.ConfigList(31).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text + " - ReadValue() Error!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
            Return
        End Try
    End Sub
    Private Sub WriteValue()
        Try
            ' With no item selected, SelectedIndex is -1, and that value is what gets stored.
            BigConfig_2000.ConfigList(28).IndataValue = Me.ComboBox2.SelectedIndex
            BigConfig_2000.ConfigList(29).IndataValue = Me.EditConfig_2.CValue
            BigConfig_2000.ConfigList(30).IndataValue = Me.EditConfig_1.CValue
            BigConfig_2000.ConfigList(31).IndataValue = Me.EditConfig_9.CValue
        Catch ex As Exception
            MsgBox(Me.Text + " - WriteValue() Error!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
            Return
        End Try
    End Sub
    Public Sub Linguister()
        If Common.Language = Common._Language.SimpleChinese Then
            Me.GroupBox1.Text = "过功率保护"
            Me.Label1.Text = "过功率动作"

            Me.EditConfig_2.CName = "过功率阈值"
            Me.EditConfig_1.CName = "过功率返回值"
            Me.EditConfig_9.CName = "过功率延时值"
        ElseIf Common.Language = Common._Language.TraditionalChinese Then
            Me.GroupBox1.Text = "過功率保護"
            Me.Label1.Text = "過功率動作"

            Me.EditConfig_2.CName = "過功率閾值"
            Me.EditConfig_1.CName = "過功率返回值"
            Me.EditConfig_9.CName = "過功率延時值"
        Else
            Me.GroupBox1.Text = "Overload"
            Me.Label1.Text = "Action"

            Me.EditConfig_2.CName = "Limit"
            Me.EditConfig_1.CName = "Return"
            Me.EditConfig_9.CName = "Delay"
        End If
    End Sub

End Class
