Imports CommonPrj.Common

''' <summary>
''' The version page: the monitor words RealTimeData(0..5), read by the work cycle while the page is
''' open (ComCmd.ReadMonitorData) and shown once a second.
''' </summary>
Public Class FrmWW_Version
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One value label per monitor word. Label i shows RealTimeData(i), which Main_BigCycle fills
    ''' from InData while ReadMonitorData is set.
    ''' </summary>
    Private Values(Monitor.总数 - 1) As Label
    Private WithEvents Timer1 As New Timer

    Public Sub New()
        ' The name arrays are indexed per label, so each needs at least Monitor.总数 entries.
        Dim names_C() As String = {"软件版本", "硬件版本", "发布年", "发布月", "发布日", "控制器软件版本2"}
        Dim names_TW() As String = {"軟件版本", "硬件版本", "發佈年", "發佈月", "發佈日", "控制器軟件版本2"}
        Dim names_E() As String = {"Software version", "Hardware version", "Release year", "Release month", "Release day", "Controller software version 2"}
        For i As Integer = 0 To Values.Length - 1
            Dim name As New Label
            name.AutoSize = True
            name.Text = If(Language = _Language.中文, names_C(i), If(Language = _Language.中文繁体, names_TW(i), names_E(i)))
            ' Rows are 26 pixels apart, with names at x = 12 and values at x = 220.
            name.Location = New Point(12, 14 + i * 26)
            Values(i) = New Label
            Values(i).AutoSize = True
            Values(i).Location = New Point(220, 14 + i * 26)
            Controls.Add(name)
            Controls.Add(Values(i))
        Next
        ClientSize = New Size(400, 20 + Values.Length * 26)
        Timer1.Interval = 1000
    End Sub

    ''' <summary>
    ''' The first display shows whatever RealTimeData already holds. Polling starts only once the
    ''' flag is set, and the timer shows new values within a second.
    ''' </summary>
    Private Sub FrmWW_Version_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ShowValues()
        Timer1.Enabled = True
        ComCmd.ReadMonitorData = True
    End Sub

    ''' <summary>
    ''' Clearing the flag stops the monitor reads in the work cycle once another page replaces this
    ''' one.
    ''' </summary>
    Private Sub FrmWW_Version_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ComCmd.ReadMonitorData = False
        Timer1.Enabled = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer1.Tick
        ShowValues()
    End Sub

    Private Sub ShowValues()
        For i As Integer = 0 To Values.Length - 1
            Values(i).Text = RealTimeData(i)
        Next
    End Sub
End Class
