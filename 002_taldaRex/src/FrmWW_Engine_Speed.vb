''' <summary>
''' Edits three engine speed settings held in BigConfig_1000: the overspeed limit at entry 26, the
''' underspeed limit at 25 and the speed-signal-loss delay at 32. Load sets the captions and reads
''' the entries into the edit controls. Closing the form, or re-enabling it with ReadValueFlag off,
''' writes them back.
''' </summary>
Public Class FrmWW_Engine_Speed
    Private Sub Frm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' On re-enable ReadValueFlag picks the direction: reload from the tables or store into them.
        If Me.Enabled Then
            If ReadValueFlag Then ReadValue() Else WriteValue()
        End If
    End Sub

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' The entries here are not in numeric order, so ReadValue and WriteValue must keep the
            ' same control-to-entry pairs or the settings swap.
            EditConfig_1.CValue = BigConfig_1000.ConfigList(26).IndataValue
            EditConfig_2.CValue = BigConfig_1000.ConfigList(25).IndataValue
            EditConfig_3.CValue = BigConfig_1000.ConfigList(32).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' CUShort throws OverflowException for a value below 0 or above 65535; the Catch then
            ' shows the message and the later entries are not written.
            BigConfig_1000.ConfigList(26).IndataValue = CUShort(EditConfig_1.CValue)
            BigConfig_1000.ConfigList(25).IndataValue = CUShort(EditConfig_2.CValue)
            BigConfig_1000.ConfigList(32).IndataValue = CUShort(EditConfig_3.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Public Sub Linguister()
        GroupBox1.Text = GetLanString("超速", "超速", "Overspeed")
        EditConfig_1.CName = GetLanString("超速停机阈值", "超速停機閾值", "Overspeed limit shutdown")
        GroupBox2.Text = GetLanString("欠速", "欠速", "Underspeed")
        EditConfig_2.CName = GetLanString("欠速停机阈值", "欠速停機閾值", "Underspeed limit shutdown")
        GroupBox3.Text = GetLanString("速度信号丢失", "速度信號丟失", "Loss of speed signal")
        EditConfig_3.CName = GetLanString("速度信号丢失延时", "速度信號丟失延時", "Loss of speed signal")
    End Sub
End Class
