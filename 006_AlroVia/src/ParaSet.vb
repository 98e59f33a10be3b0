''' <summary>
''' Display texts in three languages: _C simplified Chinese, _TW traditional Chinese, _E English.
''' A table read with a register value has one entry per value, in the same order in all three.
''' </summary>
Module ParaSet
    ''' <summary>Alarm actions (121, 129, 134, 44, input actions 507...). 0 and 1 also head the sensor fault list.</summary>
    Public Action_C() As String = {"警告", "报警停机", "跳闸停机", "跳闸不停机", "指示"}
    ''' <summary>
    ''' The traditional Chinese list keeps the five actions at the same indexes as Action_C, so code
    ''' 2 shows 跳閘停機 here and "Trip and stop" in English.
    ''' </summary>
    Public Action_TW() As String = {"警告", "報警停機", "跳閘停機", "跳閘不停機", "指示"}
    ''' <summary>
    ''' Indexes run 0 to 4, so a register value of 4 shows "Indication". A value of 5 or more has no
    ''' entry in any of the three languages.
    ''' </summary>
    Public Action_E() As String = {"Warning", "Shutdown", "Trip and stop", "Trip", "Indication"}

    ''' <summary>Combo list for the current and earth-fault actions (121, 928); same codes as Action.</summary>
    Public Action1_C() As String = {"警告", "报警停机", "跳闸停机", "跳闸不停机", "指示"}
    ''' <summary>
    ''' These are the same texts at the same places as Action_TW, so a code reads the same whether
    ''' Action or Action1 turns it into text.
    ''' </summary>
    Public Action1_TW() As String = {"警告", "報警停機", "跳閘停機", "跳閘不停機", "指示"}
    ''' <summary>
    ''' Matching Action_E index for index keeps codes 0 to 4 meaning the same action in both combo
    ''' lists.
    ''' </summary>
    Public Action1_E() As String = {"Warning", "Shutdown", "Trip and stop", "Trip", "Indication"}

    ''' <summary>Sensor open-circuit and GSM failure actions: Action(0), Action(1), then no action, as FrmWW_Sensor1_3 lists them.</summary>
    Public Action_9560_C() As String = {"警告", "报警停机", "无动作"}
    ''' <summary>
    ''' There are three entries, indexes 0 to 2, and only index 2 differs from the head of
    ''' Action_TW.
    ''' </summary>
    Public Action_9560_TW() As String = {"警告", "報警停機", "無動作"}
    ''' <summary>
    ''' Indexes 0 and 1 match Action_E(0) and Action_E(1). Index 2 is "None" here, while Action
    ''' holds "Trip and stop" at index 2, so code 2 means different things in the two lists.
    ''' </summary>
    Public Action_9560_E() As String = {"Warning", "Shutdown", "None"}

    ''' <summary>Maintenance pre-alarm actions (1259, 1261).</summary>
    Public Action_WH_C() As String = {"警告", "报警停机", "跳闸停机", "跳闸不停机", "指示"}
    ''' <summary>
    ''' The same five texts sit at the same places as in Action_TW.
    ''' </summary>
    Public Action_WH_TW() As String = {"警告", "報警停機", "跳閘停機", "跳閘不停機", "指示"}
    ''' <summary>
    ''' The pre-alarm list repeats Action_E entry for entry, so code 3 is "Trip" here as in Action.
    ''' </summary>
    Public Action_WH_E() As String = {"Warning", "Shutdown", "Trip and stop", "Trip", "Indication"}

    ''' <summary>Mains decoupling alarm action (900).</summary>
    Public AlarmAction_C() As String = {"警告", "跳闸停机"}
    ''' <summary>
    ''' There are only two entries. The trip-and-stop text is index 1 here but index 2 in Action, so
    ''' the same text carries a different code in the two lists.
    ''' </summary>
    Public AlarmAction_TW() As String = {"警告", "跳閘停機"}
    ''' <summary>
    ''' A register value of 1 shows "Trip and stop", and 2 or more has no entry.
    ''' </summary>
    Public AlarmAction_E() As String = {"Warning", "Trip and stop"}

    ''' <summary>Scheduled run cycle (261).</summary>
    Public Cycle_9300MPU_C() As String = {"每月", "每周", "每天"}
    ''' <summary>
    ''' Index 0 is monthly, 1 weekly and 2 daily, in the same order in each language.
    ''' </summary>
    Public Cycle_9300MPU_TW() As String = {"每月", "每週", "每天"}
    ''' <summary>
    ''' These are the same three texts as Cycle_E, so run and not-run cycles read alike for the same
    ''' code.
    ''' </summary>
    Public Cycle_9300MPU_E() As String = {"Monthly", "Weekly", "Daily"}

    ''' <summary>Scheduled not-run cycle (271).</summary>
    Public Cycle_C() As String = {"每月", "每周", "每天"}
    ''' <summary>
    ''' The order follows Cycle_C, so 1 is weekly.
    ''' </summary>
    Public Cycle_TW() As String = {"每月", "每週", "每天"}
    ''' <summary>
    ''' Code 2 shows "Daily", and the list has no entry for 3 or more.
    ''' </summary>
    Public Cycle_E() As String = {"Monthly", "Weekly", "Daily"}

    ''' <summary>Scheduled run with or without load (260).</summary>
    Public DaiZai_C() As String = {"不带载", "带载"}
    ''' <summary>
    ''' Index 0 is without load and 1 is with load.
    ''' </summary>
    Public DaiZai_TW() As String = {"不帶載", "帶載"}
    ''' <summary>
    ''' A value of 1 reads "On load".
    ''' </summary>
    Public DaiZai_E() As String = {"Off load", "On load"}

    ''' <summary>Over-current delay type (122): 0 shows the fixed delay, 1 the multiplier.</summary>
    Public DelayType_C() As String = {"定时限", "反时限"}
    ''' <summary>
    ''' The order matches DelayType_C: 0 is definite time and 1 is inverse time.
    ''' </summary>
    Public DelayType_TW() As String = {"定時限", "反時限"}
    ''' <summary>
    ''' Code 1 shows "IDMT", the case in which the multiplier rather than the fixed delay is shown.
    ''' </summary>
    Public DelayType_E() As String = {"Definite time", "IDMT"}

    ''' <summary>Engine type (39).</summary>
    Public EngineType_C() As String = {"传统机组", "ECU机组"}
    ''' <summary>
    ''' Index 0 is the conventional engine and 1 the ECU engine, in every language.
    ''' </summary>
    Public EngineType_TW() As String = {"傳統機組", "ECU機組"}
    ''' <summary>
    ''' A value of 1 shows "ECU engine".
    ''' </summary>
    Public EngineType_E() As String = {"Conventional engine", "ECU engine"}

    ''' <summary>Expansion output modules (1557): none, outputs 1-8, outputs 1-16.</summary>
    Public IKD_C() As String = {"不使用", "扩展IKD1", "扩展IKD1+IKD2"}
    ''' <summary>
    ''' Index 2 names both modules, which is the outputs 1-16 case.
    ''' </summary>
    Public IKD_TW() As String = {"不使用", "擴展IKD1", "擴展IKD1+IKD2"}
    ''' <summary>
    ''' Code 1 shows "IKD1", the outputs 1-8 case, and 0 means no module.
    ''' </summary>
    Public IKD_E() As String = {"Not used", "IKD1", "IKD1+IKD2"}

    ''' <summary>Input active type (505...).</summary>
    Public InputAv_C() As String = {"闭合有效", "断开有效"}
    ''' <summary>
    ''' At 0 closing activates the input, and at 1 opening activates it.
    ''' </summary>
    Public InputAv_TW() As String = {"閉合有效", "斷開有效"}
    ''' <summary>
    ''' A value of 1 reads "Open to activate".
    ''' </summary>
    Public InputAv_E() As String = {"Close to activate", "Open to activate"}

    ''' <summary>Input active range (506...).</summary>
    Public InputRanage_C() As String = {"从安全运行开始", "从起动开始", "一直有效", "从不有效"}
    ''' <summary>
    ''' There are four entries, indexes 0 to 3, in the same order as InputRanage_C.
    ''' </summary>
    Public InputRanage_TW() As String = {"從安全運行開始", "從起動開始", "一直有效", "從不有效"}
    ''' <summary>
    ''' Code 1 reads "From crank" and 3 reads "Never".
    ''' </summary>
    Public InputRanage_E() As String = {"From safety on", "From crank", "Always", "Never"}

    ''' <summary>Controller language (144); 1 is the single-byte text layout.</summary>
    Public Language_C() As String = {"中文", "English"}
    ''' <summary>
    ''' Both Chinese tables write index 1 as "English", the same as Language_C.
    ''' </summary>
    Public Language_TW() As String = {"中文", "English"}
    ''' <summary>
    ''' Code 0 reads "Chinese" and code 1 "English".
    ''' </summary>
    Public Language_E() As String = {"Chinese", "English"}

    ''' <summary>AC system (0, 77, 871, 872...).</summary>
    Public MainsType_C() As String = {"三相四线", "三相三线", "两相三线", "单相两线"}
    ''' <summary>
    ''' The order matches MainsType_C, so index 2 is two-phase three-wire.
    ''' </summary>
    Public MainsType_TW() As String = {"三相四線", "三相三線", "兩相三線", "單相兩線"}
    ''' <summary>
    ''' Code 0 reads "3P4W" and 3 reads "1P2W". Only the English table uses these short forms in
    ''' place of the Chinese phrases.
    ''' </summary>
    Public MainsType_E() As String = {"3P4W", "3P3W", "2P3W", "1P2W"}

    ''' <summary>Output active type (684...).</summary>
    Public OutputAv_C() As String = {"闭合输出", "断开输出"}
    ''' <summary>
    ''' At 0 the output closes when active, and at 1 it opens.
    ''' </summary>
    Public OutputAv_TW() As String = {"閉合輸出", "斷開輸出"}
    ''' <summary>
    ''' A value of 1 reads "Open output".
    ''' </summary>
    Public OutputAv_E() As String = {"Close output", "Open output"}

    ''' <summary>Power-on mode (142).</summary>
    Public ShangDianModule_C() As String = {"停机模式", "手动模式", "自动模式"}
    ''' <summary>
    ''' The order is 0 stop, 1 manual and 2 auto, in every language.
    ''' </summary>
    Public ShangDianModule_TW() As String = {"停機模式", "手動模式", "自動模式"}
    ''' <summary>
    ''' Code 2 shows "Auto mode".
    ''' </summary>
    Public ShangDianModule_E() As String = {"Stop mode", "Manual mode", "Auto mode"}

    ''' <summary>Analog input type (277, 328, 371, 418, 461): 1 to 3 pick the curve list, 4 the ECU value.</summary>
    Public SensorType_C() As String = {"不使用", "温度传感器", "压力传感器", "液位传感器", "ECU传感器"}
    ''' <summary>
    ''' There are five entries, 0 to 4, in the order of SensorType_C.
    ''' </summary>
    Public SensorType_TW() As String = {"不使用", "溫度傳感器", "壓力傳感器", "液位傳感器", "ECU傳感器"}
    ''' <summary>
    ''' Code 0 reads "Not used" and 2 reads "Pressure sensor".
    ''' </summary>
    Public SensorType_E() As String = {"Not used", "Temperature sensor", "Pressure sensor", "Level sensor", "ECU sensor"}

    ''' <summary>The same type list for analog inputs 1 and 2.</summary>
    Public SensorType_1_C() As String = {"不使用", "温度传感器", "压力传感器", "液位传感器", "ECU传感器"}
    ''' <summary>
    ''' These are the same texts entry for entry as SensorType_TW, so a type code reads the same for
    ''' every analog input.
    ''' </summary>
    Public SensorType_1_TW() As String = {"不使用", "溫度傳感器", "壓力傳感器", "液位傳感器", "ECU傳感器"}
    ''' <summary>
    ''' Code 4 reads "ECU sensor" here, as in SensorType_E.
    ''' </summary>
    Public SensorType_1_E() As String = {"Not used", "Temperature sensor", "Pressure sensor", "Level sensor", "ECU sensor"}

    ''' <summary>SD card state, RealTimeData(98); 0 is ready.</summary>
    Public SDState_C() As String = {"SD卡正常", "未插入SD卡", "SD卡错误"}
    ''' <summary>
    ''' Index 1 means no card is inserted and 2 means a card error.
    ''' </summary>
    Public SDState_TW() As String = {"SD卡正常", "未插入SD卡", "SD卡錯誤"}
    ''' <summary>
    ''' A state of 1 reads "No SD card".
    ''' </summary>
    Public SDState_E() As String = {"SD card ready", "No SD card", "SD card error"}

    ''' <summary>Pressure sensor curves, numbered as the controller classes number them.</summary>
    Public Pressure_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 保留", "03 VDO 10Bar", "04 CURTIS", "05 VOLVO-EC", "06 DATCON 10Bar", "07 SGX", "08 SGD", "09 SGH", "10 VDO 5Bar", "11 DATCON 5Bar", "12 DATCON 7Bar", "13 SUZUKI", "14 PRO", "15 保留"}
    ''' <summary>
    ''' There are sixteen entries, 00 to 15, at the same places as Pressure_C. The two-digit prefix
    ''' of each text equals its index.
    ''' </summary>
    Public Pressure_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 保留", "03 VDO 10Bar", "04 CURTIS", "05 VOLVO-EC", "06 DATCON 10Bar", "07 SGX", "08 SGD", "09 SGH", "10 VDO 5Bar", "11 DATCON 5Bar", "12 DATCON 7Bar", "13 SUZUKI", "14 PRO", "15 保留"}
    ''' <summary>
    ''' Code 10 shows "10 VDO 5Bar". The reserved indexes 02 and 15 show "-" in English, where the
    ''' Chinese tables show 保留.
    ''' </summary>
    Public Pressure_E() As String = {"00 Not used", "01 User configured(Resistance)", "02 -", "03 VDO 10Bar", "04 CURTIS", "05 VOLVO-EC", "06 DATCON 10Bar", "07 SGX", "08 SGD", "09 SGH", "10 VDO 5Bar", "11 DATCON 5Bar", "12 DATCON 7Bar", "13 SUZUKI", "14 PRO", "15 -"}

    ''' <summary>Level sensor curves; the default curve is 04.</summary>
    Public Percentage_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 保留", "03 保留", "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", "08 SGD", "09 SGH", "10 保留", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}
    ''' <summary>
    ''' The same sixteen places are used as in Percentage_C. Indexes 02, 03 and 10 to 15 are
    ''' reserved.
    ''' </summary>
    Public Percentage_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 保留", "03 保留", "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", "08 SGD", "09 SGH", "10 保留", "11 保留", "12 保留", "13 保留", "14 保留", "15 保留"}
    ''' <summary>
    ''' Code 4 shows "04 CURTIS". Reserved codes show a dash, so values 10 to 15 yield "10 -"
    ''' through "15 -".
    ''' </summary>
    Public Percentage_E() As String = {"00 Not used", "01 User configured(Resistance)", "02 -", "03 -", "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", "08 SGD", "09 SGH", "10 -", "11 -", "12 -", "13 -", "14 -", "15 -"}

    ''' <summary>Level curves of easYgen-1700 input 2, which also takes 4-20mA and 0-5V signals.</summary>
    Public _Percentage_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 自定义4-20mA曲线", "03 保留", "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", "08 SGD", "09 SGH", "10 保留", "11 保留", "12 保留", "13 保留", "14 保留", "15 自定义0-5V曲线"}
    ''' <summary>
    ''' Index 02 is the 4-20mA curve and 15 the 0-5V curve, alongside 01, the resistance curve.
    ''' </summary>
    Public _Percentage_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 自定義4-20mA曲綫", "03 保留", "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", "08 SGD", "09 SGH", "10 保留", "11 保留", "12 保留", "13 保留", "14 保留", "15 自定義0-5V曲綫"}
    ''' <summary>
    ''' Apart from 02 and 15, each entry matches Percentage_E, so codes 03 to 14 read the same in
    ''' either level table.
    ''' </summary>
    Public _Percentage_E() As String = {"00 Not used", "01 User configured(Resistance)", "02 User Configured(4-20mA)", "03 -", "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", "08 SGD", "09 SGH", "10 -", "11 -", "12 -", "13 -", "14 -", "15 User Configured(0-5V)"}

    ''' <summary>Temperature curves of easYgen-1700 input 2.</summary>
    Public _Temperature_C() As String = {"00 不使用", "01 自定义电阻曲线", "02 自定义4-20mA曲线", "03 VDO 120", "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", "08 SGD", "09 SGH", "10 PT100", "11 SUZUKI", "12 PRO", "13 保留", "14 保留", "15 自定义0-5V曲线"}
    ''' <summary>
    ''' The indexes are the same as in _Temperature_C, and 10 is PT100.
    ''' </summary>
    Public _Temperature_TW() As String = {"00 不使用", "01 自定義電阻曲綫", "02 自定義4-20mA曲綫", "03 VDO 120", "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", "08 SGD", "09 SGH", "10 PT100", "11 SUZUKI", "12 PRO", "13 保留", "14 保留", "15 自定義0-5V曲綫"}
    ''' <summary>
    ''' Code 03 shows "03 VDO 120". As in _Percentage_E, 02 and 15 are the user-configured 4-20mA
    ''' and 0-5V curves.
    ''' </summary>
    Public _Temperature_E() As String = {"00 Not used", "01 User configured(Resistance)", "02 User Configured(4-20mA)", "03 VDO 120", "04 CURTIS", "05 VOLVO-EC", "06 DATCON", "07 SGX", "08 SGD", "09 SGH", "10 PT100", "11 SUZUKI", "12 PRO", "13 -", "14 -", "15 User Configured(0-5V)"}

    ''' <summary>
    ''' Message numbers for Common.Info and the three info_Text tables. Some callers index the tables by
    ''' number (48 site text, 50 sensor name, 65 controller description), so members keep their
    ''' places; the 保留 members hold places that nothing shows.
    ''' </summary>
    Public Enum info_Text
        提示
        警告
        错误
        重试
        退出
        新建
        保存
        文件保存成功
        文件类型错误
        确定要取消
        已连接
        未连接
        通讯已连接是否读取配置
        请选择正确的控制器型号
        读配置
        写配置
        读取配置完成
        模块配置写入完成
        读取数据失败
        写入数据失败
        读取配置数据错误
        打印完毕
        打印发生错误
        读历史记录
        读历史记录成功
        读历史记录失败
        删除历史记录
        清除历史记录成功
        清除历史记录失败
        开停机事件
        停机报警事件
        模块状态事件
        停机报警
        警告报警
        跳闸报警
        跳闸停机报警
        跳闸不停机报警
        跳闸报警1
        跳闸报警2
        不允许循环调用
        字库不正确_请与厂家联系
        缺少字库文件_请与厂家联系
        用户自定标签中存在以下新的字符_您可以通过USB连接后写入_或者您选择其它字符代替
        输出口备注显示字符串
        保留1
        保留2
        保留3
        保留4
        输入站点信息
        保留5
        输入传感器名称
        保留6
        保留7
        保留8
        保留9
        保留10
        保留11
        保留12
        保留13
        保留14
        保留15
        保留16
        保留17
        保留18
        保留19
        输入控制器描述
    End Enum
    ''' <summary>
    ''' Each entry sits at the index of its info_Text member, 66 in all, from 提示 (0) to 输入控制器描述
    ''' (65). Adding or moving a string without the matching enum member shifts every message after
    ''' it. 跳闸报警1 (37) and 跳闸报警2 (38) show the same text as 跳闸报警 (34). 退出 (4) and 新建 (5) hold
    ''' confirmation questions rather than the bare words.
    ''' </summary>
    Public info_Text_C() As String = {"提示", _
        "警告", _
        "错误！", _
        "重试", _
        "确定要退出吗？", _
        "新建配置将覆盖当前配置，是否继续？", _
        "保存", _
        "文件保存成功！", _
        "文件类型错误！", _
        "确定要取消吗？", _
        "已连接", _
        "未连接", _
        "通讯已连接，是否读取配置？", _
        "请选择正确的控制器型号！", _
        "读配置", _
        "写配置", _
        "读取配置完成！", _
        "模块配置写入完成！", _
        "读取数据失败！", _
        "写入数据失败！", _
        "读取配置数据错误！", _
        "打印完毕！", _
        "打印发生错误！", _
        "读历史记录", _
        "读历史记录成功！", _
        "读历史记录失败！", _
        "删除历史记录", _
        "清除历史记录成功！", _
        "清除历史记录失败！", _
        "开停机事件", _
        "停机报警事件", _
        "模块状态事件", _
        "停机报警", _
        "警告报警", _
        "跳闸报警", _
        "跳闸停机报警", _
        "跳闸不停机报警", _
        "跳闸报警", _
        "跳闸报警", _
        "不允许循环调用！", _
        "字库不正确，请与厂家联系！", _
        "缺少字库文件，请与厂家联系！", _
        "用户自定标签中存在新的字符，您可以通过USB连接后写入，或者您选择其它字符代替。", _
        "输出口备注显示字符串", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "输入站点信息", _
        "保留", _
        "输入传感器名称", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "输入控制器描述"}
    ''' <summary>
    ''' This table must hold the same 66 entries in the same order as info_Text_C, so
    ''' info_Text.输入传感器名称 (50) gives 輸入傳感器名稱 here.
    ''' </summary>
    Public info_Text_TW() As String = {"提示", _
        "警告", _
        "錯誤！", _
        "重試", _
        "確定要退出嗎？", _
        "新建配置將覆蓋當前配置，是否繼續？", _
        "保存", _
        "文件保存成功！", _
        "文件類型錯誤！", _
        "確定要取消嗎？", _
        "已連接", _
        "未連接", _
        "通訊已連接，是否讀取配置？", _
        "請選擇正確的控制器型號！", _
        "讀配置", _
        "寫配置", _
        "讀取配置完成！", _
        "模塊配置寫入完成！", _
        "讀取數據失敗！", _
        "寫入數據失敗！", _
        "讀取配置數據錯誤！", _
        "列印完畢！", _
        "列印發生錯誤！", _
        "讀歷史記錄", _
        "讀歷史記錄成功！", _
        "讀歷史記錄失敗！", _
        "刪除歷史記錄", _
        "清除歷史記錄成功！", _
        "清除歷史記錄失敗！", _
        "開停機事件", _
        "停機報警事件", _
        "模塊狀態事件", _
        "停機報警", _
        "警告報警", _
        "跳閘報警", _
        "跳閘停機報警", _
        "跳閘不停機報警", _
        "跳閘報警", _
        "跳閘報警", _
        "不允許循環調用！", _
        "字庫不正確，請與廠家聯繫！", _
        "缺少字庫文件，請與廠家聯繫！", _
        "用戶自定標籤中存在新的字符，您可以通過USB連接後寫入，或者您選擇其它字符代替。", _
        "輸出口備註顯示字符串", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "輸入站點信息", _
        "保留", _
        "輸入傳感器名稱", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "保留", _
        "輸入控制器描述"}
    ''' <summary>
    ''' The same 66 places apply: index 48 gives "Input site information" and 65 gives "Input
    ''' controller description". A missing entry would make English lookups past it land on the
    ''' wrong message, or run off the end.
    ''' </summary>
    Public info_Text_E() As String = {"Prompt", _
        "Warning", _
        "Error!", _
        "Retry", _
        "Are you sure you want to exit?", _
        "A new configuration replaces the current one. Continue?", _
        "Save", _
        "File saved successfully!", _
        "Wrong file type!", _
        "Are you sure you want to cancel?", _
        "Connected", _
        "Not connected", _
        "Connected. Read the configuration?", _
        "Please select the correct controller type!", _
        "Read configuration", _
        "Write configuration", _
        "Configuration read successfully!", _
        "Configuration written to the module!", _
        "Failed to read data!", _
        "Failed to write data!", _
        "Error reading configuration data!", _
        "Printing finished!", _
        "An error occurred while printing!", _
        "Read history records", _
        "History records read successfully!", _
        "Failed to read the history records!", _
        "Delete event log", _
        "Event log cleared!", _
        "Failed to clear the event log!", _
        "Start/stop event", _
        "Shutdown alarm event", _
        "Module state event", _
        "Shutdown alarm", _
        "Warning alarm", _
        "Trip alarm", _
        "Trip and stop alarm", _
        "Trip alarm without stop", _
        "Trip alarm", _
        "Trip alarm", _
        "Circular reference is not allowed!", _
        "The font library is incorrect, please contact the manufacturer!", _
        "The font library file is missing, please contact the manufacturer!", _
        "The user labels contain new characters. Write them over a USB link, or choose other characters.", _
        "Output display string", _
        "Reserved", _
        "Reserved", _
        "Reserved", _
        "Reserved", _
        "Input site information", _
        "Reserved", _
        "Input sensor name", _
        "Reserved", _
        "Reserved", _
        "Reserved", _
        "Reserved", _
        "Reserved", _
        "Reserved", _
        "Reserved", _
        "Reserved", _
        "Reserved", _
        "Reserved", _
        "Reserved", _
        "Reserved", _
        "Reserved", _
        "Reserved", _
        "Input controller description"}
End Module
