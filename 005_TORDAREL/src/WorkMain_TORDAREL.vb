Imports CommonPrj.Common
Imports easYlite_200.Common_easYlite_200

Module WorkMain_TORDAREL

    ''' <summary>
    ''' One step of the polling state machine per call, as in the other parts: WorkNum is
    ''' incremented on entry, so setting it to N runs case N+1 next; 0 after a failure runs case 1,
    ''' which drops every pending command. Monitoring sets GSMSignal and RS485Signal for the main
    ''' window's status bar.
    ''' </summary>
    Public Sub Main_BigCycle()
        ' WorkNum is a Byte that is incremented before the Select, so every jump below is stored
        ' as the target case minus one.
        WorkNum = WorkNum + 1
        Select Case WorkNum
            Case 1
                ComCmd.RConfig = False
                ComCmd.WConfig = False
                ProgressBar.Visible = False
                ProgressBar.Value = 0
                ' A refresh is requested only while no communication error is flagged.
                If Com_Err = False Then Com_Refresh = True
            Case 2
                If ComCmd.ReadMonitorData Then
                    ' On a failed monitor read, WorkNum = 0 makes the next call run case 1, which
                    ' clears both commands and hides the progress bar.
                    If ReadWriteData(ModAddr, 3, Addr_Monitor, Monitor.总数) = False Then WorkNum = 0 : Exit Sub
                    GSMSignal = easYlite_200.Define_easYlite_200.InData(Monitor.GSM信号)
                    ' Any value other than 1, including 0, gives False.
                    RS485Signal = easYlite_200.Define_easYlite_200.InData(Monitor.RS485状态) = 1
                End If
                ' A read wins when both commands are set. 2 leads to case 3, 3 to case 4, and 1
                ' back to case 2, so monitoring repeats while idle.
                If ComCmd.RConfig Then
                    WorkNum = 2
                ElseIf ComCmd.WConfig Then
                    WorkNum = 3
                Else
                    WorkNum = 1
                End If
            Case 3  '读配置
                ' WorkNum stays 3, so the next call runs case 4. That exits when WConfig is False,
                ' and Case Else then returns the cycle to case 2.
                If ComCmd.RConfig = False Then Exit Sub
                ProgressBar.Value = 30
                If BigConfig_GSM1.ReadConfig() = False Then
                    WorkNum = 0
                    MsgBox(Info(info_Text.读取数据失败), MsgBoxStyle.Information)
                    Exit Sub
                End If
                ProgressBar.Value = 100
                ' With the flag True, the Enabled toggle has the open page show the block just
                ' read. It is cleared right after, so later toggles store edits instead.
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
                ' The password is checked before any write. Error and Cancel clear WConfig but
                ' keep WorkNum 4, so the next call falls to Case Else.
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
                ' The flag is False here, so the toggle makes the open page store its edits into
                ' the block before it is written.
                ReadValueFlag = False
                If fr IsNot Nothing Then
                    fr.Enabled = False
                    fr.Enabled = True
                End If
                ProgressBar.Visible = True
                ProgressBar.Value = 10
                ' AndAlso skips WriteConfig when ReadModValue fails, and either failure takes the
                ' Else branch.
                If BigConfig_GSM1.ReadModValue() AndAlso BigConfig_GSM1.WriteConfig(10, 90) Then
                    ComCmd.WConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(info_Text.设置成功), MsgBoxStyle.Information)
                Else
                    ' This branch leaves the progress bar visible. Case 1, reached through WorkNum
                    ' = 0, hides it.
                    WorkNum = 0
                    ComCmd.WConfig = False
                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information)
                End If
            Case Else
                ' Any WorkNum past 4, such as 5 after case 4, resets to 1, so the next call runs
                ' case 2.
                WorkNum = 1
        End Select
    End Sub
End Module
