' Binds three entries of the shared IndataConfig array (indices 138 to 140) to one numeric editor
' and two check boxes. ReadValue copies the array into the controls and WriteValue copies them
' back. Loading sets captions and then reads, closing writes, and re-enabling reads or writes
' depending on ReadWriteFlag.
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32

Public Class FrmWW_Breakers

    ''' <summary>
    ''' Acts only when the form becomes enabled, so disabling it never moves data. A true
    ''' ReadWriteFlag refreshes the controls from the array, and false saves them into it.
    ''' </summary>
    Private Sub FrmWW_Breakers_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled = True Then
            If ReadWriteFlag = True Then
                Call ReadValue()
            Else
                Call WriteValue()
            End If
        End If
    End Sub

    Private Sub FrmWW_Breakers_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call WriteValue()
    End Sub

    Private Sub FrmWW_Breakers_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call Linguister()
        Call ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            Me.EditConfig_1.CValue = IndataConfig(138)
            ' Only a stored 1 checks the box, so 0 or any other number leaves it unchecked.
            ' WriteValue stores back just 1 or 0.
            Me.CheckBox2.Checked = IIf(IndataConfig(140) = 1, True, False)
            Me.CheckBox3.Checked = IIf(IndataConfig(139) = 1, True, False)
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            IndataConfig(138) = Me.EditConfig_1.CValue
            IndataConfig(140) = IIf(Me.CheckBox2.Checked = True, 1, 0)
            IndataConfig(139) = IIf(Me.CheckBox3.Checked = True, 1, 0)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub Linguister()
        ' Index 1 of InitValue picks the caption set: 0 and 2 give two Chinese sets, 1 gives
        ' English, and any other value keeps the designer captions.
        If InitValue(1) = 0 Then
            Me.GroupBox1.Text = "开关"
            Me.EditConfig_1.CName = "检测时间"
            Me.CheckBox2.Text = "分闸检测"
            Me.CheckBox3.Text = "开关失败警告"
        ElseIf InitValue(1) = 2 Then
            Me.GroupBox1.Text = "開關"
            Me.EditConfig_1.CName = "檢測時間"
            Me.CheckBox2.Text = "分閘檢測"
            Me.CheckBox3.Text = "開關失敗警告"
        ElseIf InitValue(1) = 1 Then
            Me.GroupBox1.Text = "Breakers"
            Me.EditConfig_1.CName = "Check time"
            Me.CheckBox2.Text = "Enable breaker feedback monitoring"
            Me.CheckBox3.Text = "Check fail warn"
        End If
    End Sub
End Class
