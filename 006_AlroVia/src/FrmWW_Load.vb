' Lets the user view and edit three load settings kept in IndataConfig slots 116 to 118 through
' three editor controls. On load the labels are set for the chosen language, then the slots are
' copied into the editors. When the form is re-enabled, ReadWriteFlag decides the copy direction.
' Closing writes the editors back.
Imports System.Math
Imports System.Timers
Imports System.IO.Ports
Imports Microsoft.win32

Public Class FrmWW_Load

    Private Sub FrmWW_Load_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Enabled Then
            ' True reloads the editors from IndataConfig; false stores the editor values into it.
            If ReadWriteFlag Then ReadValue() Else WriteValue()
        End If
    End Sub

    Private Sub FrmWW_Load_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        WriteValue()
    End Sub

    Private Sub FrmWW_Load_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Labels are set before any values are shown.
        Linguister() : ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            EditConfig_1.CValue = IndataConfig(116)
            EditConfig_2.CValue = IndataConfig(117)
            EditConfig_3.CValue = IndataConfig(118)
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Private Sub WriteValue()
        Try
            ' CUShort throws on non-numeric input or values outside 0 to 65535. Any slot stored
            ' before the failing one keeps its new value.
            IndataConfig(116) = CUShort(EditConfig_1.CValue)
            IndataConfig(117) = CUShort(EditConfig_2.CValue)
            IndataConfig(118) = CUShort(EditConfig_3.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub Linguister()
        ' 0 selects simplified Chinese, 2 traditional Chinese and 1 English. Any other value
        ' leaves the designer labels as they are.
        If InitValue(1) = 0 Then
            GroupBox1.Text = "负载选项"
            EditConfig_1.CName = "电流互感器变比"
            EditConfig_2.CName = "额定满载电流"
            EditConfig_3.CName = "额定功率"
        ElseIf InitValue(1) = 2 Then
            GroupBox1.Text = "負載選項"
            EditConfig_1.CName = "電流互感器變比"
            EditConfig_2.CName = "額定滿載電流"
            EditConfig_3.CName = "額定功率"
        ElseIf InitValue(1) = 1 Then
            GroupBox1.Text = "Load"
            EditConfig_1.CName = "Load CT primary rated current"
            EditConfig_2.CName = "Load rated current"
            EditConfig_3.CName = "Load rated active power"
        End If
    End Sub
End Class
