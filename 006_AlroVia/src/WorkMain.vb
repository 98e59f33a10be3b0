''' <summary>
''' Runs the device communication as a step machine that advances one stage per call. Each call to
''' HGM7200_Main adds one to WorkNum and runs that stage, unless a calibration write is pending,
''' which forces stage 11. Stage 1 resets the ComCmd request flags and opens the port. Stage 2 polls
''' live data. Later stages serve requests that the forms raise in ComCmd: reading and writing
''' configuration, remote control, LCD text, event logs, calibration, font and string downloads, and
''' the Unicode tables. Most failed transfers set WorkNum to 0, so the next call returns to stage 1,
''' and stages jump by setting WorkNum one below the stage to run next. Results go into shared
''' arrays such as RealTimeData, BitData, ModConfig, LCD_Buffer and JZSJData for the forms to read.
''' </summary>
Module WorkMain

    Sub HGM7200_Main()
        Dim i As Integer

        ' The stage number is raised before dispatch, so a stage that sets WorkNum to N makes the
        ' next call run stage N+1. For example, 0 leads to stage 1 and 14 leads to stage 15.
        WorkNum = WorkNum + 1

        ' A pending calibration write takes priority over every other stage. It is checked after
        ' the increment, so each call goes to stage 11 until stage 11 clears WriteJZData.
        If ComCmd.WriteJZData > 0 Then WorkNum = 11
        Select Case WorkNum
            ' Reset stage, reached after start-up and after most transfer failures. It clears the
            ' pending write requests. It sets RLCDDisPlay, RModeConfig and ReadUcode, so the
            ' module configuration and the Unicode tables are read again before other work.
            Case 1  '主窗口消息
                ComCmd.RConfig = False
                ComCmd.WConfig = False
                ComCmd.WriteFlag = False
                ComCmd.WriteChars = False
                ComCmd.RData = 0
                ComCmd.RLCDDisPlay = True
                ComCmd.RModeConfig = True
                ComCmd.ReadUcode = True
                ComCmd.WriteJZData = 0
                ComCmd.RemoteControl = 0
                ComCmd.WritePLC = False
                ComCmd.WritePicture = False
                ComCmd.ReadSDCard_Data = False
                ComCmd.ReadSDCard_Data = False
                ReadEXPInputOutputFlag = False


                ' When Com_Err is set, WorkNum goes to 0 and execution still falls through to the
                ' ReDim, so each later call comes back to this stage without trying to open the
                ' port.
                If Com_Err = False Then
                    If OpenCom() = False Then
                        WorkNum = 0
                        Exit Sub
                    End If
                Else
                    WorkNum = 0
                End If
                ' 266 elements (indices 0 to 265), the same size as the live-data block read in
                ' stage 2. This lets indices such as 98, 170 and 171 be read before the first
                ' poll.
                ReDim RealTimeData(265)

            Case 2
                ' AndAlso ensures register 25 is read only while the AIN24 calibration page is the
                ' current form. The calibration branch runs only if that read succeeds and returns
                ' 2596.
                If fr Is FrmWW_Calibrate_AIN24 AndAlso ReadWriteData(ModAddr, 3, 25, 1, 0) AndAlso InData(0) = 2596 Then
                    ' Storing the value in RealTimeData(170) makes stage 14 and SetControlUI see
                    ' the same value that a normal poll would have put there.
                    RealTimeData(170) = 2596
                    If ReadWriteData(ModAddr, 3, 0, 27, 0) = False Then
                        WorkNum = 0
                        Exit Sub
                    End If
                    For i = 0 To 26
                        AIN24_RValue(i) = InData(i)
                    Next i

                    If ReadWriteData(ModAddr, 3, 10000, 31, 0) = False Then
                        WorkNum = 0
                        Exit Sub
                    End If
                    For i = 0 To 30
                        AIN24_RXishu(i) = InData(i)
                    Next i


                    If ReadWriteData(ModAddr, 3, AIN24_15_19_Addr, 10, 0) = False Then
                        WorkNum = 0
                        Exit Sub
                    End If
                    For i = 0 To 9
                        AIN24_15_19(i) = InData(i)
                    Next i
                    ' Going back to 1 makes the next call run stage 2 again, so the calibration
                    ' page is polled in a tight loop and the normal polling and request stages are
                    ' skipped.
                    WorkNum = 1

                    Exit Sub
                End If
                If ComCmd.ReadUcode Then
                    ' The next call runs stage 15, so the Unicode tables are read before the
                    ' live-data poll. Stages 5 to 8 and 12 to 14 wait while ReadUcode is set.
                    WorkNum = 14
                    Exit Sub
                End If
                If ReadWriteData(ModAddr, 3, CompanyJZAddr, 1, 0) = False Then
                    WorkNum = 0
                    Exit Sub
                End If

                ContorlType = InData(0)
                ' Reads 266 registers into the RealTimeData array that stage 1 sized, indices 0 to
                ' 265.
                If ReadWriteData(ModAddr, 3, JianKongAddr, 266, 0) = False Then
                    WorkNum = 0
                    Exit Sub
                End If
                ReDim RealTimeData(265)
                For i = 0 To 265
                    RealTimeData(i) = InData(i)
                Next i
                ' The 47 registers from address 0 are copied into BitData(0) to BitData(46). The
                ' ReDim discards the previous values first.
                If ReadWriteData(ModAddr, 3, 0, 47, 0) = False Then
                    WorkNum = 0
                    Exit Sub
                End If

                ReDim BitData(46)
                For i = 0 To 46
                    BitData(i) = InData(i)
                Next i

                If fr Is FrmWW_AIN24_Monitor Then
                    ReadAIN24Flag = True
                    ' Two reads of 438 registers cover addresses 7000 to 7875. They fill ModConfig
                    ' 1591 to 2028 and 2029 to 2466; each range holds exactly 438 entries, and
                    ' each value is taken from the same index of InData. ReadAIN24Flag stays
                    ' raised only during these reads and is cleared on every exit.
                    If ReadWriteData(ModAddr, 3, 7000, 438, 0) = False Then
                        WorkNum = 0
                        ReadAIN24Flag = False
                        Exit Sub
                    End If
                    For i = 1591 To 2028
                        ModConfig(i) = InData(i)
                    Next i
                    If ReadWriteData(ModAddr, 3, 7438, 438, 0) = False Then
                        WorkNum = 0
                        ReadAIN24Flag = False
                        Exit Sub
                    End If
                    For i = 2029 To 2466
                        ModConfig(i) = InData(i)
                    Next i
                    ReadAIN24Flag = False
                End If
                If ComCmd.ReadSDCard_Count Then
                    ' The record count is fetched only when RealTimeData(98) is 0. Any other value
                    ' is passed to GetLanString with three state tables, and that text is shown
                    ' instead of a count.
                    If RealTimeData(98) = 0 Then
                        If ReadSDCard_Count() = False Then
                            WorkNum = 0
                            Exit Sub
                        End If
                        ' The count arrives as two 16-bit words with the high word in InData(1).
                        ' For example, InData(1)=1 and InData(0)=5 give 65536+5 = 65541, which is
                        ' passed as text.
                        FrmWW_SDCard.ReadSDCard_Count(CStr(CUInt(CUInt(InData(1)) << 16) + CUInt(InData(0))), True)
                        If ComCmd.ReadSDCard_Data Then
                            ' Records are fetched only after the count has been refreshed in the
                            ' same pass, using the ID range held in SDCard_StartID and
                            ' SDCard_EndID. The request flag is cleared on both outcomes, so a
                            ' failed read is not retried by itself.
                            If ReadSDCard_Data(SDCard_StartID, SDCard_EndID) = False Then
                                ComCmd.ReadSDCard_Data = False
                                WorkNum = 0
                                FrmWW_SDCard.ReadSDCard_Data(False)
                                MsgBox(Info(info_Text.读历史记录失败), MsgBoxStyle.Information, Info(info_Text.读历史记录))
                                Exit Sub
                            Else
                                FrmWW_SDCard.ReadSDCard_Data(True)
                                ComCmd.ReadSDCard_Data = False
                                MsgBox(Info(info_Text.读历史记录成功), MsgBoxStyle.Information, Info(info_Text.读历史记录))
                            End If
                        End If
                    Else

                        FrmWW_SDCard.ReadSDCard_Count(CommonPrj.SharedFun.GetLanString(RealTimeData(98), SDState_C, SDState_TW, SDState_E), False)
                    End If
                End If
                If ComCmd.ReadMonitorData Then
                    If ReadMonitorConfig() = False Then
                        WorkNum = 0
                        ComCmd.ReadMonitorData = False
                    Else
                        ' The whole InData array is copied into ModConfig from index 0, so
                        ' ModConfig must be at least as long as InData. The string conversion then
                        ' works on the refreshed entries.
                        InData.CopyTo(ModConfig, 0)
                        Monitor_string_Conversion_B()
                        ComCmd.ReadMonitorData = False
                    End If
                End If
                If fr Is FrmWW_EXP_Monitor Then
                    ReadEXPInputOutputFlag = True
                    ' The expansion I/O page reads 242 registers from 5000 into ModConfig 1315 to
                    ' 1556, then 34 registers from 6000 into ModConfig 1557 to 1590.
                    If ReadWriteData(ModAddr, 3, 5000, 242, 0) = False Then
                        WorkNum = 0
                        ReadEXPInputOutputFlag = False
                        Exit Sub
                    End If
                    For i = 1315 To 1556
                        ModConfig(i) = InData(i)
                    Next i
                    If ReadWriteData(ModAddr, 3, 6000, 34, 0) = False Then
                        WorkNum = 0
                        ReadEXPInputOutputFlag = False
                        Exit Sub
                    End If
                    For i = 1557 To 1590
                        ModConfig(i) = InData(i)
                    Next i
                    ' The sixteen input labels start 15 entries apart, from 1322 to 1547, all
                    ' inside the 1315 to 1556 range that was just refreshed.
                    With Monitor_string
                        .扩展输入口1显示字符串 = string_Conversion_B(1322)
                        .扩展输入口2显示字符串 = string_Conversion_B(1337)
                        .扩展输入口3显示字符串 = string_Conversion_B(1352)
                        .扩展输入口4显示字符串 = string_Conversion_B(1367)
                        .扩展输入口5显示字符串 = string_Conversion_B(1382)
                        .扩展输入口6显示字符串 = string_Conversion_B(1397)
                        .扩展输入口7显示字符串 = string_Conversion_B(1412)
                        .扩展输入口8显示字符串 = string_Conversion_B(1427)
                        .扩展输入口9显示字符串 = string_Conversion_B(1442)
                        .扩展输入口10显示字符串 = string_Conversion_B(1457)
                        .扩展输入口11显示字符串 = string_Conversion_B(1472)
                        .扩展输入口12显示字符串 = string_Conversion_B(1487)
                        .扩展输入口13显示字符串 = string_Conversion_B(1502)
                        .扩展输入口14显示字符串 = string_Conversion_B(1517)
                        .扩展输入口15显示字符串 = string_Conversion_B(1532)
                        .扩展输入口16显示字符串 = string_Conversion_B(1547)
                    End With
                    ReadEXPInputOutputFlag = False
                End If
                If fr Is FrmWW_EXPLED_Monitor Then
                    ' The extra LED block is read only when RealTimeData(171) reaches the
                    ' threshold for the selected model: 30 for the 800 and 1800 models, 20 for the
                    ' 700 and 1700 models. For other model names this code never raises the flag.
                    If InitValue(0) = "easYgen-800" Or InitValue(0) = "easYgen-1800" Then
                        If RealTimeData(171) >= 30 Then
                            ReadEXPInputOutputFlag = True
                        End If
                    End If

                    If InitValue(0) = "easYgen-700" Or InitValue(0) = "easYgen-1700" Then
                        If RealTimeData(171) >= 20 Then
                            ReadEXPInputOutputFlag = True
                        End If
                    End If
                    If ReadEXPInputOutputFlag Then
                        ' Two 67-register reads, from 6500 and from 6700, fill ModConfig 2471 to
                        ' 2537 and 2538 to 2604.
                        If ReadWriteData(ModAddr, 3, 6500, 67, 0) = False Then
                            WorkNum = 0
                            ReadEXPInputOutputFlag = False
                            Exit Sub
                        End If
                        For i = 2471 To 2537
                            ModConfig(i) = InData(i)
                        Next i
                        If ReadWriteData(ModAddr, 3, 6700, 67, 0) = False Then
                            WorkNum = 0
                            ReadEXPInputOutputFlag = False
                            Exit Sub
                        End If
                        For i = 2538 To 2604
                            ModConfig(i) = InData(i)
                        Next i
                        ReadEXPInputOutputFlag = False
                    End If
                End If
            Case 3  '读模块配置
                If ComCmd.RModeConfig Then
                    ' A successful read copies InData over ModConfig and clears the request. A
                    ' failure clears it too and restarts at stage 1, where RModeConfig is raised
                    ' again, so the read is retried.
                    If ReadModConfig() = False Then
                        WorkNum = 0
                        ComCmd.RModeConfig = False
                        Exit Sub
                    Else
                        InData.CopyTo(ModConfig, 0)
                        ComCmd.RModeConfig = False
                    End If
                End If
            Case 4  '远程控制
                ' RemoteControl holds a 1-based command number; a value of 3, for example, writes
                ' coil address 2. Function 5 with &HFF00 or 0 follows the Modbus single-coil
                ' write, where those values mean on and off.
                If ComCmd.RemoteControl Then
                    If RemoteContorlFlag = 0 Then
                        If ReadWriteData(ModAddr, 5, ComCmd.RemoteControl - 1, 0, 0) = False Then
                            WorkNum = 0
                            Exit Sub
                        End If
                    Else
                        If ReadWriteData(ModAddr, 5, ComCmd.RemoteControl - 1, &HFF00, 0) = False Then
                            WorkNum = 0
                            Exit Sub
                        End If
                    End If
                    ' After any successful command the flag becomes 1, and WorkNum 1 sends the
                    ' next call straight back to the live-data poll at stage 2.
                    RemoteContorlFlag = 1
                    ComCmd.RemoteControl = 0
                    WorkNum = 1
                End If
            Case 5  '读LCD显示数据
                ' LCD text is read only while the display is requested and no Unicode table read
                ' is pending.
                If ComCmd.RLCDDisPlay = False Then Exit Sub
                If ComCmd.ReadUcode = True Then Exit Sub
                If ReadWriteData(ModAddr, 3, 500, 44, 0) = False Then
                    WorkNum = 0
                    Exit Sub
                End If
                ' Each 16-bit register is split into two bytes, high byte first. The 44 registers
                ' fill LCD_Buffer(0) to LCD_Buffer(87). For example, &H4142 gives 65 followed by
                ' 66.
                For i = 0 To 43
                    LCD_Buffer(2 * i) = CInt(InData(i) >> 8)
                    LCD_Buffer(2 * i + 1) = InData(i) Mod 256
                Next i
            Case 6  '读配置
                If ComCmd.ReadUcode = True Then Exit Sub
                If ComCmd.RConfig = False Then Exit Sub
                FrmMain.ToolStripProgressBar1.Value = 0
                FrmMain.ToolStripProgressBar1.Visible = True
                If ReadConfig() = True Then
                    FrmMain.ToolStripProgressBar1.Value = 100
                    FrmMain.ToolStripProgressBar1.Visible = False
                    FrmMain.ToolStripProgressBar1.Value = 0
                    ' IndataConfig receives a copy of the configuration that was just read. After
                    ' the Enabled and Visible toggle, ReadWriteFlag and ReadWriteOneOnly are set,
                    ' so the current page reloads from the new data once.
                    InData.CopyTo(IndataConfig, 0)
                    Config_string.GSM站点信息 = GSM.ReadValueDes(40)
                    ReadWriteFlag = True
                    fr.Enabled = False
                    ReadWriteOneOnly = True
                    fr.Visible = False
                    fr.Visible = True
                    fr.Enabled = True
                    ReadWriteOneOnly = False
                    ' The reload is done; under Mono every modal dialog toggles the page's Enabled,
                    ' and a set flag would reload it again over the user's edits.
                    ReadWriteFlag = False
                    ' InitValue(1) = 1 selects English captions; any other value selects Chinese.
                    FrmMain.ToolStripLabel4.Text = IIf(InitValue(1) = 1, "Current Module:", "当前模块：")
                    FrmMain.ToolStripLabel4.Visible = True
                    ' Called after the configuration read, so that a model code found in
                    ' RealTimeData(170) switches the menu and the model name shown on the next
                    ' line.
                    SetControlUI()
                    FrmMain.ToolStripTextBox4.Text = InitValue(0)
                    FrmMain.ToolStripTextBox4.Visible = True
                    ComCmd.RConfig = False
                    MsgBox(Info(info_Text.读取配置完成), MsgBoxStyle.Information, Info(info_Text.读配置))
                Else
                    ComCmd.RConfig = False
                    MsgBox(Info(info_Text.读取数据失败), MsgBoxStyle.Information, Info(info_Text.读配置))
                End If

            Case 7  '写配置
                If ComCmd.ReadUcode = True Then Exit Sub
                If ComCmd.WConfig = False Then Exit Sub
                ' The password result decides the stage. A read failure or a user cancel clears
                ' WConfig. Any other result starts the write.
                Select Case ReadModulePassword()
                    Case CommonPrj.Common.ReadPWResult.read_fail
                        ComCmd.WConfig = False
                        MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.写配置))
                    Case CommonPrj.Common.ReadPWResult.operate_cancel
                        ComCmd.WConfig = False
                        CommonPrj.Common.ProgressBar.Visible = False
                    Case Else
                        '开始写配置
                        FrmMain.ToolStripProgressBar1.Value = 0
                        FrmMain.ToolStripProgressBar1.Visible = True
                        FrmMain.Button1.Text = IIf(InitValue(1) = 1, "Cancel", "取消")
                        FrmMain.Button1.Visible = True
                        ' If a module-configuration read is still pending, nothing is done and
                        ' WConfig stays set, so the write is tried again on a later cycle once
                        ' stage 3 has cleared RModeConfig.
                        If ComCmd.RModeConfig = False Then
                            ReadWriteFlag = False
                            fr.Enabled = False
                            fr.Enabled = True
                            Config_string_Conversion_A()
                            ' A font download is queued only when there is byte data and
                            ' WriteZiKuFlag is set. It raises WriteFlag for stage 12 (clear) and
                            ' WriteChars for stage 13 (write).
                            If Len(ByteNum) = 0 Or WriteZiKuFlag = False Then GoTo Exit2
                            If Len(ByteNum) <> 0 And WriteZiKuFlag = True Then
                                ComCmd.WriteFlag = True
                                ComCmd.WriteChars = True
                            End If

Exit2:
                            ' While fonts are pending, the stage is left with WConfig still set.
                            ' Stages 12 and 13 run on the next calls, and stage 13 clears
                            ' WriteChars and WriteZiKuFlag. The next pass here then reads the
                            ' password again and goes on to the configuration write.
                            If ComCmd.WriteChars = True Then Exit Select
                            ComCmd.RModeConfig = True
                            ' The module configuration is read again right before writing, and the
                            ' GSM site text is put back at position 40, so WriteConfig works from
                            ' the module's current values.
                            If ReadModConfig() = False Then
                                ComCmd.RModeConfig = False
                                WorkNum = 0
                                MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.写配置))
                                Exit Sub
                            Else
                                ComCmd.RModeConfig = False
                                InData.CopyTo(ModConfig, 0)
                                GSM.WriteValueDes(Config_string.GSM站点信息, 40)
                                If WriteConfig() Then
                                    MsgBox(Info(info_Text.模块配置写入完成), MsgBoxStyle.Information, Info(info_Text.写配置))
                                Else
                                    MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.写配置))
                                End If
                                ' WConfig is cleared only after an attempt, whether or not
                                ' WriteConfig succeeds. A failed ReadModConfig restarts at stage
                                ' 1, where WConfig is cleared.
                                CancelFlag = 1
                                ComCmd.WConfig = False
                            End If
                            Exit Sub
                        End If
                End Select
            Case 8  '读历史记录
                If ComCmd.ReadUcode = True Then Exit Sub
                If ComCmd.ReadEventLog = False Then Exit Sub
                ' The progress bar is hidden and the request is cleared on both outcomes, so a
                ' failed log read is not retried automatically.
                If ReadEventlog_More() = True Then
                    FrmMain.ToolStripProgressBar1.Visible = False
                    FrmMain.ToolStripProgressBar1.Value = 0
                    ComCmd.ReadEventLog = False
                    MsgBox(Info(info_Text.读历史记录成功), MsgBoxStyle.Information, Info(info_Text.读历史记录))
                Else
                    FrmMain.ToolStripProgressBar1.Visible = False
                    FrmMain.ToolStripProgressBar1.Value = 0
                    ComCmd.ReadEventLog = False
                    MsgBox(Info(info_Text.读历史记录失败), MsgBoxStyle.Information, Info(info_Text.读历史记录))
                End If
            Case 9   '清除历史记录
                If ComCmd.ClrEventLog = False Then Exit Sub
                ' Registers 10000 and 10001 are written with 0 in turn, addressed to unit 0. The
                ' second write is sent only if the first succeeds, and both grids are emptied only
                ' when both succeed. Failures do not restart the cycle.
                If ReadWriteData(0, 6, 10000, 0, 0) = False Then
                    MsgBox(Info(info_Text.清除历史记录失败), MsgBoxStyle.Information, Info(info_Text.删除历史记录))
                ElseIf ReadWriteData(0, 6, 10001, 0, 0) = False Then
                    MsgBox(Info(info_Text.清除历史记录失败), MsgBoxStyle.Information, Info(info_Text.删除历史记录))
                Else
                    Frm_Event.DataGridView1.Rows.Clear()
                    Frm_Event.DataGridView1.Refresh()
                    FrmWW_Event_More.DataGridView1.Rows.Clear()
                    FrmWW_Event_More.DataGridView1.Refresh()
                    MsgBox(Info(info_Text.清除历史记录成功), MsgBoxStyle.Information, Info(info_Text.删除历史记录))
                End If
                ComCmd.ClrEventLog = False
            Case 10     '读校准数据及控制类型
                If ComCmd.ReadJZData = False Then Exit Sub
                ' Register 2052 gives the oil sensor type. Then 57 calibration registers from
                ' CompanyJZAddr fill JZSJData(0) to JZSJData(56).
                If ReadWriteData(ModAddr, 3, 2052, 1, 0) = False Then
                    WorkNum = 0
                    Exit Sub
                End If
                OilSensorType = InData(0)

                If ReadWriteData(ModAddr, 3, CompanyJZAddr, 57, 0) = False Then
                    WorkNum = 0
                    Exit Sub
                End If
                ReDim JZSJData(56)
                For i = 0 To 56
                    JZSJData(i) = InData(i)
                Next i
                ' When neither radio button is set, JZSJData(0) selects one of them: 0 selects
                ' RadioButton2 and 1 selects RadioButton1, and other values leave both clear. Once
                ' one is set, it is re-synced only when no calibration write is pending and
                ' ControlTypeFlag is false, so a choice the user has just made is not overwritten.
                If FrmWW_Calibrate_VoltCurrent.RadioButton1.Checked = False And FrmWW_Calibrate_VoltCurrent.RadioButton2.Checked = False Then
                    If JZSJData(0) = 0 Then
                        FrmWW_Calibrate_VoltCurrent.RadioButton2.Checked = True
                    ElseIf JZSJData(0) = 1 Then
                        FrmWW_Calibrate_VoltCurrent.RadioButton1.Checked = True
                    End If
                ElseIf FrmWW_Calibrate_VoltCurrent.RadioButton1.Checked = True Or FrmWW_Calibrate_VoltCurrent.RadioButton2.Checked = True Then
                    If JZSJData(0) = 0 And ComCmd.WriteJZData = 0 And ControlTypeFlag = False Then
                        FrmWW_Calibrate_VoltCurrent.RadioButton2.Checked = True
                    ElseIf JZSJData(0) = 1 And ComCmd.WriteJZData = 0 And ControlTypeFlag = False Then
                        FrmWW_Calibrate_VoltCurrent.RadioButton1.Checked = True
                    End If
                End If
            Case 11     '写校准数据
                ' WriteJZData packs the unit address in its upper 16 bits and the first register
                ' in the lower 16. For example, &H10064 writes to unit 1 starting at register 100,
                ' and JZDataBuf(i) goes to register 100+i.
                If ComCmd.WriteJZData Then
                    Select Case ReadModulePassword()
                        Case CommonPrj.Common.ReadPWResult.read_fail
                            ComCmd.WriteJZData = 0
                            ComCmd.WConfig = False
                            MsgBox(Info(info_Text.写入数据失败), MsgBoxStyle.Information, Info(info_Text.写配置))
                            Exit Sub
                        Case CommonPrj.Common.ReadPWResult.operate_cancel
                            ComCmd.WriteJZData = 0
                            ComCmd.WConfig = False
                            CommonPrj.Common.ProgressBar.Visible = False
                        Case Else
                            For i = 0 To JZDataBuf.Length - 1
                                ' Entries equal to &HFFFF are skipped and not written. The first
                                ' failed write stops the loop, clears the request and restarts at
                                ' stage 1, so later entries are not sent.
                                If JZDataBuf(i) <> &HFFFF Then
                                    If ReadWriteData(CByte(ComCmd.WriteJZData >> 16), 6, (ComCmd.WriteJZData And 65535) + i, JZDataBuf(i), 0) = False Then
                                        WorkNum = 0
                                        ComCmd.WriteJZData = 0
                                        ControlTypeFlag = False
                                        Exit Sub
                                    End If
                                End If
                            Next i
                            ComCmd.WriteJZData = 0
                            ControlTypeFlag = False
                    End Select
                End If
            Case 12 '清除字库

                If ComCmd.ReadUcode Then Exit Sub
                If ComCmd.WriteFlag = False Then Exit Sub
                ' Only the clear step runs here. Stage 13 waits until WriteFlag is cleared, so the
                ' font area is always cleared before it is rewritten.
                ClrFlashZK()
                ComCmd.WriteFlag = False   '清完字库后不重新初始化
            Case 13    '写字库
                If ComCmd.ReadUcode Then Exit Sub
                If ComCmd.WriteChars = False Then Exit Sub
                If ComCmd.WriteFlag Then Exit Sub   '字库未清完
                ' The progress value differs with the caller: 20 inside a configuration write, 40
                ' otherwise.
                If ComCmd.WConfig Then
                    FrmMain.ToolStripProgressBar1.Value = 20
                Else
                    FrmMain.ToolStripProgressBar1.Value = 40
                End If
                WriteFlashZK()
                WriteUcode()

                ComCmd.WriteChars = False
                WriteZiKuFlag = False
            Case 14 '写串
                If ComCmd.ReadUcode = True Then Exit Sub
                If ComCmd.WriteLangString = False Then Exit Sub
                ' The HGM9500 string writer is used when RealTimeData(170) is above 9500 or is one
                ' of 800, 1800, 700 or 1700. Any other value uses WriteFlashString.
                If RealTimeData(170) > 9500 Or RealTimeData(170) = 800 Or RealTimeData(170) = 1800 Or RealTimeData(170) = 700 Or RealTimeData(170) = 1700 Then
                    HGM9500_WriteFlashString()
                Else
                    WriteFlashString()
                End If
                ComCmd.WriteLangString = False

            Case 15 '读UCODE
                If ComCmd.ReadUcode = False Then Exit Sub
                ' The request is cleared first, so a failed read is not retried until stage 1
                ' raises ReadUcode again.
                ComCmd.ReadUcode = False
                If ReadWriteData(ModAddr, 3, ChineseUcode_Addr, 4, 0) = False Then
                    WorkNum = 0
                    Exit Sub
                End If
                ' A first count above 1000 is not treated as a table. WStrWordUcodeFlag is set,
                ' and the four counts and strings keep their earlier values.
                If InData(0) > 1000 Then
                    WStrWordUcodeFlag = True
                    Exit Sub
                End If
                ZK_Num_HZ = InData(0)
                ZK_Num_OHZ = InData(1)
                ZK_Num_OASC = InData(2)
                ZK_Num_Label = InData(3)
                ' The four counts are the lengths of four consecutive sections, read as one block
                ' starting at ChineseUcode_Addr + 4. Empty tables need no read.
                If ZK_Num_HZ + ZK_Num_OHZ + ZK_Num_OASC + ZK_Num_Label > 0 AndAlso ReadWriteData(ModAddr, 3, ChineseUcode_Addr + 4, ZK_Num_HZ + ZK_Num_OHZ + ZK_Num_OASC + ZK_Num_Label, 0) = False Then
                    WorkNum = 0
                    Exit Sub
                End If
                Dim str As String, n As Integer, n1 As Integer, n2 As Integer, n3 As Integer
                StrWordUcode = ""
                StrWord = ""
                OtherStrWordUcode = ""
                OtherStrWord = ""
                OtherStrAscUcode = ""
                OtherStrAsc = ""
                LabelStrWordUcode = ""
                LabelStrWord = ""
                ' Each 16-bit code becomes four zero-padded hex digits, because 65536 is added
                ' before Hex and the first digit is dropped. For example, 65 gives 65601, which is
                ' "10041" and then "0041". The code is also added as a character. The later
                ' sections start at the running total of the earlier counts.
                For n = 0 To ZK_Num_HZ - 1
                    str = Mid(Hex(InData(n) + 65536), 2, 4)
                    StrWordUcode = StrWordUcode & str
                    StrWord = StrWord & ChrW(CInt("&h" & str))
                Next n
                For n1 = 0 To ZK_Num_OHZ - 1
                    str = Mid(Hex(InData(n1 + ZK_Num_HZ) + 65536), 2, 4)
                    OtherStrWordUcode = OtherStrWordUcode & str
                    OtherStrWord = OtherStrWord & ChrW(CInt("&h" & str))
                Next n1
                For n2 = 0 To ZK_Num_OASC - 1
                    str = Mid(Hex(InData(n2 + ZK_Num_HZ + ZK_Num_OHZ) + 65536), 2, 4)
                    OtherStrAscUcode = OtherStrAscUcode & str
                    OtherStrAsc = OtherStrAsc & ChrW(CInt("&h" & str))

                Next n2
                For n3 = 0 To ZK_Num_Label - 1
                    str = Mid(Hex(InData(n3 + ZK_Num_HZ + ZK_Num_OHZ + ZK_Num_OASC) + 65536), 2, 4)
                    LabelStrWordUcode = LabelStrWordUcode & str
                    LabelStrWord = LabelStrWord & ChrW(CInt("&h" & str))
                Next n3
                ComCmd.ReadUcode = False
                ' If a configuration read was requested during the table read, WorkNum 5 makes the
                ' next call run stage 6 straight away.
                If ComCmd.RConfig Then
                    WorkNum = 5
                End If

            Case Else
                ' Any stage past 15 ends the cycle. The next call runs stage 2, so the poll starts
                ' again without reopening the port.
                WorkNum = 1
        End Select
    End Sub
    ''' <summary>
    ''' Uses the model code in RealTimeData(170): 800, 1800, 700 or 1700 picks the matching model
    ''' name. The menu is updated and clicked only when InitValue(0) holds a different name, so
    ''' repeated calls cause no extra clicks. Any other code leaves the model unchanged.
    ''' </summary>
    Sub SetControlUI()

        If RealTimeData(170) = 800 Then
            If InitValue(0) <> "easYgen-800" Then
                InitValue(0) = "easYgen-800"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.easYgen800MenuItem.PerformClick()
            End If
        ElseIf RealTimeData(170) = 1800 Then
            If InitValue(0) <> "easYgen-1800" Then
                InitValue(0) = "easYgen-1800"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.easYgen1800MenuItem.PerformClick()
            End If
        ElseIf RealTimeData(170) = 700 Then
            If InitValue(0) <> "easYgen-700" Then
                InitValue(0) = "easYgen-700"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.easYgen700MenuItem.PerformClick()
            End If
        ElseIf RealTimeData(170) = 1700 Then
            If InitValue(0) <> "easYgen-1700" Then
                InitValue(0) = "easYgen-1700"
                FrmMain.Display_MenuTypeName(InitValue(0))
                FrmMain.easYgen1700MenuItem.PerformClick()
            End If
        End If
    End Sub


End Module
