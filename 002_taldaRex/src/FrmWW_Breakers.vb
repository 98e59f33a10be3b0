''' <summary>
''' Edits three breaker settings held in BigConfig_2000 entries 50, 51 and 52: a check delay and two
''' on/off options. On load the form applies its captions, then copies the stored values into the
''' controls. Each time the form becomes enabled, ReadValueFlag decides whether values flow from the
''' config into the controls or back, and closing always writes the controls back. Frm_Switch edits
''' the same three entries, so whichever form writes last sets their stored values.
''' </summary>
Public Class FrmWW_Breakers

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
        Call Linguister()

        Call ReadValue()
    End Sub
#End Region

#Region "内部函数"
    Private Sub ReadValue()
        Try
            EditConfig_4.CValue = BigConfig_2000.ConfigList(52).IndataValue
            ' Only a stored value of exactly 1 checks the box; any other number, such as 2, leaves
            ' it unchecked and is later written back as 0.
            CheckBox2.Checked = IIf(BigConfig_2000.ConfigList(50).IndataValue = 1, True, False)
            CheckBox3.Checked = IIf(BigConfig_2000.ConfigList(51).IndataValue = 1, True, False)
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
            Exit Sub
        End Try
    End Sub
    Private Sub WriteValue()
        Try
            BigConfig_2000.ConfigList(52).IndataValue = EditConfig_4.CValue
            ' Check boxes are stored as 1 or 0, matching the = 1 test in ReadValue.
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
        ' English for any other setting.
        If CommonPrj.Common.Language = CommonPrj.Common._Language.Chinese Then
            GroupBox6.Text = "开关"
            EditConfig_4.CName = "ATS检测延时"
            CheckBox2.Text = "分闸检测"
            CheckBox3.Text = "ATS转换失败警告"
            Exit Sub
        ElseIf CommonPrj.Common.Language = CommonPrj.Common._Language.Taiwan Then
            GroupBox6.Text = "開關"
            EditConfig_4.CName = "ATS檢測延時"
            CheckBox2.Text = "分閘檢測"
            CheckBox3.Text = "ATS轉換失敗警告"
            Exit Sub
        Else
            GroupBox6.Text = "Breakers"
            EditConfig_4.CName = "Check time"
            CheckBox2.Text = "Enable breaker feedback monitoring"
            CheckBox3.Text = "Check fail Warning"
            Exit Sub
        End If
    End Sub
End Class
