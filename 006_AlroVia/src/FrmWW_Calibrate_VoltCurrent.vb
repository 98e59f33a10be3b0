''' <summary>
''' Calibration of the measurements (Module calibrate → Data calibrate). While it is open the work
''' cycle reads the 57 calibration registers from CompanyJZAddr into JZSJData (ComCmd.ReadJZData,
''' WorkMain case 10), which Timer1 shows; word 0 is the control type that case 10 puts into
''' RadioButton1 (1) and RadioButton2 (0). Button1 hands the values typed into the New column and
''' the chosen type to case 11 (ComCmd.WriteJZData), which writes them after the controller
''' password.
''' </summary>
Public Class FrmWW_Calibrate_VoltCurrent
    Inherits System.Windows.Forms.Form

    Friend WithEvents Timer1 As New Timer With {.Interval = 500}
    Friend WithEvents Panel1 As New Panel With {.Dock = DockStyle.Top, .Height = 36}
    Friend WithEvents RadioButton1 As New RadioButton With {.Text = "1", .Location = New Point(8, 8), .Width = 60}
    Friend WithEvents RadioButton2 As New RadioButton With {.Text = "0", .Location = New Point(72, 8), .Width = 60}
    Friend WithEvents Button1 As New Button With {.Text = "Write", .Location = New Point(140, 6)}
    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False, .ColumnCount = 3}

    Public Sub New()
        Name = "Frm_Calibrate_VoltCurrent"
        ClientSize = New Size(400, 500)
        DataGridView1.Columns(0).HeaderText = "Register"
        DataGridView1.Columns(1).HeaderText = "Value"
        DataGridView1.Columns(2).HeaderText = "New"
        DataGridView1.Columns(0).ReadOnly = True
        DataGridView1.Columns(1).ReadOnly = True
        Panel1.Controls.AddRange(New Control() {RadioButton1, RadioButton2, Button1})
        Controls.AddRange(New Control() {DataGridView1, Panel1})
    End Sub

    Private Sub FrmWW_Calibrate_VoltCurrent_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ComCmd.ReadJZData = True
        Timer1.Start()
    End Sub

    Private Sub FrmWW_Calibrate_VoltCurrent_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.ReadJZData = False
        Timer1.Stop()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If JZSJData Is Nothing Then Exit Sub
        FrmWW_AIN24_Monitor.ShowRegisters(DataGridView1, 0, CompanyJZAddr + 1, JZSJData, 1, 56)
    End Sub

    ''' <summary>A type the user chose is kept until it is written (WorkMain case 10).</summary>
    Private Sub RadioButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.Click, RadioButton2.Click
        ControlTypeFlag = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ReDim JZDataBuf(56)
        JZDataBuf(0) = If(RadioButton1.Checked, 1, If(RadioButton2.Checked, 0, &HFFFF))
        TakeNewValues(DataGridView1, 1)
        ComCmd.WriteJZData = CLng(ModAddr) * 65536 + CompanyJZAddr
    End Sub

    ''' <summary>
    ''' Fills JZDataBuf from index first with the New column of grid, row 0 giving entry first; an
    ''' empty cell gives &amp;HFFFF, which case 11 skips. The cells taken are emptied.
    ''' </summary>
    Friend Shared Sub TakeNewValues(ByVal grid As DataGridView, ByVal first As Integer)
        For i As Integer = first To JZDataBuf.Length - 1
            JZDataBuf(i) = &HFFFF
            If i - first < grid.Rows.Count AndAlso CStr(grid(2, i - first).Value) <> "" Then
                JZDataBuf(i) = CUShort(grid(2, i - first).Value)
                grid(2, i - first).Value = Nothing
            End If
        Next
    End Sub
End Class
