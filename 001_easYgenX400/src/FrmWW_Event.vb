Imports CommonPrj.Common

''' <summary>
''' The event log: Button1 asks Main_BigCycle to read it (ComCmd.ReadEventLog, filling
''' EventRecord), Button2 to clear it (ComCmd.ClrEventLog); the grid is refilled when either is
''' done.
''' </summary>
Public Class FrmWW_Event
    Private Sub Frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Button1.Text = Info(ParaSet_X400.info_Text.读历史记录)
        Button2.Text = Info(ParaSet_X400.info_Text.删除历史记录)
        ' 21 columns, matching the 21 names in each language string and the 21 values ShowEvents
        ' adds per row.
        DataGridView1.ColumnCount = 21
        Dim heads() As String = GetLanString(
            "类型,事件,日期,时间,市电UAB,市电UBC,市电UCA,市电频率,发电UAB,发电UBC,发电UCA,发电频率,A相电流,B相电流,C相电流,水温,油压,液位,转速,电池电压,有功功率",
            "類型,事件,日期,時間,市電UAB,市電UBC,市電UCA,市電頻率,發電UAB,發電UBC,發電UCA,發電頻率,A相電流,B相電流,C相電流,水溫,油壓,液位,轉速,電池電壓,有功功率",
            "Type,Event,Date,Time,Mains L1-L2,Mains L2-L3,Mains L3-L1,Mains Hz,Gen. L1-L2,Gen. L2-L3,Gen. L3-L1,Gen. Hz,L1 A,L2 A,L3 A,Temp.,Oil press.,Level,Speed,Battery V,kW").Split(","c)
        For i As Integer = 0 To heads.Length - 1
            DataGridView1.Columns(i).HeaderText = heads(i)
        Next
        ' Both are shared events, so the handlers are attached here and detached on close; left
        ' attached, a closed form would still be called.
        AddHandler ReadOverEvent, AddressOf ShowEvents
        AddHandler Clear_Event, AddressOf ClearEvents
        ' Shows any records already held, so reopening the page needs no new read.
        ShowEvents()
    End Sub

    Private Sub Frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        RemoveHandler ReadOverEvent, AddressOf ShowEvents
        RemoveHandler Clear_Event, AddressOf ClearEvents
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        ProgressBar.Visible = True
        ' The click sets the request flag and shows the progress bar; the rows appear through
        ' ShowEvents once ReadOverEvent is raised.
        ComCmd.ReadEventLog = True
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancel leaves the log untouched; only Ok raises the clear request.
        If MsgBox(Info(ParaSet_X400.info_Text.确定删除吗), MsgBoxStyle.OkCancel Or MsgBoxStyle.Information, Info(ParaSet_X400.info_Text.警告)) = MsgBoxResult.Ok Then
            ComCmd.ClrEventLog = True
        End If
    End Sub

    Private Sub ClearEvents()
        ' ReDim to -1 leaves an empty array, not Nothing, so ShowEvents clears the grid and adds
        ' no rows.
        ReDim EventRecord(-1)
        ShowEvents()
    End Sub

    ''' <summary>One row per record, newest first.</summary>
    Private Sub ShowEvents()
        ' Clearing first keeps a refill from adding rows twice; with no records read yet (Nothing)
        ' the grid stays empty.
        DataGridView1.Rows.Clear()
        If EventRecord Is Nothing Then Exit Sub
        For Each r As _EventRecord In EventRecord
            DataGridView1.Rows.Add(r.EventType, r.EventItem, r.EventDate, r.EventTime, r.市电UAB, r.市电UBC, r.市电UCA, r.市电频率, r.发电UAB, r.发电UBC, r.发电UCA, r.发电频率,
                                   r.A相电流, r.B相电流, r.C相电流, r.水温温度值, r.油压值, r.液位值, r.转速, r.电池电压, r.有功功率)
        Next
    End Sub
End Class
