''' <summary>
''' System tool of the 700/800 family that writes the controller's display texts. Button2 encodes
''' the texts of DataGridView1 into MenuString (WriteZiKu) and asks the work cycle to write them
''' (ComCmd.WriteLangString, WorkMain case 14); characters the controller's font lacks go first
''' (cases 12 and 13), as for a configuration write. The write paths enable Button2 again when
''' they end.
''' </summary>
Public Class Frm_Translate
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button2 As New Button With {.Text = "Write", .Dock = DockStyle.Top}
    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ColumnCount = 1}

    Public Sub New()
        ClientSize = New Size(400, 500)
        DataGridView1.Columns(0).HeaderText = "Text"
        DataGridView1.Columns(0).Width = 300
        Controls.AddRange(New Control() {DataGridView1, Button2})
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Enabled = False
        MenuString = ""
        ByteNum = ""
        For Each row As DataGridViewRow In DataGridView1.Rows
            If Not row.IsNewRow Then WriteZiKu(CStr(row.Cells(0).Value))
        Next
        If Len(ByteNum) <> 0 Then
            ComCmd.WriteFlag = True
            ComCmd.WriteChars = True
        End If
        ReturnFlag = True
        ComCmd.WriteLangString = True
    End Sub
End Class
