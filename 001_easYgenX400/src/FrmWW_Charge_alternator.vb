Imports CommonPrj.Common

''' <summary>
''' Edits the charge alternator (D+) check: one value in BigConfig_1000 entry 39 and its action in
''' BigConfig_5000 entry 19, chosen from the same sensor action list as the battery page.
''' </summary>
Public Class FrmWW_Charge_alternator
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
        ' Items are added before ReadValue so that the stored action index has an item to select.
        ' An index past the list raises, and ReadValue's Catch reports it.
        AddComboItem(ComboBox1, Sensor_Action_C, Sensor_Action_TW, Sensor_Action_E)
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            EditConfig_1.CValue = BigConfig_1000.ConfigList(39).IndataValue
            ComboBox1.SelectedIndex = BigConfig_5000.ConfigList(19).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            BigConfig_1000.ConfigList(39).IndataValue = CUShort(EditConfig_1.CValue)
            ' A combo with no selection gives -1, which CUShort cannot convert; the error is
            ' reported and entry 19 keeps its previous value.
            BigConfig_5000.ConfigList(19).IndataValue = CUShort(ComboBox1.SelectedIndex)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>The value names are those InitPrintStr gives the entries in the current language.</summary>
    Public Sub Linguister()
        InitPrintStr()
        GroupBox1.Text = GetLanString("充电失败", "充電失敗", "Charge alternator (D+)")
        EditConfig_1.CName = BigConfig_1000.ConfigList(39).Name
        Label1.Text = BigConfig_5000.ConfigList(19).Name
    End Sub
End Class
