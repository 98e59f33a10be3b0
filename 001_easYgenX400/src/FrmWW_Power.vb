''' <summary>
''' Edits over-power protection settings held in entries 28 to 31 of the shared
''' BigConfig_2000.ConfigList, using a combo box for the action and three numeric editors for limit,
''' return and delay. On load the combo is filled, captions are set for the current language, and
''' the stored values are copied into the controls. Closing the form copies the controls back into
''' the list. Whenever the form becomes enabled again, ReadValueFlag decides which way values flow:
''' reload from the list, or store the controls into it.
''' </summary>
Public Class FrmWW_Power
    Private Sub Frm_Mains_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled = True Then
            If ReadValueFlag = True Then ReadValue() Else WriteValue()
        End If
    End Sub

#Region "Form LOAD"
    Private Sub Frm_Mains_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub



    Private Sub Frm_Mains_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The items must exist before ReadValue runs, because it sets SelectedIndex directly from
        ' the stored value.
        AddComboItem(ComboBox2, ParaSet_X400.Maintenance_Action_C, ParaSet_X400.Maintenance_Action_TW, ParaSet_X400.Maintenance_Action_E)
        Linguister()
        ReadValue()
    End Sub
#End Region

#Region "ReadValue"
    Private Sub ReadValue()
        Try
            ' The stored value is used as the item index, so a value outside the item range
            ' throws, and the catch then leaves the remaining editors unread.
            ComboBox2.SelectedIndex = BigConfig_2000.ConfigList(28).IndataValue
            EditConfig_2.CValue = CLng(BigConfig_2000.ConfigList(29).IndataValue)

            EditConfig_1.CValue = CLng(BigConfig_2000.ConfigList(30).IndataValue)
            EditConfig_9.CValue = CLng(BigConfig_2000.ConfigList(31).IndataValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            BigConfig_2000.ConfigList(28).IndataValue = ComboBox2.SelectedIndex
            ' CUShort throws on a negative value or one above 65535, so earlier entries are
            ' already written while later ones keep their old values.
            BigConfig_2000.ConfigList(29).IndataValue = CUShort(EditConfig_2.CValue)

            BigConfig_2000.ConfigList(30).IndataValue = CUShort(EditConfig_1.CValue)
            BigConfig_2000.ConfigList(31).IndataValue = CUShort(EditConfig_9.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
#End Region

#Region "Linguister"
    Public Sub Linguister()
        ' Simplified and Traditional Chinese each get their own captions, and any other language
        ' falls back to English.
        If CommonPrj.Common.Language = CommonPrj.Common._Language.Language_C Then
            GroupBox1.Text = "过功率保护"
            Label1.Text = "过功率动作"
            EditConfig_2.CName = "过功率阈值"
            EditConfig_1.CName = "过功率返回值"
            EditConfig_9.CName = "过功率延时值"
        ElseIf CommonPrj.Common.Language = CommonPrj.Common._Language.Language_TW Then
            GroupBox1.Text = "過功率保護"
            Label1.Text = "過功率動作"
            EditConfig_2.CName = "過功率閾值"
            EditConfig_1.CName = "過功率返回值"
            EditConfig_9.CName = "過功率延時值"
        Else
            GroupBox1.Text = "Overload"
            Label1.Text = "Action"
            EditConfig_2.CName = "Limit"
            EditConfig_1.CName = "Return"
            EditConfig_9.CName = "Delay"
        End If
    End Sub
#End Region

End Class
