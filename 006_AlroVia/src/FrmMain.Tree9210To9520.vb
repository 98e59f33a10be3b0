' Builds the navigation tree on the form's TreeView for two groups of controller models, choosing
' node text by the language code in InitValue(1) and choosing which branches appear by the model
' string in InitValue(0). Each builder clears the tree and adds three root nodes in a fixed order:
' configuration, monitoring and calibration. Later blocks depend on that order, because they reach
' the roots by position 0, 1 and 2 and reach configuration pages by the keys given when those
' pages were added. PNodeIndex and ChildIndex are shared by both builders and decide whether the
' calibration root gets its second child. The second builder also calls Mains_display_on1 once the
' tree is complete.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    '节点
    Private PNodeIndex As Integer '当前选中的父节点
    ''' <summary>
    ''' Both builders read this field together with PNodeIndex, and the pair adds the extra
    ''' calibration child only when they hold exactly 2 and 1.
    ''' </summary>
    Private ChildIndex As Integer '当前选中的子节点

    ''' <summary>
    ''' Rebuilds the whole tree for the models handled here, with one branch per language value (0,
    ''' 2 or 1), and the three branches add the same structure. Worked count of configuration pages
    ''' in the simplified Chinese branch: HGM9210 gets 13, HGM9220 and HGM9310 get 14 each (Mains or
    ''' GSM), and HGM9420 gets 15 (both).
    ''' </summary>
    Public Sub HGM9000_Basic()
        ' Language code 0 selects the simplified Chinese text. When InitValue(1) is none of 0, 1
        ' or 2, no branch runs, the tree is not cleared, and only EndUpdate at the end takes
        ' effect.
        If InitValue(1) = 0 Then
            ' Clearing first lets the method be called again after a model or language change
            ' without stacking a second copy of every node.
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()
            '中文

            TreeView1.Nodes.Add("模块配置")
            ' The pages are added as key plus text, so later blocks can look a page up by key
            ' whatever language its caption is in. Pages added with text only cannot be found that
            ' way.
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模块设置")
                ' This test only checks that the model string ends in "20". The child block
                ' further down uses an explicit list of three models, so a model ending in "20"
                ' outside that list gets a Mains page with no children.
                If InitValue(0).EndsWith("20") Then .Add("Mains", "市电设置")
                .Add("Timer", "定时器设置")
                .Add("Engine", "发动机设置")
                .Add("Gen", "发电机设置")
                .Add("Load", "负载设置")
                .Add("Switch", "开关设置")
                .Add("Sensor", "模拟传感器设置")
                .Add("Input", "开关量输入口设置")
                .Add("Output", "继电器输出口设置")
                .Add("Scheduled Run", "定时开机设置")
                .Add("Scheduled Not Run", "定时不开机设置")
                .Add("Maintenance", "维护设置")
                ' VB Or evaluates all four comparisons. Only these four model strings get the GSM
                ' page, and it is placed just before the alternative-configuration page.
                If ("HGM9310" = InitValue(0)) Or ("HGM9320" = InitValue(0)) Or ("HGM9410" = InitValue(0)) _
                 Or ("HGM9420" = InitValue(0)) Then .Add("GSM", "GSM设置")
                .Add("Alternative", "选择性配置")
            End With
            ' The lookup by key "Mains" gives Nothing when that page was not added, and reading
            ' .Nodes on it would then throw. Every model in this list ends in "20", so the page
            ' added above always exists when this block runs.
            If ("HGM9220" = InitValue(0)) Or ("HGM9320" = InitValue(0)) Or ("HGM9420" = InitValue(0)) Then
                With TreeView1.Nodes(0).Nodes("Mains").Nodes
                    .Add("市电选项")
                    .Add("市电电压")
                    .Add("市电频率")
                End With
            End If

            ' The children of Engine, Gen, Sensor, Output and Alternative are added by text only,
            ' with no key. Code that needs them must reach them by position or by caption, and
            ' their order here fixes those positions.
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
            With TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("温度传感器")
                .Add("压力传感器")
                .Add("燃油位传感器")
                .Add("可编程传感器1")
                .Add("可编程传感器2")
            End With
            ' Output gets ten children in a fixed order: the general relay page, six timed-output
            ' pages and three combined-output pages.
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
            ' In the Chinese branches the key is "Alternative". The English branch uses
            ' "Alternative Config", and each lookup must match the key added in its own branch.
            With TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With

            ' Each root is then addressed by position: this one becomes index 1 because the
            ' configuration root was added first, and the calibration root becomes index 2.
            TreeView1.Nodes.Add("模块监控")
            With TreeView1.Nodes(1).Nodes
                .Add("远程控制")
                .Add("发电机组状态")
                .Add("数据显示")
                .Add("历史记录及模块信息")
            End With
            TreeView1.Nodes.Add("模块校准")
            TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")
            ' The second calibration child appears only when the stored pair is exactly 2 and 1,
            ' which is the position that child itself would take. In every other case the
            ' calibration root has just the date/time child.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If

        ElseIf InitValue(1) = 2 Then
            '繁体
            TreeView1.Nodes.Clear()
            ' In this branch the tree is cleared before BeginUpdate, so the clear is drawn before
            ' redrawing is suspended for the rebuild.
            TreeView1.BeginUpdate()
            TreeView1.Nodes.Add("模塊配置")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模塊設置")
                ' As in the simplified branch, the Mains page depends only on the "20" ending,
                ' while its children below depend on the three-model list.
                If InitValue(0).EndsWith("20") Then .Add("Mains", "市電設置")
                .Add("Timer", "定時器設置")
                .Add("Engine", "發動機設置")
                .Add("Gen", "發電機設置")
                .Add("Load", "負載設置")
                .Add("Switch", "開關設置")
                .Add("Sensor", "模擬傳感器設置")
                .Add("Input", "開關量輸入口設置")
                .Add("Output", "繼電器輸出口設置")
                .Add("Scheduled Run", "定時開機設置")
                .Add("Scheduled Not Run", "定時不開機設置")
                .Add("Maintenance", "維護設置")
                ' The same four models as in the other branches get the GSM page, so the page
                ' counts match across languages.
                If ("HGM9310" = InitValue(0)) Or ("HGM9320" = InitValue(0)) Or ("HGM9410" = InitValue(0)) _
                 Or ("HGM9420" = InitValue(0)) Then .Add("GSM", "GSM設置")
                .Add("Alternative", "選擇性配置")
            End With

            ' The list here must stay the same as the Mains child list in the other branches, or
            ' the language choice would change which pages appear.
            If ("HGM9220" = InitValue(0)) Or ("HGM9320" = InitValue(0)) Or ("HGM9420" = InitValue(0)) Then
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
            ' The key "Alternative" must match the one given to the page when it was added in this
            ' branch.
            With TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With

            TreeView1.Nodes.Add("模塊監控")
            With TreeView1.Nodes(1).Nodes
                .Add("遠程控制")
                .Add("發電機組狀態")
                .Add("數據顯示")
                .Add("歷史記錄及模塊信息")
            End With
            TreeView1.Nodes.Add("模塊校準")
            TreeView1.Nodes(2).Nodes.Add("日期/時間及累計數據")
            ' This is the same position rule as the other branches: the pair 2 and 1 adds the
            ' second calibration child.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If
        ElseIf InitValue(1) = 1 Then
            '英文
            TreeView1.Nodes.Clear()
            ' Language code 1 selects English. This branch has no BeginUpdate call before it adds
            ' nodes, unlike the two Chinese branches.
            TreeView1.Nodes.Add("Module")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "Module Settings")
                ' Here the Mains page uses the same three-model list as its children below, so
                ' every Mains page added in English also receives children.
                If ("HGM9220" = InitValue(0)) Or ("HGM9320" = InitValue(0)) Or ("HGM9420" = InitValue(0)) Then .Add("Mains", "Mains")
                .Add("Timer", "Timers")
                .Add("Engine", "Engine")
                .Add("Gen", "Generator")
                .Add("Load", "Load")
                .Add("Switch", "Switch")
                .Add("Sensor", "Sensor")
                .Add("Input", "Digital Inputs")
                .Add("Output", "Relay Outputs")
                .Add("Scheduled Run", "Scheduled Run")
                .Add("Scheduled Not Run", "Scheduled Not Run")
                .Add("Maintenance", "Maintenance")
                ' The GSM rule is identical to the Chinese branches.
                If ("HGM9310" = InitValue(0)) Or ("HGM9320" = InitValue(0)) Or ("HGM9410" = InitValue(0)) _
                    Or ("HGM9420" = InitValue(0)) Then .Add("GSM", "GSM")
                ' The key differs from the Chinese branches. The lookup that adds Configuration 1
                ' to 3 further down uses this same key.
                .Add("Alternative Config", "Alternative Config")
            End With
            ' The guard repeats the condition that added the Mains page, so the key lookup never
            ' returns Nothing here.
            If ("HGM9220" = InitValue(0)) Or ("HGM9320" = InitValue(0)) Or ("HGM9420" = InitValue(0)) Then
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
            ' If this string were changed to the Chinese key "Alternative", the lookup would
            ' return Nothing and this line would throw.
            With TreeView1.Nodes(0).Nodes("Alternative Config").Nodes
                .Add("Configuration 1")
                .Add("Configuration 2")
                .Add("Configuration 3")
            End With

            ' The English roots are added in the same order as the Chinese roots, so position 1 is
            ' monitoring and position 2 is calibration in every language.
            TreeView1.Nodes.Add("Module Monitoring")
            With TreeView1.Nodes(1).Nodes
                .Add("Remote Control")
                .Add("Generator Status")
                .Add("Data Display")
                .Add("Event Log and Module Info")
            End With
            TreeView1.Nodes.Add("Module Calibrate")
            TreeView1.Nodes(2).Nodes.Add("Data/Time and Accumulation")

            ' The English text for this node is "Data Calibrate", but the position rule is the
            ' same as in the Chinese branches.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If

        End If
        ' EndUpdate runs once after whichever branch was taken, and also when no branch matched.
        TreeView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Builds the tree for the models handled here, with the same language split and root order as
    ''' HGM9000_Basic. This set has no Load page, adds Sync, SyncAdjust, Expansion and PLC pages,
    ''' gives the generator five children and monitoring five children. HGM9520 has 17 configuration
    ''' pages, and any other model string has 16.
    ''' </summary>
    Public Sub HGM9000_9510_20()
        If InitValue(1) = 0 Then
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()
            '中文
            TreeView1.Nodes.Add("模块配置")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模块设置")
                ' Only an exact match on "HGM9520" adds the Mains page. The child block below uses
                ' the same test, so the key lookup there always finds the page.
                If InitValue(0) = "HGM9520" Then
                    .Add("Mains", "市电设置")
                End If

                .Add("Timer", "定时器设置")
                .Add("Engine", "发动机设置")
                .Add("Gen", "发电机设置")
                .Add("Switch", "开关设置")
                .Add("Sensor", "模拟传感器设置")
                .Add("Input", "开关量输入口设置")
                .Add("Output", "继电器输出口设置")
                .Add("Scheduled Run", "定时开机设置")
                .Add("Scheduled Not Run", "定时不开机设置")
                .Add("Maintenance", "维护设置")
                .Add("Alternative", "选择性配置")
                ' The Sync, SyncAdjust and Expansion pages are keyed, because the blocks further
                ' down fill them by these keys.
                .Add("Sync", "同步设置")
                .Add("SyncAdjust", "同步校准")
                .Add("Expansion", "扩展模块")
                .Add("PLC", "PLC")
            End With
            ' This must stay the same test as the one that created the page, since a lookup for a
            ' missing key gives Nothing.
            If InitValue(0) = "HGM9520" Then
                With TreeView1.Nodes(0).Nodes("Mains").Nodes
                    .Add("市电选项")
                    .Add("市电电压")
                    .Add("市电频率")
                    .Add("电流/功率")
                    ' Only this Mains child gets a key, "MainSync", so it alone can be found by
                    ' key while its four siblings are reached by position or text.
                    .Add("MainSync", "市电解裂")

                End With
            End If

            With TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("发动机选项")
                .Add("发动机电池电压")
                .Add("转速设置")
            End With
            ' This generator page has five children, two more than in HGM9000_Basic, so generator
            ' child positions differ between the two model groups.
            With TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("发电机选项")
                .Add("发电机电压")
                .Add("发电机频率")
                .Add("发电机电流")
                .Add("发电机功率")
            End With
            With TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("温度传感器")
                .Add("压力传感器")
                .Add("燃油位传感器")
                .Add("可编程传感器1")
                .Add("可编程传感器2")
            End With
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
            With TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With

            ' Sync gets four children and SyncAdjust gets five, both added by text only and in a
            ' fixed order.
            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("自动同步")
                .Add("同步检测")
                .Add("多机同步")
                .Add("非重要负载设置")
            End With
            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("多机通讯")
                .Add("同步控制")
                .Add("负载控制")
                .Add("负载大小")
                .Add("GOV/AVR")
            End With
            ' Expansion gets three pages: two for input ranges 1-8 and 9-16, and one covering
            ' outputs 1-16.
            With TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("扩展输入口1-8")
                .Add("扩展输入口9-16")
                .Add("扩展输出口1-16")
            End With

            ' Monitoring has two data-display pages here, which shifts the history page to index
            ' 4, compared with index 3 in HGM9000_Basic.
            TreeView1.Nodes.Add("模块监控")
            With TreeView1.Nodes(1).Nodes
                .Add("远程控制")
                .Add("发电机组状态")
                .Add("数据显示1")
                .Add("数据显示2")
                .Add("历史记录及模块信息")
            End With
            TreeView1.Nodes.Add("模块校准")
            TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")
            ' The calibration rule matches HGM9000_Basic, so the extra child appears only for the
            ' stored pair 2 and 1.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If

        ElseIf InitValue(1) = 2 Then
            '繁体
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()
            TreeView1.Nodes.Add("模塊配置")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "模塊設置")
                ' This uses the same exact "HGM9520" test as the simplified Chinese branch, and
                ' the Mains child block below repeats it.
                If InitValue(0) = "HGM9520" Then
                    .Add("Mains", "市電設置")
                End If
                .Add("Timer", "定時器設置")
                .Add("Engine", "發動機設置")
                .Add("Gen", "發電機設置")
                .Add("Switch", "開關設置")
                .Add("Sensor", "模擬傳感器設置")
                .Add("Input", "開關量輸入口設置")
                .Add("Output", "繼電器輸出口設置")
                .Add("Scheduled Run", "定時開機設置")
                .Add("Scheduled Not Run", "定時不開機設置")
                .Add("Maintenance", "維護設置")
                .Add("Alternative", "選擇性配置")
                .Add("Sync", "同步設置")
                .Add("SyncAdjust", "同步校準")
                .Add("Expansion", "擴展模塊")
                .Add("PLC", "PLC")
            End With

            If InitValue(0) = "HGM9520" Then
                With TreeView1.Nodes(0).Nodes("Mains").Nodes
                    .Add("市電選項")
                    .Add("市電電壓")
                    .Add("市電頻率")
                    .Add("電流/功率")
                    ' The key "MainSync" is the same in every language, so a lookup by key does
                    ' not depend on the caption.
                    .Add("MainSync", "市電解裂")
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
                .Add("發電機電流")
                .Add("發電機功率")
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

            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("自動同步")
                .Add("同步檢測")
                .Add("多機同步")
                .Add("非重要負載設置")
            End With
            ' "GOV/AVR" is the same text in all three languages, while the other four SyncAdjust
            ' captions are translated.
            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("多機通訊")
                .Add("同步控制")
                .Add("負載控制")
                .Add("負載大小")
                .Add("GOV/AVR")
            End With
            With TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("擴展輸入口1-8")
                .Add("擴展輸入口9-16")
                .Add("擴展輸出口1-16")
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
            ' The same position pair adds the traditional-Chinese calibration child.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If

        ElseIf InitValue(1) = 1 Then
            '英文
            TreeView1.Nodes.Clear()
            TreeView1.Nodes.Add("Module")
            With TreeView1.Nodes(0).Nodes
                .Add("Module", "Module Settings")
                ' As in the Chinese branches, Mains depends only on the exact "HGM9520" match.
                If InitValue(0) = "HGM9520" Then
                    .Add("Mains", "Mains")
                End If
                .Add("Timer", "Timers")
                .Add("Engine", "Engine")
                .Add("Gen", "Generator")
                .Add("Switch", "Switch")
                .Add("Sensor", "Sensor")
                .Add("Input", "Digital Inputs")
                .Add("Output", "Relay Outputs")
                .Add("Scheduled Run", "Scheduled Run")
                .Add("Scheduled Not Run", "Scheduled Not Run")
                .Add("Maintenance", "Maintenance")
                ' Only the alternative page key differs by language in this method, and the lookup
                ' at 535 uses the English key.
                .Add("Alternative Config", "Alternative Config")
                .Add("Sync", "Sync")
                .Add("SyncAdjust", "Sync Calibration")
                .Add("Expansion", "Expansion")
                .Add("PLC", "PLC")
            End With
            ' This repeats the test at 475, so the "Mains" lookup inside always finds the page.
            If InitValue(0) = "HGM9520" Then
                With TreeView1.Nodes(0).Nodes("Mains").Nodes
                    .Add("Mains Options")
                    .Add("Mains Voltage")
                    .Add("Mains Frequency")
                    .Add("Current/Power")
                    ' The key "MainSync" stays fixed while the caption changes by language.
                    .Add("MainSync", "Mains Decoupling")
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
                .Add("Gen Current")
                .Add("Gen Power")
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
            With TreeView1.Nodes(0).Nodes("Alternative Config").Nodes
                .Add("Configuration 1")
                .Add("Configuration 2")
                .Add("Configuration 3")
            End With
            With TreeView1.Nodes(0).Nodes("Sync").Nodes
                .Add("Auto Sync")
                .Add("Check Sync")
                .Add("Multi Sync")
                .Add("Load Shedding Control")
            End With
            ' The English SyncAdjust children keep the same order as the Chinese ones, so a given
            ' position maps to the same page in every language.
            With TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
                .Add("MSC")
                .Add("Sync Control")
                .Add("Load Control")
                .Add("Load Levels")
                .Add("GOV/AVR")
            End With
            With TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("Expansion Input 1-8")
                .Add("Expansion Input 9-16")
                .Add("Expansion Output 1-16")
            End With

            TreeView1.Nodes.Add("Module Monitoring")
            With TreeView1.Nodes(1).Nodes
                .Add("Remote Control")
                .Add("Generator Status")
                .Add("Data Display 1")
                .Add("Data Display 2")
                .Add("Event Log and Module Info")
            End With
            TreeView1.Nodes.Add("Module Calibrate")
            TreeView1.Nodes(2).Nodes.Add("Data/Time and Accumulation")

            ' The English branch keeps the same position rule for the extra calibration child.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If

        End If
        ' This call runs after every branch has finished adding nodes, and before EndUpdate.
        Call Mains_display_on1()
        ' EndUpdate is reached after every branch, and also when no language value matched.
        TreeView1.EndUpdate()
    End Sub
End Class
