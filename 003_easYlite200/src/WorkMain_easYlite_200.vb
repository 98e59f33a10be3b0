Imports CommonPrj.Common

Module WorkMain_easYlite_200

    ''' <summary>
    ''' One step of the polling state machine per call, in the pattern of the other parts: WorkNum
    ''' is incremented on entry, so setting it to N runs case N+1 next; 0 after a failure runs case
    ''' 1, which drops every pending command.
    ''' </summary>
    Public Sub Main_BigCycle()
        WorkNum = WorkNum + 1
        Select Case WorkNum
            Case 1
                ComCmd.RConfig = False
                ComCmd.WConfig = False
                ProgressBar.Visible = False
                ProgressBar.Value = 0
                If Com_Err = False Then Com_Refresh = True
            Case 2
                If ComCmd.ReadMonitorData Then
                    If ReadWriteData(ModAddr, 3, Addr_Monitor, Monitor.总数) = False Then WorkNum = 0 : Exit Sub
                    For i As Integer = 0 To Monitor.总数 - 1
                        RealTimeData(i) = InData(i)
                    Next
                End If
                If ComCmd.RConfig Then
                    WorkNum = 2
                ElseIf ComCmd.WConfig Then
                    WorkNum = 3
                Else
                    WorkNum = 1
                End If
            Case 3  '读配置
                If ComCmd.RConfig = False Then Exit Sub
                ProgressBar.Value = 30
                If BigConfig_Module.ReadConfig() = False Then
                    WorkNum = 0
                    MsgBox(Info(info_Text.读取数据失败), MsgBoxStyle.Information)
                    Exit Sub
                End If
                ProgressBar.Value = 100
                ' The open page reloads from the block when it is enabled again with the flag set;
                ' cleared again, so a dialog later stores the page's edits instead.
                ReadValueFlag = True
                If fr IsNot Nothing Then
                    fr.Enabled = False
                    fr.Enabled = True
                End If
                ReadValueFlag = False
                ComCmd.RConfig = False
                ProgressBar.Visible = False
                MsgBox(Info(info_Text.读取配置完成), MsgBoxStyle.Information)
            Case 4  '写配置
                If ComCmd.WConfig = False Then Exit Sub
                Select Case ReadModulePassword()
                    Case ReadPWResult.Error
                        ComCmd.WConfig = False
                        MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information)
                        Exit Sub
                    Case ReadPWResult.Cancel
                        ComCmd.WConfig = False
                        ProgressBar.Visible = False
                        Exit Sub
                End Select
                ' The open page stores its edits into the block first.
                ReadValueFlag = False
                If fr IsNot Nothing Then
                    fr.Enabled = False
                    fr.Enabled = True
                End If
                ProgressBar.Visible = True
                ProgressBar.Value = 10
                If BigConfig_Module.ReadModValue() AndAlso BigConfig_Module.WriteConfig(10, 90) Then
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.设置成功), MsgBoxStyle.Information)
                Else
                    WorkNum = 0
                    ComCmd.WConfig = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information)
                End If
            Case Else
                WorkNum = 1
        End Select
    End Sub
End Module
