Imports CommonPrj.Common

''' <summary>
''' Edits maintenance settings spread over three tables. These are an action choice and a number in
''' BigConfig_1000 (51 and 50), a select choice and a number in BigConfig_5000 (5 and 6), and three
''' numbers in BigConfig_2000 (22 to 24).
''' </summary>
Public Class FrmWW_Maintenance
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
        ' Both combos are filled before ReadValue, since each stored value is used as an item
        ' index.
        AddComboItem(ComboBox1, Maintenance_Action_C, Maintenance_Action_TW, Maintenance_Action_E)
        AddComboItem(ComboBox2, Maintenance_Select_C, Maintenance_Select_TW, Maintenance_Select_E)
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' Loading runs in this order. If entry 51 is out of range for ComboBox1, the throw
            ' leaves all six later controls unloaded.
            ComboBox1.SelectedIndex = BigConfig_1000.ConfigList(51).IndataValue
            EditConfig_1.CValue = BigConfig_1000.ConfigList(50).IndataValue
            ' Entry 5 indexes the Maintenance_Select items, not the action items above.
            ComboBox2.SelectedIndex = BigConfig_5000.ConfigList(5).IndataValue
            EditConfig_2.CValue = BigConfig_5000.ConfigList(6).IndataValue
            EditConfig_3.CValue = BigConfig_2000.ConfigList(22).IndataValue
            EditConfig_4.CValue = BigConfig_2000.ConfigList(23).IndataValue
            EditConfig_5.CValue = BigConfig_2000.ConfigList(24).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' This is the first write, so a -1 from an unselected ComboBox1 stops the method here
            ' before any entry is stored.
            BigConfig_1000.ConfigList(51).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_1000.ConfigList(50).IndataValue = CUShort(EditConfig_1.CValue)
            BigConfig_5000.ConfigList(5).IndataValue = CUShort(ComboBox2.SelectedIndex)
            BigConfig_5000.ConfigList(6).IndataValue = CUShort(EditConfig_2.CValue)
            ' The three BigConfig_2000 numbers are written last, so any earlier failure leaves
            ' them unchanged.
            BigConfig_2000.ConfigList(22).IndataValue = CUShort(EditConfig_3.CValue)
            BigConfig_2000.ConfigList(23).IndataValue = CUShort(EditConfig_4.CValue)
            BigConfig_2000.ConfigList(24).IndataValue = CUShort(EditConfig_5.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>The value names are those InitPrintStr gives the entries in the current language.</summary>
    Public Sub Linguister()
        InitPrintStr()
        GroupBox1.Text = GetLanString("维护", "維護", "Maintenance")
        Label1.Text = BigConfig_1000.ConfigList(51).Name
        EditConfig_1.CName = BigConfig_1000.ConfigList(50).Name
        ' Label2 names ComboBox2 from entry 5, the same entry ReadValue and WriteValue bind to it.
        Label2.Text = BigConfig_5000.ConfigList(5).Name
        EditConfig_2.CName = BigConfig_5000.ConfigList(6).Name
        EditConfig_3.CName = BigConfig_2000.ConfigList(22).Name
        EditConfig_4.CName = BigConfig_2000.ConfigList(23).Name
        EditConfig_5.CName = BigConfig_2000.ConfigList(24).Name
    End Sub
End Class
