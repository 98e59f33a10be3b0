Imports CommonPrj.Common

''' <summary>
''' Edits the generator choice in BigConfig_2000 entry 2 and two numbers in BigConfig_1000 entries
''' 21 and 22. It also edits a potential-transformer group of one switch and two numbers in
''' BigConfig_2000 entries 42 to 44.
''' </summary>
Public Class FrmWW_Generator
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
        ' Fill the combo before ReadValue, so the stored index has an item to select.
        AddComboItem(ComboBox1, GensOption_C, GensOption_TW, GensOption_E)
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ComboBox1.SelectedIndex = BigConfig_2000.ConfigList(2).IndataValue
            EditConfig_1.CValue = BigConfig_1000.ConfigList(21).IndataValue
            EditConfig_2.CValue = BigConfig_1000.ConfigList(22).IndataValue
            ' The box is checked only for a stored 1. Zero or any other value shows unchecked, and
            ' a later write turns such a value into 0.
            CheckBox1.Checked = BigConfig_2000.ConfigList(42).IndataValue = 1
            EditConfig_3.CValue = BigConfig_2000.ConfigList(43).IndataValue
            EditConfig_4.CValue = BigConfig_2000.ConfigList(44).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' Writes run in order inside one Try. A failure here, for example a -1 index, leaves
            ' entries 21 to 44 holding their old values.
            BigConfig_2000.ConfigList(2).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_1000.ConfigList(21).IndataValue = CUShort(EditConfig_1.CValue)
            BigConfig_1000.ConfigList(22).IndataValue = CUShort(EditConfig_2.CValue)
            ' IIf yields 1 for checked and 0 otherwise, the encoding ReadValue tests against.
            BigConfig_2000.ConfigList(42).IndataValue = IIf(CheckBox1.Checked, 1, 0)
            BigConfig_2000.ConfigList(43).IndataValue = CUShort(EditConfig_3.CValue)
            BigConfig_2000.ConfigList(44).IndataValue = CUShort(EditConfig_4.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>The value names are those InitPrintStr gives the entries in the current language.</summary>
    Public Sub Linguister()
        InitPrintStr()
        GroupBox1.Text = GetLanString("发电", "發電", "Generator")
        ' Each control's caption is the Name of the same entry that ReadValue and WriteValue use
        ' for it. A changed index must therefore be changed in all three methods.
        Label1.Text = BigConfig_2000.ConfigList(2).Name
        EditConfig_1.CName = BigConfig_1000.ConfigList(21).Name
        EditConfig_2.CName = BigConfig_1000.ConfigList(22).Name
        GroupBox2.Text = GetLanString("电压互感器", "電壓互感器", "Potential transformer")
        CheckBox1.Text = BigConfig_2000.ConfigList(42).Name
        EditConfig_3.CName = BigConfig_2000.ConfigList(43).Name
        EditConfig_4.CName = BigConfig_2000.ConfigList(44).Name
    End Sub
End Class
