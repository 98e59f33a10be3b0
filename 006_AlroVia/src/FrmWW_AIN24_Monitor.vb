''' <summary>
''' Live page of the two AIN24 expansion modules. While it is open the work cycle reads registers
''' 7000 to 7437 into ModConfig 1591 to 2028 and 7438 to 7875 into 2029 to 2466 (WorkMain case 2);
''' Timer1 shows the registers of Blocks (ShowValues).
''' </summary>
Public Class FrmWW_AIN24_Monitor
    Inherits System.Windows.Forms.Form

    ''' <summary>Each row: first register, its index in ModConfig, number of registers.</summary>
    Protected Blocks(,) As Integer = {{7000, 1591, 876}}

    Friend WithEvents Timer1 As New Timer With {.Interval = 500}
    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .ColumnCount = 2}

    Public Sub New()
        ClientSize = New Size(400, 500)
        DataGridView1.Columns(0).HeaderText = "Register"
        DataGridView1.Columns(1).HeaderText = "Value"
        Controls.Add(DataGridView1)
    End Sub

    Private Sub FrmWW_AIN24_Monitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Timer1.Start()
    End Sub

    Private Sub FrmWW_AIN24_Monitor_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Stop()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ShowValues()
    End Sub

    Protected Friend Overridable Sub ShowValues()
        Dim row As Integer = 0
        For b As Integer = 0 To Blocks.GetUpperBound(0)
            ShowRegisters(DataGridView1, row, Blocks(b, 0), ModConfig, Blocks(b, 1), Blocks(b, 2))
            row += Blocks(b, 2)
        Next
    End Sub

    ''' <summary>
    ''' Puts count registers from reg, whose values stand in values from index first, into the
    ''' register and value columns of grid from row row on.
    ''' </summary>
    Friend Shared Sub ShowRegisters(ByVal grid As DataGridView, ByVal row As Integer, ByVal reg As Integer, ByVal values() As UShort, ByVal first As Integer, ByVal count As Integer)
        For k As Integer = 0 To count - 1
            If grid.Rows.Count <= row + k Then grid.Rows.Add()
            grid(0, row + k).Value = reg + k
            grid(1, row + k).Value = values(first + k)
        Next
    End Sub
End Class
