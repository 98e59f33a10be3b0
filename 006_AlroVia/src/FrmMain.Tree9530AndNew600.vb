' Extends the main form with the navigation tree for the HGM9530/9540 family, the menu handlers
' that start a new easYgen-600 or easYgen-1600 configuration or convert an older .hgm setup file,
' a timer that drives the status-bar alarm and signal indicators, and a helper that picks a
' controller class. InitValue(0) holds the model string and InitValue(1) selects the language, and
' both are read when the tree is built. The new-configuration handlers write InitValue(0) before
' they create a taldaRex controller, and that controller fills TreeView1 itself. The timer and
' SetContrClass both branch on Define.CurrentMonitorModuleName and on flags kept in
' CommonPrj.Common, such as ComData_Err, AlarmType and the modem signal values.
Imports CommonPrj

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds TreeView1 as three roots: configuration, monitoring and calibration. Second-level
    ''' configuration nodes get string keys so that their third-level lists can be attached by key
    ''' lookup. InitValue(1) chooses the labels: 0 gives simplified Chinese, 2 gives traditional
    ''' Chinese and 1 gives English. For any other value the tree is left as it was and only the two
    ''' closing calls at the end run.
    ''' </summary>
    Public Sub HGM9000_9530_40()
        ' Each variable only holds the child collection of the parent being filled. NodeLevel1
        ' serves the first branch and NodeLevel2 serves the other two, and each is reset to
        ' Nothing after its block.
        Dim NodeLevel1, NodeLevel2 As TreeNodeCollection
        If InitValue(1) = 0 Then '简体中文
            ' Clearing first keeps repeated calls from stacking duplicate roots, and the later
            ' Nodes(0), Nodes(1) and Nodes(2) index lookups rely on the tree starting empty.
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()
            TreeView1.Nodes.Add("模块配置")
            '第二层结点
            NodeLevel1 = TreeView1.Nodes(0).Nodes
            ' Add(key, text) stores an English key beside the translated label, and the
            ' Nodes("...") lookups below search by that key. Renaming a key here means renaming
            ' the matching lookup too.
            NodeLevel1.Add("Module", "模块设置")
            ' Mains sits right after Module, so it shifts the index of every later sibling by one.
            ' For HGM9540, Module is 0, Mains is 1 and Timer is 2. For other models Timer is 1.
            If InitValue(0) = "HGM9540" Then
                NodeLevel1.Add("Mains", "市电设置")
            End If

            NodeLevel1.Add("Timer", "定时器设置")
            NodeLevel1.Add("Engine", "发动机设置")
            NodeLevel1.Add("Gen", "发电机设置")
            NodeLevel1.Add("Switch", "开关设置")
            NodeLevel1.Add("Sensor", "模拟传感器设置")
            NodeLevel1.Add("Input", "开关量输入口设置")
            NodeLevel1.Add("Output", "继电器输出口设置")
            NodeLevel1.Add("Scheduled Run", "定时开机设置")
            NodeLevel1.Add("Scheduled Not Run", "定时不开机设置")
            NodeLevel1.Add("Maintenance", "维护设置")
            NodeLevel1.Add("Alternative", "选择性配置")
            NodeLevel1.Add("Sync", "同步设置")
            NodeLevel1.Add("SyncAdjust", "同步校准")
            NodeLevel1.Add("Expansion", "扩展模块")
            NodeLevel1.Add("AIN24_1", "扩展AIN24模块1")
            NodeLevel1.Add("AIN24_2", "扩展AIN24模块2")
            ' PLC gets no third-level children in any branch.
            NodeLevel1.Add("PLC", "PLC")
            NodeLevel1 = Nothing

            '第三层结点
            If InitValue(0) = "HGM9540" Then
                ' A key lookup on a TreeNodeCollection returns Nothing when no node has that key.
                ' Without the same HGM9540 test, reading .Nodes here would throw for every other
                ' model.
                NodeLevel1 = TreeView1.Nodes(0).Nodes("Mains").Nodes
                NodeLevel1.Add("市电选项")
                NodeLevel1.Add("市电电压")
                NodeLevel1.Add("市电频率")
                NodeLevel1.Add("电流/功率")
                ' This is the only third-level node given a key. The others are added by text
                ' alone, so they can't be found by key.
                NodeLevel1.Add("MainSync", "市电解裂")
                NodeLevel1 = Nothing
            End If

            ' Engine and the lists after it are filled unconditionally, because their parents are
            ' added for every model.
            NodeLevel1 = TreeView1.Nodes(0).Nodes("Engine").Nodes
            NodeLevel1.Add("发动机选项")
            NodeLevel1.Add("发动机电池电压")
            NodeLevel1.Add("转速设置")
            NodeLevel1 = Nothing

            NodeLevel1 = TreeView1.Nodes(0).Nodes("Gen").Nodes
            NodeLevel1.Add("发电机选项")
            NodeLevel1.Add("发电机电压")
            NodeLevel1.Add("发电机频率")
            NodeLevel1.Add("发电机电流")
            NodeLevel1.Add("发电机功率")
            NodeLevel1 = Nothing

            NodeLevel1 = TreeView1.Nodes(0).Nodes("Sensor").Nodes
            NodeLevel1.Add("温度传感器")
            NodeLevel1.Add("压力传感器")
            NodeLevel1.Add("燃油位传感器")
            NodeLevel1.Add("可编程传感器1")
            NodeLevel1.Add("可编程传感器2")
            NodeLevel1 = Nothing

            NodeLevel1 = TreeView1.Nodes(0).Nodes("Output").Nodes
            NodeLevel1.Add("继电器输出口设置")
            NodeLevel1.Add("自定义时间段输出1")
            NodeLevel1.Add("自定义时间段输出2")
            NodeLevel1.Add("自定义时间段输出3")
            NodeLevel1.Add("自定义时间段输出4")
            NodeLevel1.Add("自定义时间段输出5")
            NodeLevel1.Add("自定义时间段输出6")
            NodeLevel1.Add("自定义组合输出1-2")
            NodeLevel1.Add("自定义组合输出3-4")
            NodeLevel1.Add("自定义组合输出5-6")
            NodeLevel1 = Nothing

            NodeLevel1 = TreeView1.Nodes(0).Nodes("Alternative").Nodes
            NodeLevel1.Add("配置1")
            NodeLevel1.Add("配置2")
            NodeLevel1.Add("配置3")
            NodeLevel1 = Nothing

            NodeLevel1 = TreeView1.Nodes(0).Nodes("Sync").Nodes
            NodeLevel1.Add("自动同步")
            NodeLevel1.Add("同步检测")
            NodeLevel1.Add("多机同步")
            NodeLevel1.Add("非重要负载设置")
            NodeLevel1 = Nothing

            NodeLevel1 = TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
            NodeLevel1.Add("多机通讯")
            NodeLevel1.Add("同步控制")
            NodeLevel1.Add("负载控制")
            NodeLevel1.Add("负载大小")
            NodeLevel1.Add("GOV/AVR")
            NodeLevel1 = Nothing

            NodeLevel1 = TreeView1.Nodes(0).Nodes("Expansion").Nodes
            NodeLevel1.Add("扩展输入口1-8")
            NodeLevel1.Add("扩展输入口9-16")
            NodeLevel1.Add("扩展输出口1-16")
            NodeLevel1 = Nothing

            ' Both AIN24 parents get the same eleven children: a basic-settings node and sensors
            ' numbered 15 to 24.
            NodeLevel1 = TreeView1.Nodes(0).Nodes("AIN24_1").Nodes
            NodeLevel1.Add("基本设置")
            NodeLevel1.Add("可编程传感器15")
            NodeLevel1.Add("可编程传感器16")
            NodeLevel1.Add("可编程传感器17")
            NodeLevel1.Add("可编程传感器18")
            NodeLevel1.Add("可编程传感器19")
            NodeLevel1.Add("可编程传感器20")
            NodeLevel1.Add("可编程传感器21")
            NodeLevel1.Add("可编程传感器22")
            NodeLevel1.Add("可编程传感器23")
            NodeLevel1.Add("可编程传感器24")
            NodeLevel1 = Nothing

            NodeLevel1 = TreeView1.Nodes(0).Nodes("AIN24_2").Nodes
            NodeLevel1.Add("基本设置")
            NodeLevel1.Add("可编程传感器15")
            NodeLevel1.Add("可编程传感器16")
            NodeLevel1.Add("可编程传感器17")
            NodeLevel1.Add("可编程传感器18")
            NodeLevel1.Add("可编程传感器19")
            NodeLevel1.Add("可编程传感器20")
            NodeLevel1.Add("可编程传感器21")
            NodeLevel1.Add("可编程传感器22")
            NodeLevel1.Add("可编程传感器23")
            NodeLevel1.Add("可编程传感器24")
            NodeLevel1 = Nothing

            ' The monitoring root is reached as Nodes(1) because it is the second root added since
            ' the Clear.
            TreeView1.Nodes.Add("模块监控")
            NodeLevel1 = TreeView1.Nodes(1).Nodes
            NodeLevel1.Add("远程控制")
            NodeLevel1.Add("发电机组状态")
            NodeLevel1.Add("数据显示1")
            NodeLevel1.Add("数据显示2")
            NodeLevel1.Add("扩展AIN24模块")
            NodeLevel1.Add("历史记录及模块信息")
            NodeLevel1 = Nothing

            ' The calibration root always gets the date/time child. The data-calibration child is
            ' added only when PNodeIndex is 2 and ChildIndex is 1 at the moment of the rebuild, so
            ' otherwise this root has one child.
            TreeView1.Nodes.Add("模块校准")
            TreeView1.Nodes(2).Nodes.Add("日期/时间及累计数据")
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("数据校准")
            End If

        ElseIf InitValue(1) = 2 Then
            ' The traditional Chinese branch mirrors the simplified one with the same keys, so the
            ' same key lookups succeed.
            TreeView1.Nodes.Clear()
            TreeView1.BeginUpdate()
            TreeView1.Nodes.Add("模塊配置")
            '第二层结点
            NodeLevel2 = TreeView1.Nodes(0).Nodes
            NodeLevel2.Add("Module", "模塊設置")
            If InitValue(0) = "HGM9540" Then
                NodeLevel2.Add("Mains", "市電設置")
            End If

            NodeLevel2.Add("Timer", "定時器設置")
            NodeLevel2.Add("Engine", "發動機設置")
            NodeLevel2.Add("Gen", "發電機設置")
            NodeLevel2.Add("Switch", "開關設置")
            NodeLevel2.Add("Sensor", "模擬傳感器設置")
            NodeLevel2.Add("Input", "開關量輸入口設置")
            NodeLevel2.Add("Output", "繼電器輸出口設置")
            NodeLevel2.Add("Scheduled Run", "定時開機設置")
            NodeLevel2.Add("Scheduled Not Run", "定時不開機設置")
            NodeLevel2.Add("Maintenance", "維護設置")
            NodeLevel2.Add("Alternative", "選擇性配置")
            NodeLevel2.Add("Sync", "同步設置")
            NodeLevel2.Add("SyncAdjust", "同步校準")
            NodeLevel2.Add("Expansion", "擴展模塊")
            NodeLevel2.Add("AIN24_1", "擴展AIN24模塊1")
            NodeLevel2.Add("AIN24_2", "擴展AIN24模塊2")
            NodeLevel2.Add("PLC", "PLC")
            NodeLevel2 = Nothing

            '第三层结点
            If InitValue(0) = "HGM9540" Then
                NodeLevel2 = TreeView1.Nodes(0).Nodes("Mains").Nodes
                NodeLevel2.Add("市電選項")
                NodeLevel2.Add("市電電壓")
                NodeLevel2.Add("市電頻率")
                NodeLevel2.Add("電流/功率")
                NodeLevel2.Add("MainSync", "市電解裂")
                NodeLevel2 = Nothing
            End If

            NodeLevel2 = TreeView1.Nodes(0).Nodes("Engine").Nodes
            NodeLevel2.Add("發動機選項")
            NodeLevel2.Add("發動機電池電壓")
            NodeLevel2.Add("轉速設置")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("Gen").Nodes
            NodeLevel2.Add("發電機選項")
            NodeLevel2.Add("發電機電壓")
            NodeLevel2.Add("發電機頻率")
            NodeLevel2.Add("發電機電流")
            NodeLevel2.Add("發電機功率")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("Sensor").Nodes
            NodeLevel2.Add("溫度傳感器")
            NodeLevel2.Add("壓力傳感器")
            NodeLevel2.Add("燃油位傳感器")
            NodeLevel2.Add("可編程傳感器1")
            NodeLevel2.Add("可編程傳感器2")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("Output").Nodes
            NodeLevel2.Add("繼電器輸出口設置")
            NodeLevel2.Add("自定義時間段輸出1")
            NodeLevel2.Add("自定義時間段輸出2")
            NodeLevel2.Add("自定義時間段輸出3")
            NodeLevel2.Add("自定義時間段輸出4")
            NodeLevel2.Add("自定義時間段輸出5")
            NodeLevel2.Add("自定義時間段輸出6")
            NodeLevel2.Add("自定義組合輸出1-2")
            NodeLevel2.Add("自定義組合輸出3-4")
            NodeLevel2.Add("自定義組合輸出5-6")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("Alternative").Nodes
            NodeLevel2.Add("配置1")
            NodeLevel2.Add("配置2")
            NodeLevel2.Add("配置3")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("Sync").Nodes
            NodeLevel2.Add("自動同步")
            NodeLevel2.Add("同步檢測")
            NodeLevel2.Add("多機同步")
            NodeLevel2.Add("非重要負載設置")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
            NodeLevel2.Add("多機通訊")
            NodeLevel2.Add("同步控制")
            NodeLevel2.Add("負載控制")
            NodeLevel2.Add("負載大小")
            NodeLevel2.Add("GOV/AVR")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("Expansion").Nodes
            NodeLevel2.Add("擴展輸入口1-8")
            NodeLevel2.Add("擴展輸入口9-16")
            NodeLevel2.Add("擴展輸出口1-16")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("AIN24_1").Nodes
            NodeLevel2.Add("基本設置")
            NodeLevel2.Add("可編程傳感器15")
            NodeLevel2.Add("可編程傳感器16")
            NodeLevel2.Add("可編程傳感器17")
            NodeLevel2.Add("可編程傳感器18")
            NodeLevel2.Add("可編程傳感器19")
            NodeLevel2.Add("可編程傳感器20")
            NodeLevel2.Add("可編程傳感器21")
            NodeLevel2.Add("可編程傳感器22")
            NodeLevel2.Add("可編程傳感器23")
            NodeLevel2.Add("可編程傳感器24")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("AIN24_2").Nodes
            NodeLevel2.Add("基本設置")
            NodeLevel2.Add("可編程傳感器15")
            NodeLevel2.Add("可編程傳感器16")
            NodeLevel2.Add("可編程傳感器17")
            NodeLevel2.Add("可編程傳感器18")
            NodeLevel2.Add("可編程傳感器19")
            NodeLevel2.Add("可編程傳感器20")
            NodeLevel2.Add("可編程傳感器21")
            NodeLevel2.Add("可編程傳感器22")
            NodeLevel2.Add("可編程傳感器23")
            NodeLevel2.Add("可編程傳感器24")
            NodeLevel2 = Nothing

            TreeView1.Nodes.Add("模塊監控")
            NodeLevel2 = TreeView1.Nodes(1).Nodes
            NodeLevel2.Add("遠程控制")
            NodeLevel2.Add("發電機組狀態")
            NodeLevel2.Add("數據顯示1")
            NodeLevel2.Add("數據顯示2")
            NodeLevel2.Add("擴展AIN24模塊")
            NodeLevel2.Add("歷史記錄及模塊信息")
            NodeLevel2 = Nothing

            TreeView1.Nodes.Add("模塊校準")
            TreeView1.Nodes(2).Nodes.Add("日期/時間及累計數據")
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("數據校準")
            End If

        ElseIf InitValue(1) = 1 Then  '英文
            ' The English branch builds the same shape as the Chinese branches, with one key
            ' spelled differently.
            TreeView1.Nodes.Clear()
            TreeView1.Nodes.Add("Module")

            '第二层结点
            NodeLevel2 = TreeView1.Nodes(0).Nodes

            NodeLevel2.Add("Module", "Module Settings")
            If InitValue(0) = "HGM9540" Then
                NodeLevel2.Add("Mains", "Mains")
            End If

            NodeLevel2.Add("Timer", "Timers")
            NodeLevel2.Add("Engine", "Engine")
            NodeLevel2.Add("Gen", "Generator")
            NodeLevel2.Add("Switch", "Switch")
            NodeLevel2.Add("Sensor", "Sensor")
            NodeLevel2.Add("Input", "Digital Inputs")
            NodeLevel2.Add("Output", "Relay Outputs")
            NodeLevel2.Add("Scheduled Run", "Scheduled Run")
            NodeLevel2.Add("Scheduled Not Run", "Scheduled Not Run")
            NodeLevel2.Add("Maintenance", "Maintenance")
            ' The key here is "Alternative Config", not "Alternative" as in the Chinese branches,
            ' and the lookup further down uses this spelling.
            NodeLevel2.Add("Alternative Config", "Alternative Config")
            NodeLevel2.Add("Sync", "Sync")
            NodeLevel2.Add("SyncAdjust", "Sync Calibration")
            NodeLevel2.Add("Expansion", "Expansion")
            NodeLevel2.Add("AIN24_1", "Expansion AIN24 1")
            NodeLevel2.Add("AIN24_2", "Expansion AIN24 2")
            NodeLevel2.Add("PLC", "PLC")

            NodeLevel2 = Nothing

            '第三层结点
            If InitValue(0) = "HGM9540" Then
                NodeLevel2 = TreeView1.Nodes(0).Nodes("Mains").Nodes
                NodeLevel2.Add("Mains Options")
                NodeLevel2.Add("Mains Voltage")
                NodeLevel2.Add("Mains Frequency")
                NodeLevel2.Add("Current/Power")
                NodeLevel2.Add("MainSync", "Mains Decoupling")
                NodeLevel2 = Nothing
            End If

            NodeLevel2 = TreeView1.Nodes(0).Nodes("Engine").Nodes
            NodeLevel2.Add("Engine Options")
            NodeLevel2.Add("Engine Battery Voltage")
            NodeLevel2.Add("Speed Settings")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("Gen").Nodes
            NodeLevel2.Add("Gen Options")
            NodeLevel2.Add("Gen Voltage")
            NodeLevel2.Add("Gen Frequency")
            NodeLevel2.Add("Gen Current")
            NodeLevel2.Add("Gen Power")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("Sensor").Nodes
            NodeLevel2.Add("Temperature Sensor")
            NodeLevel2.Add("Pressure Sensor")
            NodeLevel2.Add("Fuel Level Sensor")
            NodeLevel2.Add("Flexible Sensor 1")
            NodeLevel2.Add("Flexible Sensor 2")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("Output").Nodes
            NodeLevel2.Add("Relay Outputs")
            NodeLevel2.Add("User Defined Period 1")
            NodeLevel2.Add("User Defined Period 2")
            NodeLevel2.Add("User Defined Period 3")
            NodeLevel2.Add("User Defined Period 4")
            NodeLevel2.Add("User Defined Period 5")
            NodeLevel2.Add("User Defined Period 6")
            NodeLevel2.Add("User Defined Combined 1-2")
            NodeLevel2.Add("User Defined Combined 3-4")
            NodeLevel2.Add("User Defined Combined 5-6")
            NodeLevel2 = Nothing

            ' This must match the "Alternative Config" key added above. The shorter Chinese-branch
            ' key would return Nothing here and throw.
            NodeLevel2 = TreeView1.Nodes(0).Nodes("Alternative Config").Nodes
            NodeLevel2.Add("Configuration 1")
            NodeLevel2.Add("Configuration 2")
            NodeLevel2.Add("Configuration 3")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("Sync").Nodes
            NodeLevel2.Add("Auto Sync")
            NodeLevel2.Add("Check Sync")
            NodeLevel2.Add("Multi Sync")
            NodeLevel2.Add("Load Shedding Control")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("SyncAdjust").Nodes
            NodeLevel2.Add("MSC")
            NodeLevel2.Add("Sync Control")
            NodeLevel2.Add("Load Control")
            NodeLevel2.Add("Load Levels")
            NodeLevel2.Add("GOV/AVR")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("Expansion").Nodes
            NodeLevel2.Add("Expansion Input 1-8")
            NodeLevel2.Add("Expansion Input 9-16")
            NodeLevel2.Add("Expansion Output 1-16")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("AIN24_1").Nodes
            NodeLevel2.Add("Basic Settings")
            NodeLevel2.Add("Flexible Sensor 15")
            NodeLevel2.Add("Flexible Sensor 16")
            NodeLevel2.Add("Flexible Sensor 17")
            NodeLevel2.Add("Flexible Sensor 18")
            NodeLevel2.Add("Flexible Sensor 19")
            NodeLevel2.Add("Flexible Sensor 20")
            NodeLevel2.Add("Flexible Sensor 21")
            NodeLevel2.Add("Flexible Sensor 22")
            NodeLevel2.Add("Flexible Sensor 23")
            NodeLevel2.Add("Flexible Sensor 24")
            NodeLevel2 = Nothing

            NodeLevel2 = TreeView1.Nodes(0).Nodes("AIN24_2").Nodes
            NodeLevel2.Add("Basic Settings")
            NodeLevel2.Add("Flexible Sensor 15")
            NodeLevel2.Add("Flexible Sensor 16")
            NodeLevel2.Add("Flexible Sensor 17")
            NodeLevel2.Add("Flexible Sensor 18")
            NodeLevel2.Add("Flexible Sensor 19")
            NodeLevel2.Add("Flexible Sensor 20")
            NodeLevel2.Add("Flexible Sensor 21")
            NodeLevel2.Add("Flexible Sensor 22")
            NodeLevel2.Add("Flexible Sensor 23")
            NodeLevel2.Add("Flexible Sensor 24")
            NodeLevel2 = Nothing

            TreeView1.Nodes.Add("Module Monitoring")
            NodeLevel2 = TreeView1.Nodes(1).Nodes
            NodeLevel2.Add("Remote Control")
            NodeLevel2.Add("Generator Status")
            NodeLevel2.Add("Data Display 1")
            NodeLevel2.Add("Data Display 2")
            NodeLevel2.Add("Expansion AIN24")
            NodeLevel2.Add("Event Log and Module Info")
            NodeLevel2 = Nothing

            TreeView1.Nodes.Add("Module Calibrate")
            TreeView1.Nodes(2).Nodes.Add("Data/Time and Accumulation")
            ' Same rule as in the Chinese branches: the extra calibration child appears only for
            ' PNodeIndex 2 with ChildIndex 1.
            If PNodeIndex = 2 And ChildIndex = 1 Then
                TreeView1.Nodes(2).Nodes.Add("Data Calibrate")
            End If
        End If


        ' Runs after whichever branch was taken, and also when no branch matched, and always
        ' before the tree is redrawn.
        Mains_display_on1()
        ' EndUpdate lets the tree repaint once with all the added nodes.
        TreeView1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Handles both easYgen-600 "new" controls. Nothing changes unless the warning box returns OK.
    ''' On OK, several menu items are hidden, any open Common.fr form is closed, and the model
    ''' string is set before a taldaRex controller is built for it.
    ''' </summary>
    Private Sub HGM6110NToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles easYGen600New_Menu.Click, easYgen600New_Tool.Click

        If (MyMsgBox(Info(ParaSet.info_Text.警告), Info(ParaSet.info_Text.新建), vbExclamation, -1, "") = Windows.Forms.DialogResult.OK) Then
            系统工具TToolStripMenuItem.Visible = False
            打印PToolStripMenuItem.Visible = False
            ToolStripMenuItem2.Visible = False
            打开dat文件ToolStripMenuItem.Visible = False


            ' The open form is closed only when one exists, before CurrentContr is replaced.
            If CommonPrj.Common.fr IsNot Nothing Then CommonPrj.Common.fr.Close()
            ' The model string goes into InitValue(0) first, because both Display_MenuTypeName and
            ' the controller constructor on the next lines read it from there.
            Define.InitValue(0) = "easYgen-600"
            Display_MenuTypeName(InitValue(0))
            ' easYgen-600 and easYgen-1600 share the taldaRex class; only the model string
            ' differs. The controller, not HGM9000_9530_40, fills TreeView1 here.
            CurrentContr = New taldaRex.taldaRex(InitValue(0), True)
            CurrentContr.LoadTree(TreeView1)
            ' ComCheck runs only after the controller exists and has loaded the tree.
            ComCheck()
            ' The text box and its label are hidden and the box is emptied, so no earlier entry
            ' stays behind for the new configuration.
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            fr.Close()
            Return

        End If
    End Sub

    ''' <summary>
    ''' Same sequence as the easYgen-600 handler; only the model string stored in InitValue(0)
    ''' differs.
    ''' </summary>
    Private Sub HGM6120NNCCANToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles easYgen1600New_Tool.Click, easYGen1600New_Menu.Click

        If (MyMsgBox(Info(ParaSet.info_Text.警告), Info(ParaSet.info_Text.新建), vbExclamation, -1, "") = Windows.Forms.DialogResult.OK) Then
            系统工具TToolStripMenuItem.Visible = False
            打印PToolStripMenuItem.Visible = False
            ToolStripMenuItem2.Visible = False
            打开dat文件ToolStripMenuItem.Visible = False

            If CommonPrj.Common.fr IsNot Nothing Then CommonPrj.Common.fr.Close()
            ' This value is passed on to Display_MenuTypeName and to the taldaRex constructor just
            ' below.
            Define.InitValue(0) = "easYgen-1600"
            Display_MenuTypeName(InitValue(0))
            CurrentContr = New taldaRex.taldaRex(InitValue(0), True)
            CurrentContr.LoadTree(TreeView1)
            ComCheck()
            ToolStripTextBox4.Visible = False
            ToolStripLabel4.Visible = False
            ToolStripTextBox4.Text = ""
            fr.Close()
            Return

        End If

    End Sub

    ''' <summary>
    ''' Converts an older .hgm setup file and writes the result through
    ''' taldaRex.ConvertConfigFile.
    ''' </summary>
    Private Sub HGM6110NNCCANToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM6110NNCCANToolStripMenuItem1.Click
        '110转600 

        Dim M_Str As String = ""

        Dim i1, i2 As UShort
        i1 = 0
        i2 = 0
        Dim fileChooser As New OpenFileDialog()

        ' The dialog lists only files ending in .hgm, under the label "config.hgm".
        fileChooser.Filter = "config.hgm|*.hgm"
        If fileChooser.ShowDialog(Me) = DialogResult.OK Then
            Dim OpenFilePath As String = fileChooser.FileName
            ' The whole file is read as text, and both the path and this content go to the
            ' converter.
            Dim buf As String = System.IO.File.ReadAllText(OpenFilePath)

            ' Mid is 1-based, so this takes the first ten characters. A file shorter than ten
            ' characters gives a shorter string that matches neither header and is rejected.
            Dim FileType As String = Mid(buf, 1, 10)
            ' The file is rejected only when its header matches neither accepted source header.
            ' For example, a file starting "HGM6100K00" passes on to the conversion.
            If FileType <> "HGM6100U00" And FileType <> "HGM6100K00" Then
                MsgBox(Info(ParaSet.info_Text.文件类型错误), MsgBoxStyle.Exclamation, Info(ParaSet.info_Text.提示))
                Exit Sub
            End If
            ' The converter is a taldaRex built for the target model, with the same True flag that
            ' the new-configuration handlers pass.
            Dim c As New taldaRex.taldaRex("easYgen-600", True)
            Dim ret As Boolean = c.ConvertConfigFile(OpenFilePath, buf)


            ' ConvertConfigFile reports success as a Boolean. Success shows the localized saved
            ' message, while failure shows a plain "Fail" box and returns.
            If ret = True Then
                MsgBox(Info(ParaSet.info_Text.文件保存成功), MsgBoxStyle.Exclamation, Info(ParaSet.info_Text.提示))
            Else

                MsgBox("Fail")
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the easYgen-600 conversion. It accepts the same two source headers and differs
    ''' only in the target model, easYgen-1600.
    ''' </summary>
    Private Sub HGM6120NNCCANToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HGM6120NNCCANToolStripMenuItem2.Click

        Dim M_Str As String = ""

        Dim i1, i2 As UShort
        i1 = 0
        i2 = 0
        Dim fileChooser As New OpenFileDialog()

        fileChooser.Filter = "config.hgm|*.hgm"
        If fileChooser.ShowDialog(Me) = DialogResult.OK Then
            Dim OpenFilePath As String = fileChooser.FileName
            Dim buf As String = System.IO.File.ReadAllText(OpenFilePath)

            Dim FileType As String = Mid(buf, 1, 10)
            If FileType <> "HGM6100U00" And FileType <> "HGM6100K00" Then
                MsgBox(Info(ParaSet.info_Text.文件类型错误), MsgBoxStyle.Exclamation, Info(ParaSet.info_Text.提示))
                Exit Sub
            End If
            ' The target model is the only difference from the easYgen-600 converter.
            Dim c As New taldaRex.taldaRex("easYgen-1600", True)
            Dim ret As Boolean = c.ConvertConfigFile(OpenFilePath, buf)


            If ret = True Then
                MsgBox(Info(ParaSet.info_Text.文件保存成功), MsgBoxStyle.Exclamation, Info(ParaSet.info_Text.提示))
            Else

                MsgBox("Fail")
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Re-evaluated on every tick, so the indicators always reflect the current values of the
    ''' shared CommonPrj.Common fields.
    ''' </summary>
    Private Sub TmrAlarm_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TmrAlarm.Tick
        ' A communication error takes priority. The alarm label and both signal icons are reset
        ' and hidden, and the method returns before the module name is checked.
        If (CommonPrj.Common.ComData_Err) Then
            ToolStripStatusLabel6.Visible = False
            TslGSM.Image = My.Resources.GSM0
            TLSRS485.Image = My.Resources.ULight2
            TslGSM.Visible = False '每次重连后，将信号标记消除
            TLSRS485.Visible = False
            Return
        End If

        ' Which indicators are used depends on the kind of module being monitored.
        Select Case (Define.CurrentMonitorModuleName)
            ' The four easYgen models use only the alarm label, so the GSM and RS485 icons are
            ' reset and hidden for them.
            Case "easYgen-1600", "easYgen-600", "easYgen-1400", "easYgen-400"
                TslGSM.Image = My.Resources.GSM0
                TLSRS485.Image = My.Resources.ULight2
                TslGSM.Visible = False  '每次重连后，将信号标记消除
                TLSRS485.Visible = False
                With ToolStripStatusLabel6

                    ' In each alarm case, Visible is flipped on every tick, so the label blinks
                    ' with a period of two timer ticks. Text and colours are reapplied each time.
                    ' Shutdown is white on red and Warning is black on yellow. Both trip types are
                    ' white on purple and differ only in their text.
                    Select Case CommonPrj.Common.AlarmType
                        Case CommonPrj.Common._AlarmType.Shutdown
                            If .Visible Then
                                .Visible = False

                            Else
                                .Visible = True
                            End If
                            .Text = Info(ParaSet.info_Text.停机报警)
                            .ForeColor = Color.White
                            .BackColor = Color.Red
                        Case CommonPrj.Common._AlarmType.Warning
                            If .Visible Then
                                .Visible = False

                            Else
                                .Visible = True
                            End If
                            .Text = Info(ParaSet.info_Text.警告报警)
                            .ForeColor = Color.Black
                            .BackColor = Color.Yellow
                        Case CommonPrj.Common._AlarmType.Shutoff
                            If .Visible Then
                                .Visible = False

                            Else
                                .Visible = True
                            End If
                            .Text = Info(ParaSet.info_Text.跳闸报警)
                            .ForeColor = Color.White
                            .BackColor = Color.Purple
                        Case CommonPrj.Common._AlarmType.ShutoffNoStop
                            If .Visible Then
                                .Visible = False

                            Else
                                .Visible = True
                            End If
                            .Text = Info(ParaSet.info_Text.跳闸不停机报警)
                            .ForeColor = Color.White
                            .BackColor = Color.Purple
                        ' With no active alarm, the label is emptied and held hidden instead of
                        ' blinking.
                        Case Else
                            .Text = ""
                            .Visible = False
                    End Select
                End With
            Case "WWDMODEM-3G"
                ' The modem's work cycle reads GSMSignal and RS485Signal only while monitoring.
                CommonPrj.Common.ComCmd.ReadMonitorData = True
                ' The modem has no alarm label, so it is hidden while both signal icons are shown.
                ToolStripStatusLabel6.Visible = False
                TslGSM.Visible = True
                TLSRS485.Visible = True
                ' The tests run from the top down, so the above-32 case must come first. Otherwise
                ' a value like 40 would fall into the strongest icon. A value of 0 or above 32
                ' shows GSM0, 25 to 32 shows GSM3, 9 to 24 shows GSM2, and the rest show GSM1. For
                ' example, 20 fails the first two tests and passes "> 8", giving GSM2.
                If (CommonPrj.Common.GSMSignal = 0 Or CommonPrj.Common.GSMSignal > 32) Then
                    TslGSM.Image = My.Resources.GSM0
                ElseIf (CommonPrj.Common.GSMSignal > 24) Then
                    TslGSM.Image = My.Resources.GSM3
                ElseIf (CommonPrj.Common.GSMSignal > 8) Then
                    TslGSM.Image = My.Resources.GSM2
                Else
                    TslGSM.Image = My.Resources.GSM1
                End If
                ' A true RS485Signal shows the lit LED, and anything else shows the unlit image.
                If CommonPrj.Common.RS485Signal Then
                    TLSRS485.Image = My.Resources.LED亮
                Else
                    TLSRS485.Image = My.Resources.ULight2
                End If
            ' For any other module name the signal icons are reset and hidden, and the alarm label
            ' is left as it was.
            Case Else
                TslGSM.Image = My.Resources.GSM0
                TLSRS485.Image = My.Resources.ULight2
                TslGSM.Visible = False   '每次重连后，将信号标记消除
                TLSRS485.Visible = False
        End Select

    End Sub

    ''' <summary>
    ''' Replaces the caller's variable, since contr is ByRef, with a controller matching
    ''' Define.CurrentMonitorModuleName. ifSetContrName is passed unchanged to the constructor. A
    ''' name matching no case leaves the variable as it was, because there is no Case Else.
    ''' </summary>
    Private Sub SetContrClass(ByRef contr As CommonPrj.Common, Optional ByVal ifSetContrName As Boolean = True)
        Select Case (Define.CurrentMonitorModuleName)
            Case "easYgen-600", "easYgen-1600"
                ' The same taldaRex class that the new-configuration handlers create serves both
                ' easYgen-600 and easYgen-1600.
                contr = New taldaRex.taldaRex(Define.CurrentMonitorModuleName, ifSetContrName)
            Case "easYgen-400", "easYgen-1400"
                ' easYgen-400 and easYgen-1400 likewise share one class, told apart by the model
                ' string passed in.
                contr = New easYgenX400.easYgenX400(Define.CurrentMonitorModuleName, ifSetContrName)
            Case "WWDMODEM-3G"
                contr = New TORDAREL.TORDAREL(Define.CurrentMonitorModuleName, ifSetContrName)
            Case "easYlite-200"
                contr = New easYlite_200.easYlite_200(Define.CurrentMonitorModuleName, ifSetContrName)
        End Select
    End Sub
End Class
