''' <summary>
''' The SD-card history of the 800/1800. While the page is open the work cycle reads the record
''' count each tick (ComCmd.ReadSDCard_Count, WorkMain case 2) and shows it through
''' ReadSDCard_Count; Button1 asks it to read the records from NumericUpDown1 to NumericUpDown2
''' (ComCmd.ReadSDCard_Data, FC0C), which it shows through ReadSDCard_Data.
''' </summary>
Public Class FrmWW_SDCard
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As New Panel With {.Dock = DockStyle.Top, .Height = 36}
    Friend WithEvents Label1 As New Label With {.Location = New Point(8, 10), .Size = New Size(150, 20)}
    Friend WithEvents NumericUpDown1 As New NumericUpDown With {.Location = New Point(164, 8), .Width = 80, .Minimum = 1, .Maximum = 99999999}
    Friend WithEvents NumericUpDown2 As New NumericUpDown With {.Location = New Point(250, 8), .Width = 80, .Minimum = 1, .Maximum = 99999999}
    Friend WithEvents Button1 As New Button With {.Text = "Read", .Location = New Point(340, 6), .Enabled = False}
    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False, .ColumnCount = 26}

    Public Sub New()
        ClientSize = New Size(640, 400)
        Frm_Event.SetHeaders(DataGridView1)
        Panel1.Controls.AddRange(New Control() {Label1, NumericUpDown1, NumericUpDown2, Button1})
        Controls.AddRange(New Control() {DataGridView1, Panel1})
    End Sub

    ''' <summary>Shows the record count, or the card state when the card is not ready.</summary>
    Public Sub ReadSDCard_Count(ByVal text As String, ByVal ready As Boolean)
        Label1.Text = text
        Button1.Enabled = ready
    End Sub

    ''' <summary>Shows the records the read left in EventLog; a failed read leaves the grid as it was.</summary>
    Public Sub ReadSDCard_Data(ByVal ok As Boolean)
        If ok Then Frm_Event.FillGrid(DataGridView1)
    End Sub

    Private Sub FrmWW_SDCard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ComCmd.ReadSDCard_Count = True
    End Sub

    Private Sub FrmWW_SDCard_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.ReadSDCard_Count = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        SDCard_StartID = NumericUpDown1.Value
        SDCard_EndID = NumericUpDown2.Value
        ComCmd.ReadSDCard_Data = True
    End Sub
End Class
