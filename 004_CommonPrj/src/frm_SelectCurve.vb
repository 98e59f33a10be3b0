''' <summary>
''' The curve chooser of the sensor pages: the eight points (X, Y) of a user curve. OK puts them
''' into Common.selectCurve.PointXY, which the pages copy into their curve registers (X is stored ×10).
''' </summary>
Public Class frm_SelectCurve
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Index i holds the X and Y boxes of curve point i+1, matching the eight PointXY entries used
    ''' by Load and OK.
    ''' </summary>
    Private TextX(7) As TextBox, TextY(7) As TextBox

    Public Sub New()
        Dim Button1 As New Button, Button2 As New Button
        Text = "Curve / 曲线"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        MaximizeBox = False
        MinimizeBox = False
        Controls.Add(New Label With {.Text = "X", .Location = New Point(40, 8), .AutoSize = True})
        Controls.Add(New Label With {.Text = "Y", .Location = New Point(130, 8), .AutoSize = True})
        ' Rows are 26 pixels apart, so the eighth row (i = 7) spans y 210 to 232 and sits above
        ' the buttons at 246.
        For i As Integer = 0 To 7
            Controls.Add(New Label With {.Text = CStr(i + 1), .Location = New Point(12, 32 + i * 26), .AutoSize = True})
            TextX(i) = New TextBox With {.Name = "TextX" & i}
            TextX(i).SetBounds(40, 28 + i * 26, 80, 22)
            TextY(i) = New TextBox With {.Name = "TextY" & i}
            TextY(i).SetBounds(130, 28 + i * 26, 80, 22)
            Controls.Add(TextX(i))
            Controls.Add(TextY(i))
        Next
        Button1.Text = "OK"
        Button1.DialogResult = DialogResult.OK
        Button1.SetBounds(54, 246, 75, 24)
        Button2.Text = "Cancel"
        Button2.DialogResult = DialogResult.Cancel
        Button2.SetBounds(135, 246, 75, 24)
        ' Only OK gets a handler, so Cancel closes the dialog without touching Common.selectCurve
        ' and the edits are lost.
        AddHandler Button1.Click, AddressOf Button1_Click
        Controls.AddRange(New Control() {Button1, Button2})
        AcceptButton = Button1
        CancelButton = Button2
        ClientSize = New Size(224, 280)
    End Sub

    ''' <summary>The last chosen curve is shown again.</summary>
    Private Sub frm_SelectCurve_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        For i As Integer = 0 To 7
            ' The boxes are filled from the shared selectCurve, so a new dialog shows the points
            ' the last OK stored.
            TextX(i).Text = CStr(Common.selectCurve.PointXY(i).X)
            TextY(i).Text = CStr(Common.selectCurve.PointXY(i).Y)
        Next
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs)
        For i As Integer = 0 To 7
            ' Val reads only the leading number, so "12.5abc" gives 12.5, and empty or non-numeric
            ' text gives 0.
            Common.selectCurve.PointXY(i).X = Val(TextX(i).Text)
            Common.selectCurve.PointXY(i).Y = Val(TextY(i).Text)
        Next
    End Sub
End Class
