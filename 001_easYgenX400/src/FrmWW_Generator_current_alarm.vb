Imports CommonPrj.Common

''' <summary>
''' Edits generator overcurrent protection stored entirely in BigConfig_1000. Entries 48, 49 and 57
''' are numbers, and entry 56 is a delay-type choice from the DelayType item set.
''' </summary>
Public Class FrmWW_Generator_current_alarm
    Private Sub Frm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' On re-enable ReadValueFlag picks the direction: reload from the tables or store into them.
        If Me.Enabled Then
            If ReadValueFlag Then ReadValue() Else WriteValue()
        End If
    End Sub

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing always stores, so values typed here reach the table even if the form is never
        ' re-enabled.
        WriteValue()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Items must exist before ReadValue assigns entry 56 as an index.
        AddComboItem(ComboBox1, DelayType_C, DelayType_TW, DelayType_E)
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            EditConfig_1.CValue = BigConfig_1000.ConfigList(48).IndataValue
            ' Entry 56 is read between 48 and 49, so an out-of-range value here leaves
            ' EditConfig_2 and EditConfig_3 unloaded.
            ComboBox1.SelectedIndex = BigConfig_1000.ConfigList(56).IndataValue
            EditConfig_2.CValue = BigConfig_1000.ConfigList(49).IndataValue
            EditConfig_3.CValue = BigConfig_1000.ConfigList(57).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            BigConfig_1000.ConfigList(48).IndataValue = CUShort(EditConfig_1.CValue)
            ' The order matches ReadValue. A -1 selection stops the write before entries 49 and
            ' 57.
            BigConfig_1000.ConfigList(56).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_1000.ConfigList(49).IndataValue = CUShort(EditConfig_2.CValue)
            BigConfig_1000.ConfigList(57).IndataValue = CUShort(EditConfig_3.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>The value names are those InitPrintStr gives the entries in the current language.</summary>
    Public Sub Linguister()
        InitPrintStr()
        GroupBox1.Text = GetLanString("发电过流", "發電過流", "Generator overcurrent")
        EditConfig_1.CName = BigConfig_1000.ConfigList(48).Name
        ' The label above the combo takes entry 56's Name, matching the entry ReadValue binds to
        ' ComboBox1.
        Label1.Text = BigConfig_1000.ConfigList(56).Name
        EditConfig_2.CName = BigConfig_1000.ConfigList(49).Name
        EditConfig_3.CName = BigConfig_1000.ConfigList(57).Name
    End Sub
End Class
