''' <summary>
''' Edits seven entries of the shared configuration through four numeric editors, a drop-down list
''' and two check boxes: indices 4, 19 and 79 of BigConfig_1000, and indices 41, 50, 51 and 52 of
''' BigConfig_2000. Load fills the drop-down, sets captions for the current language, then copies
''' the stored values into the controls, and closing the form copies them back. When the form
''' becomes enabled, Define_X400.ReadValueFlag picks the direction: True reloads the controls and
''' False saves them. Indices 50 to 52 are also edited by FrmWW_Breakers.
''' </summary>
Public Class Frm_Switch
    Private Sub Frm_Mains_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged

        If Me.Enabled = True Then
            If Define_X400.ReadValueFlag = True Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    Private Sub Frm_Mains_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_Mains_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The items must exist before ReadValue runs, because setting SelectedIndex to a position
        ' the list does not hold throws.
        Call AddComboItem(ComboBox1, ParaSet_X400.ATS_Action_C, ParaSet_X400.ATS_Action_TW, ParaSet_X400.ATS_Action_E)

        Call Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            EditConfig_1.CValue = Define_X400.BigConfig_1000.ConfigList(4).IndataValue
            EditConfig_2.CValue = Define_X400.BigConfig_1000.ConfigList(19).IndataValue
            ' The stored number is used directly as the item position; if it lies outside the
            ' list, the exception jumps to the Catch and the four BigConfig_2000 controls below
            ' keep their previous values.
            ComboBox1.SelectedIndex = Define_X400.BigConfig_1000.ConfigList(79).IndataValue
            EditConfig_3.CValue = Define_X400.BigConfig_2000.ConfigList(41).IndataValue
            EditConfig_4.CValue = Define_X400.BigConfig_2000.ConfigList(52).IndataValue
            CheckBox2.Checked = IIf(Define_X400.BigConfig_2000.ConfigList(50).IndataValue = &H1, True, False)
            CheckBox3.Checked = IIf(Define_X400.BigConfig_2000.ConfigList(51).IndataValue = &H1, True, False)
        Catch ex As Exception
            MsgBox(Me.Text + " - " + "ReadValue()" + " Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            Define_X400.BigConfig_1000.ConfigList(4).IndataValue = EditConfig_1.CValue
            Define_X400.BigConfig_1000.ConfigList(19).IndataValue = EditConfig_2.CValue
            ' The item position is saved as the stored number, so -1 is written when nothing is
            ' selected.
            Define_X400.BigConfig_1000.ConfigList(79).IndataValue = ComboBox1.SelectedIndex
            Define_X400.BigConfig_2000.ConfigList(41).IndataValue = EditConfig_3.CValue
            Define_X400.BigConfig_2000.ConfigList(52).IndataValue = EditConfig_4.CValue
            Define_X400.BigConfig_2000.ConfigList(50).IndataValue = IIf(CheckBox2.Checked = True, &H1, &H0)
            Define_X400.BigConfig_2000.ConfigList(51).IndataValue = IIf(CheckBox3.Checked = True, &H1, &H0)

        Catch ex As Exception
            MsgBox(Me.Text + " - " + "WriteValue()" + " Error!", MsgBoxStyle.Information, "提示")
        End Try

    End Sub
#Region "语言变量"

    Public Sub Linguister()
        ' Simplified and traditional Chinese get their own captions; any other language setting
        ' falls back to English.
        If CommonPrj.Common.Language = CommonPrj.Common._Language.Info_Chinese_S Then
            GroupBox6.Text = "开关"
            Label1.Text = "手动模式ATS动作"
            EditConfig_1.CName = "开关转换延时"
            EditConfig_2.CName = "合闸时间"
            EditConfig_3.CName = "分闸时间"
            EditConfig_4.CName = "ATS检测延时"
            CheckBox2.Text = "分闸检测"
            CheckBox3.Text = "ATS转换失败警告"


        ElseIf CommonPrj.Common.Language = CommonPrj.Common._Language.Info_Chinese_T Then
            GroupBox6.Text = "開關"
            Label1.Text = "手動模式ATS動作"
            EditConfig_1.CName = "開關轉換延時"
            EditConfig_2.CName = "合閘時間"
            EditConfig_3.CName = "分閘時間"
            EditConfig_4.CName = "ATS檢測延時"
            CheckBox2.Text = "分閘檢測"
            CheckBox3.Text = "ATS轉換失敗警告"


        Else
            GroupBox6.Text = "Breakers"
            Label1.Text = "Manual mode ATS"
            EditConfig_1.CName = "Transfer delay"
            EditConfig_2.CName = "Closing time"
            EditConfig_3.CName = "Opening time"
            EditConfig_4.CName = "Check time"
            CheckBox2.Text = "Enable breaker feedback monitoring"
            CheckBox3.Text = "Check fail warning"

        End If
    End Sub
#End Region
End Class
