' Runs the polling and command cycle for the module at ModAddr as a step machine. Each call to
' Main_BigCycle advances the shared WorkNum counter by one and runs a single step. Step 2 polls
' status bits and 98 live registers, then picks the next step from the ComCmd request flags. Each
' later step carries out one request, clears its flag and lets the counter move on to the next
' step. A communication failure sets WorkNum to 0, so the next call restarts at step 1, which
' clears every pending request; progress and results are reported through ProgressBar and message
' boxes.
Imports CommonPrj
Imports CommonPrj.Common
Imports CommonPrj.SharedFun

Module WorkMain_X400

    ''' <summary>
    ''' Must be called repeatedly. The counter is incremented before dispatch, so code that wants
    ''' step N next stores N - 1 in WorkNum. A step that exits without touching WorkNum lets the
    ''' next call run step N + 1.
    ''' </summary>
    Public Sub Main_BigCycle()
        WorkNum = WorkNum + 1
        ' A pending adjustment write takes priority over whatever step was due: any positive
        ' WriteJZData jumps straight to step 9. After that step the counter runs to 10, hits Case
        ' Else and resumes polling.
        If ComCmd.WriteJZData > 0 Then
            WorkNum = 9
        End If
        Select Case WorkNum
            ' Reached at start-up or after any failure (WorkNum 0). It drops every pending request
            ' so a half-finished command is not retried. It also sets RModeConfig, so the first
            ' polling pass goes on through step 3.
            Case 1
                ComCmd.RConfig = False
                ComCmd.WConfig = False
                ComCmd.RData = 0
                ComCmd.RLCDDisPlay = True
                ComCmd.RModeConfig = True
                ComCmd.WriteJZData = 0
                ComCmd.RemoteControl = 0
                ComCmd.ReadEventLog = False
                ComCmd.ClrEventLog = False
                ComCmd.WritePicture = False
                ' Alarm state falls back to Safety until step 2 has read the status bits again.
                AlarmType = Common._AlarmType.Safety
                ProgressBar.Visible = False
                ProgressBar.Value = 0
                ' Com_Refresh is raised only while Com_Err is False; otherwise it keeps its
                ' previous value.
                If Com_Err = False Then Com_Refresh = True
            Case 2
                ' Function 1 reads 88 status bits from address 0. Bit 2 of RealTimeByteData(0) is
                ' tested before bit 1, so a byte with both set reports Shutdown, not Warning.
                If ReadWriteData(ModAddr, 1, &H0, 88, False) = False Then WorkNum = 0 : Exit Sub
                If BitByteN(RealTimeByteData(0), 2) = True Then
                    AlarmType = Common._AlarmType.Shutdown
                ElseIf BitByteN(RealTimeByteData(0), 1) = True Then
                    AlarmType = Common._AlarmType.Warning
                Else
                    AlarmType = Common._AlarmType.Safety
                End If

                ' With monitoring off the step ends here with WorkNum still 2. The machine then
                ' walks through steps 3 to 9, each returning at once when its flag is clear, until
                ' Case Else brings it back to polling.
                If ComCmd.ReadMonitorData = False Then Exit Sub

                ' Function 3 reads 98 holding registers from address 0 into RealTimeData(0..97).
                ' RealTimeData(50) then serves as the level that gates the 4000/4100 blocks (>=
                ' 20) and the 5000 block (>= 21) everywhere below.
                If ReadWriteData(ModAddr, 3, 0, 98, False) = False Then WorkNum = 0 : Exit Sub
                For i As Int32 = 0 To 97
                    RealTimeData(i) = InData(i)
                Next i
                If RealTimeData(50) >= 20 Then
                    ' The extra 64 bits at address 88 are requested only when RealTimeData(50) is
                    ' at least 20.
                    If ReadWriteData(ModAddr, 1, 88, 64, False) = False Then WorkNum = 0 : Exit Sub 'Read DI Sources 2.1.8
                End If
                ' ReadModdataCount climbs from 0 to 6. Counts 0 to 5 only increment, and count 6
                ' resets and reads, so the block values refresh on every seventh polling pass.
                If ReadModdataCount <= 5 Then
                    ReadModdataCount = ReadModdataCount + 1
                Else
                    ReadModdataCount = 0
                    If BigConfig_1000.ReadModValue = False Then WorkNum = 0 : Exit Sub
                    If BigConfig_2000.ReadModValue = False Then WorkNum = 0 : Exit Sub
                    If RealTimeData(50) >= 20 Then
                        If BigConfig_4000.ReadModValue = False Then WorkNum = 0 : Exit Sub
                        If BigConfig_4100.ReadModValue = False Then WorkNum = 0 : Exit Sub
                    End If
                End If

                ' While ReadJZData is set, 22 (&H16) registers from Addr_Adjust_1084 are copied
                ' into JZSJData(0..21) on every polling pass.
                If ComCmd.ReadJZData = True Then
                    If ReadWriteData(ModAddr, 3, Mod_Enum_X400.Addr_Adjust_1084, &H16, False) = False Then WorkNum = 0 : Exit Sub 'Adjust_1 Output Address 1084
                    For i As Int32 = 0 To 21
                        JZSJData(i) = InData(i)
                    Next
                End If

                ' Each branch stores one less than the step to run: RModeConfig leads to step 3,
                ' RemoteControl to 4, RConfig to 5, WConfig to 6, ReadEventLog to 7, ClrEventLog
                ' to 8 and an all-ones WriteJZData to 9. When several flags are set, the first
                ' match wins, and the others are served as the machine falls through the later
                ' steps. With no request, 1 makes the next call poll again.
                If ComCmd.RModeConfig = True Then
                    WorkNum = 2
                ElseIf ComCmd.RemoteControl <> 0 Then
                    WorkNum = 3
                ElseIf ComCmd.RConfig = True Then
                    WorkNum = 4
                ElseIf ComCmd.WConfig = True Then
                    WorkNum = 5
                ElseIf ComCmd.ReadEventLog = True Then
                    WorkNum = 6
                ElseIf ComCmd.ClrEventLog = True Then
                    WorkNum = 7
                ElseIf ComCmd.WriteJZData = &HFFFFFFFFFFFFFFFFUL Then
                    WorkNum = 8
                Else
                    WorkNum = 1
                End If

            ' Only consumes the RModeConfig request. With no request it returns, and the next call
            ' moves on to step 4.
            Case 3  '模块模式设置
                If ComCmd.RModeConfig = False Then Exit Sub
                ComCmd.RModeConfig = False
            Case 4  '遥控命令写入
                If ComCmd.RemoteControl <> 0 Then
                    ' Function 5 with value &HFF00 switches one coil on. RemoteControl holds the
                    ' coil number plus one so that 0 can mean no command; for example,
                    ' RemoteControl = 3 writes coil 2. The request is cleared on success and
                    ' failure alike so it is never repeated, and a failure also restarts at step
                    ' 1.
                    If ReadWriteData(ModAddr, 5, ComCmd.RemoteControl - 1, &HFF00, False) = False Then
                        WorkNum = 0
                        ComCmd.RemoteControl = 0
                    Else
                        ComCmd.RemoteControl = 0
                    End If
                End If

            Case 5
                ' Reads the full configuration in a fixed order. Live registers are refreshed
                ' first so that RealTimeData(50) decides which optional blocks are read. The first
                ' block that fails aborts the whole read, clears RConfig and restarts at step 1.
                If ComCmd.RConfig = False Then Exit Sub
                ProgressBar.Value = 30
                If ReadWriteData(ModAddr, 3, 0, 98, False) = False Then WorkNum = 0 : Exit Sub
                For i As Int32 = 0 To 97
                    RealTimeData(i) = InData(i)
                Next i
                ProgressBar.Value = 40
                If Not BigConfig_1000.ReadConfig() Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    RestoreInitPassword()
                    MsgBox(Info(ParaSet_X400.info_Text.读取数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.读配置))
                    Exit Sub
                End If
                RestoreInitPassword() ' 将默认密码恢复
                ProgressBar.Value = 50
                If Not BigConfig_1106.ReadConfig() Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(ParaSet_X400.info_Text.读取数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.读配置))
                    Exit Sub
                End If

                ProgressBar.Value = 60
                If Not BigConfig_2000.ReadConfig() Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(ParaSet_X400.info_Text.读取数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.读配置))
                    Exit Sub
                End If

                ProgressBar.Value = 70
                If Not BigConfig_3000.ReadConfig() Then
                    WorkNum = 0
                    ComCmd.RConfig = False
                    ProgressBar.Visible = False
                    MsgBox(Info(ParaSet_X400.info_Text.读取数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.读配置))
                    Exit Sub
                End If

                ' Blocks 4000 and 4100 are read only when RealTimeData(50) >= 20, and block 5000
                ' only when it is >= 21. For example, a value of 20 reads six blocks and skips
                ' 5000.
                If RealTimeData(50) >= 20 Then
                    ProgressBar.Value = 80
                    If Not BigConfig_4000.ReadConfig() Then
                        WorkNum = 0
                        ComCmd.RConfig = False
                        ProgressBar.Visible = False
                        MsgBox(Info(ParaSet_X400.info_Text.读取数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.读配置))
                        Exit Sub
                    End If

                    ProgressBar.Value = 90
                    If Not BigConfig_4100.ReadConfig() Then
                        WorkNum = 0
                        ComCmd.RConfig = False
                        ProgressBar.Visible = False
                        MsgBox(Info(ParaSet_X400.info_Text.读取数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.读配置))
                        Exit Sub
                    End If
                End If
                If RealTimeData(50) >= 21 Then
                    ProgressBar.Value = 95
                    If Not BigConfig_5000.ReadConfig() Then
                        WorkNum = 0
                        ComCmd.RConfig = False
                        ProgressBar.Visible = False
                        MsgBox(Info(ParaSet_X400.info_Text.读取数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.读配置))
                        Exit Sub
                    End If
                End If

                ' The bar is set to 100, then hidden and reset to 0, so the next operation starts
                ' from an empty bar.
                ProgressBar.Value = 100
                ProgressBar.Visible = False
                ProgressBar.Value = 0
                ComCmd.RConfig = False
                ' ReadValueFlag is True only while fr.Enabled is switched off and back on, and it
                ' is False again before the completion message is shown.
                ReadValueFlag = True
                fr.Enabled = False
                fr.Enabled = True
                ReadValueFlag = False
                MsgBox(Info(ParaSet_X400.info_Text.读取配置完成), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.读配置))
            Case 6
                ' Writing needs the module password first. Error reports a failure and Cancel
                ' drops the request quietly. Neither path resets WorkNum, so the cycle simply
                ' continues to step 7.
                If ComCmd.WConfig = False Then Exit Sub
                Select Case ReadModulePassword()
                    Case Common.ReadPWResult.Error
                        ComCmd.WConfig = False
                        MsgBox(Info(ParaSet_X400.info_Text.写入数据失败), MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton1, Info(ParaSet_X400.info_Text.写配置))
                        Exit Sub
                    Case Common.ReadPWResult.Cancel
                        ComCmd.WConfig = False
                        ProgressBar.Visible = False
                        Exit Sub
                    Case Else
                        ReadValueFlag = False
                        fr.Enabled = False
                        fr.Enabled = True
                        ' Live registers are re-read so that RealTimeData(50) is current before
                        ' the optional blocks are chosen.
                        If ReadWriteData(ModAddr, 3, 0, 98, False) = False Then WorkNum = 0 : Exit Sub
                        For i As Int32 = 0 To 97
                            RealTimeData(i) = InData(i)
                        Next i
                        ProgressBar.Visible = True
                        ProgressBar.Value = 5
                        ' Every block's ReadModValue runs before any WriteConfig, so all blocks
                        ' are read back from the module before the first write. A failed read
                        ' aborts before anything is written.
                        If Not BigConfig_1000.ReadModValue() Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(ParaSet_X400.info_Text.写入数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.写配置))
                            Exit Sub
                        End If
                        ProgressBar.Value = 8
                        If Not BigConfig_1106.ReadModValue() Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(ParaSet_X400.info_Text.写入数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.写配置))
                            Exit Sub
                        End If
                        ProgressBar.Value = 12
                        If Not BigConfig_2000.ReadModValue() Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(ParaSet_X400.info_Text.写入数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.写配置))
                            Exit Sub
                        End If
                        ProgressBar.Value = 14
                        If Not BigConfig_3000.ReadModValue() Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(ParaSet_X400.info_Text.写入数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.写配置))
                            Exit Sub
                        End If
                        ' Uses the same thresholds as step 5: 4000/4100 need RealTimeData(50) >=
                        ' 20, and 5000 needs >= 21.
                        If RealTimeData(50) >= 20 Then
                            ProgressBar.Value = 16
                            If Not BigConfig_4000.ReadModValue Then
                                WorkNum = 0
                                ComCmd.RConfig = False
                                ProgressBar.Visible = False
                                MsgBox(Info(ParaSet_X400.info_Text.读取数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.读配置))
                                Exit Sub
                            End If
                            ProgressBar.Value = 18
                            If Not BigConfig_4100.ReadModValue Then
                                WorkNum = 0
                                ComCmd.RConfig = False
                                ProgressBar.Visible = False
                                MsgBox(Info(ParaSet_X400.info_Text.读取数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.读配置))
                                Exit Sub
                            End If

                        End If
                        If RealTimeData(50) >= 21 Then
                            ProgressBar.Value = 20
                            If Not BigConfig_5000.ReadModValue Then
                                WorkNum = 0
                                ComCmd.RConfig = False
                                ProgressBar.Visible = False
                                MsgBox(Info(ParaSet_X400.info_Text.读取数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.读配置))
                                Exit Sub
                            End If
                        End If
                        ' Each argument pair chains into the next, because first plus second gives
                        ' the next first value: 20+20=40, 40+10=50, 50+10=60, 60+20=80, 80+5=85,
                        ' 85+10=95 and 95+5=100. This continues from the 5 to 20 values set on
                        ' ProgressBar during read-back. A failed write stops the sequence, and
                        ' blocks written before it stay written.
                        If Not BigConfig_1000.WriteConfig(20, 20) Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(ParaSet_X400.info_Text.写入数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.写配置))
                            Exit Sub
                        End If
                        If Not BigConfig_1106.WriteConfig(40, 10) Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(ParaSet_X400.info_Text.写入数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.写配置))
                            Exit Sub
                        End If

                        If Not BigConfig_2000.WriteConfig(50, 10) Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(ParaSet_X400.info_Text.写入数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.写配置))
                            Exit Sub
                        End If
                        If Not BigConfig_3000.WriteConfig(60, 20) Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(ParaSet_X400.info_Text.写入数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.写配置))
                            Exit Sub
                        End If

                        ' Optional blocks are written under the same RealTimeData(50) thresholds
                        ' used for their read-back, so each written block was read first in this
                        ' pass.
                        If RealTimeData(50) >= 20 Then
                            If Not BigConfig_4000.WriteConfig(80, 5) Then
                                WorkNum = 0
                                ComCmd.WConfig = False
                                ProgressBar.Visible = False
                                RestoreInitPassword()
                                MsgBox(Info(ParaSet_X400.info_Text.写入数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.写配置))
                                Exit Sub
                            End If
                            If Not BigConfig_4100.WriteConfig(85, 10) Then
                                WorkNum = 0
                                ComCmd.WConfig = False
                                ProgressBar.Visible = False
                                RestoreInitPassword()
                                MsgBox(Info(ParaSet_X400.info_Text.写入数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.写配置))
                                Exit Sub
                            End If
                        End If

                        If RealTimeData(50) >= 21 Then
                            If Not BigConfig_5000.WriteConfig(95, 5) Then
                                WorkNum = 0
                                ComCmd.WConfig = False
                                ProgressBar.Visible = False
                                RestoreInitPassword()
                                MsgBox(Info(ParaSet_X400.info_Text.写入数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.写配置))
                                Exit Sub
                            End If
                        End If

                        ' The picture is written last, and only when WritePicture is set. The
                        ' completion message is the same either way. WritePicture itself stays set
                        ' until step 1 clears it.
                        If ComCmd.WritePicture = True Then
                            If Not WritePicture() Then
                                WorkNum = 0
                                ComCmd.WConfig = False
                                ProgressBar.Visible = False
                                RestoreInitPassword()
                                MsgBox(Info(ParaSet_X400.info_Text.写入数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.写配置))
                                Exit Sub
                            Else
                                ComCmd.WConfig = False
                                ProgressBar.Visible = False
                                MsgBox(Info(ParaSet_X400.info_Text.模块配置写入完成), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.写配置))
                            End If
                        Else
                            ComCmd.WConfig = False
                            ProgressBar.Visible = False
                            MsgBox(Info(ParaSet_X400.info_Text.模块配置写入完成), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.写配置))
                        End If
                End Select
            Case 7
                ' Only a failed event-log read sends the machine back to step 1; a successful read
                ' lets it continue to step 8.
                If ComCmd.ReadEventLog = False Then Exit Sub
                If ReadMoreEventlog() = True Then
                    ProgressBar.Visible = False
                    ComCmd.ReadEventLog = False
                    MsgBox(Info(ParaSet_X400.info_Text.读历史记录成功), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.读历史记录))
                Else
                    WorkNum = 0
                    ComCmd.ReadEventLog = False
                    ProgressBar.Visible = False
                    MsgBox(Info(ParaSet_X400.info_Text.读历史记录失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.读历史记录))
                End If
            Case 8
                If ComCmd.ClrEventLog = False Then Exit Sub
                ' Clearing the log is password-guarded like writing. The request flag is cleared
                ' on every path. A ClearEvent failure is reported but does not restart the cycle.
                Select Case ReadModulePassword()
                    Case Common.ReadPWResult.Error
                        ComCmd.ClrEventLog = False
                        MsgBox(Info(ParaSet_X400.info_Text.清除历史记录失败), MsgBoxStyle.Information Or MsgBoxStyle.DefaultButton1, Info(ParaSet_X400.info_Text.删除历史记录))
                        Exit Sub
                    Case Common.ReadPWResult.Cancel
                        ComCmd.ClrEventLog = False
                        ProgressBar.Visible = False
                        Exit Sub
                    Case Else
                        If ClearEvent() = False Then
                            MsgBox(Info(ParaSet_X400.info_Text.清除历史记录失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.删除历史记录))
                            ComCmd.ClrEventLog = False
                        Else
                            MsgBox(Info(ParaSet_X400.info_Text.清除历史记录成功), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.删除历史记录))
                        End If
                        ComCmd.ClrEventLog = False
                        Exit Sub
                End Select
            Case 9
                ' Step 9 is also reached by counting up from step 8 with no write pending; in that
                ' case this step does nothing and Case Else follows.
                If Not ComCmd.WriteJZData = 0 Then
                    Select Case ReadModulePassword()
                        Case Common.ReadPWResult.Error
                            ComCmd.WriteJZData = 0
                            MsgBox(Info(ParaSet_X400.info_Text.写入数据失败), MsgBoxStyle.Information Or MsgBoxStyle.OkOnly, Info(ParaSet_X400.info_Text.提示))
                            Exit Sub
                        Case Common.ReadPWResult.Cancel
                            ComCmd.WriteJZData = 0
                            ProgressBar.Visible = False
                            Exit Sub
                        Case Else
                            For i As Int32 = 0 To JZDataBuf.Length - 1
                                ' Entries equal to &HFFFF are skipped and never sent.
                                If JZDataBuf(i) <> &HFFFF& Then
                                    ' Function 6 writes one register per entry, using slave
                                    ' address 0 rather than ModAddr. The low 16 bits of
                                    ' WriteJZData give the base address and the index is added;
                                    ' for example, a base of 500 sends JZDataBuf(3) to 500 + 3 =
                                    ' 503. The first failure abandons the remaining entries and
                                    ' restarts at step 1.
                                    If ReadWriteData(0, 6, (ComCmd.WriteJZData And &HFFFFUL) + i, JZDataBuf(i), False) = False Then
                                        WorkNum = 0
                                        ComCmd.WriteJZData = 0
                                        Exit Sub
                                    End If
                                End If
                            Next
                            ' Clearing WriteJZData stops the check at the top of the cycle from
                            ' forcing step 9 again.
                            ComCmd.WriteJZData = 0
                    End Select
                End If
            ' Reached when the counter runs past 9 after the command steps. Storing 1 makes the
            ' next call poll in step 2 without repeating the resets of step 1.
            Case Else
                WorkNum = 1
        End Select
    End Sub

    Public Sub RestoreInitPassword()

    End Sub
End Module
