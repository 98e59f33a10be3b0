''' <summary>
''' Edits four slots of the shared IndataConfig array through two numeric editors and two check
''' boxes, with captions in one of three languages picked by InitValue(1). Load sets the captions
''' and then copies the array into the controls, and closing copies the controls back. When the form
''' becomes enabled again, ReadWriteFlag picks the direction: true refreshes the controls from the
''' array and false saves them into it. The flag must therefore be set before the form is
''' re-enabled.
''' </summary>
Public Class FrmWW_General_mains_settings
    Private Sub FrmWW_General_mains_settings_EnabledChanged(sender As Object, e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            If ReadWriteFlag Then
                Call ReadValue()
            Else
                Call WriteValue()
            End If
        End If
    End Sub

    Private Sub FrmWW_General_mains_settings_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call WriteValue()
    End Sub

    Private Sub FrmWW_General_mains_settings_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Call Linguister()
        Call ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' The slots cross over: EditConfig_3 holds slot 4 and EditConfig_4 holds slot 3, and
            ' WriteValue keeps the same pairing.
            EditConfig_3.CValue = CLng(IndataConfig(4))
            EditConfig_4.CValue = CLng(IndataConfig(3))
            ' Only a stored 1 ticks the box. Any other value, such as 0 or 2, clears it.
            CheckBox2.Checked = IIf(IndataConfig(24) = 1, True, False)
            CheckBox5.Checked = IIf(IndataConfig(25) = 1, True, False)
        Catch ex As Exception
            ' A failed conversion skips the remaining assignments, so later controls keep their
            ' previous state.
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' CUShort throws for values outside 0 to 65535, such as -1. Slots written before the
            ' failure keep their new values, and the later ones are skipped.
            IndataConfig(4) = CUShort(EditConfig_3.CValue)
            IndataConfig(3) = CUShort(EditConfig_4.CValue)
            IndataConfig(24) = CUShort(IIf(CheckBox2.Checked, 1, 0))
            IndataConfig(25) = CUShort(IIf(CheckBox5.Checked, 1, 0))
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub Linguister()
        ' Any language value other than 0, 1 or 2 leaves the designer captions unchanged.
        If CDbl(InitValue(1)) = 0 Then
            GroupBox1.Text = "市电选项"
            EditConfig_3.CName = "市电异常延时"
            EditConfig_4.CName = "市电正常延时"
            CheckBox5.Text = "逆相序检测"
            CheckBox2.Text = "缺相检测"
        ElseIf CDbl(InitValue(1)) = 2 Then
            GroupBox1.Text = "市電選項"
            EditConfig_3.CName = "市電異常延時"
            EditConfig_4.CName = "市電正常延時"
            CheckBox5.Text = "逆相序檢測"
            CheckBox2.Text = "缺相檢測"
        ElseIf CDbl(InitValue(1)) = 1 Then
            GroupBox1.Text = "General mains settings"
            EditConfig_3.CName = "Mains fail delay time"
            EditConfig_4.CName = "Mains settling time"
            CheckBox5.Text = "Enable mains phase rotation fail"
            CheckBox2.Text = "Enable mains voltage asymmetry"
        End If
    End Sub

End Class
