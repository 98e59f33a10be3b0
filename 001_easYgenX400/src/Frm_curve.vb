''' <summary>
''' The curve dialog of the sensor pages, driven by CurveDefine: it shows the eight points of the
''' chosen curve, the preset table's (Edit_*_Curve) or, for the other types, those kept in
''' BigConfig_1106. OK stores the points shown into BigConfig_1106; changed points of a preset
''' become the user curve, so Curve_Index goes to 1.
''' </summary>
Public Class Frm_curve
    ''' <summary>Where the sensor's points lie in BigConfig_1106: X at the offset, Y eight later.</summary>
    Private Function Offset() As Integer
        Return 16 * CurveDefine.Curve_Type
    End Function

    ''' <summary>The preset table of the sensor; a programmable input uses that of its sensor type.</summary>
    Private Function Presets() As String(,)
        Dim kind As _Curve_Type = If(CurveDefine.Curve_Type = _Curve_Type.可编程, CurveDefine.Sensor_Type_Specific, CurveDefine.Curve_Type)
        Select Case kind
            Case _Curve_Type.温度 : Return Edit_TemIn_Curve
            Case _Curve_Type.油压 : Return Edit_OilIn_Curve
            Case Else : Return Edit_FuelIn_Curve
        End Select
    End Function

    Private preset As Boolean

    Private Sub Frm_curve_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim table(,) As String = Presets()
        preset = CurveDefine.Curve_Index <= table.GetUpperBound(1) AndAlso table(0, CurveDefine.Curve_Index) IsNot Nothing
        Me.Text = CurveDefine.Curve_Caption & " - " & CurveDefine.Curve_Name
        DataGridView1.Columns(0).HeaderText = "X (Ω)"
        DataGridView1.Columns(1).HeaderText = "Y"
        DataGridView1.Rows.Clear()
        ReDim DisCurve.Points(7)
        For i As Integer = 0 To 7
            If preset Then
                DisCurve.Points(i) = New Point(Val(Mid(table(0, CurveDefine.Curve_Index), i * 5 + 1, 5)) * 10, Val(Mid(table(1, CurveDefine.Curve_Index), i * 5 + 1, 5)))
            Else
                DisCurve.Points(i) = New Point(BigConfig_1106.ConfigList(Offset() + i).IndataValue, BigConfig_1106.ConfigList(Offset() + 8 + i).IndataValue)
            End If
            DataGridView1.Rows.Add(DisCurve.Points(i).X / 10, DisCurve.Points(i).Y)
        Next
    End Sub

    ''' <summary>The points as entered, X times ten as BigConfig_1106 keeps them.</summary>
    Private Function GridPoints() As Point()
        Dim p(7) As Point
        For i As Integer = 0 To 7
            p(i) = New Point(CInt(Val(CStr(DataGridView1.Rows(i).Cells(0).Value)) * 10), CInt(Val(CStr(DataGridView1.Rows(i).Cells(1).Value))))
        Next
        Return p
    End Function

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        PictureBox1.Invalidate()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim p() As Point = GridPoints()
        If preset AndAlso Not p.SequenceEqual(DisCurve.Points) Then CurveDefine.Curve_Index = 1
        For i As Integer = 0 To 7
            BigConfig_1106.ConfigList(Offset() + i).IndataValue = p(i).X
            BigConfig_1106.ConfigList(Offset() + 8 + i).IndataValue = p(i).Y
        Next
        DialogResult = DialogResult.OK
    End Sub

    ''' <summary>Draws the points joined by lines, scaled to fill the box.</summary>
    Private Sub PictureBox1_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PictureBox1.Paint
        If DataGridView1.Rows.Count < 8 Then Exit Sub
        Dim p() As Point = GridPoints()
        Dim maxX As Integer = Math.Max(1, p.Max(Function(q) q.X)), maxY As Integer = Math.Max(1, p.Max(Function(q) q.Y))
        Dim w As Integer = PictureBox1.Width - 20, h As Integer = PictureBox1.Height - 20
        Dim pts() As PointF = p.Select(Function(q) New PointF(10 + q.X * w / maxX, 10 + h - q.Y * h / maxY)).ToArray()
        e.Graphics.DrawLines(Pens.Blue, pts)
    End Sub
End Class
