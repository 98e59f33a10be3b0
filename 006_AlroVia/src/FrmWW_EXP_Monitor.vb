''' <summary>
''' Live page of the expansion discrete inputs and outputs. While it is open the work cycle reads
''' their configuration (registers 5000 and 6000) and the input labels into Monitor_string
''' (WorkMain case 2). The page, Timer1 of the AIN24 page, shows each input with its label and the
''' states the monitor words hold: inputs in BitData(36), the outputs of expansion modules 1 and 2
''' in BitData(38), at the bits Mod_ComProtocol names.
''' </summary>
Public Class FrmWW_EXP_Monitor
    Inherits FrmWW_AIN24_Monitor

    Public Sub New()
        DataGridView1.ColumnCount = 3
        DataGridView1.Columns(0).HeaderText = "No."
        DataGridView1.Columns(1).HeaderText = "Name"
        DataGridView1.Columns(2).HeaderText = "State"
    End Sub

    Protected Friend Overrides Sub ShowValues()
        If BitData Is Nothing Then Exit Sub
        Dim names() As String
        With Monitor_string
            names = {.扩展输入口1显示字符串, .扩展输入口2显示字符串, .扩展输入口3显示字符串, .扩展输入口4显示字符串, .扩展输入口5显示字符串, .扩展输入口6显示字符串, .扩展输入口7显示字符串, .扩展输入口8显示字符串,
                     .扩展输入口9显示字符串, .扩展输入口10显示字符串, .扩展输入口11显示字符串, .扩展输入口12显示字符串, .扩展输入口13显示字符串, .扩展输入口14显示字符串, .扩展输入口15显示字符串, .扩展输入口16显示字符串}
        End With
        For j As Integer = 1 To 16
            SetRow(j - 1, "IN " & j, names(j - 1), 36, GetType(Mod_ComProtocol.JianKong37), "扩展输入口" & j & "状态")
        Next
        For n As Integer = 1 To 2
            For j As Integer = 1 To 8
                SetRow(7 + n * 8 + j, "OUT " & n & "." & j, "", 38, GetType(Mod_ComProtocol.JianKong39), "扩展输出模块" & n & "输出口" & j & "状态")
            Next
        Next
    End Sub

    Protected Sub SetRow(ByVal row As Integer, ByVal no As String, ByVal name As String, ByVal word As Integer, ByVal bits As Type, ByVal member As String)
        If DataGridView1.Rows.Count <= row Then DataGridView1.Rows.Add()
        DataGridView1(0, row).Value = no
        DataGridView1(1, row).Value = name
        DataGridView1(2, row).Value = If(((BitData(word) >> CInt([Enum].Parse(bits, member))) And 1) = 1, "ON", "OFF")
    End Sub
End Class
