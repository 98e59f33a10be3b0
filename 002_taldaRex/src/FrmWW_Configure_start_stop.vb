''' <summary>
''' Edits the start, stop, speed-control and crank-disconnect settings, most from BigConfig_1000 and
''' the two speed pulses from BigConfig_2000. ReadValue copies the tables into the controls on load,
''' and WriteValue copies them back on close; on re-enable ReadValueFlag chooses which runs.
''' Controls are numbered by screen position, not by entry, so ReadValue and WriteValue must keep
''' the same control-to-entry pairs.
''' </summary>
Public Class FrmWW_Configure_start_stop
    Private Sub Frm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' On re-enable ReadValueFlag picks the direction: reload from the tables or store into them.
        If Me.Enabled Then
            If ReadValueFlag Then ReadValue() Else WriteValue()
        End If
    End Sub

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Closing writes the controls back, so edits reach both blocks.
        WriteValue()
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list is filled before ReadValue so that the stored crank-disconnect choice can be
        ' selected.
        AddComboItem(ComboBox1, StartSuc_C, StartSuc_TW, StartSuc_E)
        Linguister()
        ReadValue()
    End Sub

    ''' <summary>
    ''' The order follows the controls, not the entries. The start group reads 8, 6 and 5, then 9 to
    ''' 14, and entry 7 sits in the stop group. All of these sit in one Try, so the first value a
    ''' control rejects shows the message and skips the rest.
    ''' </summary>
    Private Sub ReadValue()
        Try
            EditConfig_1.CValue = BigConfig_1000.ConfigList(8).IndataValue
            EditConfig_2.CValue = BigConfig_1000.ConfigList(6).IndataValue
            EditConfig_3.CValue = BigConfig_1000.ConfigList(5).IndataValue
            EditConfig_4.CValue = BigConfig_1000.ConfigList(9).IndataValue
            EditConfig_5.CValue = BigConfig_1000.ConfigList(10).IndataValue
            EditConfig_6.CValue = BigConfig_1000.ConfigList(11).IndataValue
            EditConfig_7.CValue = BigConfig_1000.ConfigList(12).IndataValue
            EditConfig_8.CValue = BigConfig_1000.ConfigList(13).IndataValue
            EditConfig_9.CValue = BigConfig_1000.ConfigList(14).IndataValue
            EditConfig_10.CValue = BigConfig_1000.ConfigList(7).IndataValue
            EditConfig_11.CValue = BigConfig_1000.ConfigList(15).IndataValue
            EditConfig_12.CValue = BigConfig_1000.ConfigList(16).IndataValue
            EditConfig_13.CValue = BigConfig_1000.ConfigList(17).IndataValue
            EditConfig_14.CValue = BigConfig_1000.ConfigList(18).IndataValue
            ' These two come from BigConfig_2000, not the block the rest of the page uses.
            EditConfig_15.CValue = BigConfig_2000.ConfigList(38).IndataValue
            EditConfig_16.CValue = BigConfig_2000.ConfigList(39).IndataValue
            ' The entry is used as the list index directly, with no offset, and a value past the
            ' end of the StartSuc lists throws.
            ComboBox1.SelectedIndex = BigConfig_1000.ConfigList(74).IndataValue
            ' Entries 75 to 78 are the values under the crank-disconnect captions: speed,
            ' frequency, oil pressure and its delay.
            EditConfig_17.CValue = BigConfig_1000.ConfigList(75).IndataValue
            EditConfig_18.CValue = BigConfig_1000.ConfigList(76).IndataValue
            EditConfig_19.CValue = BigConfig_1000.ConfigList(77).IndataValue
            EditConfig_20.CValue = BigConfig_1000.ConfigList(78).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>
    ''' Mirrors ReadValue pair for pair. A value that CUShort cannot convert, such as a negative
    ''' number or one above 65535, stops the copy there and leaves that entry and the later ones as
    ''' they were.
    ''' </summary>
    Private Sub WriteValue()
        Try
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
            ' A combo with no selection gives -1, which CUShort rejects.
            BigConfig_1000.ConfigList(74).IndataValue = CUShort(ComboBox1.SelectedIndex)
            BigConfig_1000.ConfigList(75).IndataValue = CUShort(EditConfig_17.CValue)
            BigConfig_1000.ConfigList(76).IndataValue = CUShort(EditConfig_18.CValue)
            BigConfig_1000.ConfigList(77).IndataValue = CUShort(EditConfig_19.CValue)
            BigConfig_1000.ConfigList(78).IndataValue = CUShort(EditConfig_20.CValue)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' Sets only the captions, each from its three language texts, with the groups in form order:
    ''' entries 5 to 18, 38 and 39, and 74 to 78.
    ''' </summary>
    Public Sub Linguister()
        GroupBox1.Text = GetLanString("开机", "開機", "Start")
        EditConfig_1.CName = GetLanString("起动次数", "起動次數", "Start attempts")
        EditConfig_2.CName = GetLanString("开机延时", "開機延時", "Start delay")
        EditConfig_3.CName = GetLanString("燃油输出时间", "燃油輸出時間", "Fuel output time")
        EditConfig_4.CName = GetLanString("预热时间", "預熱時間", "Preglow time")
        EditConfig_5.CName = GetLanString("起动时间", "起動時間", "Start timers")
        EditConfig_6.CName = GetLanString("起动间隔时间", "起動間隔時間", "Start pause time")
        EditConfig_7.CName = GetLanString("安全运行时间", "安全運行時間", "Engine monitoring delay time")
        EditConfig_8.CName = GetLanString("开机怠速时间", "開機怠速時間", "Start idle time")
        EditConfig_9.CName = GetLanString("高速暖机时间", "高速暖機時間", "Warming up time")
        GroupBox2.Text = GetLanString("停机", "停機", "Stop")
        EditConfig_10.CName = GetLanString("停机延时", "停機延時", "Stop timers")
        EditConfig_11.CName = GetLanString("高速散热时间", "高速散熱時間", "Cool down time")
        EditConfig_12.CName = GetLanString("停机怠速时间", "停機怠速時間", "Stop idle time")
        EditConfig_13.CName = GetLanString("得电停机时间", "得電停機時間", "Stop solenoid hold")
        EditConfig_14.CName = GetLanString("等待停稳时间", "等待停穩時間", "Stop time of engine")
        GroupBox3.Text = GetLanString("调速", "調速", "Speed control")
        EditConfig_15.CName = GetLanString("升速脉冲时间", "升速脉衝時間", "Speed raise pulse")
        EditConfig_16.CName = GetLanString("降速脉冲时间", "降速脉衝時間", "Speed drop pulse")
        GroupBox4.Text = GetLanString("起动成功条件", "起動成功條件", "Crank disconnect")
        Label1.Text = GetLanString("起动成功条件", "起動成功條件", "Crank disconnect")
        EditConfig_17.CName = GetLanString("起动成功时发动机转速", "起動成功時發動機轉速", "Engine speed")
        EditConfig_18.CName = GetLanString("起动成功时发电频率", "起動成功時發電頻率", "Frequency")
        EditConfig_19.CName = GetLanString("起动成功时油压", "起動成功時油壓", "Oil pressure")
        EditConfig_20.CName = GetLanString("起动成功时油压延时", "起動成功時油壓延時", "Disconnect OP time")
    End Sub
End Class
