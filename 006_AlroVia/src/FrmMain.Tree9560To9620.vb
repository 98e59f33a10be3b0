' Rebuilds the main form's navigation tree (TreeView1) for one of three controller layouts, one
' Sub per layout. Each Sub clears the tree and adds three roots in a fixed order (configuration at
' 0, monitoring at 1, calibration at 2), with child pages under each. Define.InitValue(1) selects
' the captions: 0 and 2 give two Chinese caption sets with identical structure and keys, and 1
' gives English. Configuration sections are added with a key so that later steps in the same
' branch can fetch them by key and attach pages. Pages are keyless, so their position under the
' parent is fixed by the order of the Add calls.
Imports TeeChart
Imports TeeChart.Styles
Imports System.IO.Ports
Imports CommonFun
Imports System.Threading

Partial Public Class FrmMain
    Inherits Form

    ''' <summary>
    ''' Rebuilds the tree for the layout in which Define.InitValue(0) = "HGM9620" inserts a Mains
    ''' section right after Module. That shifts every later configuration section down one index:
    ''' Timer is child 1 without Mains and child 2 with it, and the last section (Alternative) is
    ''' child 14 or 15.
    ''' </summary>
    Sub HGM9000_9610_20()
        ' A value of InitValue(1) other than 0, 1 or 2 matches no branch, so the existing nodes
        ' stay as they are and only the EndUpdate after the If runs.
        If Define.InitValue(1) = 0 Then
            ' Clear must come first because the roots are addressed below as Nodes(0), Nodes(1)
            ' and Nodes(2). Those indexes refer to the newly added roots only when the collection
            ' starts empty.
            TreeView1.Nodes.Clear()
            ' Suspends repainting while several dozen nodes are added; the matching EndUpdate
            ' comes after the whole If block.
            TreeView1.BeginUpdate()
            TreeView1.Nodes.Add("模块配置")
            With TreeView1.Nodes(0).Nodes
                ' With two arguments, Add takes the key first and the caption second. The keys are
                ' what the Nodes("...") lookups below use, so within a branch a key must match its
                ' lookup exactly.
                .Add("Module", "模块设置")
                ' Mains is only created for HGM9620; every other model goes straight from Module
                ' to Timer.
                If Define.InitValue(0) = "HGM9620" Then
                    .Add("Mains", "市电设置")
                End If
                .Add("Timer", "定时器设置")
                .Add("Engine", "发动机设置")
                .Add("Gen", "发电机设置")
                .Add("Load", "负载设置")
                .Add("Switch", "开关设置")
                .Add("Sensor", "模拟传感器设置")
                .Add("Input", "开关量输入口设置")
                .Add("Output", "继电器输出口设置")
                .Add("Network", "网络设置")
                .Add("Scheduled Run", "定时开机设置")
                .Add("Scheduled Not Run", "定时不开机设置")
                .Add("Maintenance", "维护设置")
                .Add("GSM", "GSM设置")
                .Add("Alternative", "选择性配置")
            End With

            ' Uses the same test as the Mains Add above. When a key is absent, the
            ' TreeNodeCollection string indexer returns Nothing, and reading .Nodes on it would
            ' throw a NullReferenceException.
            If Define.InitValue(0) = "HGM9620" Then
                With TreeView1.Nodes(0).Nodes("Mains").Nodes
                    .Add("市电选项")
                    .Add("市电电压")
                    .Add("市电频率")
                End With
            End If

            ' Single-argument Adds create keyless pages, which can be told apart only by their
            ' position: here options is child 0, battery voltage is 1 and speed is 2.
            With TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("发动机选项")
                .Add("发动机电池电压")
                .Add("转速设置")
            End With

            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("发电机选项")
                .Add("发电机电压")
                .Add("发电机频率")
            End With

            ' Five sensor pages at indexes 0–4; the two programmable sensors are the last two.
            With TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("温度传感器")
                .Add("压力传感器")
                .Add("燃油位传感器")
                .Add("可编程传感器1")
                .Add("可编程传感器2")
            End With

            ' Ten pages: the relay page at 0, six time-period outputs at 1–6 and three paired
            ' combined outputs at 7–9.
            With TreeView1.Nodes(0).Nodes("Output").Nodes
                .Add("继电器输出口设置")
                .Add("自定义时间段输出1")
                .Add("自定义时间段输出2")
                .Add("自定义时间段输出3")
                .Add("自定义时间段输出4")
                .Add("自定义时间段输出5")
                .Add("自定义时间段输出6")
                .Add("自定义组合输出1-2")
                .Add("自定义组合输出3-4")
                .Add("自定义组合输出5-6")
            End With

            ' Three alternative configurations at indexes 0–2, under the key "Alternative" used by
            ' both Chinese branches.
            With TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With

            ' The monitoring root is Nodes(1) only because the configuration root was the first
            ' node added after the Clear.
            TreeView1.Nodes.Add("模块监控")
            With TreeView1.Nodes(1).Nodes
                .Add("远程控制")
                .Add("发电机组状态")
                .Add("数据显示1")
                .Add("数据显示2")
                .Add("历史记录及模块信息")
            End With

            ' Calibration root at index 2; its first page (date/time and accumulated data) is
            ' always child 0.
            TreeView1.Nodes.Add("模块校准")
            TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")
            ' The second calibration page exists only when PNodeIndex is 2 and ChildIndex is 1 at
            ' the time of the call, which is the very position this node takes. Otherwise the
            ' calibration root has a single child.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If
        ElseIf Define.InitValue(1) = 2 Then
            ' Same structure, keys and order as the branch above with the other Chinese caption
            ' set. Here too BeginUpdate follows the Clear.
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()
            TreeView1.Nodes.Add("模塊配置")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模塊設置")
                If Define.InitValue(0) = "HGM9620" Then
                    .Add("Mains", "市電設置")
                End If
                .Add("Timer", "定時器設置")
                .Add("Engine", "發動機設置")
                .Add("Gen", "發電機設置")
                .Add("Load", "負載設置")
                .Add("Switch", "開關設置")
                .Add("Sensor", "模擬傳感器設置")
                .Add("Input", "開關量輸入口設置")
                .Add("Output", "繼電器輸出口設置")
                .Add("Network", "網絡設置")
                .Add("Scheduled Run", "定時開機設置")
                .Add("Scheduled Not Run", "定時不開機設置")
                .Add("Maintenance", "維護設置")
                .Add("GSM", "GSM設置")
                .Add("Alternative", "選擇性配置")
            End With

            ' Guarded by the same model test as the Mains Add in this branch, for the same reason
            ' of the lookup returning Nothing.
            If Define.InitValue(0) = "HGM9620" Then
                With TreeView1.Nodes(0).Nodes("Mains").Nodes
                    .Add("市電選項")
                    .Add("市電電壓")
                    .Add("市電頻率")
                End With
            End If

            With TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("發動機選項")
                .Add("發動機電池電壓")
                .Add("轉速設置")
            End With

            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("發電機選項")
                .Add("發電機電壓")
                .Add("發電機頻率")
            End With

            With TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("溫度傳感器")
                .Add("壓力傳感器")
                .Add("燃油位傳感器")
                .Add("可編程傳感器1")
                .Add("可編程傳感器2")
            End With

            With TreeView1.Nodes(0).Nodes("Output").Nodes
                .Add("繼電器輸出口設置")
                .Add("自定義時間段輸出1")
                .Add("自定義時間段輸出2")
                .Add("自定義時間段輸出3")
                .Add("自定義時間段輸出4")
                .Add("自定義時間段輸出5")
                .Add("自定義時間段輸出6")
                .Add("自定義組合輸出1-2")
                .Add("自定義組合輸出3-4")
                .Add("自定義組合輸出5-6")
            End With

            With TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With

            TreeView1.Nodes.Add("模塊監控")
            With TreeView1.Nodes(1).Nodes
                .Add("遠程控制")
                .Add("發電機組狀態")
                .Add("數據顯示1")
                .Add("數據顯示2")
                .Add("歷史記錄及模塊信息")
            End With

            TreeView1.Nodes.Add("模塊校準")
            TreeView1.Nodes(2).Nodes.Add("日期/時間及累計數據")
            ' Same call-time condition on PNodeIndex and ChildIndex as in the first branch.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If
        ElseIf Define.InitValue(1) = 1 Then
            ' English captions. The keys match the Chinese branches except the last configuration
            ' section.
            TreeView1.Nodes.Clear()
            TreeView1.Nodes.Add("Module")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "Module Settings")
                If Define.InitValue(0) = "HGM9620" Then
                    .Add("Mains", "Mains")
                End If
                .Add("Timer", "Timers")
                .Add("Engine", "Engine")
                .Add("Gen", "Generator")
                .Add("Load", "Load")
                .Add("Switch", "Switch")
                .Add("Sensor", "Sensor")
                .Add("Input", "Digital Inputs")
                .Add("Output", "Relay Outputs")
                .Add("Network", "Network")
                .Add("Scheduled Run", "Scheduled Run")
                .Add("Scheduled Not Run", "Scheduled Not Run")
                .Add("Maintenance", "Maintenance")
                .Add("GSM", "GSM")
                ' The key here is "Alternative Config" rather than "Alternative", so a key lookup
                ' for this section depends on which language branch built the tree.
                .Add("Alternative Config", "Alternative Config")
            End With

            If Define.InitValue(0) = "HGM9620" Then
                With TreeView1.Nodes(0).Nodes("Mains").Nodes
                    .Add("Mains Options")
                    .Add("Mains Voltage")
                    .Add("Mains Frequency")
                End With
            End If

            With TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("Engine Options")
                .Add("Engine Battery Voltage")
                .Add("Speed Settings")
            End With

            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("Gen Options")
                .Add("Gen Voltage")
                .Add("Gen Frequency")
            End With

            With TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("Temperature Sensor")
                .Add("Pressure Sensor")
                .Add("Fuel Level Sensor")
                .Add("Flexible Sensor 1")
                .Add("Flexible Sensor 2")
            End With


            With TreeView1.Nodes(0).Nodes("Output").Nodes
                .Add("Relay Outputs")
                .Add("User Defined Period 1")
                .Add("User Defined Period 2")
                .Add("User Defined Period 3")
                .Add("User Defined Period 4")
                .Add("User Defined Period 5")
                .Add("User Defined Period 6")
                .Add("User Defined Combined 1-2")
                .Add("User Defined Combined 3-4")
                .Add("User Defined Combined 5-6")
            End With

            ' The lookup uses this branch's own key; "Alternative" would return Nothing here and
            ' the .Nodes access would throw.
            With TreeView1.Nodes(0).Nodes("Alternative Config").Nodes
                .Add("Configuration 1")
                .Add("Configuration 2")
                .Add("Configuration 3")
            End With

            TreeView1.Nodes.Add("Module Monitoring")
            With TreeView1.Nodes(1).Nodes
                .Add("Remote Control")
                .Add("Generator Status")
                .Add("Data Display 1")
                .Add("Data Display 2")
                .Add("Event Log and Module Info")
            End With

            ' Calibration root again lands at index 2, after the configuration and monitoring
            ' roots.
            TreeView1.Nodes.Add("Module Calibrate")
            TreeView1.Nodes(2).Nodes.Add("Data/Time and Accumulation")
            ' Same call-time condition as the Chinese branches; without it, calibration keeps only
            ' the date/time page.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If

        End If
        ' Runs after whichever branch executed, and also when no branch matched.
        TreeView1.EndUpdate()

    End Sub


    ''' <summary>
    ''' Rebuilds the tree for a layout without the Engine, Load, Sensor, Network and GSM sections
    ''' but with Voltage, Sync and SyncAdjust ones. It makes no check of Define.InitValue(0), so its
    ''' 14 configuration sections are always present.
    ''' </summary>
    Sub HGM9000_9560()
        If Define.InitValue(1) = 0 Then
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()
            TreeView1.Nodes.Add("模块配置")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模块设置")
                ' Mains is added unconditionally here, so the Mains lookup below needs no model
                ' guard.
                .Add("Mains", "市电设置")
                .Add("Timer", "定时器设置")
                .Add("Voltage", "供电电池电压")
                ' The key stays "Gen" while the captions describe a bus, so lookups must keep
                ' using "Gen".
                .Add("Gen", "母排设置")
                .Add("Switch", "开关设置")
                .Add("Input", "开关量输入口设置")
                .Add("Output", "继电器输出口设置")
                .Add("Scheduled Run", "定时开机设置")
                .Add("Scheduled Not Run", "定时不开机设置")
                .Add("Maintenance", "维护设置")
                .Add("Alternative", "选择性配置")
                .Add("Sync", "同步设置")
                .Add("SyncAdjust", "同步校准")
            End With

            ' Five Mains pages. The first four are keyless at indexes 0–3, and the fifth has the
            ' key "MainSync" at index 4, so it can also be fetched by key.
            With TreeView1.Nodes(0).Nodes("Mains").Nodes
                .Add("市电选项")
                .Add("市电电压")
                .Add("市电频率")
                .Add("电流/功率")
                .Add("MainSync", "市电解裂")
            End With

            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("母排选项")
                .Add("母排电流")
                .Add("母排功率")
            End With

            ' Only four output pages: the relay page at 0 and the three combined outputs at 1–3.
            ' Combined 1-2 is child 1 here but child 7 in HGM9000_9610_20.
            With TreeView1.Nodes(0).Nodes("Output").Nodes
                .Add("继电器输出口设置")
                .Add("自定义组合输出1-2")
                .Add("自定义组合输出3-4")
                .Add("自定义组合输出5-6")
            End With

            With TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With

            ' Sync gets two pages: sync check at 0 and multi-set sync at 1.
            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("同步检测")
                .Add("多机同步")
            End With

            ' SyncAdjust gets four pages at indexes 0–3; HGM9000_9580 keeps only the first two.
            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("多机通讯")
                .Add("同步控制")
                .Add("负载控制")
                .Add("负载大小")
            End With

            ' Monitoring has four pages here, one fewer than HGM9000_9610_20, so the
            ' history/module-info page is child 3 instead of 4.
            TreeView1.Nodes.Add("模块监控")
            With TreeView1.Nodes(1).Nodes
                .Add("远程控制")
                .Add("模块状态")
                .Add("电量显示")
                .Add("历史记录及模块信息")
            End With

            TreeView1.Nodes.Add("模块校准")
            TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")
            ' Same call-time condition on PNodeIndex and ChildIndex controls the second
            ' calibration page.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If
        ElseIf Define.InitValue(1) = 2 Then
            ' Other Chinese caption set; the keys, including "MainSync", are the same as in the
            ' first branch.
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()
            TreeView1.Nodes.Add("模塊配置")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模塊設置")
                .Add("Mains", "市電設置")
                .Add("Timer", "定時器設置")
                .Add("Voltage", "供電電池電壓")
                .Add("Gen", "母排設置")
                .Add("Switch", "開關設置")
                .Add("Input", "開關量輸入口設置")
                .Add("Output", "繼電器輸出口設置")
                .Add("Scheduled Run", "定時開機設置")
                .Add("Scheduled Not Run", "定時不開機設置")
                .Add("Maintenance", "維護設置")
                .Add("Alternative", "選擇性配置")
                .Add("Sync", "同步設置")
                .Add("SyncAdjust", "同步校準")
            End With

            With TreeView1.Nodes(0).Nodes("Mains").Nodes
                .Add("市電選項")
                .Add("市電電壓")
                .Add("市電頻率")
                .Add("電流/功率")
                .Add("MainSync", "市電解裂")
            End With

            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("母排選項")
                .Add("母排電流")
                .Add("母排功率")
            End With

            With TreeView1.Nodes(0).Nodes("Output").Nodes
                .Add("繼電器輸出口設置")
                .Add("自定義組合輸出1-2")
                .Add("自定義組合輸出3-4")
                .Add("自定義組合輸出5-6")
            End With

            With TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With

            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("同步檢測")
                .Add("多機同步")
            End With

            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("多機通訊")
                .Add("同步控制")
                .Add("負載控制")
                .Add("負載大小")
            End With

            TreeView1.Nodes.Add("模塊監控")
            With TreeView1.Nodes(1).Nodes
                .Add("遠程控制")
                .Add("模塊狀態")
                .Add("電量顯示")
                .Add("歷史記錄及模塊信息")
            End With

            TreeView1.Nodes.Add("模塊校準")
            TreeView1.Nodes(2).Nodes.Add("日期/時間及累計數據")
            ' Same call-time condition as the other calibration branches.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If
        ElseIf Define.InitValue(1) = 1 Then
            ' English branch; apart from the "Alternative Config" key, the keys match the Chinese
            ' branches.
            TreeView1.Nodes.Clear()
            TreeView1.Nodes.Add("Module")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "Module Settings")
                .Add("Mains", "Mains")
                .Add("Timer", "Timers")
                .Add("Voltage", "Battery Voltage")
                .Add("Gen", "Bus")
                .Add("Switch", "Switch")
                .Add("Input", "Digital Inputs")
                .Add("Output", "Relay Outputs")
                .Add("Scheduled Run", "Scheduled Run")
                .Add("Scheduled Not Run", "Scheduled Not Run")
                .Add("Maintenance", "Maintenance")
                ' The key differs from the Chinese branches' "Alternative", and the lookup below
                ' uses this form.
                .Add("Alternative Config", "Alternative Config")
                .Add("Sync", "Sync")
                .Add("SyncAdjust", "Sync Calibration")
            End With

            With TreeView1.Nodes(0).Nodes("Mains").Nodes
                .Add("Mains Options")
                .Add("Mains Voltage")
                .Add("Mains Frequency")
                .Add("Current/Power")
                ' Keyed page, like its Chinese counterparts, so a "MainSync" lookup finds it in
                ' any language.
                .Add("MainSync", "Mains Decoupling")
            End With

            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("Bus Options")
                .Add("Bus Current")
                .Add("Bus Power")
            End With

            With TreeView1.Nodes(0).Nodes("Output").Nodes
                .Add("Relay Outputs")
                .Add("User Defined Combined 1-2")
                .Add("User Defined Combined 3-4")
                .Add("User Defined Combined 5-6")
            End With

            With TreeView1.Nodes(0).Nodes("Alternative Config").Nodes
                .Add("Configuration 1")
                .Add("Configuration 2")
                .Add("Configuration 3")
            End With

            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("Check Sync")
                .Add("Multi Sync")
            End With

            ' English captions for the same four SyncAdjust pages, in the same index order.
            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("MSC")
                .Add("Sync Control")
                .Add("Load Control")
                .Add("Load Levels")
            End With

            TreeView1.Nodes.Add("Module Monitoring")
            With TreeView1.Nodes(1).Nodes
                .Add("Remote Control")
                .Add("Module Status")
                .Add("Electricity Display")
                .Add("Event Log and Module Info")
            End With

            TreeView1.Nodes.Add("Module Calibrate")
            TreeView1.Nodes(2).Nodes.Add("Data/Time and Accumulation")

            ' Same call-time condition on PNodeIndex and ChildIndex.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If

        End If
        ' Reached after any branch, including when InitValue(1) matches none of them.
        TreeView1.EndUpdate()

    End Sub

    ''' <summary>
    ''' Rebuilds the smallest layout: eight configuration sections (Module, Voltage, Gen, Switch,
    ''' Input, Output, Sync, SyncAdjust), of which only Output, Sync and SyncAdjust get pages. It
    ''' has no Mains, Timer, schedule, maintenance or alternative sections and no model check.
    ''' </summary>
    Sub HGM9000_9580()
        If Define.InitValue(1) = 0 Then
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()
            TreeView1.Nodes.Add("模块配置")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模块设置")
                .Add("Voltage", "供电电池电压")
                ' Gen is added with its key but gets no pages here, unlike in HGM9000_9560.
                .Add("Gen", "母排设置")
                .Add("Switch", "开关设置")
                .Add("Input", "开关量输入口设置")
                .Add("Output", "继电器输出口设置")
                .Add("Sync", "同步设置")
                .Add("SyncAdjust", "同步校准")
            End With

            ' Four output pages, in the same order and at the same indexes as in HGM9000_9560.
            With TreeView1.Nodes(0).Nodes("Output").Nodes
                .Add("继电器输出口设置")
                .Add("自定义组合输出1-2")
                .Add("自定义组合输出3-4")
                .Add("自定义组合输出5-6")
            End With

            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("同步检测")
                .Add("多机同步")
            End With

            ' Only the first two of the four SyncAdjust pages used by HGM9000_9560.
            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("多机通讯")
                .Add("同步控制")
            End With

            ' Four monitoring pages at indexes 0–3, matching HGM9000_9560.
            TreeView1.Nodes.Add("模块监控")
            With TreeView1.Nodes(1).Nodes
                .Add("远程控制")
                .Add("模块状态")
                .Add("电量显示")
                .Add("历史记录及模块信息")
            End With

            TreeView1.Nodes.Add("模块校准")
            ' The first calibration page omits the accumulated-data part of the other two Subs'
            ' caption, but it is still child 0.
            TreeView1.Nodes(2).Nodes.Add("日期/时间")
            ' The second calibration page follows the same call-time rule on PNodeIndex and
            ' ChildIndex.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If
        ElseIf Define.InitValue(1) = 2 Then
            ' Other Chinese caption set with the same eight keys in the same order.
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()
            TreeView1.Nodes.Add("模塊配置")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模塊設置")
                .Add("Voltage", "供電電池電壓")
                .Add("Gen", "母排設置")
                .Add("Switch", "開關設置")
                .Add("Input", "開關量輸入口設置")
                .Add("Output", "繼電器輸出口設置")
                .Add("Sync", "同步設置")
                .Add("SyncAdjust", "同步校準")
            End With

            With TreeView1.Nodes(0).Nodes("Output").Nodes
                .Add("繼電器輸出口設置")
                .Add("自定義組合輸出1-2")
                .Add("自定義組合輸出3-4")
                .Add("自定義組合輸出5-6")
            End With

            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("同步檢測")
                .Add("多機同步")
            End With

            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("多機通訊")
                .Add("同步控制")
            End With

            TreeView1.Nodes.Add("模塊監控")
            With TreeView1.Nodes(1).Nodes
                .Add("遠程控制")
                .Add("模塊狀態")
                .Add("電量顯示")
                .Add("歷史記錄及模塊信息")
            End With

            TreeView1.Nodes.Add("模塊校準")
            TreeView1.Nodes(2).Nodes.Add("日期/時間")
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If
        ElseIf Define.InitValue(1) = 1 Then
            ' English branch. All eight keys match the Chinese branches because this layout has no
            ' alternative-configuration section.
            TreeView1.Nodes.Clear()
            TreeView1.Nodes.Add("Module")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "Module Settings")
                .Add("Voltage", "Battery Voltage")
                .Add("Gen", "Bus")
                .Add("Switch", "Switch")
                .Add("Input", "Digital Inputs")
                .Add("Output", "Relay Outputs")
                .Add("Sync", "Sync")
                .Add("SyncAdjust", "Sync Calibration")
            End With

            With TreeView1.Nodes(0).Nodes("Output").Nodes
                .Add("Relay Outputs")
                .Add("User Defined Combined 1-2")
                .Add("User Defined Combined 3-4")
                .Add("User Defined Combined 5-6")
            End With

            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("Check Sync")
                .Add("Multi Sync")
            End With

            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("MSC")
                .Add("Sync Control")
            End With

            TreeView1.Nodes.Add("Module Monitoring")
            With TreeView1.Nodes(1).Nodes
                .Add("Remote Control")
                .Add("Module Status")
                .Add("Electricity Display")
                .Add("Event Log and Module Info")
            End With


            TreeView1.Nodes.Add("Module Calibrate")
            ' Same shortened first calibration page as the Chinese branches, still at index 0.
            TreeView1.Nodes(2).Nodes.Add("Data/Time")
            ' Same call-time condition on PNodeIndex and ChildIndex for the second calibration
            ' page.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If
        End If
        ' Runs after any of the three branches, and when none matched.
        TreeView1.EndUpdate()

    End Sub


End Class
