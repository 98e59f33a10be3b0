''' <summary>
''' Edits three entries of the shared BigConfig_2000 list through one numeric editor and two check
''' boxes: a numeric value at index 52 and two on/off flags at indices 50 and 51. Load sets the
''' captions, then copies the stored values into the controls, and closing the form copies them
''' back. Each time the form becomes enabled, Define_X400.ReadValueFlag decides the direction: True
''' reloads the controls from the list and False saves the controls into it. Frm_Switch reads and
''' writes these same three entries, so whichever form saves last sets them.
''' </summary>
Public Class FrmWW_Breakers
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

        Call Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            EditConfig_4.CValue = Define_X400.BigConfig_2000.ConfigList(52).IndataValue
            ' Only a stored 1 ticks the box; any other value, say 2, leaves it clear, and the next
            ' WriteValue then stores 0 in that entry.
            CheckBox2.Checked = IIf(Define_X400.BigConfig_2000.ConfigList(50).IndataValue = &H1, True, False)
            CheckBox3.Checked = IIf(Define_X400.BigConfig_2000.ConfigList(51).IndataValue = &H1, True, False)
        Catch ex As Exception
            MsgBox(Me.Text + " - " + "ReadValue()" + " Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        ' An exception stops the remaining assignments, keeps any made before it, and shows the
        ' form title with the method name.
        Try
            Define_X400.BigConfig_2000.ConfigList(52).IndataValue = EditConfig_4.CValue
            Define_X400.BigConfig_2000.ConfigList(50).IndataValue = IIf(CheckBox2.Checked = True, &H1, &H0)
            Define_X400.BigConfig_2000.ConfigList(51).IndataValue = IIf(CheckBox3.Checked = True, &H1, &H0)

        Catch ex As Exception
            MsgBox(Me.Text + " - " + "WriteValue()" + " Error!", MsgBoxStyle.Information, "提示")
        End Try

    End Sub
#Region "语言变量"

    Public Sub Linguister()
        If CommonPrj.Common.Language = CommonPrj.Common._Language.Info_Chinese_S Then
            GroupBox6.Text = "开关"
            EditConfig_4.CName = "ATS检测延时"
            CheckBox2.Text = "分闸检测"
            CheckBox3.Text = "ATS转换失败警告"


        ElseIf CommonPrj.Common.Language = CommonPrj.Common._Language.Info_Chinese_T Then
            GroupBox6.Text = "開關"
            EditConfig_4.CName = "ATS檢測延時"
            CheckBox2.Text = "分閘檢測"
            CheckBox3.Text = "ATS轉換失敗警告"


        Else
            GroupBox6.Text = "Breakers"
            EditConfig_4.CName = "Check time"
            CheckBox2.Text = "Enable breaker feedback monitoring"
            CheckBox3.Text = "Check fail warning"

        End If
    End Sub
#End Region
End Class
