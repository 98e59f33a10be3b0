' Builds the navigation tree for the easYgen-1700 and easYgen-700 models and handles the menu and
' toolbar items that start a new configuration for each supported model. easYgen1700_Tree rebuilds
' TreeView1 from scratch in one of three label languages chosen by InitValue(1), and it adds the
' mains branches only when InitValue(0) is easYgen-1700. Each new-configuration handler follows
' the same outline: it asks for confirmation, sets menu visibility, closes the open forms, stores
' the model string in InitValue(0) and then prepares the controller and the tree. The easYgen-400,
' easYgen-1400, easYlite-200 and modem paths fill the tree through CurrentContr.LoadTree. The
' 1700/700 path instead resets the configuration data and calls TreeLanguage before it expands and
' selects a node.
Imports CommonPrj.PublicClass
Imports System.IO.Ports
Imports CommonPrj

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds TreeView1 as three root nodes: PARAMETER, STATUS MENU and Remote control. Every
    ''' node is added with an English key and a display text; the keys are identical in all three
    ''' language branches and only the texts change. To add children, each branch adds a parent and
    ''' then fetches it again by key with Nodes.Item(key). A parent key must therefore match its
    ''' lookup string exactly, or Item returns Nothing and the With block that uses it fails.
    ''' </summary>
    Public Sub easYgen1700_Tree()
        ' Language 0 uses simplified Chinese display texts. If InitValue(1) is not 0, 1 or 2, no
        ' branch runs and the existing nodes are left exactly as they were.
        If InitValue(1) = 0 Then


            ' Clearing first means a repeated call replaces the tree rather than appending a
            ' second PARAMETER root with the same key beside the first.
            TreeView1.Nodes.Clear()

            ' Nodes.Add(key, text) stores the key for the Item lookups below and shows the text to
            ' the user; Nodes("PARAMETER") is the same key lookup through the default property.
            TreeView1.Nodes.Add("PARAMETER", "参数配置")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure measurement", "测量配置")

            ' This With targets the child collection itself, so the members use .Add directly;
            ' most later With blocks target a node and use .Nodes.Add instead.
            With TreeView1.Nodes("PARAMETER").Nodes.Item("Configure measurement").Nodes
                .Add("Generator", "发电")
                .Add("Load", "负载")
                ' Mains measurement exists only for easYgen-1700; for easYgen-700 or any other
                ' model string this node is absent, and a lookup of the Mains key here gives
                ' Nothing.
                If InitValue(0) = "easYgen-1700" Then
                    .Add("Mains", "市电")
                End If
                ' General measurement settings always comes last, so its index is 3 on
                ' easYgen-1700 (after Mains) and 2 on any other model.
                .Add("General measurement settings", "选项")
            End With

            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure application", "应用配置")

            ' The nested With blocks walk down the tree. Each inner .Nodes.Item(...) is resolved
            ' against the node of the enclosing With, not against the root, so the same key could
            ' safely repeat under a different parent.
            With TreeView1.Nodes("PARAMETER").Nodes.Item("Configure application")
                .Nodes.Add("Configure inputs/outputs", "输入输出设置")

                With .Nodes.Item("Configure inputs/outputs")
                    .Nodes.Add("Configure discrete inputs", "开关量输入口设置")
                    .Nodes.Add("Configure discrete outputs", "开关量输出口设置")

                    ' Configure logics becomes a child of Configure discrete outputs, three levels
                    ' below Configure application.
                    With .Nodes.Item("Configure discrete outputs")
                        .Nodes.Add("DC outputs", "继电器有源输出")
                        .Nodes.Add("Relay outputs", "继电器无源输出")
                        .Nodes.Add("Configure logics", "自定义输出")

                        ' Six engine flags are followed by three logic-flag pairs, nine children
                        ' in all, in this fixed order.
                        With .Nodes.Item("Configure logics")
                            .Nodes.Add("Engine flag 1", "自定义时间段输出1")
                            .Nodes.Add("Engine flag 2", "自定义时间段输出2")
                            .Nodes.Add("Engine flag 3", "自定义时间段输出3")
                            .Nodes.Add("Engine flag 4", "自定义时间段输出4")
                            .Nodes.Add("Engine flag 5", "自定义时间段输出5")
                            .Nodes.Add("Engine flag 6", "自定义时间段输出6")
                            .Nodes.Add("Logic flags 1-2", "自定义组合输出 1-2")
                            .Nodes.Add("Logic flags 3-4", "自定义组合输出 3-4")
                            .Nodes.Add("Logic flags 5-6", "自定义组合输出 5-6")
                        End With
                    End With
                    ' This runs in the Configure inputs/outputs With again, so analog inputs
                    ' become a sibling of the discrete-output node, not its child.
                    .Nodes.Add("Configure analog inputs", "模拟输入口设置")

                    With .Nodes.Item("Configure analog inputs")
                        .Nodes.Add("Fuel level", "模拟输入口1(燃油位)")
                        .Nodes.Add("Temperature", "模拟输入口2(温度)")
                        .Nodes.Add("Pressure", "模拟输入口3(压力)")
                        .Nodes.Add("Analog input 4", "模拟输入口4")
                        .Nodes.Add("Analog input 5", "模拟输入口5")
                        .Nodes.Add("Displayed units", "显示选项")
                    End With

                    .Nodes.Add("Configure external inputs", "扩展输入口设置")

                    ' External inputs get one more level: the discrete-input group holds two
                    ' blocks of eight inputs, 1-8 and 9-16.
                    With .Nodes.Item("Configure external inputs")
                        .Nodes.Add("Configure ext.discrete inputs", "扩展开关量输入口设置")

                        With .Nodes.Item("Configure ext.discrete inputs").Nodes
                            .Add("Ext. discrete inputs 1-8", "扩展输入口1-8")
                            .Add("Ext. discrete inputs 9-16", "扩展输入口9-16")
                        End With
                    End With

                    .Nodes.Add("Configure external outputs", "扩展输出口设置")

                    ' External outputs stop at this level, with one discrete-output node and two
                    ' LED groups and no deeper children.
                    With .Nodes.Item("Configure external outputs").Nodes
                        .Add("Configure ext.discr.outputs", "扩展开关量输出口设置")
                        .Add("Configure ext. 1 discrete LEDs", "扩展灯输出1设置")
                        .Add("Configure ext. 2 discrete LEDs", "扩展灯输出2设置")

                    End With
                End With

                ' Configure engine and the TEST run and breakers nodes after it are children of
                ' Configure application, siblings of Configure inputs/outputs.
                .Nodes.Add("Configure engine", "发动机设置")

                With .Nodes.Item("Configure engine")
                    .Nodes.Add("Engine options", "选项")
                    .Nodes.Add("Configure start/stop", "开停机设置")
                End With

                .Nodes.Add("Configure TEST run", "测试运行设置")
                .Nodes.Add("Configure breakers", "开关设置")
            End With

            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure monitoring", "监控配置")

            With TreeView1.Nodes.Item("PARAMETER").Nodes.Item("Configure monitoring")

                ' Mains monitoring is added before GeneratorMonitoring and only on easYgen-1700,
                ' so GeneratorMonitoring is child index 1 there and index 0 otherwise. Its key
                ' MainsMonitoring differs from the Mains key used under Configure measurement.
                If InitValue(0) = "easYgen-1700" Then
                    .Nodes.Add("MainsMonitoring", "市电")
                    With .Nodes.Item("MainsMonitoring")
                        .Nodes.Add("General mains settings", "市电基本设置")

                        .Nodes.Add("Frequency / voltage", "频率/电压")

                        With .Nodes.Item("Frequency / voltage")
                            .Nodes.Add("MainsFrequency", "频率")
                            .Nodes.Add("MainsVoltage", "电压")
                        End With

                    End With


                End If

                ' The key GeneratorMonitoring keeps this node distinct from the Generator key
                ' under Configure measurement.
                .Nodes.Add("GeneratorMonitoring", "发电")

                With .Nodes.Item("GeneratorMonitoring")
                    .Nodes.Add("GeneratorVoltage", "电压")
                    .Nodes.Add("GeneratorFrequency", "频率")
                    .Nodes.Add("Miscellaneous", "发电选项设置")
                    .Nodes.Add("Generator current alarm", "负载电流设置")
                    .Nodes.Add("Power", "功率设置")
                    .Nodes.Add("Generator operating range", "发电带载条件")
                End With

                ' Engine and Other monitoring are added empty here and filled in below by key, so
                ' the With blocks that follow depend on these exact key strings.
                .Nodes.Add("Breakers", "开关")
                .Nodes.Add("Engine", "发动机")
                .Nodes.Add("CAN interface", "CAN接口")
                .Nodes.Add("Other monitoring", "其他设置")


                '--------------------------------------------------------------------------------
                '---------------------------------发动机带载-------------------------------------------
                '-----------------------------------------------------------------------------------
                With .Nodes.Item("Engine")
                    ' These keys (Loading speed, speed, Start/stop) are separate from the
                    ' Configure start/stop key under Configure engine; a lookup must name the
                    ' right parent.
                    .Nodes.Add("Loading speed", "带载转速")
                    .Nodes.Add("speed", "转速设置")
                    .Nodes.Add("Start/stop", "开停机设置")
                End With

                '--------------------------------------------------------------------------------
                '------------------------------电池,充电失败------------------------------------------------
                '---------------------------------------------------------------------------------
                With .Nodes.Item("Other monitoring")
                    .Nodes.Add("Battery voltage", "电池电压设置")
                    .Nodes.Add("Charge alternator (D+)", "充电失败警告设置")
                End With

            End With


            ' Interfaces, maintenance and counters receive no children in this tree.
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure interfaces", "接口配置")
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure maintenance", "维护配置")
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure counters", "累计配置")


            '选择性配置
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Switchable parameter sets", "选择性配置")
            ' The three alternative sets are keyed Alternative set 1 to 3 and are the only
            ' children of this node.
            With TreeView1.Nodes.Item("PARAMETER").Nodes.Item("Switchable parameter sets")
                .Nodes.Add("Alternative set 1", "选择性配置1")
                .Nodes.Add("Alternative set 2", "选择性配置2")
                .Nodes.Add("Alternative set 3", "选择性配置3")
            End With

            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure language / clock", "语言时间配置")
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure system management", "系统管理配置")
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure HMI", "用户自定义界面配置")

            '*********************************************************************
            '*                模块监控
            '*********************************************************************
            TreeView1.Nodes.Add("STATUS MENU", "模块监控")
            ' STATUS MENU is the second root. In both Chinese branches MiscellaneousMonitor is its
            ' third child, at index 2.
            With TreeView1.Nodes.Item("STATUS MENU")

                .Nodes.Add("Generator status", "发动机组状态")
                .Nodes.Add("Measured values", "数据显示1")
                .Nodes.Add("MiscellaneousMonitor", "数据显示2")
                .Nodes.Add("Ext. discrete inputs / outputs", "扩展输入口/输出口")
                .Nodes.Add("Ext. discrete LEDs", "扩展灯板")
                .Nodes.Add("Event log and version", "历史记录及模块信息")

            End With

            ' Remote control is the third root and has no children.
            TreeView1.Nodes.Add("Remote control", "远程控制")

        ElseIf InitValue(1) = 2 Then

            ' Language 2 builds the same structure, keys and child order as language 0, but with
            ' traditional Chinese display texts.
            TreeView1.Nodes.Clear()

            TreeView1.Nodes.Add("PARAMETER", "參數配置")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure measurement", "測量配置")

            With TreeView1.Nodes("PARAMETER").Nodes.Item("Configure measurement").Nodes
                .Add("Generator", "發電")
                .Add("Load", "負載")
                ' As in language 0, the Mains node is added only for easYgen-1700, which shifts
                ' General measurement settings from index 2 to 3.
                If InitValue(0) = "easYgen-1700" Then
                    .Add("Mains", "市電")
                End If
                .Add("General measurement settings", "選項")
            End With

            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure application", "應用配置")

            With TreeView1.Nodes("PARAMETER").Nodes.Item("Configure application")
                .Nodes.Add("Configure inputs/outputs", "輸入輸出設置")

                With .Nodes.Item("Configure inputs/outputs")
                    .Nodes.Add("Configure discrete inputs", "開關量輸入口設置")
                    .Nodes.Add("Configure discrete outputs", "開關量輸出口設置")

                    With .Nodes.Item("Configure discrete outputs")
                        .Nodes.Add("DC outputs", "繼電器有源輸出")
                        .Nodes.Add("Relay outputs", "繼電器無源輸出")
                        .Nodes.Add("Configure logics", "自定義輸出")

                        With .Nodes.Item("Configure logics")
                            .Nodes.Add("Engine flag 1", "自定義時間段輸出1")
                            .Nodes.Add("Engine flag 2", "自定義時間段輸出2")
                            .Nodes.Add("Engine flag 3", "自定義時間段輸出3")
                            .Nodes.Add("Engine flag 4", "自定義時間段輸出4")
                            .Nodes.Add("Engine flag 5", "自定義時間段輸出5")
                            .Nodes.Add("Engine flag 6", "自定義時間段輸出6")
                            .Nodes.Add("Logic flags 1-2", "自定義組合輸出 1-2")
                            .Nodes.Add("Logic flags 3-4", "自定義組合輸出 3-4")
                            .Nodes.Add("Logic flags 5-6", "自定義組合輸出 5-6")
                        End With
                    End With
                    .Nodes.Add("Configure analog inputs", "模擬輸入口設置")

                    With .Nodes.Item("Configure analog inputs")
                        .Nodes.Add("Fuel level", "模擬輸入口1(燃油位)")
                        .Nodes.Add("Temperature", "模擬輸入口2(溫度)")
                        .Nodes.Add("Pressure", "模擬輸入口3(壓力)")
                        .Nodes.Add("Analog input 4", "模擬輸入口4")
                        .Nodes.Add("Analog input 5", "模擬輸入口5")
                        .Nodes.Add("Displayed units", "顯示選項")
                    End With

                    .Nodes.Add("Configure external inputs", "擴展輸入口設置")

                    With .Nodes.Item("Configure external inputs")
                        .Nodes.Add("Configure ext.discrete inputs", "擴展開關量輸入口設置")

                        With .Nodes.Item("Configure ext.discrete inputs").Nodes
                            .Add("Ext. discrete inputs 1-8", "擴展輸入口1-8")
                            .Add("Ext. discrete inputs 9-16", "擴展輸入口9-16")
                        End With
                    End With

                    .Nodes.Add("Configure external outputs", "擴展輸出口設置")

                    With .Nodes.Item("Configure external outputs").Nodes
                        .Add("Configure ext.discr.outputs", "擴展開關量輸出口設置")
                        .Add("Configure ext. 1 discrete LEDs", "擴展燈輸出1設置")
                        .Add("Configure ext. 2 discrete LEDs", "擴展燈輸出2設置")

                    End With
                End With

                .Nodes.Add("Configure engine", "發動機設置")

                With .Nodes.Item("Configure engine")
                    .Nodes.Add("Engine options", "選項")
                    .Nodes.Add("Configure start/stop", "開停機設置")
                End With

                .Nodes.Add("Configure TEST run", "測試運行設置")
                .Nodes.Add("Configure breakers", "開關設置")
            End With

            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure monitoring", "監控配置")

            With TreeView1.Nodes.Item("PARAMETER").Nodes.Item("Configure monitoring")

                ' The same easYgen-1700 condition as in language 0 decides whether MainsMonitoring
                ' comes before GeneratorMonitoring.
                If InitValue(0) = "easYgen-1700" Then
                    .Nodes.Add("MainsMonitoring", "市電")
                    With .Nodes.Item("MainsMonitoring")
                        .Nodes.Add("General mains settings", "市電基本設置")

                        .Nodes.Add("Frequency / voltage", "頻率/電壓")

                        With .Nodes.Item("Frequency / voltage")
                            .Nodes.Add("MainsFrequency", "頻率")
                            .Nodes.Add("MainsVoltage", "電壓")
                        End With

                    End With


                End If

                .Nodes.Add("GeneratorMonitoring", "發電")

                With .Nodes.Item("GeneratorMonitoring")
                    .Nodes.Add("GeneratorVoltage", "電壓")
                    .Nodes.Add("GeneratorFrequency", "頻率")
                    .Nodes.Add("Miscellaneous", "發電選項設置")
                    .Nodes.Add("Generator current alarm", "負載電流設置")
                    .Nodes.Add("Power", "功率設置")
                    .Nodes.Add("Generator operating range", "發電帶載條件")
                End With

                .Nodes.Add("Breakers", "開關")
                .Nodes.Add("Engine", "發動機")
                .Nodes.Add("CAN interface", "CAN接口")
                .Nodes.Add("Other monitoring", "其他設置")


                '--------------------------------------------------------------------------------
                '---------------------------------发动机带载-------------------------------------------
                '-----------------------------------------------------------------------------------
                With .Nodes.Item("Engine")
                    .Nodes.Add("Loading speed", "帶載轉速")
                    .Nodes.Add("speed", "轉速設置")
                    .Nodes.Add("Start/stop", "開停機設置")
                End With

                '--------------------------------------------------------------------------------
                '------------------------------電池,充电失败------------------------------------------------
                '---------------------------------------------------------------------------------
                With .Nodes.Item("Other monitoring")
                    .Nodes.Add("Battery voltage", "電池電壓設置")
                    .Nodes.Add("Charge alternator (D+)", "充電失敗警告設置")
                End With

            End With


            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure interfaces", "接口配置")
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure maintenance", "維護配置")
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure counters", "累計配置")


            '选择性配置
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Switchable parameter sets", "選擇性配置")
            With TreeView1.Nodes.Item("PARAMETER").Nodes.Item("Switchable parameter sets")
                .Nodes.Add("Alternative set 1", "選擇性配置1")
                .Nodes.Add("Alternative set 2", "選擇性配置2")
                .Nodes.Add("Alternative set 3", "選擇性配置3")
            End With

            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure language / clock", "語言時間配置")
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure system management", "系統管理配置")
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure HMI", "用戶自定義界面配置")

            '*********************************************************************
            '*                模块监控
            '*********************************************************************
            TreeView1.Nodes.Add("STATUS MENU", "模塊監控")
            ' The child order under STATUS MENU matches language 0, with MiscellaneousMonitor
            ' third.
            With TreeView1.Nodes.Item("STATUS MENU")

                .Nodes.Add("Generator status", "發動機組狀態")
                .Nodes.Add("Measured values", "數據顯示1")
                .Nodes.Add("MiscellaneousMonitor", "數據顯示2")
                .Nodes.Add("Ext. discrete inputs / outputs", "擴展輸入口/輸出口")
                .Nodes.Add("Ext. discrete LEDs", "擴展燈板")
                .Nodes.Add("Event log and version", "歷史記錄及模塊信息")

            End With

            TreeView1.Nodes.Add("Remote control", "遠程控制")

        ElseIf InitValue(1) = 1 Then

            ' Language 1 uses English texts, mostly equal to the keys. Where a text differs, such
            ' as the analog inputs, MainsMonitoring, GeneratorMonitoring and speed, the key still
            ' matches the Chinese branches so that lookups by key stay the same.
            TreeView1.Nodes.Clear()

            TreeView1.Nodes.Add("PARAMETER", "PARAMETER")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure measurement", "Configure measurement")

            With TreeView1.Nodes("PARAMETER").Nodes.Item("Configure measurement").Nodes
                .Add("Generator", "Generator")
                .Add("Load", "Load")
                If InitValue(0) = "easYgen-1700" Then
                    .Add("Mains", "Mains")
                End If
                .Add("General measurement settings", "General measurement settings")
            End With

            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure application", "Configure application")

            With TreeView1.Nodes("PARAMETER").Nodes.Item("Configure application")
                .Nodes.Add("Configure inputs/outputs", "Configure inputs/outputs")

                With .Nodes.Item("Configure inputs/outputs")
                    .Nodes.Add("Configure discrete inputs", "Configure discrete inputs")
                    .Nodes.Add("Configure discrete outputs", "Configure discrete outputs")

                    With .Nodes.Item("Configure discrete outputs")
                        .Nodes.Add("DC outputs", "DC outputs")
                        .Nodes.Add("Relay outputs", "Relay outputs")
                        .Nodes.Add("Configure logics", "Configure logics")

                        With .Nodes.Item("Configure logics")
                            .Nodes.Add("Engine flag 1", "Engine flag 1")
                            .Nodes.Add("Engine flag 2", "Engine flag 2")
                            .Nodes.Add("Engine flag 3", "Engine flag 3")
                            .Nodes.Add("Engine flag 4", "Engine flag 4")
                            .Nodes.Add("Engine flag 5", "Engine flag 5")
                            .Nodes.Add("Engine flag 6", "Engine flag 6")
                            .Nodes.Add("Logic flags 1-2", "Logic flags 1-2")
                            .Nodes.Add("Logic flags 3-4", "Logic flags 3-4")
                            .Nodes.Add("Logic flags 5-6", "Logic flags 5-6")
                        End With
                    End With
                    .Nodes.Add("Configure analog inputs", "Configure analog inputs")

                    With .Nodes.Item("Configure analog inputs")
                        ' Here the text adds the sensor name to the numbered input, while the key
                        ' stays Fuel level as in the other branches; Temperature and Pressure
                        ' follow the same pattern.
                        .Nodes.Add("Fuel level", "Analog input 1(Fuel level)")
                        .Nodes.Add("Temperature", "Analog input 2(Engine temperature)")
                        .Nodes.Add("Pressure", "Analog input 3(Oil pressure)")
                        .Nodes.Add("Analog input 4", "Analog input 4")
                        .Nodes.Add("Analog input 5", "Analog input 5")
                        .Nodes.Add("Displayed units", "Displayed units")
                    End With

                    .Nodes.Add("Configure external inputs", "Configure external inputs")

                    With .Nodes.Item("Configure external inputs")
                        .Nodes.Add("Configure ext.discrete inputs", "Configure ext. discrete inputs")

                        With .Nodes.Item("Configure ext.discrete inputs").Nodes
                            .Add("Ext. discrete inputs 1-8", "Ext. discrete inputs 1-8")
                            .Add("Ext. discrete inputs 9-16", "Ext. discrete inputs 9-16")
                        End With
                    End With

                    .Nodes.Add("Configure external outputs", "Configure external outputs")

                    With .Nodes.Item("Configure external outputs").Nodes
                        .Add("Configure ext.discr.outputs", "Configure ext. discr. outputs")
                        .Add("Configure ext. 1 discrete LEDs", "Configure ext. 1 discrete LEDs")
                        .Add("Configure ext. 2 discrete LEDs", "Configure ext. 2 discrete LEDs")

                    End With
                End With

                .Nodes.Add("Configure engine", "Configure engine")

                With .Nodes.Item("Configure engine")
                    .Nodes.Add("Engine options", "Engine options")
                    .Nodes.Add("Configure start/stop", "Configure start/stop")
                End With

                .Nodes.Add("Configure TEST run", "Configure TEST run")
                .Nodes.Add("Configure breakers", "Configure breakers")
            End With

            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure monitoring", "Configure monitoring")

            With TreeView1.Nodes.Item("PARAMETER").Nodes.Item("Configure monitoring")

                If InitValue(0) = "easYgen-1700" Then
                    ' The key MainsMonitoring is shown simply as Mains, so its text matches the
                    ' Mains node under Configure measurement while its key does not.
                    .Nodes.Add("MainsMonitoring", "Mains")
                    With .Nodes.Item("MainsMonitoring")
                        .Nodes.Add("General mains settings", "General mains settings")

                        .Nodes.Add("Frequency / voltage", "Frequency / voltage")

                        With .Nodes.Item("Frequency / voltage")
                            .Nodes.Add("MainsFrequency", "Frequency")
                            .Nodes.Add("MainsVoltage", "Voltage")
                        End With

                    End With


                End If

                .Nodes.Add("GeneratorMonitoring", "Generator")

                With .Nodes.Item("GeneratorMonitoring")
                    .Nodes.Add("GeneratorVoltage", "Voltage")
                    .Nodes.Add("GeneratorFrequency", "Frequency")
                    .Nodes.Add("Miscellaneous", "Miscellaneous")
                    .Nodes.Add("Generator current alarm", "Generator current alarm")
                    .Nodes.Add("Power", "Power")
                    .Nodes.Add("Generator operating range", "Generator operating range")
                End With

                .Nodes.Add("Breakers", "Breakers")
                .Nodes.Add("Engine", "Engine")
                .Nodes.Add("CAN interface", "CAN interface")
                .Nodes.Add("Other monitoring", "Other monitoring")


                '--------------------------------------------------------------------------------
                '---------------------------------发动机带载-------------------------------------------
                '-----------------------------------------------------------------------------------
                With .Nodes.Item("Engine")
                    .Nodes.Add("Loading speed", "Loading speed")
                    .Nodes.Add("speed", "Speed")
                    .Nodes.Add("Start/stop", "Start/stop")
                End With

                '--------------------------------------------------------------------------------
                '------------------------------电池,充电失败------------------------------------------------
                '---------------------------------------------------------------------------------
                With .Nodes.Item("Other monitoring")
                    .Nodes.Add("Battery voltage", "Battery voltage")
                    .Nodes.Add("Charge alternator (D+)", "Charge alternator (D+)")
                End With

            End With


            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure interfaces", "Configure interfaces")
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure maintenance", "Configure maintenance")
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure counters", "Configure counters")


            '选择性配置
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Switchable parameter sets", "Switchable parameter sets")
            With TreeView1.Nodes.Item("PARAMETER").Nodes.Item("Switchable parameter sets")
                .Nodes.Add("Alternative set 1", "Alternative set 1")
                .Nodes.Add("Alternative set 2", "Alternative set 2")
                .Nodes.Add("Alternative set 3", "Alternative set 3")
            End With

            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure language / clock", "Configure language / clock")
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure system management", "Configure system management")
            TreeView1.Nodes.Item("PARAMETER").Nodes.Add("Configure HMI", "Configure HMI")

            '*********************************************************************
            '*                模块监控
            '*********************************************************************
            TreeView1.Nodes.Add("STATUS MENU", "STATUS MENU")
            With TreeView1.Nodes.Item("STATUS MENU")

                .Nodes.Add("Generator status", "Generator status")
                .Nodes.Add("Measured values", "Measured values")
                .Nodes.Add("Ext. discrete inputs / outputs", "Ext. discrete inputs / outputs")
                .Nodes.Add("Ext. discrete LEDs", "Ext. discrete LEDs")
                ' In the English branch MiscellaneousMonitor is added fifth (index 4), after the
                ' two Ext. nodes, while both Chinese branches add it third (index 2). Any code
                ' that picks STATUS MENU children by index gets different nodes depending on the
                ' language.
                .Nodes.Add("MiscellaneousMonitor", "Miscellaneous")
                .Nodes.Add("Event log and version", "Event log and version")

            End With

            ' The root text is all capitals here, but the key Remote control is the same as in the
            ' other branches.
            TreeView1.Nodes.Add("Remote control", "REMOTE CONTROL")

        End If
        ' EndUpdate runs on every path, including when InitValue(1) matched no branch and the tree
        ' was left unchanged.
        TreeView1.EndUpdate()

    End Sub

    ''' <summary>
    ''' Starts a new easYgen-400 configuration from either its menu item or its toolbar item.
    ''' Nothing changes unless the confirmation box returns OK.
    ''' </summary>
    Private Sub EasYgen400ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles easYGen400New_Menu.Click, easYgen400New_Tool.Click
        If Common.MyMsgBox(Common.Info(ParaSet.info_Text.警告), Common.Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation, -1, "") = DialogResult.OK Then
            系统工具TToolStripMenuItem.Visible = False
            Me.打印PToolStripMenuItem.Visible = True
            Me.ToolStripMenuItem2.Visible = True
            打开dat文件ToolStripMenuItem.Visible = False

            ' Common.fr is checked for Nothing first, so closing it is skipped when no such form
            ' exists.
            If CommonPrj.Common.fr IsNot Nothing Then
                CommonPrj.Common.fr.Close()
            End If


            ' The model string is stored before anything else uses it, because both
            ' Display_MenuTypeName and the easYgenX400 constructor receive InitValue(0).
            InitValue(0) = "easYgen-400"
            Display_MenuTypeName(InitValue(0))
            CurrentContr = New easYgenX400.easYgenX400(InitValue(0), True)
            ' On this path the tree comes from the controller's LoadTree rather than from
            ' easYgen1700_Tree.
            CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ' The ToolStripTextBox4 field and its label are hidden and emptied so that no value
            ' from the previous configuration is shown.
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            fr.Close()
        End If

    End Sub
    ''' <summary>
    ''' This performs the same steps as the easYgen-400 handler; only the model string differs, and
    ''' the same easYgenX400 controller class is built with it.
    ''' </summary>
    Private Sub EasYgen1400ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles easYGen1400New_Menu.Click, easYgen1400New_Tool.Click


        If Common.MyMsgBox(Common.Info(ParaSet.info_Text.警告), Common.Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation, -1, "") = DialogResult.OK Then
            系统工具TToolStripMenuItem.Visible = False
            Me.打印PToolStripMenuItem.Visible = True
            Me.ToolStripMenuItem2.Visible = True
            打开dat文件ToolStripMenuItem.Visible = False

            If CommonPrj.Common.fr IsNot Nothing Then
                CommonPrj.Common.fr.Close()
            End If

            InitValue(0) = "easYgen-1400"
            Display_MenuTypeName(InitValue(0))
            CurrentContr = New easYgenX400.easYgenX400(InitValue(0), True)
            CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            fr.Close()


        End If

    End Sub

    ''' <summary>
    ''' The modem and easYlite-200 paths hide the print item and ToolStripMenuItem2, unlike the
    ''' easYgen-400/1400 paths, which show them.
    ''' </summary>
    Private Sub TORDARELToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TORDARELNew_Menu.Click, TORDARELNew_Tool.Click, EasYlite200New_Menu.Click, EasYlite200New_Tool.Click
        If Common.MyMsgBox(Common.Info(ParaSet.info_Text.警告), Common.Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation, -1, "") = DialogResult.OK Then
            系统工具TToolStripMenuItem.Visible = False
            Me.打印PToolStripMenuItem.Visible = False
            Me.ToolStripMenuItem2.Visible = False
            打开dat文件ToolStripMenuItem.Visible = False

            If CommonPrj.Common.fr IsNot Nothing Then
                CommonPrj.Common.fr.Close()
            End If

            ' IIf evaluates both branches and returns Object, and Or here tests both easYlite-200
            ' items without short-circuiting. Any other sender, meaning the TORDAREL menu or
            ' toolbar item, gives WWDMODEM-3G.
            InitValue(0) = IIf(sender Is EasYlite200New_Menu Or sender Is EasYlite200New_Tool, "easYlite-200", "WWDMODEM-3G")
            Display_MenuTypeName(InitValue(0))
            ' The controller class is chosen from the model string set two lines above, so the
            ' string test here must match the one in the IIf exactly.
            If InitValue(0) = "easYlite-200" Then CurrentContr = New easYlite_200.easYlite_200(InitValue(0), True) Else CurrentContr = New TORDAREL.TORDAREL(InitValue(0), True)
            CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            fr.Close()
        End If

    End Sub
    ''' <summary>
    ''' This handler serves both the easYgen-1700 and easYgen-700 menu and toolbar items; the item
    ''' clicked picks the model.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles easYGen1700New_Menu.Click, easYgen1700New_Tool.Click, easYGen700New_Menu.Click, easYgen700New_Tool.Click


        ' The same confirmation box as the other new-configuration handlers gates every step
        ' below.
        If Common.MyMsgBox(Common.Info(ParaSet.info_Text.警告), Common.Info(ParaSet.info_Text.新建), MsgBoxStyle.Exclamation, -1, "") = DialogResult.OK Then

            系统工具TToolStripMenuItem.Visible = True
            ' Unlike the other new-configuration handlers, this path shows the system tools item
            ' while hiding print and ToolStripMenuItem2.
            Me.打印PToolStripMenuItem.Visible = False
            Me.ToolStripMenuItem2.Visible = False
            UncheckMenuTypes()

            ' These check marks are set after UncheckMenuTypes, so that call cannot undo them.
            easYGen1700New_Menu.Checked = True
            ' Both 1700 items are checked even when a 700 item was clicked, so the check marks do
            ' not tell the two models apart.
            easYgen1700New_Tool.Checked = True
            ' This path closes fr before the model is set and closes Common.fr only at the end,
            ' the reverse of the order the other handlers use.
            fr.Close()
            ' Only the two 700 items give easYgen-700; both 1700 items fall through to
            ' easYgen-1700.
            InitValue(0) = IIf(sender Is easYGen700New_Menu Or sender Is easYgen700New_Tool, "easYgen-700", "easYgen-1700")
            PLC_Count = 0
            ' IndataConfig_Init runs before the copy, so for every index InitConfig covers, its
            ' values are what remain in IndataConfig.
            IndataConfig_Init()
            ' SetCurrentControl runs after InitValue(0) has been assigned, so it sees the newly
            ' chosen model string.
            SetCurrentControl()
            ' CopyTo writes from index 0 and throws if IndataConfig is shorter than InitConfig.
            InitConfig.CopyTo(IndataConfig, 0)

            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            '*********************************************************************
            '*                菜单树
            '*********************************************************************
            Display_MenuTypeName(InitValue(0))
            ' ComCheck follows Display_MenuTypeName on this path, matching the order used in the
            ' other handlers.
            ComCheck()

            ToolStripTextBox4.Text = ""
            ' TreeLanguage runs after InitValue(0) and the configuration arrays are set, so
            ' anything it builds sees the new model.
            TreeLanguage()
            ' The first root is expanded and its first child is selected. Both Item(0) calls throw
            ' if the tree has no root or the root has no children, so the tree must already hold a
            ' populated first root at this point.
            TreeView1.Nodes.Item(0).Expand()
            TreeView1.SelectedNode = TreeView1.Nodes.Item(0).Nodes.Item(0)

            ' This single-line null check closes Common.fr after the tree is shown, and is skipped
            ' when no such form exists.
            If CommonPrj.Common.fr IsNot Nothing Then CommonPrj.Common.fr.Close()

        End If


    End Sub
    Private Sub EasYgenX700ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EasYgenX700ToolStripMenuItem.Click


    End Sub


End Class
