' Rebuilds the form's navigation tree, TreeView1, in two variants that differ in which pages they
' list. Each variant discards the existing nodes and adds three roots in a fixed order:
' configuration pages at index 0, monitoring pages at index 1 and calibration pages at index 2.
' Define.InitValue(1) selects the label language: 0 gives simplified Chinese, 2 traditional
' Chinese and 1 English. Define.InitValue(0) decides whether a Mains branch is included.
' Configuration children are added with a key as well as a text, so the same method can look them
' up by key afterwards to attach their sub-pages.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

#Region "Public Function"

    ''' <summary>
    ''' Builds the larger variant. Besides the common pages it has expansion I/O, two AIN24
    ''' expansion groups, a PLC page and two data-display monitoring pages. The Mains page and its
    ''' three children appear only when Define.InitValue(0) equals "easYgen-1800". When InitValue(1)
    ''' is none of 0, 1 or 2, no branch runs, the old nodes stay and only the EndUpdate call at the
    ''' end is reached.
    ''' </summary>
    Sub HGM9000_9300MPU()
        If Define.InitValue(1) = 0 Then                 '中文
            ' Clearing first makes a repeated call replace the tree instead of appending a second
            ' copy. BeginUpdate holds repainting until EndUpdate at the end of the method, so the
            ' many single Adds do not each redraw the control.
            Me.TreeView1.Nodes.Clear()
            Me.TreeView1.BeginUpdate()
            ' Later lines address the roots by position (Nodes(0), Item(1), Nodes(2)), so they
            ' depend on this root being added first. Inserting another root before it would shift
            ' every one of those references.
            Me.TreeView1.Nodes.Add("模块配置")
            With Me.TreeView1.Nodes.Item(0).Nodes
                ' The first argument is the node key and the second is the displayed text. The
                ' keys stay English in every language branch, so Nodes("Engine") and similar
                ' lookups work whatever label is shown.
                .Add("Module", "模块设置")
                ' Adding Mains conditionally also moves every later sibling by one position. With
                ' Mains present, Timer is at index 2 of the configuration root; without it, Timer
                ' is at index 1.
                If Define.InitValue(0) = "easYgen-1800" Then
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
                .Add("Scheduled Run", "定时开机设置")
                .Add("Scheduled Not Run", "定时不开机设置")
                .Add("Maintenance", "维护设置")
                .Add("GSM", "GSM设置")
                .Add("Alternative", "选择性配置")
                .Add("Expansion", "扩展模块")
                .Add("AIN24_1", "扩展AIN24模块1")
                .Add("AIN24_2", "扩展AIN24模块2")
                .Add("PLC", "PLC")
            End With
            ' This guard must stay identical to the one that added the Mains node. Nodes("Mains")
            ' returns Nothing when no child has that key, and reading .Nodes from Nothing throws a
            ' NullReferenceException.
            If Define.InitValue(0) = "easYgen-1800" Then
                With Me.TreeView1.Nodes(0).Nodes("Mains").Nodes
                    .Add("市电选项")
                    .Add("市电电压")
                    .Add("市电频率")
                End With
            End If
            ' Sub-pages are attached by key lookup only after all top-level children exist. The
            ' children added here carry text only and no key, so they can be found by index or
            ' text but not by key.
            With Me.TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("发动机选项")
                .Add("发动机电池电压")
                .Add("转速设置")
            End With
            ' The generator group mirrors the engine group: three children, with the options page
            ' first.
            With Me.TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("发电机选项")
                .Add("发电机电压")
                .Add("发电机频率")
            End With
            ' This variant lists five analog sensor pages. The smaller variant below inserts oil
            ' and canopy temperature after fuel level, which gives seven and moves the two
            ' flexible sensors from indexes 3-4 to 5-6.
            With Me.TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("温度传感器")
                .Add("压力传感器")
                .Add("燃油位传感器")
                .Add("可编程传感器1")
                .Add("可编程传感器2")
            End With
            ' Adds ten output pages: the relay page, six user-defined period outputs, and three
            ' combined outputs that pair periods 1-2, 3-4 and 5-6.
            With Me.TreeView1.Nodes(0).Nodes("Output").Nodes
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
            ' Three alternative configuration pages are attached to the node keyed "Alternative",
            ' which is the key the Chinese branches use.
            With Me.TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With
            ' The expansion node gets two input pages covering 1-8 and 9-16, and one output page
            ' covering 1-16.
            With Me.TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("扩展输入口1-8")
                .Add("扩展输入口9-16")
                .Add("扩展输出口1-16")
            End With
            ' Each AIN24 group gets eleven children: a basic-settings page plus flexible sensors
            ' numbered 15 through 24.
            With Me.TreeView1.Nodes(0).Nodes("AIN24_1").Nodes
                .Add("基本设置")
                .Add("可编程传感器15")
                .Add("可编程传感器16")
                .Add("可编程传感器17")
                .Add("可编程传感器18")
                .Add("可编程传感器19")
                .Add("可编程传感器20")
                .Add("可编程传感器21")
                .Add("可编程传感器22")
                .Add("可编程传感器23")
                .Add("可编程传感器24")
            End With
            ' The second group repeats exactly the labels of the first. The two can be told apart
            ' only by their parent key, AIN24_1 or AIN24_2.
            With Me.TreeView1.Nodes(0).Nodes("AIN24_2").Nodes
                .Add("基本设置")
                .Add("可编程传感器15")
                .Add("可编程传感器16")
                .Add("可编程传感器17")
                .Add("可编程传感器18")
                .Add("可编程传感器19")
                .Add("可编程传感器20")
                .Add("可编程传感器21")
                .Add("可编程传感器22")
                .Add("可编程传感器23")
                .Add("可编程传感器24")
            End With
            ' Item(1) resolves to this monitoring root only because exactly one root was added
            ' before it.
            Me.TreeView1.Nodes.Add("模块监控")
            With Me.TreeView1.Nodes.Item(1).Nodes
                ' This variant has six monitoring pages. The two data displays are at indexes 2
                ' and 3, and the AIN24 view is at index 4.
                .Add("远程控制")
                .Add("发电机组状态")
                .Add("数据显示1")
                .Add("数据显示2")
                .Add("扩展AIN24模块")
                .Add("历史记录及模块信息")
            End With
            ' The calibration root becomes index 2, and its date/time and accumulation child is
            ' always at index 0.
            Me.TreeView1.Nodes.Add("模块校准")
            Me.TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")
            ' The data calibration child is added only when PNodeIndex is 2 and ChildIndex is 1 at
            ' rebuild time; these fields are only read here. For example, with PNodeIndex 2 and
            ' ChildIndex 0 the calibration root keeps its single child.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                Me.TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If

        ElseIf Define.InitValue(1) = 2 Then             '繁体
            Me.TreeView1.Nodes.Clear()
            ' As in the simplified branch, the tree is cleared before repainting is suspended.
            Me.TreeView1.BeginUpdate()
            Me.TreeView1.Nodes.Add("模塊配置")
            With Me.TreeView1.Nodes.Item(0).Nodes
                .Add("Module", "模塊設置")
                If Define.InitValue(0) = "easYgen-1800" Then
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
                .Add("Scheduled Run", "定時開機設置")
                .Add("Scheduled Not Run", "定時不開機設置")
                .Add("Maintenance", "維護設置")
                .Add("GSM", "GSM設置")
                .Add("Alternative", "選擇性配置")
                .Add("Expansion", "擴展模塊")
                .Add("AIN24_1", "擴展AIN24模塊1")
                .Add("AIN24_2", "擴展AIN24模塊2")
                .Add("PLC", "PLC")
            End With
            ' This condition has to match the one used when the keyed child was added, or the
            ' lookup returns Nothing.
            If Define.InitValue(0) = "easYgen-1800" Then
                With Me.TreeView1.Nodes(0).Nodes("Mains").Nodes
                    .Add("市電選項")
                    .Add("市電電壓")
                    .Add("市電頻率")
                End With
            End If
            With Me.TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("發動機選項")
                .Add("發動機電池電壓")
                .Add("轉速設置")
            End With
            With Me.TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("發電機選項")
                .Add("發電機電壓")
                .Add("發電機頻率")
            End With
            With Me.TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("溫度傳感器")
                .Add("壓力傳感器")
                .Add("燃油位傳感器")
                .Add("可編程傳感器1")
                .Add("可編程傳感器2")
            End With
            With Me.TreeView1.Nodes(0).Nodes("Output").Nodes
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
            With Me.TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With
            With Me.TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("擴展輸入口1-8")
                .Add("擴展輸入口9-16")
                .Add("擴展輸出口1-16")
            End With
            ' Gives both AIN24 groups the same eleven children as in the simplified branch.
            With Me.TreeView1.Nodes(0).Nodes("AIN24_1").Nodes
                .Add("基本設置")
                .Add("可編程傳感器15")
                .Add("可編程傳感器16")
                .Add("可編程傳感器17")
                .Add("可編程傳感器18")
                .Add("可編程傳感器19")
                .Add("可編程傳感器20")
                .Add("可編程傳感器21")
                .Add("可編程傳感器22")
                .Add("可編程傳感器23")
                .Add("可編程傳感器24")
            End With
            With Me.TreeView1.Nodes(0).Nodes("AIN24_2").Nodes
                .Add("基本設置")
                .Add("可編程傳感器15")
                .Add("可編程傳感器16")
                .Add("可編程傳感器17")
                .Add("可編程傳感器18")
                .Add("可編程傳感器19")
                .Add("可編程傳感器20")
                .Add("可編程傳感器21")
                .Add("可編程傳感器22")
                .Add("可編程傳感器23")
                .Add("可編程傳感器24")
            End With
            Me.TreeView1.Nodes.Add("模塊監控")
            With Me.TreeView1.Nodes.Item(1).Nodes
                .Add("遠程控制")
                .Add("發電機組狀態")
                .Add("數據顯示1")
                .Add("數據顯示2")
                .Add("擴展AIN24模塊")
                .Add("歷史記錄及模塊信息")
            End With
            ' This calibration root has the same fixed position and optional second child as in
            ' the simplified branch.
            Me.TreeView1.Nodes.Add("模塊校準")
            Me.TreeView1.Nodes(2).Nodes.Add("日期/時間及累計數據")
            If PNodeIndex = 2 And ChildIndex = 1 Then
                Me.TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If

        ElseIf Define.InitValue(1) = 1 Then
            Me.TreeView1.Nodes.Clear()
            Me.TreeView1.Nodes.Add("Module")
            With Me.TreeView1.Nodes.Item(0).Nodes
                .Add("Module", "Module Settings")
                If Define.InitValue(0) = "easYgen-1800" Then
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
                .Add("Scheduled Run", "Scheduled Run")
                .Add("Scheduled Not Run", "Scheduled Not Run")
                .Add("Maintenance", "Maintenance")
                .Add("GSM", "GSM")
                ' This key must match the lookup further down in this branch. The Chinese branches
                ' use "Alternative" both to add and to look up.
                .Add("Alternative Config", "Alternative Config")
                .Add("Expansion", "Expansion")
                .Add("AIN24_1", "Expansion AIN24 1")
                .Add("AIN24_2", "Expansion AIN24 2")
                .Add("PLC", "PLC")
            End With
            ' Mains sub-pages are added under the same model test that added the Mains node.
            If Define.InitValue(0) = "easYgen-1800" Then
                With Me.TreeView1.Nodes(0).Nodes("Mains").Nodes
                    .Add("Mains Options")
                    .Add("Mains Voltage")
                    .Add("Mains Frequency")
                End With
            End If
            With Me.TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("Engine Options")
                .Add("Engine Battery Voltage")
                .Add("Speed Settings")
            End With
            With Me.TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("Gen Options")
                .Add("Gen Voltage")
                .Add("Gen Frequency")
            End With
            With Me.TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("Temperature Sensor")
                .Add("Pressure Sensor")
                .Add("Fuel Level Sensor")
                .Add("Flexible Sensor 1")
                .Add("Flexible Sensor 2")
            End With
            With Me.TreeView1.Nodes(0).Nodes("Output").Nodes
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
            ' The lookup uses this branch's own key. Looking up "Alternative" here would return
            ' Nothing and throw on .Nodes.
            With Me.TreeView1.Nodes(0).Nodes("Alternative Config").Nodes
                .Add("Configuration 1")
                .Add("Configuration 2")
                .Add("Configuration 3")
            End With
            With Me.TreeView1.Nodes(0).Nodes("Expansion").Nodes
                .Add("Expansion Input 1-8")
                .Add("Expansion Input 9-16")
                .Add("Expansion Output 1-16")
            End With
            With Me.TreeView1.Nodes(0).Nodes("AIN24_1").Nodes
                .Add("Basic Settings")
                .Add("Flexible Sensor 15")
                .Add("Flexible Sensor 16")
                .Add("Flexible Sensor 17")
                .Add("Flexible Sensor 18")
                .Add("Flexible Sensor 19")
                .Add("Flexible Sensor 20")
                .Add("Flexible Sensor 21")
                .Add("Flexible Sensor 22")
                .Add("Flexible Sensor 23")
                .Add("Flexible Sensor 24")
            End With
            With Me.TreeView1.Nodes(0).Nodes("AIN24_2").Nodes
                .Add("Basic Settings")
                .Add("Flexible Sensor 15")
                .Add("Flexible Sensor 16")
                .Add("Flexible Sensor 17")
                .Add("Flexible Sensor 18")
                .Add("Flexible Sensor 19")
                .Add("Flexible Sensor 20")
                .Add("Flexible Sensor 21")
                .Add("Flexible Sensor 22")
                .Add("Flexible Sensor 23")
                .Add("Flexible Sensor 24")
            End With
            ' The English monitoring root has the same six children, in the same order, as the
            ' Chinese branches.
            Me.TreeView1.Nodes.Add("Module Monitoring")
            With Me.TreeView1.Nodes.Item(1).Nodes
                .Add("Remote Control")
                .Add("Generator Status")
                .Add("Data Display 1")
                .Add("Data Display 2")
                .Add("Expansion AIN24")
                .Add("Event Log and Module Info")
            End With
            Me.TreeView1.Nodes.Add("Module Calibrate")
            Me.TreeView1.Nodes(2).Nodes.Add("Data/Time and Accumulation")
            ' Applies the same PNodeIndex and ChildIndex test as the Chinese branches to decide
            ' whether the second calibration child appears.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                Me.TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If
        End If

        ' EndUpdate runs after whichever branch was taken. It ends the BeginUpdate made in the
        ' Chinese branches and lets the control repaint once with the complete tree.
        Me.TreeView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Builds the smaller variant. It has no expansion, AIN24 or PLC pages, seven sensor pages, and
    ''' a single data-display page, so its monitoring root has four children instead of six. In the
    ''' two Chinese branches, Mains depends on Define.InitValue(0) ending with "20"; the English
    ''' branch always adds it.
    ''' </summary>
    Sub HGM9000_9120()
        If Define.InitValue(1) = 0 Then                 '中文
            Me.TreeView1.Nodes.Clear()
            Me.TreeView1.BeginUpdate()
            Me.TreeView1.Nodes.Add("模块配置")
            With Me.TreeView1.Nodes.Item(0).Nodes
                .Add("Module", "模块设置")
                ' EndsWith checks only the suffix of InitValue(0). Any value ending in "20"
                ' includes Mains and every other value omits it. A Nothing value would throw here
                ' instead of returning False.
                If Define.InitValue(0).EndsWith("20") Then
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
                .Add("Scheduled Run", "定时开机设置")
                .Add("Scheduled Not Run", "定时不开机设置")
                .Add("Maintenance", "维护设置")
                .Add("GSM", "GSM设置")
                .Add("Alternative", "选择性配置")
            End With
            ' This test must agree with the one above, or Nodes("Mains") below returns Nothing.
            If Define.InitValue(0).EndsWith("20") Then
                With Me.TreeView1.Nodes(0).Nodes("Mains").Nodes
                    .Add("市电选项")
                    .Add("市电电压")
                    .Add("市电频率")
                End With
            End If
            With Me.TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("发动机选项")
                .Add("发动机电池电压")
                .Add("转速设置")
            End With
            With Me.TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("发电机选项")
                .Add("发电机电压")
                .Add("发电机频率")
            End With
            ' Oil and canopy temperature come between fuel level and the flexible sensors, giving
            ' seven sensor pages.
            With Me.TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("温度传感器")
                .Add("压力传感器")
                .Add("燃油位传感器")
                .Add("油温传感器")
                .Add("箱温传感器")
                .Add("可编程传感器1")
                .Add("可编程传感器2")
            End With
            ' The output group is identical to the larger variant's ten pages.
            With Me.TreeView1.Nodes(0).Nodes("Output").Nodes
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
            With Me.TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With
            ' The monitoring root here has four children. Index 2 is the only data display, and
            ' index 3 is the event log page, which sits at index 5 in the larger variant.
            Me.TreeView1.Nodes.Add("模块监控")
            With Me.TreeView1.Nodes.Item(1).Nodes
                .Add("远程控制")
                .Add("发电机组状态")
                .Add("数据显示")
                .Add("历史记录及模块信息")
            End With
            Me.TreeView1.Nodes.Add("模块校准")
            Me.TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")
            ' Uses the same rule as the larger variant: the second calibration child exists only
            ' for PNodeIndex 2 with ChildIndex 1.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                Me.TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If

        ElseIf Define.InitValue(1) = 2 Then             '繁体
            Me.TreeView1.Nodes.Clear()
            Me.TreeView1.BeginUpdate()
            Me.TreeView1.Nodes.Add("模塊配置")
            With Me.TreeView1.Nodes.Item(0).Nodes
                .Add("Module", "模塊設置")
                If Define.InitValue(0).EndsWith("20") Then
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
                .Add("Scheduled Run", "定時開機設置")
                .Add("Scheduled Not Run", "定時不開機設置")
                .Add("Maintenance", "維護設置")
                .Add("GSM", "GSM設置")
                .Add("Alternative", "選擇性配置")
            End With
            ' This test mirrors the one that decided whether the Mains node was added in this
            ' branch.
            If Define.InitValue(0).EndsWith("20") Then
                With Me.TreeView1.Nodes(0).Nodes("Mains").Nodes
                    .Add("市電選項")
                    .Add("市電電壓")
                    .Add("市電頻率")
                End With
            End If
            With Me.TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("發動機選項")
                .Add("發動機電池電壓")
                .Add("轉速設置")
            End With
            With Me.TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("發電機選項")
                .Add("發電機電壓")
                .Add("發電機頻率")
            End With
            ' Lists the same seven sensor pages, in the same order, as the simplified branch.
            With Me.TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("溫度傳感器")
                .Add("壓力傳感器")
                .Add("燃油位傳感器")
                .Add("油溫傳感器")
                .Add("箱溫傳感器")
                .Add("可編程傳感器1")
                .Add("可編程傳感器2")
            End With
            With Me.TreeView1.Nodes(0).Nodes("Output").Nodes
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
            With Me.TreeView1.Nodes(0).Nodes("Alternative").Nodes
                .Add("配置1")
                .Add("配置2")
                .Add("配置3")
            End With
            ' The monitoring root again has four children, in the same order as the simplified
            ' branch.
            Me.TreeView1.Nodes.Add("模塊監控")
            With Me.TreeView1.Nodes.Item(1).Nodes
                .Add("遠程控制")
                .Add("發電機組狀態")
                .Add("數據顯示")
                .Add("歷史記錄及模塊信息")
            End With
            Me.TreeView1.Nodes.Add("模塊校準")
            Me.TreeView1.Nodes(2).Nodes.Add("日期/時間及累計數據")
            If PNodeIndex = 2 And ChildIndex = 1 Then
                Me.TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If

        ElseIf Define.InitValue(1) = 1 Then
            Me.TreeView1.Nodes.Clear()
            Me.TreeView1.Nodes.Add("Module")
            With Me.TreeView1.Nodes.Item(0).Nodes
                .Add("Module", "Module Settings")
                .Add("Mains", "Mains")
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
                .Add("GSM", "GSM")
                .Add("Alternative Config", "Alternative Config")
            End With
            ' This lookup cannot return Nothing, because Mains is added unconditionally in this
            ' branch.
            With Me.TreeView1.Nodes(0).Nodes("Mains").Nodes
                .Add("Mains Options")
                .Add("Mains Voltage")
                .Add("Mains Frequency")
            End With
            With Me.TreeView1.Nodes(0).Nodes("Engine").Nodes
                .Add("Engine Options")
                .Add("Engine Battery Voltage")
                .Add("Speed Settings")
            End With
            With Me.TreeView1.Nodes(0).Nodes("Gen").Nodes
                .Add("Gen Options")
                .Add("Gen Voltage")
                .Add("Gen Frequency")
            End With
            With Me.TreeView1.Nodes(0).Nodes("Sensor").Nodes
                .Add("Temperature Sensor")
                .Add("Pressure Sensor")
                .Add("Fuel Level Sensor")
                .Add("Oil Temperature Sensor")
                .Add("Canopy Temperature Sensor")
                .Add("Flexible Sensor 1")
                .Add("Flexible Sensor 2")
            End With
            With Me.TreeView1.Nodes(0).Nodes("Output").Nodes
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
            ' As in the larger variant's English branch, the lookup uses the key "Alternative
            ' Config".
            With Me.TreeView1.Nodes(0).Nodes("Alternative Config").Nodes
                .Add("Configuration 1")
                .Add("Configuration 2")
                .Add("Configuration 3")
            End With
            ' The English monitoring root has four children, matching the Chinese branches of this
            ' variant.
            Me.TreeView1.Nodes.Add("Module Monitoring")
            With Me.TreeView1.Nodes.Item(1).Nodes
                .Add("Remote Control")
                .Add("Generator Status")
                .Add("Data Display")
                .Add("Event Log and Module Info")
            End With
            Me.TreeView1.Nodes.Add("Module Calibrate")
            Me.TreeView1.Nodes(2).Nodes.Add("Data/Time and Accumulation")
            ' The second calibration child again depends only on PNodeIndex being 2 and ChildIndex
            ' being 1.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                Me.TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If
        End If

        ' Ends the update for whichever branch ran, so the finished tree is drawn in a single
        ' repaint.
        Me.TreeView1.EndUpdate()
    End Sub
#End Region

End Class
