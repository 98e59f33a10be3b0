Imports CommonPrj.Common

''' <summary>
''' The generator set's state from the monitor registers (RealTimeData) and its active alarms from
''' the status bits: RealTimeByteData(k) holds the eight flags of AlarmGroups(k), RealTimeByte1(0
''' to 2) those of AlarmGroups1. One file for 001 and 002 (002 links it); the Chinese names are
''' those of 001's JianKong1 to JianKong11, JianKong12 and JianKong14.
''' </summary>
Public Class FrmWW_GenStatus
    ''' <summary>The names of the eight flags of each status byte (bit 0 first); 保留 marks an unused bit.</summary>
    Private Shared ReadOnly AlarmGroups()() As String = {
        New String() {"公共报警", "公共警告报警", "公共停机报警", "远程模式", "保留", "保留1", "市电带负载", "发电带负载"},
        New String() {"紧急停机", "超速报警停机", "欠速报警停机", "速度信号丢失停机", "过频报警停机", "欠频报警停机", "过压报警停机", "欠压报警停机"},
        New String() {"发电过流停机", "起动失败", "水温高报警停机", "油压低报警停机", "频率丢失报警", "输入口停机报警", "燃油位低停机报警", "冷却液低停机报警"},
        New String() {"水温高警告报警", "油压低警告报警", "发电过流警告报警", "停机失败警告报警", "油位低警告", "充电失败警告", "电池电压过低警告报警", "电池电压过高警告报警"},
        New String() {"输入口警告报警", "速度信号丢失警告", "冷却液低警告", "温度传感器开路警告", "油压传感器开路警告", "维护时间到警告", "充电器充电失败警告", "过功率警告"},
        New String() {"系统在半自动模式", "系统在自动模式", "系统在手动模式", "系统在停机模式", "温度传感器器开路停机", "油压传感器开路停机", "维护时间到停机报警", "过功率停机报警"},
        New String() {"紧急停机输入", "可编程输入口1", "可编程输入口2", "可编程输入口3", "可编程输入口4", "可编程输入口5", "发电开关失败警告", "市电开关失败警告"},
        New String() {"起动继电器输出", "燃油继电器输出", "可编程输出口1", "可编程输出口2", "可编程输出口3", "可编程输出口4", "保留3", "保留4"},
        New String() {"市电故障", "市电正常", "市电过压", "市电欠压", "市电缺相", "保留1", "可编程传感器1开路警告", "可编程传感器1警告报警"},
        New String() {"发电正常", "发电过压", "发电欠压", "发电过频", "发电欠频", "发电过流警告", "定时不开机时间内", "ECU警告"},
        New String() {"ECU停机报警", "ECU通信失败报警", "可编程传感器1开路停机", "可编程传感器1停机报警", "扩展灯板1通信失败停机", "扩展灯板2通信失败停机", "保留5", "保留6"}}
    ''' <summary>RealTimeByte1(0 to 2); byte 1 has no flag names.</summary>
    Private Shared ReadOnly AlarmGroups1()() As String = {
        New String() {"扩展灯板1通信失败警告", "扩展灯板2通信失败警告", "超速警告", "欠速警告", "过频警告", "欠频警告", "发电过压警告", "发电欠压警告"},
        Nothing,
        New String() {"电池过压停机报警", "电池欠压停机报警", "充电失败停机报警", "保留1", "保留2", "保留3", "保留4", "保留5"}}

    ''' <summary>The same flags in Traditional Chinese and English, shown by GetLanString like the ParaSet tables.</summary>
    Private Shared ReadOnly AlarmGroups_TW()() As String = {
        New String() {"公共報警", "公共警告報警", "公共停機報警", "遠程模式", "保留", "保留1", "市電帶負載", "發電帶負載"},
        New String() {"緊急停機", "超速報警停機", "欠速報警停機", "速度信號丟失停機", "過頻報警停機", "欠頻報警停機", "過壓報警停機", "欠壓報警停機"},
        New String() {"發電過流停機", "起動失敗", "水溫高報警停機", "油壓低報警停機", "頻率丟失報警", "輸入口停機報警", "燃油位低停機報警", "冷卻液低停機報警"},
        New String() {"水溫高警告報警", "油壓低警告報警", "發電過流警告報警", "停機失敗警告報警", "油位低警告", "充電失敗警告", "電池電壓過低警告報警", "電池電壓過高警告報警"},
        New String() {"輸入口警告報警", "速度信號丟失警告", "冷卻液低警告", "溫度傳感器開路警告", "油壓傳感器開路警告", "維護時間到警告", "充電器充電失敗警告", "過功率警告"},
        New String() {"系統在半自動模式", "系統在自動模式", "系統在手動模式", "系統在停機模式", "溫度傳感器開路停機", "油壓傳感器開路停機", "維護時間到停機報警", "過功率停機報警"},
        New String() {"緊急停機輸入", "可編程輸入口1", "可編程輸入口2", "可編程輸入口3", "可編程輸入口4", "可編程輸入口5", "發電開關失敗警告", "市電開關失敗警告"},
        New String() {"起動繼電器輸出", "燃油繼電器輸出", "可編程輸出口1", "可編程輸出口2", "可編程輸出口3", "可編程輸出口4", "保留3", "保留4"},
        New String() {"市電故障", "市電正常", "市電過壓", "市電欠壓", "市電缺相", "保留1", "可編程傳感器1開路警告", "可編程傳感器1警告報警"},
        New String() {"發電正常", "發電過壓", "發電欠壓", "發電過頻", "發電欠頻", "發電過流警告", "定時不開機時間內", "ECU警告"},
        New String() {"ECU停機報警", "ECU通信失敗報警", "可編程傳感器1開路停機", "可編程傳感器1停機報警", "擴展燈板1通信失敗停機", "擴展燈板2通信失敗停機", "保留5", "保留6"}}
    ''' <summary>
    ''' English names in the same 11 by 8 layout; AddFlags reads AlarmGroups, AlarmGroups_TW and
    ''' AlarmGroups_E at the same group and bit, so the three tables must stay aligned entry for
    ''' entry, and reserved bits are told apart by the Chinese name alone, never by "Reserved".
    ''' </summary>
    Private Shared ReadOnly AlarmGroups_E()() As String = {
        New String() {"Common alarm", "Common warning", "Common shutdown", "Remote mode", "Reserved", "Reserved", "Mains on load", "Generator on load"},
        New String() {"Emergency stop", "Overspeed shutdown", "Underspeed shutdown", "Loss of speed signal shutdown", "Overfrequency shutdown", "Underfrequency shutdown", "Generator overvoltage shutdown", "Generator undervoltage shutdown"},
        New String() {"Generator overcurrent shutdown", "Start failure", "High temperature shutdown", "Low oil pressure shutdown", "Loss of frequency", "Input shutdown", "Low fuel level shutdown", "Low coolant level shutdown"},
        New String() {"High temperature warning", "Low oil pressure warning", "Generator overcurrent warning", "Stop failure warning", "Low fuel level warning", "Charge alternator failure warning", "Battery undervoltage warning", "Battery overvoltage warning"},
        New String() {"Input warning", "Loss of speed signal warning", "Low coolant level warning", "Temperature sensor open warning", "Oil pressure sensor open warning", "Maintenance due warning", "Battery charger failure warning", "Overload warning"},
        New String() {"System in semi-auto mode", "System in auto mode", "System in manual mode", "System in stop mode", "Temperature sensor open shutdown", "Oil pressure sensor open shutdown", "Maintenance due shutdown", "Overload shutdown"},
        New String() {"Emergency stop input", "Discrete input 1", "Discrete input 2", "Discrete input 3", "Discrete input 4", "Discrete input 5", "GCB failure warning", "MCB failure warning"},
        New String() {"Crank relay output", "Fuel relay output", "Discrete output 1", "Discrete output 2", "Discrete output 3", "Discrete output 4", "Reserved", "Reserved"},
        New String() {"Mains failure", "Mains normal", "Mains overvoltage", "Mains undervoltage", "Mains phase loss", "Reserved", "Analog input 2 open warning", "Analog input 2 warning"},
        New String() {"Generator normal", "Generator overvoltage", "Generator undervoltage", "Generator overfrequency", "Generator underfrequency", "Generator overcurrent warning", "Auto start inhibit active", "ECU warning"},
        New String() {"ECU shutdown", "ECU communication failure", "Analog input 2 open shutdown", "Analog input 2 shutdown", "Ext. LED 1 communication failure shutdown", "Ext. LED 2 communication failure shutdown", "Reserved", "Reserved"}}
    ''' <summary>
    ''' Index 1 is Nothing as in AlarmGroups1; the tick tests only the Simplified table for Nothing,
    ''' so any group with names there needs an array here and in AlarmGroups1_E.
    ''' </summary>
    Private Shared ReadOnly AlarmGroups1_TW()() As String = {
        New String() {"擴展燈板1通信失敗警告", "擴展燈板2通信失敗警告", "超速警告", "欠速警告", "過頻警告", "欠頻警告", "發電過壓警告", "發電欠壓警告"},
        Nothing,
        New String() {"電池過壓停機報警", "電池欠壓停機報警", "充電失敗停機報警", "保留1", "保留2", "保留3", "保留4", "保留5"}}
    ''' <summary>
    ''' Bit 0 of RealTimeByte1(0) is the first name, e.g. "Ext. LED 1 communication failure
    ''' warning"; bits 3 to 7 of RealTimeByte1(2) are reserved and never listed.
    ''' </summary>
    Private Shared ReadOnly AlarmGroups1_E()() As String = {
        New String() {"Ext. LED 1 communication failure warning", "Ext. LED 2 communication failure warning", "Overspeed warning", "Underspeed warning", "Overfrequency warning", "Underfrequency warning", "Generator overvoltage warning", "Generator undervoltage warning"},
        Nothing,
        New String() {"Battery overvoltage shutdown", "Battery undervoltage shutdown", "Charge alternator failure shutdown", "Reserved", "Reserved", "Reserved", "Reserved", "Reserved"}}

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Ends the monitor request and stops the refresh; Frm_Load starts both.
        ComCmd.ReadMonitorData = False
        Timer1.Enabled = False
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Group titles are set once at load; the value lines are rebuilt in full on every tick.
        GroupBox1.Text = GetLanString("发动机组状态", "發動機組狀態", "Generator status")
        GroupBox2.Text = GetLanString("报警", "報警", "Alarms")
        ' The timer and the monitor request start together; until the first tick the labels and
        ' the list keep their initial text.
        Timer1.Enabled = True
        ComCmd.ReadMonitorData = True
    End Sub

    ''' <summary>A 32-bit counter kept in two registers, high word first.</summary>
    Private Function Long32(ByVal m As Monitor) As Long
        ' For example a high word of 1 and a low word of 2 give 1 * 65536 + 2 = 65538; the high
        ' word is widened to Long before the shift, and the low word is always read from member m
        ' + 1.
        Return (CLng(RealTimeData(m)) << 16) + RealTimeData(m + 1)
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        GroupBox1.Enabled = Not ComData_Err
        GroupBox2.Enabled = Not ComData_Err
        ' On a link error both groups grey out and the tick returns early, so the values and the
        ' alarm list keep their last state.
        If ComData_Err Then Exit Sub
        ' Each state line shows the raw state code, then the register holding its delay in
        ' seconds; no code is turned into text here.
        ValueLabel(0).Text = GetLanString("发电机状态", "發電機狀態", "Generator state") & " = " & RealTimeData(Monitor.发电机状态) & " (" & RealTimeData(Monitor.发电机状态延时) & "s)"
        ValueLabel(1).Text = GetLanString("自动运行状态", "自動運行狀態", "Auto run state") & " = " & RealTimeData(Monitor.自动运行状态) & " (" & RealTimeData(Monitor.自动运行状态延时) & "s)"
        ValueLabel(2).Text = GetLanString("ATS运行状态", "ATS運行狀態", "ATS state") & " = " & RealTimeData(Monitor.ATS运行状态) & " (" & RealTimeData(Monitor.ATS运行状态延时) & "s)"
        ValueLabel(3).Text = GetLanString("市电状态", "市電狀態", "Mains state") & " = " & RealTimeData(Monitor.市电状态) & " (" & RealTimeData(Monitor.市电状态延时) & "s)"
        ' Hours come as a 32-bit count from two registers, minutes and seconds from one each: high
        ' 0 and low 1234 with 5 and 9 read "1234h 5min 9s".
        ValueLabel(4).Text = GetLanString("累计运行时间", "累計運行時間", "Running hours") & " = " & Long32(Monitor.油机运行累计小时高位) & "h " & RealTimeData(Monitor.油机运行累计分钟) & "min " & RealTimeData(Monitor.油机运行累计秒种) & "s"
        ' Starts and energy use the same two-register form through Long32, each from its own
        ' high-word member.
        ValueLabel(5).Text = GetLanString("累计开机次数", "累計開機次數", "Number of starts") & " = " & Long32(Monitor.累计开机次数高位)
        ValueLabel(6).Text = GetLanString("累计电能", "累計電能", "Energy") & " = " & Long32(Monitor.累计电能高位) & "kWh"
        ValueLabel(7).Text = GetLanString("维护倒计时", "維護倒計時", "Maintenance due in") & " = " & RealTimeData(Monitor.维护倒计时小时) & "h " & RealTimeData(Monitor.维护倒计时分) & "min"
        ' The version register holds tenths: 23 is shown as 2.3 and 120 as 12.0.
        ValueLabel(8).Text = GetLanString("软件版本", "軟件版本", "Software version") & " = " & Format(RealTimeData(Monitor.软件版本) / 10, "0.0")
        ' The flags set now, by name.
        Dim active As New List(Of String)
        ' The eleven groups read RealTimeByteData(0) to (10) in turn, so their alarms are listed
        ' before any from RealTimeByte1.
        For k As Integer = 0 To AlarmGroups.Length - 1
            AddFlags(active, AlarmGroups(k), AlarmGroups_TW(k), AlarmGroups_E(k), RealTimeByteData(k))
        Next
        ' The Nothing entry is tested on the Simplified table only, and its byte is skipped
        ' entirely.
        For k As Integer = 0 To AlarmGroups1.Length - 1
            If AlarmGroups1(k) IsNot Nothing Then AddFlags(active, AlarmGroups1(k), AlarmGroups1_TW(k), AlarmGroups1_E(k), RealTimeByte1(k))
        Next
        ' SequenceEqual compares count, order and text, so the box is rebuilt only when the active
        ' flags change; an unchanged set leaves the box, its selection and its scroll position as
        ' they are.
        If Not active.SequenceEqual(ListBox1.Items.Cast(Of String)) Then
            ListBox1.Items.Clear()
            ' Names go in the order gathered: group by group, bit 0 to bit 7 within each.
            ListBox1.Items.AddRange(active.ToArray())
        End If
    End Sub

    ''' <summary>
    ''' Adds the name of each set, non-reserved bit of flags to active in the current language,
    ''' taking the name for bit b from index b of the three tables.
    ''' </summary>
    Private Sub AddFlags(ByVal active As List(Of String), ByVal group() As String, ByVal group_TW() As String, ByVal group_E() As String, ByVal flags As Byte)
        For bit As Integer = 0 To 7
            Dim name As String = group(bit)
            ' Every reserved name, 保留 through 保留6, starts with 保留, so those bits are skipped even
            ' when set; e.g. in group 0 flags &H35 (bits 0, 2, 4 and 5) list only "Common alarm"
            ' and "Common shutdown" in English.
            If BitByteN(flags, bit) AndAlso Not name.StartsWith("保留") Then active.Add(GetLanString(name, group_TW(bit), group_E(bit)))
        Next
    End Sub
End Class
