''' <summary>
''' The event log of the 800/700 family: the page of Frm_Event with the 22 measured values each
''' record carries (EventLog columns 4 to 25, filled by ReadEventlog_More).
''' </summary>
Public Class FrmWW_Event_More
    Inherits Frm_Event

    Public Sub New()
        DataGridView1.ColumnCount = 26
    End Sub
End Class
