' Rebuilds the form's TreeView menu from scratch in one of three display languages, choosing the
' branch by the value of InitValue(1) (0, 2 or 1). It adds extra mains nodes only when
' InitValue(0) equals the one string it is compared against. Each node is added with a key (its
' Name) and a display text. Apart from one node added only in the first branch, every key appears
' under the same parent in all three branches, and only the texts change. The tree ends with three
' roots in order: PARAMETER with its configuration groups, STATUS MENU, and Remote control. Option
' Strict Off lets InitValue(1) be compared with integers and InitValue(0) with a string without
' explicit conversions.
Option Strict Off
Option Explicit On

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "TreeView Easygen 800"
    ''' <summary>
    ''' Takes no arguments and returns nothing; its inputs come from InitValue and its whole effect
    ''' is on TreeView1. If InitValue(1) is none of 0, 1 or 2, no branch runs, the existing nodes
    ''' stay as they were, and only EndUpdate is called.
    ''' </summary>
    Public Sub easYgenX800_Tree()
        ' Branch 0 uses Simplified Chinese texts. The three branches are written out in full, so a
        ' node added, removed or re-keyed in one must be repeated in the other two to keep the
        ' keys in step.
        If InitValue(1) = 0 Then
            ' Clearing first is required because Add does not reject a key that already exists,
            ' and a string lookup such as Nodes("PARAMETER") returns the first node with that key.
            ' On a second call without Clear, a new PARAMETER root would be appended, but every
            ' later lookup would return the old one, so the new children would land under the old
            ' root.
            TreeView1.Nodes.Clear()
            ' Add(key, text) sets the node's Name to the first argument and its Text to the
            ' second. Only Text is shown, and only Name is matched by the string indexer used
            ' below. That indexer ignores case and searches only the direct children of the
            ' collection it is called on.
            TreeView1.Nodes.Add("PARAMETER", "参数配置")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure measurement", "测量配置")
            ' The With target is evaluated once, so every .Add inside goes into the children of
            ' Configure measurement without repeating the two key lookups.
            With TreeView1.Nodes("PARAMETER").Nodes("Configure measurement").Nodes
                .Add("Generator", "发电")
                .Add("Load", "负载")
                ' With the condition true, the children are Generator, Load, Mains, ceshiyong and
                ' General measurement settings. With it false, Mains is absent and ceshiyong moves
                ' from index 3 to index 2, so child positions here depend on InitValue(0).
                If InitValue(0) = "easYgen-1800" Then
                    .Add("Mains", "市电")
                End If
                ' This node is added only in this branch; under the other two languages a lookup
                ' by this key in this collection returns Nothing.
                .Add("ceshiyong", "测试")
                .Add("General measurement settings", "选项")
            End With
            ' Add returns the new TreeNode, so taking .Nodes of that return value lets the nested
            ' With blocks fill in the subtree directly, without fetching the node again by key as
            ' was done for Configure measurement.
            With TreeView1.Nodes("PARAMETER").Nodes.Add("Configure application", "应用配置").Nodes
                ' Each nested With narrows the target one level. Items added in this block become
                ' children of Configure inputs/outputs, and the inner blocks go deeper, down to
                ' the Engine flag and Logic flags nodes five levels below PARAMETER.
                With .Add("Configure inputs/outputs", "输入输出设置").Nodes
                    .Add("Configure discrete inputs", "开关量输入口设置")
                    With .Add("Configure discrete outputs", "开关量输出口设置").Nodes
                        .Add("DC outputs", "继电器有源输出")
                        .Add("Relay outputs", "继电器无源输出")
                        ' Configure logics gets nine leaves: six single Engine flag nodes followed
                        ' by three paired Logic flags nodes, in that order.
                        With .Add("Configure logics", "自定义输出").Nodes
                            .Add("Engine flag 1", "自定义时间段输出1")
                            .Add("Engine flag 2", "自定义时间段输出2")
                            .Add("Engine flag 3", "自定义时间段输出3")
                            .Add("Engine flag 4", "自定义时间段输出4")
                            .Add("Engine flag 5", "自定义时间段输出5")
                            .Add("Engine flag 6", "自定义时间段输出6")
                            .Add("Logic flags 1-2", "自定义组合输出 1-2")
                            .Add("Logic flags 3-4", "自定义组合输出 3-4")
                            .Add("Logic flags 5-6", "自定义组合输出 5-6")
                        End With
                    End With
                    ' The keys of the first three analog inputs name only the quantity, while
                    ' their texts also carry the input number, so renaming a text never changes
                    ' the key.
                    With .Add("Configure analog inputs", "模拟输入口设置").Nodes
                        .Add("Fuel level", "模拟输入口1(燃油位)")
                        .Add("Temperature", "模拟输入口2(温度)")
                        .Add("Pressure", "模拟输入口3(压力)")
                        .Add("Analog input 4", "模拟输入口4")
                        .Add("Analog input 5", "模拟输入口5")
                        .Add("Displayed units", "显示选项")
                    End With
                    ' Configure external inputs has a single child, which in turn holds the two
                    ' groups of inputs, 1-8 and 9-16.
                    With .Add("Configure external inputs", "扩展输入口设置").Nodes
                        With .Add("Configure ext.discrete inputs", "扩展开关量输入口设置").Nodes
                            .Add("Ext. discrete inputs 1-8", "扩展输入口1-8")
                            .Add("Ext. discrete inputs 9-16", "扩展输入口9-16")
                        End With
                    End With
                    ' Unlike the external inputs, the three external output entries are direct
                    ' leaves with no further level.
                    With .Add("Configure external outputs", "扩展输出口设置").Nodes
                        .Add("Configure ext.discr.outputs", "扩展开关量输出口设置")
                        .Add("Configure ext. 1 discrete LEDs", "扩展灯输出1设置")
                        .Add("Configure ext. 2 discrete LEDs", "扩展灯输出2设置")
                    End With
                End With
                With .Add("Configure engine", "发动机设置").Nodes
                    .Add("Engine options", "选项")
                    .Add("Configure start/stop", "开停机设置")
                End With
                ' These two leaves are added after the Configure engine subtree, so they are the
                ' last children of Configure application.
                .Add("Configure TEST run", "测试运行设置")
                .Add("Configure breakers", "开关设置")
            End With
            ' This node is added as a plain statement and then fetched again by key in the With
            ' below. It becomes the third child of PARAMETER, after Configure measurement and
            ' Configure application.
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure monitoring", "监控配置")

            With TreeView1.Nodes("PARAMETER").Nodes("Configure monitoring")

                ' The mains subtree is added before GeneratorMonitoring. When the condition holds,
                ' GeneratorMonitoring is the second child (index 1) of Configure monitoring;
                ' otherwise it is the first (index 0).
                If InitValue(0) = "easYgen-1800" Then
                    Dim Node_Mains As System.Windows.Forms.TreeNode

                    ' The key is MainsMonitoring rather than Mains, so it does not match the Mains
                    ' node under Configure measurement even in a search over the whole tree, such
                    ' as Nodes.Find with searchAllChildren set.
                    .Nodes.Add("MainsMonitoring", "市电")
                    ' Node_Mains is declared inside the If, so it exists only in this block. It
                    ' holds the node just added, so its children can be appended without another
                    ' lookup.
                    Node_Mains = .Nodes("MainsMonitoring")
                    Node_Mains.Nodes.Add("General mains settings", "市电基本设置")
                    ' The two leaves carry a Mains prefix in their keys, which keeps them distinct
                    ' from GeneratorFrequency and GeneratorVoltage under the generator node.
                    With Node_Mains.Nodes.Add("Frequency / voltage", "频率/电压").Nodes
                        .Add("MainsFrequency", "频率")
                        .Add("MainsVoltage", "电压")
                    End With
                End If

                Dim Node_Generator As System.Windows.Forms.TreeNode

                ' GeneratorMonitoring is added unconditionally. Its six children follow in the
                ' order voltage, frequency, miscellaneous, current alarm, power and operating
                ' range.
                .Nodes.Add("GeneratorMonitoring", "发电")
                Node_Generator = .Nodes("GeneratorMonitoring")

                With Node_Generator
                    .Nodes.Add("GeneratorVoltage", "电压")
                    .Nodes.Add("GeneratorFrequency", "频率")
                    .Nodes.Add("Miscellaneous", "发电选项设置")
                    .Nodes.Add("Generator current alarm", "负载电流设置")
                    .Nodes.Add("Power", "功率设置")
                    .Nodes.Add("Generator operating range", "发电带载条件")
                End With

                ' Breakers and CAN interface stay leaves. Engine and Other monitoring are created
                ' empty here and filled further down by looking them up by key.
                .Nodes.Add("Breakers", "开关")

                .Nodes.Add("Engine", "发动机")

                .Nodes.Add("CAN interface", "CAN接口")

                .Nodes.Add("Other monitoring", "其他设置")

                ' The lookup searches only the direct children of Configure monitoring, so it
                ' finds the Engine node added just above. If this key text drifted from that Add,
                ' the indexer would return Nothing and the .Nodes access would throw a
                ' NullReferenceException.
                With .Nodes("Engine")
                    .Nodes.Add("Loading speed", "带载转速")
                    .Nodes.Add("speed", "转速设置")
                    .Nodes.Add("Start/stop", "开停机设置")
                End With

                ' This follows the same pattern as Engine: the key must match the Add above, apart
                ' from case.
                With .Nodes("Other monitoring")
                    .Nodes.Add("Battery voltage", "电池电压设置")
                    .Nodes.Add("Charge alternator (D+)", "充电失败警告设置")
                End With
            End With
            ' These leaves are appended after Configure monitoring. Once Configure HMI is added,
            ' PARAMETER has ten children in all three branches.
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure interfaces", "接口配置")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure maintenance", "维护配置")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure counters", "累计配置")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Switchable parameter sets", "选择性配置")
            ' Switchable parameter sets holds three Alternative set leaves, numbered 1 to 3.
            With TreeView1.Nodes("PARAMETER").Nodes("Switchable parameter sets").Nodes
                .Add("Alternative set 1", "选择性配置1")
                .Add("Alternative set 2", "选择性配置2")
                .Add("Alternative set 3", "选择性配置3")
            End With
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure language / clock", "语言时间配置")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure system management", "系统管理配置")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure HMI", "用户自定义界面配置")
            ' STATUS MENU becomes the second root, added only after the whole PARAMETER subtree is
            ' complete.
            TreeView1.Nodes.Add("STATUS MENU", "模块监控")
            With TreeView1.Nodes("STATUS MENU")
                .Nodes.Add("Generator status", "发动机组状态")
                .Nodes.Add("Measured values", "数据显示1")
                ' The key MiscellaneousMonitor is distinct from the Miscellaneous key under
                ' GeneratorMonitoring, so the two never collide in a search over the whole tree.
                .Nodes.Add("MiscellaneousMonitor", "数据显示2")
                .Nodes.Add("Ext. discrete inputs / outputs", "扩展输入口/输出口")
                .Nodes.Add("Ext. discrete LEDs", "扩展灯板")
                .Nodes.Add("Event log and version", "历史记录及模块信息")
                .Nodes.Add("SDCard", "SD卡")
            End With

            ' Remote control is the third and last root and has no children.
            TreeView1.Nodes.Add("Remote control", "远程控制")


        ElseIf InitValue(1) = 2 Then  '繁体pTaiWan
            ' This branch builds the same keys, in the same order, as branch 0, except that it has
            ' no ceshiyong node. Under Configure measurement, General measurement settings
            ' therefore sits at index 3 when the mains node is present and at index 2 when it is
            ' absent.
            TreeView1.Nodes.Clear()
            TreeView1.Nodes.Add("PARAMETER", "參數配置")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure measurement", "測量配置")
            With TreeView1.Nodes("PARAMETER").Nodes("Configure measurement").Nodes
                .Add("Generator", "發電")
                .Add("Load", "負載")
                If InitValue(0) = "easYgen-1800" Then
                    .Add("Mains", "市電")
                End If
                .Add("General measurement settings", "選項")
            End With
            With TreeView1.Nodes("PARAMETER").Nodes.Add("Configure application", "應用配置").Nodes
                With .Add("Configure inputs/outputs", "輸入輸出設置").Nodes
                    .Add("Configure discrete inputs", "開關量輸入口設置")
                    With .Add("Configure discrete outputs", "開關量輸出口設置").Nodes
                        .Add("DC outputs", "繼電器有源輸出")
                        .Add("Relay outputs", "繼電器無源輸出")

                        With .Add("Configure logics", "自定義輸出").Nodes
                            .Add("Engine flag 1", "自定義時間段輸出1")
                            .Add("Engine flag 2", "自定義時間段輸出2")
                            .Add("Engine flag 3", "自定義時間段輸出3")
                            .Add("Engine flag 4", "自定義時間段輸出4")
                            .Add("Engine flag 5", "自定義時間段輸出5")
                            .Add("Engine flag 6", "自定義時間段輸出6")
                            .Add("Logic flags 1-2", "自定義組合輸出 1-2")
                            .Add("Logic flags 3-4", "自定義組合輸出 3-4")
                            .Add("Logic flags 5-6", "自定義組合輸出 5-6")
                        End With
                    End With
                    With .Add("Configure analog inputs", "模擬輸入口設置").Nodes
                        .Add("Fuel level", "模擬輸入口1(燃油位)")
                        .Add("Temperature", "模擬輸入口2(溫度)")
                        .Add("Pressure", "模擬輸入口3(壓力)")
                        .Add("Analog input 4", "模擬輸入口4")
                        .Add("Analog input 5", "模擬輸入口5")
                        .Add("Displayed units", "顯示選項")
                    End With
                    With .Add("Configure external inputs", "擴展輸入口設置").Nodes
                        With .Add("Configure ext.discrete inputs", "擴展開關量輸入口設置").Nodes
                            .Add("Ext. discrete inputs 1-8", "擴展輸入口1-8")
                            .Add("Ext. discrete inputs 9-16", "擴展輸入口9-16")
                        End With
                    End With
                    With .Add("Configure external outputs", "擴展輸出口設置").Nodes
                        .Add("Configure ext.discr.outputs", "擴展開關量輸出口設置")
                        .Add("Configure ext. 1 discrete LEDs", "擴展燈輸出1設置")
                        .Add("Configure ext. 2 discrete LEDs", "擴展燈輸出2設置")
                    End With
                End With
                With .Add("Configure engine", "發動機設置").Nodes
                    .Add("Engine options", "選項")
                    .Add("Configure start/stop", "開停機設置")
                End With
                .Add("Configure TEST run", "測試運行設置")
                .Add("Configure breakers", "開關設置")
            End With
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure monitoring", "監控配置")

            With TreeView1.Nodes("PARAMETER").Nodes("Configure monitoring")

                ' As in branch 0, the mains subtree comes before GeneratorMonitoring and shifts
                ' its index by one.
                If InitValue(0) = "easYgen-1800" Then
                    Dim Node_Mains As System.Windows.Forms.TreeNode
                    .Nodes.Add("MainsMonitoring", "市電")
                    Node_Mains = .Nodes("MainsMonitoring")
                    Node_Mains.Nodes.Add("General mains settings", "市電基本設置")
                    With Node_Mains.Nodes.Add("Frequency / voltage", "頻率/電壓").Nodes
                        .Add("MainsFrequency", "頻率")
                        .Add("MainsVoltage", "電壓")
                    End With
                End If
                Dim Node_Generator As System.Windows.Forms.TreeNode

                .Nodes.Add("GeneratorMonitoring", "發電")
                Node_Generator = .Nodes("GeneratorMonitoring")

                With Node_Generator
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

                ' This key must match the Engine node added above; otherwise the indexer returns
                ' Nothing and accessing .Nodes throws.
                With .Nodes("Engine")
                    .Nodes.Add("Loading speed", "帶載轉速")
                    .Nodes.Add("speed", "轉速設置")
                    .Nodes.Add("Start/stop", "開停機設置")
                End With

                With .Nodes("Other monitoring")
                    .Nodes.Add("Battery voltage", "電池電壓設置")
                    .Nodes.Add("Charge alternator (D+)", "充電失敗警告設置")
                End With
            End With

            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure interfaces", "接口配置")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure maintenance", "維護配置")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure counters", "累計配置")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Switchable parameter sets", "選擇性配置")
            With TreeView1.Nodes("PARAMETER").Nodes("Switchable parameter sets").Nodes
                .Add("Alternative set 1", "選擇性配置1")
                .Add("Alternative set 2", "選擇性配置2")
                .Add("Alternative set 3", "選擇性配置3")
            End With
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure language / clock", "語言時間配置")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure system management", "系統管理配置")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure HMI", "用戶自定義界面配置")

            ' STATUS MENU children keep the order of branch 0, with MiscellaneousMonitor as the
            ' third child.
            TreeView1.Nodes.Add("STATUS MENU", "模塊監控")
            With TreeView1.Nodes("STATUS MENU")
                .Nodes.Add("Generator status", "發動機組狀態")
                .Nodes.Add("Measured values", "數據顯示1")
                .Nodes.Add("MiscellaneousMonitor", "數據顯示2")
                .Nodes.Add("Ext. discrete inputs / outputs", "擴展輸入口/輸出口")
                .Nodes.Add("Ext. discrete LEDs", "擴展燈板")
                .Nodes.Add("Event log and version", "歷史記錄及模塊信息")
                .Nodes.Add("SDCard", "SD卡")
            End With
            TreeView1.Nodes.Add("Remote control", "遠程控制")


        ElseIf InitValue(1) = 1 Then

            ' Branch 1 uses English texts that mostly repeat the keys. Where they differ, for
            ' example key speed shown as Speed, only the key matters for lookups.
            TreeView1.Nodes.Clear()
            TreeView1.Nodes.Add("PARAMETER", "PARAMETER")
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure measurement", "Configure measurement")

            With TreeView1.Nodes("PARAMETER").Nodes("Configure measurement").Nodes
                .Add("Generator", "Generator")
                .Add("Load", "Load")

                ' Without the extra node of branch 0, this collection has four children when the
                ' condition holds and three when it does not.
                If InitValue(0) = "easYgen-1800" Then
                    .Add("Mains", "Mains")
                End If

                .Add("General measurement settings", "General measurement settings")
            End With

            With TreeView1.Nodes("PARAMETER").Nodes.Add("Configure application", "Configure application").Nodes
                With .Add("Configure inputs/outputs", "Configure inputs/outputs").Nodes
                    .Add("Configure discrete inputs", "Configure discrete inputs")

                    With .Add("Configure discrete outputs", "Configure discrete outputs").Nodes
                        .Add("DC outputs", "DC outputs")
                        .Add("Relay outputs", "Relay outputs")

                        With .Add("Configure logics", "Configure logics").Nodes
                            .Add("Engine flag 1", "Engine flag 1")
                            .Add("Engine flag 2", "Engine flag 2")
                            .Add("Engine flag 3", "Engine flag 3")
                            .Add("Engine flag 4", "Engine flag 4")
                            .Add("Engine flag 5", "Engine flag 5")
                            .Add("Engine flag 6", "Engine flag 6")
                            .Add("Logic flags 1-2", "Logic flags 1-2")
                            .Add("Logic flags 3-4", "Logic flags 3-4")
                            .Add("Logic flags 5-6", "Logic flags 5-6")
                        End With
                    End With

                    With .Add("Configure analog inputs", "Configure analog inputs").Nodes
                        ' The texts here spell out the measured quantity, for example key
                        ' Temperature is shown as Analog input 2(Engine temperature), while the
                        ' key matches the other branches.
                        .Add("Fuel level", "Analog input 1(Fuel level)")
                        .Add("Temperature", "Analog input 2(Engine temperature)")
                        .Add("Pressure", "Analog input 3(Oil pressure)")
                        .Add("Analog input 4", "Analog input 4")
                        .Add("Analog input 5", "Analog input 5")
                        .Add("Displayed units", "Displayed units")
                    End With

                    With .Add("Configure external inputs", "Configure external inputs").Nodes
                        With .Add("Configure ext.discrete inputs", "Configure ext. discrete inputs").Nodes
                            .Add("Ext. discrete inputs 1-8", "Ext. discrete inputs 1-8")
                            .Add("Ext. discrete inputs 9-16", "Ext. discrete inputs 9-16")
                        End With
                    End With
                    With .Add("Configure external outputs", "Configure external outputs").Nodes
                        .Add("Configure ext.discr.outputs", "Configure ext. discr. outputs")
                        .Add("Configure ext. 1 discrete LEDs", "Configure ext. 1 discrete LEDs")
                        .Add("Configure ext. 2 discrete LEDs", "Configure ext. 2 discrete LEDs")
                    End With
                End With

                With .Add("Configure engine", "Configure engine").Nodes
                    .Add("Engine options", "Engine options")
                    .Add("Configure start/stop", "Configure start/stop")
                End With
                .Add("Configure TEST run", "Configure TEST run")

                .Add("Configure breakers", "Configure breakers")
            End With
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure monitoring", "Configure monitoring")

            With TreeView1.Nodes("PARAMETER").Nodes("Configure monitoring")

                If InitValue(0) = "easYgen-1800" Then
                    Dim Node_Mains As System.Windows.Forms.TreeNode
                    ' The node is shown as Mains but keyed MainsMonitoring, matching the keys of
                    ' the other two branches.
                    .Nodes.Add("MainsMonitoring", "Mains")
                    Node_Mains = .Nodes("MainsMonitoring")
                    Node_Mains.Nodes.Add("General mains settings", "General mains settings")
                    With Node_Mains.Nodes.Add("Frequency / voltage", "Frequency / voltage").Nodes
                        .Add("MainsFrequency", "Frequency")
                        .Add("MainsVoltage", "Voltage")
                    End With
                End If

                Dim Node_Generator As System.Windows.Forms.TreeNode
                .Nodes.Add("GeneratorMonitoring", "Generator")
                Node_Generator = .Nodes("GeneratorMonitoring")
                With Node_Generator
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
                With .Nodes("Engine")
                    .Nodes.Add("Loading speed", "Loading speed")
                    ' The key stays lowercase speed while only the text is capitalised; key
                    ' lookups ignore case either way.
                    .Nodes.Add("speed", "Speed")
                    .Nodes.Add("Start/stop", "Start/stop")
                End With

                With .Nodes("Other monitoring")

                    .Nodes.Add("Battery voltage", "Battery voltage")
                    .Nodes.Add("Charge alternator (D+)", "Charge alternator (D+)")
                End With
            End With
            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure interfaces", "Configure interfaces")

            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure maintenance", "Configure maintenance")

            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure counters", "Configure counters")

            TreeView1.Nodes("PARAMETER").Nodes.Add("Switchable parameter sets", "Switchable parameter sets")

            With TreeView1.Nodes("PARAMETER").Nodes("Switchable parameter sets").Nodes
                .Add("Alternative set 1", "Alternative set 1")
                .Add("Alternative set 2", "Alternative set 2")
                .Add("Alternative set 3", "Alternative set 3")
            End With

            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure language / clock", "Configure language / clock")

            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure system management", "Configure system management")

            TreeView1.Nodes("PARAMETER").Nodes.Add("Configure HMI", "Configure HMI")

            TreeView1.Nodes.Add("STATUS MENU", "STATUS MENU")
            With TreeView1.Nodes("STATUS MENU")

                .Nodes.Add("Generator status", "Generator status")
                .Nodes.Add("Measured values", "Measured values")
                .Nodes.Add("Ext. discrete inputs / outputs", "Ext. discrete inputs / outputs")
                .Nodes.Add("Ext. discrete LEDs", "Ext. discrete LEDs")
                ' Here MiscellaneousMonitor is the fifth child (index 4), after Ext. discrete
                ' LEDs, while branches 0 and 2 place it third (index 2). Accessing STATUS MENU
                ' children by index therefore gives different nodes depending on the language.
                .Nodes.Add("MiscellaneousMonitor", "Miscellaneous")
                .Nodes.Add("Event log and version", "Event log and version")
                .Nodes.Add("SDCard", "SD-Card ")

            End With
            ' Only the display text is uppercase; the key stays Remote control, as in the other
            ' branches.
            TreeView1.Nodes.Add("Remote control", "REMOTE CONTROL")

        End If
        ' EndUpdate runs after the If block, so it is reached for every value of InitValue(1),
        ' including values that match no branch. It lets the control repaint with whatever nodes
        ' it now holds.
        TreeView1.EndUpdate()
    End Sub
#End Region


End Class
