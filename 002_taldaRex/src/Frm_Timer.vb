' Keeps a fixed set of timer settings in step between two shared configuration lists and the edit
' controls on this form, in both directions. On load it sets the labels for the current language
' and then fills the controls from the lists. Each time the form becomes enabled, a shared flag
' decides whether to refresh the controls or to push their values back. Closing always writes
' back. ReadValue and WriteValue share the same control-to-index pairs, so any change to one
' mapping must be mirrored in the other.
Imports CommonPrj
Public Class Frm_Timer
    ''' <summary>
    ''' The handler fires on every Enabled change, but only the switch to enabled does anything.
    ''' ReadValueFlag True reloads the controls from the lists; False saves the controls into them.
    ''' </summary>
    Private Sub Frm_Mains_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged

        If Me.Enabled Then
            If ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Saves on close, so edits reach the lists without a separate save step. If the write fails,
    ''' the error message appears and the form still closes.
    ''' </summary>
    Private Sub Frm_Mains_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub


    ''' <summary>
    ''' Labels are applied first, then the values are loaded into the labelled controls.
    ''' </summary>
    Private Sub Frm_Mains_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Linguister()
        ReadValue()
    End Sub
    ''' <summary>
    ''' Control numbers do not follow list indices. For example, EditConfig_13 takes index 5 and
    ''' EditConfig_8 takes index 7. Indices 9 to 18, skipping 7, go to EditConfig_2 through
    ''' EditConfig_12. The last two values come from the second list, at 38 and 39.
    ''' </summary>
    Private Sub ReadValue()
        Try
            EditConfig_1.CValue = BigConfig_1000.ConfigList(6).IndataValue
            EditConfig_13.CValue = BigConfig_1000.ConfigList(5).IndataValue
            EditConfig_2.CValue = BigConfig_1000.ConfigList(9).IndataValue
            EditConfig_3.CValue = BigConfig_1000.ConfigList(10).IndataValue
            EditConfig_4.CValue = BigConfig_1000.ConfigList(11).IndataValue
            EditConfig_5.CValue = BigConfig_1000.ConfigList(12).IndataValue
            EditConfig_6.CValue = BigConfig_1000.ConfigList(13).IndataValue
            EditConfig_7.CValue = BigConfig_1000.ConfigList(14).IndataValue
            EditConfig_8.CValue = BigConfig_1000.ConfigList(7).IndataValue
            EditConfig_9.CValue = BigConfig_1000.ConfigList(15).IndataValue
            EditConfig_10.CValue = BigConfig_1000.ConfigList(16).IndataValue
            EditConfig_11.CValue = BigConfig_1000.ConfigList(17).IndataValue
            EditConfig_12.CValue = BigConfig_1000.ConfigList(18).IndataValue

            EditConfig_18.CValue = BigConfig_2000.ConfigList(38).IndataValue
            EditConfig_14.CValue = BigConfig_2000.ConfigList(39).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub
    ''' <summary>
    ''' Inverse of ReadValue, using the same pairs. Changing an index here without changing it there
    ''' would load a setting from one entry and save it to another.
    ''' </summary>
    Private Sub WriteValue()
        Try
            BigConfig_1000.ConfigList(6).IndataValue = EditConfig_1.CValue
            BigConfig_1000.ConfigList(5).IndataValue = EditConfig_13.CValue
            BigConfig_1000.ConfigList(9).IndataValue = EditConfig_2.CValue
            BigConfig_1000.ConfigList(10).IndataValue = EditConfig_3.CValue
            BigConfig_1000.ConfigList(11).IndataValue = EditConfig_4.CValue
            BigConfig_1000.ConfigList(12).IndataValue = EditConfig_5.CValue
            BigConfig_1000.ConfigList(13).IndataValue = EditConfig_6.CValue
            BigConfig_1000.ConfigList(14).IndataValue = EditConfig_7.CValue
            BigConfig_1000.ConfigList(7).IndataValue = EditConfig_8.CValue
            BigConfig_1000.ConfigList(15).IndataValue = EditConfig_9.CValue
            BigConfig_1000.ConfigList(16).IndataValue = EditConfig_10.CValue
            BigConfig_1000.ConfigList(17).IndataValue = EditConfig_11.CValue
            BigConfig_1000.ConfigList(18).IndataValue = EditConfig_12.CValue
            BigConfig_2000.ConfigList(38).IndataValue = EditConfig_18.CValue
            BigConfig_2000.ConfigList(39).IndataValue = EditConfig_14.CValue

        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try

    End Sub
    ''' <summary>
    ''' Only the group titles and control names change; values are untouched, so this can run at any
    ''' time without losing edits.
    ''' </summary>
    Public Sub Linguister()
        If Common.Language = Common._Language.SimpChinese Then
            GroupBox6.Text = "开机定时器"
            EditConfig_1.CName = "开机延时"
            EditConfig_13.CName = "燃油输出时间"
            EditConfig_2.CName = "预热时间"
            EditConfig_3.CName = "起动时间"
            EditConfig_4.CName = "起动间隔时间"
            EditConfig_5.CName = "安全运行时间"
            EditConfig_6.CName = "开机怠速时间"
            EditConfig_7.CName = "高速暖机时间"

            GroupBox1.Text = "停机定时器"
            EditConfig_8.CName = "停机延时"
            EditConfig_9.CName = "高速散热时间"
            EditConfig_10.CName = "停机怠速时间"
            EditConfig_11.CName = "得电停机时间"
            EditConfig_12.CName = "等待停稳时间"

            GroupBox2.Text = "脉冲时间"
            EditConfig_18.CName = "升速脉冲时间"
            EditConfig_14.CName = "降速脉冲时间"


        ElseIf Common.Language = Common._Language.Big5Chinese Then
            GroupBox6.Text = "開機定時器"
            EditConfig_1.CName = "開機延時"
            EditConfig_13.CName = "燃油輸出時間"
            EditConfig_2.CName = "預熱時間"
            EditConfig_3.CName = "起動時間"
            EditConfig_4.CName = "起動間隔時間"
            EditConfig_5.CName = "安全運行時間"
            EditConfig_6.CName = "開機怠速時間"
            EditConfig_7.CName = "高速暖機時間"

            GroupBox1.Text = "停機定時器"
            EditConfig_8.CName = "停機延時"
            EditConfig_9.CName = "高速散熱時間"
            EditConfig_10.CName = "停機怠速時間"
            EditConfig_11.CName = "得電停機時間"
            EditConfig_12.CName = "等待停穩時間"

            GroupBox2.Text = "脈沖時間"
            EditConfig_18.CName = "升速脈沖時間"
            EditConfig_14.CName = "降速脈沖時間"
        Else
            GroupBox6.Text = "Start timers"
            EditConfig_1.CName = "Start delay"
            EditConfig_13.CName = "Fuel output time"
            EditConfig_2.CName = "Preglow time"
            EditConfig_3.CName = "Starter time"
            EditConfig_4.CName = "Start pause time"
            EditConfig_5.CName = "Engine monitoring delay time"
            EditConfig_6.CName = "Start idle time"
            EditConfig_7.CName = "Warming up time"

            GroupBox1.Text = "Stop timers"
            EditConfig_8.CName = "Stop delay"
            EditConfig_9.CName = "Cool down time"
            EditConfig_10.CName = "Stop idle time"
            EditConfig_11.CName = "Stop solenoid hold"
            EditConfig_12.CName = "Shutdown malfunction delay"

            GroupBox2.Text = "Pulse time"
            EditConfig_18.CName = "Speed raise pulse"
            EditConfig_14.CName = "Speed drop pulse"

        End If

    End Sub
End Class
