''' <summary>
''' The controller's counters (running hours, starts, energy), monitor registers 42 to 49 read
''' while this page is open. Button1 sends the edited values, a 32-bit counter as its high and low
''' word, to those registers the way Main_BigCycle writes the calibration (ComCmd.WriteJZData);
''' the minutes and seconds (&amp;HFFFF, skipped) stay as they are.
''' </summary>
Public Class FrmWW_Configure_counters
    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.ReadMonitorData = False
        Timer1.Enabled = False
    End Sub

    Private Sub Frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GroupBox1.Text = GetLanString("累计配置", "累計配置", "Counters")
        EditConfig_1.CName = GetLanString("累计运行时间", "累計運行時間", "Running hours")
        EditConfig_2.CName = GetLanString("累计开机次数", "累計開機次數", "Number of starts")
        EditConfig_3.CName = GetLanString("累计电能", "累計電能", "Energy")
        Button1.Text = GetLanString("设置", "設置", "Set")
        ComCmd.ReadMonitorData = True
        Timer1.Enabled = True
    End Sub

    Private Function Long32(ByVal m As Monitor) As Long
        Return (CLng(RealTimeData(m)) << 16) + RealTimeData(m + 1)
    End Function

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ComData_Err Then Exit Sub
        Label1.Text = Long32(Monitor.油机运行累计小时高位) & "h " & RealTimeData(Monitor.油机运行累计分钟) & "min   " &
            Long32(Monitor.累计开机次数高位) & "   " & Long32(Monitor.累计电能高位) & "kWh"
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim h As Long = EditConfig_1.CValue, n As Long = EditConfig_2.CValue, kwh As Long = EditConfig_3.CValue
        JZDataBuf = New Long() {h >> 16, h And &HFFFF, &HFFFF, &HFFFF, n >> 16, n And &HFFFF, kwh >> 16, kwh And &HFFFF}
        ComCmd.WriteJZData = Monitor.油机运行累计小时高位
    End Sub
End Class
