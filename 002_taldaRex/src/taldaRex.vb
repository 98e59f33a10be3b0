' Specializes Common for one controller. It builds a localized navigation tree, opens one
' maximized MDI page for the selected node, and saves or loads six register blocks as an indented
' XML .wsct file. LoadTree gives every node a fixed key, and TreeViewEvents matches on that key;
' only the visible text changes with Language. SaveFile writes each block's IndataValue values in
' list order, and LoadFile hands each block to LoadBigConfig, which reads them back by position.
' Save and load both touch the page held in fr, so a page has to be opened from the tree before
' either is called. ConvertConfigFile fills two blocks from fixed-width text and then reuses
' SaveFile.
Imports System.IO
Imports System.Xml
Imports CommonPrj

Public Class taldaRex
    Inherits Common

    ''' <summary>
    ''' With ifSetContrName False, ContrConfigName keeps whatever value it already had and only
    ''' ContrMonitorName takes _Name. LoadTree compares ContrConfigName, so this argument decides
    ''' whether the mains nodes appear.
    ''' </summary>
    Public Sub New(ByVal _Name As String, Optional ByVal ifSetContrName As Boolean = True)
        If ifSetContrName Then
            ContrConfigName = _Name
        End If
        ContrMonitorName = _Name

        ' The two setup calls run before the password fields below are reset, so anything they
        ' leave in TempContrPassword or the write flag is overwritten.
        Call SetInitvalue()
        Call Initial_CurvePoint()

        ' Each new instance starts with an empty TempContrPassword and IFWriteContrPassword off on
        ' Define_X600.
        Define_X600.TempContrPassword = ""
        Define_X600.IFWriteContrPassword = False

    End Sub


    ''' <summary>
    ''' Rebuilds the tree from scratch in one of three languages. Node keys, the first Add argument,
    ''' are identical in every branch and only the display text differs. That is why TreeViewEvents
    ''' can switch on e.Node.Name without knowing the language. The nested With blocks fetch
    ''' children by key, so a key must be unique among its siblings for Item to return the node just
    ''' added.
    ''' </summary>
    Public Overrides Sub LoadTree(ByRef TV As TreeView)
        TV.Nodes.Clear()
        ' Chinese and Taiwan get simplified and traditional texts; every other Language value
        ' falls to the English texts in Case Else.
        Select Case Language
            Case _Language.Chinese
                TV.Nodes.Add("PARAMETER", "参数配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure measurement", "测量配置")
                With TV.Nodes.Item("PARAMETER").Nodes.Item("Configure measurement").Nodes
                    .Add("Generator", "发电")
                    .Add("Load", "负载")
                    ' The mains measurement node is added only when ContrConfigName equals this
                    ' one name. The same test guards the mains monitoring group below, so both
                    ' appear or neither does, in every branch.
                    If (ContrConfigName = "easYgen-1600") Then
                        .Add("Mains", "市电")
                    End If
                    .Add("General measurement settings", "选项")
                End With
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure application", "应用配置")
                With TV.Nodes.Item("PARAMETER").Nodes.Item("Configure application")
                    .Nodes.Add("Configure inputs/outputs", "输入输出设置")
                    With .Nodes.Item("Configure inputs/outputs")
                        .Nodes.Add("Configure discrete inputs", "开关量输入口设置")
                        .Nodes.Add("Configure discrete outputs", "开关量输出口设置")
                        .Nodes.Add("Configure analog inputs", "模拟输入口设置")
                        With .Nodes.Item("Configure analog inputs")
                            .Nodes.Add("Temperature", "温度传感器")
                            .Nodes.Add("Pressure", "油压传感器")
                            .Nodes.Add("Fuel level", "燃油位传感器")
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
                    If (ContrConfigName = "easYgen-1600") Then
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
                        .Nodes.Add("Generator current alarm", "负载电流设置")
                        .Nodes.Add("Power", "功率")
                    End With
                    .Nodes.Add("Breakers", "开关")
                    .Nodes.Add("Engine", "发动机")
                    .Nodes.Add("Other monitoring", "其他设置")
                    ' Engine gets its child after Other monitoring has been added. Item looks up
                    ' by key, so this order does not change where speed lands, and the siblings
                    ' keep the order they were added: Breakers, Engine, Other monitoring.
                    With .Nodes.Item("Engine")
                        .Nodes.Add("speed", "转速设置")
                    End With
                    With .Nodes.Item("Other monitoring")
                        .Nodes.Add("Battery voltage", "电池电压设置")
                        .Nodes.Add("Charge alternator (D+)", "充电失败设置")
                    End With
                End With
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure interfaces", "接口配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure maintenance", "维护配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure counters", "累计配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure language / clock", "语言时间配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure system management", "系统管理配置")

                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure HMI", "用户自定义界面配置")

                TV.Nodes.Add("STATUS MENU", "模块监控")
                With TV.Nodes.Item("STATUS MENU")
                    .Nodes.Add("Generator status", "发动机组状态")
                    .Nodes.Add("Measured values", "数据显示")
                    .Nodes.Add("Ext. discrete LEDs", "扩展灯板")
                    .Nodes.Add("Event log and version", "历史记录")
                End With
            ' Same keys and nesting as the Chinese branch, with traditional-character texts. A
            ' change to the tree has to be made in all three branches to keep the languages
            ' matching.
            Case _Language.Taiwan
                TV.Nodes.Add("PARAMETER", "參數配置")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure measurement", "測量配置")
                With TV.Nodes.Item("PARAMETER").Nodes.Item("Configure measurement").Nodes
                    .Add("Generator", "發電")
                    .Add("Load", "負載")
                    If (ContrConfigName = "easYgen-1600") Then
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
                            .Nodes.Add("Fuel level", "燃油位傳感器")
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
                    If (ContrConfigName = "easYgen-1600") Then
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
                        .Nodes.Add("Generator current alarm", "負載電流設置")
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
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure interfaces", "接口配置")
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
                ' In English most texts equal their keys, but some differ. MainsMonitoring shows
                ' Mains, GeneratorMonitoring shows Generator, both voltage nodes show Voltage,
                ' GeneratorFrequency shows Frequency, speed shows Speed, and the event log node
                ' shows Event log.
                TV.Nodes.Add("PARAMETER", "PARAMETER")
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure measurement", "Configure measurement")
                With TV.Nodes.Item("PARAMETER").Nodes.Item("Configure measurement").Nodes
                    .Add("Generator", "Generator")
                    .Add("Load", "Load")
                    If (ContrConfigName = "easYgen-1600") Then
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
                            .Nodes.Add("Fuel level", "Fuel level")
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
                    If (ContrConfigName = "easYgen-1600") Then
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
                        .Nodes.Add("Generator current alarm", "Generator current alarm")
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
                TV.Nodes.Item("PARAMETER").Nodes.Add("Configure interfaces", "Configure interfaces")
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

        ' Opens the first root, PARAMETER, and makes it the selection. Any handler that reacts to
        ' the new selection sees the PARAMETER key, which TreeViewEvents maps to the generator
        ' measurement page.
        TV.Nodes.Item(0).Expand()
        TV.SelectedNode = TV.Nodes.Item(0)

    End Sub

    ''' <summary>
    ''' Maps the selected node's key to a new page and shows it. Group nodes share a Case with their
    ''' first child, so selecting a group opens the same page as its first entry. For example,
    ''' Configure application, Configure inputs/outputs and Configure discrete inputs all open
    ''' FrmWW_Input.
    ''' </summary>
    Public Overrides Sub TreeViewEvents(ByVal e As TreeViewEventArgs)
        ' The previous page is closed before the next one is built, so at most one page held in fr
        ' is open at a time; a key with no page leaves none open.
        If Not (fr Is Nothing) Then
            fr.Close()
            fr = Nothing
        End If

        ' Holds a suffix for nodes whose text is shared with other nodes; for the rest it stays
        ' empty and the title is just the node text.
        Dim tempstring As String = ""
        Select Case (e.Node.Name)

            Case "PARAMETER", "Configure measurement", "Generator" 'Generator
                fr = New FrmWW_Generator
            Case "Load"  'Load
                fr = New FrmWW_Load
            Case "Mains"  'Mains
                fr = New FrmWW_Mains
            Case "General measurement settings"  'General measurement settings
                fr = New FrmWW_General_measurement_settings
            Case "Configure application", "Configure inputs/outputs", "Configure discrete inputs"  'Configure discrete inputs
                fr = New FrmWW_Input
            Case "Configure discrete outputs" 'Configure discrete outputs
                fr = New FrmWW_Output
                'Configure analog inputs
            Case "Configure analog inputs", "Temperature"  'Temperature
                fr = New FrmWW_TemperatureSensor
            Case "Pressure" 'Pressure
                fr = New FrmWW_PressureSensor
            Case "Fuel level" 'Fuel level
                fr = New FrmWW_LevelSensor
            Case "Displayed units"  'Displayed units
                fr = New FrmWW_Displayed_units
                'Configure external outputs
            Case "Configure external outputs", "Configure ext. 1 discrete LEDs"  'Configure ext. 1 discrete LEDs
                fr = New FrmWW_EXPLED1
            Case "Configure ext. 2 discrete LEDs"  'Configure ext. 2 discrete LEDs
                fr = New FrmWW_EXPLED2
                'Configure engine
            Case "Configure engine", "Engine options"  'Engine options
                fr = New FrmWW_Engine_options
            Case "Configure start/stop"  'Configure start/stop
                fr = New FrmWW_Configure_start_stop
            Case "Configure TEST run"  'Configure TEST run
                fr = New FrmWW_Configure_TEST_run
            Case "Configure breakers"  'Configure breakers
                fr = New FrmWW_Configure_breakers
            Case "Configure monitoring", "MainsMonitoring", "General mains settings"  'General mains settings
                fr = New FrmWW_General_mains_settings
            Case "MainsVoltage"  'MainsVoltage
                ' The two Voltage nodes share a text, so the parent's text is appended. In
                ' English, Voltage under Mains gives tempstring (Mains), which the title
                ' lowercases to Voltage(mains); the generator one becomes Voltage(generator).
                tempstring = "(" + e.Node.Parent.Text + ")"
                fr = New FrmWW_MainsVoltage
            ' Selecting the generator group opens the same voltage page as its first child but
            ' without the parent suffix, so the title is only the group text, such as Generator in
            ' English.
            Case "GeneratorMonitoring"  'GeneratorVoltage
                fr = New FrmWW_GeneratorVoltage
            Case "GeneratorVoltage"  'GeneratorVoltage
                tempstring = "(" + e.Node.Parent.Text + ")"
                fr = New FrmWW_GeneratorVoltage
            Case "GeneratorFrequency"  'GeneratorFrequency
                tempstring = "(" + e.Node.Parent.Text + ")"
                fr = New FrmWW_GeneratorFrequency
            Case "Miscellaneous"  'Miscellaneous
            Case "Generator current alarm"  'Generator current alarm
                fr = New FrmWW_Generator_current_alarm
            Case "Power"  'Power
                fr = New FrmWW_Power
            Case "Generator operating range"  'Generator operating range
            Case "Breakers"  'Breakers
                fr = New FrmWW_Breakers
            Case "Loading speed"  'Loading speed
            Case "Engine", "speed"  'Engine speed
                fr = New FrmWW_Engine_Speed
            Case "Start/stop"  'Start/stop
            Case "Other monitoring", "Battery voltage"  'Battery voltage
                fr = New FrmWW_Battery_voltage
            Case "Charge alternator (D+)"  'Charge alternator (D+)
                fr = New FrmWW_Charge_alternator
            Case "Configure interfaces"  'Configure interfaces
                fr = New FrmWW_Configure_interfaces
            Case "Configure maintenance"  'Configure maintenance
                fr = New FrmWW_Maintenance
            Case "Configure counters"  'Configure counters
                fr = New FrmWW_Configure_counters
            Case "Configure language / clock"
                fr = New FrmWW_Configure_language_clock
            Case "Configure system management"
                fr = New FrmWW_Configure_system_management

            Case "Configure HMI"
                fr = New Frm_UserPage_HGM6100N

            Case "STATUS MENU", "Generator status"  'STATUS MENU
                fr = New FrmWW_GenStatus
            Case "Measured values"  'Measured values
                fr = New FrmWW_Electric
            Case "Ext. discrete LEDs"  'Ext. discrete LEDs
                fr = New FrmWW_EXPLED_Monitor
            Case "Ext. analog inputs"
            Case "Ext. discrete inputs / outputs"
            Case "MiscellaneousMonitor"
            Case "Event log and version"  'Event log
                fr = New FrmWW_Event
            Case "Remote control"
            Case "Module calibrate", "Data calibrate"  'Data calibrate
                fr = New FrmWW_Calibrate_VoltCurrent
        End Select

        ' Reached when the key matched no Case, or a Case with no statement. The previous page is
        ' already closed, so nothing is shown and fr stays Nothing until another node opens a
        ' page.
        If (fr Is Nothing) Then
            Exit Sub
        End If

        ' Only the suffix is lowercased; the node text keeps its case. The page title and TopLable
        ' always show the same string.
        fr.Text = e.Node.Text + tempstring.ToLower
        TopLable.Text = e.Node.Text + tempstring.ToLower


        fr.AutoScroll = True

        ' Every page goes into the same MDI parent. It has no control box, so there are no close
        ' or resize buttons on it, and it is maximized to fill the parent.
        fr.MdiParent = Frm_MDI
        fr.ControlBox = False
        fr.WindowState = FormWindowState.Maximized

        fr.Show()
    End Sub

    ''' <summary>
    ''' Returns False without writing unless the name has at least five characters and ends in .wsct
    ''' in any letter case. For cfg_1.WSCT (length 10), Mid from 6 for 5 gives .WSCT, LCase makes it
    ''' .wsct, and the save proceeds. The length test comes first because Mid with a start below 1
    ''' throws. Errors from the XML writer are not caught here and reach the caller.
    ''' </summary>
    Public Overrides Function SaveFile(ByVal FileName As String) As Boolean
        Dim index As Integer = 0
        SaveFile = False
        If (Len(FileName) < 5) Then
            Exit Function
        End If
        If (LCase(Mid(FileName, Len(FileName) - 4, 5)) <> ".wsct") Then Exit Function

        ReadValueFlag = False
        ' Setting Enabled off and back on raises the page's EnabledChanged twice and leaves it
        ' enabled. ReadValueFlag is set just before, False here and True in LoadFile, so the page
        ' sees the matching flag. fr is used without a check, so a page must be open. A converted
        ' file keeps its own values: the open page is not of it.
        If Not Converting Then
            fr.Enabled = False
            fr.Enabled = True
        End If

        ' Indented output puts one element per line; LoadFile reads through XmlDocument and does
        ' not depend on this layout.
        Dim MySettings As New XmlWriterSettings

        MySettings.Indent = True
        ' XmlWriter.Create creates or overwrites the file. The Using block closes it even when a
        ' write throws, which can leave a partly written file behind.
        Using MyWriter As XmlWriter = XmlWriter.Create(FileName, MySettings)
            With MyWriter
                ' Controller holds Info first, with the software version, the config name and the
                ' password write flag. Config follows, with one element per block named by the
                ' block's Name, each holding one N element per entry.
                .WriteStartElement("Controller")

                .WriteStartElement("Info")
                .WriteElementString("Version", Common.Soft_Version)
                .WriteElementString("ConName", ContrConfigName)
                ' The flag is stored as 1 or 0; LoadFile treats only a value of 1 as True.
                .WriteElementString("IFWriteContrPassword", IIf(IFWriteContrPassword, 1, 0))
                .WriteEndElement()

                .WriteStartElement("Config")

                ' The element name comes from BigConfig_1000.Name, and LoadBigConfig finds it
                ' again by that name anywhere in the document. Each block's Name therefore has to
                ' be a valid XML name and differ from the other blocks and from the Info elements.
                MyWriter.WriteStartElement(BigConfig_1000.Name)
                index = 0
                For Each tempconfigLst As Config In BigConfig_1000.ConfigList
                    index = index + 1
                    ' Entry names run N0001, N0002 and so on from 1: the 12th is N0012 and a
                    ' 10000th would be N10000. They only label the entries, because loading goes
                    ' by position and not by these numbers.
                    MyWriter.WriteStartElement("N" + Format(index, "0000"))
                    ' The value goes out as decimal text. LoadBigConfig converts it back with
                    ' CUShort, so a value above 65535 saves but makes that load fail.
                    MyWriter.WriteAttributeString("Value", CUInt(tempconfigLst.IndataValue))
                    MyWriter.WriteEndElement()
                Next
                MyWriter.WriteEndElement()

                ' The remaining blocks follow the same pattern. Loading looks each block up by
                ' name, so the order of blocks in the file does not matter to LoadFile.
                MyWriter.WriteStartElement(BigConfig_1106.Name)
                index = 0
                For Each tempconfigLst As Config In BigConfig_1106.ConfigList
                    index = index + 1
                    MyWriter.WriteStartElement("N" + Format(index, "0000"))
                    MyWriter.WriteAttributeString("Value", CUInt(tempconfigLst.IndataValue))
                    MyWriter.WriteEndElement()
                Next
                MyWriter.WriteEndElement()

                MyWriter.WriteStartElement(BigConfig_2000.Name)
                index = 0
                For Each tempconfigLst As Config In BigConfig_2000.ConfigList
                    index = index + 1
                    MyWriter.WriteStartElement("N" + Format(index, "0000"))
                    MyWriter.WriteAttributeString("Value", CUInt(tempconfigLst.IndataValue))
                    MyWriter.WriteEndElement()
                Next
                MyWriter.WriteEndElement()

                MyWriter.WriteStartElement(BigConfig_3000.Name)
                index = 0
                For Each tempconfigLst As Config In BigConfig_3000.ConfigList
                    index = index + 1
                    MyWriter.WriteStartElement("N" + Format(index, "0000"))
                    MyWriter.WriteAttributeString("Value", CUInt(tempconfigLst.IndataValue))
                    MyWriter.WriteEndElement()
                Next
                MyWriter.WriteEndElement()

                MyWriter.WriteStartElement(BigConfig_4000.Name)
                index = 0
                For Each tempconfigLst As Config In BigConfig_4000.ConfigList
                    index = index + 1
                    MyWriter.WriteStartElement("N" + Format(index, "0000"))
                    MyWriter.WriteAttributeString("Value", CUInt(tempconfigLst.IndataValue))
                    MyWriter.WriteEndElement()
                Next
                MyWriter.WriteEndElement()

                MyWriter.WriteStartElement(BigConfig_4100.Name)
                index = 0
                For Each tempconfigLst As Config In BigConfig_4100.ConfigList
                    index = index + 1
                    MyWriter.WriteStartElement("N" + Format(index, "0000"))
                    MyWriter.WriteAttributeString("Value", CUInt(tempconfigLst.IndataValue))
                    MyWriter.WriteEndElement()
                Next
                MyWriter.WriteEndElement()

                .WriteEndElement()

                .WriteEndElement()

                .Flush()
                ' Set only after every block and closing element has been written and flushed, so
                ' True means the whole document reached the writer.
                SaveFile = True
            End With
        End Using
    End Function

    ''' <summary>
    ''' Reads a .wsct document back into the blocks and the password write flag, then signals the
    ''' open page. Any exception makes it return False: a missing file, bad XML, a missing flag
    ''' element, or a value out of range. Blocks filled before the failure keep their new values.
    ''' </summary>
    Public Overrides Function LoadFile(ByVal FileName As String) As Boolean
        Dim xmlDoc As New XmlDocument
        ' With no resolver, external DTDs and entities referenced by the file are not fetched
        ' while loading.
        xmlDoc.XmlResolver = Nothing
        Try
            xmlDoc.Load(FileName)

            ' Takes the first IFWriteContrPassword element anywhere in the file. If there is none,
            ' xmlnode is Nothing, reading InnerText throws, and the Catch returns False before any
            ' block is touched. Only text whose Val is 1 gives True; 0, an empty element or 2 all
            ' give False.
            Dim xmlnode As XmlNode = xmlDoc.SelectSingleNode("//IFWriteContrPassword")
            IFWriteContrPassword = IIf(Val(xmlnode.InnerText) = 1, True, False)

            ' Blocks are filled one after another. A block whose element is absent from the file
            ' is skipped and keeps its current values.
            LoadBigConfig(BigConfig_1000, xmlDoc)
            LoadBigConfig(BigConfig_1106, xmlDoc)
            LoadBigConfig(BigConfig_2000, xmlDoc)
            LoadBigConfig(BigConfig_3000, xmlDoc)
            LoadBigConfig(BigConfig_4000, xmlDoc)
            LoadBigConfig(BigConfig_4100, xmlDoc)

            ' fr is used here without a check. With no page open, this throws after all blocks are
            ' loaded, and the method returns False although the data is already in place.
            ReadValueFlag = True
            fr.Enabled = False
            fr.Enabled = True

            LoadFile = True
        Catch ex As Exception
            LoadFile = False
        Finally
            xmlDoc = Nothing
        End Try

    End Function

    ''' <summary>
    ''' Copies one block's entries from the XML by position, ignoring the N names: the first child
    ''' goes to ConfigList(0), the second to ConfigList(1), and so on. Fewer children leave the
    ''' remaining entries unchanged. More children than entries make the indexing throw, which ends
    ''' LoadFile with False. The Value text goes through Val, then CUShort: 1234 gives 1234,
    ''' non-numeric text gives 0, and 70000 throws OverflowException.
    ''' </summary>
    Private Sub LoadBigConfig(ByRef BigCon As BigConfig, ByVal xmlDoc As XmlDocument)
        Dim index As Integer = 0
        ' SelectSingleNode with // returns the first element of that name at any depth, so an
        ' element of the same name appearing earlier outside Config would be matched instead.
        Dim xmlnode As XmlNode = xmlDoc.SelectSingleNode("//" + BigCon.Name)
        If Not (xmlnode Is Nothing) Then
            For Each xmlC As XmlNode In xmlnode.ChildNodes
                ' An entry element without a Value attribute makes ItemOf return Nothing, and the
                ' .Value read then throws.
                BigCon.ConfigList(index).IndataValue = CUShort(Val(xmlC.Attributes.ItemOf("Value").Value))
                index = index + 1
            Next
        End If
    End Sub

    ''' <summary>
    ''' Each pass runs the base cycle first and Main_BigCycle after it, in that fixed order.
    ''' </summary>
    Public Overrides Sub Main_Cycle()
        MyBase.Main_Cycle()
        Call Main_BigCycle()
    End Sub

    ''' <summary>
    ''' This fills the 1000 and 1106 blocks from an older fixed-width text and saves them under a
    ''' new numbered name beside Filename. The result follows SaveFile.
    ''' </summary>
    ''' <summary>Set while ConvertConfigFile saves, so SaveFile leaves the open page out.</summary>
    Private Converting As Boolean

    ''' <summary>
    ''' Field i of the 1000 block is the five characters starting at position i*5+11 of tempStr: i=0
    ''' reads characters 11 to 15, and i=1 reads 16 to 20. Mid past the end of the text returns an
    ''' empty string, which Val turns into 0, so a short text zeroes the trailing entries. Blocks
    ''' other than 1000 and 1106 are not touched and are saved with their current values.
    ''' </summary>
    Public Overrides Function ConvertConfigFile(ByVal Filename As String, ByVal tempStr As String) As Boolean
        Try
            Dim i As Integer
            For i = 0 To BigConfig_1000.ConfigList.Count - 1
                BigConfig_1000.ConfigList(i).IndataValue = CUShort(Val(Mid$(tempStr, i * 5 + 11, 5)))
                ' Entry 20 is scaled by ten after reading, so a field of 123 stores 1230. A field
                ' above 6553 pushes the product past 65535; CUShort then throws and the conversion
                ' returns False.
                If (i = 20) Then
                    BigConfig_1000.ConfigList(i).IndataValue = CUShort(BigConfig_1000.ConfigList(i).IndataValue * 10)
                End If
            Next i

            For i = 0 To BigConfig_1106.ConfigList.Count - 1
                ' The 1106 block starts at field 106 of the text: its entry 0 reads characters 541
                ' to 545, since (0+106)*5+11 is 541.
                BigConfig_1106.ConfigList(i).IndataValue = CUShort(Val(Mid$(tempStr, (i + 106) * 5 + 11, 5)))
            Next i

            ' This drops the last four characters, a dot and a three-letter extension. "cfg.txt"
            ' becomes "cfg", and the first free name of cfg_1.wsct, cfg_2.wsct and so on is used. A
            ' name shorter than four characters makes Mid throw, which returns False.
            Dim Name As String = Mid$(Filename, 1, Filename.Length - 4)
            i = 1
            ' Counts up from 1 until a name is free. With cfg_1.wsct and cfg_2.wsct present, the
            ' save goes to cfg_3.wsct.
            While (File.Exists(Name + "_" + CStr(i) + ".wsct"))
                i = i + 1
            End While
            ' Set right before the save so SaveFile leaves the open page alone. The Finally clears
            ' it on every path, including a throw from SaveFile, so later normal saves toggle the
            ' page again.
            Converting = True
            If (SaveFile(Name + "_" + CStr(i) + ".wsct")) Then
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        Finally
            Converting = False
        End Try
    End Function

End Class
