Imports CommonPrj.Common

''' <summary>
''' The module settings page: one editor per entry of the configuration block, in the order of
''' Config_Module. Enabling the page again loads from the block when ReadValueFlag is set and
''' stores into it otherwise; closing it stores.
''' </summary>
Public Class FrmWW_Module
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One editor per entry of BigConfig_Module. Editor i stands for ConfigList(i) by position, in
    ''' both ReadValue and WriteValue.
    ''' </summary>
    Friend Editors(Config_Module.总数 - 1) As UserControl.EditConfig_

    Public Sub New()
        Dim names_C() As String = {"模块", "通信波特率", "停止位", "CAN通信波特率", "继电器输出口设置"}
        Dim names_TW() As String = {"模塊", "通信波特率", "停止位", "CAN通信波特率", "繼電器輸出口設置"}
        Dim names_E() As String = {"Module", "Baud rate", "Stop bits", "CAN baud rate", "Relay output"}
        ' Each name array is indexed by the editor number, so each needs at least Config_Module.总数
        ' entries.
        For i As Integer = 0 To Editors.Length - 1
            Editors(i) = New UserControl.EditConfig_
            ' The range 0 to 65535 covers every UInt16 value a register of the block can hold.
            Editors(i).CNumMax = 65535
            Editors(i).CNumMin = 0
            Editors(i).CTrackMax = 65535
            Editors(i).CName = If(Language = _Language.中文, names_C(i), If(Language = _Language.中文繁体, names_TW(i), names_E(i)))
            ' Rows are 32 pixels apart, so editor 2 sits at y = 12 + 2 * 32 = 76.
            Editors(i).Location = New Point(12, 12 + i * 32)
            Controls.Add(Editors(i))
        Next
        ClientSize = New Size(480, 12 + Editors.Length * 32)
    End Sub

    Private Sub FrmWW_Module_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ReadValue()
    End Sub

    ''' <summary>
    ''' Other code switches Enabled off and on to sync this page with the block. With ReadValueFlag
    ''' set, after a controller read or a file load, the page shows the block's values. With it
    ''' cleared, before a write or a save, the page stores its edits first.
    ''' </summary>
    Private Sub FrmWW_Module_EnabledChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.EnabledChanged
        If Enabled Then
            If ReadValueFlag Then
                ReadValue()
            Else
                WriteValue()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Storing on close keeps the edits in the block when the tree opens another page.
    ''' </summary>
    Private Sub FrmWW_Module_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        WriteValue()
    End Sub

    Private Sub ReadValue()
        For i As Integer = 0 To Editors.Length - 1
            Editors(i).CValue = BigConfig_Module.ConfigList(i).IndataValue
        Next
    End Sub

    Private Sub WriteValue()
        For i As Integer = 0 To Editors.Length - 1
            BigConfig_Module.ConfigList(i).IndataValue = Editors(i).CValue
        Next
    End Sub
End Class
