Imports CommonPrj.Common

''' <summary>
''' The measured values Main_BigCycle reads into RealTimeData (the Monitor registers) while this
''' page is open.
''' </summary>
Public Class FrmWW_Electric
    ''' <summary>
    ''' Monitor entry, English name, unit, decimals as GetMonitorValue takes them (-1 a signed
    ''' reading). The Chinese names are those of the Monitor enum.
    ''' </summary>
    Private Shared ReadOnly Items As Object(,) = {
        {Monitor.市电UA, "Mains L1-N", "V", 0}, {Monitor.市电UB, "Mains L2-N", "V", 0}, {Monitor.市电UC, "Mains L3-N", "V", 0},
        {Monitor.市电UAB, "Mains L1-L2", "V", 0}, {Monitor.市电UBC, "Mains L2-L3", "V", 0}, {Monitor.市电UCA, "Mains L3-L1", "V", 0},
        {Monitor.市电频率, "Mains frequency", "Hz", 1},
        {Monitor.发电UA, "Generator L1-N", "V", 0}, {Monitor.发电UB, "Generator L2-N", "V", 0}, {Monitor.发电UC, "Generator L3-N", "V", 0},
        {Monitor.发电UAB, "Generator L1-L2", "V", 0}, {Monitor.发电UBC, "Generator L2-L3", "V", 0}, {Monitor.发电UCA, "Generator L3-L1", "V", 0},
        {Monitor.发电频率, "Generator frequency", "Hz", 1},
        {Monitor.A相电流, "Current L1", "A", 0}, {Monitor.B相电流, "Current L2", "A", 0}, {Monitor.C相电流, "Current L3", "A", 0},
        {Monitor.有功功率, "Active power", "kW", -1}, {Monitor.无功功率, "Reactive power", "kvar", -1}, {Monitor.视在功率, "Apparent power", "kVA", 0},
        {Monitor.功率因数, "Power factor", "", 2}, {Monitor.负载输出百分比, "Load", "%", 0},
        {Monitor.水温温度值, "Coolant temperature", "°C", -1}, {Monitor.油压值, "Oil pressure", "kPa", -1}, {Monitor.液位值, "Fuel level", "%", -1},
        {Monitor.可编程传感器1数值, "Analog input 2", "", -1},
        {Monitor.转速, "Engine speed", "r/min", -1}, {Monitor.电池电压, "Battery voltage", "V", 1}, {Monitor.D正电压, "Charge alternator (D+)", "V", 1}}

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Ends the monitor request set in Frm_Load and stops the refresh with it.
        ComCmd.ReadMonitorData = False
        Timer1.Enabled = False
    End Sub

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        GroupBox1.Text = GetLanString("数据显示", "數據顯示", "Measured values")
        ' The timer starts with the request; each tick shows whatever RealTimeData holds at that
        ' moment.
        Timer1.Enabled = True
        ComCmd.ReadMonitorData = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' On a link error the group is greyed and the tick returns early, so the labels keep the
        ' last values shown.
        GroupBox1.Enabled = Not ComData_Err
        If ComData_Err Then Exit Sub
        ' The bound comes from ValueLabel: label n shows Items row n, so there must be at least as
        ' many rows (29) as labels.
        For n As Integer = 0 To ValueLabel.Length - 1
            ' Chinese and Traditional Chinese both show the Monitor member name; only English uses
            ' column 1, e.g. "Mains L1-N" for row 0.
            Dim name As String = GetLanString([Enum].GetName(GetType(Monitor), Items(n, 0)), [Enum].GetName(GetType(Monitor), Items(n, 0)), Items(n, 1))
            ' Column 0 indexes RealTimeData, column 3 goes to GetMonitorValue and column 2 is
            ' appended after a blank, so the power factor row, with an empty unit, ends in that
            ' blank.
            ValueLabel(n).Text = name & " = " & GetMonitorValue(RealTimeData(Items(n, 0)), Items(n, 3)) & " " & Items(n, 2)
        Next
    End Sub
End Class
