Imports CommonPrj.Common

''' <summary>
''' The counters of the controller, Monitor entries 油机运行累计小时高位 to 累计电能低位: Button1 takes
''' their present values (read while this page is open), Button2 has Main_BigCycle write the edited
''' ones there (ComCmd.WriteJZData), leaving the seconds as they are.
''' </summary>
Public Class FrmWW_Configure_counters
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GroupBox1.Text = GetLanString("累计配置", "累計配置", "Configure counters")
        EditConfig_1.CName = GetLanString("累计运行时间", "累計運行時間", "Running hours")
        EditConfig_2.CName = GetLanString("累计运行分钟", "累計運行分鐘", "Running minutes")
        EditConfig_3.CName = GetLanString("累计开机次数", "累計開機次數", "Number of starts")
        EditConfig_4.CName = GetLanString("累计电能", "累計電能", "Energy")
        Button1.Text = GetLanString("读取", "讀取", "Read")
        Button2.Text = GetLanString("写入", "寫入", "Write")
        ' Button1 takes RealTimeData, so the monitor registers are read while this page is open;
        ' FormClosed stops that.
        ComCmd.ReadMonitorData = True
    End Sub

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.ReadMonitorData = False
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Each 32-bit counter is stored as a high and a low word. Widening to Long before the
        ' shift lets the shift by 16 move the high word up, so high 1 and low 5 give 65541.
        EditConfig_1.CValue = (CLng(RealTimeData(Monitor.油机运行累计小时高位)) << 16) + RealTimeData(Monitor.油机运行累计小时低位)
        EditConfig_2.CValue = RealTimeData(Monitor.油机运行累计分钟)
        EditConfig_3.CValue = (CLng(RealTimeData(Monitor.累计开机次数高位)) << 16) + RealTimeData(Monitor.累计开机次数低位)
        EditConfig_4.CValue = (CLng(RealTimeData(Monitor.累计电能高位)) << 16) + RealTimeData(Monitor.累计电能低位)
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Splits each counter back into high and low words in Monitor order, so 65541 gives 1 and
        ' 5. The fourth slot, after the minutes, is &HFFFF so that the seconds register is left as
        ' it is.
        JZDataBuf = New Long() {EditConfig_1.CValue >> 16, EditConfig_1.CValue And &HFFFF&, EditConfig_2.CValue, &HFFFF&,
                                EditConfig_3.CValue >> 16, EditConfig_3.CValue And &HFFFF&, EditConfig_4.CValue >> 16, EditConfig_4.CValue And &HFFFF&}
        ' The write starts at the register of the hours high word, so the buffer must follow the
        ' Monitor order from there.
        ComCmd.WriteJZData = Addr_Monitor + Monitor.油机运行累计小时高位
    End Sub
End Class
