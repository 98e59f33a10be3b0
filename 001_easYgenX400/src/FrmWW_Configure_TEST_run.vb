Imports CommonPrj.Common

''' <summary>
''' Edits two schedules kept in BigConfig_2000: the scheduled run (entries 6 to 13) and the auto
''' start inhibit (entries 14 to 20). Each has an enable flag, a cycle, a day and a weekday choice,
''' and three values; only the run schedule also has the load choice of entry 7. ReadValue,
''' WriteValue and Linguister use the same entry for each control.
''' </summary>
Public Class FrmWW_Configure_TEST_run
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
        ' The load choice uses the DaiZai list. Both schedules share the Cycle, Day and Week
        ' lists, so ComboBox5 to 7 match ComboBox2 to 4.
        AddComboItem(ComboBox1, DaiZai_C, DaiZai_TW, DaiZai_E)
        AddComboItem(ComboBox2, Cycle_C, Cycle_TW, Cycle_E)
        AddComboItem(ComboBox3, Day_C, Day_TW, Day_E)
        AddComboItem(ComboBox4, Week_C, Week_TW, Week_E)
        AddComboItem(ComboBox5, Cycle_C, Cycle_TW, Cycle_E)
        AddComboItem(ComboBox6, Day_C, Day_TW, Day_E)
        AddComboItem(ComboBox7, Week_C, Week_TW, Week_E)
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' Only a stored 1 checks the box. Any other value shows unchecked, and WriteValue then
            ' stores 0.
            CheckBox1.Checked = BigConfig_2000.ConfigList(6).IndataValue = 1
            ComboBox1.SelectedIndex = BigConfig_2000.ConfigList(7).IndataValue
            ComboBox2.SelectedIndex = BigConfig_2000.ConfigList(8).IndataValue
            ' The day entry counts from 1 while the list counts from 0, so a stored 15 selects
            ' item 14. A stored 0 gives -1, which means no selection, and WriteValue turns that
            ' back into 0.
            ComboBox3.SelectedIndex = BigConfig_2000.ConfigList(9).IndataValue - 1
            ComboBox4.SelectedIndex = BigConfig_2000.ConfigList(10).IndataValue
            EditConfig_1.CValue = BigConfig_2000.ConfigList(11).IndataValue
            EditConfig_2.CValue = BigConfig_2000.ConfigList(12).IndataValue
            EditConfig_3.CValue = BigConfig_2000.ConfigList(13).IndataValue
            CheckBox2.Checked = BigConfig_2000.ConfigList(14).IndataValue = 1
            ComboBox5.SelectedIndex = BigConfig_2000.ConfigList(15).IndataValue
            ' Same 1-based day as entry 9, shifted down by one for the list.
            ComboBox6.SelectedIndex = BigConfig_2000.ConfigList(16).IndataValue - 1
            ComboBox7.SelectedIndex = BigConfig_2000.ConfigList(17).IndataValue
            EditConfig_4.CValue = BigConfig_2000.ConfigList(18).IndataValue
            EditConfig_5.CValue = BigConfig_2000.ConfigList(19).IndataValue
            EditConfig_6.CValue = BigConfig_2000.ConfigList(20).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' The flags go back as 1 or 0, whatever other value the entry held before.
            BigConfig_2000.ConfigList(6).IndataValue = IIf(CheckBox1.Checked, 1, 0)
            ' A combo with nothing selected makes CUShort(-1) raise. The Try then skips every
            ' later entry, and each keeps its old value.
            BigConfig_2000.ConfigList(7).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_2000.ConfigList(8).IndataValue = CUShort(ComboBox2.SelectedIndex)
            ' Adds back the offset taken off in ReadValue, so item 14 stores 15.
            BigConfig_2000.ConfigList(9).IndataValue = CUShort(ComboBox3.SelectedIndex + 1)
            BigConfig_2000.ConfigList(10).IndataValue = CUShort(ComboBox4.SelectedIndex)
            BigConfig_2000.ConfigList(11).IndataValue = CUShort(EditConfig_1.CValue)
            BigConfig_2000.ConfigList(12).IndataValue = CUShort(EditConfig_2.CValue)
            BigConfig_2000.ConfigList(13).IndataValue = CUShort(EditConfig_3.CValue)
            BigConfig_2000.ConfigList(14).IndataValue = IIf(CheckBox2.Checked, 1, 0)
            BigConfig_2000.ConfigList(15).IndataValue = CUShort(ComboBox5.SelectedIndex)
            ' Same offset as entry 9: the list position plus one.
            BigConfig_2000.ConfigList(16).IndataValue = CUShort(ComboBox6.SelectedIndex + 1)
            BigConfig_2000.ConfigList(17).IndataValue = CUShort(ComboBox7.SelectedIndex)
            BigConfig_2000.ConfigList(18).IndataValue = CUShort(EditConfig_4.CValue)
            BigConfig_2000.ConfigList(19).IndataValue = CUShort(EditConfig_5.CValue)
            BigConfig_2000.ConfigList(20).IndataValue = CUShort(EditConfig_6.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>The value names are those InitPrintStr gives the entries in the current language.</summary>
    Public Sub Linguister()
        InitPrintStr()
        ' Group titles come from the built-in three-language texts; every other caption is the
        ' name of the entry the control edits.
        GroupBox1.Text = GetLanString("定时开机", "定時開機", "Scheduled run")
        CheckBox1.Text = BigConfig_2000.ConfigList(6).Name
        Label1.Text = BigConfig_2000.ConfigList(7).Name
        Label2.Text = BigConfig_2000.ConfigList(8).Name
        Label3.Text = BigConfig_2000.ConfigList(9).Name
        Label4.Text = BigConfig_2000.ConfigList(10).Name
        EditConfig_1.CName = BigConfig_2000.ConfigList(11).Name
        EditConfig_2.CName = BigConfig_2000.ConfigList(12).Name
        EditConfig_3.CName = BigConfig_2000.ConfigList(13).Name
        GroupBox2.Text = GetLanString("定时不开机", "定時不開機", "Auto start inhibit")
        CheckBox2.Text = BigConfig_2000.ConfigList(14).Name
        Label5.Text = BigConfig_2000.ConfigList(15).Name
        Label6.Text = BigConfig_2000.ConfigList(16).Name
        Label7.Text = BigConfig_2000.ConfigList(17).Name
        EditConfig_4.CName = BigConfig_2000.ConfigList(18).Name
        EditConfig_5.CName = BigConfig_2000.ConfigList(19).Name
        EditConfig_6.CName = BigConfig_2000.ConfigList(20).Name
    End Sub
End Class
