' Edits two generator voltage shutdown limits, an over-voltage and an under-voltage threshold,
' held as entries 23 and 24 of BigConfig_1000.ConfigList. Loading the form sets the captions for
' the current language and then fills both editors from those entries. Closing the form copies the
' editors back into the list. Whenever the form becomes enabled again, the shared ReadValueFlag
' decides whether the editors are refreshed from the list or the list is updated from the editors.
Imports CommonPrj
Public Class FrmWW_GeneratorVoltage

    Private Sub Frm_Mains_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' Only the change to enabled triggers a sync; becoming disabled does nothing.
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
        Linguister()
        ReadValue()
    End Sub
    Private Sub ReadValue()
        ' If entry 23 throws, entry 24 is skipped, and the error is shown as a notice instead of
        ' propagating.
        Try
            Me.EditConfig_3.CValue = BigConfig_1000.ConfigList(23).IndataValue
            Me.EditConfig_4.CValue = BigConfig_1000.ConfigList(24).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text + " - ReadValue() Error!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
            Return
        End Try
    End Sub
    Private Sub WriteValue()
        Try
            BigConfig_1000.ConfigList(23).IndataValue = Me.EditConfig_3.CValue
            BigConfig_1000.ConfigList(24).IndataValue = Me.EditConfig_4.CValue
        Catch ex As Exception
            MsgBox(Me.Text + " - WriteValue() Error!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "提示")
            Return
        End Try
    End Sub
    Public Sub Linguister()
        ' Any language other than the two Chinese variants falls through to the English captions.
        If Common.Language = Common._Language.SimpleChinese Then
            Me.GroupBox6.Text = "发电过压停机"
            Me.EditConfig_3.CName = "阈值"
            Me.GroupBox1.Text = "发电欠压停机"
            Me.EditConfig_4.CName = "阈值"
        ElseIf Common.Language = Common._Language.TraditionalChinese Then
            Me.GroupBox6.Text = "發電過壓停機"
            Me.EditConfig_3.CName = "閾值"
            Me.GroupBox1.Text = "發電欠壓停機"
            Me.EditConfig_4.CName = "閾值"
        Else
            Me.GroupBox6.Text = "Overvoltage"
            Me.EditConfig_3.CName = "Limit"
            Me.GroupBox1.Text = "Undervoltage"
            Me.EditConfig_4.CName = "Limit"
        End If
    End Sub
End Class
