' Drives communication with a module as a step machine: each call to Main_BigCycle adds one to the
' shared WorkNum and runs only the step for that number. Step 2 polls status and monitor data,
' then picks the next step from the ComCmd request flags. Steps 3 to 9 each act only if their own
' flag is set and clear it when done, so one request runs per call. On a failed exchange a step
' sets WorkNum to 0. The next call then lands on step 1, which clears every request flag.
' ReadWriteData calls pass a module address, a function code, a start address and a count or
' value, and read results come back through InData.
Imports CommonPrj

Module WorkMain_X600

    ''' <summary>
    ''' Steps advance only by the increment below, so a step that sets WorkNum to N hands over to
    ''' step N+1 on the next call. Setting 0 means restart at step 1, and setting 1 means go back to
    ''' polling at step 2. Without any flags the order is 1, 2, then 3 to 9, then 10, which falls to
    ''' Case Else and returns to 2.
    ''' </summary>
    Public Sub Main_BigCycle()
        Dim a As Integer
        ' WorkNum is shared state, so any other code that writes it also changes which step runs
        ' next.
        WorkNum = WorkNum + 1
        ' A pending register write takes priority over every other step. While WriteJZData is
        ' nonzero the machine goes straight to step 9 on every call, and polling in step 2 does
        ' not run.
        If ComCmd.WriteJZData > 0 Then
            WorkNum = 9
        End If
        Select Case WorkNum
            ' This is the reset step that every failure path reaches through WorkNum = 0. Setting
            ' RModeConfig here makes the next poll route through step 3, which clears it again.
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
                AlarmType = COMMON._AlarmType._EmPty

                COMMON.ProgressBar.Visible = False
                COMMON.ProgressBar.Value = 0

                ' The refresh request is raised only when no communication error is flagged.
                If Com_Err = False Then
                    Com_Refresh = True
                End If

            Case 2
                ' Reads 88 items from address 0 with function code 1. A failure restarts the
                ' cycle, but the request flags stay set until step 1 clears them.
                If ReadWriteData(ModAddr, 1, 0, 88, 0) = False Then
                    WorkNum = 0
                Else
                    ' Bit 2 is checked before bit 1, so when both bits are set the alarm type is
                    ' SD rather than Alarm.
                    If SharedFun.BitByteN(RealTimeByteData(0), 2) = True Then
                        AlarmType = COMMON._AlarmType.SD
                    ElseIf SharedFun.BitByteN(RealTimeByteData(0), 1) = True Then
                        AlarmType = COMMON._AlarmType.Alarm
                    Else
                        AlarmType = COMMON._AlarmType._EmPty
                    End If

                    ' With ReadMonitorData False the step ends with WorkNum still 2. The next call
                    ' then runs steps 3 to 9 in order, each doing nothing unless its flag is set.
                    If ComCmd.ReadMonitorData = True Then
                        ' Reads 98 registers from address 0 with function code 3 into
                        ' RealTimeData(0) to RealTimeData(97). Element 50 gates the extra reads
                        ' below.
                        If ReadWriteData(ModAddr, 3, 0, 98, 0) = False Then
                            WorkNum = 0
                        Else
                            For a = 0 To 97
                                RealTimeData(a) = InData(a)
                            Next

                            ' When RealTimeData(50) is at least 30, 64 more items are read with
                            ' function code 1 starting at 88, right after the first 88. The same
                            ' threshold also enables the 4000 and 4100 blocks further down.
                            If RealTimeData(50) >= 30 Then
                                If ReadWriteData(ModAddr, 1, 88, 64, 0) = False Then
                                    WorkNum = 0
                                    Exit Sub
                                End If
                            End If

                            ' This throttles the block value reads. Starting from 0, six passes
                            ' raise the count to 6, and the seventh pass resets it to 0 and does
                            ' the reads. So the reads happen once every seven successful polls.
                            If ReadModdataCount <= 5 Then
                                ReadModdataCount += 1
                            Else
                                ReadModdataCount = 0

                                ' BigConfig_1000 is always read, but 4000 and 4100 only when
                                ' RealTimeData(50) is at least 30. The first failure stops the
                                ' rest and restarts the cycle.
                                If BigConfig_1000.ReadModValue = False Then
                                    WorkNum = 0
                                    Exit Sub
                                Else
                                    If RealTimeData(50) >= 30 Then
                                        If BigConfig_4000.ReadModValue = False Then
                                            WorkNum = 0
                                            Exit Sub
                                        Else
                                            If BigConfig_4100.ReadModValue = False Then
                                                WorkNum = 0
                                                Exit Sub
                                            End If
                                        End If
                                    End If
                                End If
                            End If

                            ' Reads 22 registers starting at Addr_Adjust_1084 into JZSJData(0) to
                            ' JZSJData(21), but only while ReadJZData is set.
                            If ComCmd.ReadJZData = True Then
                                If ReadWriteData(ModAddr, 3, Addr_Adjust_1084, 22, 0) = False Then
                                    WorkNum = 0
                                    Exit Sub
                                Else
                                    For a = 0 To 21
                                        JZSJData(a) = InData(a)
                                    Next
                                End If
                            End If

                            ' The ElseIf order sets the priority. Each target is one less than the
                            ' step that serves the flag, because of the increment at the top. For
                            ' example, RConfig sets 4 so that step 5 runs next, and the steps in
                            ' between are skipped.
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
                                ' With no requests pending, 1 becomes 2 on the next call, so the
                                ' machine keeps polling.
                                WorkNum = 1
                            End If
                        End If
                    End If
                End If

            ' This step exists only to clear the flag that step 1 set, which ends the forced first
            ' pass.
            Case 3
                If ComCmd.RModeConfig = True Then
                    ComCmd.RModeConfig = False
                End If

            Case 4
                ' RemoteControl holds a 1-based index, and 0 means no request. For example, a
                ' value of 3 sends function code 5 to address 2 with value &HFF00.
                If ComCmd.RemoteControl <> 0 Then
                    If ReadWriteData(ModAddr, 5, CUShort(ComCmd.RemoteControl - 1), &HFF00, 0) = False Then
                        WorkNum = 0
                        ' The request is cleared on both failure and success, so a failed command
                        ' is not retried automatically.
                        ComCmd.RemoteControl = 0
                        Exit Sub
                    Else
                        ComCmd.RemoteControl = 0
                    End If
                End If

            ' Progress runs from 30 to 100 across the blocks. Each failure hides the bar, clears
            ' RConfig, shows the read-failed message and restarts at step 1.
            Case 5
                If ComCmd.RConfig = True Then
                    COMMON.ProgressBar.Value = 30
                    ' The monitor registers are re-read first so that RealTimeData(50) is current
                    ' before it decides whether the 4000 and 4100 blocks are read.
                    If ReadWriteData(ModAddr, 3, 0, 98, 0) = False Then
                        WorkNum = 0
                    Else
                        For a = 0 To 97
                            RealTimeData(a) = InData(a)
                        Next
                        COMMON.ProgressBar.Value = 40
                        If BigConfig_1000.ReadConfig = False Then
                            WorkNum = 0
                            ComCmd.RConfig = False
                            COMMON.ProgressBar.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(ParaSet_X600.info_Text.读取数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.读配置))
                            Exit Sub
                        Else
                            ' RestoreInitPassword is called after the BigConfig_1000 read on both
                            ' the failure and the success branch. The later blocks do not call it.
                            RestoreInitPassword()
                            COMMON.ProgressBar.Value = 50
                            If BigConfig_1106.ReadConfig = False Then
                                WorkNum = 0
                                ComCmd.RConfig = False
                                COMMON.ProgressBar.Visible = False
                                MsgBox(Info(ParaSet_X600.info_Text.读取数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.读配置))
                                Exit Sub
                            End If

                            COMMON.ProgressBar.Value = 60
                            If BigConfig_2000.ReadConfig = False Then
                                WorkNum = 0
                                ComCmd.RConfig = False
                                COMMON.ProgressBar.Visible = False
                                MsgBox(Info(ParaSet_X600.info_Text.读取数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.读配置))
                                Exit Sub
                            Else
                                COMMON.ProgressBar.Value = 70
                                If BigConfig_3000.ReadConfig = False Then
                                    WorkNum = 0
                                    ComCmd.RConfig = False
                                    COMMON.ProgressBar.Visible = False
                                    MsgBox(Info(ParaSet_X600.info_Text.读取数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.读配置))
                                    Exit Sub
                                End If
                            End If
                            ' Below 30 the read stops after BigConfig_3000 and the bar jumps from
                            ' 70 straight to 100.
                            If RealTimeData(50) >= 30 Then
                                COMMON.ProgressBar.Value = 80
                                If BigConfig_4000.ReadConfig = False Then
                                    WorkNum = 0
                                    ComCmd.RConfig = False
                                    COMMON.ProgressBar.Visible = False
                                    MsgBox(Info(ParaSet_X600.info_Text.读取数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.读配置))
                                    Exit Sub
                                Else
                                    COMMON.ProgressBar.Value = 90
                                    If BigConfig_4100.ReadConfig = False Then
                                        WorkNum = 0
                                        ComCmd.RConfig = False
                                        COMMON.ProgressBar.Visible = False
                                        MsgBox(Info(ParaSet_X600.info_Text.读取数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.读配置))
                                        Exit Sub
                                    End If
                                End If
                            End If
                            COMMON.ProgressBar.Value = 100
                            COMMON.ProgressBar.Visible = False
                            COMMON.ProgressBar.Value = 0
                            ComCmd.RConfig = False
                            ' The fr.Enabled off and on toggle sits between ReadValueFlag True and
                            ' False. Keep that order if either line moves.
                            ReadValueFlag = True
                            fr.Enabled = False
                            fr.Enabled = True
                            ReadValueFlag = False
                            MsgBox(Info(ParaSet_X600.info_Text.读取配置完成), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.读配置))
                        End If
                    End If
                End If

            Case 6 ' 写配置
                If ComCmd.WConfig = True Then

                    ' Only Failed and Canceled stop the write; any other result continues. On
                    ' Failed the bar is not hidden and WorkNum is not reset, so the next call
                    ' simply goes on to step 7.
                    Select Case ReadModulePassword()
                        Case COMMON.ReadPWResult.Failed
                            ComCmd.WConfig = False
                            MsgBox(Info(ParaSet_X600.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.写配置))
                            Exit Sub
                        Case COMMON.ReadPWResult.Canceled
                            ComCmd.WConfig = False
                            COMMON.ProgressBar.Visible = False
                            Exit Sub
                    End Select

                    ' Unlike the read step, here the toggle runs with ReadValueFlag already False.
                    ReadValueFlag = False
                    fr.Enabled = False
                    fr.Enabled = True

                    '...配置前先读取一下所有的数
                    If ReadWriteData(ModAddr, 3, 0, 98, 0) = False Then
                        WorkNum = 0
                        Exit Sub
                    Else
                        For a = 0 To 97
                            RealTimeData(a) = InData(a)
                        Next

                    End If


                    ' The ReadModValue calls move the bar from 5 to 20 before any write starts, so
                    ' every block is read before any is written.
                    COMMON.ProgressBar.Visible = True
                    COMMON.ProgressBar.Value = 5
                    If BigConfig_1000.ReadModValue = False Then
                        WorkNum = 0
                        ComCmd.WConfig = False
                        COMMON.ProgressBar.Visible = False
                        RestoreInitPassword()
                        MsgBox(Info(ParaSet_X600.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.写配置))
                        Exit Sub

                    End If

                    COMMON.ProgressBar.Value = 8
                    If BigConfig_1106.ReadModValue = False Then
                        WorkNum = 0
                        ComCmd.WConfig = False
                        COMMON.ProgressBar.Visible = False
                        RestoreInitPassword()
                        MsgBox(Info(ParaSet_X600.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.写配置))
                        Exit Sub


                    End If

                    COMMON.ProgressBar.Value = 12
                    If BigConfig_2000.ReadModValue = False Then
                        WorkNum = 0
                        ComCmd.WConfig = False
                        COMMON.ProgressBar.Visible = False
                        RestoreInitPassword()
                        MsgBox(Info(ParaSet_X600.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.写配置))
                        Exit Sub

                    End If

                    COMMON.ProgressBar.Value = 14
                    If BigConfig_3000.ReadModValue = False Then
                        WorkNum = 0
                        ComCmd.WConfig = False
                        COMMON.ProgressBar.Visible = False
                        RestoreInitPassword()
                        MsgBox(Info(ParaSet_X600.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.写配置))
                        Exit Sub

                    End If

                    ' The same threshold as in polling decides whether the 4000 and 4100 blocks
                    ' are included. A module below 30 gets only four blocks read and written.
                    If RealTimeData(50) >= 30 Then
                        COMMON.ProgressBar.Value = 16
                        If BigConfig_4000.ReadModValue = False Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            COMMON.ProgressBar.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(ParaSet_X600.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.写配置))
                            Exit Sub
                        Else
                            COMMON.ProgressBar.Value = 20
                            If BigConfig_4100.ReadModValue = False Then
                                WorkNum = 0
                                ComCmd.WConfig = False
                                COMMON.ProgressBar.Visible = False
                                RestoreInitPassword()
                                MsgBox(Info(ParaSet_X600.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.写配置))
                                Exit Sub
                            End If
                        End If
                    End If

                    ' The argument pairs chain together: 20+20=40, 40+10=50, 50+10=60, 60+20=80,
                    ' 80+10=90 and 90+10=100. Each first value equals the previous first value
                    ' plus its second value. If a block is added or removed, keep that chain
                    ' intact.
                    If BigConfig_1000.WriteConfig(20, 20) = False Then
                        WorkNum = 0
                        ComCmd.WConfig = False
                        COMMON.ProgressBar.Visible = False
                        RestoreInitPassword()
                        MsgBox(Info(ParaSet_X600.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.写配置))
                        Exit Sub

                    End If
                    If BigConfig_1106.WriteConfig(40, 10) = False Then
                        WorkNum = 0
                        ComCmd.WConfig = False
                        COMMON.ProgressBar.Visible = False
                        RestoreInitPassword()
                        MsgBox(Info(ParaSet_X600.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.写配置))
                        Exit Sub

                    End If

                    If BigConfig_2000.WriteConfig(50, 10) = False Then
                        WorkNum = 0
                        ComCmd.WConfig = False
                        COMMON.ProgressBar.Visible = False
                        RestoreInitPassword()
                        MsgBox(Info(ParaSet_X600.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.写配置))
                        Exit Sub

                    End If
                    If BigConfig_3000.WriteConfig(60, 20) = False Then
                        WorkNum = 0
                        ComCmd.WConfig = False
                        COMMON.ProgressBar.Visible = False
                        RestoreInitPassword()
                        MsgBox(Info(ParaSet_X600.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.写配置))
                        Exit Sub

                    End If
                    ' Below 30 the writes stop after BigConfig_3000, whose pair ends at 80.
                    If RealTimeData(50) >= 30 Then
                        If BigConfig_4000.WriteConfig(80, 10) = False Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            COMMON.ProgressBar.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(ParaSet_X600.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.写配置))
                            Exit Sub

                        End If
                        If BigConfig_4100.WriteConfig(90, 10) = False Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            COMMON.ProgressBar.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(ParaSet_X600.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.写配置))
                            Exit Sub

                        End If
                    End If
                    ' The picture is written only when WritePicture was requested, and only after
                    ' all the configuration blocks have succeeded.
                    If ComCmd.WritePicture = True Then
                        If WritePicture() = False Then
                            WorkNum = 0
                            ComCmd.WConfig = False
                            COMMON.ProgressBar.Visible = False
                            RestoreInitPassword()
                            MsgBox(Info(ParaSet_X600.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.写配置))
                            Exit Sub

                        End If
                    End If
                    ' The success path does not reset WorkNum, so the cycle continues to step 7 on
                    ' the next call.
                    ComCmd.WConfig = False
                    COMMON.ProgressBar.Visible = False
                    MsgBox(Info(ParaSet_X600.info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.写配置))
                End If

            Case 7 ' 读历史记录
                ' ReadMoreEventlog does all the work. This step only reports the result and clears
                ' the request.
                If ComCmd.ReadEventLog = True Then
                    If ReadMoreEventlog() = True Then
                        COMMON.ProgressBar.Visible = False
                        ComCmd.ReadEventLog = False
                        MsgBox(Info(ParaSet_X600.info_Text.读历史记录成功), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.读历史记录))
                    Else
                        ' On failure the cycle restarts at step 1. On success it goes on to step
                        ' 8.
                        WorkNum = 0
                        ComCmd.ReadEventLog = False
                        COMMON.ProgressBar.Visible = False
                        MsgBox(Info(ParaSet_X600.info_Text.读历史记录失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.读历史记录))
                    End If
                End If
            Case 8 '清除历史记录
                If ComCmd.ClrEventLog = True Then
                    ' This uses the same password gate as the configuration write. Failed shows
                    ' the clear-failed message, while Canceled only hides the bar.
                    Select Case ReadModulePassword()
                        Case COMMON.ReadPWResult.Failed
                            ComCmd.ClrEventLog = False
                            MsgBox(Info(ParaSet_X600.info_Text.清除历史记录失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.删除历史记录))
                            Exit Sub
                        Case COMMON.ReadPWResult.Canceled
                            ComCmd.ClrEventLog = False
                            COMMON.ProgressBar.Visible = False
                            Exit Sub
                    End Select

                    ' The outcome of ClearEvent only chooses the message shown. Neither result
                    ' resets WorkNum.
                    If ClearEvent() = False Then
                        MsgBox(Info(ParaSet_X600.info_Text.清除历史记录失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.删除历史记录))
                        ComCmd.ClrEventLog = False
                    Else
                        MsgBox(Info(ParaSet_X600.info_Text.清除历史记录成功), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.删除历史记录))
                    End If
                    ' This clears the flag on both outcomes, so the assignment in the failure
                    ' branch above has no further effect.
                    ComCmd.ClrEventLog = False
                End If
            Case 9
                ' Any nonzero WriteJZData counts as True here. After Failed or Canceled the value
                ' is set to zero, so the top-of-call jump to step 9 stops.
                If ComCmd.WriteJZData Then
                    Select Case ReadModulePassword()
                        Case COMMON.ReadPWResult.Failed
                            ComCmd.WriteJZData = False
                            MsgBox(Info(ParaSet_X600.info_Text.写入数据失败), MsgBoxStyle.Information, Info(ParaSet_X600.info_Text.提示))
                            Exit Sub
                        Case COMMON.ReadPWResult.Canceled
                            ComCmd.WriteJZData = 0
                            COMMON.ProgressBar.Visible = False
                            Exit Sub
                    End Select
                    ' Each JZDataBuf entry goes to its own register with function code 6, and
                    ' entries equal to 65535 are skipped. Writes go to module address 0, not
                    ' ModAddr.
                    For a = 0 To JZDataBuf.Length - 1
                        If JZDataBuf(a) <> 65535 Then
                            ' The base register is the low 16 bits of WriteJZData. For example, a
                            ' low part of &H1084 (4228) with a = 3 writes to register 4231.
                            If ReadWriteData(0, 6, CLng(ComCmd.WriteJZData And &HFFFFUL) + a, JZDataBuf(a), 0) = False Then
                                WorkNum = 0
                                ComCmd.WriteJZData = 0
                                Exit Sub
                            End If
                        End If
                    Next
                    ' Clearing the request ends the forced jump to step 9. The next call reaches
                    ' 10, falls to Case Else, and returns to polling.
                    ComCmd.WriteJZData = 0
                End If
            ' This catches WorkNum values past the last step, such as 10 after step 9 or a value
            ' set elsewhere. It routes them back to polling at step 2 on the next call.
            Case Else
                WorkNum = 1
        End Select
    End Sub
    Public Sub RestoreInitPassword()

    End Sub
End Module
