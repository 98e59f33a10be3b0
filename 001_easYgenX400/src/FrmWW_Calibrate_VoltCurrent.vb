Imports CommonPrj.Common

''' <summary>
''' Calibration: row i is Adjust coefficient i (JZSJData, read while ComCmd.ReadJZData is set) and
''' the Monitor reading it scales. For each row given an actual value, the coefficient becomes
''' coefficient × actual / measured; Main_BigCycle writes the rows from Addr_Adjust_1084, skipping
''' the &HFFFF entries (ComCmd.WriteJZData).
''' </summary>
Public Class FrmWW_Calibrate_VoltCurrent
    ''' <summary>Monitor entry and register steps per shown unit of each coefficient, in Adjust order.</summary>
    Private Shared ReadOnly Readings(,) As Integer = {
        {Monitor.市电UA, 1}, {Monitor.市电UB, 1}, {Monitor.市电UC, 1}, {Monitor.发电UA, 1}, {Monitor.发电UB, 1}, {Monitor.发电UC, 1},
        {Monitor.A相电流, 1}, {Monitor.B相电流, 1}, {Monitor.C相电流, 1}, {Monitor.水温电阻值, 1}, {Monitor.油压电阻值, 1}, {Monitor.液位电阻值, 1},
        {Monitor.电池电压, 10}, {Monitor.D正电压, 10}, {Monitor.可编程传感器1电阻值, 1}}
    ''' <summary>The row names in Traditional Chinese and English, in Adjust order (the Chinese are the Adjust names).</summary>
    Private Shared ReadOnly Names_TW() As String = {"UA1係數", "UB1係數", "UC1係數", "UA2係數", "UB2係數", "UC2係數", "IA係數", "IB係數", "IC係數",
        "水溫電阻型係數", "油壓電阻型係數", "液位電阻型係數", "電池電壓係數", "D+電壓係數", "可編程電阻型係數"}
    Private Shared ReadOnly Names_E() As String = {"Mains UA", "Mains UB", "Mains UC", "Generator UA", "Generator UB", "Generator UC", "Current IA", "Current IB", "Current IC",
        "Temperature", "Oil pressure", "Level", "Battery voltage", "D+ voltage", "Analog input 2"}

    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Button1.Text = GetLanString("标定", "標定", "Calibrate")
        DataGridView1.ColumnCount = 4
        Dim heads() As String = GetLanString("名称,测量值,系数,实际值", "名稱,測量值,係數,實際值", "Name,Measured,Coefficient,Actual value").Split(","c)
        For i As Integer = 0 To 3
            DataGridView1.Columns(i).HeaderText = heads(i)
            DataGridView1.Columns(i).ReadOnly = i < 3
        Next
        For i As Integer = 0 To Readings.GetLength(0) - 1
            DataGridView1.Rows.Add(GetLanString([Enum].GetName(GetType(Adjust), i), Names_TW(i), Names_E(i)), "", "", "")
        Next
        ComCmd.ReadMonitorData = True
        ComCmd.ReadJZData = True
        Timer1.Enabled = True
    End Sub

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.ReadJZData = False
        ComCmd.ReadMonitorData = False
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ComData_Err Then Exit Sub
        For i As Integer = 0 To Readings.GetLength(0) - 1
            DataGridView1.Rows(i).Cells(1).Value = RealTimeData(Readings(i, 0)) / Readings(i, 1)
            DataGridView1.Rows(i).Cells(2).Value = JZSJData(i)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim buf(Adjust.总数 - 1) As Long
        For i As Integer = 0 To buf.Length - 1
            buf(i) = &HFFFF&
            If i >= Readings.GetLength(0) Then Continue For
            Dim actual As String = CStr(DataGridView1.Rows(i).Cells(3).Value)
            Dim measured As Double = RealTimeData(Readings(i, 0)) / Readings(i, 1)
            If actual <> "" AndAlso measured <> 0 Then buf(i) = CLng(Math.Round(JZSJData(i) * Val(actual) / measured))
        Next
        JZDataBuf = buf
        ComCmd.WriteJZData = Addr_Adjust_1084
    End Sub
End Class
