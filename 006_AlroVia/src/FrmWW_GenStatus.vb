''' <summary>
''' The states and alarms the controller reports now, by name: bit k of the status words BitData
''' (registers 0 to 46, read every cycle in WorkMain case 2, bits as BitDataN numbers them) is named
''' by GetActionName(k) (Initial_Value.AlarmName); a bit named 保留 or Reserved is unused.
''' </summary>
Public Class FrmWW_GenStatus
    Inherits FrmWW_AIN24_Monitor

    Public Sub New()
        DataGridView1.ColumnCount = 1
        DataGridView1.Columns(0).HeaderText = "Status"
        DataGridView1.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
    End Sub

    Protected Friend Overrides Sub ShowValues()
        If BitData Is Nothing OrElse GetActionName Is Nothing Then Exit Sub
        Dim row As Integer = 0
        For k As Integer = 0 To Math.Min(GetActionName.Length, BitData.Length * 16) - 1
            Dim name As String = GetActionName(k)
            If BitDataN(k \ 16, k Mod 16) AndAlso name <> "" AndAlso Not name.StartsWith("保留") AndAlso Not name.StartsWith("Reserved") Then
                If DataGridView1.Rows.Count <= row Then DataGridView1.Rows.Add()
                DataGridView1(0, row).Value = name
                row += 1
            End If
        Next
        While DataGridView1.Rows.Count > row
            DataGridView1.Rows.RemoveAt(row)
        End While
    End Sub
End Class
