''' <summary>
''' Keeps a breaker-settings form in step with shared parameter lists in Define_X400. Load sets up
''' the layout, fills the combo box, applies the language text and then reads the stored values into
''' the controls. When the form is re-enabled, ReadValueFlag picks the direction: reload from the
''' lists or write the controls back. Closing always writes back. ReadValue and WriteValue map the
''' same five list entries in opposite directions.
''' </summary>
Public Class FrmWW_Configure_breakers
    ' EnabledChanged事件1000
    Private Sub Frm_Mains_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Only the change to enabled acts; disabling the form does nothing.
        If Me.Enabled Then
            ' 从设备中读取参数1000
            If Define_X400.ReadValueFlag Then
                ReadValue()
            Else '不从设备中读取
                WriteValue()
            End If
        End If
    End Sub
    ' FormClosed事件
    Private Sub Frm_Mains_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        WriteValue()
    End Sub
    ' Load事件
    Private Sub Frm_Mains_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' 没有开关转换延时
        If CommonPrj.Common.ContrConfigName = "easYgen-400" Then
            ' This model has no transfer delay, so its edit and the checkbox are hidden.
            EditConfig_1.Visible = False
            CheckBox3.Visible = False

            GroupBox6.Height = 130
            ' Each remaining edit moves up one slot; EditConfig_3 goes first so it takes
            ' EditConfig_2's old position before EditConfig_2 moves.
            EditConfig_3.Top = EditConfig_2.Top
            EditConfig_2.Top = EditConfig_1.Top
        End If


        ' Items must exist before ReadValue sets SelectedIndex, and their order sets the stored
        ' codes 0, 1, 2.
        AddComboItem(Me.ComboBox1, ParaSet_X400.ATS_Action_C, ParaSet_X400.ATS_Action_TW, ParaSet_X400.ATS_Action_E)

        Linguister()

        ReadValue()
    End Sub
    ' 读数值 
    Private Sub ReadValue()
        Try
            ' The stored value is used directly as the item index, so a value outside 0–2 throws;
            ' the catch then skips every assignment after it.
            Me.ComboBox1.SelectedIndex = CInt(Define_X400.BigConfig_1000.ConfigList(79).IndataValue)

            EditConfig_1.CValue = Define_X400.BigConfig_1000.ConfigList(4).IndataValue

            EditConfig_2.CValue = Define_X400.BigConfig_1000.ConfigList(19).IndataValue

            EditConfig_3.CValue = Define_X400.BigConfig_2000.ConfigList(41).IndataValue

            ' Only a stored 1 checks the box; any other value clears it.
            CheckBox3.Checked = IIf(Define_X400.BigConfig_2000.ConfigList(53).IndataValue = 1, True, False)

        Catch ex As Exception
            MsgBox(Me.Text + " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    ' 写数值
    Private Sub WriteValue()
        Try
            ' An exception on any line leaves the entries after it unwritten.
            Define_X400.BigConfig_1000.ConfigList(79).IndataValue = CType(Me.ComboBox1.SelectedIndex, UInt16)
            Define_X400.BigConfig_1000.ConfigList(4).IndataValue = EditConfig_1.CValue
            Define_X400.BigConfig_1000.ConfigList(19).IndataValue = EditConfig_2.CValue

            Define_X400.BigConfig_2000.ConfigList(41).IndataValue = EditConfig_3.CValue
            Define_X400.BigConfig_2000.ConfigList(53).IndataValue = IIf(CheckBox3.Checked, 1, 0)

        Catch ex As Exception
            MsgBox(Me.Text + " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    ' 语言Linguister
    Public Sub Linguister()
        ' Any language other than the two Chinese variants gets English text.
        If CommonPrj.Common.Language = CommonPrj.Common._Language.CHINESE_ Then
            Me.GroupBox6.Text = "开关设置"
            Me.Label1.Text = "手动模式ATS动作"

            EditConfig_1.CName = "开关转换延时"
            EditConfig_2.CName = "合闸时间"
            EditConfig_3.CName = "分闸时间"
            CheckBox3.Text = "市电失败立即跳闸"

        ElseIf CommonPrj.Common.Language = CommonPrj.Common._Language.CHINESE_T Then
            Me.GroupBox6.Text = "開關設置"
            Me.Label1.Text = "手動模式ATS動作"

            EditConfig_1.CName = "開關轉換延時"
            EditConfig_2.CName = "合閘時間"
            EditConfig_3.CName = "分閘時間"
            CheckBox3.Text = "市電失敗立即跳閘"

        Else
            Me.GroupBox6.Text = "Configure breakers"
            Me.Label1.Text = "Manual mode ATS"

            EditConfig_1.CName = "Transfer time GCB<->MCB"
            EditConfig_2.CName = "Closing time"
            EditConfig_3.CName = "Opening time"
            CheckBox3.Text = "Immediately open MCB"

        End If
    End Sub

End Class
