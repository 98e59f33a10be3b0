''' <summary>
''' Edits five discrete inputs, each with a function, an operation type and a delay kept in
''' BigConfig_1000. Load fills the ten lists, with the function lists chosen by ContrConfigName,
''' then sets the captions and reads the stored values. Closing the form, or re-enabling it with
''' ReadValueFlag off, writes them back. Input k uses entry 58 + 2(k - 1) for its function, 34 + (k
''' - 1) for its operation and 59 + 2(k - 1) for its delay.
''' </summary>
Public Class FrmWW_Input
    Private Sub Frm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' On re-enable ReadValueFlag picks the direction: reload from the tables or store into them.
        If Me.Enabled Then
            If ReadValueFlag Then ReadValue() Else WriteValue()
        End If
    End Sub

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The odd-numbered combos hold the function and take one of two lists depending on the
        ' model name in ContrConfigName; the stored value is an index into whichever list is
        ' loaded.
        If ContrConfigName = "easYgen-1600" Then
            AddComboItem(ComboBox1, Input_20_C, Input_20_TW, Input_20_E)
        Else
            AddComboItem(ComboBox1, Input_10_C, Input_10_TW, Input_10_E)
        End If
        ' The even-numbered combos hold the operation type and always get the InputAv list.
        AddComboItem(ComboBox2, InputAv_C, InputAv_TW, InputAv_E)
        ' The same model test is repeated for each function combo, so all five get the same list.
        If ContrConfigName = "easYgen-1600" Then
            AddComboItem(ComboBox3, Input_20_C, Input_20_TW, Input_20_E)
        Else
            AddComboItem(ComboBox3, Input_10_C, Input_10_TW, Input_10_E)
        End If
        AddComboItem(ComboBox4, InputAv_C, InputAv_TW, InputAv_E)
        If ContrConfigName = "easYgen-1600" Then
            AddComboItem(ComboBox5, Input_20_C, Input_20_TW, Input_20_E)
        Else
            AddComboItem(ComboBox5, Input_10_C, Input_10_TW, Input_10_E)
        End If
        AddComboItem(ComboBox6, InputAv_C, InputAv_TW, InputAv_E)
        If ContrConfigName = "easYgen-1600" Then
            AddComboItem(ComboBox7, Input_20_C, Input_20_TW, Input_20_E)
        Else
            AddComboItem(ComboBox7, Input_10_C, Input_10_TW, Input_10_E)
        End If
        AddComboItem(ComboBox8, InputAv_C, InputAv_TW, InputAv_E)
        If ContrConfigName = "easYgen-1600" Then
            AddComboItem(ComboBox9, Input_20_C, Input_20_TW, Input_20_E)
        Else
            AddComboItem(ComboBox9, Input_10_C, Input_10_TW, Input_10_E)
        End If
        AddComboItem(ComboBox10, InputAv_C, InputAv_TW, InputAv_E)
        ' Every list is filled before ReadValue, because a stored index past a list's item count
        ' throws.
        Linguister()
        ReadValue()
    End Sub

    ''' <summary>
    ''' One Try covers all fifteen assignments, so the first failure stops the rest and leaves the
    ''' earlier controls already set.
    ''' </summary>
    Private Sub ReadValue()
        Try
            ' For example, input 3 reads its function from entry 62 into ComboBox5, its operation
            ' from 36 into ComboBox6 and its delay from 63 into EditConfig_3.
            ComboBox1.SelectedIndex = BigConfig_1000.ConfigList(58).IndataValue
            ' Operation entries run 34 to 38 in their own block, while function and delay entries
            ' alternate from 58 to 67.
            ComboBox2.SelectedIndex = BigConfig_1000.ConfigList(34).IndataValue
            EditConfig_1.CValue = BigConfig_1000.ConfigList(59).IndataValue
            ComboBox3.SelectedIndex = BigConfig_1000.ConfigList(60).IndataValue
            ComboBox4.SelectedIndex = BigConfig_1000.ConfigList(35).IndataValue
            EditConfig_2.CValue = BigConfig_1000.ConfigList(61).IndataValue
            ComboBox5.SelectedIndex = BigConfig_1000.ConfigList(62).IndataValue
            ComboBox6.SelectedIndex = BigConfig_1000.ConfigList(36).IndataValue
            EditConfig_3.CValue = BigConfig_1000.ConfigList(63).IndataValue
            ComboBox7.SelectedIndex = BigConfig_1000.ConfigList(64).IndataValue
            ComboBox8.SelectedIndex = BigConfig_1000.ConfigList(37).IndataValue
            EditConfig_4.CValue = BigConfig_1000.ConfigList(65).IndataValue
            ComboBox9.SelectedIndex = BigConfig_1000.ConfigList(66).IndataValue
            ComboBox10.SelectedIndex = BigConfig_1000.ConfigList(38).IndataValue
            EditConfig_5.CValue = BigConfig_1000.ConfigList(67).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' The write order matches ReadValue; an unselected combo (-1) or an out-of-range delay
            ' makes CUShort throw and leaves that entry and every entry after it unchanged.
            BigConfig_1000.ConfigList(58).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_1000.ConfigList(34).IndataValue = CUShort(ComboBox2.SelectedIndex)
            BigConfig_1000.ConfigList(59).IndataValue = CUShort(EditConfig_1.CValue)
            BigConfig_1000.ConfigList(60).IndataValue = CUShort(ComboBox3.SelectedIndex)
            BigConfig_1000.ConfigList(35).IndataValue = CUShort(ComboBox4.SelectedIndex)
            BigConfig_1000.ConfigList(61).IndataValue = CUShort(EditConfig_2.CValue)
            BigConfig_1000.ConfigList(62).IndataValue = CUShort(ComboBox5.SelectedIndex)
            BigConfig_1000.ConfigList(36).IndataValue = CUShort(ComboBox6.SelectedIndex)
            BigConfig_1000.ConfigList(63).IndataValue = CUShort(EditConfig_3.CValue)
            BigConfig_1000.ConfigList(64).IndataValue = CUShort(ComboBox7.SelectedIndex)
            BigConfig_1000.ConfigList(37).IndataValue = CUShort(ComboBox8.SelectedIndex)
            BigConfig_1000.ConfigList(65).IndataValue = CUShort(EditConfig_4.CValue)
            BigConfig_1000.ConfigList(66).IndataValue = CUShort(ComboBox9.SelectedIndex)
            BigConfig_1000.ConfigList(38).IndataValue = CUShort(ComboBox10.SelectedIndex)
            BigConfig_1000.ConfigList(67).IndataValue = CUShort(EditConfig_5.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Public Sub Linguister()
        ' Captions for input k go to GroupBoxk, Label 2k - 1, Label 2k and EditConfig_k, matching
        ' the controls ReadValue fills for that input.
        GroupBox1.Text = GetLanString("开关量输入口1", "開關量輸入口1", "Discrete input 1")
        Label1.Text = GetLanString("输入口1设置", "輸入口1設置", "Input 1 set")
        Label2.Text = GetLanString("输入口1有效类型", "輸入口1有效類型", "Input 1 operation")
        EditConfig_1.CName = GetLanString("输入口1输入延时", "輸入口1輸入延時", "Input 1 delay")
        GroupBox2.Text = GetLanString("开关量输入口2", "開關量輸入口2", "Discrete input 2")
        Label3.Text = GetLanString("输入口2设置", "輸入口2設置", "Input 2 set")
        Label4.Text = GetLanString("输入口2有效类型", "輸入口2有效類型", "Input 2 operation")
        EditConfig_2.CName = GetLanString("输入口2输入延时", "輸入口2輸入延時", "Input 2 delay")
        GroupBox3.Text = GetLanString("开关量输入口3", "開關量輸入口3", "Discrete input 3")
        Label5.Text = GetLanString("输入口3设置", "輸入口3設置", "Input 3 set")
        Label6.Text = GetLanString("输入口3有效类型", "輸入口3有效類型", "Input 3 operation")
        EditConfig_3.CName = GetLanString("输入口3输入延时", "輸入口3輸入延時", "Input 3 delay")
        GroupBox4.Text = GetLanString("开关量输入口4", "開關量輸入口4", "Discrete input 4")
        Label7.Text = GetLanString("输入口4设置", "輸入口4設置", "Input 4 set")
        Label8.Text = GetLanString("输入口4有效类型", "輸入口4有效類型", "Input 4 operation")
        EditConfig_4.CName = GetLanString("输入口4输入延时", "輸入口4輸入延時", "Input 4 delay")
        GroupBox5.Text = GetLanString("开关量输入口5", "開關量輸入口5", "Discrete input 5")
        Label9.Text = GetLanString("输入口5设置", "輸入口5設置", "Input 5 set")
        Label10.Text = GetLanString("输入口5有效类型", "輸入口5有效類型", "Input 5 operation")
        EditConfig_5.CName = GetLanString("输入口5输入延时", "輸入口5輸入延時", "Input 5 delay")
    End Sub
End Class
