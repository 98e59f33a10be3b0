''' <summary>
''' Holds the display texts of the configuration pages: the info_Text enum with its message arrays,
''' and option tables whose position is the stored configuration value, each in simplified Chinese,
''' traditional Chinese and English. A page passes a table's three arrays to AddComboItem and then
''' sets SelectedIndex from, or stores it into, a configuration entry, so a stored value must stay
''' below the table's length. Several tables are built from others during initialization, by sharing
''' a reference or by Concat, and this ties them to declaration order.
''' </summary>
Module ParaSet_X600
    '------------------信息描述----------------------------------
    Public Enum info_Text
        停机报警事件
        写入数据失败
        写配置
        删除历史记录
        开停机事件
        提示
        模块配置写入完成
        清除历史记录失败
        清除历史记录成功
        确定删除吗
        警告
        读历史记录
        读历史记录失败
        读历史记录成功
        读取数据失败
        读取配置完成
        读配置
    End Enum
    ''' <summary>
    ''' The three text arrays are indexed by info_Text, so each keeps the order of the enum and one
    ''' entry per value.
    ''' </summary>
    Public info_Text_C() As String = {"停机报警事件", "写入数据失败!", "写配置", "删除历史记录", "开停机事件", "提示",
        "模块配置写入完成!", "清除历史记录失败!", "清除历史记录成功!", "确定删除吗?", "警告", "读历史记录",
        "读历史记录失败!", "读历史记录成功!", "读取数据失败!", "读取配置完成!", "读配置"}
    ''' <summary>
    ''' As an example, info_Text.读取配置完成 is 15, so it gives the sixteenth string here. An enum value
    ''' added without a matching string makes that lookup throw IndexOutOfRangeException.
    ''' </summary>
    Public info_Text_TW() As String = {"停機報警事件", "寫入數據失敗!", "寫配置", "刪除歷史記錄", "開停機事件", "提示",
        "模塊配置寫入完成!", "清除歷史記錄失敗!", "清除歷史記錄成功!", "確定刪除嗎?", "警告", "讀歷史記錄",
        "讀歷史記錄失敗!", "讀歷史記錄成功!", "讀取數據失敗!", "讀取配置完成!", "讀配置"}
    ''' <summary>
    ''' Each of the three arrays has 17 strings, one for each info_Text value from 0 to 16. For
    ''' example, info_Text.提示 (5) gives Information here.
    ''' </summary>
    Public info_Text_E() As String = {"Shutdown alarm", "Writing data failed!", "Write configuration", "Delete event log", "Start/stop event", "Information",
        "Writing the module configuration finished!", "Clearing the event log failed!", "Event log cleared!", "Delete it?", "Warning", "Read event log",
        "Reading the event log failed!", "Event log read!", "Reading data failed!", "Reading the configuration finished!", "Read configuration"}

    '------------------选项表: 每个表按配置值索引，三种语言的顺序和长度一致----------------------------------
    '手动模式ATS动作 (BigConfig_1000 79)
    Public ATS_Action_C() As String = {"手动合闸", "自动合闸"}
    Public ATS_Action_TW() As String = {"手動合閘", "自動合閘"}
    ''' <summary>
    ''' Two options, so BigConfig_1000 entry 79 holds 0 or 1, and a stored 1 selects automatic
    ''' close.
    ''' </summary>
    Public ATS_Action_E() As String = {"Manual close", "Automatic close"}
    '循环选择: 0 每月, 1 每周 (BigConfig_2000 8, 15)
    Public Cycle_C() As String = {"每月", "每周", "每天"}
    Public Cycle_TW() As String = {"每月", "每週", "每天"}
    ''' <summary>
    ''' Three entries: a stored 2 selects the third, daily, and any value above 2 has no item.
    ''' </summary>
    Public Cycle_E() As String = {"Monthly", "Weekly", "Daily"}
    '定时开机带载设置 (BigConfig_2000 7)
    Public DaiZai_C() As String = {"不带载", "带载"}
    Public DaiZai_TW() As String = {"不帶載", "帶載"}
    Public DaiZai_E() As String = {"Off load", "On load"}
    '日: 存储值1-31, 索引0-30
    Public Day_C() As String = {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31"}
    ''' <summary>
    ''' Day_TW and Day_E refer to the same array as Day_C, because assigning an array copies the
    ''' reference. A stored day of 15 is shown through index 14. Moving these lines above Day_C
    ''' would leave them Nothing.
    ''' </summary>
    Public Day_TW() As String = Day_C
    Public Day_E() As String = Day_C
    '过流类型: 0 定时限(延时), 其他 反时限(倍率) (BigConfig_1000 56)
    Public DelayType_C() As String = {"定时限", "反时限"}
    Public DelayType_TW() As String = {"定時限", "反時限"}
    Public DelayType_E() As String = {"Definite time", "Inverse time"}
    '发动机类型 (BigConfig_2000 0)
    Public EngineType_C() As String = {"常规发动机", "电喷发动机(J1939)"}
    Public EngineType_TW() As String = {"常規發動機", "電噴發動機(J1939)"}
    Public EngineType_E() As String = {"Conventional engine", "ECU engine (J1939)"}
    '停机报警事件: 记录代码减1为索引
    Public EventShutDown_C() As String = {"紧急停机", "超速停机", "欠速停机", "速度信号丢失停机", "过频停机", "欠频停机", "发电过压停机", "发电欠压停机",
                                          "发电过流停机", "起动失败", "水温高停机", "油压低停机", "频率丢失停机", "输入口停机", "燃油位低停机", "冷却液低停机",
                                          "温度传感器开路停机", "油压传感器开路停机", "维护时间到停机", "过功率停机", "ECU停机", "ECU通信失败", "可编程传感器1开路停机", "可编程传感器1停机",
                                          "扩展灯板1通信失败停机", "扩展灯板2通信失败停机", "电池过压停机", "电池欠压停机", "充电失败停机"}
    Public EventShutDown_TW() As String = {"緊急停機", "超速停機", "欠速停機", "速度信號丟失停機", "過頻停機", "欠頻停機", "發電過壓停機", "發電欠壓停機",
                                           "發電過流停機", "起動失敗", "水溫高停機", "油壓低停機", "頻率丟失停機", "輸入口停機", "燃油位低停機", "冷卻液低停機",
                                           "溫度傳感器開路停機", "油壓傳感器開路停機", "維護時間到停機", "過功率停機", "ECU停機", "ECU通信失敗", "可編程傳感器1開路停機", "可編程傳感器1停機",
                                           "擴展燈板1通信失敗停機", "擴展燈板2通信失敗停機", "電池過壓停機", "電池欠壓停機", "充電失敗停機"}
    ''' <summary>
    ''' 29 entries for record codes 1 to 29. For example, code 12 gives index 11, Low oil pressure
    ''' shutdown, and a code of 0 or above 29 falls outside the array.
    ''' </summary>
    Public EventShutDown_E() As String = {"Emergency stop", "Overspeed shutdown", "Underspeed shutdown", "Loss of speed signal", "Overfrequency shutdown", "Underfrequency shutdown", "Generator overvoltage shutdown", "Generator undervoltage shutdown",
                                          "Generator overcurrent shutdown", "Start failure", "High temperature shutdown", "Low oil pressure shutdown", "Loss of frequency", "Input shutdown", "Low fuel level shutdown", "Low coolant level shutdown",
                                          "Temperature sensor open shutdown", "Oil pressure sensor open shutdown", "Maintenance due shutdown", "Overload shutdown", "ECU shutdown", "ECU communication failure", "Analog input 2 open shutdown", "Analog input 2 shutdown",
                                          "Ext. LED 1 communication failure", "Ext. LED 2 communication failure", "Battery overvoltage shutdown", "Battery undervoltage shutdown", "Charge alternator failure shutdown"}
    '开停机事件: 记录代码为索引
    Public StartEvent_C() As String = {"手动开机", "手动停机", "自动开机", "自动停机", "远程开机", "远程停机", "定时开机", "定时停机", "测试开机", "测试停机", "市电异常开机", "市电恢复停机"}
    Public StartEvent_TW() As String = {"手動開機", "手動停機", "自動開機", "自動停機", "遠程開機", "遠程停機", "定時開機", "定時停機", "測試開機", "測試停機", "市電異常開機", "市電恢復停機"}
    ''' <summary>
    ''' 12 entries for codes 0 to 11, paired so that an even code is a start and the next odd code
    ''' the matching stop. For example, code 6 is Scheduled start and 7 is Scheduled stop.
    ''' </summary>
    Public StartEvent_E() As String = {"Manual start", "Manual stop", "Auto start", "Auto stop", "Remote start", "Remote stop", "Scheduled start", "Scheduled stop", "Test start", "Test stop", "Mains fail start", "Mains return stop"}
    '发电/市电不检测选项 (BigConfig_2000 2, 1)
    Public GensOption_C() As String = {"检测", "不检测"}
    Public GensOption_TW() As String = {"檢測", "不檢測"}
    Public GensOption_E() As String = {"Monitored", "Not monitored"}
    ''' <summary>
    ''' The MainsOption arrays share the GensOption arrays by reference, so both settings use the
    ''' same two texts: 0 monitored, 1 not monitored. They are declared after GensOption so that
    ''' they are not Nothing.
    ''' </summary>
    Public MainsOption_C() As String = GensOption_C
    Public MainsOption_TW() As String = GensOption_TW
    Public MainsOption_E() As String = GensOption_E
    '温度高/油压低报警动作 (BigConfig_1000 68, 69)
    Public HighTempSD_Action_C() As String = {"停机", "警告"}
    Public HighTempSD_Action_TW() As String = {"停機", "警告"}
    ''' <summary>
    ''' Index 0 shuts down and 1 only warns. The pressure sensor page uses this table for its low
    ''' limit action, stored in BigConfig_1000 entry 69.
    ''' </summary>
    Public HighTempSD_Action_E() As String = {"Shutdown", "Warning"}
    '输入口有效类型 (BigConfig_1000 34-38)
    Public InputAv_C() As String = {"闭合有效", "断开有效"}
    Public InputAv_TW() As String = {"閉合有效", "斷開有效"}
    ''' <summary>
    ''' Each input takes 0 for close to activate and 1 for open to activate.
    ''' </summary>
    Public InputAv_E() As String = {"Close to activate", "Open to activate"}
    '输入口设置 (BigConfig_1000 58-66): _10 easYgen-600, _20 easYgen-1600 (市电功能)
    Public Input_10_C() As String = {"00 未使用", "01 用户自定义警告", "02 用户自定义停机", "03 报警静音", "04 报警复位", "05 远程开机(不带载)", "06 远程开机(带载)", "07 远程停机",
                                     "08 面板锁定", "09 自动模式禁止", "10 自动模式", "11 手动模式", "12 停机模式", "13 水温高停机", "14 油压低停机", "15 燃油位低警告",
                                     "16 燃油位低停机", "17 冷却液位低警告", "18 冷却液位低停机", "19 发电合闸辅助", "20 怠速控制", "21 加热器控制", "22 禁止停机", "23 充电失败"}
    Public Input_10_TW() As String = {"00 未使用", "01 用戶自定義警告", "02 用戶自定義停機", "03 報警靜音", "04 報警復位", "05 遠程開機(不帶載)", "06 遠程開機(帶載)", "07 遠程停機",
                                      "08 面板鎖定", "09 自動模式禁止", "10 自動模式", "11 手動模式", "12 停機模式", "13 水溫高停機", "14 油壓低停機", "15 燃油位低警告",
                                      "16 燃油位低停機", "17 冷卻液位低警告", "18 冷卻液位低停機", "19 發電合閘輔助", "20 怠速控制", "21 加熱器控制", "22 禁止停機", "23 充電失敗"}
    Public Input_10_E() As String = {"00 Not used", "01 User defined warning", "02 User defined shutdown", "03 Alarm mute", "04 Alarm reset", "05 Remote start (off load)", "06 Remote start (on load)", "07 Remote stop",
                                     "08 Panel lock", "09 Auto mode inhibit", "10 Auto mode", "11 Manual mode", "12 Stop mode", "13 High temperature shutdown", "14 Low oil pressure shutdown", "15 Low fuel level warning",
                                     "16 Low fuel level shutdown", "17 Low coolant level warning", "18 Low coolant level shutdown", "19 GCB auxiliary", "20 Idle speed", "21 Heater control", "22 Stop inhibit", "23 Charge failure"}
    ''' <summary>
    ''' Concat appends four mains items to a new 28-entry array, indexes 0 to 27, with items 0 to 23
    ''' as in Input_10_C. The Input_10 arrays must be declared above, or Concat would get Nothing
    ''' and module initialization would fail.
    ''' </summary>
    Public Input_20_C() As String = Input_10_C.Concat({"24 市电合闸辅助", "25 市电失败模拟", "26 禁止市电合闸", "27 禁止发电合闸"}).ToArray()
    Public Input_20_TW() As String = Input_10_TW.Concat({"24 市電合閘輔助", "25 市電失敗模擬", "26 禁止市電合閘", "27 禁止發電合閘"}).ToArray()
    Public Input_20_E() As String = Input_10_E.Concat({"24 MCB auxiliary", "25 Simulate mains failure", "26 Inhibit MCB close", "27 Inhibit GCB close"}).ToArray()
    '控制器语言 (BigConfig_1000 72)
    Public Language_C() As String = {"简体中文", "繁体中文", "英文"}
    Public Language_TW() As String = {"簡體中文", "繁體中文", "英文"}
    Public Language_E() As String = {"Simplified Chinese", "Traditional Chinese", "English"}
    '扩展灯颜色和闪烁状态 (BigConfig_4000/4100 5+4n, 6+4n)
    Public LedColor_C() As String = {"红色", "绿色", "黄色"}
    Public LedColor_TW() As String = {"紅色", "綠色", "黃色"}
    Public LedColor_E() As String = {"Red", "Green", "Yellow"}
    Public LedFlash_C() As String = {"常亮", "闪烁"}
    Public LedFlash_TW() As String = {"常亮", "閃爍"}
    ''' <summary>
    ''' For extension LED n, the colour and flash settings sit at entries 5+4n and 6+4n, so for n =
    ''' 2 they are entries 13 and 14.
    ''' </summary>
    Public LedFlash_E() As String = {"Steady", "Flashing"}
    '模拟输入口1输入类型 (BigConfig_2000 54)
    Public LevelInputType_C() As String = {"液位传感器", "开关量输入口"}
    Public LevelInputType_TW() As String = {"液位傳感器", "開關量輸入口"}
    Public LevelInputType_E() As String = {"Level sensor", "Discrete input"}
    '交流制式 (BigConfig_1000 80)
    Public MainsType_C() As String = {"三相四线", "三相三线", "两相三线", "单相两线"}
    Public MainsType_TW() As String = {"三相四線", "三相三線", "兩相三線", "單相兩線"}
    ''' <summary>
    ''' Four wiring systems, from index 0, three-phase four-wire, to index 3, single-phase two-wire.
    ''' </summary>
    Public MainsType_E() As String = {"3Ph 4W", "3Ph 3W", "2Ph 3W", "1Ph 2W"}
    '维护时间到动作和过功率动作 (BigConfig_1000 51, BigConfig_2000 28)
    Public Maintenance_Action_C() As String = {"不动作", "警告", "停机", "跳闸"}
    Public Maintenance_Action_TW() As String = {"不動作", "警告", "停機", "跳閘"}
    ''' <summary>
    ''' Four entries, 0 to 3. The maintenance page sets its action combo from BigConfig_1000 entry
    ''' 51, so a stored 2 shows Shutdown. Sensor_Action below is this list without Trip.
    ''' </summary>
    Public Maintenance_Action_E() As String = {"None", "Warning", "Shutdown", "Trip"}
    '扩展灯输出类型 (BigConfig_4000/4100 3+4n)
    Public OutputAv_C() As String = {"正常输出", "反相输出"}
    Public OutputAv_TW() As String = {"正常輸出", "反相輸出"}
    ''' <summary>
    ''' Entry 3+4n of an extension LED block chooses normal (0) or inverted (1) output for LED n.
    ''' </summary>
    Public OutputAv_E() As String = {"Normal", "Inverted"}
    '输出口设置 (BigConfig_1000 52-55, 扩展灯功能): _10 easYgen-600, _20 easYgen-1600 (市电功能)
    Public Output_10_C() As String = {"00 未使用", "01 用户自定义", "02 公共报警", "03 公共停机报警", "04 公共警告报警", "05 预热输出", "06 怠速控制", "07 升速输出",
                                      "08 降速输出", "09 燃油泵控制", "10 加热器控制", "11 风扇控制", "12 得电停机", "13 发电合闸", "14 发电运行", "15 发电正常",
                                      "16 自动模式", "17 手动模式", "18 停机模式", "19 维护时间到", "20 过功率", "21 声响报警", "22 ECU电源", "23 系统就绪"}
    Public Output_10_TW() As String = {"00 未使用", "01 用戶自定義", "02 公共報警", "03 公共停機報警", "04 公共警告報警", "05 預熱輸出", "06 怠速控制", "07 升速輸出",
                                       "08 降速輸出", "09 燃油泵控制", "10 加熱器控制", "11 風扇控制", "12 得電停機", "13 發電合閘", "14 發電運行", "15 發電正常",
                                       "16 自動模式", "17 手動模式", "18 停機模式", "19 維護時間到", "20 過功率", "21 聲響報警", "22 ECU電源", "23 系統就緒"}
    Public Output_10_E() As String = {"00 Not used", "01 User defined", "02 Common alarm", "03 Common shutdown", "04 Common warning", "05 Preglow", "06 Idle speed", "07 Speed raise",
                                      "08 Speed lower", "09 Fuel pump", "10 Heater", "11 Cooling fan", "12 Stop solenoid", "13 Close GCB", "14 Generator running", "15 Generator normal",
                                      "16 Auto mode", "17 Manual mode", "18 Stop mode", "19 Maintenance due", "20 Overload", "21 Horn", "22 ECU power", "23 System ready"}
    ''' <summary>
    ''' Built the same way as Input_20: 28 entries, with the four mains outputs as 24 to 27. The
    ''' output page loads these or the 24-entry _10 arrays by controller name, so a stored 24 to 27
    ''' has an item only in this longer list.
    ''' </summary>
    Public Output_20_C() As String = Output_10_C.Concat({"24 市电合闸", "25 市电正常", "26 市电异常", "27 市电带载"}).ToArray()
    Public Output_20_TW() As String = Output_10_TW.Concat({"24 市電合閘", "25 市電正常", "26 市電異常", "27 市電帶載"}).ToArray()
    Public Output_20_E() As String = Output_10_E.Concat({"24 Close MCB", "25 Mains normal", "26 Mains failure", "27 Mains on load"}).ToArray()
    '传感器曲线: 0 未使用, 1 自定义电阻曲线, 2-8 预置曲线(Edit_TemIn_Curve/Edit_OilIn_Curve), 9-10 自定义电流/电压, 11-12 开关量
    Public Temperature_C() As String = {"未使用", "自定义电阻曲线", "预置曲线1", "预置曲线2", "预置曲线3", "预置曲线4", "预置曲线5", "预置曲线6", "预置曲线7", "自定义4-20mA", "自定义0-5V", "开关量(闭合报警)", "开关量(断开报警)"}
    Public Temperature_TW() As String = {"未使用", "自定義電阻曲線", "預置曲線1", "預置曲線2", "預置曲線3", "預置曲線4", "預置曲線5", "預置曲線6", "預置曲線7", "自定義4-20mA", "自定義0-5V", "開關量(閉合報警)", "開關量(斷開報警)"}
    Public Temperature_E() As String = {"Not used", "User defined resistor curve", "Preset curve 1", "Preset curve 2", "Preset curve 3", "Preset curve 4", "Preset curve 5", "Preset curve 6", "Preset curve 7", "User defined 4-20mA", "User defined 0-5V", "Digital (close to alarm)", "Digital (open to alarm)"}
    ''' <summary>
    ''' Pressure shares the 13-entry temperature arrays. The pressure page treats 0, 11 and 12 as
    ''' having no curve and 1 as the user curve, and copies preset points only for 2 to 8.
    ''' </summary>
    Public Pressure_C() As String = Temperature_C
    Public Pressure_TW() As String = Temperature_TW
    Public Pressure_E() As String = Temperature_E
    '液位曲线: 2-3 预置曲线(Edit_FuelIn_Curve), 6-7 开关量
    Public Level_C() As String = {"未使用", "自定义电阻曲线", "预置曲线1", "预置曲线2", "自定义4-20mA", "自定义0-5V", "开关量(闭合报警)", "开关量(断开报警)"}
    ''' <summary>
    ''' Eight entries, so level settings have their own numbering: 4 and 5 are the current and
    ''' voltage inputs that are 9 and 10 in the temperature list.
    ''' </summary>
    Public Level_TW() As String = {"未使用", "自定義電阻曲線", "預置曲線1", "預置曲線2", "自定義4-20mA", "自定義0-5V", "開關量(閉合報警)", "開關量(斷開報警)"}
    Public Level_E() As String = {"Not used", "User defined resistor curve", "Preset curve 1", "Preset curve 2", "User defined 4-20mA", "User defined 0-5V", "Digital (close to alarm)", "Digital (open to alarm)"}
    '上电模式 (BigConfig_1000 70)
    Public SDModule_C() As String = {"停机模式", "手动模式", "自动模式"}
    Public SDModule_TW() As String = {"停機模式", "手動模式", "自動模式"}
    Public SDModule_E() As String = {"Stop mode", "Manual mode", "Auto mode"}
    '报警动作 (开路动作, 扩展灯通信失败)
    Public Sensor_Action_C() As String = {"不动作", "警告", "停机"}
    Public Sensor_Action_TW() As String = {"不動作", "警告", "停機"}
    ''' <summary>
    ''' Three entries. The pressure page stores its wire break action from this list in
    ''' BigConfig_1000 entry 44.
    ''' </summary>
    Public Sensor_Action_E() As String = {"None", "Warning", "Shutdown"}
    '主题选择 (BigConfig_3000 120): 用户界面页的三种视图
    Public UserPageSelect_C() As String = {"默认界面", "OEM工厂界面", "终端用户界面"}
    Public UserPageSelect_TW() As String = {"默認界面", "OEM工廠界面", "終端用戶界面"}
    ''' <summary>
    ''' Index 0 is the default view, which the user page editor shows but does not let the user
    ''' edit. Views 1 and 2 are kept in BigConfig_3000 entries 0 to 59 and 60 to 119.
    ''' </summary>
    Public UserPageSelect_E() As String = {"Default", "OEM", "End user"}
    '起动成功条件 (BigConfig_1000 74)
    Public StartSuc_C() As String = {"转速", "频率", "转速+频率", "转速+油压", "频率+油压", "转速+频率+油压", "油压"}
    Public StartSuc_TW() As String = {"轉速", "頻率", "轉速+頻率", "轉速+油壓", "頻率+油壓", "轉速+頻率+油壓", "油壓"}
    ''' <summary>
    ''' Seven combinations of speed, frequency and oil pressure: index 5 is all three, and index 6
    ''' is oil pressure alone.
    ''' </summary>
    Public StartSuc_E() As String = {"Firing speed RPM", "Firing speed Hz", "Firing speed RPM+Firing speed Hz", "Firing speed RPM+Oil pressure", "Firing speed Hz+Oil pressure", "Firing speed RPM+Firing speed Hz+Oil pressure", "Oil pressure"}
    '显示单位 (BigConfig_2000 36, 37), 各语言相同
    Public TempUnit() As String = {"°C", "°F"}
    ''' <summary>
    ''' Index 0 is kPa, 1 psi and 2 bar. A single array serves every language, so there is no _C,
    ''' _TW, _E triple to pass.
    ''' </summary>
    Public PressUnit() As String = {"kPa", "psi", "bar"}
    '星期
    Public Week_C() As String = {"星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六"}
    Public Week_TW() As String = {"星期日", "星期一", "星期二", "星期三", "星期四", "星期五", "星期六"}
    ''' <summary>
    ''' Index 0 is Sunday, the same numbering as DayOfWeek, so a weekday value from 0 to 6 maps
    ''' straight to its name.
    ''' </summary>
    Public Week_E() As String = {"Sunday", "Monday", "Tuesday", "Wednesday", "Thursday", "Friday", "Saturday"}
End Module
