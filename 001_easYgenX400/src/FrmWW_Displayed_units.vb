Imports CommonPrj.Common

''' <summary>
''' Two unit choices, both held in BigConfig_2000: entry 36 holds the temperature unit (ComboBox1)
''' and entry 37 the pressure unit (ComboBox2), each stored as the list index.
''' </summary>
Public Class FrmWW_Displayed_units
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
        ' The same list is passed for all three languages, so the unit names read alike whatever
        ' language is chosen.
        AddComboItem(ComboBox1, tempUnit, tempUnit, tempUnit)
        AddComboItem(ComboBox2, pressUnit, pressUnit, pressUnit)
        Linguister()
        ' ReadValue runs after the lists are filled, since setting SelectedIndex on an empty combo
        ' throws.
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ComboBox1.SelectedIndex = BigConfig_2000.ConfigList(36).IndataValue
            ComboBox2.SelectedIndex = BigConfig_2000.ConfigList(37).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' With nothing selected SelectedIndex is -1 and CUShort throws, so the catch shows the
            ' message and neither entry is written; a failure on ComboBox2 comes after entry 36 is
            ' already stored.
            BigConfig_2000.ConfigList(36).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_2000.ConfigList(37).IndataValue = CUShort(ComboBox2.SelectedIndex)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>The value names are those InitPrintStr gives the entries in the current language.</summary>
    Public Sub Linguister()
        InitPrintStr()
        GroupBox1.Text = GetLanString("显示选项", "顯示選項", "Displayed units")
        Label1.Text = BigConfig_2000.ConfigList(36).Name
        Label2.Text = BigConfig_2000.ConfigList(37).Name
    End Sub
End Class
