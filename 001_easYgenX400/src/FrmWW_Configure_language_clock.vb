Imports CommonPrj.Common

Public Class FrmWW_Configure_language_clock
    Private Sub Frm_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.EnabledChanged
        ' On re-enable ReadValueFlag picks the direction: reload from the tables or store into them.
        If Me.Enabled Then
            If ReadValueFlag Then ReadValue() Else WriteValue()
        End If
    End Sub

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
        ComCmd.ReadMonitorData = False
        Timer1.Enabled = False
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddComboItem(ComboBox1, Language_C, Language_TW, Language_E)
        Linguister()
        ReadValue()
        ' The controller clock is among the monitor registers, read while this page is open.
        ComCmd.ReadMonitorData = True
        Timer1.Enabled = True
    End Sub

    Private Sub ReadValue()
        Try
            ComboBox1.SelectedIndex = BigConfig_1000.ConfigList(72).IndataValue
        Catch ex As Exception
            MsgBox(Me.Text & " - ReadValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    Private Sub WriteValue()
        Try
            BigConfig_1000.ConfigList(72).IndataValue = CUShort(ComboBox1.SelectedIndex)
        Catch ex As Exception
            MsgBox(Me.Text & " - WriteValue() Error!", MsgBoxStyle.Information, "提示")
        End Try
    End Sub

    ''' <summary>The value names are those InitPrintStr gives the entries in the current language.</summary>
    Public Sub Linguister()
        InitPrintStr()
        GroupBox1.Text = GetLanString("语言", "語言", "Language")
        Label1.Text = BigConfig_1000.ConfigList(72).Name
        GroupBox2.Text = GetLanString("控制器时间", "控制器時間", "Controller clock")
        Button1.Text = GetLanString("设为电脑时间", "設為電腦時間", "Set to PC time")
    End Sub

    ''' <summary>Shows the controller time, Monitor entries 72 to 78 (year of the century first).</summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim t As Integer = AddrAdjustDateTime
        If ComData_Err Then Exit Sub
        Label2.Text = "20" & Format(RealTimeData(t), "00") & "-" & Format(RealTimeData(t + 1), "00") & "-" & Format(RealTimeData(t + 2), "00") & " " &
            GetLanString(RealTimeData(t + 3) Mod 7, Week_C, Week_TW, Week_E) & " " &
            Format(RealTimeData(t + 4), "00") & ":" & Format(RealTimeData(t + 5), "00") & ":" & Format(RealTimeData(t + 6), "00")
    End Sub

    ''' <summary>
    ''' Sends the PC time in the order of AdjustDateTime to the registers from AddrAdjustDateTime;
    ''' Main_BigCycle writes them after the password check (ComCmd.WriteJZData).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim now As DateTime = DateTime.Now
        JZDataBuf = New Long() {now.Year Mod 100, now.Month, now.Day, now.DayOfWeek, now.Hour, now.Minute, now.Second}
        ComCmd.WriteJZData = AddrAdjustDateTime
    End Sub
End Class
