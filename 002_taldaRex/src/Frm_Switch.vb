''' <summary>
''' Edits switch timing and breaker settings kept in two stores: entries 4, 19 and 79 of
''' BigConfig_1000, and entries 41, 50, 51 and 52 of BigConfig_2000. On load the form fills the
''' action combo box, applies its captions, then reads the stored values into the controls. Each
''' time the form becomes enabled, ReadValueFlag picks the direction of copying, and closing writes
''' the controls back. Entries 50 to 52 are the same ones FrmWW_Breakers edits, so both forms must
''' read and write them the same way.
''' </summary>
Public Class Frm_Switch

#Region "控件事件"
    Private Sub Frm_Mains_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled = True Then
            If ReadValueFlag = True Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub
    Private Sub Frm_Mains_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_Mains_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The combo box must hold its items before ReadValue sets SelectedIndex, or a stored index
        ' would be out of range and the read would fail.
        Call AddComboItem(ComboBox1, ParaSet_X600.ATS_Action_C, ParaSet_X600.ATS_Action_TW, ParaSet_X600.ATS_Action_E)

        Call Linguister()

        Call ReadValue()
    End Sub
#End Region

#Region "内部函数"
    Private Sub ReadValue()
        Try
            EditConfig_1.CValue = BigConfig_1000.ConfigList(4).IndataValue

            EditConfig_2.CValue = BigConfig_1000.ConfigList(19).IndataValue

            ' The stored number is used directly as a list position: a value of 2 selects the
            ' third item, and a value past the last item throws, which stops the read here.
            ComboBox1.SelectedIndex = BigConfig_1000.ConfigList(79).IndataValue

            EditConfig_3.CValue = BigConfig_2000.ConfigList(41).IndataValue
            EditConfig_4.CValue = BigConfig_2000.ConfigList(52).IndataValue
            CheckBox2.Checked = IIf(BigConfig_2000.ConfigList(50).IndataValue = 1, True, False)
            CheckBox3.Checked = IIf(BigConfig_2000.ConfigList(51).IndataValue = 1, True, False)
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End Try
    End Sub
    Private Sub WriteValue()
        Try
            BigConfig_1000.ConfigList(4).IndataValue = EditConfig_1.CValue
            BigConfig_1000.ConfigList(19).IndataValue = EditConfig_2.CValue
            ' SelectedIndex is -1 when no item is chosen, and that -1 is stored unchanged.
            BigConfig_1000.ConfigList(79).IndataValue = ComboBox1.SelectedIndex

            BigConfig_2000.ConfigList(41).IndataValue = EditConfig_3.CValue
            BigConfig_2000.ConfigList(52).IndataValue = EditConfig_4.CValue
            ' Check boxes become 1 or 0, the form ReadValue expects when it tests for 1.
            BigConfig_2000.ConfigList(50).IndataValue = IIf(CheckBox2.Checked, 1, 0)
            BigConfig_2000.ConfigList(51).IndataValue = IIf(CheckBox3.Checked, 1, 0)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End Try
    End Sub
#End Region

    '多语言
    Public Sub Linguister()
        ' Captions follow the current language: Simplified Chinese, Traditional for Taiwan, and
        ' English otherwise. CName sets the label shown on each EditConfig field.
        If CommonPrj.Common.Language = CommonPrj.Common._Language.Chinese Then
            GroupBox6.Text = "开关"
            Label1.Text = "手动模式ATS动作"
            EditConfig_1.CName = "开关转换延时"
            EditConfig_2.CName = "合闸时间"
            EditConfig_3.CName = "分闸时间"
            EditConfig_4.CName = "ATS检测延时"
            CheckBox2.Text = "分闸检测"
            CheckBox3.Text = "ATS转换失败警告"
            Exit Sub
        ElseIf CommonPrj.Common.Language = CommonPrj.Common._Language.Taiwan Then
            GroupBox6.Text = "開關"
            Label1.Text = "手動模式ATS動作"
            EditConfig_1.CName = "開關轉換延時"
            EditConfig_2.CName = "合閘時間"
            EditConfig_3.CName = "分閘時間"
            EditConfig_4.CName = "ATS檢測延時"
            CheckBox2.Text = "分閘檢測"
            CheckBox3.Text = "ATS轉換失敗警告"
            Exit Sub
        Else
            GroupBox6.Text = "Breakers"
            Label1.Text = "Manual mode ATS"
            EditConfig_1.CName = "Transfer delay"
            EditConfig_2.CName = "Closing time"
            EditConfig_3.CName = "Opening time"
            EditConfig_4.CName = "Check time"
            CheckBox2.Text = "Enable breaker feedback monitoring"
            CheckBox3.Text = "Check fail Warning"
            Exit Sub
        End If
    End Sub
End Class
