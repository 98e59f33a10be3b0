''' <summary>
''' The controller's event log. Button1 asks the work cycle to read the log (ComCmd.ReadEventLog,
''' WorkMain case 8), which fills EventLog and calls ReadLog; Button2 asks it to clear the log
''' (ComCmd.ClrEventLog, case 9), which empties this grid when the controller took the clear.
''' </summary>
Public Class Frm_Event
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel1 As New Panel With {.Dock = DockStyle.Top, .Height = 36}
    Friend WithEvents Button1 As New Button With {.Text = "Read", .Location = New Point(8, 6)}
    Friend WithEvents Button2 As New Button With {.Text = "Clear", .Location = New Point(92, 6)}
    Friend WithEvents Label1 As New Label With {.Location = New Point(180, 10), .AutoSize = True}
    Friend WithEvents DataGridView1 As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False}

    Public Sub New()
        ClientSize = New Size(640, 400)
        DataGridView1.ColumnCount = 4
        SetHeaders(DataGridView1)
        Panel1.Controls.AddRange(New Control() {Button1, Button2, Label1})
        Controls.AddRange(New Control() {DataGridView1, Panel1})
    End Sub

    ''' <summary>Names the columns a record's type, event name, date and time fill (EventLog 0 to 3).</summary>
    Friend Shared Sub SetHeaders(ByVal grid As DataGridView)
        Dim names() As String = {"Type", "Event", "Date", "Time"}
        For k As Integer = 0 To 3
            grid.Columns(k).HeaderText = names(k)
        Next
    End Sub

    ''' <summary>Shows the records the last read left in EventLog.</summary>
    Public Sub ReadLog()
        FillGrid(DataGridView1)
    End Sub

    ''' <summary>
    ''' One row per record of EventLog, as many columns as the grid has. A log without records is
    ''' the 1 by 1 array the readers leave, and the rows stop at the first record with no event
    ''' name, as the readers do.
    ''' </summary>
    Friend Shared Sub FillGrid(ByVal grid As DataGridView)
        grid.Rows.Clear()
        If EventLog.GetUpperBound(1) < grid.ColumnCount - 1 Then Exit Sub
        For i As Integer = 0 To EventLog.GetUpperBound(0)
            If EventLog(i, 1) Is Nothing Then Exit For
            Dim row(grid.ColumnCount - 1) As Object
            For k As Integer = 0 To row.Length - 1
                row(k) = EventLog(i, k)
            Next
            grid.Rows.Add(row)
        Next
    End Sub

    Private Sub Frm_Event_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Label1.Text = CurrentMonitorModuleName & " " & CurrentMonitorModuleVer
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ComCmd.ReadEventLog = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ComCmd.ClrEventLog = True
    End Sub
End Class
