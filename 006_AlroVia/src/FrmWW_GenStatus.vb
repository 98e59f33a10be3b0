''' <summary>
''' The states and alarms the controller reports now, by name: bit k of the status words BitData
''' (registers 0 to 46, read every cycle in WorkMain case 2, bits as BitDataN numbers them) is named
''' by GetActionName(k) (Initial_Value.AlarmName); a bit named 保留 or Reserved is unused.
''' </summary>
Public Class FrmWW_GenStatus
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer1 As New Timer With {.Interval = 500}
    Friend WithEvents ListBox1 As New ListBox With {.Dock = DockStyle.Fill}

    Public Sub New()
        ClientSize = New Size(400, 500)
        Controls.Add(ListBox1)
    End Sub

    Private Sub FrmWW_GenStatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Timer1.Start()
    End Sub

    Private Sub FrmWW_GenStatus_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Stop()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ShowValues()
    End Sub

    Public Sub ShowValues()
        If BitData Is Nothing OrElse GetActionName Is Nothing Then Exit Sub
        Dim active As New List(Of String)
        For k As Integer = 0 To Math.Min(GetActionName.Length, BitData.Length * 16) - 1
            Dim name As String = GetActionName(k)
            If BitDataN(k \ 16, k Mod 16) AndAlso name <> "" AndAlso Not name.StartsWith("保留") AndAlso Not name.StartsWith("Reserved") Then active.Add(name)
        Next
        If Not active.SequenceEqual(ListBox1.Items.Cast(Of String)) Then
            ListBox1.Items.Clear()
            ListBox1.Items.AddRange(active.ToArray())
        End If
    End Sub
End Class
