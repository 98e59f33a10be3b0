''' <summary>
''' The measured values: the AIN24 page over the monitor registers JianKongAddr to JianKongAddr +
''' 265, which the work cycle reads into RealTimeData every cycle (WorkMain case 2).
''' </summary>
Public Class FrmWW_Electric
    Inherits FrmWW_AIN24_Monitor

    Protected Friend Overrides Sub ShowValues()
        If RealTimeData IsNot Nothing Then ShowRegisters(DataGridView1, 0, JianKongAddr, RealTimeData, 0, RealTimeData.Length)
    End Sub
End Class
