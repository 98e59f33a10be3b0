''' <summary>
''' Edits slots 0, 1 and 5 to 7 of the shared IndataConfig array: a mode picked by index from a
''' combo box, a rated value, a check box and two more numeric values. Load fills the combo box
''' first, then localises captions by InitValue(1), then reads the array into the controls.
''' Re-enabling the form reads or writes depending on ReadWriteFlag, and closing always writes back.
''' The check box also decides whether Panel2 is enabled.
''' </summary>
Public Class FrmWW_Mains
    Private Sub FrmWW_Mains_EnabledChanged(sender As Object, e As System.EventArgs) Handles Me.EnabledChanged
        If Me.Enabled Then
            If ReadWriteFlag Then
                Call ReadValue()
            Else
                Call WriteValue()
            End If
        End If
    End Sub

    Private Sub FrmWW_Mains_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call WriteValue()
    End Sub

    Private Sub FrmWW_Mains_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The items must exist before ReadValue sets SelectedIndex. Otherwise any nonzero stored
        ' index is out of range and the remaining reads are skipped.
        Call CommonPrj.SharedFun.AddComboItem(ComboBox1, MainsType_C, MainsType_TW, MainsType_E)
        Call Linguister()
        Call ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' The stored value is used directly as the item index. For example, 3 with three items
            ' throws ArgumentOutOfRangeException, which is caught below, and the remaining
            ' controls are not read.
            ComboBox1.SelectedIndex = CInt(IndataConfig(0))
            EditConfig_2.CValue = CLng(IndataConfig(1))
            ' When this changes the tick state, CheckedChanged runs and brings Panel2 into line
            ' with it.
            CheckBox1.Checked = IIf(IndataConfig(5) = 1, True, False)
            EditConfig_3.CValue = CLng(IndataConfig(6))
            EditConfig_4.CValue = CLng(IndataConfig(7))
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' With nothing selected (SelectedIndex -1, which CUShort rejects) slot 0 keeps its
            ' stored value.
            If ComboBox1.SelectedIndex >= 0 Then IndataConfig(0) = CUShort(ComboBox1.SelectedIndex)
            ' A value outside 0 to 65535 throws here. Earlier slots are already stored and later
            ' ones are not.
            IndataConfig(1) = CUShort(EditConfig_2.CValue)
            IndataConfig(5) = CUShort(IIf(CheckBox1.Checked, 1, 0))
            IndataConfig(6) = CUShort(EditConfig_3.CValue)
            IndataConfig(7) = CUShort(EditConfig_4.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub Linguister()
        ' Any language value other than 0, 1 or 2 keeps the designer captions.
        If CDbl(InitValue(1)) = 0 Then
            GroupBox1.Text = "市电"
            Label1.Text = "交流供电模式"
            EditConfig_2.CName = "额定电压"
            CheckBox1.Text = "电压互感器"
            EditConfig_3.CName = "电压互感器初级"
            EditConfig_4.CName = "电压互感器次级"
        ElseIf CDbl(InitValue(1)) = 2 Then
            GroupBox1.Text = "市電"
            Label1.Text = "交流供電模式"
            EditConfig_2.CName = "額定電壓"
            CheckBox1.Text = "電壓互感器"
            EditConfig_3.CName = "電壓互感器初級"
            EditConfig_4.CName = "電壓互感器次級"
        ElseIf CDbl(InitValue(1)) = 1 Then
            GroupBox1.Text = "Mains"
            Label1.Text = "Mains voltage measuring"
            EditConfig_2.CName = "Mains rated voltage"
            CheckBox1.Text = "Mains PT"
            EditConfig_3.CName = "Mains PT primary rated voltage"
            EditConfig_4.CName = "Mains PT secondary rated voltage"
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' This also runs when ReadValue loads the check state, so Panel2 follows the stored
        ' setting.
        Panel2.Enabled = CheckBox1.Checked
    End Sub
End Class
