''' <summary>
''' The curve dialog of the analog-input page (FrmWW_Sensor1_3, Button1): shows the curve chosen
''' in Curve_CommBox under Curve_Caption, and edits the eight user points of the sensor chosen by
''' AnalogInputNum. Each sensor's points stand in its configuration block, 17 words after its start
''' (277, 328, 371): eight X values (resistance) and then eight Y values (signed).
''' </summary>
Public Class Frm_curve
    Inherits System.Windows.Forms.Form

    Private PointAddr As Integer

    Friend WithEvents Label1 As New Label With {.Dock = DockStyle.Top}
    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False, .ColumnCount = 2}
    Friend WithEvents Button1 As New Button With {.Text = "OK", .Dock = DockStyle.Bottom}

    Public Sub New()
        ClientSize = New Size(300, 300)
        StartPosition = FormStartPosition.CenterParent
        AcceptButton = Button1
        DataGridView1.Columns(0).HeaderText = "X"
        DataGridView1.Columns(1).HeaderText = "Y"
        Controls.AddRange(New Control() {DataGridView1, Label1, Button1})
    End Sub

    Private Sub Frm_curve_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Text = Curve_Caption
        Label1.Text = Curve_CommBox.Text
        PointAddr = New Integer() {277, 328, 371}(AnalogInputNum - 1) + 17
        For k As Integer = 0 To 7
            DataGridView1.Rows.Add(IndataConfig(PointAddr + k), Cint16(IndataConfig(PointAddr + 8 + k)))
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        For k As Integer = 0 To 7
            IndataConfig(PointAddr + k) = CUShort(DataGridView1(0, k).Value)
            IndataConfig(PointAddr + 8 + k) = Cuint16(CShort(DataGridView1(1, k).Value))
        Next
        DialogResult = DialogResult.OK
    End Sub
End Class
