''' <summary>
''' The curve dialog of the sensor pages: shows the curve CurveDefine names (its caption, type and
''' index) as eight points, X the sensor resistance in ohm and Y the reading. A preset curve shows
''' its Edit_*_Curve points; any other shows the points in BigConfig_1106 (eight X times ten, then
''' eight Y, from 16 * Curve_Type), which OK stores back when the curve is the user curve.
''' </summary>
Public Class Frm_curve
    Inherits System.Windows.Forms.Form

    Private Base As Integer

    Friend WithEvents Label1 As New Label With {.Dock = DockStyle.Top}
    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .RowHeadersVisible = False, .ColumnCount = 2}
    Friend WithEvents Button1 As New Button With {.Text = "OK", .Dock = DockStyle.Bottom}

    Public Sub New()
        ClientSize = New Size(300, 300)
        StartPosition = FormStartPosition.CenterParent
        AcceptButton = Button1
        DataGridView1.Columns(0).HeaderText = "X (Ω)"
        DataGridView1.Columns(1).HeaderText = "Y"
        Controls.AddRange(New Control() {DataGridView1, Label1, Button1})
    End Sub

    Private Sub Frm_curve_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Text = CurveDefine.Curve_Caption
        Label1.Text = CurveDefine.Curve_Name
        Base = CurveDefine.Curve_Type * 16
        Dim preset(,) As String = {Edit_TemIn_Curve, Edit_OilIn_Curve, Edit_FuelIn_Curve}(CurveDefine.Curve_Type)
        Dim hasPreset As Boolean = Not CurveDefine.Curve_User AndAlso CurveDefine.Curve_Index <= preset.GetUpperBound(1) AndAlso preset(0, CurveDefine.Curve_Index) IsNot Nothing
        For k As Integer = 0 To 7
            If hasPreset Then
                DataGridView1.Rows.Add(Val(Mid(preset(0, CurveDefine.Curve_Index), k * 5 + 1, 5)), Val(Mid(preset(1, CurveDefine.Curve_Index), k * 5 + 1, 5)))
            Else
                DataGridView1.Rows.Add(BigConfig_1106.ConfigList(Base + k).IndataValue / 10, BigConfig_1106.ConfigList(Base + 8 + k).IndataValue)
            End If
        Next
        DataGridView1.ReadOnly = Not CurveDefine.Curve_User
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If CurveDefine.Curve_User Then
            For k As Integer = 0 To 7
                BigConfig_1106.ConfigList(Base + k).IndataValue = CUShort(Val(DataGridView1(0, k).Value) * 10)
                BigConfig_1106.ConfigList(Base + 8 + k).IndataValue = CUShort(Val(DataGridView1(1, k).Value))
            Next
        End If
        DialogResult = DialogResult.OK
    End Sub
End Class
