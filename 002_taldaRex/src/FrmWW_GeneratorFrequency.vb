''' <summary>
''' Edits the generator overfrequency and underfrequency shutdown limits, BigConfig_1000 entries 28
''' and 27. Load sets the captions and reads both into the edit controls, and closing the form
''' writes them back.
''' </summary>
Public Class FrmWW_GeneratorFrequency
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
            ' EditConfig_1 pairs with entry 28 and EditConfig_2 with entry 27, the reverse of
            ' numeric order; WriteValue uses the same pairs.
            EditConfig_1.CValue = BigConfig_1000.ConfigList(28).IndataValue
            EditConfig_2.CValue = BigConfig_1000.ConfigList(27).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' A value outside 0 to 65535 makes CUShort throw, so the Catch shows the message and
            ' entry 27 is not written.
            BigConfig_1000.ConfigList(28).IndataValue = CUShort(EditConfig_1.CValue)
            BigConfig_1000.ConfigList(27).IndataValue = CUShort(EditConfig_2.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    Public Sub Linguister()
        GroupBox1.Text = GetLanString("发电过频", "發電過頻", "Overfrequency")
        EditConfig_1.CName = GetLanString("过频停机阈值", "過頻停機閾值", "Overfrequency limit shutdown")
        GroupBox2.Text = GetLanString("发电欠频", "發電欠頻", "Underfrequency")
        EditConfig_2.CName = GetLanString("欠频停机阈值", "欠頻停機閾值", "Underfrequency limit shutdown")
    End Sub
End Class
