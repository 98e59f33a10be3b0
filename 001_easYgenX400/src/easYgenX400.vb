' Builds the localized navigation tree for this controller family on top of the shared base class,
' and opens the matching page in the MDI window when a node is selected. It also moves the seven
' configuration groups, BigConfig_1000 through BigConfig_5000, to and from XML .wsct files. Tree
' node keys stay English in every language, and TreeViewEvents picks its page by those keys, so
' the two methods must change together. SaveFile writes each group's entries in list order, and
' LoadBigConfig assigns them back by position. Printing and text export both read PrintStrList,
' which InitPrintStr and then SetPrintStr fill before use.
Imports CommonPrj.Common

Public Class easYgenX400
    Inherits CommonPrj.Common

    ''' <summary>
    ''' _Name always becomes ContrMonitorName, but it becomes ContrConfigName only when
    ''' ifSetContrName is True (the default). Passing False therefore changes the monitored name and
    ''' keeps whatever config name is already set. The password fields are reset last, so each new
    ''' instance starts with an empty temporary password and the write-password flag off until
    ''' LoadFile reads it from a file.
    ''' </summary>
    Sub New(ByVal _Name As String, Optional ByVal ifSetContrName As Boolean = True)
        If ifSetContrName Then
            ContrConfigName = _Name
        End If
        ContrMonitorName = _Name
        SetInitvalue()
        Initial_CurvePoint()
        TempContrPassword = ""
        IFWriteContrPassword = False
    End Sub
    ''' <summary>
    ''' Rebuilds the whole tree from scratch, clearing it first so that calling it again after a
    ''' language change does not duplicate nodes. Each language branch adds the same keys in the
    ''' same order and differs only in the displayed Text. The English branch also shortens some
    ''' texts, e.g. the key "Event log and version" shows "Event log".
    ''' </summary>
    Public Overrides Sub LoadTree(ByRef TV As System.Windows.Forms.TreeView)
        TV.Nodes.Clear()
        Select Case Language
            Case CommonPrj.Common._Language.Chinese
                TV.Nodes.Add("PARAMETER", "参数配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure measurement", "测量配置")
                With TV.Nodes.Item("PARAMETER").Nodes.Item("Configure measurement").Nodes
                    .Add("Generator", "发电")
                    .Add("Load", "负载")
                    ' The mains measurement node, and the mains monitoring branch further down,
                    ' exist only when ContrConfigName equals this exact string. The comparison is
                    ' case-sensitive, so any other name gets a tree without mains nodes, and
                    ' TreeViewEvents never receives the mains keys.
                    If ContrConfigName = "easYgen-1400" Then
                        .Add("Mains", "市电")
                    End If
                    .Add("General measurement settings", "选项")
                End With
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure application", "应用配置")
                ' Each parent is looked up by key right after it is added, so every key must be
                ' unique among its siblings; Nodes.Item(key) returns the first node with that key.
                With TV.Nodes.Item("PARAMETER").Nodes.Item("Configure application")
                    .Nodes.Add("Configure inputs/outputs", "输入输出设置")
                    With .Nodes.Item("Configure inputs/outputs")
                        .Nodes.Add("Configure discrete inputs", "开关量输入口设置")
                        .Nodes.Add("Configure discrete outputs", "开关量输出口设置")
                        .Nodes.Add("Configure analog inputs", "模拟输入口设置")
                        With .Nodes.Item("Configure analog inputs")
                            .Nodes.Add("Temperature", "温度传感器")
                            .Nodes.Add("Pressure", "油压传感器")
                            .Nodes.Add("Analog input 1", "模拟输入口1")
                            .Nodes.Add("Analog input 2", "模拟输入口2")
                            .Nodes.Add("Displayed units", "显示选项")
                        End With
                        .Nodes.Add("Configure external outputs", "扩展输出口设置")
                        With .Nodes.Item("Configure external outputs").Nodes
                            .Add("Configure ext. 1 discrete LEDs", "扩展灯输出1设置")
                            .Add("Configure ext. 2 discrete LEDs", "扩展灯输出2设置")
                        End With
                    End With
                    .Nodes.Add("Configure engine", "发动机设置")
                    With .Nodes.Item("Configure engine")
                        .Nodes.Add("Engine options", "选项")
                        .Nodes.Add("Configure start/stop", "开停机设置")
                    End With
                    .Nodes.Add("Configure TEST run", "测试运行设置")
                    .Nodes.Add("Configure breakers", "开关设置")
                End With
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure monitoring", "监控配置")
                With TV.Nodes.Item("PARAMETER").Nodes.Item("Configure monitoring")
                    If ContrConfigName = "easYgen-1400" Then
                        .Nodes.Add("MainsMonitoring", "市电")
                        With .Nodes.Item("MainsMonitoring")
                            .Nodes.Add("General mains settings", "市电基本设置")
                            .Nodes.Add("MainsVoltage", "电压")
                        End With
                    End If
                    .Nodes.Add("GeneratorMonitoring", "发电")
                    With .Nodes.Item("GeneratorMonitoring")
                        .Nodes.Add("GeneratorVoltage", "电压")
                        .Nodes.Add("GeneratorFrequency", "频率")
                        .Nodes.Add("Generator current alarm", "负载电流设置") 'Generator current threshold
                        .Nodes.Add("Power", "功率")
                    End With
                    .Nodes.Add("Breakers", "开关")
                    .Nodes.Add("Engine", "发动机")
                    .Nodes.Add("Other monitoring", "其他设置")
                    With .Nodes.Item("Engine")
                        .Nodes.Add("speed", "转速设置")
                    End With
                    With .Nodes.Item("Other monitoring")
                        .Nodes.Add("Battery voltage", "电池电压设置")
                        .Nodes.Add("Charge alternator (D+)", "充电失败设置")
                    End With
                End With


                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure maintenance", "维护配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure counters", "累计配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure language / clock", "语言时间配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure system management", "系统管理配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure HMI", "用户自定义界面配置")

                ' STATUS MENU is added as the second root after PARAMETER, which keeps PARAMETER
                ' at index 0 for the expand and select at the end.
                TV.Nodes.Add("STATUS MENU", "模块监控")
                With TV.Nodes.Item("STATUS MENU")
                    .Nodes.Add("Generator status", "发动机组状态")
                    .Nodes.Add("Measured values", "数据显示")
                    .Nodes.Add("Ext. discrete LEDs", "扩展灯板")
                    .Nodes.Add("Event log and version", "历史记录")
                End With
            Case CommonPrj.Common._Language.Chinese_T
                TV.Nodes.Add("PARAMETER", "參數配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure measurement", "測量配置")
                With TV.Nodes.Item("PARAMETER").Nodes.Item("Configure measurement").Nodes
                    .Add("Generator", "發電")
                    .Add("Load", "負載")
                    If ContrConfigName = "easYgen-1400" Then
                        .Add("Mains", "市電")
                    End If
                    .Add("General measurement settings", "選項")
                End With
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure application", "應用配置")
                With TV.Nodes.Item("PARAMETER").Nodes.Item("Configure application")
                    .Nodes.Add("Configure inputs/outputs", "輸入輸出設置")
                    With .Nodes.Item("Configure inputs/outputs")
                        .Nodes.Add("Configure discrete inputs", "開關量輸入口設置")
                        .Nodes.Add("Configure discrete outputs", "開關量輸出口設置")
                        .Nodes.Add("Configure analog inputs", "模擬輸入口設置")
                        With .Nodes.Item("Configure analog inputs")
                            .Nodes.Add("Temperature", "溫度傳感器")
                            .Nodes.Add("Pressure", "油壓傳感器")
                            .Nodes.Add("Analog input 1", "模擬輸入口1")
                            .Nodes.Add("Analog input 2", "模擬輸入口2")
                            .Nodes.Add("Displayed units", "顯示選項")
                        End With
                        .Nodes.Add("Configure external outputs", "擴展輸出口設置")
                        With .Nodes.Item("Configure external outputs").Nodes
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
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure monitoring", "監控配置")
                With TV.Nodes.Item("PARAMETER").Nodes.Item("Configure monitoring")
                    If ContrConfigName = "easYgen-1400" Then
                        .Nodes.Add("MainsMonitoring", "市電")
                        With .Nodes.Item("MainsMonitoring")
                            .Nodes.Add("General mains settings", "市電基本設置")
                            .Nodes.Add("MainsVoltage", "電壓")
                        End With
                    End If
                    .Nodes.Add("GeneratorMonitoring", "發電")
                    With .Nodes.Item("GeneratorMonitoring")
                        .Nodes.Add("GeneratorVoltage", "電壓")
                        .Nodes.Add("GeneratorFrequency", "頻率")
                        .Nodes.Add("Generator current alarm", "負載電流設置") 'Generator current threshold
                        .Nodes.Add("Power", "功率")
                    End With
                    .Nodes.Add("Breakers", "開關")
                    .Nodes.Add("Engine", "發動機")
                    .Nodes.Add("Other monitoring", "其他設置")
                    With .Nodes.Item("Engine")
                        .Nodes.Add("speed", "轉速設置")
                    End With
                    With .Nodes.Item("Other monitoring")
                        .Nodes.Add("Battery voltage", "電池電壓設置")
                        .Nodes.Add("Charge alternator (D+)", "充電失敗設置")
                    End With
                End With


                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure maintenance", "維護配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure counters", "累計配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure language / clock", "語言時間配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure system management", "系統管理配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure HMI", "用戶自定義界面配置")

                TV.Nodes.Add("STATUS MENU", "模塊監控")
                With TV.Nodes.Item("STATUS MENU")
                    .Nodes.Add("Generator status", "發動機組狀態")
                    .Nodes.Add("Measured values", "數據顯示")
                    .Nodes.Add("Ext. discrete LEDs", "擴展燈板")
                    .Nodes.Add("Event log and version", "歷史記錄")
                End With
            Case Else
                TV.Nodes.Add("PARAMETER", "PARAMETER")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure measurement", "Configure measurement")
                With TV.Nodes.Item("PARAMETER").Nodes.Item("Configure measurement").Nodes
                    .Add("Generator", "Generator")
                    .Add("Load", "Load")
                    If ContrConfigName = "easYgen-1400" Then
                        .Add("Mains", "Mains")
                    End If
                    .Add("General measurement settings", "General measurement settings")
                End With
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure application", "Configure application")
                With TV.Nodes.Item("PARAMETER").Nodes.Item("Configure application")
                    .Nodes.Add("Configure inputs/outputs", "Configure inputs/outputs")
                    With .Nodes.Item("Configure inputs/outputs")
                        .Nodes.Add("Configure discrete inputs", "Configure discrete inputs")
                        .Nodes.Add("Configure discrete outputs", "Configure discrete outputs")
                        .Nodes.Add("Configure analog inputs", "Configure analog inputs")
                        With .Nodes.Item("Configure analog inputs")
                            .Nodes.Add("Temperature", "Temperature")
                            .Nodes.Add("Pressure", "Pressure")
                            .Nodes.Add("Analog input 1", "Analog input 1")
                            .Nodes.Add("Analog input 2", "Analog input 2")
                            .Nodes.Add("Displayed units", "Displayed units")
                        End With
                        .Nodes.Add("Configure external outputs", "Configure external outputs")
                        With .Nodes.Item("Configure external outputs").Nodes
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
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure monitoring", "Configure monitoring")
                With TV.Nodes.Item("PARAMETER").Nodes.Item("Configure monitoring")
                    If ContrConfigName = "easYgen-1400" Then
                        .Nodes.Add("MainsMonitoring", "Mains")
                        With .Nodes.Item("MainsMonitoring")
                            .Nodes.Add("General mains settings", "General mains settings")
                            .Nodes.Add("MainsVoltage", "Voltage")
                        End With
                    End If
                    .Nodes.Add("GeneratorMonitoring", "Generator")
                    With .Nodes.Item("GeneratorMonitoring")
                        .Nodes.Add("GeneratorVoltage", "Voltage")
                        .Nodes.Add("GeneratorFrequency", "Frequency")
                        .Nodes.Add("Generator current alarm", "Generator current alarm")  'Generator current threshold
                        .Nodes.Add("Power", "Power")
                    End With
                    .Nodes.Add("Breakers", "Breakers")
                    .Nodes.Add("Engine", "Engine")
                    .Nodes.Add("Other monitoring", "Other monitoring")
                    With .Nodes.Item("Engine")
                        .Nodes.Add("speed", "Speed")
                    End With
                    With .Nodes.Item("Other monitoring")
                        .Nodes.Add("Battery voltage", "Battery voltage")
                        .Nodes.Add("Charge alternator (D+)", "Charge alternator (D+)")
                    End With
                End With


                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure maintenance", "Configure maintenance")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure counters", "Configure counters")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure language / clock", "Configure language / clock")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure system management", "Configure system management")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure HMI", "Configure HMI")

                TV.Nodes.Add("STATUS MENU", "STATUS MENU")
                With TV.Nodes.Item("STATUS MENU")
                    .Nodes.Add("Generator status", "Generator status")
                    .Nodes.Add("Measured values", "Measured values")
                    .Nodes.Add("Ext. discrete LEDs", "Ext. discrete LEDs")
                    .Nodes.Add("Event log and version", "Event log")
                End With
        End Select

        ' Only the first root is expanded and selected, so the tree opens showing the parameter
        ' sections with the status menu collapsed.
        TV.Nodes.Item(0).Expand()
        TV.SelectedNode = TV.Nodes.Item(0)
    End Sub

    ''' <summary>
    ''' Maps the selected node's Name, the language-independent key, to a new page instance. Parent
    ''' nodes reuse the page of their first child, e.g. "Configure application" and "Configure
    ''' inputs/outputs" open the same page as "Configure discrete inputs".
    ''' </summary>
    Public Overrides Sub TreeViewEvents(ByVal e As System.Windows.Forms.TreeViewEventArgs)
        ' The previous page is closed before a new one replaces it, so pages opened here do not
        ' pile up; a key with no page leaves none open.
        If fr IsNot Nothing Then fr.Close()
        fr = Nothing
        ' str stays empty except for the voltage and frequency keys, where it carries the parent
        ' node's text as a title suffix that tells same-named pages apart.
        Dim str As String = ""
        Select Case e.Node.Name
            Case "PARAMETER", "Configure measurement"
                fr = New FrmWW_Generator    '此处造成需要在线修改的假象，发电
            Case "Generator"
                fr = New FrmWW_Generator    '此处造成需要在线修改的假象，发电
            Case "Load"
                fr = New FrmWW_Load    '此处造成需要在线修改的假象，负载

            Case "Mains"
                fr = New FrmWW_Mains    '此处造成需要在线修改的假象，市电
            Case "General measurement settings"
                fr = New FrmWW_General_measurement_settings    '此处造成需要在线修改的假象,general measurement

                'applications
            Case "Configure application", "Configure inputs/outputs", "Configure discrete inputs"
                fr = New FrmWW_Input    '开关量输入口
            Case "Configure discrete outputs"
                fr = New FrmWW_Output    '开关量输出口
            Case "Configure analog inputs", "Temperature"
                fr = New FrmWW_TemperatureSensor    '模拟量输入口(easygen-1200)//温度传感器
            Case "Pressure"
                fr = New FrmWW_PressureSensor    '模拟量输入口(easygen-1200)//油压传感器
            Case "Analog input 1"
                fr = New FrmWW_LevelSensor    '模拟量输入口(easygen-1200)//油位传感器
            Case "Analog input 2"
                fr = New FrmWW_Sensor_easYgenX400    '模拟量输入口(easygen-1200)//模拟量输入口2
            Case "Displayed units"
                fr = New FrmWW_Displayed_units    '模拟量输入口(easygen-1200)//显示选项
            Case "Configure external outputs", "Configure ext. 1 discrete LEDs"
                fr = New FrmWW_EXPLED1    '扩展灯板1
            Case "Configure ext. 2 discrete LEDs"
                fr = New FrmWW_EXPLED2    '扩展灯板2

            Case "Configure engine", "Engine options"
                fr = New FrmWW_Engine_options    '发动机配置
            Case "Configure start/stop"
                fr = New FrmWW_Configure_start_stop   '发动机配置start/stop
            Case "Configure TEST run"
                fr = New FrmWW_Configure_TEST_run   '测试运行配置
            Case "Configure breakers"
                fr = New FrmWW_Configure_breakers   '开关配置
                'monitoring
            Case "Configure monitoring", "MainsMonitoring", "General mains settings"
                fr = New FrmWW_General_mains_settings 'General mains settings
            Case "MainsVoltage"
                ' With English texts, "Voltage" under "Mains" gets the title "Voltage(mains)"
                ' after ToLower, while "Voltage" under "Generator" becomes "Voltage(generator)".
                ' Only the suffix is lower-cased, not the node text.
                str = "(" + e.Node.Parent.Text + ")"
                fr = New FrmWW_MainsVoltage    '市电电压
            Case "GeneratorMonitoring"
                ' The generator monitoring parent opens the voltage page without a suffix, so its
                ' title is just the parent's own text.
                fr = New FrmWW_GeneratorVoltage
            Case "GeneratorVoltage"
                str = "(" + e.Node.Parent.Text + ")"
                fr = New FrmWW_GeneratorVoltage    '发电电压
            Case "GeneratorFrequency"
                str = "(" + e.Node.Parent.Text + ")"
                fr = New FrmWW_GeneratorFrequency    '发电频率
            Case "Miscellaneous"
            Case "Generator current alarm"
                fr = New FrmWW_Generator_current_alarm()    'Generator current alarm
            Case "Power"
                fr = New FrmWW_Power()    '功率监控
            Case "Generator operating range"
            Case "Breakers"
                fr = New FrmWW_Breakers()    '开关monitoring
            Case "Loading speed"
            Case "Engine", "speed"
                fr = New FrmWW_Engine_Speed()    '发电速度
            Case "Start/stop"
            Case "Other monitoring", "Battery voltage"
                fr = New FrmWW_Battery_voltage()    '备用电压
            Case "Charge alternator (D+)"
                fr = New FrmWW_Charge_alternator()    '发动机电压

                'maintenance
            Case "Configure interfaces"
                fr = New FrmWW_Configure_interfaces()    '接口配置

            Case "Configure maintenance"
                fr = New FrmWW_Maintenance()    '维护配置
            Case "Configure counters"
                fr = New FrmWW_Configure_counters()
            Case "Configure language / clock"
                fr = New FrmWW_Configure_language_clock()
            Case "Configure system management"
                fr = New FrmWW_Configure_system_management()
            Case "Configure HMI"
                fr = New Frm_UserPage_X400()
                'status menu
            Case "STATUS MENU", "Generator status"
                fr = New FrmWW_GenStatus()    '起停配置
            Case "Measured values"
                fr = New FrmWW_Electric()    '测量值配置
            Case "Ext. discrete LEDs"
                fr = New FrmWW_EXPLED_Monitor()    '扩展灯板配置
            Case "Ext. analog inputs"
            Case "Ext. discrete inputs / outputs"
            Case "MiscellaneousMonitor"
            Case "Event log and version"
                fr = New FrmWW_Event()    '历史数据
            Case "Remote control"
            Case "Module calibrate", "Data calibrate"
                fr = New FrmWW_Calibrate_VoltCurrent()    '标定
        End Select
        ' When no page matched, the page closed above stays closed and TopLable keeps its previous
        ' text.
        If fr Is Nothing Then Exit Sub
        ' The window title and the top label get identical text: the node text plus the
        ' lower-cased suffix.
        fr.Text = e.Node.Text + str.ToLower
        TopLable.Text = e.Node.Text + str.ToLower
        fr.AutoScroll = True
        ' No AutoSize: under Mono a maximized MDI child that sizes itself to its content fights the
        ' maximized bounds without end; AutoScroll reaches what does not fit.
        ' Each page opens as a maximized MDI child without a control box, so its title bar offers
        ' no close or resize buttons.
        fr.MdiParent = Frm_MDI
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized
        fr.Show()

    End Sub

    ''' <summary>
    ''' Writes all seven groups as an indented XML document. A Controller root holds Info (software
    ''' version, controller name, password flag as 1 or 0) and Config. Config has one element per
    ''' group, named after that group, with one child per entry carrying the entry's IndataValue in
    ''' a Value attribute. Returns False without writing when the name is not a .wsct file.
    ''' </summary>
    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean
        Dim tempint As Integer = 0
        SaveFile = False
        ' The extension test needs at least five characters; Mid then takes the last five. For
        ' "a.WSCT" (length 6), Mid(s, 2, 5) gives ".WSCT", which LCase turns into ".wsct", so the
        ' name is accepted.
        If Len(FileName) < 5 Then Exit Function
        If LCase(Mid(FileName, Len(FileName) - 4, 5)) <> ".wsct" Then Exit Function

        ' ReadValueFlag is cleared before the Enabled toggle on fr. LoadFile sets the flag True
        ' before the same toggle, so the toggle sees a different flag value in the two methods.
        ReadValueFlag = False
        fr.Enabled = False
        fr.Enabled = True
        Dim xmlset As New Xml.XmlWriterSettings()
        xmlset.Indent = True
        ' XmlWriter.Create creates or overwrites the file. If a write throws, the Using block
        ' still disposes the writer, the exception passes to the caller, and SaveFile is never set
        ' True.
        Using xmlwrite As Xml.XmlWriter = Xml.XmlWriter.Create(FileName, xmlset) '创建文档

            xmlwrite.WriteStartElement("Controller")  '创建根节点

            xmlwrite.WriteStartElement("Info")
            xmlwrite.WriteElementString("Version", Soft_Version)
            xmlwrite.WriteElementString("ConName", ContrConfigName)
            ' IIf returns an Object whose text, 1 or 0, becomes the element content; LoadFile
            ' reads it back by comparing Val of that text with 1.
            xmlwrite.WriteElementString("IFWriteContrPassword", IIf(IFWriteContrPassword, 1, 0))
            xmlwrite.WriteEndElement()

            xmlwrite.WriteStartElement("Config")

            xmlwrite.WriteStartElement(BigConfig_1000.Name)  'BigConfig_1000
            ' The counter restarts for every group, so each group's children are named N0001,
            ' N0002, ... in ConfigList order, with Format padding to four digits (entry 12 becomes
            ' N0012). LoadBigConfig ignores these names and matches children by position only.
            tempint = 0
            For Each CG As Config In BigConfig_1000.ConfigList
                tempint += 1
                xmlwrite.WriteStartElement("N" + Format(tempint, "0000"))
                xmlwrite.WriteAttributeString("Value", CG.IndataValue)  '创建Value属性节点
                xmlwrite.WriteEndElement()
            Next
            xmlwrite.WriteEndElement()

            xmlwrite.WriteStartElement(BigConfig_1106.Name)
            tempint = 0
            For Each CG As Config In BigConfig_1106.ConfigList
                tempint += 1
                xmlwrite.WriteStartElement("N" + Format(tempint, "0000"))
                xmlwrite.WriteAttributeString("Value", CG.IndataValue)  '创建Value属性节点
                xmlwrite.WriteEndElement()
            Next
            xmlwrite.WriteEndElement()

            xmlwrite.WriteStartElement(BigConfig_2000.Name)  'BigConfig_2000
            tempint = 0
            For Each CG As Config In BigConfig_2000.ConfigList
                tempint += 1
                xmlwrite.WriteStartElement("N" + Format(tempint, "0000"))
                xmlwrite.WriteAttributeString("Value", CG.IndataValue)  '创建Value属性节点
                xmlwrite.WriteEndElement()
            Next
            xmlwrite.WriteEndElement()

            xmlwrite.WriteStartElement(BigConfig_3000.Name)  'BigConfig_3000
            tempint = 0
            For Each CG As Config In BigConfig_3000.ConfigList
                tempint += 1
                xmlwrite.WriteStartElement("N" + Format(tempint, "0000"))
                xmlwrite.WriteAttributeString("Value", CG.IndataValue)  '创建Value属性节点
                xmlwrite.WriteEndElement()
            Next
            xmlwrite.WriteEndElement()

            xmlwrite.WriteStartElement(BigConfig_4000.Name)  'BigConfig_4000
            tempint = 0
            For Each CG As Config In BigConfig_4000.ConfigList
                tempint += 1
                xmlwrite.WriteStartElement("N" + Format(tempint, "0000"))
                xmlwrite.WriteAttributeString("Value", CG.IndataValue)  '创建Value属性节点
                xmlwrite.WriteEndElement()
            Next
            xmlwrite.WriteEndElement()

            xmlwrite.WriteStartElement(BigConfig_4100.Name)  'BigConfig_4100
            tempint = 0
            For Each CG As Config In BigConfig_4100.ConfigList
                tempint += 1
                xmlwrite.WriteStartElement("N" + Format(tempint, "0000"))
                xmlwrite.WriteAttributeString("Value", CG.IndataValue)  '创建Value属性节点
                xmlwrite.WriteEndElement()
            Next
            xmlwrite.WriteEndElement()

            xmlwrite.WriteStartElement(BigConfig_5000.Name)  'BigConfig_5000
            tempint = 0
            For Each CG As Config In BigConfig_5000.ConfigList
                tempint += 1
                xmlwrite.WriteStartElement("N" + Format(tempint, "0000"))
                xmlwrite.WriteAttributeString("Value", CG.IndataValue)  '创建Value属性节点
                xmlwrite.WriteEndElement()
            Next
            xmlwrite.WriteEndElement()

            '结束config节点
            xmlwrite.WriteEndElement()
            '结束根节点controller
            xmlwrite.WriteEndElement()
            ' SaveFile becomes True only after the last element is closed and the writer flushed;
            ' End Using then closes the file.
            xmlwrite.Flush()
            SaveFile = True
        End Using

    End Function
    ''' <summary>
    ''' Reads a .wsct XML file back into the groups; any exception returns False and is discarded.
    ''' The password flag element is required: without it SelectSingleNode returns Nothing, reading
    ''' InnerText throws, and no group is touched. Groups then load in a fixed order, so a failure
    ''' partway leaves the earlier groups already overwritten.
    ''' </summary>
    Public Overrides Function LoadFile(ByVal FileName As String) As Boolean
        Dim xmlDoc As Xml.XmlDocument = New Xml.XmlDocument()
        Try
            ' With no resolver, external resources such as DTDs referenced by the file are not
            ' fetched while loading.
            xmlDoc.XmlResolver = Nothing
            xmlDoc.Load(FileName)

            Dim xmlnode As Xml.XmlNode
            xmlnode = xmlDoc.SelectSingleNode("//IFWriteContrPassword")
            ' Val reads the leading number, so "1" or "1.0" sets the flag, while any other text,
            ' including an empty one, clears it.
            IFWriteContrPassword = IIf(Val(xmlnode.InnerText) = 1, True, False)

            LoadBigConfig(BigConfig_1000, xmlDoc)
            LoadBigConfig(BigConfig_1106, xmlDoc)
            LoadBigConfig(BigConfig_2000, xmlDoc)
            LoadBigConfig(BigConfig_3000, xmlDoc)
            LoadBigConfig(BigConfig_4000, xmlDoc)
            LoadBigConfig(BigConfig_4100, xmlDoc)
            LoadBigConfig(BigConfig_5000, xmlDoc)
            ' The flag and the Enabled toggle run only after every group has loaded; an earlier
            ' exception skips both.
            ReadValueFlag = True
            fr.Enabled = False
            fr.Enabled = True
            Return True
        Catch ex As Exception
            Return False
        Finally
            xmlDoc = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Finds the first element anywhere in the document whose name equals the group's Name and
    ''' assigns its children to ConfigList by position: first child to entry 0, second to entry 1,
    ''' and so on. A missing group element leaves that group unchanged. Val gives 0 for non-numeric
    ''' text, and a child without a Value attribute makes Attributes("Value") Nothing and throws.
    ''' </summary>
    Private Sub LoadBigConfig(ByRef BigCon As BigConfig, ByVal xmlDoc As Xml.XmlDocument)
        Dim tempint As Integer = 0
        Dim xmlnode As Xml.XmlNode = xmlDoc.SelectSingleNode("//" + BigCon.Name)
        If xmlnode Is Nothing Then Exit Sub
        For Each node As Xml.XmlNode In xmlnode.ChildNodes
            BigCon.ConfigList.Item(tempint).IndataValue = Val(node.Attributes("Value").Value)
            tempint += 1
        Next
    End Sub

    ''' <summary>
    ''' The base cycle always runs first and Main_BigCycle second within each call.
    ''' </summary>
    Public Overrides Sub Main_Cycle()
        MyBase.Main_Cycle()
        Main_BigCycle()
    End Sub

    ''' <summary>
    ''' Parses a fixed-width text configuration in tempStr into the first two groups, then saves
    ''' everything next to Filename under the first free numbered .wsct name. The other five groups
    ''' are not touched here and are saved with their current values. Returns False when any step
    ''' throws or when SaveFile returns False.
    ''' </summary>
    Public Overrides Function ConvertConfigFile(ByVal Filename As String, ByVal tempStr As String) As Boolean
        Dim intCounter As Integer
        Dim str As String
        Try
            For intCounter = 0 To BigConfig_1000.ConfigList.Count - 1
                ' Each entry is a 5-character field. Mid is 1-based, so entry i starts at
                ' character i*5+11: entry 0 reads characters 11–15 and entry 1 reads 16–20. A
                ' field past the end of tempStr comes back empty, and Val turns it into 0.
                BigConfig_1000.ConfigList(intCounter).IndataValue = Val(Mid(tempStr, intCounter * 5 + 11, 5))
                ' Entry 20 (characters 111–115) is multiplied by 10 after parsing, so a field
                ' reading "   12" is stored as 120.
                If intCounter = 20 Then BigConfig_1000.ConfigList(intCounter).IndataValue = BigConfig_1000.ConfigList(intCounter).IndataValue * 10
            Next
            For intCounter = 0 To BigConfig_1106.ConfigList.Count - 1
                ' BigConfig_1106 continues the same layout from field index 106 onward, so its
                ' entry 0 reads characters 541–545, since (0+106)*5+11 = 541.
                BigConfig_1106.ConfigList(intCounter).IndataValue = Val(Mid(tempStr, (intCounter + 106) * 5 + 11, 5))
            Next
            ' Removes the last four characters of Filename, e.g. "cfg.txt" becomes "cfg". A name
            ' shorter than four characters makes Mid throw, which the Catch turns into False.
            str = Mid(Filename, 1, Filename.Length - 4)
            ' Looks for the first of cfg_1.wsct to cfg_30.wsct that does not exist. If all thirty
            ' exist, the loop ends with intCounter = 31, so cfg_31.wsct is written, replacing it
            ' if present.
            For intCounter = 1 To 30
                If IO.File.Exists(str + "_" + CStr(intCounter) + ".wsct") = False Then Exit For
            Next

            ' The built name always ends in .wsct, so SaveFile's extension check passes here.
            If SaveFile(str + "_" + CStr(intCounter) + ".wsct") = True Then
                ConvertConfigFile = True
            Else

                ConvertConfigFile = False
            End If
        Catch ex As Exception
            ConvertConfigFile = False
        End Try

    End Function
#Region "打印配置"
    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below attach BeginPrint, PrintPage and EndPrint
    ''' to this one document, which PrintConfig reuses for every preview.
    ''' </summary>
    WithEvents PrintDoc As New Printing.PrintDocument '当前打印文档
    Private PrintPreDialog As New PrintPreviewDialog '打印预览对话框
    ''' <summary>
    ''' PageNum and CurPrintID carry progress from one PrintPage call to the next, with CurPrintID
    ''' as the next PrintStrList index to draw. BeginPrint resets both, so every preview render or
    ''' real print restarts at page 1 and the first line.
    ''' </summary>
    Private PageNum As Integer '打印页面数目
    Private font_Title, font_PageNum, font_Content, font_LittleTitle As Font
    Private CurPrintID As Integer    '待打印数组的索引，当前打印的项目


    ''' <summary>
    ''' Fills PrintStrList, picks Arial for English and a Chinese font for every other language, and
    ''' shows the preview maximized. InitPrintStr runs before ReadValueFlag is cleared and the
    ''' Enabled toggle, and SetPrintStr only after them. ShowDialog blocks until the preview closes;
    ''' printing from the preview runs the same handlers again.
    ''' </summary>
    Public Overrides Sub PrintConfig()
        InitPrintStr()
        ReadValueFlag = False
        fr.Enabled = False
        fr.Enabled = True
        If Language = CommonPrj.Common._Language.English Then
            font_Title = New Font("Arial", 20)
            font_PageNum = New Font("Arial", 10)
            font_LittleTitle = New Font("Arial", 12, FontStyle.Bold)
            font_Content = New Font("Arial", 11)
        Else
            font_Title = New Font("宋体", 20)
            font_PageNum = New Font("宋体", 10)
            font_LittleTitle = New Font("宋体", 12, FontStyle.Bold)
            font_Content = New Font("宋体", 11)
        End If
        '初始化变量
        CurPrintID = 0
        PageNum = 0
        SetPrintStr()

        PrintPreDialog.Document = PrintDoc
        PrintPreDialog.PrintPreviewControl.StartPage = 0
        PrintPreDialog.WindowState = FormWindowState.Maximized
        PrintPreDialog.ShowDialog()
    End Sub
    Private Sub PrintDoc_BeginPrint(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintEventArgs) Handles PrintDoc.BeginPrint
        PageNum = 0
        CurPrintID = 0
    End Sub
    ''' <summary>
    ''' Draws one page. The controller name is centered as a title at y = 7, e.g. a page 850 wide
    ''' and a title 250 wide put it at x = 300, and the page number is drawn near the top right.
    ''' PrintStrList entries then follow one per line from CurPrintID until the page is full or the
    ''' list runs out.
    ''' </summary>
    Private Sub PrintDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDoc.PrintPage
        Dim CurrentLineOfPage, MaxLineOfPage As Integer    '当前行，最大行
        Dim X, Y As Single    'x，y坐标
        Dim LineY As Single = 0    '当前行的y坐标
        Dim tempStr As String    '临时字符串
        CurrentLineOfPage = 0
        ' Content starts 50 units above and left of the margin corner, so margins at (100, 100)
        ' put the first line at (50, 50).
        X = e.MarginBounds.Left - 50
        Y = e.MarginBounds.Top - 50

        ' This is the number of lines that fit below Y, minus one. For example, a printable height
        ' of 1100, a top margin of 100 (so Y is 50) and a line height of 18 give CInt(1050 / 18) -
        ' 1 = 57 lines. Where the printable area is empty (Mono), the page ends at its bottom margin.
        Dim PageHeight As Single = e.PageSettings.PrintableArea.Height
        If PageHeight <= 0 Then PageHeight = e.MarginBounds.Bottom
        MaxLineOfPage = CInt((PageHeight - Y) / font_Content.GetHeight(e.Graphics)) - 1
        '初始化变量

        PageNum += 1 : tempStr = "Page:" + CStr(PageNum)
        '写标题
        e.Graphics.DrawString(ContrConfigName, font_Title, System.Drawing.Brushes.Black, ((e.PageBounds.Width - TextRenderer.MeasureText(ContrConfigName, font_Title).Width) / 2), 7, New StringFormat)
        '写页码
        e.Graphics.DrawString(tempStr, font_PageNum, System.Drawing.Brushes.Black, e.PageBounds.Width - TextRenderer.MeasureText(ContrConfigName, font_PageNum).Width - 5, 20, New StringFormat)
        ' Lines starting with "[" are drawn in the bold heading font and all others in the content
        ' font. Both advance by the content font's height, so headings keep the same line spacing.
        Do While CurrentLineOfPage < MaxLineOfPage
            If CurPrintID > PrintStrList.Count - 1 Then Exit Do
            LineY = Y + CurrentLineOfPage * font_Content.GetHeight(e.Graphics)
            '画标题
            If PrintStrList(CurPrintID).StartsWith("[") Then
                e.Graphics.DrawString(PrintStrList(CurPrintID), font_LittleTitle, System.Drawing.Brushes.Black, X, LineY, New StringFormat)
            Else
                e.Graphics.DrawString(PrintStrList(CurPrintID), font_Content, System.Drawing.Brushes.Black, X, LineY, New StringFormat)
            End If
            CurrentLineOfPage += 1 : CurPrintID += 1
        Loop

        ' True makes the print engine call PrintPage again. With 120 entries and 57 lines per page
        ' this yields pages of 57, 57 and 6 lines.
        If CurPrintID > PrintStrList.Count - 1 Then
            e.HasMorePages = False    '已打印结束
        Else
            e.HasMorePages = True    '继续打印
        End If
    End Sub
    ''' <summary>
    ''' The completion message appears only for a real, uncancelled print to a printer, so rendering
    ''' the preview shows nothing.
    ''' </summary>
    Private Sub PrintDoc_EndPrint(ByVal sender As Object, ByVal ev As System.Drawing.Printing.PrintEventArgs) Handles PrintDoc.EndPrint
        If ev.PrintAction = Printing.PrintAction.PrintToPrinter AndAlso ev.Cancel = False Then
            MsgBox(Info(ParaSet_X400.info_Text.打印完毕), MsgBoxStyle.Information, Info(ParaSet_X400.info_Text.提示))
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Writes the lines that PrintConfig prints to a user-chosen text file: ContrConfigName first,
    ''' then every PrintStrList entry. Cancelling the dialog writes nothing. Any exception,
    ''' including one when opening the file, shows the error message instead of the success one.
    ''' </summary>
    Public Overrides Sub ExportConfig()
        Try
            Dim strFilePath As String
            Dim saveFileDialog1 As New SaveFileDialog()

            ' Both Chinese variants get the same filter text; every other language gets the
            ' English filter.
            If Language = CommonPrj.Common._Language.Chinese Then
                saveFileDialog1.Filter = "文本文件(.txt)|*.txt"
            ElseIf Language = CommonPrj.Common._Language.Chinese_T Then
                saveFileDialog1.Filter = "文本文件(.txt)|*.txt"
            Else
                saveFileDialog1.Filter = "File(.txt)|*.txt"
            End If

            If saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            strFilePath = saveFileDialog1.FileName

            Call InitPrintStr()
            Call SetPrintStr()
            ' Append is False, so an existing file is replaced. The success message is shown
            ' inside the Using block, before End Using closes the file.
            Using myStream As IO.StreamWriter = New IO.StreamWriter(strFilePath, False)
                myStream.WriteLine(ContrConfigName)
                For Each tempstr As String In PrintStrList
                    myStream.WriteLine(tempstr)
                Next
                MsgBox(Info(ParaSet_X400.info_Text.文件保存成功), MsgBoxStyle.Exclamation, Info(ParaSet_X400.info_Text.保存))
            End Using
        Catch ex As Exception
            Call MsgBox(Info(ParaSet_X400.info_Text.错误), MsgBoxStyle.Exclamation, Info(ParaSet_X400.info_Text.保存))
        End Try
    End Sub

End Class
