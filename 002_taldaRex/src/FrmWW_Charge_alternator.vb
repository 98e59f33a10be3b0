' Keeps one editor, EditConfig_5, in step with entry 39 of the shared BigConfig_1000.ConfigList.
' It follows the same lifecycle as the battery voltage form: localized labels and a read on load,
' and a write on close. When the form is re-enabled, it reads or writes depending on
' ReadValueFlag.
Imports CommonPrj

Public Class FrmWW_Charge_alternator
    Private Sub Frm_Engine_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled = True Then
            If ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    Private Sub Frm_Engine_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_Engine_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            With EditConfig_5
                .CValue = BigConfig_1000.ConfigList(39).IndataValue
            End With
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' CUShort rounds fractions to even, so 3.5 becomes 4 and 2.5 becomes 2. It throws for
            ' non-numeric values or anything outside 0–65535. In that case only an information box
            ' appears, and entry 39 keeps its previous value.
            BigConfig_1000.ConfigList(39).IndataValue = CUShort(EditConfig_5.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Public Sub Linguister()

        If Common.Language = Common._Language.ChineseSimplified Then
            Me.GroupBox1.Text = "充电失败电压差"
            Me.EditConfig_5.CName = "充电失败电压差"
        ElseIf Common.Language = Common._Language.ChineseTraditional Then
            Me.GroupBox1.Text = "充電失敗電壓差"
            Me.EditConfig_5.CName = "充電失敗電壓差"
        Else
            Me.GroupBox1.Text = "Charge alternator (D+)"
            Me.EditConfig_5.CName = "Charge alternator fail"
        End If
    End Sub



End Class
