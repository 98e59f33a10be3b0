''' <summary>
''' The generator set's state from the monitor registers (RealTimeData) and its active alarms from
''' the status bits: RealTimeByteData(k) holds the eight flags of AlarmGroups(k), RealTimeByte1(0
''' to 2) those of AlarmGroups1.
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

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.ReadMonitorData = False
        Timer1.Enabled = False
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GroupBox1.Text = GetLanString("发动机组状态", "發動機組狀態", "Generator status")
        GroupBox2.Text = GetLanString("报警", "報警", "Alarms")
        Timer1.Enabled = True
        ComCmd.ReadMonitorData = True
    End Sub

    ''' <summary>A 32-bit counter kept in two registers, high word first.</summary>
    Private Function Long32(ByVal m As Monitor) As Long
        Return (CLng(RealTimeData(m)) << 16) + RealTimeData(m + 1)
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        GroupBox1.Enabled = Not ComData_Err
        GroupBox2.Enabled = Not ComData_Err
        If ComData_Err Then Exit Sub
        ValueLabel(0).Text = GetLanString("发电机状态", "發電機狀態", "Generator state") & " = " & RealTimeData(Monitor.发电机状态) & " (" & RealTimeData(Monitor.发电机状态延时) & "s)"
        ValueLabel(1).Text = GetLanString("自动运行状态", "自動運行狀態", "Auto run state") & " = " & RealTimeData(Monitor.自动运行状态) & " (" & RealTimeData(Monitor.自动运行状态延时) & "s)"
        ValueLabel(2).Text = GetLanString("ATS运行状态", "ATS運行狀態", "ATS state") & " = " & RealTimeData(Monitor.ATS运行状态) & " (" & RealTimeData(Monitor.ATS运行状态延时) & "s)"
        ValueLabel(3).Text = GetLanString("市电状态", "市電狀態", "Mains state") & " = " & RealTimeData(Monitor.市电状态) & " (" & RealTimeData(Monitor.市电状态延时) & "s)"
        ValueLabel(4).Text = GetLanString("累计运行时间", "累計運行時間", "Running hours") & " = " & Long32(Monitor.油机运行累计小时高位) & "h " & RealTimeData(Monitor.油机运行累计分钟) & "min " & RealTimeData(Monitor.油机运行累计秒种) & "s"
        ValueLabel(5).Text = GetLanString("累计开机次数", "累計開機次數", "Number of starts") & " = " & Long32(Monitor.累计开机次数高位)
        ValueLabel(6).Text = GetLanString("累计电能", "累計電能", "Energy") & " = " & Long32(Monitor.累计电能高位) & "kWh"
        ValueLabel(7).Text = GetLanString("维护倒计时", "維護倒計時", "Maintenance due in") & " = " & RealTimeData(Monitor.维护倒计时小时) & "h " & RealTimeData(Monitor.维护倒计时分) & "min"
        ValueLabel(8).Text = GetLanString("软件版本", "軟件版本", "Software version") & " = " & Format(RealTimeData(Monitor.软件版本) / 10, "0.0")
        ' The flags set now, by name.
        Dim active As New List(Of String)
        For k As Integer = 0 To AlarmGroups.Length - 1
            AddFlags(active, AlarmGroups(k), RealTimeByteData(k))
        Next
        For k As Integer = 0 To AlarmGroups1.Length - 1
            If AlarmGroups1(k) IsNot Nothing Then AddFlags(active, AlarmGroups1(k), RealTimeByte1(k))
        Next
        If Not active.SequenceEqual(ListBox1.Items.Cast(Of String)) Then
            ListBox1.Items.Clear()
            ListBox1.Items.AddRange(active.ToArray())
        End If
    End Sub

    Private Sub AddFlags(ByVal active As List(Of String), ByVal group() As String, ByVal flags As Byte)
        For bit As Integer = 0 To 7
            Dim name As String = group(bit)
            If BitByteN(flags, bit) AndAlso Not name.StartsWith("保留") Then active.Add(name)
        Next
    End Sub
End Class
