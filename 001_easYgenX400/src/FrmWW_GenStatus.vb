Imports CommonPrj.Common

''' <summary>
''' The generator set's state from the monitor registers (RealTimeData) and its active alarms from
''' the status bits: RealTimeByteData(k) holds the eight flags of JianKong(k + 1), RealTimeByte1(0
''' to 2) those of JianKong12 to JianKong14.
''' </summary>
Public Class FrmWW_GenStatus
    Private Shared ReadOnly AlarmGroups() As Type = {GetType(JianKong1), GetType(JianKong2), GetType(JianKong3), GetType(JianKong4), GetType(JianKong5), GetType(JianKong6),
                                                     GetType(JianKong7), GetType(JianKong8), GetType(JianKong9), GetType(JianKong10), GetType(JianKong11)}
    ''' <summary>RealTimeByte1(1) has no flag enum (JianKongBytes1 lists JianKong13, which stands nowhere).</summary>
    Private Shared ReadOnly AlarmGroups1() As Type = {GetType(JianKong12), Nothing, GetType(JianKong14)}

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
        ' The flags set now, by the names of the JianKong enums; 保留 marks an unused bit.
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

    Private Sub AddFlags(ByVal active As List(Of String), ByVal group As Type, ByVal flags As Byte)
        For bit As Integer = 0 To 7
            Dim name As String = [Enum].GetName(group, bit)
            If BitByteN(flags, bit) AndAlso Not name.StartsWith("保留") Then active.Add(name)
        Next
    End Sub
End Class
