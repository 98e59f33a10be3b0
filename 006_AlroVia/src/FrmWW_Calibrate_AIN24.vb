''' <summary>
''' Calibration of an AIN24 expansion module on the link. While it is open and the module answers
''' as an AIN24 (register 25 = 2596), the work cycle reads its measured values (registers 0 to 26)
''' into AIN24_RValue, its calibration coefficients (10000 to 10030) into AIN24_RXishu and
''' registers AIN24_15_19_Addr to +9 into AIN24_15_19 (WorkMain case 2); Timer1 shows them.
''' Button1 hands the coefficients typed into the New column to case 11 (ComCmd.WriteJZData), which
''' writes them after the controller password.
''' </summary>
Public Class FrmWW_Calibrate_AIN24
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer1 As New Timer With {.Interval = 500}
    Friend WithEvents Button1 As New Button With {.Text = "Write", .Dock = DockStyle.Top}
    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False, .ColumnCount = 3}
    Friend WithEvents DataGridView2 As New DataGridView With {.Dock = DockStyle.Left, .Width = 200, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .ColumnCount = 2}

    Public Sub New()
        ClientSize = New Size(560, 500)
        DataGridView1.Columns(0).HeaderText = "Register"
        DataGridView1.Columns(1).HeaderText = "Value"
        DataGridView1.Columns(2).HeaderText = "New"
        DataGridView1.Columns(0).ReadOnly = True
        DataGridView1.Columns(1).ReadOnly = True
        DataGridView2.Columns(0).HeaderText = "Register"
        DataGridView2.Columns(1).HeaderText = "Value"
        Controls.AddRange(New Control() {DataGridView1, DataGridView2, Button1})
    End Sub

    Private Sub FrmWW_Calibrate_AIN24_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Timer1.Start()
    End Sub

    Private Sub FrmWW_Calibrate_AIN24_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Timer1.Stop()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        FrmWW_AIN24_Monitor.ShowRegisters(DataGridView1, 0, 10000, AIN24_RXishu, 0, 31)
        FrmWW_AIN24_Monitor.ShowRegisters(DataGridView2, 0, 0, AIN24_RValue, 0, 27)
        FrmWW_AIN24_Monitor.ShowRegisters(DataGridView2, 27, AIN24_15_19_Addr, AIN24_15_19, 0, 10)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReDim JZDataBuf(30)
        FrmWW_Calibrate_VoltCurrent.TakeNewValues(DataGridView1, 0)
        ComCmd.WriteJZData = CLng(ModAddr) * 65536 + 10000
    End Sub
End Class
