' Binds the controls on this form to fixed slots of IndataConfig: 924, 928, 925, 926, 115 and 114.
' Load sets the captions, fills the combo and reads the slots into the controls. Each time the
' form is re-enabled, ReadWriteFlag picks the direction, and closing always writes back.
Imports CommonPrj.SharedFun

Public Class FrmWW_Miscellaneous

#Region "窗体事件"
    ''' <summary>
    ''' Only the enabling edge matters. True reloads the controls from IndataConfig, and false
    ''' pushes their values into it.
    ''' </summary>
    Private Sub FrmWW_Miscellaneous_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.EnabledChanged
        If Me.Enabled = True Then
            If ReadWriteFlag = True Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Copies the control values back so that edits made since the last sync are kept in
    ''' IndataConfig.
    ''' </summary>
    Private Sub FrmWW_Miscellaneous_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        WriteValue()
    End Sub

    Private Sub FrmWW_Miscellaneous_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ' The combo must have its items before ReadValue sets SelectedIndex from slot 928, or an
        ' out-of-range index throws.
        AddComboItem(ComboBox1, Action1_C, Action1_TW, Action1_E)
        ReadValue()
    End Sub
#End Region

#Region "私有过程"
    '读值
    Private Sub ReadValue()
        ' A flag slot equal to 1 checks its box, and any other value clears it. An exception stops
        ' the remaining assignments, keeps the earlier ones and shows a message.
        Try
            CheckBox1.Checked = IIf(IndataConfig(924) = 1, True, False)
            ComboBox1.SelectedIndex = IndataConfig(928)
            EditConfig_1.CValue = IndataConfig(925)
            EditConfig_2.CValue = IndataConfig(926)
            CheckBox2.Checked = IIf(IndataConfig(115) = 1, True, False)
            CheckBox3.Checked = IIf(IndataConfig(114) = 1, True, False)
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    '写值
    Private Sub WriteValue()
        Try
            IndataConfig(924) = IIf(CheckBox1.Checked, 1, 0)
            ' Nothing selected (-1) leaves slot 928 as it is.
            If ComboBox1.SelectedIndex >= 0 Then IndataConfig(928) = ComboBox1.SelectedIndex
            IndataConfig(925) = EditConfig_1.CValue
            IndataConfig(926) = EditConfig_2.CValue

            IndataConfig(115) = IIf(CheckBox2.Checked, 1, 0)
            IndataConfig(114) = IIf(CheckBox3.Checked, 1, 0)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    '本地化
    Private Sub Linguister()
        ' InitValue(1) picks the caption language: 0 simplified Chinese, 2 traditional Chinese, 1
        ' English. Any other value leaves the designer text.
        If InitValue(1) = 0 Then
            GroupBox1.Text = "发电选项设置"
            CheckBox1.Text = "接地故障保护"
            Label1.Text = "动作类型"
            EditConfig_1.CName = "阈值"
            EditConfig_2.CName = "延时倍率"
            CheckBox2.Text = "逆相序检测"
            CheckBox3.Text = "缺相检测"
        ElseIf InitValue(1) = 2 Then
            GroupBox1.Text = "發電選項設置"
            CheckBox1.Text = "接地故障保護"
            Label1.Text = "動作類型"
            EditConfig_1.CName = "閾值"
            EditConfig_2.CName = "延時倍率"
            CheckBox2.Text = "逆相序檢測"
            CheckBox3.Text = "缺相檢測"
        ElseIf InitValue(1) = 1 Then
            GroupBox1.Text = "Miscellaneous"
            CheckBox1.Text = "Ground fault"
            Label1.Text = "Action"
            EditConfig_1.CName = "Limit"
            EditConfig_2.CName = "Delay multiplier"
            CheckBox2.Text = "Enable generator phase rotation fail"
            CheckBox3.Text = "Enable generator voltage asymmetry"
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' This also fires when ReadValue sets CheckBox1, so Panel2 follows the stored flag.
        Panel2.Enabled = CheckBox1.Checked
    End Sub

    Private Sub EditConfig_1_CValueChange(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditConfig_1.CValueChange
        ' Shows the percent together with the amps it gives of IndataConfig(117), using integer
        ' division. For example, 30 and 500 give "30 % (150 A)".
        EditConfig_1.CView = CStr(EditConfig_1.CValue) & " %" & " (" & CStr(EditConfig_1.CValue * CLng(IndataConfig(117)) \ 100&) & " A" & ")"
    End Sub
#End Region

End Class
