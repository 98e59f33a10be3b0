Imports CommonPrj.Common

''' <summary>
''' Edits four groups of start and stop settings: start (BigConfig_1000 entries 8, 6, 5 and 9 to
''' 14), stop (7 and 15 to 18), speed control (BigConfig_2000 entries 38 and 39) and crank
''' disconnect (the choice in BigConfig_1000 entry 74, with values 75 to 78). The controls are
''' numbered by their place on the page, not by entry, so EditConfig_1 edits entry 8 and
''' EditConfig_10 edits entry 7. ReadValue, WriteValue and Linguister each carry this mapping and
''' must be changed together.
''' </summary>
Public Class FrmWW_Configure_start_stop
    Private Sub Frm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' On re-enable ReadValueFlag picks the direction: reload from the tables or store into them.
        If Me.Enabled Then
            If ReadValueFlag Then ReadValue() Else WriteValue()
        End If
    End Sub

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing always stores the edits, so the tables keep them when the page is left.
        WriteValue()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The items must exist before ReadValue selects the stored index in ComboBox1.
        AddComboItem(ComboBox1, StartSuc_C, StartSuc_TW, StartSuc_E)
        Linguister()
        ReadValue()
    End Sub

    Private Sub ReadValue()
        Try
            ' The start group is not in entry order: 8, 6, 5, then 9 to 14.
            EditConfig_1.CValue = BigConfig_1000.ConfigList(8).IndataValue
            EditConfig_2.CValue = BigConfig_1000.ConfigList(6).IndataValue
            EditConfig_3.CValue = BigConfig_1000.ConfigList(5).IndataValue
            EditConfig_4.CValue = BigConfig_1000.ConfigList(9).IndataValue
            EditConfig_5.CValue = BigConfig_1000.ConfigList(10).IndataValue
            EditConfig_6.CValue = BigConfig_1000.ConfigList(11).IndataValue
            EditConfig_7.CValue = BigConfig_1000.ConfigList(12).IndataValue
            EditConfig_8.CValue = BigConfig_1000.ConfigList(13).IndataValue
            EditConfig_9.CValue = BigConfig_1000.ConfigList(14).IndataValue
            ' EditConfig_10 opens the stop group but edits entry 7, which lies among the start
            ' entries.
            EditConfig_10.CValue = BigConfig_1000.ConfigList(7).IndataValue
            EditConfig_11.CValue = BigConfig_1000.ConfigList(15).IndataValue
            EditConfig_12.CValue = BigConfig_1000.ConfigList(16).IndataValue
            EditConfig_13.CValue = BigConfig_1000.ConfigList(17).IndataValue
            EditConfig_14.CValue = BigConfig_1000.ConfigList(18).IndataValue
            ' The speed control values are kept in BigConfig_2000, not BigConfig_1000.
            EditConfig_15.CValue = BigConfig_2000.ConfigList(38).IndataValue
            EditConfig_16.CValue = BigConfig_2000.ConfigList(39).IndataValue
            ' A stored index past the StartSuc list raises here, so entries 75 to 78 are not shown
            ' until it is valid.
            ComboBox1.SelectedIndex = BigConfig_1000.ConfigList(74).IndataValue
            EditConfig_17.CValue = BigConfig_1000.ConfigList(75).IndataValue
            EditConfig_18.CValue = BigConfig_1000.ConfigList(76).IndataValue
            EditConfig_19.CValue = BigConfig_1000.ConfigList(77).IndataValue
            EditConfig_20.CValue = BigConfig_1000.ConfigList(78).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            ' Mirrors ReadValue entry by entry. A control mapped differently here would load from
            ' one entry and save into another.
            BigConfig_1000.ConfigList(8).IndataValue = CUShort(EditConfig_1.CValue)
            BigConfig_1000.ConfigList(6).IndataValue = CUShort(EditConfig_2.CValue)
            BigConfig_1000.ConfigList(5).IndataValue = CUShort(EditConfig_3.CValue)
            BigConfig_1000.ConfigList(9).IndataValue = CUShort(EditConfig_4.CValue)
            BigConfig_1000.ConfigList(10).IndataValue = CUShort(EditConfig_5.CValue)
            BigConfig_1000.ConfigList(11).IndataValue = CUShort(EditConfig_6.CValue)
            BigConfig_1000.ConfigList(12).IndataValue = CUShort(EditConfig_7.CValue)
            BigConfig_1000.ConfigList(13).IndataValue = CUShort(EditConfig_8.CValue)
            BigConfig_1000.ConfigList(14).IndataValue = CUShort(EditConfig_9.CValue)
            BigConfig_1000.ConfigList(7).IndataValue = CUShort(EditConfig_10.CValue)
            BigConfig_1000.ConfigList(15).IndataValue = CUShort(EditConfig_11.CValue)
            BigConfig_1000.ConfigList(16).IndataValue = CUShort(EditConfig_12.CValue)
            BigConfig_1000.ConfigList(17).IndataValue = CUShort(EditConfig_13.CValue)
            BigConfig_1000.ConfigList(18).IndataValue = CUShort(EditConfig_14.CValue)
            BigConfig_2000.ConfigList(38).IndataValue = CUShort(EditConfig_15.CValue)
            BigConfig_2000.ConfigList(39).IndataValue = CUShort(EditConfig_16.CValue)
            ' With nothing selected, CUShort(-1) raises and entries 75 to 78 are not stored.
            BigConfig_1000.ConfigList(74).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_1000.ConfigList(75).IndataValue = CUShort(EditConfig_17.CValue)
            BigConfig_1000.ConfigList(76).IndataValue = CUShort(EditConfig_18.CValue)
            BigConfig_1000.ConfigList(77).IndataValue = CUShort(EditConfig_19.CValue)
            BigConfig_1000.ConfigList(78).IndataValue = CUShort(EditConfig_20.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>The value names are those InitPrintStr gives the entries in the current language.</summary>
    Public Sub Linguister()
        InitPrintStr()
        ' Each group title is built-in text; the captions are the names of the entries, in the
        ' same pairing as ReadValue.
        GroupBox1.Text = GetLanString("开机", "開機", "Start")
        EditConfig_1.CName = BigConfig_1000.ConfigList(8).Name
        EditConfig_2.CName = BigConfig_1000.ConfigList(6).Name
        EditConfig_3.CName = BigConfig_1000.ConfigList(5).Name
        EditConfig_4.CName = BigConfig_1000.ConfigList(9).Name
        EditConfig_5.CName = BigConfig_1000.ConfigList(10).Name
        EditConfig_6.CName = BigConfig_1000.ConfigList(11).Name
        EditConfig_7.CName = BigConfig_1000.ConfigList(12).Name
        EditConfig_8.CName = BigConfig_1000.ConfigList(13).Name
        EditConfig_9.CName = BigConfig_1000.ConfigList(14).Name
        GroupBox2.Text = GetLanString("停机", "停機", "Stop")
        ' Named from entry 7, matching the read and write of EditConfig_10.
        EditConfig_10.CName = BigConfig_1000.ConfigList(7).Name
        EditConfig_11.CName = BigConfig_1000.ConfigList(15).Name
        EditConfig_12.CName = BigConfig_1000.ConfigList(16).Name
        EditConfig_13.CName = BigConfig_1000.ConfigList(17).Name
        EditConfig_14.CName = BigConfig_1000.ConfigList(18).Name
        GroupBox3.Text = GetLanString("调速", "調速", "Speed control")
        EditConfig_15.CName = BigConfig_2000.ConfigList(38).Name
        EditConfig_16.CName = BigConfig_2000.ConfigList(39).Name
        ' The crank disconnect group: the condition of entry 74 and the values of entries 75 to
        ' 78.
        GroupBox4.Text = GetLanString("起动成功条件", "起動成功條件", "Crank disconnect")
        Label1.Text = BigConfig_1000.ConfigList(74).Name
        EditConfig_17.CName = BigConfig_1000.ConfigList(75).Name
        EditConfig_18.CName = BigConfig_1000.ConfigList(76).Name
        EditConfig_19.CName = BigConfig_1000.ConfigList(77).Name
        EditConfig_20.CName = BigConfig_1000.ConfigList(78).Name
    End Sub
End Class
