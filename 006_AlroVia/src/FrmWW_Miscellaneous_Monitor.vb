''' <summary>
''' The digital inputs as the controller's display names them. Opening the page queues one read of
''' the monitor configuration (ComCmd.ReadMonitorData, WorkMain case 2), which fills ModConfig and
''' the input labels of Monitor_string. An input set to function 0 shows its label, any other its
''' function's name (DInItemStr); its state is the bit of BitData(35) that JianKong36 names.
''' </summary>
Public Class FrmWW_Miscellaneous_Monitor
    Inherits FrmWW_EXP_Monitor

    Private Sub FrmWW_Miscellaneous_Monitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ComCmd.ReadMonitorData = True
    End Sub

    Protected Friend Overrides Sub ShowValues()
        If BitData Is Nothing Then Exit Sub
        Check_MonitoringControl()
        Dim names() As String
        With Monitor_string
            names = {.开关量输入口1显示字符串, .开关量输入口2显示字符串, .开关量输入口3显示字符串, .开关量输入口4显示字符串, .开关量输入口5显示字符串, .开关量输入口6显示字符串, .开关量输入口7显示字符串}
        End With
        For j As Integer = 1 To 7
            SetRow(j - 1, "IN " & j, DInItemStr(ModConfig(504 + 15 * (j - 1)), If(names(j - 1), "")), 35, GetType(Mod_ComProtocol.JianKong36), "输入口" & j & "状态")
        Next
    End Sub
End Class
